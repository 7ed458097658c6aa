''' <summary>
''' Holds one detail line of an export record: store, product, units, quantities, price, amount,
''' tax, inventory quantity and audit fields. An instance is built empty, from positional values, or
''' from a DataRow or DataRowView. The row constructors find each cell by its ColName system name
''' and turn a database null into Nothing. The properties then read and write the fields with no
''' checks or derived values. Both row constructors map the same columns to the same fields, so a
''' column added to one must be added to the other.
''' </summary>
Public Class ExportVendorDetailEntity
#Region "Fields"
    Private _ID As String
    Private _ExportVendorID As String
    Private _storeID As String
    Private _productID As String
    Private _code As String
    Private _unitID As String
    Private _unitID2 As String
    Private _description As String
    Private _note As String
    ''' <summary>
    ''' Quantities, price, amounts, tax rate and QtyInven are Object, so a null cell can stay
    ''' Nothing and remain distinct from zero. Callers must convert these values before doing
    ''' arithmetic.
    ''' </summary>
    Private _quantity As Object
    Private _quantity2 As Object
    Private _price As Object
    Private _amount As Object
    Private _taxRate As Object
    Private _taxAmount As Object
    ''' <summary>
    ''' Date is a value type, so when the update-time cell is null, the Nothing returned by IIf
    ''' becomes the default Date (Date.MinValue) instead of an empty value.
    ''' </summary>
    Private _updateTime As Date
    Private _userID As String
    Private _QtyInven As Object
#End Region

#Region "Constructors"
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Arguments bind by position, so all 38 must be passed in this order. Code, UnitID, UnitID2,
    ''' Quantity2 and QtyInven are not set here and stay Nothing until their properties are
    ''' assigned.
    ''' </summary>
    Public Sub New(ByVal _ID As String, ByVal _ExportVendorID As String, _
               ByVal _storeID As String, ByVal _productID As String, _
               ByVal _description As String, ByVal _alterProName As String, _
               ByVal _note As String, _
               ByVal _quantity As Object, ByVal _price As Object, ByVal _price2 As Object, _
               ByVal _costPrice As Object, ByVal _costPrice2 As Object, _
               ByVal _amount As Object, ByVal _amount2 As Object, _
               ByVal _taxRate As Object, _
               ByVal _taxAmount As Object, ByVal _taxAmount2 As Object, _
               ByVal _costAmount As Object, ByVal _costAmount2 As Object, _
               ByVal _ExportVendorAccount As String, ByVal _ExportVendorDetail1 As String, _
               ByVal _ExportVendorDetail2 As String, _
               ByVal _stockAccount As String, _
               ByVal _stockDetail1 As String, _
               ByVal _stockDetail2 As String, _
               ByVal _costAccount As String, _
               ByVal _costDetail1 As String, _
               ByVal _costDetail2 As String, _
               ByVal _payableAccount As String, _
               ByVal _payableDetail1 As String, _
               ByVal _payableDetail2 As String, _
               ByVal _taxAccount As String, _
               ByVal _taxDetail1 As String, _
               ByVal _taxDetail2 As String, _
               ByVal _addCostAmount As Object, _
               ByVal _addCostAmount2 As Object, _
               ByVal _updateTime As Date, _
               ByVal _userID As String)
        ' Each parameter shadows the field of the same name, so Me. is required to store into the
        ' field.
        Me._ID = _ID
        Me._ExportVendorID = _ExportVendorID
        Me._storeID = _storeID
        Me._productID = _productID
        Me._description = _description
        Me._note = _note
        Me._quantity = _quantity
        Me._price = _price
        Me._amount = _amount
        Me._taxRate = _taxRate
        Me._taxAmount = _taxAmount
        Me._updateTime = _updateTime
        Me._userID = _userID
    End Sub

    ''' <summary>
    ''' Each cell is read by its column name (ColName), as the sibling entities read theirs.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        ' The same pattern is used for every cell. IIf evaluates both branches, so a column absent
        ' from the table throws even when its cell would be null. A non-null value is converted to
        ' the field's type on assignment: an ID cell holding the integer 42 becomes the string
        ' "42".
        Me._ID = IIf(IsDBNull(dr(ColName.Exdt_ID.SYSName)) = True, Nothing, dr(ColName.Exdt_ID.SYSName))
        Me._ExportVendorID = IIf(IsDBNull(dr(ColName.Exdt_ExportVendorID.SYSName)) = True, Nothing, dr(ColName.Exdt_ExportVendorID.SYSName))
        Me._storeID = IIf(IsDBNull(dr(ColName.Exdt_StoreID.SYSName)) = True, Nothing, dr(ColName.Exdt_StoreID.SYSName))
        Me._productID = IIf(IsDBNull(dr(ColName.Exdt_ProductID.SYSName)) = True, Nothing, dr(ColName.Exdt_ProductID.SYSName))
        Me._code = IIf(IsDBNull(dr(ColName.Exdt_Code.SYSName)) = True, Nothing, dr(ColName.Exdt_Code.SYSName))
        Me._unitID = IIf(IsDBNull(dr(ColName.Exdt_UnitID.SYSName)) = True, Nothing, dr(ColName.Exdt_UnitID.SYSName))
        Me._unitID2 = IIf(IsDBNull(dr(ColName.Exdt_UnitID2.SYSName)) = True, Nothing, dr(ColName.Exdt_UnitID2.SYSName))
        Me._description = IIf(IsDBNull(dr(ColName.Exdt_Description.SYSName)) = True, Nothing, dr(ColName.Exdt_Description.SYSName))
        Me._note = IIf(IsDBNull(dr(ColName.Exdt_Note.SYSName)) = True, Nothing, dr(ColName.Exdt_Note.SYSName))
        ' Numeric cells are kept as boxed values of the column's own type. A quantity cell of 5
        ' gives Quantity = 5, and a null cell gives Nothing.
        Me._quantity = IIf(IsDBNull(dr(ColName.Exdt_Quantity.SYSName)) = True, Nothing, dr(ColName.Exdt_Quantity.SYSName))
        Me._quantity2 = IIf(IsDBNull(dr(ColName.Exdt_Quantity2.SYSName)) = True, Nothing, dr(ColName.Exdt_Quantity2.SYSName))
        ' The Exdt_UnitPrice column is stored in _price, which is the field behind the UnitPrice
        ' property.
        Me._price = IIf(IsDBNull(dr(ColName.Exdt_UnitPrice.SYSName)) = True, Nothing, dr(ColName.Exdt_UnitPrice.SYSName))

        Me._amount = IIf(IsDBNull(dr(ColName.Exdt_Amount.SYSName)) = True, Nothing, dr(ColName.Exdt_Amount.SYSName))

        Me._taxRate = IIf(IsDBNull(dr(ColName.Exdt_TaxRate.SYSName)) = True, Nothing, dr(ColName.Exdt_TaxRate.SYSName))
        Me._taxAmount = IIf(IsDBNull(dr(ColName.Exdt_TaxAmount.SYSName)) = True, Nothing, dr(ColName.Exdt_TaxAmount.SYSName))

        ' A non-null cell must convert to Date, or the assignment throws.
        Me._updateTime = IIf(IsDBNull(dr(ColName.Exdt_UpdateTime.SYSName)) = True, Nothing, dr(ColName.Exdt_UpdateTime.SYSName))

        Me._userID = IIf(IsDBNull(dr(ColName.Exdt_UserID.SYSName)) = True, Nothing, dr(ColName.Exdt_UserID.SYSName))

        ' QtyInven is read from the row here but has no slot in the positional constructor, so
        ' only row-built instances carry it unless its property is set.
        Me._QtyInven = IIf(IsDBNull(dr(ColName.Exdt_QtyInven.SYSName)) = True, Nothing, dr(ColName.Exdt_QtyInven.SYSName))

    End Sub

    ''' <summary>
    ''' Reads the row through a view, such as a bound list row. The column-to-field mapping is
    ''' identical to the DataRow overload.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        Me._ID = IIf(IsDBNull(dr(ColName.Exdt_ID.SYSName)) = True, Nothing, dr(ColName.Exdt_ID.SYSName))
        Me._ExportVendorID = IIf(IsDBNull(dr(ColName.Exdt_ExportVendorID.SYSName)) = True, Nothing, dr(ColName.Exdt_ExportVendorID.SYSName))
        Me._storeID = IIf(IsDBNull(dr(ColName.Exdt_StoreID.SYSName)) = True, Nothing, dr(ColName.Exdt_StoreID.SYSName))
        Me._productID = IIf(IsDBNull(dr(ColName.Exdt_ProductID.SYSName)) = True, Nothing, dr(ColName.Exdt_ProductID.SYSName))
        Me._code = IIf(IsDBNull(dr(ColName.Exdt_Code.SYSName)) = True, Nothing, dr(ColName.Exdt_Code.SYSName))
        Me._unitID = IIf(IsDBNull(dr(ColName.Exdt_UnitID.SYSName)) = True, Nothing, dr(ColName.Exdt_UnitID.SYSName))
        Me._unitID2 = IIf(IsDBNull(dr(ColName.Exdt_UnitID2.SYSName)) = True, Nothing, dr(ColName.Exdt_UnitID2.SYSName))
        Me._description = IIf(IsDBNull(dr(ColName.Exdt_Description.SYSName)) = True, Nothing, dr(ColName.Exdt_Description.SYSName))
        Me._note = IIf(IsDBNull(dr(ColName.Exdt_Note.SYSName)) = True, Nothing, dr(ColName.Exdt_Note.SYSName))
        Me._quantity = IIf(IsDBNull(dr(ColName.Exdt_Quantity.SYSName)) = True, Nothing, dr(ColName.Exdt_Quantity.SYSName))
        Me._quantity2 = IIf(IsDBNull(dr(ColName.Exdt_Quantity2.SYSName)) = True, Nothing, dr(ColName.Exdt_Quantity2.SYSName))
        Me._price = IIf(IsDBNull(dr(ColName.Exdt_UnitPrice.SYSName)) = True, Nothing, dr(ColName.Exdt_UnitPrice.SYSName))

        Me._amount = IIf(IsDBNull(dr(ColName.Exdt_Amount.SYSName)) = True, Nothing, dr(ColName.Exdt_Amount.SYSName))

        Me._taxRate = IIf(IsDBNull(dr(ColName.Exdt_TaxRate.SYSName)) = True, Nothing, dr(ColName.Exdt_TaxRate.SYSName))
        Me._taxAmount = IIf(IsDBNull(dr(ColName.Exdt_TaxAmount.SYSName)) = True, Nothing, dr(ColName.Exdt_TaxAmount.SYSName))

        Me._updateTime = IIf(IsDBNull(dr(ColName.Exdt_UpdateTime.SYSName)) = True, Nothing, dr(ColName.Exdt_UpdateTime.SYSName))

        Me._userID = IIf(IsDBNull(dr(ColName.Exdt_UserID.SYSName)) = True, Nothing, dr(ColName.Exdt_UserID.SYSName))

        Me._QtyInven = IIf(IsDBNull(dr(ColName.Exdt_QtyInven.SYSName)) = True, Nothing, dr(ColName.Exdt_QtyInven.SYSName))
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' ID is a String here, unlike the Object ID of the export-type entity, so a non-string key
    ''' from the row has already been converted by the time it is read.
    ''' </summary>
    Public Property ID() As String
        Get
            Return Me._ID
        End Get
        Set(ByVal value As String)
            Me._ID = value
        End Set
    End Property

    Public Property ExportVendorID() As String
        Get
            Return Me._ExportVendorID
        End Get
        Set(ByVal value As String)
            Me._ExportVendorID = value
        End Set
    End Property

    Public Property StoreID() As String
        Get
            Return Me._storeID
        End Get
        Set(ByVal value As String)
            Me._storeID = value
        End Set
    End Property

    Public Property ProductID() As String
        Get
            Return Me._productID
        End Get
        Set(ByVal value As String)
            Me._productID = value
        End Set
    End Property

    Public Property Code() As String
        Get
            Return Me._code
        End Get
        Set(ByVal value As String)
            Me._code = value
        End Set
    End Property

    Public Property UnitID() As String
        Get
            Return Me._unitID
        End Get
        Set(ByVal value As String)
            Me._unitID = value
        End Set
    End Property

    Public Property UnitID2() As String
        Get
            Return Me._unitID2
        End Get
        Set(ByVal value As String)
            Me._unitID2 = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return Me._description
        End Get
        Set(ByVal value As String)
            Me._description = value
        End Set
    End Property

    Public Property Note() As String
        Get
            Return Me._note
        End Get
        Set(ByVal value As String)
            Me._note = value
        End Set
    End Property


    ''' <summary>
    ''' Values pass through unchanged, so Nothing from a null cell reaches callers and must be
    ''' handled before any arithmetic.
    ''' </summary>
    Public Property Quantity() As Object
        Get
            Return Me._quantity
        End Get
        Set(ByVal value As Object)
            Me._quantity = value
        End Set
    End Property

    Public Property Quantity2() As Object
        Get
            Return Me._quantity2
        End Get
        Set(ByVal value As Object)
            Me._quantity2 = value
        End Set
    End Property

    ''' <summary>
    ''' UnitPrice, _price and the Exdt_UnitPrice column all refer to the same value.
    ''' </summary>
    Public Property UnitPrice() As Object
        Get
            Return Me._price
        End Get
        Set(ByVal value As Object)
            Me._price = value
        End Set
    End Property


    Public Property Amount() As Object
        Get
            Return Me._amount
        End Get
        Set(ByVal value As Object)
            Me._amount = value
        End Set
    End Property

    Public Property TaxRate() As Object
        Get
            Return Me._taxRate
        End Get
        Set(ByVal value As Object)
            Me._taxRate = value
        End Set
    End Property

    Public Property TaxAmount() As Object
        Get
            Return Me._taxAmount
        End Get
        Set(ByVal value As Object)
            Me._taxAmount = value
        End Set
    End Property

    ''' <summary>
    ''' When the source cell was null, this returns the default Date rather than Nothing, so a
    ''' missing time shows up as Date.MinValue.
    ''' </summary>
    Public Property UpdateTime() As Date
        Get
            Return Me._updateTime
        End Get
        Set(ByVal value As Date)
            Me._updateTime = value
        End Set
    End Property

    Public Property UserID() As String
        Get
            Return Me._userID
        End Get
        Set(ByVal value As String)
            Me._userID = value
        End Set
    End Property

    ''' <summary>
    ''' This is set only by the two row constructors or through this setter.
    ''' </summary>
    Public Property QtyInven() As Object
        Get
            Return Me._QtyInven
        End Get
        Set(ByVal value As Object)
            Me._QtyInven = value
        End Set
    End Property
#End Region


End Class
