' Holds one receivable balance record: a customer ID, a year, a store ID, an opening debit and
' credit, and twelve numbered debit and twelve numbered credit amounts. An instance is filled in
' one of three ways: empty and then through properties, positionally through the long constructor,
' or from a DataRow or DataRowView whose columns are located through ReceivableBalanceFields. The
' row-based constructors turn DBNull into Nothing, so callers test for Nothing rather than DBNull.
' The year and every amount are kept as Object, so a reader gets back whatever boxed type the data
' source supplied and must convert it before doing arithmetic.
Option Explicit On
Option Strict On
Imports Microsoft.VisualBasic
''' <summary>
''' Has no behaviour beyond storing values: no validation, totals or change tracking, so any rule
''' about the amounts must be enforced by the code that fills or reads it.
''' </summary>
Public Class ReceivableBalanceEntity
#Region " Member Variables "
  Private m_CustomerID As String
  ''' <summary>
  ''' Holds Nothing when the year column was DBNull, otherwise the column value boxed as-is, so its
  ''' runtime type follows the column's data type.
  ''' </summary>
  Private m_Year As Object
  ''' <summary>
  ''' The positional constructor takes no store argument, so after that constructor this stays
  ''' Nothing until the StoreID property is set.
  ''' </summary>
  Private m_StoreID As String
  ''' <summary>
  ''' Opening amounts sit apart from the numbered ones; nothing in this class combines them with the
  ''' twenty-four numbered fields.
  ''' </summary>
  Private m_OpenDebit As Object
  Private m_OpenCredit As Object
  ''' <summary>
  ''' Debit01 to Debit12 are twelve independent slots with no ordering or range rule enforced here;
  ''' the same holds for Credit01 to Credit12 below.
  ''' </summary>
  Private m_Debit01 As Object
  Private m_Debit02 As Object
  Private m_Debit03 As Object
  Private m_Debit04 As Object
  Private m_Debit05 As Object
  Private m_Debit06 As Object
  Private m_Debit07 As Object
  Private m_Debit08 As Object
  Private m_Debit09 As Object
  Private m_Debit10 As Object
  Private m_Debit11 As Object
  Private m_Debit12 As Object
  Private m_Credit01 As Object
  Private m_Credit02 As Object
  Private m_Credit03 As Object
  Private m_Credit04 As Object
  Private m_Credit05 As Object
  Private m_Credit06 As Object
  Private m_Credit07 As Object
  Private m_Credit08 As Object
  Private m_Credit09 As Object
  Private m_Credit10 As Object
  Private m_Credit11 As Object
  Private m_Credit12 As Object
#End Region
#Region " Constructor "
  ''' <summary>
  ''' Leaves every field Nothing, so a reader cannot tell a value that was never set from a DBNull
  ''' column.
  ''' </summary>
  Public Sub New()

  End Sub
