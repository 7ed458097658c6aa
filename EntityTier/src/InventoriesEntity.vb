''' <summary>
''' Holds one record made of StoreID, ProductID, Year, Code, an opening quantity pair and amount,
''' three sets of twelve numbered values (Qty01 to Qty12, Qty201 to Qty212, Amt01 to Amt12) and a
''' Status. An instance can be built empty, from 43 explicit arguments, or by copying same-named
''' columns out of a DataRow or a DataRowView, where each DBNull column becomes Nothing. After
''' construction, the properties give unchecked read and write access to the same private fields,
''' and the class computes nothing on its own. Every numeric slot is typed Object, so each value
''' keeps whatever boxed type its source supplied, and callers must handle Nothing as well as
''' numbers.
''' </summary>
Public Class InventoriesEntity
    ''' <summary>
    ''' The row constructors fill this String field from an Object, so a non-string column value is
    ''' converted to text when it is assigned rather than kept in its original type.
    ''' </summary>
    Private m_StoreID As String
    Private m_ProductID As String
    ''' <summary>
    ''' Year is typed Object, not a numeric type, so it can hold Nothing when the source column is
    ''' DBNull; callers cannot assume an Integer without checking.
    ''' </summary>
    Private m_Year As Object
    ''' <summary>
    ''' Code is the only field that the 43-argument constructor does not set, so after that
    ''' constructor it stays Nothing until the Code property is assigned; the DataRow and
    ''' DataRowView constructors do fill it.
    ''' </summary>
    Private m_Code As String
    ''' <summary>
    ''' OpenQty, OpenQty2 and OpenAmt are Object so that a database null can be kept as Nothing and
    ''' told apart from an actual zero.
    ''' </summary>
    Private m_OpenQty As Object
    Private m_OpenQty2 As Object
    Private m_OpenAmt As Object
    ''' <summary>
    ''' Qty01 to Qty12 are twelve independent fields with no array behind them, so code that loops
    ''' over them must name each field or property in turn.
    ''' </summary>
    Private m_Qty01 As Object
    Private m_Qty02 As Object
    Private m_Qty03 As Object
    Private m_Qty04 As Object
    Private m_Qty05 As Object
    Private m_Qty06 As Object
    Private m_Qty07 As Object
    Private m_Qty08 As Object
    Private m_Qty09 As Object
    Private m_Qty10 As Object
    Private m_Qty11 As Object
    Private m_Qty12 As Object
    ''' <summary>
    ''' Qty201 to Qty212 form a second, separate set of twelve quantity fields, read from columns
    ''' with the same names and never combined with Qty01 to Qty12 here.
    ''' </summary>
    Private m_Qty201 As Object
    Private m_Qty202 As Object
    Private m_Qty203 As Object
    Private m_Qty204 As Object
    Private m_Qty205 As Object
    Private m_Qty206 As Object
    Private m_Qty207 As Object
    Private m_Qty208 As Object
    Private m_Qty209 As Object
    Private m_Qty210 As Object
    Private m_Qty211 As Object
    Private m_Qty212 As Object
    ''' <summary>
    ''' Amt01 to Amt12 hold twelve amount values as Object; the class keeps no totals and no link
    ''' between an amount and any quantity field.
    ''' </summary>
    Private m_Amt01 As Object
    Private m_Amt02 As Object
    Private m_Amt03 As Object
    Private m_Amt04 As Object
    Private m_Amt05 As Object
    Private m_Amt06 As Object
    Private m_Amt07 As Object
    Private m_Amt08 As Object
    Private m_Amt09 As Object
    Private m_Amt10 As Object
    Private m_Amt11 As Object
    Private m_Amt12 As Object
    ''' <summary>
    ''' Status is stored as whatever object the source gave, with no check on its type or range.
    ''' </summary>
    Private m_Status As Object
    ' Constructors
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Takes every value positionally, so swapping two adjacent Object arguments, such as _qty05
    ''' and _qty06, compiles without complaint and silently stores them in the wrong fields. There
    ''' is no parameter for Code.
    ''' </summary>
    Public Sub New(ByVal _storeID As String, _
                    ByVal _productID As String, _
                    ByVal _year As Object, _
                    ByVal _openQty As Object, _
                    ByVal _openQty2 As Object, _
                    ByVal _openAmt As Object, _
                    ByVal _qty01 As Object, _
                    ByVal _qty02 As Object, _
                    ByVal _qty03 As Object, _
                    ByVal _qty04 As Object, _
                    ByVal _qty05 As Object, _
                    ByVal _qty06 As Object, _
                    ByVal _qty07 As Object, _
                    ByVal _qty08 As Object, _
                    ByVal _qty09 As Object, _
                    ByVal _qty10 As Object, _
                    ByVal _qty11 As Object, _
                    ByVal _qty12 As Object, _
                    ByVal _qty201 As Object, _
                    ByVal _qty202 As Object, _
                    ByVal _qty203 As Object, _
                    ByVal _qty204 As Object, _
                    ByVal _qty205 As Object, _
                    ByVal _qty206 As Object, _
                    ByVal _qty207 As Object, _
                    ByVal _qty208 As Object, _
                    ByVal _qty209 As Object, _
                    ByVal _qty210 As Object, _
                    ByVal _qty211 As Object, _
                    ByVal _qty212 As Object, _
                    ByVal _Amt01 As Object, _
                    ByVal _Amt02 As Object, _
                    ByVal _Amt03 As Object, _
                    ByVal _Amt04 As Object, _
                    ByVal _Amt05 As Object, _
                    ByVal _Amt06 As Object, _
                    ByVal _Amt07 As Object, _
                    ByVal _Amt08 As Object, _
                    ByVal _Amt09 As Object, _
                    ByVal _Amt10 As Object, _
                    ByVal _Amt11 As Object, _
                    ByVal _Amt12 As Object, _
                    ByVal _status As Object)
        ' Each argument is stored as passed, with no null check or conversion, so passing
        ' DBNull.Value here keeps DBNull rather than turning it into Nothing.
        m_StoreID = _storeID
        m_ProductID = _productID
        m_Year = _year
        m_OpenQty = _openQty
        m_OpenQty2 = _openQty2
        m_OpenAmt = _openAmt
        ' Argument order runs through Qty01 to Qty12, then Qty201 to Qty212, then Amt01 to Amt12;
        ' callers must follow that order exactly.
        m_Qty01 = _qty01
        m_Qty02 = _qty02
        m_Qty03 = _qty03
        m_Qty04 = _qty04
        m_Qty05 = _qty05
        m_Qty06 = _qty06
        m_Qty07 = _qty07
        m_Qty08 = _qty08
        m_Qty09 = _qty09
        m_Qty10 = _qty10
        m_Qty11 = _qty11
        m_Qty12 = _qty12
        m_Qty201 = _qty201
        m_Qty202 = _qty202
        m_Qty203 = _qty203
        m_Qty204 = _qty204
        m_Qty205 = _qty205
        m_Qty206 = _qty206
        m_Qty207 = _qty207
        m_Qty208 = _qty208
        m_Qty209 = _qty209
        m_Qty210 = _qty210
        m_Qty211 = _qty211
        m_Qty212 = _qty212
        m_Amt01 = _Amt01
        m_Amt02 = _Amt02
        m_Amt03 = _Amt03
        m_Amt04 = _Amt04
        m_Amt05 = _Amt05
        m_Amt06 = _Amt06
        m_Amt07 = _Amt07
        m_Amt08 = _Amt08
        m_Amt09 = _Amt09
        m_Amt10 = _Amt10
        m_Amt11 = _Amt11
        m_Amt12 = _Amt12
        ' Status is the last positional argument, and after this assignment every field except
        ' m_Code has been set.
        m_Status = _status
    End Sub

    ''' <summary>
    ''' Reads 44 named columns, and each must exist in the row's table; a missing name makes the
    ''' indexer throw, so the object is never created. IIf evaluates both of its branches, so every
    ''' column is read twice, once for the DBNull test and once for the value, whatever the test
    ''' result.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        ' IIf returns Object, so assigning to the String field converts the value at run time; for
        ' example, a numeric StoreID of 12 is stored as "12", while DBNull yields Nothing.
        m_StoreID = IIf(IsDBNull(dr("StoreID")), Nothing, dr("StoreID"))
        m_ProductID = IIf(IsDBNull(dr("ProductID")), Nothing, dr("ProductID"))
        ' For example, a Year cell holding 2 gives a boxed 2, and a DBNull cell gives Nothing; the
        ' boxed type matches the column's data type.
        m_Year = IIf(IsDBNull(dr("Year")), Nothing, dr("Year"))
        ' Code is read only here and in the DataRowView constructor, which makes these the only
        ' constructors that fill m_Code.
        m_Code = IIf(IsDBNull(dr("Code")), Nothing, dr("Code"))
        ' Traced: an OpenQty cell of DBNull gives IsDBNull True, so Nothing is stored; a cell of 5
        ' gives False, so the boxed 5 is stored unchanged.
        m_OpenQty = IIf(IsDBNull(dr("OpenQty")), Nothing, dr("OpenQty"))
        m_OpenQty2 = IIf(IsDBNull(dr("OpenQty2")), Nothing, dr("OpenQty2"))
        m_OpenAmt = IIf(IsDBNull(dr("OpenAmt")), Nothing, dr("OpenAmt"))
        m_Qty01 = IIf(IsDBNull(dr("Qty01")), Nothing, dr("Qty01"))
        m_Qty02 = IIf(IsDBNull(dr("Qty02")), Nothing, dr("Qty02"))
        m_Qty03 = IIf(IsDBNull(dr("Qty03")), Nothing, dr("Qty03"))
        m_Qty04 = IIf(IsDBNull(dr("Qty04")), Nothing, dr("Qty04"))
        m_Qty05 = IIf(IsDBNull(dr("Qty05")), Nothing, dr("Qty05"))
        m_Qty06 = IIf(IsDBNull(dr("Qty06")), Nothing, dr("Qty06"))
        m_Qty07 = IIf(IsDBNull(dr("Qty07")), Nothing, dr("Qty07"))
        m_Qty08 = IIf(IsDBNull(dr("Qty08")), Nothing, dr("Qty08"))
        m_Qty09 = IIf(IsDBNull(dr("Qty09")), Nothing, dr("Qty09"))
        m_Qty10 = IIf(IsDBNull(dr("Qty10")), Nothing, dr("Qty10"))
        m_Qty11 = IIf(IsDBNull(dr("Qty11")), Nothing, dr("Qty11"))
        m_Qty12 = IIf(IsDBNull(dr("Qty12")), Nothing, dr("Qty12"))
        m_Qty201 = IIf(IsDBNull(dr("Qty201")), Nothing, dr("Qty201"))
        m_Qty202 = IIf(IsDBNull(dr("Qty202")), Nothing, dr("Qty202"))
        m_Qty203 = IIf(IsDBNull(dr("Qty203")), Nothing, dr("Qty203"))
        m_Qty204 = IIf(IsDBNull(dr("Qty204")), Nothing, dr("Qty204"))
        m_Qty205 = IIf(IsDBNull(dr("Qty205")), Nothing, dr("Qty205"))
        m_Qty206 = IIf(IsDBNull(dr("Qty206")), Nothing, dr("Qty206"))
        m_Qty207 = IIf(IsDBNull(dr("Qty207")), Nothing, dr("Qty207"))
        m_Qty208 = IIf(IsDBNull(dr("Qty208")), Nothing, dr("Qty208"))
        m_Qty209 = IIf(IsDBNull(dr("Qty209")), Nothing, dr("Qty209"))
        m_Qty210 = IIf(IsDBNull(dr("Qty210")), Nothing, dr("Qty210"))
        m_Qty211 = IIf(IsDBNull(dr("Qty211")), Nothing, dr("Qty211"))
        m_Qty212 = IIf(IsDBNull(dr("Qty212")), Nothing, dr("Qty212"))
        m_Amt01 = IIf(IsDBNull(dr("Amt01")), Nothing, dr("Amt01"))
        m_Amt02 = IIf(IsDBNull(dr("Amt02")), Nothing, dr("Amt02"))
        m_Amt03 = IIf(IsDBNull(dr("Amt03")), Nothing, dr("Amt03"))
        m_Amt04 = IIf(IsDBNull(dr("Amt04")), Nothing, dr("Amt04"))
        m_Amt05 = IIf(IsDBNull(dr("Amt05")), Nothing, dr("Amt05"))
        m_Amt06 = IIf(IsDBNull(dr("Amt06")), Nothing, dr("Amt06"))
        m_Amt07 = IIf(IsDBNull(dr("Amt07")), Nothing, dr("Amt07"))
        m_Amt08 = IIf(IsDBNull(dr("Amt08")), Nothing, dr("Amt08"))
        m_Amt09 = IIf(IsDBNull(dr("Amt09")), Nothing, dr("Amt09"))
        m_Amt10 = IIf(IsDBNull(dr("Amt10")), Nothing, dr("Amt10"))
        m_Amt11 = IIf(IsDBNull(dr("Amt11")), Nothing, dr("Amt11"))
        m_Amt12 = IIf(IsDBNull(dr("Amt12")), Nothing, dr("Amt12"))
        ' Status follows the same rule as every other column, with DBNull mapped to Nothing and
        ' any other value stored as read.
        m_Status = IIf(IsDBNull(dr("Status")), Nothing, dr("Status"))
    End Sub

    ''' <summary>
    ''' Follows the same column list and DBNull-to-Nothing mapping as the DataRow constructor, but
    ''' reads through the view's indexer, so it sees the row version that the view exposes. A name
    ''' missing from the underlying table makes the indexer throw.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        m_StoreID = IIf(IsDBNull(dr("StoreID")), Nothing, dr("StoreID"))
        m_ProductID = IIf(IsDBNull(dr("ProductID")), Nothing, dr("ProductID"))
        m_Year = IIf(IsDBNull(dr("Year")), Nothing, dr("Year"))
        ' Code is filled here as well, so an object built from a view and one built from its
        ' underlying row carry the same fields.
        m_Code = IIf(IsDBNull(dr("Code")), Nothing, dr("Code"))
        m_OpenQty = IIf(IsDBNull(dr("OpenQty")), Nothing, dr("OpenQty"))
        m_OpenQty2 = IIf(IsDBNull(dr("OpenQty2")), Nothing, dr("OpenQty2"))
        m_OpenAmt = IIf(IsDBNull(dr("OpenAmt")), Nothing, dr("OpenAmt"))
        m_Qty01 = IIf(IsDBNull(dr("Qty01")), Nothing, dr("Qty01"))
        m_Qty02 = IIf(IsDBNull(dr("Qty02")), Nothing, dr("Qty02"))
        m_Qty03 = IIf(IsDBNull(dr("Qty03")), Nothing, dr("Qty03"))
        m_Qty04 = IIf(IsDBNull(dr("Qty04")), Nothing, dr("Qty04"))
        m_Qty05 = IIf(IsDBNull(dr("Qty05")), Nothing, dr("Qty05"))
        m_Qty06 = IIf(IsDBNull(dr("Qty06")), Nothing, dr("Qty06"))
        m_Qty07 = IIf(IsDBNull(dr("Qty07")), Nothing, dr("Qty07"))
        m_Qty08 = IIf(IsDBNull(dr("Qty08")), Nothing, dr("Qty08"))
        m_Qty09 = IIf(IsDBNull(dr("Qty09")), Nothing, dr("Qty09"))
        m_Qty10 = IIf(IsDBNull(dr("Qty10")), Nothing, dr("Qty10"))
        m_Qty11 = IIf(IsDBNull(dr("Qty11")), Nothing, dr("Qty11"))
        m_Qty12 = IIf(IsDBNull(dr("Qty12")), Nothing, dr("Qty12"))
        m_Qty201 = IIf(IsDBNull(dr("Qty201")), Nothing, dr("Qty201"))
        m_Qty202 = IIf(IsDBNull(dr("Qty202")), Nothing, dr("Qty202"))
        m_Qty203 = IIf(IsDBNull(dr("Qty203")), Nothing, dr("Qty203"))
        m_Qty204 = IIf(IsDBNull(dr("Qty204")), Nothing, dr("Qty204"))
        m_Qty205 = IIf(IsDBNull(dr("Qty205")), Nothing, dr("Qty205"))
        m_Qty206 = IIf(IsDBNull(dr("Qty206")), Nothing, dr("Qty206"))
        m_Qty207 = IIf(IsDBNull(dr("Qty207")), Nothing, dr("Qty207"))
        m_Qty208 = IIf(IsDBNull(dr("Qty208")), Nothing, dr("Qty208"))
        m_Qty209 = IIf(IsDBNull(dr("Qty209")), Nothing, dr("Qty209"))
        m_Qty210 = IIf(IsDBNull(dr("Qty210")), Nothing, dr("Qty210"))
        m_Qty211 = IIf(IsDBNull(dr("Qty211")), Nothing, dr("Qty211"))
        m_Qty212 = IIf(IsDBNull(dr("Qty212")), Nothing, dr("Qty212"))
        m_Amt01 = IIf(IsDBNull(dr("Amt01")), Nothing, dr("Amt01"))
        m_Amt02 = IIf(IsDBNull(dr("Amt02")), Nothing, dr("Amt02"))
        m_Amt03 = IIf(IsDBNull(dr("Amt03")), Nothing, dr("Amt03"))
        m_Amt04 = IIf(IsDBNull(dr("Amt04")), Nothing, dr("Amt04"))
        m_Amt05 = IIf(IsDBNull(dr("Amt05")), Nothing, dr("Amt05"))
        m_Amt06 = IIf(IsDBNull(dr("Amt06")), Nothing, dr("Amt06"))
        m_Amt07 = IIf(IsDBNull(dr("Amt07")), Nothing, dr("Amt07"))
        m_Amt08 = IIf(IsDBNull(dr("Amt08")), Nothing, dr("Amt08"))
        m_Amt09 = IIf(IsDBNull(dr("Amt09")), Nothing, dr("Amt09"))
        m_Amt10 = IIf(IsDBNull(dr("Amt10")), Nothing, dr("Amt10"))
        m_Amt11 = IIf(IsDBNull(dr("Amt11")), Nothing, dr("Amt11"))
        m_Amt12 = IIf(IsDBNull(dr("Amt12")), Nothing, dr("Amt12"))
        ' After this line, all 44 fields hold either a column value or Nothing.
        m_Status = IIf(IsDBNull(dr("Status")), Nothing, dr("Status"))
    End Sub

    ' Properties
    ' <summary>
    ' Get or set StoreID.
    ' </summary>
    Public Property StoreID() As String
        Get
            ' Returns the stored reference without any conversion, so the getter gives back
            ' Nothing when the source column was DBNull.
            Return m_StoreID
        End Get
        Set(ByVal Value As String)
            ' Accepts any string, including Nothing or empty, with no check.
            m_StoreID = Value
        End Set
    End Property

    ' <summary>
    ' Get or set ProductID.
    ' </summary>
    Public Property [ProductID]() As String
        Get
            Return m_ProductID
        End Get
        Set(ByVal Value As String)
            m_ProductID = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Year.
    ' </summary>
    Public Property [Year]() As Object
        Get
            ' Returns the boxed value as stored; callers must convert it themselves and handle
            ' Nothing.
            Return m_Year
        End Get
        Set(ByVal Value As Object)
            m_Year = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Code.
    ' </summary>
    Public Property [Code]() As String
        Get
            ' Returns Nothing for objects built with the parameterless or 43-argument constructor
            ' until this property is set.
            Return m_Code
        End Get
        Set(ByVal Value As String)
            ' This setter is the only way to give Code a value after the 43-argument constructor.
            m_Code = Value
        End Set
    End Property

    ' <summary>
    ' Get or set OpenQty.
    ' </summary>
    Public Property [OpenQty]() As Object
        Get
            ' Returns Nothing when the source value was DBNull, so arithmetic on the result must
            ' first check for Nothing.
            Return m_OpenQty
        End Get
        Set(ByVal Value As Object)
            m_OpenQty = Value
        End Set
    End Property

    ' <summary>
    ' Get or set OpenQty2.
    ' </summary>
    Public Property [OpenQty2]() As Object
        Get
            Return m_OpenQty2
        End Get
        Set(ByVal Value As Object)
            m_OpenQty2 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set OpenAmt.
    ' </summary>
    Public Property [OpenAmt]() As Object
        Get
            Return m_OpenAmt
        End Get
        Set(ByVal Value As Object)
            m_OpenAmt = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty01.
    ' </summary>
    Public Property [Qty01]() As Object
        Get
            ' Each numbered quantity getter only returns its own field; no getter sums or compares
            ' the slots.
            Return m_Qty01
        End Get
        Set(ByVal Value As Object)
            m_Qty01 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty02.
    ' </summary>
    Public Property [Qty02]() As Object
        Get
            Return m_Qty02
        End Get
        Set(ByVal Value As Object)
            m_Qty02 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty03.
    ' </summary>
    Public Property [Qty03]() As Object
        Get
            Return m_Qty03
        End Get
        Set(ByVal Value As Object)
            m_Qty03 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty04.
    ' </summary>
    Public Property [Qty04]() As Object
        Get
            Return m_Qty04
        End Get
        Set(ByVal Value As Object)
            m_Qty04 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty05.
    ' </summary>
    Public Property [Qty05]() As Object
        Get
            Return m_Qty05
        End Get
        Set(ByVal Value As Object)
            m_Qty05 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty06.
    ' </summary>
    Public Property [Qty06]() As Object
        Get
            Return m_Qty06
        End Get
        Set(ByVal Value As Object)
            m_Qty06 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty07.
    ' </summary>
    Public Property [Qty07]() As Object
        Get
            Return m_Qty07
        End Get
        Set(ByVal Value As Object)
            m_Qty07 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty08.
    ' </summary>
    Public Property [Qty08]() As Object
        Get
            Return m_Qty08
        End Get
        Set(ByVal Value As Object)
            m_Qty08 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty09.
    ' </summary>
    Public Property [Qty09]() As Object
        Get
            Return m_Qty09
        End Get
        Set(ByVal Value As Object)
            m_Qty09 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty10.
    ' </summary>
    Public Property [Qty10]() As Object
        Get
            Return m_Qty10
        End Get
        Set(ByVal Value As Object)
            m_Qty10 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty11.
    ' </summary>
    Public Property [Qty11]() As Object
        Get
            Return m_Qty11
        End Get
        Set(ByVal Value As Object)
            m_Qty11 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty12.
    ' </summary>
    Public Property [Qty12]() As Object
        Get
            Return m_Qty12
        End Get
        Set(ByVal Value As Object)
            m_Qty12 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty201.
    ' </summary>
    Public Property [Qty201]() As Object
        Get
            ' Reads the second quantity set independently of Qty01; changing one set never affects
            ' the other.
            Return m_Qty201
        End Get
        Set(ByVal Value As Object)
            m_Qty201 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty202.
    ' </summary>
    Public Property [Qty202]() As Object
        Get
            Return m_Qty202
        End Get
        Set(ByVal Value As Object)
            m_Qty202 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty203.
    ' </summary>
    Public Property [Qty203]() As Object
        Get
            Return m_Qty203
        End Get
        Set(ByVal Value As Object)
            m_Qty203 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty204.
    ' </summary>
    Public Property [Qty204]() As Object
        Get
            Return m_Qty204
        End Get
        Set(ByVal Value As Object)
            m_Qty204 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty205.
    ' </summary>
    Public Property [Qty205]() As Object
        Get
            Return m_Qty205
        End Get
        Set(ByVal Value As Object)
            m_Qty205 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty206.
    ' </summary>
    Public Property [Qty206]() As Object
        Get
            Return m_Qty206
        End Get
        Set(ByVal Value As Object)
            m_Qty206 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty207.
    ' </summary>
    Public Property [Qty207]() As Object
        Get
            Return m_Qty207
        End Get
        Set(ByVal Value As Object)
            m_Qty207 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty208.
    ' </summary>
    Public Property [Qty208]() As Object
        Get
            Return m_Qty208
        End Get
        Set(ByVal Value As Object)
            m_Qty208 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty209.
    ' </summary>
    Public Property [Qty209]() As Object
        Get
            Return m_Qty209
        End Get
        Set(ByVal Value As Object)
            m_Qty209 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty210.
    ' </summary>
    Public Property [Qty210]() As Object
        Get
            Return m_Qty210
        End Get
        Set(ByVal Value As Object)
            m_Qty210 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty211.
    ' </summary>
    Public Property [Qty211]() As Object
        Get
            Return m_Qty211
        End Get
        Set(ByVal Value As Object)
            m_Qty211 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Qty212.
    ' </summary>
    Public Property [Qty212]() As Object
        Get
            Return m_Qty212
        End Get
        Set(ByVal Value As Object)
            m_Qty212 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Amt01.
    ' </summary>
    Public Property [Amt01]() As Object
        Get
            ' Returns the amount as it was stored, possibly Nothing, with no rounding or currency
            ' handling.
            Return m_Amt01
        End Get
        Set(ByVal Value As Object)
            m_Amt01 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Amt02.
    ' </summary>
    Public Property [Amt02]() As Object
        Get
            Return m_Amt02
        End Get
        Set(ByVal Value As Object)
            m_Amt02 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Amt03.
    ' </summary>
    Public Property [Amt03]() As Object
        Get
            Return m_Amt03
        End Get
        Set(ByVal Value As Object)
            m_Amt03 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Amt04.
    ' </summary>
    Public Property [Amt04]() As Object
        Get
            Return m_Amt04
        End Get
        Set(ByVal Value As Object)
            m_Amt04 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Amt05.
    ' </summary>
    Public Property [Amt05]() As Object
        Get
            Return m_Amt05
        End Get
        Set(ByVal Value As Object)
            m_Amt05 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Amt06.
    ' </summary>
    Public Property [Amt06]() As Object
        Get
            Return m_Amt06
        End Get
        Set(ByVal Value As Object)
            m_Amt06 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Amt07.
    ' </summary>
    Public Property [Amt07]() As Object
        Get
            Return m_Amt07
        End Get
        Set(ByVal Value As Object)
            m_Amt07 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Amt08.
    ' </summary>
    Public Property [Amt08]() As Object
        Get
            Return m_Amt08
        End Get
        Set(ByVal Value As Object)
            m_Amt08 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Amt09.
    ' </summary>
    Public Property [Amt09]() As Object
        Get
            Return m_Amt09
        End Get
        Set(ByVal Value As Object)
            m_Amt09 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Amt10.
    ' </summary>
    Public Property [Amt10]() As Object
        Get
            Return m_Amt10
        End Get
        Set(ByVal Value As Object)
            m_Amt10 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Amt11.
    ' </summary>
    Public Property [Amt11]() As Object
        Get
            Return m_Amt11
        End Get
        Set(ByVal Value As Object)
            m_Amt11 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Amt12.
    ' </summary>
    Public Property [Amt12]() As Object
        Get
            ' Returns the last amount slot, which, like the other eleven, is not validated.
            Return m_Amt12
        End Get
        Set(ByVal Value As Object)
            m_Amt12 = Value
        End Set
    End Property

    ' <summary>
    ' Get or set Status.
    ' </summary>
    Public Property [Status]() As Object
        Get
            ' Returns Status exactly as stored, in whatever type the constructor or setter
            ' supplied.
            Return m_Status
        End Get
        Set(ByVal Value As Object)
            ' Any object is accepted, including DBNull.Value, which is kept as DBNull rather than
            ' converted to Nothing.
            m_Status = Value
        End Set
    End Property

End Class
