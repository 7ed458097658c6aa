''' <summary>
''' Holds one export-to-vendor record as a flat set of properties. The record can be filled by hand,
''' from a long argument list, or from a data row. Both row-based constructors read the same
''' seventeen columns, each named by a Decrypt call on a fixed number. They turn database nulls into
''' Nothing before assigning through the properties. Every property stores and returns its backing
''' field with no checks, and the Object that IIf returns is converted implicitly to String or Date
''' at each assignment.
''' </summary>
Public Class ExportVendorEntity

#Region "Fields"
    ''' <summary>
    ''' ID and the other String fields start as Nothing until a constructor or setter assigns them.
    ''' </summary>
    Private _ID As String
    Private _Sign As String
    Private _Number As String
    ''' <summary>
    ''' Being a Date value type, this field can never hold null; a database null loaded into it
    ''' becomes Date's default value, DateTime.MinValue.
    ''' </summary>
    Private _Date As Date
    Private _ObjectID As String
    Private _ObjectName As String
    Private _ObjectAddress As String
    Private _ObjectTaxCode As String
    Private _Deliverer As String
    Private _ImportID As String
    Private _Description As String
    Private _Doccument As String
    Private _UpdateTime As Date
    Private _UserID As String
    ''' <summary>
    ''' Declared as Object, unlike the other fields, so it keeps whatever type the status column
    ''' holds and can still be Nothing after a null is read.
    ''' </summary>
    Private _Status As Object
    Private _RootID As String
    Private _StoreID As String

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Leaves every field at its default so a caller can fill the record through the properties
    ''' afterwards.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Stores sixteen of its arguments into the properties of the same name; StoreID is not among
    ''' them and keeps its default.
    ''' </summary>
    Public Sub New(ByVal _ID As String, ByVal _sign As String, ByVal _sign2 As String, ByVal _number As String, ByVal _number2 As String, ByVal _date As Date, ByVal _date2 As Date, ByVal _currencyID As String, ByVal _exRate As Object, ByVal _objectID As String, ByVal _objectName As String, ByVal _objectAddress As String, ByVal _objectTaxCode As String, ByVal _deliverer As String, ByVal _seriNumber As String, ByVal _invoiceNumber As String, ByVal _invoiceDate As Date, ByVal _orderID As String, ByVal _contractID As String, ByVal _ImportID As String, ByVal _description As String, ByVal _doccument As String, ByVal _updateTime As Date, ByVal _userID As String, ByVal _status As Object, ByVal _rootID As String)
        Me.ID = _ID
        Me.Sign = _sign
        Me.Number = _number
        Me.Date = _date
        Me.ObjectID = _objectID
        Me.ObjectName = _objectName
        Me.ObjectAddress = _objectAddress
        Me.ObjectTaxCode = _objectTaxCode
        Me.Deliverer = _deliverer
        Me.ImportID = _ImportID
        Me.Description = _description
        Me.Doccument = _doccument
        Me.UpdateTime = _updateTime
        Me.UserID = _userID
        Me.Status = _status
        Me.RootID = _rootID
    End Sub

    ''' <summary>
    ''' Each column is looked up by the name that Decrypt returns for its number. IIf evaluates both
    ''' branches, so every column is read twice. A DBNull becomes Nothing, which ends up as a null
    ''' String, as DateTime.MinValue for a Date, or as Nothing for Status. A row lacking any of the
    ''' seventeen columns makes the lookup throw.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        Me.ID = IIf(IsDBNull(dr.Item(Decrypt(1006963422))), Nothing, dr.Item(Decrypt(1006963422)))
        Me.Sign = IIf(IsDBNull(dr.Item(Decrypt(1006963573))), Nothing, dr.Item(Decrypt(1006963573)))
        Me.Number = IIf(IsDBNull(dr.Item(Decrypt(1006963415))), Nothing, dr.Item(Decrypt(1006963415)))
        ' Example: if the date column is DBNull, IIf returns Nothing and the Date property
        ' receives DateTime.MinValue rather than a null.
        Me.Date = IIf(IsDBNull(dr.Item(Decrypt(1006963392))), Nothing, dr.Item(Decrypt(1006963392)))
        Me.ObjectID = IIf(IsDBNull(dr.Item(Decrypt(1006963254))), Nothing, dr.Item(Decrypt(1006963254)))
        Me.ObjectName = IIf(IsDBNull(dr.Item(Decrypt(1006963229))), Nothing, dr.Item(Decrypt(1006963229)))
        Me.ObjectAddress = IIf(IsDBNull(dr.Item(Decrypt(1006963202))), Nothing, dr.Item(Decrypt(1006963202)))
        Me.ObjectTaxCode = IIf(IsDBNull(dr.Item(Decrypt(1006963797))), Nothing, dr.Item(Decrypt(1006963797)))
        Me.Deliverer = IIf(IsDBNull(dr.Item(Decrypt(1006963833))), Nothing, dr.Item(Decrypt(1006963833)))
        Me.ImportID = IIf(IsDBNull(dr.Item(Decrypt(1006963817))), Nothing, dr.Item(Decrypt(1006963817)))
        Me.Description = IIf(IsDBNull(dr.Item(Decrypt(1006963455))), Nothing, dr.Item(Decrypt(1006963455)))
        Me.Doccument = IIf(IsDBNull(dr.Item(Decrypt(1006963358))), Nothing, dr.Item(Decrypt(1006963358)))
        ' UpdateTime follows the same rule as Date: a null column gives DateTime.MinValue, so that
        ' value, not Nothing, marks a missing time.
        Me.UpdateTime = IIf(IsDBNull(dr.Item(Decrypt(1006963342))), Nothing, dr.Item(Decrypt(1006963342)))
        Me.UserID = IIf(IsDBNull(dr.Item(Decrypt(1006963391))), Nothing, dr.Item(Decrypt(1006963391)))
        ' Status is Object, so the raw column value is stored with no conversion, while the other
        ' columns are converted to String or Date on assignment.
        Me.Status = IIf(IsDBNull(dr.Item(Decrypt(1006963368))), Nothing, dr.Item(Decrypt(1006963368)))
        Me.RootID = IIf(IsDBNull(dr.Item(Decrypt(1006963365))), Nothing, dr.Item(Decrypt(1006963365)))
        Me.StoreID = IIf(IsDBNull(dr.Item(Decrypt(1006963286))), Nothing, dr.Item(Decrypt(1006963286)))
    End Sub

    ''' <summary>
    ''' Reads the same seventeen columns through a DataRowView, so a row taken from a filtered or
    ''' sorted view loads the same way as a DataRow.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        ' Reset runs before any column is read, so the values assigned below override whatever it
        ' leaves in the fields.
        Reset()
        Me.ID = IIf(IsDBNull(dr.Item(Decrypt(1006963422))), Nothing, dr.Item(Decrypt(1006963422)))
        Me.Sign = IIf(IsDBNull(dr.Item(Decrypt(1006963573))), Nothing, dr.Item(Decrypt(1006963573)))
        Me.Number = IIf(IsDBNull(dr.Item(Decrypt(1006963415))), Nothing, dr.Item(Decrypt(1006963415)))
        Me.Date = IIf(IsDBNull(dr.Item(Decrypt(1006963392))), Nothing, dr.Item(Decrypt(1006963392)))
        Me.ObjectID = IIf(IsDBNull(dr.Item(Decrypt(1006963254))), Nothing, dr.Item(Decrypt(1006963254)))
        Me.ObjectName = IIf(IsDBNull(dr.Item(Decrypt(1006963229))), Nothing, dr.Item(Decrypt(1006963229)))
        Me.ObjectAddress = IIf(IsDBNull(dr.Item(Decrypt(1006963202))), Nothing, dr.Item(Decrypt(1006963202)))
        Me.ObjectTaxCode = IIf(IsDBNull(dr.Item(Decrypt(1006963797))), Nothing, dr.Item(Decrypt(1006963797)))
        Me.Deliverer = IIf(IsDBNull(dr.Item(Decrypt(1006963833))), Nothing, dr.Item(Decrypt(1006963833)))
        Me.ImportID = IIf(IsDBNull(dr.Item(Decrypt(1006963817))), Nothing, dr.Item(Decrypt(1006963817)))
        Me.Description = IIf(IsDBNull(dr.Item(Decrypt(1006963455))), Nothing, dr.Item(Decrypt(1006963455)))
        Me.Doccument = IIf(IsDBNull(dr.Item(Decrypt(1006963358))), Nothing, dr.Item(Decrypt(1006963358)))
        Me.UpdateTime = IIf(IsDBNull(dr.Item(Decrypt(1006963342))), Nothing, dr.Item(Decrypt(1006963342)))
        Me.UserID = IIf(IsDBNull(dr.Item(Decrypt(1006963391))), Nothing, dr.Item(Decrypt(1006963391)))
        Me.Status = IIf(IsDBNull(dr.Item(Decrypt(1006963368))), Nothing, dr.Item(Decrypt(1006963368)))
        Me.RootID = IIf(IsDBNull(dr.Item(Decrypt(1006963365))), Nothing, dr.Item(Decrypt(1006963365)))
        Me.StoreID = IIf(IsDBNull(dr.Item(Decrypt(1006963286))), Nothing, dr.Item(Decrypt(1006963286)))
    End Sub

