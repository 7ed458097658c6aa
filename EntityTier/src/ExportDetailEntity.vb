''' <summary>
''' Holds one detail line of an export, filled either from argument values or from a DataRow or
''' DataRowView whose columns are read by name. Each constructor copies values into private fields
''' and turns database nulls into Nothing. The read-write properties then expose those fields with
''' no checks and no calculation. Quantities, prices, amounts, tax and cost figures are untyped
''' Object fields, so they keep whatever boxed type the data source supplied. No member derives one
''' field from another, so totals are stored exactly as given.
''' </summary>
Public Class ExportDetailEntity
    Private _ID As String
    Private _exportID As String
    Private _storeID As String
    Private _productID As String
    Private _code As String
    Private _description As String
    Private _note As String
    Private _unitID As String
    Private _unitID2 As String
    ''' <summary>
    ''' Fields declared without an As clause are Object. They can hold a boxed number of any type,
    ''' or Nothing, and the same holds for every untyped field below.
    ''' </summary>
    Private _quantity
    Private _quantity2
    Private _unitPrice
    Private _unitPrice2
    Private _amount
    Private _amount2
    Private _taxRate
    Private _taxAmount
    Private _taxAmount2
    Private _unitCostPrice
        Private _costAmount
    Private _unitCostPrice2
        Private _costAmount2
        ''' <summary>
        ''' Date is a value type, so this field can never be Nothing. When it is not set it holds
        ''' Date.MinValue.
        ''' </summary>
        Private _updateTime As Date
        Private _userID As String
        ''' <summary>
        ''' Spec, ProcessingTypeID, ProcessingRate and QuantityForAmount are filled only by the
        ''' row-based constructors or by their setters.
        ''' </summary>
        Private _spec As String
        Private _processingTypeID As String
        Private _processingRate
    Private _quantityForAmount

    ''' <summary>
    ''' Leaves every String and Object field as Nothing and UpdateTime as Date.MinValue. Callers
    ''' fill the entity through its properties.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' The parameters share the field names, so Me is needed to reach the fields. Code, Spec,
    ''' ProcessingTypeID, ProcessingRate and QuantityForAmount are not parameters, so they stay
    ''' Nothing until their setters are called.
    ''' </summary>
    Public Sub New(ByVal _ID As String, ByVal _exportID As String, ByVal _storeID As String, ByVal _productID As String, ByVal _description As String, ByVal _note As String, ByVal _unitID As String, ByVal _unitID2 As String, ByVal _quantity As Object, ByVal _quantity2 As Object, ByVal _unitPrice As Object, ByVal _unitPrice2 As Object, ByVal _amount As Object, ByVal _amount2 As Object, ByVal _taxRate As Object, ByVal _taxAmount As Object, ByVal _taxAmount2 As Object, ByVal _unitCostPrice As Object, ByVal _costAmount As Object, ByVal _unitCostPrice2 As Object, ByVal _costAmount2 As Object, ByVal _updateTime As Date, ByVal _userID As String)
        Me._ID = _ID
        Me._exportID = _exportID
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
    ''' Reads 28 columns by name, and every one must exist in the row's table or the indexer throws
    ''' ArgumentException. IIf evaluates both of its branches, so each column is read even when it
    ''' holds DBNull. Only the chosen result is stored.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        ' IIf returns Object, so storing into a String field converts implicitly. For example, an
        ' integer ID column holding 5 is stored as the text "5", and DBNull becomes Nothing rather
        ' than an empty string.
        Me._ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        Me._exportID = IIf(IsDBNull(dr("ExportID")), Nothing, dr("ExportID"))
        Me._storeID = IIf(IsDBNull(dr("StoreID")), Nothing, dr("StoreID"))
        Me._productID = IIf(IsDBNull(dr("ProductID")), Nothing, dr("ProductID"))
        Me._code = IIf(IsDBNull(dr("Code")), Nothing, dr("Code"))
        Me._description = IIf(IsDBNull(dr("Description")), Nothing, dr("Description"))
        Me._note = IIf(IsDBNull(dr("Note")), Nothing, dr("Note"))
        Me._unitID = IIf(IsDBNull(dr("UnitID")), Nothing, dr("UnitID"))
        Me._unitID2 = IIf(IsDBNull(dr("UnitID2")), Nothing, dr("UnitID2"))
        ' Object fields keep the column's own type. A Decimal column holding 12.50 stays a boxed
        ' Decimal, and DBNull becomes Nothing, so code reading Quantity or the other numeric
        ' properties must allow for Nothing.
        Me._quantity = IIf(IsDBNull(dr("Quantity")), Nothing, dr("Quantity"))
        Me._quantity2 = IIf(IsDBNull(dr("Quantity2")), Nothing, dr("Quantity2"))
        Me._unitPrice = IIf(IsDBNull(dr("UnitPrice")), Nothing, dr("UnitPrice"))
        Me._unitPrice2 = IIf(IsDBNull(dr("UnitPrice2")), Nothing, dr("UnitPrice2"))
        Me._amount = IIf(IsDBNull(dr("Amount")), Nothing, dr("Amount"))
        Me._amount2 = IIf(IsDBNull(dr("Amount2")), Nothing, dr("Amount2"))
        Me._taxRate = IIf(IsDBNull(dr("TaxRate")), Nothing, dr("TaxRate"))
        Me._taxAmount = IIf(IsDBNull(dr("TaxAmount")), Nothing, dr("TaxAmount"))
        Me._taxAmount2 = IIf(IsDBNull(dr("TaxAmount2")), Nothing, dr("TaxAmount2"))
        Me._unitCostPrice = IIf(IsDBNull(dr("UnitCostPrice")), Nothing, dr("UnitCostPrice"))
        Me._costAmount = IIf(IsDBNull(dr("CostAmount")), Nothing, dr("CostAmount"))
        Me._unitCostPrice2 = IIf(IsDBNull(dr("UnitCostPrice2")), Nothing, dr("UnitCostPrice2"))
        Me._costAmount2 = IIf(IsDBNull(dr("CostAmount2")), Nothing, dr("CostAmount2"))
        ' On DBNull, IIf yields Nothing, which becomes Date.MinValue when assigned to the Date
        ' field. A null UpdateTime therefore cannot be told apart from a stored Date.MinValue.
        Me._updateTime = IIf(IsDBNull(dr("UpdateTime")), Nothing, dr("UpdateTime"))
        Me._userID = IIf(IsDBNull(dr("UserID")), Nothing, dr("UserID"))
            ' These four columns must be present in the row as well, even though the argument
            ' constructor never sets their fields.
            Me._spec = IIf(IsDBNull(dr("Spec")), Nothing, dr("Spec"))
            Me._processingTypeID = IIf(IsDBNull(dr("ProcessingTypeID")), Nothing, dr("ProcessingTypeID"))
            Me._processingRate = IIf(IsDBNull(dr("ProcessingRate")), Nothing, dr("ProcessingRate"))
            Me._quantityForAmount = IIf(IsDBNull(dr("QuantityForAmount")), Nothing, dr("QuantityForAmount"))
    End Sub
    ''' <summary>
    ''' Reads the same 28 columns in the same order through the view's indexer, with the same null
    ''' handling. Adding or renaming a column means changing this constructor and the DataRow one
    ''' together.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        Me._ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        Me._exportID = IIf(IsDBNull(dr("ExportID")), Nothing, dr("ExportID"))
        Me._storeID = IIf(IsDBNull(dr("StoreID")), Nothing, dr("StoreID"))
        Me._productID = IIf(IsDBNull(dr("ProductID")), Nothing, dr("ProductID"))
        Me._code = IIf(IsDBNull(dr("Code")), Nothing, dr("Code"))
        Me._description = IIf(IsDBNull(dr("Description")), Nothing, dr("Description"))
        Me._note = IIf(IsDBNull(dr("Note")), Nothing, dr("Note"))
        Me._unitID = IIf(IsDBNull(dr("UnitID")), Nothing, dr("UnitID"))
        Me._unitID2 = IIf(IsDBNull(dr("UnitID2")), Nothing, dr("UnitID2"))
        Me._quantity = IIf(IsDBNull(dr("Quantity")), Nothing, dr("Quantity"))
        Me._quantity2 = IIf(IsDBNull(dr("Quantity2")), Nothing, dr("Quantity2"))
        Me._unitPrice = IIf(IsDBNull(dr("UnitPrice")), Nothing, dr("UnitPrice"))
        Me._unitPrice2 = IIf(IsDBNull(dr("UnitPrice2")), Nothing, dr("UnitPrice2"))
        Me._amount = IIf(IsDBNull(dr("Amount")), Nothing, dr("Amount"))
        Me._amount2 = IIf(IsDBNull(dr("Amount2")), Nothing, dr("Amount2"))
        Me._taxRate = IIf(IsDBNull(dr("TaxRate")), Nothing, dr("TaxRate"))
        Me._taxAmount = IIf(IsDBNull(dr("TaxAmount")), Nothing, dr("TaxAmount"))
        Me._taxAmount2 = IIf(IsDBNull(dr("TaxAmount2")), Nothing, dr("TaxAmount2"))
        Me._unitCostPrice = IIf(IsDBNull(dr("UnitCostPrice")), Nothing, dr("UnitCostPrice"))
        Me._costAmount = IIf(IsDBNull(dr("CostAmount")), Nothing, dr("CostAmount"))
        Me._unitCostPrice2 = IIf(IsDBNull(dr("UnitCostPrice2")), Nothing, dr("UnitCostPrice2"))
        Me._costAmount2 = IIf(IsDBNull(dr("CostAmount2")), Nothing, dr("CostAmount2"))
        Me._updateTime = IIf(IsDBNull(dr("UpdateTime")), Nothing, dr("UpdateTime"))
        Me._userID = IIf(IsDBNull(dr("UserID")), Nothing, dr("UserID"))
            Me._spec = IIf(IsDBNull(dr("Spec")), Nothing, dr("Spec"))
            Me._processingTypeID = IIf(IsDBNull(dr("ProcessingTypeID")), Nothing, dr("ProcessingTypeID"))
            Me._processingRate = IIf(IsDBNull(dr("ProcessingRate")), Nothing, dr("ProcessingRate"))
            Me._quantityForAmount = IIf(IsDBNull(dr("QuantityForAmount")), Nothing, dr("QuantityForAmount"))
    End Sub
    ''' <summary>
    ''' Each property below reads or writes its field directly, with no validation, trimming or
    ''' conversion beyond what the declared type forces.
    ''' </summary>
    Public Property ID() As String
        Get
            Return Me._ID
        End Get
        Set(ByVal Value As String)
            Me._ID = Value
        End Set
    End Property
    Public Property ExportID() As String
        Get
            Return Me._exportID
        End Get
        Set(ByVal Value As String)
            Me._exportID = Value
        End Set
    End Property
    Public Property StoreID() As String
        Get
            Return Me._storeID
        End Get
        Set(ByVal Value As String)
            Me._storeID = Value
        End Set
    End Property
    Public Property ProductID() As String
        Get
            Return Me._productID
        End Get
        Set(ByVal Value As String)
            Me._productID = Value
        End Set
    End Property
    Public Property Code() As String
        Get
            Return Me._code
        End Get
        Set(ByVal Value As String)
            Me._code = Value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return Me._description
        End Get
        Set(ByVal Value As String)
            Me._description = Value
        End Set
    End Property
    Public Property Note() As String
        Get
            Return Me._note
        End Get
        Set(ByVal Value As String)
            Me._note = Value
        End Set
    End Property
    ''' <summary>
    ''' UnitID and UnitID2 are kept independently, and nothing here relates one to the other.
    ''' </summary>
    Public Property UnitID() As String
        Get
            Return Me._unitID
        End Get
        Set(ByVal Value As String)
            Me._unitID = Value
        End Set
    End Property
    Public Property UnitID2() As String
        Get
            Return Me._unitID2
        End Get
        Set(ByVal Value As String)
            Me._unitID2 = Value
        End Set
    End Property
    ''' <summary>
    ''' Untyped, so the getter returns Object and the setter accepts any value unchanged. A String
    ''' set here is read back as a String, not as a number.
    ''' </summary>
    Public Property Quantity()
        Get
            Return Me._quantity
        End Get
        Set(ByVal Value)
            Me._quantity = Value
        End Set
    End Property
    Public Property Quantity2()
        Get
            Return Me._quantity2
        End Get
        Set(ByVal Value)
            Me._quantity2 = Value
        End Set
    End Property
    ''' <summary>
    ''' UnitPrice is not used to compute Amount. Changing it leaves Amount as it was.
    ''' </summary>
    Public Property UnitPrice()
        Get
            Return Me._unitPrice
        End Get
        Set(ByVal Value)
            Me._unitPrice = Value
        End Set
    End Property
    Public Property UnitPrice2()
        Get
            Return Me._unitPrice2
        End Get
        Set(ByVal Value)
            Me._unitPrice2 = Value
        End Set
    End Property
    ''' <summary>
    ''' Amount is stored as given. Setting Quantity or UnitPrice never updates it, so callers that
    ''' change either must set Amount themselves if it has to match.
    ''' </summary>
    Public Property Amount()
        Get
            Return Me._amount
        End Get
        Set(ByVal Value)
            Me._amount = Value
        End Set
    End Property
    Public Property Amount2()
        Get
            Return Me._amount2
        End Get
        Set(ByVal Value)
            Me._amount2 = Value
        End Set
    End Property
    ''' <summary>
    ''' TaxRate and TaxAmount are separate values, and no tax is calculated from the rate here.
    ''' </summary>
    Public Property TaxRate()
        Get
            Return Me._taxRate
        End Get
        Set(ByVal Value)
            Me._taxRate = Value
        End Set
    End Property
    Public Property TaxAmount()
        Get
            Return Me._taxAmount
        End Get
        Set(ByVal Value)
            Me._taxAmount = Value
        End Set
    End Property
    Public Property TaxAmount2()
        Get
            Return Me._taxAmount2
        End Get
        Set(ByVal Value)
            Me._taxAmount2 = Value
        End Set
    End Property
    ''' <summary>
    ''' UnitCostPrice is stored on its own and does not drive CostAmount.
    ''' </summary>
    Public Property UnitCostPrice()
        Get
            Return Me._unitCostPrice
        End Get
        Set(ByVal Value)
            Me._unitCostPrice = Value
        End Set
    End Property
        ''' <summary>
        ''' CostAmount is not derived from UnitCostPrice and Quantity. Whatever was loaded or set is
        ''' returned.
        ''' </summary>
        Public Property CostAmount()
            Get
                Return Me._costAmount
            End Get
            Set(ByVal Value)
                Me._costAmount = Value
            End Set
        End Property
    Public Property UnitCostPrice2()
        Get
            Return Me._unitCostPrice2
        End Get
        Set(ByVal Value)
            Me._unitCostPrice2 = Value
        End Set
    End Property
        Public Property CostAmount2()
            Get
                Return Me._costAmount2
            End Get
            Set(ByVal Value)
                Me._costAmount2 = Value
            End Set
        End Property
    ''' <summary>
    ''' Assigning Nothing to this Date property stores Date.MinValue.
    ''' </summary>
    Public Property UpdateTime() As Date
        Get
            Return Me._updateTime
        End Get
        Set(ByVal Value As Date)
            Me._updateTime = Value
        End Set
    End Property
    ''' <summary>
    ''' UserID is a String. Under the row-based constructors a numeric column value arrives here
    ''' converted to text.
    ''' </summary>
    Public Property UserID() As String
        Get
            Return Me._userID
        End Get
        Set(ByVal Value As String)
            Me._userID = Value
        End Set
    End Property
        ''' <summary>
        ''' Only the row-based constructors and this setter give Spec a value. After the argument
        ''' constructor it is Nothing.
        ''' </summary>
        Public Property Spec() As String
            Get
                Return Me._spec
            End Get
            Set(ByVal Value As String)
                Me._spec = Value
            End Set
        End Property
        ''' <summary>
        ''' ProcessingTypeID follows the same rule as Spec, being Nothing unless read from a row or
        ''' set here.
        ''' </summary>
        Public Property ProcessingTypeID() As String
            Get
                Return Me._processingTypeID
            End Get
            Set(ByVal Value As String)
                Me._processingTypeID = Value
            End Set
        End Property

        ''' <summary>
        ''' ProcessingRate is untyped and is Nothing when the source column was null, so arithmetic
        ''' on it needs a null check first.
        ''' </summary>
        Public Property ProcessingRate()
            Get
                Return Me._processingRate
            End Get
            Set(ByVal Value)
                Me._processingRate = Value
            End Set
        End Property

    ''' <summary>
    ''' QuantityForAmount is kept apart from Quantity. The class never copies or compares the two,
    ''' so each must be set on its own.
    ''' </summary>
    Public Property QuantityForAmount()
        Get
            Return Me._quantityForAmount
        End Get
        Set(ByVal Value)
            Me._quantityForAmount = Value
        End Set
    End Property

End Class
