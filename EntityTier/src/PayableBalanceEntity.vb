''' <summary>
''' Holds one vendor's balance record: an identifier, a year, a store identifier, opening debit and
''' credit amounts, and twelve numbered debit and twelve numbered credit amounts. Instances are
''' filled either by the positional constructor or by copying a DataRow or DataRowView. When copying
''' from a row, each value is read through the row indexer, using the result of f.ao for a fixed
''' numeric key. Database nulls become Nothing on the way in, so callers test for Nothing rather
''' than DBNull. Both row constructors use identical keys per property, so any mapping change must
''' be made in both.
''' </summary>
Public Class PayableBalanceEntity

    ''' <summary>
    ''' Leaves every property at Nothing, and callers set the values they need afterward through the
    ''' public properties.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Arguments are assigned by position, so callers must pass the twelve debits and then the
    ''' twelve credits, each in order 01 through 12. StoreID has no parameter here and stays Nothing
    ''' after this constructor.
    ''' </summary>
    Public Sub New(ByVal _vendorID As String, ByVal _year As Object, ByVal _openDebit As Object, ByVal _openCredit As Object, _
            ByVal _debit01 As Object, ByVal _debit02 As Object, ByVal _debit03 As Object, ByVal _debit04 As Object, ByVal _debit05 As Object, ByVal _debit06 As Object, ByVal _debit07 As Object, ByVal _debit08 As Object, ByVal _debit09 As Object, ByVal _debit10 As Object, ByVal _debit11 As Object, ByVal _debit12 As Object, _
            ByVal _credit01 As Object, ByVal _credit02 As Object, ByVal _credit03 As Object, ByVal _credit04 As Object, ByVal _credit05 As Object, ByVal _credit06 As Object, ByVal _credit07 As Object, ByVal _credit08 As Object, ByVal _credit09 As Object, ByVal _credit10 As Object, ByVal _credit11 As Object, ByVal _credit12 As Object)

        ' Year and the amount properties are Object, so they keep whatever boxed type the caller
        ' passed, including Nothing.
        VendorID = _vendorID
        Year = _year
        OpenDebit = _openDebit
        OpenCredit = _openCredit
        Debit01 = _debit01
        Debit02 = _debit02
        Debit03 = _debit03
        Debit04 = _debit04
        Debit05 = _debit05
        Debit06 = _debit06
        Debit07 = _debit07
        Debit08 = _debit08
        Debit09 = _debit09
        Debit10 = _debit10
        Debit11 = _debit11
        Debit12 = _debit12
        Credit01 = _credit01
        Credit02 = _credit02
        Credit03 = _credit03
        Credit04 = _credit04
        Credit05 = _credit05
        Credit06 = _credit06
        Credit07 = _credit07
        Credit08 = _credit08
        Credit09 = _credit09
        Credit10 = _credit10
        Credit11 = _credit11
        Credit12 = _credit12

    End Sub

''' <summary>
''' Copies one row into the entity, mapping each DBNull to Nothing. IIf evaluates both branches
''' before choosing, so every item is read from the row even when it is null. If the indexer fails
''' for any key, the whole constructor throws.
''' </summary>
Public Sub New(ByVal dr As DataRow)
        ' Example: if the row holds DBNull.Value here, IsDBNull is True and VendorID becomes
        ' Nothing; if it holds a string, that string is stored. IIf returns Object, so this
        ' assignment to a String property relies on implicit conversion.
        VendorID = IIf(IsDBNull(dr(f.ao(1006963233))), Nothing, dr(f.ao(1006963233)))
        Year = IIf(IsDBNull(dr(f.ao(1006962692))), Nothing, dr(f.ao(1006962692)))
        StoreID = IIf(IsDBNull(dr(f.ao(1006963286))), Nothing, dr(f.ao(1006963286)))
        OpenDebit = IIf(IsDBNull(dr(f.ao(1006962453))), Nothing, dr(f.ao(1006962453)))
        OpenCredit = IIf(IsDBNull(dr(f.ao(1006962437))), Nothing, dr(f.ao(1006962437)))
        ' Amounts are stored as boxed values of whatever type the column holds. For example, a
        ' Decimal value of 125.50 stays a boxed Decimal, with no rounding or conversion here.
        Debit01 = IIf(IsDBNull(dr(f.ao(1006962474))), Nothing, dr(f.ao(1006962474)))
        Debit02 = IIf(IsDBNull(dr(f.ao(1006962468))), Nothing, dr(f.ao(1006962468)))
        Debit03 = IIf(IsDBNull(dr(f.ao(1006961878))), Nothing, dr(f.ao(1006961878)))
        Debit04 = IIf(IsDBNull(dr(f.ao(1006961856))), Nothing, dr(f.ao(1006961856)))
        Debit05 = IIf(IsDBNull(dr(f.ao(1006961906))), Nothing, dr(f.ao(1006961906)))
        Debit06 = IIf(IsDBNull(dr(f.ao(1006961900))), Nothing, dr(f.ao(1006961900)))
        Debit07 = IIf(IsDBNull(dr(f.ao(1006961822))), Nothing, dr(f.ao(1006961822)))
        Debit08 = IIf(IsDBNull(dr(f.ao(1006961800))), Nothing, dr(f.ao(1006961800)))
        Debit09 = IIf(IsDBNull(dr(f.ao(1006961850))), Nothing, dr(f.ao(1006961850)))
        Debit10 = IIf(IsDBNull(dr(f.ao(1006961844))), Nothing, dr(f.ao(1006961844)))
        Debit11 = IIf(IsDBNull(dr(f.ao(1006961830))), Nothing, dr(f.ao(1006961830)))
        Debit12 = IIf(IsDBNull(dr(f.ao(1006961744))), Nothing, dr(f.ao(1006961744)))
        Credit01 = IIf(IsDBNull(dr(f.ao(1006961730))), Nothing, dr(f.ao(1006961730)))
        Credit02 = IIf(IsDBNull(dr(f.ao(1006961789))), Nothing, dr(f.ao(1006961789)))
        Credit03 = IIf(IsDBNull(dr(f.ao(1006961772))), Nothing, dr(f.ao(1006961772)))
        Credit04 = IIf(IsDBNull(dr(f.ao(1006961695))), Nothing, dr(f.ao(1006961695)))
        Credit05 = IIf(IsDBNull(dr(f.ao(1006961678))), Nothing, dr(f.ao(1006961678)))
        Credit06 = IIf(IsDBNull(dr(f.ao(1006961721))), Nothing, dr(f.ao(1006961721)))
        Credit07 = IIf(IsDBNull(dr(f.ao(1006961704))), Nothing, dr(f.ao(1006961704)))
        Credit08 = IIf(IsDBNull(dr(f.ao(1006962139))), Nothing, dr(f.ao(1006962139)))
        Credit09 = IIf(IsDBNull(dr(f.ao(1006962122))), Nothing, dr(f.ao(1006962122)))
        Credit10 = IIf(IsDBNull(dr(f.ao(1006962117))), Nothing, dr(f.ao(1006962117)))
        Credit11 = IIf(IsDBNull(dr(f.ao(1006962164))), Nothing, dr(f.ao(1006962164)))
        Credit12 = IIf(IsDBNull(dr(f.ao(1006962151))), Nothing, dr(f.ao(1006962151)))

    End Sub