#End Region

#Region "Properties"
    Property ID() As String
        Get
            Return _ID
        End Get
        Set(ByVal Value As String)
            _ID = Value
        End Set
    End Property

    Property Sign() As String
        Get
            Return _Sign
        End Get
        Set(ByVal Value As String)
            _Sign = Value
        End Set
    End Property

    Property Number() As String
        Get
            Return _Number
        End Get
        Set(ByVal Value As String)
            _Number = Value
        End Set
    End Property

    ''' <summary>
    ''' Brackets are needed because Date is a Visual Basic keyword; callers still write entity.Date
    ''' without them.
    ''' </summary>
    Property [Date]() As Date
        Get
            Return _Date
        End Get
        Set(ByVal Value As Date)
            _Date = Value
        End Set
    End Property

    Property ObjectID() As String
        Get
            Return _ObjectID
        End Get
        Set(ByVal Value As String)
            _ObjectID = Value
        End Set
    End Property

    Property ObjectName() As String
        Get
            Return _ObjectName
        End Get
        Set(ByVal Value As String)
            _ObjectName = Value
        End Set
    End Property

    Property ObjectAddress() As String
        Get
            Return _ObjectAddress
        End Get
        Set(ByVal Value As String)
            _ObjectAddress = Value
        End Set
    End Property

    Property ObjectTaxCode() As String
        Get
            Return _ObjectTaxCode
        End Get
        Set(ByVal Value As String)
            _ObjectTaxCode = Value
        End Set
    End Property

    Property Deliverer() As String
        Get
            Return _Deliverer
        End Get
        Set(ByVal Value As String)
            _Deliverer = Value
        End Set
    End Property

    Property ImportID() As String
        Get
            Return _ImportID
        End Get
        Set(ByVal Value As String)
            _ImportID = Value
        End Set
    End Property

    Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal Value As String)
            _Description = Value
        End Set
    End Property

    Property Doccument() As String
        Get
            Return _Doccument
        End Get
        Set(ByVal Value As String)
            _Doccument = Value
        End Set
    End Property

    Property UpdateTime() As Date
        Get
            Return _UpdateTime
        End Get
        Set(ByVal Value As Date)
            _UpdateTime = Value
        End Set
    End Property

    Property UserID() As String
        Get
            Return _UserID
        End Get
        Set(ByVal Value As String)
            _UserID = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored object as is; callers must cast it themselves to use it as a specific
    ''' type.
    ''' </summary>
    Property Status() As Object
        Get
            Return _Status
        End Get
        Set(ByVal Value As Object)
            _Status = Value
        End Set
    End Property

    Property RootID() As String
        Get
            Return _RootID
        End Get
        Set(ByVal Value As String)
            _RootID = Value
        End Set
    End Property

    Property StoreID() As String
        Get
            Return _StoreID
        End Get
        Set(ByVal Value As String)
            _StoreID = Value
        End Set
    End Property
#End Region

End Class
