''' <summary>
''' Holds one record of a return document: ID, sign and number, date, the counterpart's ID, name,
''' address and tax code, deliverer, export ID, description, doccument, update time, user, status,
''' root ID, store ID and debit flag. It is filled either from positional arguments or from a
''' DataRow or DataRowView whose column names match the fields. The row constructors turn each
''' DBNull into Nothing, so callers test Is Nothing rather than IsDBNull. Each value is then read
''' and replaced through a plain read/write property that performs no checks.
''' </summary>
Public Class SaleReturnEntity
    Private _ID, _sign, _number As String
    Private _date As Date
    Private _objectID As String
    Private _objectName As String
    Private _objectAddress As String
    Private _objectTaxCode As String
    Private _deliverer As String
    Private _exportID As String
    Private _description As String
    Private _doccument As String
    Private _updateTime As Date
    Private _userID As String
    ''' <summary>
    ''' Status and isDebit are Object, so they keep whatever type their columns deliver, or Nothing
    ''' when the column is DBNull, and callers must convert them before comparing.
    ''' </summary>
    Private _status As Object
    Private _rootID As String
    Private _storeID As String
    Private _isDebit As Object
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Copies the values it is given into the matching fields; StoreID and isDebit are not among
    ''' them and stay Nothing.
    ''' </summary>
    Public Sub New(_ID As String, _sign As String, _sign2 As String, _number As String, _number2 As String, _date As Date, _date2 As Date, _currencyID As String, _exRate As Object, _objectID As String, _objectName As String,
                   _objectAddress As String, _objectTaxCode As String, _deliverer As String, _seriNumber As String, _invoiceNumber As String, _invoiceDate As Date,
                   _orderID As String, _contractID As String, _exportID As String, _description As String, _doccument As String, _updateTime As Date, _userID As String, _status As Object, _rootID As String)
        ' Every parameter has the same name as a field, so Me. is what makes the left side the
        ' field; without it each parameter would be assigned to itself and the field would stay
        ' unset.
        Me._ID = _ID
        Me._sign = _sign
        Me._number = _number
        Me._date = _date
        Me._objectID = _objectID
        Me._objectName = _objectName
        Me._objectAddress = _objectAddress
        Me._objectTaxCode = _objectTaxCode
        Me._deliverer = _deliverer
        Me._exportID = _exportID
        Me._description = _description
        Me._doccument = _doccument
        Me._updateTime = _updateTime
        Me._userID = _userID
        Me._status = _status
        Me._rootID = _rootID
    End Sub

    ''' <summary>
    ''' Reads eighteen columns by name, so the row must contain every one of them; indexing a
    ''' DataRow by a column name it lacks throws ArgumentException, and the object is not built.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        ' IIf is a function, so dr("ID") is read even when the column is DBNull; the result is an
        ' Object that is converted to String on assignment, so a numeric ID such as 42 is stored
        ' as "42".
        Me._ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        Me._sign = IIf(IsDBNull(dr("sign")), Nothing, dr("sign"))
        Me._number = IIf(IsDBNull(dr("number")), Nothing, dr("number"))
        ' A DBNull date becomes Nothing, and Nothing assigned to a Date gives Date.MinValue (00:00
        ' on 1 January 0001), so a missing date cannot be told apart from that real value.
        Me._date = IIf(IsDBNull(dr("date")), Nothing, dr("date"))
        Me._objectID = IIf(IsDBNull(dr("objectID")), Nothing, dr("objectID"))
        Me._objectName = IIf(IsDBNull(dr("objectName")), Nothing, dr("objectName"))
        Me._objectAddress = IIf(IsDBNull(dr("objectAddress")), Nothing, dr("objectAddress"))
        Me._objectTaxCode = IIf(IsDBNull(dr("objectTaxCode")), Nothing, dr("objectTaxCode"))
        Me._deliverer = IIf(IsDBNull(dr("deliverer")), Nothing, dr("deliverer"))
        Me._exportID = IIf(IsDBNull(dr("exportID")), Nothing, dr("exportID"))
        Me._description = IIf(IsDBNull(dr("description")), Nothing, dr("description"))
        Me._doccument = IIf(IsDBNull(dr("doccument")), Nothing, dr("doccument"))
        ' As with date, a DBNull updateTime reads back as Date.MinValue rather than as an empty
        ' value.
        Me._updateTime = IIf(IsDBNull(dr("updateTime")), Nothing, dr("updateTime"))
        Me._userID = IIf(IsDBNull(dr("userID")), Nothing, dr("userID"))
        ' Status keeps the column's own type, so a boxed Integer 1 stays an Integer, because the
        ' field is Object and no conversion is applied.
        Me._status = IIf(IsDBNull(dr("status")), Nothing, dr("status"))
        Me._rootID = IIf(IsDBNull(dr("rootID")), Nothing, dr("rootID"))
        Me._storeID = IIf(IsDBNull(dr("storeID")), Nothing, dr("storeID"))
        Me._isDebit = IIf(IsDBNull(dr("isDebit")), Nothing, dr("isDebit"))
    End Sub
    ''' <summary>
    ''' Uses the same column mapping and DBNull handling as the DataRow constructor but reads
    ''' through the view, so a row taken from a DataView can become an entity directly.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        Reset()
        Me._ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        Me._sign = IIf(IsDBNull(dr("sign")), Nothing, dr("sign"))
        Me._number = IIf(IsDBNull(dr("number")), Nothing, dr("number"))
        Me._date = IIf(IsDBNull(dr("date")), Nothing, dr("date"))
        Me._objectID = IIf(IsDBNull(dr("objectID")), Nothing, dr("objectID"))
        Me._objectName = IIf(IsDBNull(dr("objectName")), Nothing, dr("objectName"))
        Me._objectAddress = IIf(IsDBNull(dr("objectAddress")), Nothing, dr("objectAddress"))
        Me._objectTaxCode = IIf(IsDBNull(dr("objectTaxCode")), Nothing, dr("objectTaxCode"))
        Me._deliverer = IIf(IsDBNull(dr("deliverer")), Nothing, dr("deliverer"))
        Me._exportID = IIf(IsDBNull(dr("exportID")), Nothing, dr("exportID"))
        Me._description = IIf(IsDBNull(dr("description")), Nothing, dr("description"))
        Me._doccument = IIf(IsDBNull(dr("doccument")), Nothing, dr("doccument"))
        Me._updateTime = IIf(IsDBNull(dr("updateTime")), Nothing, dr("updateTime"))
        Me._userID = IIf(IsDBNull(dr("userID")), Nothing, dr("userID"))
        Me._status = IIf(IsDBNull(dr("status")), Nothing, dr("status"))
        Me._rootID = IIf(IsDBNull(dr("rootID")), Nothing, dr("rootID"))
        Me._storeID = IIf(IsDBNull(dr("storeID")), Nothing, dr("storeID"))
        Me._isDebit = IIf(IsDBNull(dr("isDebit")), Nothing, dr("isDebit"))
    End Sub
    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(ByVal value As String)
            _ID = value
        End Set
    End Property
    Public Property Sign() As String
        Get
            Return _sign
        End Get
        Set(ByVal value As String)
            _sign = value
        End Set
    End Property
    Public Property Number() As String
        Get
            Return _number
        End Get
        Set(ByVal value As String)
            _number = value
        End Set
    End Property
    ''' <summary>
    ''' The brackets are needed because Date is a Visual Basic keyword; callers still write
    ''' entity.Date.
    ''' </summary>
    Public Property [Date]() As Date
        Get
            Return _date
        End Get
        Set(ByVal value As Date)
            _date = value
        End Set
    End Property
    Public Property ObjectID() As String
        Get
            Return _objectID
        End Get
        Set(ByVal value As String)
            _objectID = value
        End Set
    End Property
    Public Property ObjectName() As String
        Get
            Return _objectName
        End Get
        Set(ByVal value As String)
            _objectName = value
        End Set
    End Property
    Public Property ObjectAddress() As String
        Get
            Return _objectAddress
        End Get
        Set(ByVal value As String)
            _objectAddress = value
        End Set
    End Property
    Public Property ObjectTaxCode() As String
        Get
            Return _objectTaxCode
        End Get
        Set(ByVal value As String)
            _objectTaxCode = value
        End Set
    End Property
    Public Property Deliverer() As String
        Get
            Return _deliverer
        End Get
        Set(ByVal value As String)
            _deliverer = value
        End Set
    End Property
    Public Property ExportID() As String
        Get
            Return _exportID
        End Get
        Set(ByVal value As String)
            _exportID = value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal value As String)
            _description = value
        End Set
    End Property
    Public Property Doccument() As String
        Get
            Return _doccument
        End Get
        Set(ByVal value As String)
            _doccument = value
        End Set
    End Property
    Public Property UpdateTime() As Date
        Get
            Return _updateTime
        End Get
        Set(ByVal value As Date)
            _updateTime = value
        End Set
    End Property
    Public Property UserID() As String
        Get
            Return _userID
        End Get
        Set(ByVal value As String)
            _userID = value
        End Set
    End Property
    Public Property Status() As Object
        Get
            Return _status
        End Get
        Set(ByVal value As Object)
            _status = value
        End Set
    End Property
    Public Property RootID() As String
        Get
            Return _rootID
        End Get
        Set(ByVal value As String)
            _rootID = value
        End Set
    End Property
    Public Property StoreID() As String
        Get
            Return _storeID
        End Get
        Set(ByVal value As String)
            _storeID = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the raw Object, and because DBNull was mapped to Nothing, a caller doing
    ''' CBool(entity.isDebit) gets False for a missing value.
    ''' </summary>
    Public Property isDebit() As Object
        Get
            Return _isDebit
        End Get
        Set(ByVal value As Object)
            _isDebit = value
        End Set
    End Property
End Class