#End Region
#Region "Constructor with parameter "
  ''' <summary>
  ''' Arguments bind by position in this order: customer, year, opening debit, opening credit,
  ''' Debit01 to Debit12, then Credit01 to Credit12. Since all but the first are Object, swapping a
  ''' debit and a credit compiles without warning.
  ''' </summary>
  Public Sub New(ByVal _CustomerID As String, ByVal _year As Object, ByVal _openDebit As Object, ByVal _openCredit As Object, ByVal _debit01 As Object, ByVal _debit02 As Object, ByVal _debit03 As Object, ByVal _debit04 As Object, ByVal _debit05 As Object, ByVal _debit06 As Object, ByVal _debit07 As Object, ByVal _debit08 As Object, ByVal _debit09 As Object, ByVal _debit10 As Object, ByVal _debit11 As Object, ByVal _debit12 As Object, ByVal _credit01 As Object, ByVal _credit02 As Object, ByVal _credit03 As Object, ByVal _credit04 As Object, ByVal _credit05 As Object, ByVal _credit06 As Object, ByVal _credit07 As Object, ByVal _credit08 As Object, ByVal _credit09 As Object, ByVal _credit10 As Object, ByVal _credit11 As Object, ByVal _credit12 As Object)
    ' No checks or conversions are applied; each argument, including Nothing, is stored exactly as
    ' passed.
    m_CustomerID = _CustomerID
    m_Year = _year
    m_OpenDebit = _openDebit
    m_OpenCredit = _openCredit
    m_Debit01 = _debit01
    m_Debit02 = _debit02
    m_Debit03 = _debit03
    m_Debit04 = _debit04
    m_Debit05 = _debit05
    m_Debit06 = _debit06
    m_Debit07 = _debit07
    m_Debit08 = _debit08
    m_Debit09 = _debit09
    m_Debit10 = _debit10
    m_Debit11 = _debit11
    m_Debit12 = _debit12
    m_Credit01 = _credit01
    m_Credit02 = _credit02
    m_Credit03 = _credit03
    m_Credit04 = _credit04
    m_Credit05 = _credit05
    m_Credit06 = _credit06
    m_Credit07 = _credit07
    m_Credit08 = _credit08
    m_Credit09 = _credit09
    m_Credit10 = _credit10
    m_Credit11 = _credit11
    m_Credit12 = _credit12
  End Sub
#End Region
#Region " Constructor with DataRow "
  ''' <summary>
  ''' Each column is read twice, once for the DBNull test and once for the value. IIf evaluates both
  ''' branches no matter the test, which is harmless here because both are plain reads. If a
  ''' ReceivableBalanceFields key does not match a column of the row's table, the indexer throws and
  ''' the object is never built.
  ''' </summary>
  Public Sub New(ByVal dr As DataRow)
    ' For a DBNull customer ID, IIf yields Nothing and CStr(Nothing) stays Nothing. A non-string
    ' value, such as a numeric 42, becomes the string "42" through CStr.
    m_CustomerID = CStr(IIf(IsDBNull(dr(ReceivableBalanceFields.CustomerID)), Nothing, dr(ReceivableBalanceFields.CustomerID)))
    ' Unlike the string fields, the year is not converted. An integer column with 2020 yields a
    ' boxed Integer 2020, not the string "2020".
    m_Year = IIf(IsDBNull(dr(ReceivableBalanceFields.Year)), Nothing, dr(ReceivableBalanceFields.Year))
    ' The store ID goes through the same DBNull-to-Nothing and CStr steps as the customer ID.
    m_StoreID = CStr(IIf(IsDBNull(dr(ReceivableBalanceFields.StoreID)), Nothing, dr(ReceivableBalanceFields.StoreID)))
    m_OpenDebit = IIf(IsDBNull(dr(ReceivableBalanceFields.OpenDebit)), Nothing, dr(ReceivableBalanceFields.OpenDebit))
    m_OpenCredit = IIf(IsDBNull(dr(ReceivableBalanceFields.OpenCredit)), Nothing, dr(ReceivableBalanceFields.OpenCredit))
    ' The twenty-four numbered amounts use the same pattern: DBNull becomes Nothing, anything else
    ' is stored boxed with its column type.
    m_Debit01 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit01)), Nothing, dr(ReceivableBalanceFields.Debit01))
    m_Debit02 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit02)), Nothing, dr(ReceivableBalanceFields.Debit02))
    m_Debit03 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit03)), Nothing, dr(ReceivableBalanceFields.Debit03))
    m_Debit04 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit04)), Nothing, dr(ReceivableBalanceFields.Debit04))
    m_Debit05 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit05)), Nothing, dr(ReceivableBalanceFields.Debit05))
    m_Debit06 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit06)), Nothing, dr(ReceivableBalanceFields.Debit06))
    m_Debit07 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit07)), Nothing, dr(ReceivableBalanceFields.Debit07))
    m_Debit08 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit08)), Nothing, dr(ReceivableBalanceFields.Debit08))
    m_Debit09 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit09)), Nothing, dr(ReceivableBalanceFields.Debit09))
    m_Debit10 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit10)), Nothing, dr(ReceivableBalanceFields.Debit10))
    m_Debit11 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit11)), Nothing, dr(ReceivableBalanceFields.Debit11))
    m_Debit12 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit12)), Nothing, dr(ReceivableBalanceFields.Debit12))
    m_Credit01 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit01)), Nothing, dr(ReceivableBalanceFields.Credit01))
    m_Credit02 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit02)), Nothing, dr(ReceivableBalanceFields.Credit02))
    m_Credit03 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit03)), Nothing, dr(ReceivableBalanceFields.Credit03))
    m_Credit04 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit04)), Nothing, dr(ReceivableBalanceFields.Credit04))
    m_Credit05 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit05)), Nothing, dr(ReceivableBalanceFields.Credit05))
    m_Credit06 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit06)), Nothing, dr(ReceivableBalanceFields.Credit06))
    m_Credit07 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit07)), Nothing, dr(ReceivableBalanceFields.Credit07))
    m_Credit08 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit08)), Nothing, dr(ReceivableBalanceFields.Credit08))
    m_Credit09 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit09)), Nothing, dr(ReceivableBalanceFields.Credit09))
    m_Credit10 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit10)), Nothing, dr(ReceivableBalanceFields.Credit10))
    m_Credit11 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit11)), Nothing, dr(ReceivableBalanceFields.Credit11))
    m_Credit12 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit12)), Nothing, dr(ReceivableBalanceFields.Credit12))
  End Sub
#End Region
  ''' <summary>
  ''' Mirrors the DataRow constructor field for field, so a column added to one must be added to the
  ''' other. Reads go through the view, so they return the row version the view currently exposes.
  ''' </summary>
  Public Sub New(ByVal dr As DataRowView)
    ' Same DBNull and CStr handling as the DataRow version: a null customer ID stays Nothing.
    m_CustomerID = CStr(IIf(IsDBNull(dr(ReceivableBalanceFields.CustomerID)), Nothing, dr(ReceivableBalanceFields.CustomerID)))
    m_Year = IIf(IsDBNull(dr(ReceivableBalanceFields.Year)), Nothing, dr(ReceivableBalanceFields.Year))
    ' Store ID is read here too, unlike in the positional constructor.
    m_StoreID = CStr(IIf(IsDBNull(dr(ReceivableBalanceFields.StoreID)), Nothing, dr(ReceivableBalanceFields.StoreID)))
    m_OpenDebit = IIf(IsDBNull(dr(ReceivableBalanceFields.OpenDebit)), Nothing, dr(ReceivableBalanceFields.OpenDebit))
    m_OpenCredit = IIf(IsDBNull(dr(ReceivableBalanceFields.OpenCredit)), Nothing, dr(ReceivableBalanceFields.OpenCredit))
    m_Debit01 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit01)), Nothing, dr(ReceivableBalanceFields.Debit01))
    m_Debit02 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit02)), Nothing, dr(ReceivableBalanceFields.Debit02))
    m_Debit03 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit03)), Nothing, dr(ReceivableBalanceFields.Debit03))
    m_Debit04 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit04)), Nothing, dr(ReceivableBalanceFields.Debit04))
    m_Debit05 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit05)), Nothing, dr(ReceivableBalanceFields.Debit05))
    m_Debit06 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit06)), Nothing, dr(ReceivableBalanceFields.Debit06))
    m_Debit07 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit07)), Nothing, dr(ReceivableBalanceFields.Debit07))
    m_Debit08 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit08)), Nothing, dr(ReceivableBalanceFields.Debit08))
    m_Debit09 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit09)), Nothing, dr(ReceivableBalanceFields.Debit09))
    m_Debit10 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit10)), Nothing, dr(ReceivableBalanceFields.Debit10))
    m_Debit11 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit11)), Nothing, dr(ReceivableBalanceFields.Debit11))
    m_Debit12 = IIf(IsDBNull(dr(ReceivableBalanceFields.Debit12)), Nothing, dr(ReceivableBalanceFields.Debit12))
    m_Credit01 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit01)), Nothing, dr(ReceivableBalanceFields.Credit01))
    m_Credit02 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit02)), Nothing, dr(ReceivableBalanceFields.Credit02))
    m_Credit03 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit03)), Nothing, dr(ReceivableBalanceFields.Credit03))
    m_Credit04 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit04)), Nothing, dr(ReceivableBalanceFields.Credit04))
    m_Credit05 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit05)), Nothing, dr(ReceivableBalanceFields.Credit05))
    m_Credit06 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit06)), Nothing, dr(ReceivableBalanceFields.Credit06))
    m_Credit07 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit07)), Nothing, dr(ReceivableBalanceFields.Credit07))
    m_Credit08 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit08)), Nothing, dr(ReceivableBalanceFields.Credit08))
    m_Credit09 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit09)), Nothing, dr(ReceivableBalanceFields.Credit09))
    m_Credit10 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit10)), Nothing, dr(ReceivableBalanceFields.Credit10))
    m_Credit11 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit11)), Nothing, dr(ReceivableBalanceFields.Credit11))
    m_Credit12 = IIf(IsDBNull(dr(ReceivableBalanceFields.Credit12)), Nothing, dr(ReceivableBalanceFields.Credit12))
  End Sub
#Region " Property "
  ''' <summary>
  ''' Every property is a direct pass-through to its backing field, with no validation and no
  ''' notification.
  ''' </summary>
  Public Property CustomerID() As String
    Get
      Return m_CustomerID
    End Get
    Set(value As String)
      ' Visual Basic is case-insensitive, so Value here is the setter's value parameter.
      m_CustomerID = Value
    End Set
  End Property
  ''' <summary>
  ''' Accepts any object, including Nothing or a string, since no type check is made on assignment.
  ''' </summary>
  Public Property Year() As Object
    Get
      Return m_Year
    End Get
    Set(value As Object)
      ' Whatever is assigned is later returned unchanged by the getter, so a caller converting the
      ' year must handle every type that may have been stored.
      m_Year = value
    End Set
  End Property
  ''' <summary>
  ''' Besides the two row constructors, this setter is the only way to give the store ID a value.
  ''' </summary>
  Public Property StoreID() As String
    Get
      Return m_StoreID
    End Get
    Set(value As String)
      m_StoreID = value
    End Set
  End Property
  ''' <summary>
  ''' Returns Nothing when the source column was DBNull, so callers must test before converting,
  ''' e.g. with CDec.
  ''' </summary>
  Public Property OpenDebit() As Object
    Get
      Return m_OpenDebit
    End Get
    Set(value As Object)
      m_OpenDebit = value
    End Set
  End Property
  ''' <summary>
  ''' Same Nothing-for-DBNull rule as OpenDebit.
  ''' </summary>
  Public Property OpenCredit() As Object
    Get
      Return m_OpenCredit
    End Get
    Set(value As Object)
      m_OpenCredit = value
    End Set
  End Property
  ''' <summary>
  ''' Debit01 through Debit12 behave identically: each stores and returns its own field with no link
  ''' to the others.
  ''' </summary>
  Public Property Debit01() As Object
    Get
      Return m_Debit01
    End Get
    Set(value As Object)
      m_Debit01 = value
    End Set
  End Property
  Public Property Debit02() As Object
    Get
      Return m_Debit02
    End Get
    Set(value As Object)
      m_Debit02 = value
    End Set
  End Property
  Public Property Debit03() As Object
    Get
      Return m_Debit03
    End Get
    Set(value As Object)
      m_Debit03 = value
    End Set
  End Property
  Public Property Debit04() As Object
    Get
      Return m_Debit04
    End Get
    Set(value As Object)
      m_Debit04 = value
    End Set
  End Property
  Public Property Debit05() As Object
    Get
      Return m_Debit05
    End Get
    Set(value As Object)
      m_Debit05 = value
    End Set
  End Property
  Public Property Debit06() As Object
    Get
      Return m_Debit06
    End Get
    Set(value As Object)
      m_Debit06 = value
    End Set
  End Property

  ''' <summary>
  ''' Debit07 follows the same pass-through pattern as the numbered debits before it.
  ''' </summary>
  Public Property Debit07() As Object
    Get
      Return m_Debit07
    End Get
    Set(value As Object)
      m_Debit07 = value
    End Set
  End Property
  Public Property Debit08() As Object
    Get
      Return m_Debit08
    End Get
    Set(value As Object)
      m_Debit08 = value
    End Set
  End Property
  Public Property Debit09() As Object
    Get
      Return m_Debit09
    End Get
    Set(value As Object)
      m_Debit09 = value
    End Set
  End Property
  Public Property Debit10() As Object
    Get
      Return m_Debit10
    End Get
    Set(value As Object)
      m_Debit10 = value
    End Set
  End Property
  Public Property Debit11() As Object
    Get
      Return m_Debit11
    End Get
    Set(value As Object)
      m_Debit11 = value
    End Set
  End Property
  Public Property Debit12() As Object
    Get
      Return m_Debit12
    End Get
    Set(value As Object)
      m_Debit12 = value
    End Set
  End Property
  ''' <summary>
  ''' Credit01 through Credit12 mirror the debit properties, each bound to its own field.
  ''' </summary>
  Public Property Credit01() As Object
    Get
      Return m_Credit01
    End Get
    Set(value As Object)
      m_Credit01 = value
    End Set
  End Property
  Public Property Credit02() As Object
    Get
      Return m_Credit02
    End Get
    Set(value As Object)
      m_Credit02 = value
    End Set
  End Property
  Public Property Credit03() As Object
    Get
      Return m_Credit03
    End Get
    Set(value As Object)
      m_Credit03 = value
    End Set
  End Property
  Public Property Credit04() As Object
    Get
      Return m_Credit04
    End Get
    Set(value As Object)
      m_Credit04 = value
    End Set
  End Property
  Public Property Credit05() As Object
    Get
      Return m_Credit05
    End Get
    Set(value As Object)
      m_Credit05 = value
    End Set
  End Property
  Public Property Credit06() As Object
    Get
      Return m_Credit06
    End Get
    Set(value As Object)
      m_Credit06 = value
    End Set
  End Property
  ''' <summary>
  ''' Credit07 has no dependence on the other credit slots.
  ''' </summary>
  Public Property Credit07() As Object
    Get
      Return m_Credit07
    End Get
    Set(value As Object)
      m_Credit07 = value
    End Set
  End Property
  Public Property Credit08() As Object
    Get
      Return m_Credit08
    End Get
    Set(value As Object)
      m_Credit08 = value
    End Set
  End Property
  Public Property Credit09() As Object
    Get
      Return m_Credit09
    End Get
    Set(value As Object)
      m_Credit09 = value
    End Set
  End Property
  Public Property Credit10() As Object
    Get
      Return m_Credit10
    End Get
    Set(value As Object)
      m_Credit10 = value
    End Set
  End Property
  Public Property Credit11() As Object
    Get
      Return m_Credit11
    End Get
    Set(value As Object)
      m_Credit11 = value
    End Set
  End Property
  ''' <summary>
  ''' Credit12 is the last numbered slot; no property sums or checks the twelve credits against the
  ''' twelve debits.
  ''' </summary>
  Public Property Credit12() As Object
    Get
      Return m_Credit12
    End Get
    Set(value As Object)
      ' Assigning Nothing here gives the same state as loading a DBNull column through the row
      ' constructors.
      m_Credit12 = value
    End Set
  End Property
#End Region
End Class
