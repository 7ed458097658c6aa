''' <summary>
''' Holds one document record as a plain data object that is copied field by field out of database
''' results and carried between layers. It can be built empty, from a fixed set of header values, or
''' from a DataRow or DataRowView, where each column is read by name and DBNull becomes Nothing.
''' Every property only reads or writes its backing field, with no checks, conversion or change
''' tracking. Amount, quantity, type and status values are kept as Object, so they hold Nothing or
''' the boxed value exactly as the column supplied it, and callers must test for Nothing before
''' using them as numbers. The class relies on implicit conversion, since Object results are
''' assigned to String, DateTime and Boolean fields without casts.
''' </summary>
Public Class ImExportDirectEntity
    Private _ID As String
    Private _Sign As String
    Private _number As String
    ''' <summary>
    ''' A DateTime cannot hold Nothing, so an unset or null date ends up as DateTime.MinValue rather
    ''' than a missing marker, and callers have to compare against that to detect "no date".
    ''' </summary>
    Private _date As DateTime
    Private _dueDate As DateTime
    ''' <summary>
    ''' Typed as Object, so a null column stays Nothing while a value such as 30 stays boxed in the
    ''' column's own numeric type rather than being forced to one type here.
    ''' </summary>
    Private _dueDayQuantity As Object
    Private _vendorID As String
    Private _deliverer As String
    Private _description As String
    Private _doccument As String
    Private _exportID As String
    ''' <summary>
    ''' Left as Object so a missing cost (Nothing) is distinguishable from a cost of zero; any
    ''' arithmetic on it must first check for Nothing.
    ''' </summary>
    Private _purchaseCost As Object
    Private _apportionTypeID As Object
    Private _updateTime As DateTime
    Private _userID As String
    Private _status As Object
    Private _rootID As String
    Private _discountAmount As Object
    Private _orderVendorID As String
    Private _customerID As String
    Private _customerName As String
    Private _customerAddress As String
    Private _customerTaxCode As String
    Private _receiver As String
    Private _employeeID As String
    Private _receivedAmount As Object
    Private _driverID As String
    Private _driverTel As String
    Private _numberPlate As String
    Private _telContact As String
    ''' <summary>
    ''' Only this field is a Boolean, so unlike the Object fields it cannot tell a null column apart
    ''' from an explicit false.
    ''' </summary>
    Private _isCompareInvoice As Boolean
    Private _discountAmountVendor As Object


    ''' <summary>
    ''' Leaves every field at its default: strings and Object fields Nothing, both dates
    ''' DateTime.MinValue, IsCompareInvoice False. Callers fill it through the properties.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Sets only the header values passed in; due date, due day quantity, discount, customer,
    ''' driver, receiver and the other later fields stay at their defaults, so code that needs them
    ''' must set them through the properties afterwards.
    ''' </summary>
    Public Sub New(ByVal _ID As String, ByVal _Sign As String, ByVal _number As String, ByVal _date As DateTime _
                   , ByVal _vendorID As String, ByVal _deliverer As String, ByVal _description As String _
                   , ByVal _doccument As String, ByVal _exportID As String _
                   , ByVal _purchaseCost As Object, ByVal _apportionTypeID As Object, ByVal _updateTime As DateTime _
                   , ByVal _userID As String, ByVal _status As Object, ByVal _rootID As String)
        ' The parameters share the field names, so Me is what makes each line write the field;
        ' without it the parameter would just be assigned to itself and the field would stay
        ' unset.
        Me._ID = _ID
        Me._Sign = _Sign
        Me._number = _number
        Me._date = _date
        Me._vendorID = _vendorID
        Me._deliverer = _deliverer
        Me._description = _description
        Me._doccument = _doccument
        Me._exportID = _exportID
        Me._purchaseCost = _purchaseCost
        Me._apportionTypeID = _apportionTypeID
        Me._updateTime = _updateTime
        Me._userID = _userID
        Me._status = _status
        Me._rootID = _rootID
    End Sub

    ''' <summary>
    ''' Reads every column by name, so the row's table must contain all of these columns; a query
    ''' that omits one makes the indexer throw before the object is built. Each line maps DBNull to
    ''' Nothing and otherwise keeps the stored value.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        ' IIf is a function, so both branches are evaluated and dr("ID") is read even when it is
        ' DBNull; the Object result is then implicitly converted, so an integer 42 in this column
        ' would be stored as the string "42".
        Me._ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        Me._Sign = IIf(IsDBNull(dr("Sign")), Nothing, dr("Sign"))
        Me._number = IIf(IsDBNull(dr("Number")), Nothing, dr("Number"))
        ' When the column is DBNull, IIf returns Nothing and converting that to DateTime yields
        ' DateTime.MinValue, not an error; the same happens for DueDate and UpdateTime.
        Me._date = IIf(IsDBNull(dr("Date")), Nothing, dr("Date"))
        Me._dueDate = IIf(IsDBNull(dr("DueDate")), Nothing, dr("DueDate"))
        ' Stays Object, so DBNull becomes a real Nothing here instead of a type default, unlike
        ' the date and Boolean fields.
        Me._dueDayQuantity = IIf(IsDBNull(dr("DueDayQuantity")), Nothing, dr("DueDayQuantity"))
        Me._vendorID = IIf(IsDBNull(dr("VendorID")), Nothing, dr("VendorID"))
        Me._deliverer = IIf(IsDBNull(dr("Deliverer")), Nothing, dr("Deliverer"))
        Me._description = IIf(IsDBNull(dr("Description")), Nothing, dr("Description"))
        Me._doccument = IIf(IsDBNull(dr("Doccument")), Nothing, dr("Doccument"))
        Me._exportID = IIf(IsDBNull(dr("ExportID")), Nothing, dr("ExportID"))
        Me._purchaseCost = IIf(IsDBNull(dr("PurchaseCost")), Nothing, dr("PurchaseCost"))
        Me._apportionTypeID = IIf(IsDBNull(dr("ApportionTypeID")), Nothing, dr("ApportionTypeID"))
        Me._updateTime = IIf(IsDBNull(dr("UpdateTime")), Nothing, dr("UpdateTime"))
        Me._userID = IIf(IsDBNull(dr("UserID")), Nothing, dr("UserID"))
        Me._status = IIf(IsDBNull(dr("Status")), Nothing, dr("Status"))
        Me._rootID = IIf(IsDBNull(dr("RootID")), Nothing, dr("RootID"))
        Me._discountAmount = IIf(IsDBNull(dr("DiscountAmount")), Nothing, dr("DiscountAmount"))
        Me._orderVendorID = IIf(IsDBNull(dr("OrderVendorID")), Nothing, dr("OrderVendorID"))
        Me._customerID = IIf(IsDBNull(dr("CustomerID")), Nothing, dr("CustomerID"))
        Me._customerName = IIf(IsDBNull(dr("CustomerName")), Nothing, dr("CustomerName"))
        Me._customerAddress = IIf(IsDBNull(dr("CustomerAddress")), Nothing, dr("CustomerAddress"))
        Me._customerTaxCode = IIf(IsDBNull(dr("CustomerTaxCode")), Nothing, dr("CustomerTaxCode"))
        Me._receiver = IIf(IsDBNull(dr("Receiver")), Nothing, dr("Receiver"))
        Me._employeeID = IIf(IsDBNull(dr("EmployeeID")), Nothing, dr("EmployeeID"))
        Me._receivedAmount = IIf(IsDBNull(dr("ReceivedAmount")), Nothing, dr("ReceivedAmount"))
        Me._driverID = IIf(IsDBNull(dr("DriverID")), Nothing, dr("DriverID"))
        Me._driverTel = IIf(IsDBNull(dr("DriverTel")), Nothing, dr("DriverTel"))
        Me._numberPlate = IIf(IsDBNull(dr("NumberPlate")), Nothing, dr("NumberPlate"))
        Me._telContact = IIf(IsDBNull(dr("TelContact")), Nothing, dr("TelContact"))
        ' A DBNull column gives Nothing, which converts to False for this Boolean field, so a null
        ' flag and a false flag load identically.
        Me._isCompareInvoice = IIf(IsDBNull(dr("IsCompareInvoice")), Nothing, dr("IsCompareInvoice"))
        Me._discountAmountVendor = IIf(IsDBNull(dr("DiscountAmountVendor")), Nothing, dr("DiscountAmountVendor"))
    End Sub
    ''' <summary>
    ''' Mirrors the DataRow constructor line for line, reading the same column names through the
    ''' view; any column added to or renamed in one constructor must be changed in the other to keep
    ''' both load paths consistent.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        Me._ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        Me._Sign = IIf(IsDBNull(dr("Sign")), Nothing, dr("Sign"))
        Me._number = IIf(IsDBNull(dr("Number")), Nothing, dr("Number"))
        ' Same rule as the DataRow path: a null date becomes DateTime.MinValue.
        Me._date = IIf(IsDBNull(dr("Date")), Nothing, dr("Date"))
        Me._dueDate = IIf(IsDBNull(dr("DueDate")), Nothing, dr("DueDate"))
        Me._dueDayQuantity = IIf(IsDBNull(dr("DueDayQuantity")), Nothing, dr("DueDayQuantity"))
        Me._vendorID = IIf(IsDBNull(dr("VendorID")), Nothing, dr("VendorID"))
        Me._deliverer = IIf(IsDBNull(dr("Deliverer")), Nothing, dr("Deliverer"))
        Me._description = IIf(IsDBNull(dr("Description")), Nothing, dr("Description"))
        Me._doccument = IIf(IsDBNull(dr("Doccument")), Nothing, dr("Doccument"))
        Me._exportID = IIf(IsDBNull(dr("ExportID")), Nothing, dr("ExportID"))
        Me._purchaseCost = IIf(IsDBNull(dr("PurchaseCost")), Nothing, dr("PurchaseCost"))
        Me._apportionTypeID = IIf(IsDBNull(dr("ApportionTypeID")), Nothing, dr("ApportionTypeID"))
        Me._updateTime = IIf(IsDBNull(dr("UpdateTime")), Nothing, dr("UpdateTime"))
        Me._userID = IIf(IsDBNull(dr("UserID")), Nothing, dr("UserID"))
        Me._status = IIf(IsDBNull(dr("Status")), Nothing, dr("Status"))
        Me._rootID = IIf(IsDBNull(dr("RootID")), Nothing, dr("RootID"))
        Me._discountAmount = IIf(IsDBNull(dr("DiscountAmount")), Nothing, dr("DiscountAmount"))
        Me._orderVendorID = IIf(IsDBNull(dr("OrderVendorID")), Nothing, dr("OrderVendorID"))
        Me._customerID = IIf(IsDBNull(dr("CustomerID")), Nothing, dr("CustomerID"))
        Me._customerName = IIf(IsDBNull(dr("CustomerName")), Nothing, dr("CustomerName"))
        Me._customerAddress = IIf(IsDBNull(dr("CustomerAddress")), Nothing, dr("CustomerAddress"))
        Me._customerTaxCode = IIf(IsDBNull(dr("CustomerTaxCode")), Nothing, dr("CustomerTaxCode"))
        Me._receiver = IIf(IsDBNull(dr("Receiver")), Nothing, dr("Receiver"))
        Me._employeeID = IIf(IsDBNull(dr("EmployeeID")), Nothing, dr("EmployeeID"))
        Me._receivedAmount = IIf(IsDBNull(dr("ReceivedAmount")), Nothing, dr("ReceivedAmount"))
        Me._driverID = IIf(IsDBNull(dr("DriverID")), Nothing, dr("DriverID"))
        Me._driverTel = IIf(IsDBNull(dr("DriverTel")), Nothing, dr("DriverTel"))
        Me._numberPlate = IIf(IsDBNull(dr("NumberPlate")), Nothing, dr("NumberPlate"))
        Me._telContact = IIf(IsDBNull(dr("TelContact")), Nothing, dr("TelContact"))
        ' A null column becomes False here, exactly as in the DataRow constructor.
        Me._isCompareInvoice = IIf(IsDBNull(dr("IsCompareInvoice")), Nothing, dr("IsCompareInvoice"))
        Me._discountAmountVendor = IIf(IsDBNull(dr("DiscountAmountVendor")), Nothing, dr("DiscountAmountVendor"))
    End Sub

    ''' <summary>
    ''' Like the other properties, a plain pass-through to its field with no validation, so
    ''' assigning Nothing or an empty string is accepted as is.
    ''' </summary>
    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(ByVal Value As String)
            _ID = Value
        End Set
    End Property

    Public Property Sign() As String
        Get
            Return _Sign
        End Get
        Set(ByVal Value As String)
            _Sign = Value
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
    ''' Brackets are needed because Date is a Visual Basic keyword; the value is DateTime.MinValue
    ''' when loaded from a null column or never set.
    ''' </summary>
    Public Property [Date]() As DateTime
        Get
            Return _date
        End Get
        Set(ByVal Value As DateTime)
            _date = Value
        End Set
    End Property

    ''' <summary>
    ''' Filled only by the two row constructors; after the header-value constructor it reads
    ''' DateTime.MinValue until assigned.
    ''' </summary>
    Public Property DueDate() As DateTime
        Get
            Return _dueDate
        End Get
        Set(ByVal Value As DateTime)
            _dueDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns whatever object was stored, possibly Nothing or a boxed number of the column's type,
    ''' so callers should convert it themselves.
    ''' </summary>
    Public Property DueDayQuantity() As Object
        Get
            Return _dueDayQuantity
        End Get
        Set(ByVal Value As Object)
            _dueDayQuantity = Value
        End Set
    End Property

    Public Property VendorID() As String
        Get
            Return _vendorID
        End Get
        Set(ByVal Value As String)
            _vendorID = Value
        End Set
    End Property

    Public Property Deliverer() As String
        Get
            Return _deliverer
        End Get
        Set(ByVal Value As String)
            _deliverer = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal Value As String)
            _description = Value
        End Set
    End Property

    ''' <summary>
    ''' The name keeps the same spelling as the column read in the constructors; renaming the
    ''' property does not change the column name those constructors look up.
    ''' </summary>
    Public Property Doccument() As String
        Get
            Return _doccument
        End Get
        Set(ByVal Value As String)
            _doccument = Value
        End Set
    End Property

    Public Property ExportID() As String
        Get
            Return _exportID
        End Get
        Set(ByVal Value As String)
            _exportID = Value
        End Set
    End Property

    ''' <summary>
    ''' May return Nothing when the cost was null or never set; it is not defaulted to zero.
    ''' </summary>
    Public Property PurchaseCost() As Object
        Get
            Return _purchaseCost
        End Get
        Set(ByVal Value As Object)
            _purchaseCost = Value
        End Set
    End Property

    Public Property ApportionTypeID() As Object
        Get
            Return _apportionTypeID
        End Get
        Set(ByVal Value As Object)
            _apportionTypeID = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds DateTime.MinValue if the column was null, the same as the other dates.
    ''' </summary>
    Public Property UpdateTime() As DateTime
        Get
            Return _updateTime
        End Get
        Set(ByVal Value As DateTime)
            _updateTime = Value
        End Set
    End Property

    Public Property UserID() As String
        Get
            Return _userID
        End Get
        Set(ByVal Value As String)
            _userID = Value
        End Set
    End Property

    ''' <summary>
    ''' Object-typed, so it carries whatever status value the column held, or Nothing, without
    ''' conversion.
    ''' </summary>
    Public Property Status() As Object
        Get
            Return _status
        End Get
        Set(ByVal Value As Object)
            _status = Value
        End Set
    End Property

    Public Property RootID() As String
        Get
            Return _rootID
        End Get
        Set(ByVal Value As String)
            _rootID = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing means no value was loaded; this is kept distinct from a zero discount.
    ''' </summary>
    Public Property DiscountAmount() As Object
        Get
            Return _discountAmount
        End Get
        Set(ByVal Value As Object)
            _discountAmount = Value
        End Set
    End Property

    Public Property OrderVendorID() As String
        Get
            Return _orderVendorID
        End Get
        Set(ByVal Value As String)
            _orderVendorID = Value
        End Set
    End Property

    Public Property CustomerID() As String
        Get
            Return _customerID
        End Get
        Set(ByVal Value As String)
            _customerID = Value
        End Set
    End Property

    Public Property CustomerName() As String
        Get
            Return _customerName
        End Get
        Set(ByVal Value As String)
            _customerName = Value
        End Set
    End Property

    Public Property CustomerAddress() As String
        Get
            Return _customerAddress
        End Get
        Set(ByVal Value As String)
            _customerAddress = Value
        End Set
    End Property

    Public Property CustomerTaxCode() As String
        Get
            Return _customerTaxCode
        End Get
        Set(ByVal Value As String)
            _customerTaxCode = Value
        End Set
    End Property

    Public Property Receiver() As String
        Get
            Return _receiver
        End Get
        Set(ByVal Value As String)
            _receiver = Value
        End Set
    End Property

    Public Property EmployeeID() As String
        Get
            Return _employeeID
        End Get
        Set(ByVal Value As String)
            _employeeID = Value
        End Set
    End Property

    ''' <summary>
    ''' Like the other amounts, may be Nothing and must be checked before it is used in a
    ''' calculation.
    ''' </summary>
    Public Property ReceivedAmount() As Object
        Get
            Return _receivedAmount
        End Get
        Set(ByVal Value As Object)
            _receivedAmount = Value
        End Set
    End Property

    Public Property DriverID() As String
        Get
            Return _driverID
        End Get
        Set(ByVal Value As String)
            _driverID = Value
        End Set
    End Property

    Public Property DriverTel() As String
        Get
            Return _driverTel
        End Get
        Set(ByVal Value As String)
            _driverTel = Value
        End Set
    End Property

    Public Property NumberPlate() As String
        Get
            Return _numberPlate
        End Get
        Set(ByVal Value As String)
            _numberPlate = Value
        End Set
    End Property

    Public Property TelContact() As String
        Get
            Return _telContact
        End Get
        Set(ByVal Value As String)
            _telContact = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads False both when the flag was false and when the source column was null or never set.
    ''' </summary>
    Public Property IsCompareInvoice() As Boolean
        Get
            Return _isCompareInvoice
        End Get
        Set(ByVal Value As Boolean)
            _isCompareInvoice = Value
        End Set
    End Property

    ''' <summary>
    ''' Loaded only by the row constructors; the header-value constructor leaves it Nothing.
    ''' </summary>
    Public Property DiscountAmountVendor() As Object
        Get
            Return _discountAmountVendor
        End Get
        Set(ByVal Value As Object)
            _discountAmountVendor = Value
        End Set
    End Property

End Class
