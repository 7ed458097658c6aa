''' <summary>
''' Holds one export record as a plain data object and builds it either from individual values or
''' from a data row. The DataRow and DataRowView constructors read the same columns with identical
''' keys in the same order. Both map database nulls to Nothing, which becomes the type default for
''' Date and Boolean fields. The value constructor fills only part of the fields. Every property is
''' a plain read-write wrapper over a private backing field, so nothing is validated or derived.
''' Object-typed fields keep the raw value, while String, Date and Boolean fields rely on Visual
''' Basic's implicit conversion when assigned.
''' </summary>
Public Class ExportEntity

    ''' <summary>
    ''' Leaves every field at its type default until callers set properties afterwards: String and
    ''' Object fields are Nothing, Date fields are Date.MinValue (midnight, 1 January 0001), and
    ''' Boolean fields are False.
    ''' </summary>
    Public Sub New()

    End Sub


    ''' <summary>
    ''' Assigns 18 of the 30 fields from the arguments. OrderID, DueDate, DueDayQuantity, Extras,
    ''' ReceivedAmount, StoreID, Sign, customerTel, deliveryAddress, DiscountAmount, DiscountRate
    ''' and isSaleKg keep their defaults, so a caller needing them must set the properties after
    ''' construction.
    ''' </summary>
    Public Sub New(_ID As String, _exportTypeID As String, _number As String, _date As Date, _customerID As String, _customerName As String, _customerAddress As String, _customerTaxCode As String, _receiver As String, _description As String, _doccument As String, _importID As String, _employeeID As Object, _debt As Object, _updateTime As Date, _userID As String, _status As Object, _rootID As String)
        mID = _ID
        mExportTypeID = _exportTypeID
        mNumber = _number
        mDate = _date
        mCustomerID = _customerID
        mCustomerName = _customerName
        mCustomerAddress = _customerAddress
        mCustomerTaxCode = _customerTaxCode
        mReceiver = _receiver
        mDescription = _description
        mDoccument = _doccument
        mImportID = _importID
        ' _employeeID arrives as Object but mEmployeeID is String, so it is converted at run time:
        ' an Integer 42 becomes "42" and Nothing stays Nothing.
        mEmployeeID = _employeeID
        ' _debt is Object but mDebt is Boolean. A Boolean passes through, a number gives True
        ' unless it is 0, and text such as "True" is parsed. Nothing gives False, and a value that
        ' cannot be converted throws InvalidCastException here.
        mDebt = _debt
        mUpdateTime = _updateTime
        mUserID = _userID
        ' Status is stored exactly as passed, with no conversion, because both the parameter and
        ' the field are Object.
        mStatus = _status
        mRootID = _rootID
    End Sub

    ''' <summary>
    ''' Copies each column of the row into its field. A DBNull cell becomes Nothing, so a null date
    ''' reads back as Date.MinValue and a null Debt or isSaleKg reads back as False. Callers cannot
    ''' tell these apart from a stored 1 January 0001 or a stored False.
    ''' </summary>
    Public Sub New(dr As DataRow)
        ' IIf is an ordinary function, so both branches are evaluated. Each cell is read twice,
        ' and a key that names no column throws ArgumentException before the null test can help.
        ' IIf returns Object, so non-null values reach typed fields through implicit conversion.
        mID = IIf(IsDBNull(dr(f.ao(1006963422))), Nothing, dr(f.ao(1006963422)))
        mExportTypeID = IIf(IsDBNull(dr(f.ao(1006964727))), Nothing, dr(f.ao(1006964727)))
        ' OrderID, along with the other fields the value constructor skips, is filled only by the
        ' two row constructors.
        mOrderID = IIf(IsDBNull(dr(f.ao(1006964634))), Nothing, dr(f.ao(1006964634)))
        mNumber = IIf(IsDBNull(dr(f.ao(1006963415))), Nothing, dr(f.ao(1006963415)))
        mDate = IIf(IsDBNull(dr(f.ao(1006963392))), Nothing, dr(f.ao(1006963392)))
        mDueDate = IIf(IsDBNull(dr(f.ao(1006964628))), Nothing, dr(f.ao(1006964628)))
        ' DueDayQuantity is an Object field, so it keeps the cell's own boxed type (for example an
        ' Int32). Callers must convert it themselves and must allow for Nothing.
        mDueDayQuantity = IIf(IsDBNull(dr(f.ao(1006964614))), Nothing, dr(f.ao(1006964614)))
        mCustomerID = IIf(IsDBNull(dr(f.ao(1006963308))), Nothing, dr(f.ao(1006963308)))
        mCustomerName = IIf(IsDBNull(dr(f.ao(1006964651))), Nothing, dr(f.ao(1006964651)))
        mCustomerAddress = IIf(IsDBNull(dr(f.ao(1006964574))), Nothing, dr(f.ao(1006964574)))
        mCustomerTaxCode = IIf(IsDBNull(dr(f.ao(1006964544))), Nothing, dr(f.ao(1006964544)))
        mReceiver = IIf(IsDBNull(dr(f.ao(1006964586))), Nothing, dr(f.ao(1006964586)))
        mDescription = IIf(IsDBNull(dr(f.ao(1006963455))), Nothing, dr(f.ao(1006963455)))
        mDoccument = IIf(IsDBNull(dr(f.ao(1006963358))), Nothing, dr(f.ao(1006963358)))
        mImportID = IIf(IsDBNull(dr(f.ao(1006964581))), Nothing, dr(f.ao(1006964581)))
        mEmployeeID = IIf(IsDBNull(dr(f.ao(1006964500))), Nothing, dr(f.ao(1006964500)))
        ' A bit column gives True or False directly, and a numeric cell gives True for any nonzero
        ' value. Any other cell content is converted at run time and throws InvalidCastException
        ' if it cannot become a Boolean.
        mDebt = IIf(IsDBNull(dr(f.ao(1006964485))), Nothing, dr(f.ao(1006964485)))
        mUpdateTime = IIf(IsDBNull(dr(f.ao(1006963342))), Nothing, dr(f.ao(1006963342)))
        mUserID = IIf(IsDBNull(dr(f.ao(1006963391))), Nothing, dr(f.ao(1006963391)))
        mStatus = IIf(IsDBNull(dr(f.ao(1006963368))), Nothing, dr(f.ao(1006963368)))
        mRootID = IIf(IsDBNull(dr(f.ao(1006963365))), Nothing, dr(f.ao(1006963365)))
        mExtras = IIf(IsDBNull(dr(f.ao(1006964528))), Nothing, dr(f.ao(1006964528)))
        mReceivedAmount = IIf(IsDBNull(dr(f.ao(1006964525))), Nothing, dr(f.ao(1006964525)))
        mStoreID = IIf(IsDBNull(dr(f.ao(1006963286))), Nothing, dr(f.ao(1006963286)))
        mSign = IIf(IsDBNull(dr(f.ao(1006963573))), Nothing, dr(f.ao(1006963573)))
        mCustomerTel = IIf(IsDBNull(dr(f.ao(1006963926))), Nothing, dr(f.ao(1006963926)))
        mDeliveryAddress = IIf(IsDBNull(dr(f.ao(1006963908))), Nothing, dr(f.ao(1006963908)))
        mDiscountAmount = IIf(IsDBNull(dr(f.ao(1006963950))), Nothing, dr(f.ao(1006963950)))
        mDiscountRate = IIf(IsDBNull(dr(f.ao(1006963859))), Nothing, dr(f.ao(1006963859)))
        mIsSaleKg = IIf(IsDBNull(dr(f.ao(1006963846))), Nothing, dr(f.ao(1006963846)))
    End Sub

    ''' <summary>
    ''' Uses the same keys, order and null handling as the DataRow constructor, so the two must be
    ''' edited together. Reading through the view returns the row version the view exposes, such as
    ''' a proposed value while an edit through the view is still open.
    ''' </summary>
    Public Sub New(dr As DataRowView)
        mID = IIf(IsDBNull(dr(f.ao(1006963422))), Nothing, dr(f.ao(1006963422)))
        mExportTypeID = IIf(IsDBNull(dr(f.ao(1006964727))), Nothing, dr(f.ao(1006964727)))
        mOrderID = IIf(IsDBNull(dr(f.ao(1006964634))), Nothing, dr(f.ao(1006964634)))
        mNumber = IIf(IsDBNull(dr(f.ao(1006963415))), Nothing, dr(f.ao(1006963415)))
        mDate = IIf(IsDBNull(dr(f.ao(1006963392))), Nothing, dr(f.ao(1006963392)))
        mDueDate = IIf(IsDBNull(dr(f.ao(1006964628))), Nothing, dr(f.ao(1006964628)))
        mDueDayQuantity = IIf(IsDBNull(dr(f.ao(1006964614))), Nothing, dr(f.ao(1006964614)))
        mCustomerID = IIf(IsDBNull(dr(f.ao(1006963308))), Nothing, dr(f.ao(1006963308)))
        mCustomerName = IIf(IsDBNull(dr(f.ao(1006964651))), Nothing, dr(f.ao(1006964651)))
        mCustomerAddress = IIf(IsDBNull(dr(f.ao(1006964574))), Nothing, dr(f.ao(1006964574)))
        mCustomerTaxCode = IIf(IsDBNull(dr(f.ao(1006964544))), Nothing, dr(f.ao(1006964544)))
        mReceiver = IIf(IsDBNull(dr(f.ao(1006964586))), Nothing, dr(f.ao(1006964586)))
        mDescription = IIf(IsDBNull(dr(f.ao(1006963455))), Nothing, dr(f.ao(1006963455)))
        mDoccument = IIf(IsDBNull(dr(f.ao(1006963358))), Nothing, dr(f.ao(1006963358)))
        mImportID = IIf(IsDBNull(dr(f.ao(1006964581))), Nothing, dr(f.ao(1006964581)))
        mEmployeeID = IIf(IsDBNull(dr(f.ao(1006964500))), Nothing, dr(f.ao(1006964500)))
        mDebt = IIf(IsDBNull(dr(f.ao(1006964485))), Nothing, dr(f.ao(1006964485)))
        mUpdateTime = IIf(IsDBNull(dr(f.ao(1006963342))), Nothing, dr(f.ao(1006963342)))
        mUserID = IIf(IsDBNull(dr(f.ao(1006963391))), Nothing, dr(f.ao(1006963391)))
        mStatus = IIf(IsDBNull(dr(f.ao(1006963368))), Nothing, dr(f.ao(1006963368)))
        mRootID = IIf(IsDBNull(dr(f.ao(1006963365))), Nothing, dr(f.ao(1006963365)))
        mExtras = IIf(IsDBNull(dr(f.ao(1006964528))), Nothing, dr(f.ao(1006964528)))
        mReceivedAmount = IIf(IsDBNull(dr(f.ao(1006964525))), Nothing, dr(f.ao(1006964525)))
        mStoreID = IIf(IsDBNull(dr(f.ao(1006963286))), Nothing, dr(f.ao(1006963286)))
        mSign = IIf(IsDBNull(dr(f.ao(1006963573))), Nothing, dr(f.ao(1006963573)))
        mCustomerTel = IIf(IsDBNull(dr(f.ao(1006963926))), Nothing, dr(f.ao(1006963926)))
        mDeliveryAddress = IIf(IsDBNull(dr(f.ao(1006963908))), Nothing, dr(f.ao(1006963908)))
        mDiscountAmount = IIf(IsDBNull(dr(f.ao(1006963950))), Nothing, dr(f.ao(1006963950)))
        mDiscountRate = IIf(IsDBNull(dr(f.ao(1006963859))), Nothing, dr(f.ao(1006963859)))
        mIsSaleKg = IIf(IsDBNull(dr(f.ao(1006963846))), Nothing, dr(f.ao(1006963846)))
    End Sub

    ''' <summary>
    ''' ID is Nothing after the default constructor or when the row's cell was DBNull.
    ''' </summary>
    Private mID As String
    Property ID() As String
        Get
            Return mID
        End Get
        Set(ByVal _Data As String)
            mID = _Data
        End Set
    End Property

    Private mExportTypeID As String
    Property ExportTypeID() As String
        Get
            Return mExportTypeID
        End Get
        Set(ByVal _Data As String)
            mExportTypeID = _Data
        End Set
    End Property

    Private mOrderID As String
    Property OrderID() As String
        Get
            Return mOrderID
        End Get
        Set(ByVal _Data As String)
            mOrderID = _Data
        End Set
    End Property

    Private mNumber As String
    Property Number() As String
        Get
            Return mNumber
        End Get
        Set(ByVal _Data As String)
            mNumber = _Data
        End Set
    End Property

    Private mDate As Date
    ''' <summary>
    ''' Date is bracketed because it is a Visual Basic keyword; callers still write entity.Date.
    ''' </summary>
    Property [Date]() As Date
        Get
            Return mDate
        End Get
        Set(ByVal _Data As Date)
            mDate = _Data
        End Set
    End Property

    ''' <summary>
    ''' DueDate is set only by the row constructors. After the value constructor, or for a null
    ''' cell, it holds Date.MinValue rather than Nothing, because Date is a value type.
    ''' </summary>
    Private mDueDate As Date
    Property DueDate() As Date
        Get
            Return mDueDate
        End Get
        Set(ByVal _Data As Date)
            mDueDate = _Data
        End Set
    End Property

    ''' <summary>
    ''' DueDayQuantity is typed Object, so the setter accepts any value unchecked and the getter
    ''' returns it unchanged.
    ''' </summary>
    Private mDueDayQuantity As Object
    Property DueDayQuantity() As Object
        Get
            Return mDueDayQuantity
        End Get
        Set(ByVal _Data As Object)
            mDueDayQuantity = _Data
        End Set
    End Property

    Private mCustomerID As String
    Property CustomerID() As String
        Get
            Return mCustomerID
        End Get
        Set(ByVal _Data As String)
            mCustomerID = _Data
        End Set
    End Property

    Private mCustomerName As String
    Property CustomerName() As String
        Get
            Return mCustomerName
        End Get
        Set(ByVal _Data As String)
            mCustomerName = _Data
        End Set
    End Property

    Private mCustomerAddress As String
    Property CustomerAddress() As String
        Get
            Return mCustomerAddress
        End Get
        Set(ByVal _Data As String)
            mCustomerAddress = _Data
        End Set
    End Property

    Private mCustomerTaxCode As String
    Property CustomerTaxCode() As String
        Get
            Return mCustomerTaxCode
        End Get
        Set(ByVal _Data As String)
            mCustomerTaxCode = _Data
        End Set
    End Property

    Private mReceiver As String
    Property Receiver() As String
        Get
            Return mReceiver
        End Get
        Set(ByVal _Data As String)
            mReceiver = _Data
        End Set
    End Property

    Private mDescription As String
    Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal _Data As String)
            mDescription = _Data
        End Set
    End Property

    Private mDoccument As String
    Property Doccument() As String
        Get
            Return mDoccument
        End Get
        Set(ByVal _Data As String)
            mDoccument = _Data
        End Set
    End Property

    Private mImportID As String
    Property ImportID() As String
        Get
            Return mImportID
        End Get
        Set(ByVal _Data As String)
            mImportID = _Data
        End Set
    End Property

    ''' <summary>
    ''' EmployeeID is stored as String even though both kinds of constructor supply it untyped, so
    ''' the conversion happens on assignment.
    ''' </summary>
    Private mEmployeeID As String
    Property EmployeeID() As String
        Get
            Return mEmployeeID
        End Get
        Set(ByVal _Data As String)
            mEmployeeID = _Data
        End Set
    End Property

    ''' <summary>
    ''' Debt is Boolean, so it has no empty state: a missing or null debt flag reads as False.
    ''' </summary>
    Private mDebt As Boolean
    Property Debt() As Boolean
        Get
            Return mDebt
        End Get
        Set(ByVal _Data As Boolean)
            mDebt = _Data
        End Set
    End Property

    ''' <summary>
    ''' UpdateTime holds Date.MinValue when the source cell was DBNull, the same as the other Date
    ''' fields.
    ''' </summary>
    Private mUpdateTime As Date
    Property UpdateTime() As Date
        Get
            Return mUpdateTime
        End Get
        Set(ByVal _Data As Date)
            mUpdateTime = _Data
        End Set
    End Property

    Private mUserID As String
    Property UserID() As String
        Get
            Return mUserID
        End Get
        Set(ByVal _Data As String)
            mUserID = _Data
        End Set
    End Property

    ''' <summary>
    ''' Status is typed Object so whatever the caller or the row supplies is kept unconverted;
    ''' Nothing stands for a DBNull cell.
    ''' </summary>
    Private mStatus As Object
    Property Status() As Object
        Get
            Return mStatus
        End Get
        Set(ByVal _Data As Object)
            mStatus = _Data
        End Set
    End Property

    Private mRootID As String
    Property RootID() As String
        Get
            Return mRootID
        End Get
        Set(ByVal _Data As String)
            mRootID = _Data
        End Set
    End Property

    Private mExtras As Object
    Property Extras() As Object
        Get
            Return mExtras
        End Get
        Set(ByVal _Data As Object)
            mExtras = _Data
        End Set
    End Property

    ''' <summary>
    ''' ReceivedAmount keeps the raw cell value. Arithmetic on it from Visual Basic is late-bound
    ''' and fails at run time if the value is Nothing or not numeric.
    ''' </summary>
    Private mReceivedAmount As Object
    Property ReceivedAmount() As Object
        Get
            Return mReceivedAmount
        End Get
        Set(ByVal _Data As Object)
            mReceivedAmount = _Data
        End Set
    End Property

    ''' <summary>
    ''' StoreID is set only by the row constructors or through this property; the value constructor
    ''' leaves it Nothing.
    ''' </summary>
    Private mStoreID As String
    Property StoreID() As String
        Get
            Return mStoreID
        End Get
        Set(value As String)
            mStoreID = value
        End Set
    End Property

    Private mSign As String
    Property Sign As String
        Get
            Return mSign
        End Get
        Set(value As String)
            mSign = value
        End Set
    End Property

    Private mCustomerTel As String
    ''' <summary>
    ''' The lowercase names customerTel, deliveryAddress and isSaleKg still resolve from Visual
    ''' Basic callers as CustomerTel and so on, because the language ignores case in identifiers.
    ''' </summary>
    Property customerTel As String
        Get
            Return mCustomerTel
        End Get
        Set(value As String)
            mCustomerTel = value
        End Set
    End Property

    Private mDeliveryAddress As String
    Property deliveryAddress As String
        Get
            Return mDeliveryAddress
        End Get
        Set(value As String)
            mDeliveryAddress = value
        End Set
    End Property

    ''' <summary>
    ''' DiscountAmount and DiscountRate are stored independently. Neither property computes or
    ''' checks one from the other, so keeping them consistent is up to the code that sets them.
    ''' </summary>
    Private mDiscountAmount As Object
    Property DiscountAmount As Object
        Get
            Return mDiscountAmount
        End Get
        Set(value As Object)
            mDiscountAmount = value
        End Set
    End Property

    Private mDiscountRate As Object
    Property DiscountRate As Object
        Get
            Return mDiscountRate
        End Get
        Set(value As Object)
            mDiscountRate = value
        End Set
    End Property

    ''' <summary>
    ''' isSaleKg is Boolean, so a null cell in the row and an explicit False both read back as
    ''' False.
    ''' </summary>
    Private mIsSaleKg As Boolean
    Property isSaleKg As Boolean
        Get
            Return mIsSaleKg
        End Get
        Set(value As Boolean)
            mIsSaleKg = value
        End Set
    End Property
End Class
