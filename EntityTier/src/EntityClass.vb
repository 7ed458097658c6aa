' Two mutable record classes carry the data of a stock transfer: StockTransferEntity for the
' header and StockTransferDetailEntity for one line, which refers to its header by
' StockTransferID. Each class can be filled in three ways: field by field through its properties,
' from a full argument list, or from a DataRow or DataRowView. The row constructors read every
' field, turning a DBNull cell into Nothing, and leave all conversion to late binding. Option
' Strict Off is required for this, because IIf returns Object and that result is assigned straight
' to String and Date fields, which strict mode would refuse to compile.
Option Strict Off

''' <summary>
''' Each detail line has its own ID and points to the header through StockTransferID. Both store
''' codes, the product, two unit and quantity pairs, a price and an amount are kept as they were
''' read, and no field is computed from another.
''' </summary>
Public Class StockTransferDetailEntity
    Private strID As String
    Private strStockTransferID As String
    Private strImportStore As String
    Private strExportStore As String
    Private strProductID As String
    Private strCode As String
    Private strDescription As String
    Private strUnitID As String
    Private strUnitID2 As String
    ''' <summary>
    ''' The numeric fields are typed Object, not Decimal, so a database null stays Nothing instead
    ''' of becoming 0. A caller can therefore tell a blank quantity from a zero one, but must
    ''' convert the value before doing any arithmetic with it.
    ''' </summary>
    Private objQuantity As Object
    Private objQuantity2 As Object
    Private objUnitPrice As Object
    Private objAmount As Object
    ''' <summary>
    ''' A Date cannot hold Nothing, so a null update time is stored as Date.MinValue. Code that
    ''' looks for a missing time has to compare against that value.
    ''' </summary>
    Private dtUpdateTime As Date
    Private strUserID As String

    ''' <summary>
    ''' This leaves every field at its default until the properties are set: Nothing for the strings
    ''' and Objects and Date.MinValue for UpdateTime.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' The arguments are copied into fields one to one. Code, UnitID, UnitID2 and Quantity2 are not
    ''' assigned here, so they stay Nothing until they are set through their properties.
    ''' </summary>
    Public Sub New(ByVal _ID As String, ByVal _stockTransferID As String, ByVal _importStore As String, ByVal _exportStore As String, ByVal _productID As String, ByVal _description As String, ByVal _quantity As Object, ByVal _unitPrice As Object, ByVal _unitPrice2 As Object, ByVal _amount As Object, ByVal _amount2 As Object, ByVal _debitAccount As String, ByVal _debitDetail1 As String, ByVal _debitDetail2 As String, ByVal _creditAccount As String, ByVal _creditDetail1 As String, ByVal _creditDetail2 As String, ByVal _updateTime As Date, ByVal _userID As String)
        strID = _ID
        strStockTransferID = _stockTransferID
        strImportStore = _importStore
        strExportStore = _exportStore
        strProductID = _productID
        strDescription = _description
        objQuantity = _quantity
        objUnitPrice = _unitPrice
        objAmount = _amount
        dtUpdateTime = _updateTime
        strUserID = _userID
    End Sub

    ''' <summary>
    ''' Every field is read from the row by indexing it with f.ao and a fixed number. The same
    ''' argument is used for the DBNull test and for the read, and IIf evaluates both branches, so
    ''' each cell is indexed twice. Whichever key is passed must exist in the row, or the indexer
    ''' throws before any conversion happens.
    ''' </summary>
    Public Sub New(ByVal dr As System.Data.DataRow)
        ' If the cell is DBNull, Nothing goes into the String field. Otherwise the Object value is
        ' converted at run time, so a numeric cell such as 42 is stored as the string "42".
        strID = IIf(IsDBNull(dr(f.ao(1006963422))), Nothing, dr(f.ao(1006963422)))
        strStockTransferID = IIf(IsDBNull(dr(f.ao(1006966966))), Nothing, dr(f.ao(1006966966)))
        strImportStore = IIf(IsDBNull(dr(f.ao(1006966872))), Nothing, dr(f.ao(1006966872)))
        strExportStore = IIf(IsDBNull(dr(f.ao(1006966862))), Nothing, dr(f.ao(1006966862)))
        strProductID = IIf(IsDBNull(dr(f.ao(1006963685))), Nothing, dr(f.ao(1006963685)))
        strCode = IIf(IsDBNull(dr(f.ao(1006963605))), Nothing, dr(f.ao(1006963605)))
        strDescription = IIf(IsDBNull(dr(f.ao(1006963455))), Nothing, dr(f.ao(1006963455)))
        strUnitID = IIf(IsDBNull(dr(f.ao(1006963584))), Nothing, dr(f.ao(1006963584)))
        strUnitID2 = IIf(IsDBNull(dr(f.ao(1006963645))), Nothing, dr(f.ao(1006963645)))
        objQuantity = IIf(IsDBNull(dr(f.ao(1006963631))), Nothing, dr(f.ao(1006963631)))
        objQuantity2 = IIf(IsDBNull(dr(f.ao(1006963550))), Nothing, dr(f.ao(1006963550)))
        objUnitPrice = IIf(IsDBNull(dr(f.ao(1006963534))), Nothing, dr(f.ao(1006963534)))
        objAmount = IIf(IsDBNull(dr(f.ao(1006963437))), Nothing, dr(f.ao(1006963437)))
        ' DBNull gives Nothing, and Nothing converts to Date.MinValue for a Date field. A non-null
        ' cell that cannot be read as a date throws InvalidCastException here, before any later
        ' field is set.
        dtUpdateTime = IIf(IsDBNull(dr(f.ao(1006963342))), Nothing, dr(f.ao(1006963342)))
        strUserID = IIf(IsDBNull(dr(f.ao(1006963391))), Nothing, dr(f.ao(1006963391)))
    End Sub

    ''' <summary>
    ''' This mirrors the DataRow constructor key for key, and the two must be changed together.
    ''' Indexing a DataRowView returns the value of the row version that the view exposes, which can
    ''' differ from the underlying DataRow's current value while an edit is still pending.
    ''' </summary>
    Public Sub New(ByVal dr As System.Data.DataRowView)
        strID = IIf(IsDBNull(dr(f.ao(1006963422))), Nothing, dr(f.ao(1006963422)))
        strStockTransferID = IIf(IsDBNull(dr(f.ao(1006966966))), Nothing, dr(f.ao(1006966966)))
        strImportStore = IIf(IsDBNull(dr(f.ao(1006966872))), Nothing, dr(f.ao(1006966872)))
        strExportStore = IIf(IsDBNull(dr(f.ao(1006966862))), Nothing, dr(f.ao(1006966862)))
        strProductID = IIf(IsDBNull(dr(f.ao(1006963685))), Nothing, dr(f.ao(1006963685)))
        strCode = IIf(IsDBNull(dr(f.ao(1006963605))), Nothing, dr(f.ao(1006963605)))
        strDescription = IIf(IsDBNull(dr(f.ao(1006963455))), Nothing, dr(f.ao(1006963455)))
        strUnitID = IIf(IsDBNull(dr(f.ao(1006963584))), Nothing, dr(f.ao(1006963584)))
        strUnitID2 = IIf(IsDBNull(dr(f.ao(1006963645))), Nothing, dr(f.ao(1006963645)))
        objQuantity = IIf(IsDBNull(dr(f.ao(1006963631))), Nothing, dr(f.ao(1006963631)))
        objQuantity2 = IIf(IsDBNull(dr(f.ao(1006963550))), Nothing, dr(f.ao(1006963550)))
        objUnitPrice = IIf(IsDBNull(dr(f.ao(1006963534))), Nothing, dr(f.ao(1006963534)))
        objAmount = IIf(IsDBNull(dr(f.ao(1006963437))), Nothing, dr(f.ao(1006963437)))
        dtUpdateTime = IIf(IsDBNull(dr(f.ao(1006963342))), Nothing, dr(f.ao(1006963342)))
        strUserID = IIf(IsDBNull(dr(f.ao(1006963391))), Nothing, dr(f.ao(1006963391)))
    End Sub
    ''' <summary>
    '''  Mã dạng Char(11)
    ''' </summary>
    Public Property ID() As String
        Get
            Return strID
        End Get
        Set(ByVal Value As String)
            strID = Value
        End Set
    End Property
    ''' <summary>
    '''  Mã dạng Char(11)
    ''' </summary>
    Public Property StockTransferID() As String
        Get
            Return strStockTransferID
        End Get
        Set(ByVal Value As String)
            strStockTransferID = Value
        End Set
    End Property
    ''' <summary>
    '''  Mã dạng Char(3)
    ''' </summary>
    Public Property ImportStore() As String
        Get
            Return strImportStore
        End Get
        Set(ByVal Value As String)
            strImportStore = Value
        End Set
    End Property
    ''' <summary>
    '''  Mã dạng Char(3)
    ''' </summary>
    Public Property ExportStore() As String
        Get
            Return strExportStore
        End Get
        Set(ByVal Value As String)
            strExportStore = Value
        End Set
    End Property
    ''' <summary>
    '''  Mã dạng Varchar(25)
    ''' </summary>
    Public Property ProductID() As String
        Get
            Return strProductID
        End Get
        Set(ByVal Value As String)
            strProductID = Value
        End Set
    End Property
    ''' <summary>
    '''  Lưu ý, không phải tạo trong bảng HH_Product
    ''' </summary>
    Public Property Code() As String
        Get
            Return strCode
        End Get
        Set(ByVal Value As String)
            strCode = Value
        End Set
    End Property
    ''' <summary>
    ''' Mã dạng Nvarchar(250)
    ''' </summary>
    Public Property Description() As String
        Get
            Return strDescription
        End Get
        Set(ByVal Value As String)
            strDescription = Value
        End Set
    End Property
    ''' <summary>
    ''' Mã dạng Char(3)
    ''' </summary>
    Public Property UnitID() As String
        Get
            Return strUnitID
        End Get
        Set(ByVal Value As String)
            strUnitID = Value
        End Set
    End Property
    ''' <summary>
    '''  Mã dạng Nvarchar(25)
    ''' </summary>
    Public Property UnitID2() As String
        Get
            Return strUnitID2
        End Get
        Set(ByVal Value As String)
            strUnitID2 = Value
        End Set
    End Property
    ''' <summary>
    ''' Mã dạng Numeric(18,0)
    ''' </summary>
    Public Property Quantity() As Object
        Get
            ' The Object setters accept any value, with no type or range check. Whatever is stored
            ' here is handed back unchanged and is converted only when a caller uses it.
            Return objQuantity
        End Get
        Set(ByVal Value As Object)
            objQuantity = Value
        End Set
    End Property
    ''' <summary>
    '''  Mã dạng Numeric(18,0)
    ''' </summary>
    Public Property Quantity2() As Object
        Get
            Return objQuantity2
        End Get
        Set(ByVal Value As Object)
            objQuantity2 = Value
        End Set
    End Property
    ''' <summary>
    ''' Mã dạng Numeric(18,2)
    ''' </summary>
    Public Property UnitPrice() As Object
        Get
            Return objUnitPrice
        End Get
        Set(ByVal Value As Object)
            objUnitPrice = Value
        End Set
    End Property
    ''' <summary>
    ''' Mã dạng Money
    ''' </summary>
    Public Property Amount() As Object
        Get
            Return objAmount
        End Get
        Set(ByVal Value As Object)
            objAmount = Value
        End Set
    End Property
    ''' <summary>
    '''  Tự động
    ''' </summary>
    Public Property UpdateTime() As Date
        Get
            ' If the row's cell was null, this returns Date.MinValue rather than Nothing.
            Return dtUpdateTime
        End Get
        Set(ByVal Value As Date)
            dtUpdateTime = Value
        End Set
    End Property
    ''' <summary>
    ''' Mã dạng Int
    ''' </summary>
    Public Property UserID() As String
        Get
            ' The value is held as a String whatever its source type. If the source cell is an
            ' integer such as 7, it becomes "7" after loading, so comparisons with numbers need an
            ' explicit conversion.
            Return strUserID
        End Get
        Set(ByVal Value As String)
            strUserID = Value
        End Set
    End Property
End Class

''' <summary>
''' This is the header record. Several fields use the same f.ao arguments as the detail class (the
''' ones for ID, Description, UpdateTime and UserID), so in both classes those fields are read from
''' the same key.
''' </summary>
Public Class StockTransferEntity
    Private strID As String
    Private strSign As String
    Private strNumber As String
    ''' <summary>
    ''' The field has its own name because the property is called Date, which is a Visual Basic
    ''' keyword and needs brackets when used as a name.
    ''' </summary>
    Private DateValue As Date
    Private strObjectID As String
    Private strObjectName As String
    Private strObjectAddress As String
    Private strDescription As String
    Private strDoccument As String
    Private strReceiver As String
    Private dtUpdateTime As Date
    Private strUserID As String
    ''' <summary>
    ''' Status is typed Object so a null cell stays Nothing and can be told apart from any stored
    ''' status value.
    ''' </summary>
    Private objStatus As Object
    Private strRootID As String

    ''' <summary>
    ''' After this, every String and Object field is Nothing and both Date fields are Date.MinValue.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Unlike the detail class's full constructor, this one sets every field it declares, so an
    ''' entity built this way has no field left unset.
    ''' </summary>
    Public Sub New(ByVal _ID As String, ByVal _sign As String, ByVal _number As String, ByVal _date As Date, ByVal _objectID As String, ByVal _objectName As String, ByVal _objectAddress As String, ByVal _description As String, ByVal _doccument As String, ByVal _receiver As String, ByVal _updateTime As Date, ByVal _userID As String, ByVal _status As Object, ByVal _rootID As String)
        strID = _ID
        strSign = _sign
        strNumber = _number
        DateValue = _date
        strObjectID = _objectID
        strObjectName = _objectName
        strObjectAddress = _objectAddress
        strDescription = _description
        strDoccument = _doccument
        strReceiver = _receiver
        dtUpdateTime = _updateTime
        strUserID = _userID
        Me.objStatus = _status
        Me.strRootID = _rootID
    End Sub

    ''' <summary>
    ''' The keys and the DBNull-to-Nothing rule are the same as in the DataRowView overload below,
    ''' and the two lists must stay identical. If a key is missing from the row, the indexer throws
    ''' before the fields that follow are assigned.
    ''' </summary>
    Public Sub New(ByVal dr As System.Data.DataRow)
        strID = IIf(IsDBNull(dr(f.ao(1006963422))), Nothing, dr(f.ao(1006963422)))
        strSign = IIf(IsDBNull(dr(f.ao(1006963573))), Nothing, dr(f.ao(1006963573)))
        strNumber = IIf(IsDBNull(dr(f.ao(1006963415))), Nothing, dr(f.ao(1006963415)))
        ' A null date cell turns into Date.MinValue, not Nothing, because DateValue is a value
        ' type.
        DateValue = IIf(IsDBNull(dr(f.ao(1006963392))), Nothing, dr(f.ao(1006963392)))
        strObjectID = IIf(IsDBNull(dr(f.ao(1006963254))), Nothing, dr(f.ao(1006963254)))
        strObjectName = IIf(IsDBNull(dr(f.ao(1006963229))), Nothing, dr(f.ao(1006963229)))
        strObjectAddress = IIf(IsDBNull(dr(f.ao(1006963202))), Nothing, dr(f.ao(1006963202)))
        strDescription = IIf(IsDBNull(dr(f.ao(1006963455))), Nothing, dr(f.ao(1006963455)))
        strDoccument = IIf(IsDBNull(dr(f.ao(1006963358))), Nothing, dr(f.ao(1006963358)))
        strReceiver = IIf(IsDBNull(dr(f.ao(1006964586))), Nothing, dr(f.ao(1006964586)))
        dtUpdateTime = IIf(IsDBNull(dr(f.ao(1006963342))), Nothing, dr(f.ao(1006963342)))
        strUserID = IIf(IsDBNull(dr(f.ao(1006963391))), Nothing, dr(f.ao(1006963391)))
        ' A non-null status is stored with whatever type the row holds. No conversion is done, so
        ' callers receive the provider's own boxed type.
        objStatus = IIf(IsDBNull(dr(f.ao(1006963368))), Nothing, dr(f.ao(1006963368)))
        strRootID = IIf(IsDBNull(dr(f.ao(1006963365))), Nothing, dr(f.ao(1006963365)))
    End Sub

    ''' <summary>
    ''' Reading through the view returns the version of the row that the view currently exposes,
    ''' which can be a proposed value during an edit rather than the committed one.
    ''' </summary>
    Public Sub New(ByVal dr As System.Data.DataRowView)
        strID = IIf(IsDBNull(dr(f.ao(1006963422))), Nothing, dr(f.ao(1006963422)))
        strSign = IIf(IsDBNull(dr(f.ao(1006963573))), Nothing, dr(f.ao(1006963573)))
        strNumber = IIf(IsDBNull(dr(f.ao(1006963415))), Nothing, dr(f.ao(1006963415)))
        DateValue = IIf(IsDBNull(dr(f.ao(1006963392))), Nothing, dr(f.ao(1006963392)))
        strObjectID = IIf(IsDBNull(dr(f.ao(1006963254))), Nothing, dr(f.ao(1006963254)))
        strObjectName = IIf(IsDBNull(dr(f.ao(1006963229))), Nothing, dr(f.ao(1006963229)))
        strObjectAddress = IIf(IsDBNull(dr(f.ao(1006963202))), Nothing, dr(f.ao(1006963202)))
        strDescription = IIf(IsDBNull(dr(f.ao(1006963455))), Nothing, dr(f.ao(1006963455)))
        strDoccument = IIf(IsDBNull(dr(f.ao(1006963358))), Nothing, dr(f.ao(1006963358)))
        strReceiver = IIf(IsDBNull(dr(f.ao(1006964586))), Nothing, dr(f.ao(1006964586)))
        dtUpdateTime = IIf(IsDBNull(dr(f.ao(1006963342))), Nothing, dr(f.ao(1006963342)))
        strUserID = IIf(IsDBNull(dr(f.ao(1006963391))), Nothing, dr(f.ao(1006963391)))
        objStatus = IIf(IsDBNull(dr(f.ao(1006963368))), Nothing, dr(f.ao(1006963368)))
        strRootID = IIf(IsDBNull(dr(f.ao(1006963365))), Nothing, dr(f.ao(1006963365)))
    End Sub
    ''' <summary>
    ''' Mã dạng Char(11)
    ''' </summary>
    Public Property ID() As String
        Get
            Return strID
        End Get
        Set(ByVal Value As String)
            strID = Value
        End Set
    End Property
    ''' <summary>
    '''  Mã dạng NvarChar(50)
    ''' </summary>
    Public Property Sign() As String
        Get
            Return strSign
        End Get
        Set(ByVal Value As String)
            strSign = Value
        End Set
    End Property
    ''' <summary>
    ''' Mã dạng NvarChar(50)
    ''' </summary>
    Public Property Number() As String
        Get
            Return strNumber
        End Get
        Set(ByVal Value As String)
            strNumber = Value
        End Set
    End Property

    ''' <summary>
    ''' The brackets let the property use the keyword Date as its name. Callers write entity.Date as
    ''' they would any other property.
    ''' </summary>
    Public Property [Date]() As Date
        Get
            Return DateValue
        End Get
        Set(ByVal Value As Date)
            DateValue = Value
        End Set
    End Property
    ''' <summary>
    '''  Mã dạng Varchar(50)
    ''' </summary>
    Public Property ObjectID() As String
        Get
            Return strObjectID
        End Get
        Set(ByVal Value As String)
            strObjectID = Value
        End Set
    End Property
    ''' <summary>
    ''' Mã dạng Nvarchar(500)
    ''' </summary>
    Public Property ObjectName() As String
        Get
            Return strObjectName
        End Get
        Set(ByVal Value As String)
            strObjectName = Value
        End Set
    End Property
    ''' <summary>
    ''' MÃ dạng Nvarchar(500)
    ''' </summary>
    Public Property ObjectAddress() As String
        Get
            Return strObjectAddress
        End Get
        Set(ByVal Value As String)
            strObjectAddress = Value
        End Set
    End Property
    ''' <summary>
    ''' Mã dạng Nvarchar(250)
    ''' </summary>
    Public Property Description() As String
        Get
            Return strDescription
        End Get
        Set(ByVal Value As String)
            strDescription = Value
        End Set
    End Property
    ''' <summary>
    ''' Mã dạng Nvarchar(1000)
    ''' </summary>
    Public Property Doccument() As String
        Get
            Return strDoccument
        End Get
        Set(ByVal Value As String)
            strDoccument = Value
        End Set
    End Property
    ''' <summary>
    '''  Mã dạng (250)
    ''' </summary>
    Public Property Receiver() As String
        Get
            Return strReceiver
        End Get
        Set(ByVal Value As String)
            strReceiver = Value
        End Set
    End Property
    ''' <summary>
    ''' Mã dạng Datetime
    ''' </summary>
    Public Property UpdateTime() As Date
        Get
            Return dtUpdateTime
        End Get
        Set(ByVal Value As Date)
            dtUpdateTime = Value
        End Set
    End Property
    ''' <summary>
    ''' Mã dạng Int
    ''' </summary>
    Public Property UserID() As String
        Get
            ' Like the detail class, this keeps UserID as a String even when the source cell is
            ' numeric, so a value of 12 comes back as "12".
            Return strUserID
        End Get
        Set(ByVal Value As String)
            strUserID = Value
        End Set
    End Property
    ''' <summary>
    '''  Mã dạng Int
    ''' </summary>
    Public Property Status() As Object
        Get
            ' This returns Nothing when the loaded cell was DBNull. Otherwise it returns the boxed
            ' value exactly as it was stored.
            Return objStatus
        End Get
        Set(ByVal Value As Object)
            objStatus = Value
        End Set
    End Property

    ''' <summary>
    ''' RootID has no documentation comment. It is a plain String that is loaded and stored like the
    ''' other identifiers, with DBNull becoming Nothing.
    ''' </summary>
    Public Property RootID() As String
        Get
            Return strRootID
        End Get
        Set(ByVal Value As String)
            strRootID = Value
        End Set
    End Property
End Class
