''' <summary>
''' Holds one order record as plain fields behind read-write properties. The record is filled in one
''' of three ways: by hand through the setters, by the positional constructor, or by copying named
''' columns out of a DataRow or DataRowView. Both row constructors read the same columns into the
''' same fields and turn each DBNull into Nothing. As a result, a null text column becomes Nothing,
''' a null date becomes DateTime.MinValue and a null integer becomes 0. No property validates
''' anything. The only conversions happen in the constructors, through late-bound assignment from
''' Object or String, and they throw InvalidCastException on values that do not fit the field's
''' type.
''' </summary>
Public Class OrderEntity
    Private _ID As String
    Private _QuotationID As String
    ''' <summary>
    ''' Filled only by the two row constructors or the setter. The positional constructor leaves it
    ''' Nothing.
    ''' </summary>
    Private _sign As String
    Private _number As String
    Private _date As DateTime
    Private _CustomerID As String
    Private _CustomerName As String
    ''' <summary>
    ''' Backs CustomerAddress. Like _sign, it is set only by the row constructors or the setter.
    ''' </summary>
    Private _address As String
    Private _PaymentTerm As String
    Private _BeginDateOfPayment As DateTime
    Private _NumberDateOfPayment As Integer
    ''' <summary>
    ''' Typed as Object so the raw column value, or Nothing, passes through unconverted. Readers
    ''' must cast it themselves.
    ''' </summary>
    Private _Deposit As Object
    Private _Receiver As String
    Private _ReceivedDate As DateTime
    Private _OrderStatus As Integer
    Private _DeliveryStatus As Integer
    Private _Tel As String
    Private _Fax As String
    Private _Note As String
    Private _UpdateTime As DateTime
    Private _UserID As String
    Private _Status As Integer
    Private _RootID As String
    Private _Extras As Object
    ''' <summary>
    ''' Date and DateTime are the same type in VB, so this behaves exactly like the other date
    ''' fields.
    ''' </summary>
    Private _DeliveryDate As Date
    Private _EmployeeID As String
    Private _StoreID As String

    ''' <summary>
    ''' Every field keeps its default: strings and objects Nothing, integers 0, dates
    ''' DateTime.MinValue. Callers then fill what they need through the properties.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Sets fifteen fields. Sign, address, begin and received dates, delivery status, tel, fax,
    ''' note, extras, delivery date, employee and store stay at their defaults.
    ''' </summary>
    Public Sub New(ByVal _ID As String, ByVal _QuotationID As String, _
                   ByVal _number As String, ByVal _date As Date, ByVal _CustomerID As String, ByVal _CustomerName As String, _
                   ByVal _paymentTerm As String, ByVal _NumberDateOfPayment As String, ByVal _OrderStatus As String, _
                   ByVal _Deposit As Object, ByVal _Receiver As Object, ByVal _updateTime As DateTime, ByVal _userID As String, ByVal _status As Object, ByVal _rootID As String)
        ' Me. is required on every line because each parameter shares its field's name, ignoring
        ' case. Without it, the parameter would be assigned to itself and the field left unset.
        Me._ID = _ID
        Me._QuotationID = _QuotationID
        Me._number = _number
        Me._date = _date
        Me._CustomerID = _CustomerID
        Me._CustomerName = _CustomerName
        Me._PaymentTerm = _paymentTerm
        ' The String parameter is converted to Integer at run time. For example, "30" becomes 30,
        ' while an empty or non-numeric string throws InvalidCastException.
        Me._NumberDateOfPayment = _NumberDateOfPayment
        ' Same String-to-Integer conversion as above, with the same failure on non-numeric text.
        Me._OrderStatus = _OrderStatus
        Me._Deposit = _Deposit
        ' The Object argument is converted to String through late binding. Nothing stays Nothing.
        Me._Receiver = _Receiver
        Me._UpdateTime = _updateTime
        Me._UserID = _userID
        ' The Object argument is converted to Integer, so Nothing becomes 0.
        Me._Status = _status
        Me._RootID = _rootID
    End Sub

    ''' <summary>
    ''' Every column named below must exist in the row's table; a missing one makes the indexer
    ''' throw ArgumentException. IIf evaluates both branches, so each column is read twice. Its
    ''' Object result is then converted to the field's type on assignment.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        Me._ID = IIf(IsDBNull(dr(_F.FieldID)), Nothing, dr(_F.FieldID))
        Me._sign = IIf(IsDBNull(dr(_O.fsign)), Nothing, dr(_O.fsign))
        Me._number = IIf(IsDBNull(dr(_O.fnumber)), Nothing, dr(_O.fnumber))
        ' A DBNull here yields Nothing, which lands in a DateTime as DateTime.MinValue. Callers
        ' see that value rather than an empty date.
        Me._date = IIf(IsDBNull(dr(_D.FieldDate)), Nothing, dr(_D.FieldDate))
        Me._CustomerID = IIf(IsDBNull(dr(_F.FieldCustomerID)), Nothing, dr(_F.FieldCustomerID))
        Me._CustomerName = IIf(IsDBNull(dr(_F.FieldCustomerName)), Nothing, dr(_F.FieldCustomerName))
        Me._address = IIf(IsDBNull(dr(_C.fAddress)), Nothing, dr(_C.fAddress))
        ' QuotationID is filled from the forderID column. _o and _O are the same identifier
        ' because VB names ignore case.
        Me._QuotationID = IIf(IsDBNull(dr(_o.forderID)), Nothing, dr(_o.forderID))
        Me._PaymentTerm = IIf(IsDBNull(dr(_o.paymentTerm)), Nothing, dr(_o.paymentTerm))
        Me._BeginDateOfPayment = IIf(IsDBNull(dr(_o.beginDateOfPayment)), Nothing, dr(_o.beginDateOfPayment))
        ' For Integer fields, Nothing converts to 0, so a null and a stored 0 look the same
        ' afterwards. A fractional value is rounded to the nearest even integer: 2.5 becomes 2 and
        ' 3.5 becomes 4.
        Me._NumberDateOfPayment = IIf(IsDBNull(dr(_o.numberDateOfPayment)), Nothing, dr(_o.numberDateOfPayment))
        ' Stored as read, with no conversion, so the field holds the column's own boxed type or
        ' Nothing.
        Me._Deposit = IIf(IsDBNull(dr(_o.fdeposit)), Nothing, dr(_o.fdeposit))
        Me._Receiver = IIf(IsDBNull(dr(_o.freciever)), Nothing, dr(_o.freciever))
        Me._ReceivedDate = IIf(IsDBNull(dr(_o.recievedDate)), Nothing, dr(_o.recievedDate))
        Me._OrderStatus = IIf(IsDBNull(dr(_o.orderStatus)), Nothing, dr(_o.orderStatus))
        Me._DeliveryStatus = IIf(IsDBNull(dr(_o.DeliveryStatus)), Nothing, dr(_o.DeliveryStatus))
        Me._Tel = IIf(IsDBNull(dr(_o.ftel)), Nothing, dr(_o.ftel))
        Me._Fax = IIf(IsDBNull(dr(_o.ffax)), Nothing, dr(_o.ffax))
        Me._Note = IIf(IsDBNull(dr(_o.fnote)), Nothing, dr(_o.fnote))
        Me._UpdateTime = IIf(IsDBNull(dr(_F.FieldDateTime)), Nothing, dr(_F.FieldDateTime))
        Me._UserID = IIf(IsDBNull(dr(_F.FieldUser)), Nothing, dr(_F.FieldUser))
        ' Same null-to-0 rule as the other Integer fields.
        Me._Status = IIf(IsDBNull(dr(_F.FieldStatus)), Nothing, dr(_F.FieldStatus))
        Me._RootID = IIf(IsDBNull(dr(_F.FieldRootID)), Nothing, dr(_F.FieldRootID))
        Me._Extras = IIf(IsDBNull(dr(_F.FieldExtras)), Nothing, dr(_F.FieldExtras))
        Me._DeliveryDate = IIf(IsDBNull(dr(_o.deliveryDate)), Nothing, dr(_o.deliveryDate))
        Me._EmployeeID = IIf(IsDBNull(dr(_o.EmployeeID)), Nothing, dr(_o.EmployeeID))
        Me._StoreID = IIf(IsDBNull(dr(_o.StoreID)), Nothing, dr(_o.StoreID))
    End Sub

    ''' <summary>
    ''' Mirrors the DataRow constructor field for field, so a column added or renamed there must be
    ''' changed here too. Values come through the view's indexer, which reads the row version the
    ''' view exposes. An edit begun on the view but not yet ended is therefore what gets copied.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        Me._ID = IIf(IsDBNull(dr(_F.FieldID)), Nothing, dr(_F.FieldID))
        Me._sign = IIf(IsDBNull(dr(_O.fsign)), Nothing, dr(_O.fsign))
        Me._number = IIf(IsDBNull(dr(_O.fnumber)), Nothing, dr(_O.fnumber))
        Me._date = IIf(IsDBNull(dr(_D.FieldDate)), Nothing, dr(_D.FieldDate))
        Me._CustomerID = IIf(IsDBNull(dr(_F.FieldCustomerID)), Nothing, dr(_F.FieldCustomerID))
        Me._CustomerName = IIf(IsDBNull(dr(_F.FieldCustomerName)), Nothing, dr(_F.FieldCustomerName))
        Me._address = IIf(IsDBNull(dr(_C.fAddress)), Nothing, dr(_C.fAddress))
        Me._QuotationID = IIf(IsDBNull(dr(_o.forderID)), Nothing, dr(_o.forderID))
        Me._PaymentTerm = IIf(IsDBNull(dr(_o.paymentTerm)), Nothing, dr(_o.paymentTerm))
        Me._BeginDateOfPayment = IIf(IsDBNull(dr(_o.beginDateOfPayment)), Nothing, dr(_o.beginDateOfPayment))
        Me._NumberDateOfPayment = IIf(IsDBNull(dr(_o.numberDateOfPayment)), Nothing, dr(_o.numberDateOfPayment))
        Me._Deposit = IIf(IsDBNull(dr(_o.fdeposit)), Nothing, dr(_o.fdeposit))
        Me._Receiver = IIf(IsDBNull(dr(_o.freciever)), Nothing, dr(_o.freciever))
        Me._ReceivedDate = IIf(IsDBNull(dr(_o.recievedDate)), Nothing, dr(_o.recievedDate))
        Me._OrderStatus = IIf(IsDBNull(dr(_o.orderStatus)), Nothing, dr(_o.orderStatus))
        Me._DeliveryStatus = IIf(IsDBNull(dr(_o.DeliveryStatus)), Nothing, dr(_o.DeliveryStatus))
        Me._Tel = IIf(IsDBNull(dr(_o.ftel)), Nothing, dr(_o.ftel))
        Me._Fax = IIf(IsDBNull(dr(_o.ffax)), Nothing, dr(_o.ffax))
        Me._Note = IIf(IsDBNull(dr(_o.fnote)), Nothing, dr(_o.fnote))
        Me._UpdateTime = IIf(IsDBNull(dr(_F.FieldDateTime)), Nothing, dr(_F.FieldDateTime))
        Me._UserID = IIf(IsDBNull(dr(_F.FieldUser)), Nothing, dr(_F.FieldUser))
        Me._Status = IIf(IsDBNull(dr(_F.FieldStatus)), Nothing, dr(_F.FieldStatus))
        Me._RootID = IIf(IsDBNull(dr(_F.FieldRootID)), Nothing, dr(_F.FieldRootID))
        Me._Extras = IIf(IsDBNull(dr(_F.FieldExtras)), Nothing, dr(_F.FieldExtras))
        Me._DeliveryDate = IIf(IsDBNull(dr(_o.deliveryDate)), Nothing, dr(_o.deliveryDate))
        Me._EmployeeID = IIf(IsDBNull(dr(_o.EmployeeID)), Nothing, dr(_o.EmployeeID))
        Me._StoreID = IIf(IsDBNull(dr(_o.StoreID)), Nothing, dr(_o.StoreID))
    End Sub

    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(ByVal Value As String)
            _ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing unless a row constructor or this setter filled it.
    ''' </summary>
    Public Property Sign() As String
        Get
            Return _sign
        End Get
        Set(ByVal Value As String)
            _sign = Value
        End Set
    End Property

    Public Property Number() As String
        Get
            Return _number
        End Get
        Set(ByVal Value As String)
            _number = Value
        End Set
    End Property
    ''' <summary>
    ''' The brackets are needed because Date is a VB keyword.
    ''' </summary>
    Public Property [Date]() As DateTime
        Get
            Return _date
        End Get
        Set(ByVal Value As DateTime)
            _date = Value
        End Set
    End Property
    Public Property CustomerID() As String
        Get
            Return _CustomerID
        End Get
        Set(ByVal Value As String)
            _CustomerID = Value
        End Set
    End Property
    Public Property CustomerName() As String
        Get
            Return _CustomerName
        End Get
        Set(ByVal Value As String)
            _CustomerName = Value
        End Set
    End Property

    ''' <summary>
    ''' The public name differs from the backing field _address, which the row constructors load
    ''' from the fAddress column.
    ''' </summary>
    Public Property CustomerAddress() As String
        Get
            Return _address
        End Get
        Set(ByVal Value As String)
            _address = Value
        End Set
    End Property

    ''' <summary>
    ''' When built from a row, this holds the forderID column's value.
    ''' </summary>
    Public Property QuotationID() As String
        Get
            Return _QuotationID
        End Get
        Set(ByVal Value As String)
            _QuotationID = Value
        End Set
    End Property

    Public Property paymentTerm() As String
        Get
            Return _PaymentTerm
        End Get
        Set(ByVal Value As String)
            _PaymentTerm = Value
        End Set

    End Property

    ''' <summary>
    ''' Reads DateTime.MinValue when never set or when the source column was null.
    ''' </summary>
    Public Property BeginDateOfPayment() As DateTime
        Get
            Return _BeginDateOfPayment
        End Get
        Set(ByVal value As DateTime)
            _BeginDateOfPayment = value
        End Set
    End Property

    ''' <summary>
    ''' 0 both when unset and when the source was null.
    ''' </summary>
    Public Property NumberDateOfPayment() As Integer
        Get
            Return _NumberDateOfPayment
        End Get
        Set(ByVal value As Integer)
            _NumberDateOfPayment = value
        End Set
    End Property
    ''' <summary>
    ''' Returns whatever object was stored, so its run-time type depends on the source column.
    ''' </summary>
    Public Property Deposit() As Object
        Get
            Return _Deposit
        End Get
        Set(ByVal Value As Object)
            _Deposit = Value
        End Set
    End Property

    Public Property Receiver() As String
        Get
            Return _Receiver
        End Get
        Set(ByVal Value As String)
            _Receiver = Value
        End Set
    End Property

    Public Property ReceivedDate() As DateTime
        Get
            Return _ReceivedDate
        End Get
        Set(ByVal value As DateTime)
            _ReceivedDate = value
        End Set
    End Property

    ''' <summary>
    ''' 0 covers three cases: never set, a null column, and a stored 0.
    ''' </summary>
    Public Property OrderStatus() As Integer
        Get
            Return _OrderStatus
        End Get
        Set(ByVal value As Integer)
            _OrderStatus = value
        End Set
    End Property

    Public Property DeliveryStatus() As Integer
        Get
            Return _DeliveryStatus
        End Get
        Set(ByVal value As Integer)
            _DeliveryStatus = value
        End Set
    End Property

    Public Property Tel() As String
        Get
            Return _Tel
        End Get
        Set(ByVal Value As String)
            _Tel = Value
        End Set
    End Property

    Public Property Fax() As String
        Get
            Return _Fax
        End Get
        Set(ByVal Value As String)
            _Fax = Value
        End Set
    End Property

    Public Property Note() As String
        Get
            Return _Note
        End Get
        Set(ByVal Value As String)
            _Note = Value
        End Set
    End Property

    Public Property UpdateTime() As DateTime
        Get
            Return _UpdateTime
        End Get
        Set(ByVal Value As DateTime)
            _UpdateTime = Value
        End Set
    End Property
    Public Property UserID() As String
        Get
            Return _UserID
        End Get
        Set(ByVal Value As String)
            _UserID = Value
        End Set
    End Property
    ''' <summary>
    ''' Declared Integer, although the positional constructor accepts Object and converts it on
    ''' assignment.
    ''' </summary>
    Public Property Status() As Integer
        Get
            Return _Status
        End Get
        Set(ByVal Value As Integer)
            _Status = Value
        End Set
    End Property

    Public Property RootID() As String
        Get
            Return _RootID
        End Get
        Set(ByVal Value As String)
            _RootID = Value
        End Set
    End Property

    ''' <summary>
    ''' Untyped like Deposit; only the row constructors and this setter fill it.
    ''' </summary>
    Public Property Extras() As Object
        Get
            Return _Extras
        End Get
        Set(ByVal value As Object)
            _Extras = value
        End Set
    End Property

    ''' <summary>
    ''' MinValue when unset, including after the positional constructor, which does not touch it.
    ''' </summary>
    Public Property DeliveryDate() As Date
        Get
            Return _DeliveryDate
        End Get
        Set(ByVal value As Date)
            _DeliveryDate = value
        End Set
    End Property

    Public Property EmployeeID() As String
        Get
            Return _EmployeeID
        End Get
        Set(ByVal value As String)
            _EmployeeID = value
        End Set
    End Property

    ''' <summary>
    ''' Filled only from a row or through this setter; otherwise Nothing.
    ''' </summary>
    Public Property StoreID() As String
        Get
            Return _StoreID
        End Get
        Set(ByVal value As String)
            _StoreID = value
        End Set
    End Property
End Class
