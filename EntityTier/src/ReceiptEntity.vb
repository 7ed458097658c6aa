''' <summary>
''' Holds one receipt record in memory as plain fields behind read/write properties, built empty,
''' from individual arguments, from a DataRow or from a DataRowView. The two row-based constructors
''' map the same seventeen columns by name and turn DBNull into Nothing. The argument constructor
''' fills the first thirteen fields and leaves StoreID, ExportID, ReceiptType and IncomeID at
''' Nothing. The properties neither validate nor convert beyond what each setter's parameter type
''' imposes, so whoever fills the object decides what values it holds.
''' </summary>
Public Class ReceiptEntity
    Private _ID As String
    Private _Number As String
    Private _Date As DateTime
    Private _CustomerID As String
    Private _ObjectName As String
    Private _ObjectAddress As String
    Private _Description As String
    ''' <summary>
    ''' Declared without a type, so this field and _Status are Object and keep whatever runtime type
    ''' the column or caller supplies, for example a Decimal from a numeric column, which the
    ''' property returns unchanged.
    ''' </summary>
    Private _Amount
    Private _Doccument As String
    Private _UpdateTime As Date
    Private _UserID As String
    Private _Status
    Private _RootID As String
    Private _StoreID As String
    Private _ExportID As String
    Private _ReceiptType As String
    Private _IncomeID As String

    ''' <summary>
    ''' Leaves every field at its default: the strings stay Nothing and both date fields hold Date's
    ''' default, midnight on 1 January of year 1.
    ''' </summary>
    Sub New()
    End Sub
    ''' <summary>
    ''' Each parameter has the same name as a field, because VB ignores case, so the parameter
    ''' shadows it; the Me. prefix is what makes each assignment reach the field rather than the
    ''' parameter.
    ''' </summary>
    Sub New(ByVal _ID As String, ByVal _number As String, ByVal _date As DateTime, ByVal _customerID As String, _
            ByVal _objectName As String, ByVal _objectAddress As String, ByVal _description As String, _
            ByVal _amount As Object, ByVal _doccument As String, ByVal _updateTime As DateTime, ByVal _userID As String, _
            ByVal _status As Object, ByVal _rootID As String)
        Me._ID = _ID
        Me._Number = _number
        Me._Date = _date
        Me._CustomerID = _customerID
        Me._ObjectName = _objectName
        Me._ObjectAddress = _objectAddress
        Me._Description = _description
        Me._Amount = _amount
        Me._Doccument = _doccument
        Me._UpdateTime = _updateTime
        Me._UserID = _userID
        Me._Status = _status
        Me._RootID = _rootID
    End Sub

    ''' <summary>
    ''' Every column is read by name, so the row must contain all seventeen of them or the indexer
    ''' throws. IIf evaluates both branches before choosing one and returns Object, which is then
    ''' converted implicitly to the field's type; a numeric ID of 42, for example, is stored as the
    ''' string "42".
    ''' </summary>
    Sub New(ByVal dr As DataRow)
        _ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        _Number = IIf(IsDBNull(dr("Number")), Nothing, dr("Number"))
        ' A DBNull date becomes Nothing converted to Date, that is 0001-01-01 00:00, so a missing
        ' date can't be told apart from a stored minimum date; the same holds for UpdateTime
        ' below.
        _Date = IIf(IsDBNull(dr("Date")), Nothing, dr("Date"))
        _CustomerID = IIf(IsDBNull(dr("CustomerID")), Nothing, dr("CustomerID"))
        _ObjectName = IIf(IsDBNull(dr("ObjectName")), Nothing, dr("ObjectName"))
        _ObjectAddress = IIf(IsDBNull(dr("ObjectAddress")), Nothing, dr("ObjectAddress"))
        _Description = IIf(IsDBNull(dr("Description")), Nothing, dr("Description"))
        _Amount = IIf(IsDBNull(dr("Amount")), Nothing, dr("Amount"))
        _Doccument = IIf(IsDBNull(dr("Doccument")), Nothing, dr("Doccument"))
        _UpdateTime = IIf(IsDBNull(dr("UpdateTime")), Nothing, dr("UpdateTime"))
        _UserID = IIf(IsDBNull(dr("UserID")), Nothing, dr("UserID"))
        _Status = IIf(IsDBNull(dr("Status")), Nothing, dr("Status"))
        _RootID = IIf(IsDBNull(dr("RootID")), Nothing, dr("RootID"))
        _StoreID = IIf(IsDBNull(dr("StoreID")), Nothing, dr("StoreID"))
        _ExportID = IIf(IsDBNull(dr("ExportID")), Nothing, dr("ExportID"))
        _ReceiptType = IIf(IsDBNull(dr("ReceiptType")), Nothing, dr("ReceiptType"))
        _IncomeID = IIf(IsDBNull(dr("IncomeID")), Nothing, dr("IncomeID"))
    End Sub

    ''' <summary>
    ''' Same column mapping as the DataRow constructor but read through the view's indexer, so any
    ''' change to one column list has to be repeated in the other.
    ''' </summary>
    Sub New(ByVal dr As DataRowView)
        _ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        _Number = IIf(IsDBNull(dr("Number")), Nothing, dr("Number"))
        _Date = IIf(IsDBNull(dr("Date")), Nothing, dr("Date"))
        _CustomerID = IIf(IsDBNull(dr("CustomerID")), Nothing, dr("CustomerID"))
        _ObjectName = IIf(IsDBNull(dr("ObjectName")), Nothing, dr("ObjectName"))
        _ObjectAddress = IIf(IsDBNull(dr("ObjectAddress")), Nothing, dr("ObjectAddress"))
        _Description = IIf(IsDBNull(dr("Description")), Nothing, dr("Description"))
        _Amount = IIf(IsDBNull(dr("Amount")), Nothing, dr("Amount"))
        _Doccument = IIf(IsDBNull(dr("Doccument")), Nothing, dr("Doccument"))
        _UpdateTime = IIf(IsDBNull(dr("UpdateTime")), Nothing, dr("UpdateTime"))
        _UserID = IIf(IsDBNull(dr("UserID")), Nothing, dr("UserID"))
        _Status = IIf(IsDBNull(dr("Status")), Nothing, dr("Status"))
        _RootID = IIf(IsDBNull(dr("RootID")), Nothing, dr("RootID"))
        _StoreID = IIf(IsDBNull(dr("StoreID")), Nothing, dr("StoreID"))
        _ExportID = IIf(IsDBNull(dr("ExportID")), Nothing, dr("ExportID"))
        _ReceiptType = IIf(IsDBNull(dr("ReceiptType")), Nothing, dr("ReceiptType"))
        _IncomeID = IIf(IsDBNull(dr("IncomeID")), Nothing, dr("IncomeID"))
    End Sub

    Property ID As String
        Get
            Return _ID
        End Get
        Set(ByVal value As String)
            _ID = value
        End Set
    End Property

    Property Number As String
        Get
            Return _Number
        End Get
        Set(ByVal value As String)
            _Number = value
        End Set
    End Property

    ''' <summary>
    ''' Square brackets escape the Date keyword so the property can carry that name; callers still
    ''' write receipt.Date.
    ''' </summary>
    Property [Date] As Date
        Get
            Return _Date
        End Get
        Set(ByVal value As Date)
            _Date = value
        End Set
    End Property

    Property CustomerID As String
        Get
            Return _CustomerID
        End Get
        Set(ByVal value As String)
            _CustomerID = value
        End Set
    End Property

    Property ObjectName As String
        Get
            Return _ObjectName
        End Get
        Set(ByVal value As String)
            _ObjectName = value
        End Set
    End Property

    Property ObjectAddress As String
        Get
            Return _ObjectAddress
        End Get
        Set(ByVal value As String)
            _ObjectAddress = value
        End Set
    End Property

    Property Description As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            _Description = value
        End Set
    End Property

    ''' <summary>
    ''' Any value, Nothing included, passes through untouched, so arithmetic on Amount needs a
    ''' conversion at the caller.
    ''' </summary>
    Property Amount As Object
        Get
            Return _Amount
        End Get
        Set(ByVal value As Object)
            _Amount = value
        End Set
    End Property

    Property Doccument As String
        Get
            Return _Doccument
        End Get
        Set(ByVal value As String)
            _Doccument = value
        End Set
    End Property

    ''' <summary>
    ''' Date is a value type, so assigning Nothing here stores the default date rather than an empty
    ''' value.
    ''' </summary>
    Property UpdateTime As Date
        Get
            Return _UpdateTime
        End Get
        Set(ByVal value As Date)
            _UpdateTime = value
        End Set
    End Property

    Property UserID As String
        Get
            Return _UserID
        End Get
        Set(ByVal value As String)
            _UserID = value
        End Set
    End Property

    Property Status As Object
        Get
            Return _Status
        End Get
        Set(ByVal value As Object)
            _Status = value
        End Set
    End Property

    Property RootID As String
        Get
            Return _RootID
        End Get
        Set(ByVal value As String)
            _RootID = value
        End Set
    End Property
    ''' <summary>
    ''' This property and the three after it are filled only by the row-based constructors or
    ''' through their setters, never by the thirteen-argument constructor.
    ''' </summary>
    Property StoreID As String
        Get
            Return _StoreID
        End Get
        Set(ByVal value As String)
            _StoreID = value
        End Set
    End Property
    Property ExportID As String
        Get
            Return _ExportID
        End Get
        Set(ByVal value As String)
            _ExportID = value
        End Set
    End Property
    Property ReceiptType As String
        Get
            Return _ReceiptType
        End Get
        Set(ByVal value As String)
            _ReceiptType = value
        End Set
    End Property
    Property IncomeID As String
        Get
            Return _IncomeID
        End Get
        Set(ByVal value As String)
            _IncomeID = value
        End Set
    End Property
End Class
