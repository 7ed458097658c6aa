''' <summary>
''' Holds one inner export detail line as fields behind plain get/set properties, with no behaviour
''' beyond copying values in and out. An instance is filled in one of three ways: through the
''' properties, through the long positional constructor, or from a DataRow or DataRowView. A row
''' must carry every column the row constructors read. Text values are Strings and UpdateTime is a
''' DateTime. Every quantity, price, amount, tax and cost figure is an untyped Object, so a database
''' value keeps its boxed type. The row constructors turn DBNull into Nothing, so code reading these
''' properties tests for Nothing rather than DBNull.Value.
''' </summary>
Public Class InnerExportDetailEntity
    Private _ID As String
    Private _InnerExportID As String
    Private _storeID As String
    Private _productID As String
    Private _Code As String
    Private _description As String
    Private _note As String
    Private _unitID As String
    ''' <summary>
    ''' Each field ending in 2 pairs with the same-named field without it; the class stores both as
    ''' given and never computes one from the other.
    ''' </summary>
    Private _unitID2 As String
    ''' <summary>
    ''' These figures are Objects so the source's type passes through unchanged and an absent value
    ''' can be Nothing; nothing here converts or range-checks them.
    ''' </summary>
    Private _quantity As Object
    Private _quantity2 As Object
    Private _unitPrice As Object
    Private _unitPrice2 As Object
    Private _unitCostPrice As Object
    Private _amount As Object
    Private _amount2 As Object
    Private _taxRate As Object
    Private _taxAmount As Object
    Private _taxAmount2 As Object
    Private _costAmount As Object
    Private _unitCostPrice2 As Object
    Private _costAmount2 As Object
    ''' <summary>
    ''' DateTime is a value type and cannot hold Nothing, so a missing time is stored as
    ''' DateTime.MinValue instead.
    ''' </summary>
    Private _updateTime As DateTime
    Private _userID As String

    ''' <summary>
    ''' These four fields and _Code are filled only by the row constructors or their properties; the
    ''' positional constructor has no argument for them.
    ''' </summary>
    Private _spec, _finishedProductID, _finishedProductName As String
    Private _qtyFinishedProduct As Object

    ''' <summary>
    ''' Leaves every String and Object field Nothing and UpdateTime at DateTime.MinValue, for
    ''' callers that fill the entity through its properties.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Copies each argument to its field with no checks; Code, Spec, FinishedProductID,
    ''' FinishedProductName and QtyFinishedProduct keep their default Nothing until set through
    ''' their properties.
    ''' </summary>
    Public Sub New(ByVal _ID As String, ByVal _InnerExportID As String, ByVal _storeID As String, ByVal _productID As String _
                , ByVal _description As String, ByVal _note As String _
                , ByVal _unitID As String, ByVal _unitID2 As String _
                , ByVal _quantity As Object, ByVal _quantity2 As Object _
                , ByVal _unitPrice As Object, ByVal _unitPrice2 As Object _
                , ByVal _amount As Object, ByVal _amount2 As Object _
                , ByVal _taxRate As Object, ByVal _taxAmount As Object, ByVal _taxAmount2 As Object _
                , ByVal _unitCostPrice As Object, ByVal _costAmount As Object _
                , ByVal _unitCostPrice2 As Object, ByVal _costAmount2 As Object _
                , ByVal _updateTime As DateTime, ByVal _userID As String)

        ' The parameters share the fields' names, so Me. is what directs each assignment to the
        ' field; without it every parameter would just be assigned to itself and the fields would
        ' stay empty.
        Me._ID = _ID
        Me._InnerExportID = _InnerExportID
        Me._storeID = _storeID
        Me._productID = _productID
        Me._description = _description
        Me._note = _note
        Me._unitID = _unitID
        Me._unitID2 = _unitID2
        Me._quantity = _quantity
        Me._quantity2 = _quantity2
        Me._unitPrice = _unitPrice
        Me._unitPrice2 = _unitPrice2
        Me._amount = _amount
        Me._amount2 = _amount2
        Me._taxRate = _taxRate
        Me._taxAmount = _taxAmount
        Me._taxAmount2 = _taxAmount2
        Me._unitCostPrice = _unitCostPrice
        Me._costAmount = _costAmount
        Me._unitCostPrice2 = _unitCostPrice2
        Me._costAmount2 = _costAmount2
        Me._updateTime = _updateTime
        Me._userID = _userID


    End Sub
    ''' <summary>
    ''' IIf evaluates both arguments before choosing, so dr.Item runs for every column even when the
    ''' value is DBNull. A column missing from the row's table makes the lookup throw, leaving later
    ''' fields unset. Each result comes back as Object and is converted implicitly to the field's
    ''' type, which needs Option Strict Off. For example, a DBNull quantity gives _quantity Nothing,
    ''' while a Decimal 12.5 gives a boxed Decimal 12.5.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        ' A String field gets the column value converted to String, so a numeric column holding 7
        ' is stored as "7".
        _ID = IIf(IsDBNull(dr.Item(F.ID)), Nothing, dr.Item(F.ID))
        _InnerExportID = IIf(IsDBNull(dr.Item(F.innerExportID)), Nothing, dr.Item(F.innerExportID))
        _storeID = IIf(IsDBNull(dr.Item(F.storeID)), Nothing, dr.Item(F.storeID))
        _productID = IIf(IsDBNull(dr.Item(F.productID)), Nothing, dr.Item(F.productID))
        _description = IIf(IsDBNull(dr.Item(F.description)), Nothing, dr.Item(F.description))
        ' Code is read here even though the positional constructor takes no value for it.
        _Code = IIf(IsDBNull(dr.Item(F.Code)), Nothing, dr.Item(F.Code))
        _note = IIf(IsDBNull(dr.Item(F.note)), Nothing, dr.Item(F.note))
        _unitID = IIf(IsDBNull(dr.Item(F.unitID)), Nothing, dr.Item(F.unitID))
        _unitID2 = IIf(IsDBNull(dr.Item(F.unitID2)), Nothing, dr.Item(F.unitID2))
        _quantity = IIf(IsDBNull(dr.Item(F.quantity)), Nothing, dr.Item(F.quantity))
        _quantity2 = IIf(IsDBNull(dr.Item(F.quantity2)), Nothing, dr.Item(F.quantity2))
        _unitPrice = IIf(IsDBNull(dr.Item(F.unitPrice)), Nothing, dr.Item(F.unitPrice))
        _unitPrice2 = IIf(IsDBNull(dr.Item(F.unitPrice2)), Nothing, dr.Item(F.unitPrice2))
        _amount = IIf(IsDBNull(dr.Item(F.amount)), Nothing, dr.Item(F.amount))
        _amount2 = IIf(IsDBNull(dr.Item(F.amount2)), Nothing, dr.Item(F.amount2))
        _taxRate = IIf(IsDBNull(dr.Item(F.taxRate)), Nothing, dr.Item(F.taxRate))
        _taxAmount = IIf(IsDBNull(dr.Item(F.taxAmount)), Nothing, dr.Item(F.taxAmount))
        _taxAmount2 = IIf(IsDBNull(dr.Item(F.taxAmount2)), Nothing, dr.Item(F.taxAmount2))
        _unitCostPrice = IIf(IsDBNull(dr.Item(F.unitCostPrice)), Nothing, dr.Item(F.unitCostPrice))
        _costAmount = IIf(IsDBNull(dr.Item(F.costAmount)), Nothing, dr.Item(F.costAmount))
        _unitCostPrice2 = IIf(IsDBNull(dr.Item(F.unitCostPrice2)), Nothing, dr.Item(F.unitCostPrice2))
        _costAmount2 = IIf(IsDBNull(dr.Item(F.costAmount2)), Nothing, dr.Item(F.costAmount2))
        ' When the column is DBNull, Nothing converts to DateTime.MinValue, so a missing time and
        ' that value look the same afterwards.
        _updateTime = IIf(IsDBNull(dr.Item(F.updateTime)), Nothing, dr.Item(F.updateTime))
        _userID = IIf(IsDBNull(dr.Item(F.userID)), Nothing, dr.Item(F.userID))
        ' These last four columns are read only by the two row constructors, so any query feeding
        ' them must return these columns too.
        _spec = IIf(IsDBNull(dr.Item(F.spec)), Nothing, dr.Item(F.spec))
        _finishedProductID = IIf(IsDBNull(dr.Item(F.finishedProductID)), Nothing, dr.Item(F.finishedProductID))
        _finishedProductName = IIf(IsDBNull(dr.Item(F.finishedProductName)), Nothing, dr.Item(F.finishedProductName))
        _qtyFinishedProduct = IIf(IsDBNull(dr.Item(F.qtyFinishedProduct)), Nothing, dr.Item(F.qtyFinishedProduct))
    End Sub
    ''' <summary>
    ''' Mirrors the DataRow constructor field for field. DataRowView.Item returns values of the
    ''' view's current row version, so while the row is being edited through the view these are the
    ''' proposed values.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        _ID = IIf(IsDBNull(dr.Item(F.ID)), Nothing, dr.Item(F.ID))
        _InnerExportID = IIf(IsDBNull(dr.Item(F.innerExportID)), Nothing, dr.Item(F.innerExportID))
        _storeID = IIf(IsDBNull(dr.Item(F.storeID)), Nothing, dr.Item(F.storeID))
        _productID = IIf(IsDBNull(dr.Item(F.productID)), Nothing, dr.Item(F.productID))
        ' Code is read before Description here, the reverse of the DataRow constructor; the order
        ' changes nothing because each assignment stands alone.
        _Code = IIf(IsDBNull(dr.Item(F.Code)), Nothing, dr.Item(F.Code))
        _description = IIf(IsDBNull(dr.Item(F.description)), Nothing, dr.Item(F.description))
        _note = IIf(IsDBNull(dr.Item(F.note)), Nothing, dr.Item(F.note))
        _unitID = IIf(IsDBNull(dr.Item(F.unitID)), Nothing, dr.Item(F.unitID))
        _unitID2 = IIf(IsDBNull(dr.Item(F.unitID2)), Nothing, dr.Item(F.unitID2))
        _quantity = IIf(IsDBNull(dr.Item(F.quantity)), Nothing, dr.Item(F.quantity))
        _quantity2 = IIf(IsDBNull(dr.Item(F.quantity2)), Nothing, dr.Item(F.quantity2))
        _unitPrice = IIf(IsDBNull(dr.Item(F.unitPrice)), Nothing, dr.Item(F.unitPrice))
        _unitPrice2 = IIf(IsDBNull(dr.Item(F.unitPrice2)), Nothing, dr.Item(F.unitPrice2))
        _amount = IIf(IsDBNull(dr.Item(F.amount)), Nothing, dr.Item(F.amount))
        _amount2 = IIf(IsDBNull(dr.Item(F.amount2)), Nothing, dr.Item(F.amount2))
        _taxRate = IIf(IsDBNull(dr.Item(F.taxRate)), Nothing, dr.Item(F.taxRate))
        _taxAmount = IIf(IsDBNull(dr.Item(F.taxAmount)), Nothing, dr.Item(F.taxAmount))
        _taxAmount2 = IIf(IsDBNull(dr.Item(F.taxAmount2)), Nothing, dr.Item(F.taxAmount2))
        _unitCostPrice = IIf(IsDBNull(dr.Item(F.unitCostPrice)), Nothing, dr.Item(F.unitCostPrice))
        _costAmount = IIf(IsDBNull(dr.Item(F.costAmount)), Nothing, dr.Item(F.costAmount))
        _unitCostPrice2 = IIf(IsDBNull(dr.Item(F.unitCostPrice2)), Nothing, dr.Item(F.unitCostPrice2))
        _costAmount2 = IIf(IsDBNull(dr.Item(F.costAmount2)), Nothing, dr.Item(F.costAmount2))
        _updateTime = IIf(IsDBNull(dr.Item(F.updateTime)), Nothing, dr.Item(F.updateTime))
        _userID = IIf(IsDBNull(dr.Item(F.userID)), Nothing, dr.Item(F.userID))
        _spec = IIf(IsDBNull(dr.Item(F.spec)), Nothing, dr.Item(F.spec))
        _finishedProductID = IIf(IsDBNull(dr.Item(F.finishedProductID)), Nothing, dr.Item(F.finishedProductID))
        _finishedProductName = IIf(IsDBNull(dr.Item(F.finishedProductName)), Nothing, dr.Item(F.finishedProductName))
        _qtyFinishedProduct = IIf(IsDBNull(dr.Item(F.qtyFinishedProduct)), Nothing, dr.Item(F.qtyFinishedProduct))
    End Sub

    ''' <summary>
    ''' This and every property below pass straight through to their field with no validation, so
    ''' any value, Nothing included, is stored exactly as given.
    ''' </summary>
    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(ByVal Value As String)
            _ID = Value
        End Set
    End Property

    Public Property InnerExportID() As String
        Get
            Return _InnerExportID
        End Get
        Set(ByVal Value As String)
            _InnerExportID = Value
        End Set
    End Property
    Public Property StoreID() As String
        Get
            Return _storeID
        End Get
        Set(ByVal Value As String)
            _storeID = Value
        End Set
    End Property
    Public Property ProductID() As String
        Get
            Return _productID
        End Get
        Set(ByVal Value As String)
            _productID = Value
        End Set
    End Property
    ''' <summary>
    ''' Code is set only by the row constructors or through this property.
    ''' </summary>
    Public Property Code() As String
        Get
            Return _Code
        End Get
        Set(ByVal Value As String)
            _Code = Value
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
    Public Property Note() As String
        Get
            Return _note
        End Get
        Set(ByVal Value As String)
            _note = Value
        End Set
    End Property
    Public Property UnitID() As String
        Get
            Return _unitID
        End Get
        Set(ByVal Value As String)
            _unitID = Value
        End Set
    End Property
    Public Property UnitID2() As String
        Get
            Return _unitID2
        End Get
        Set(ByVal Value As String)
            _unitID2 = Value
        End Set
    End Property
    ''' <summary>
    ''' Accepts any object; a caller may store a number, a string or Nothing here, so arithmetic on
    ''' it needs a conversion and a Nothing test first.
    ''' </summary>
    Public Property Quantity() As Object
        Get
            Return _quantity
        End Get
        Set(ByVal Value As Object)
            _quantity = Value
        End Set
    End Property
    Public Property Quantity2() As Object
        Get
            Return _quantity2
        End Get
        Set(ByVal Value As Object)
            _quantity2 = Value
        End Set
    End Property
    Public Property UnitPrice() As Object
        Get
            Return _unitPrice
        End Get
        Set(ByVal Value As Object)
            _unitPrice = Value
        End Set
    End Property
    Public Property UnitPrice2() As Object
        Get
            Return _unitPrice2
        End Get
        Set(ByVal Value As Object)
            _unitPrice2 = Value
        End Set
    End Property
    ''' <summary>
    ''' Amount is stored on its own; nothing here multiplies Quantity by UnitPrice, so a caller
    ''' changing either must update Amount itself.
    ''' </summary>
    Public Property Amount() As Object
        Get
            Return _amount
        End Get
        Set(ByVal Value As Object)
            _amount = Value
        End Set
    End Property
    Public Property Amount2() As Object
        Get
            Return _amount2
        End Get
        Set(ByVal Value As Object)
            _amount2 = Value
        End Set
    End Property
    ''' <summary>
    ''' TaxRate and TaxAmount are not linked either; setting TaxRate leaves TaxAmount as it was.
    ''' </summary>
    Public Property TaxRate() As Object
        Get
            Return _taxRate
        End Get
        Set(ByVal Value As Object)
            _taxRate = Value
        End Set
    End Property
    Public Property TaxAmount() As Object
        Get
            Return _taxAmount
        End Get
        Set(ByVal Value As Object)
            _taxAmount = Value
        End Set
    End Property
    Public Property TaxAmount2() As Object
        Get
            Return _taxAmount2
        End Get
        Set(ByVal Value As Object)
            _taxAmount2 = Value
        End Set
    End Property

    ''' <summary>
    ''' UnitCostPrice and CostAmount are independent of each other and of UnitPrice and Amount, with
    ''' no cost calculation in this class.
    ''' </summary>
    Public Property UnitCostPrice() As Object
        Get
            Return _unitCostPrice
        End Get
        Set(ByVal Value As Object)
            _unitCostPrice = Value
        End Set
    End Property

    Public Property CostAmount() As Object
        Get
            Return _costAmount
        End Get
        Set(ByVal Value As Object)
            _costAmount = Value
        End Set
    End Property

    Public Property UnitCostPrice2() As Object
        Get
            Return _unitCostPrice2
        End Get
        Set(ByVal Value As Object)
            _unitCostPrice2 = Value
        End Set
    End Property

    Public Property CostAmount2() As Object
        Get
            Return _costAmount2
        End Get
        Set(ByVal Value As Object)
            _costAmount2 = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning Nothing here stores DateTime.MinValue, the same value a DBNull column produces.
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
    ''' Spec and the three finished-product properties below have no positional constructor
    ''' argument, so after that constructor they stay Nothing until set here.
    ''' </summary>
    Public Property Spec() As String
        Get
            Return _spec
        End Get
        Set(ByVal Value As String)
            _spec = Value
        End Set
    End Property
    Public Property FinishedProductID() As String
        Get
            Return _finishedProductID
        End Get
        Set(ByVal Value As String)
            _finishedProductID = Value
        End Set
    End Property
    Public Property FinishedProductName() As String
        Get
            Return _finishedProductName
        End Get
        Set(ByVal Value As String)
            _finishedProductName = Value
        End Set
    End Property
    ''' <summary>
    ''' Holds whatever the qtyFinishedProduct column held in its original boxed type, or Nothing
    ''' when that column was DBNull.
    ''' </summary>
    Public Property QtyFinishedProduct() As Object
        Get
            Return _qtyFinishedProduct
        End Get
        Set(ByVal Value As Object)
            _qtyFinishedProduct = Value
        End Set
    End Property

End Class