''' <summary>
''' Uses the same mapping as the DataRow constructor, key for key, but reads through a DataRowView,
''' whose indexer returns the value from the row version the view exposes.
''' </summary>
Public Sub New(ByVal dr As DataRowView)
        VendorID = IIf(IsDBNull(dr(f.ao(1006963233))), Nothing, dr(f.ao(1006963233)))
        Year = IIf(IsDBNull(dr(f.ao(1006962692))), Nothing, dr(f.ao(1006962692)))
        StoreID = IIf(IsDBNull(dr(f.ao(1006963286))), Nothing, dr(f.ao(1006963286)))
        OpenDebit = IIf(IsDBNull(dr(f.ao(1006962453))), Nothing, dr(f.ao(1006962453)))
        OpenCredit = IIf(IsDBNull(dr(f.ao(1006962437))), Nothing, dr(f.ao(1006962437)))
        Debit01 = IIf(IsDBNull(dr(f.ao(1006962474))), Nothing, dr(f.ao(1006962474)))
        Debit02 = IIf(IsDBNull(dr(f.ao(1006962468))), Nothing, dr(f.ao(1006962468)))
        Debit03 = IIf(IsDBNull(dr(f.ao(1006961878))), Nothing, dr(f.ao(1006961878)))
        Debit04 = IIf(IsDBNull(dr(f.ao(1006961856))), Nothing, dr(f.ao(1006961856)))
        Debit05 = IIf(IsDBNull(dr(f.ao(1006961906))), Nothing, dr(f.ao(1006961906)))
        Debit06 = IIf(IsDBNull(dr(f.ao(1006961900))), Nothing, dr(f.ao(1006961900)))
        Debit07 = IIf(IsDBNull(dr(f.ao(1006961822))), Nothing, dr(f.ao(1006961822)))
        Debit08 = IIf(IsDBNull(dr(f.ao(1006961800))), Nothing, dr(f.ao(1006961800)))
        Debit09 = IIf(IsDBNull(dr(f.ao(1006961850))), Nothing, dr(f.ao(1006961850)))
        Debit10 = IIf(IsDBNull(dr(f.ao(1006961844))), Nothing, dr(f.ao(1006961844)))
        Debit11 = IIf(IsDBNull(dr(f.ao(1006961830))), Nothing, dr(f.ao(1006961830)))
        Debit12 = IIf(IsDBNull(dr(f.ao(1006961744))), Nothing, dr(f.ao(1006961744)))
        Credit01 = IIf(IsDBNull(dr(f.ao(1006961730))), Nothing, dr(f.ao(1006961730)))
        Credit02 = IIf(IsDBNull(dr(f.ao(1006961789))), Nothing, dr(f.ao(1006961789)))
        Credit03 = IIf(IsDBNull(dr(f.ao(1006961772))), Nothing, dr(f.ao(1006961772)))
        Credit04 = IIf(IsDBNull(dr(f.ao(1006961695))), Nothing, dr(f.ao(1006961695)))
        Credit05 = IIf(IsDBNull(dr(f.ao(1006961678))), Nothing, dr(f.ao(1006961678)))
        Credit06 = IIf(IsDBNull(dr(f.ao(1006961721))), Nothing, dr(f.ao(1006961721)))
        Credit07 = IIf(IsDBNull(dr(f.ao(1006961704))), Nothing, dr(f.ao(1006961704)))
        Credit08 = IIf(IsDBNull(dr(f.ao(1006962139))), Nothing, dr(f.ao(1006962139)))
        Credit09 = IIf(IsDBNull(dr(f.ao(1006962122))), Nothing, dr(f.ao(1006962122)))
        Credit10 = IIf(IsDBNull(dr(f.ao(1006962117))), Nothing, dr(f.ao(1006962117)))
        Credit11 = IIf(IsDBNull(dr(f.ao(1006962164))), Nothing, dr(f.ao(1006962164)))
        Credit12 = IIf(IsDBNull(dr(f.ao(1006962151))), Nothing, dr(f.ao(1006962151)))

    End Sub

    ''' <summary>
    ''' Auto-implemented and String-typed, so a non-string value arriving from a row is converted on
    ''' assignment.
    ''' </summary>
    Public Property VendorID() As String

    ''' <summary>
    ''' Object-typed like the amounts, so it carries whatever the source supplied, including Nothing
    ''' when the row's item was null.
    ''' </summary>
    Public Property Year() As Object
    Public Property StoreID() As String
    ''' <summary>
    ''' Opening debit and credit are kept apart from the numbered amounts, and nothing in this class
    ''' combines them into a net balance.
    ''' </summary>
    Public Property OpenDebit() As Object
    Public Property OpenCredit() As Object
    ''' <summary>
    ''' Debit01 through Debit12 are twelve independent slots with no aggregate. Any total has to be
    ''' computed by the caller, which must allow for Nothing in any slot.
    ''' </summary>
    Public Property Debit01() As Object
    Public Property Debit02() As Object
    Public Property Debit03() As Object
    Public Property Debit04() As Object
    Public Property Debit05() As Object
    Public Property Debit06() As Object
    Public Property Debit07() As Object
    Public Property Debit08() As Object
    Public Property Debit09() As Object
    Public Property Debit10() As Object
    Public Property Debit11() As Object
    Public Property Debit12() As Object
    ''' <summary>
    ''' Credit01 through Credit12 mirror the debit slots one for one and are filled in the same
    ''' order in every constructor that sets them.
    ''' </summary>
    Public Property Credit01() As Object
    Public Property Credit02() As Object
    Public Property Credit03() As Object
    Public Property Credit04() As Object
    Public Property Credit05() As Object
    Public Property Credit06() As Object
    Public Property Credit07() As Object
    Public Property Credit08() As Object
    Public Property Credit09() As Object
    Public Property Credit10() As Object
    Public Property Credit11() As Object
    Public Property Credit12() As Object

End Class
