''' <summary>
''' Holds one detail line of an import/export record as a plain data object, with each value kept in
''' a private field behind a read/write property. Instances come from four constructors: an empty
''' one, a positional one filled from explicit arguments, and two that copy a database row (DataRow
''' or DataRowView) column by column. The row constructors turn database nulls into Nothing, and
''' they fill six fields that the positional constructor never sets. Numeric values are typed
''' Object, so they keep whatever boxed type they arrive with, or Nothing. The properties only store
''' and return values: none validates, converts or recomputes anything.
''' </summary>
Public Class ImExportDirectDetailEntity
    ''' <summary>
    ''' Leaves every field at its default: String and Object fields are Nothing and UpdateTime is
    ''' Date.MinValue. Callers then fill the entity through the property setters.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Takes 23 values in a fixed positional order, so callers must match it exactly.
    ''' UnitCostPrice, UnitCostPrice2, CostAmount, CostAmount2, Spec and QuantityOut have no
    ''' parameter and stay Nothing until set through their properties.
    ''' </summary>
    Sub New(ByVal _ID As String, ByVal _ImExportDirectID As String, ByVal _storeID As String, ByVal _productID As String, ByVal _description As String, ByVal _note As String, ByVal _unitID As String, ByVal _unitID2 As String, ByVal _quantity As Object, ByVal _quantity2 As Object, ByVal _unitPrice As Object, ByVal _unitPrice2 As Object, ByVal _amount As Object, ByVal _amount2 As Object, ByVal _taxRate As Object, ByVal _taxAmount As Object, ByVal _taxAmount2 As Object, ByVal _addCostAmount As Object, ByVal _importTaxAmount As Object, ByVal _addCostAmount2 As Object, ByVal _importTaxAmount2 As Object, ByVal _updateTime As Date, ByVal _userID As String)
        mID = _ID
        mImExportDirectID = _ImExportDirectID
        mStoreID = _storeID
        mProductID = _productID
        mDescription = _description
        mNote = _note
        mUnitID = _unitID
        mUnitID2 = _unitID2
        ' The Object arguments are stored exactly as passed, with no conversion or range check, so
        ' a string such as "5" stays a string.
        mQuantity = _quantity
        mQuantity2 = _quantity2
        mUnitPrice = _unitPrice
        mUnitPrice2 = _unitPrice2
        mAmount = _amount
        mAmount2 = _amount2
        mTaxRate = _taxRate
        mTaxAmount = _taxAmount
        mTaxAmount2 = _taxAmount2
        ' The four extra amounts are taken in the order AddCostAmount, ImportTaxAmount,
        ' AddCostAmount2, ImportTaxAmount2. Because all four are Object, swapping two arguments
        ' still compiles and silently stores the values in the wrong fields.
        mAddCostAmount = _addCostAmount
        mImportTaxAmount = _importTaxAmount
        mAddCostAmount2 = _addCostAmount2
        mImportTaxAmount2 = _importTaxAmount2

        ' The timestamp is taken from the caller as given; nothing here stamps the current time.
        mUpdateTime = _updateTime
        mUserID = _userID
    End Sub
    ''' <summary>
    ''' Maps all 29 columns by name, so the row's table must contain every one of them or the
    ''' indexer throws before the entity is built.
    ''' </summary>
    Sub New(ByVal dr As DataRow)
        ' IIf is an ordinary function, so both branches are evaluated and the column is read even
        ' when it is null. The Object result is converted to String implicitly on assignment, so a
        ' numeric ID column arrives as its text form.
        mID = IIf(IsDBNull(dr("ID")) = True, Nothing, dr("ID"))
        mImExportDirectID = IIf(IsDBNull(dr("ImExportDirectID")) = True, Nothing, dr("ImExportDirectID"))
        mStoreID = IIf(IsDBNull(dr("StoreID")) = True, Nothing, dr("StoreID"))
        mProductID = IIf(IsDBNull(dr("ProductID")) = True, Nothing, dr("ProductID"))
        mDescription = IIf(IsDBNull(dr("Description")) = True, Nothing, dr("Description"))
        mNote = IIf(IsDBNull(dr("Note")) = True, Nothing, dr("Note"))
        mUnitID = IIf(IsDBNull(dr("UnitID")) = True, Nothing, dr("UnitID"))
        mUnitID2 = IIf(IsDBNull(dr("UnitID2")) = True, Nothing, dr("UnitID2"))
        ' Numeric columns keep the boxed type the column supplies, such as Decimal. A null becomes
        ' Nothing rather than 0, so a row with Quantity null and Amount 12.5 yields Quantity =
        ' Nothing and Amount = 12.5.
        mQuantity = IIf(IsDBNull(dr("Quantity")) = True, Nothing, dr("Quantity"))
        mQuantity2 = IIf(IsDBNull(dr("Quantity2")) = True, Nothing, dr("Quantity2"))
        mUnitPrice = IIf(IsDBNull(dr("UnitPrice")) = True, Nothing, dr("UnitPrice"))
        mUnitPrice2 = IIf(IsDBNull(dr("UnitPrice2")) = True, Nothing, dr("UnitPrice2"))
        mAmount = IIf(IsDBNull(dr("Amount")) = True, Nothing, dr("Amount"))
        mAmount2 = IIf(IsDBNull(dr("Amount2")) = True, Nothing, dr("Amount2"))
        ' The cost columns are read only by the two row constructors. They are the source of
        ' UnitCostPrice through CostAmount2 whenever the positional constructor is not used.
        mUnitCostPrice = IIf(IsDBNull(dr("UnitCostPrice")) = True, Nothing, dr("UnitCostPrice"))
        mUnitCostPrice2 = IIf(IsDBNull(dr("UnitCostPrice2")) = True, Nothing, dr("UnitCostPrice2"))
        mCostAmount = IIf(IsDBNull(dr("CostAmount")) = True, Nothing, dr("CostAmount"))
        mCostAmount2 = IIf(IsDBNull(dr("CostAmount2")) = True, Nothing, dr("CostAmount2"))
        mTaxRate = IIf(IsDBNull(dr("TaxRate")) = True, Nothing, dr("TaxRate"))
        mTaxAmount = IIf(IsDBNull(dr("TaxAmount")) = True, Nothing, dr("TaxAmount"))
        mTaxAmount2 = IIf(IsDBNull(dr("TaxAmount2")) = True, Nothing, dr("TaxAmount2"))
        mAddCostAmount = IIf(IsDBNull(dr("AddCostAmount")) = True, Nothing, dr("AddCostAmount"))
        mImportTaxAmount = IIf(IsDBNull(dr("ImportTaxAmount")) = True, Nothing, dr("ImportTaxAmount"))
        mAddCostAmount2 = IIf(IsDBNull(dr("AddCostAmount2")) = True, Nothing, dr("AddCostAmount2"))
        mImportTaxAmount2 = IIf(IsDBNull(dr("ImportTaxAmount2")) = True, Nothing, dr("ImportTaxAmount2"))
        ' Converting Nothing to Date gives Date.MinValue, so a null UpdateTime cannot be told
        ' apart from a stored minimum date.
        mUpdateTime = IIf(IsDBNull(dr("UpdateTime")) = True, Nothing, dr("UpdateTime"))
        mUserID = IIf(IsDBNull(dr("UserID")) = True, Nothing, dr("UserID"))
        ' Spec and QuantityOut are filled only here, in the DataRowView constructor and through
        ' their setters.
        mSpec = IIf(IsDBNull(dr("Spec")) = True, Nothing, dr("Spec"))
        mQuantityOut = IIf(IsDBNull(dr("QuantityOut")) = True, Nothing, dr("QuantityOut"))
    End Sub
    ''' <summary>
    ''' Repeats the DataRow mapping column for column, reading through the view's indexer. When a
    ''' column is added or renamed, both row constructors must change together or the two paths will
    ''' produce different entities.
    ''' </summary>
    Sub New(ByVal dr As DataRowView)
        mID = IIf(IsDBNull(dr("ID")) = True, Nothing, dr("ID"))
        mImExportDirectID = IIf(IsDBNull(dr("ImExportDirectID")) = True, Nothing, dr("ImExportDirectID"))
        mStoreID = IIf(IsDBNull(dr("StoreID")) = True, Nothing, dr("StoreID"))
        mProductID = IIf(IsDBNull(dr("ProductID")) = True, Nothing, dr("ProductID"))
        mDescription = IIf(IsDBNull(dr("Description")) = True, Nothing, dr("Description"))
        mNote = IIf(IsDBNull(dr("Note")) = True, Nothing, dr("Note"))
        mUnitID = IIf(IsDBNull(dr("UnitID")) = True, Nothing, dr("UnitID"))
        mUnitID2 = IIf(IsDBNull(dr("UnitID2")) = True, Nothing, dr("UnitID2"))
        mQuantity = IIf(IsDBNull(dr("Quantity")) = True, Nothing, dr("Quantity"))
        mQuantity2 = IIf(IsDBNull(dr("Quantity2")) = True, Nothing, dr("Quantity2"))
        mUnitPrice = IIf(IsDBNull(dr("UnitPrice")) = True, Nothing, dr("UnitPrice"))
        mUnitPrice2 = IIf(IsDBNull(dr("UnitPrice2")) = True, Nothing, dr("UnitPrice2"))
        mAmount = IIf(IsDBNull(dr("Amount")) = True, Nothing, dr("Amount"))
        mAmount2 = IIf(IsDBNull(dr("Amount2")) = True, Nothing, dr("Amount2"))
        mUnitCostPrice = IIf(IsDBNull(dr("UnitCostPrice")) = True, Nothing, dr("UnitCostPrice"))
        mUnitCostPrice2 = IIf(IsDBNull(dr("UnitCostPrice2")) = True, Nothing, dr("UnitCostPrice2"))
        mCostAmount = IIf(IsDBNull(dr("CostAmount")) = True, Nothing, dr("CostAmount"))
        mCostAmount2 = IIf(IsDBNull(dr("CostAmount2")) = True, Nothing, dr("CostAmount2"))
        mTaxRate = IIf(IsDBNull(dr("TaxRate")) = True, Nothing, dr("TaxRate"))
        mTaxAmount = IIf(IsDBNull(dr("TaxAmount")) = True, Nothing, dr("TaxAmount"))
        mTaxAmount2 = IIf(IsDBNull(dr("TaxAmount2")) = True, Nothing, dr("TaxAmount2"))
        mAddCostAmount = IIf(IsDBNull(dr("AddCostAmount")) = True, Nothing, dr("AddCostAmount"))
        mImportTaxAmount = IIf(IsDBNull(dr("ImportTaxAmount")) = True, Nothing, dr("ImportTaxAmount"))
        mAddCostAmount2 = IIf(IsDBNull(dr("AddCostAmount2")) = True, Nothing, dr("AddCostAmount2"))
        mImportTaxAmount2 = IIf(IsDBNull(dr("ImportTaxAmount2")) = True, Nothing, dr("ImportTaxAmount2"))
        mUpdateTime = IIf(IsDBNull(dr("UpdateTime")) = True, Nothing, dr("UpdateTime"))
        mUserID = IIf(IsDBNull(dr("UserID")) = True, Nothing, dr("UserID"))
        mSpec = IIf(IsDBNull(dr("Spec")) = True, Nothing, dr("Spec"))
        mQuantityOut = IIf(IsDBNull(dr("QuantityOut")) = True, Nothing, dr("QuantityOut"))
    End Sub
    ''' <summary>
    ''' The String fields hold Nothing when the source column was null or no value was ever given.
    ''' </summary>
    Private mID As String
    Private mImExportDirectID As String
    Private mStoreID As String
    Private mProductID As String
    Private mDescription As String
    Private mNote As String
    Private mUnitID As String
    Private mUnitID2 As String
    ''' <summary>
    ''' The Object fields can hold Nothing or any boxed value. The row constructors never leave
    ''' DBNull in them, but a setter or the positional constructor can store one.
    ''' </summary>
    Private mQuantity As Object
    Private mQuantity2 As Object
    Private mUnitPrice As Object
    Private mUnitPrice2 As Object
    Private mAmount As Object
    Private mAmount2 As Object
    Private mUnitCostPrice As Object
    Private mUnitCostPrice2 As Object
    Private mCostAmount As Object
    Private mCostAmount2 As Object
    Private mTaxRate As Object
    Private mTaxAmount As Object
    Private mTaxAmount2 As Object
    Private mAddCostAmount As Object
    Private mImportTaxAmount As Object
    Private mAddCostAmount2 As Object
    Private mImportTaxAmount2 As Object
    ''' <summary>
    ''' As a value type, UpdateTime is never Nothing; an unset or null time reads as Date.MinValue.
    ''' </summary>
    Private mUpdateTime As Date
    Private mUserID As String
    Private mSpec As String

    ''' <summary>
    ''' Every property here is a plain pass-through to its field. Setting one value never updates a
    ''' related one, so Amount is not derived from Quantity and UnitPrice, and TaxAmount is not
    ''' derived from TaxRate.
    ''' </summary>
    Public Property ID() As String
        Get
            ID = mID
        End Get
        Set(ByVal Value As String)
            mID = Value
        End Set
    End Property
    Public Property ImExportDirectID() As String
        Get
            ImExportDirectID = mImExportDirectID
        End Get
        Set(ByVal Value As String)
            mImExportDirectID = Value
        End Set
    End Property
    Public Property StoreID() As String
        Get
            StoreID = mStoreID
        End Get
        Set(ByVal Value As String)
            mStoreID = Value
        End Set
    End Property
    Public Property ProductID() As String
        Get
            ProductID = mProductID
        End Get
        Set(ByVal Value As String)
            mProductID = Value
        End Set
    End Property
    Public Property Description() As String
        Get
            Description = mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property
    Public Property Note() As String
        Get
            Note = mNote
        End Get
        Set(ByVal Value As String)
            mNote = Value
        End Set
    End Property
    Public Property UnitID() As String
        Get
            UnitID = mUnitID
        End Get
        Set(ByVal Value As String)
            mUnitID = Value
        End Set
    End Property
    Public Property UnitID2() As String
        Get
            UnitID2 = mUnitID2
        End Get
        Set(ByVal Value As String)
            mUnitID2 = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns Nothing when the column was null or the value was never set, so callers must test
    ''' for Nothing before doing arithmetic.
    ''' </summary>
    Public Property Quantity() As Object
        Get
            Quantity = mQuantity
        End Get
        Set(ByVal Value As Object)
            mQuantity = Value
        End Set
    End Property
    Public Property Quantity2() As Object
        Get
            Quantity2 = mQuantity2
        End Get
        Set(ByVal Value As Object)
            mQuantity2 = Value
        End Set
    End Property
    Public Property UnitPrice() As Object
        Get
            UnitPrice = mUnitPrice
        End Get
        Set(ByVal Value As Object)
            mUnitPrice = Value
        End Set
    End Property
    Public Property UnitPrice2() As Object
        Get
            UnitPrice2 = mUnitPrice2
        End Get
        Set(ByVal Value As Object)
            mUnitPrice2 = Value
        End Set
    End Property
    Public Property Amount() As Object
        Get
            Amount = mAmount
        End Get
        Set(ByVal Value As Object)
            mAmount = Value
        End Set
    End Property
    Public Property Amount2() As Object
        Get
            Amount2 = mAmount2
        End Get
        Set(ByVal Value As Object)
            mAmount2 = Value
        End Set
    End Property
    ''' <summary>
    ''' Stays Nothing after the positional constructor unless it is set here, because only the row
    ''' constructors fill it.
    ''' </summary>
    Public Property UnitCostPrice() As Object
        Get
            Return mUnitCostPrice
        End Get
        Set(ByVal value As Object)
            mUnitCostPrice = value
        End Set
    End Property
    Public Property UnitCostPrice2() As Object
        Get
            Return mUnitCostPrice2
        End Get
        Set(ByVal value As Object)
            mUnitCostPrice2 = value
        End Set
    End Property
    ''' <summary>
    ''' Like the unit cost prices, this is supplied only by a row constructor or this setter and is
    ''' never computed from the quantity.
    ''' </summary>
    Public Property CostAmount() As Object
        Get
            Return mCostAmount
        End Get
        Set(ByVal value As Object)
            mCostAmount = value
        End Set
    End Property
    Public Property CostAmount2() As Object
        Get
            Return mCostAmount2
        End Get
        Set(ByVal value As Object)
            mCostAmount2 = value
        End Set
    End Property
    Public Property TaxRate() As Object
        Get
            TaxRate = mTaxRate
        End Get
        Set(ByVal Value As Object)
            mTaxRate = Value
        End Set
    End Property
    Public Property TaxAmount() As Object
        Get
            TaxAmount = mTaxAmount
        End Get
        Set(ByVal Value As Object)
            mTaxAmount = Value
        End Set
    End Property
    Public Property TaxAmount2() As Object
        Get
            Return mTaxAmount2
        End Get
        Set(ByVal value As Object)
            mTaxAmount2 = value
        End Set
    End Property
    Public Property AddCostAmount() As Object
        Get
            Return mAddCostAmount
        End Get
        Set(ByVal value As Object)
            mAddCostAmount = value
        End Set
    End Property
    Public Property ImportTaxAmount() As Object
        Get
            Return mImportTaxAmount
        End Get
        Set(ByVal value As Object)
            mImportTaxAmount = value
        End Set
    End Property
    Public Property AddCostAmount2() As Object
        Get
            Return mAddCostAmount2
        End Get
        Set(ByVal value As Object)
            mAddCostAmount2 = value
        End Set
    End Property
    Public Property ImportTaxAmount2() As Object
        Get
            Return mImportTaxAmount2
        End Get
        Set(ByVal value As Object)
            mImportTaxAmount2 = value
        End Set
    End Property
    ''' <summary>
    ''' Reads Date.MinValue after the empty constructor or when the source column was null.
    ''' </summary>
    Public Property UpdateTime() As Date
        Get
            UpdateTime = mUpdateTime
        End Get
        Set(ByVal Value As Date)
            mUpdateTime = Value
        End Set
    End Property
    Public Property UserID() As String
        Get
            UserID = mUserID
        End Get
        Set(ByVal Value As String)
            mUserID = Value
        End Set
    End Property
    ''' <summary>
    ''' After the positional constructor this is Nothing until it is assigned here.
    ''' </summary>
    Public Property Spec() As String
        Get
            Return mSpec
        End Get
        Set(ByVal value As String)
            mSpec = value
        End Set
    End Property
    ''' <summary>
    ''' Declared apart from the other fields but behaves the same way. Like Spec, it is filled only
    ''' by the row constructors or this setter.
    ''' </summary>
    Private mQuantityOut As Object
    Public Property QuantityOut() As Object
        Get
            Return mQuantityOut
        End Get
        Set(ByVal value As Object)
            mQuantityOut = value
        End Set
    End Property

End Class
