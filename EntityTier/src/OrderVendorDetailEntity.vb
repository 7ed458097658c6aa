''' <summary>
''' Holds one detail line of an order as plain fields, filled either by the argument constructor or
''' by copying named columns from a DataRow or DataRowView. Database nulls become Nothing on the way
''' in. The properties read and write the fields directly, with no validation or derived values, so
''' any link between quantity, price, amount and tax is kept by the calling code.
''' </summary>
Public Class OrderVendorDetailEntity
    Private _ID As String
    Private _OrderVendorID As String
    Private _productID As String
    Private _description As String
    Private _note As String
    Private _unitID As String
    Private _unitID2 As String
    ''' <summary>
    ''' The numeric values are typed Object so they can hold Nothing for a null column as well as
    ''' whatever numeric type the column supplies; callers must test for Nothing and convert before
    ''' doing arithmetic.
    ''' </summary>
    Private _quantity As Object
    Private _quantity2 As Object
    Private _unitPrice As Object
    Private _amount As Object
    Private _taxRate As Object
    Private _taxAmount As Object
    Private _Spec As String

    ''' <summary>
    ''' Leaves every field Nothing; values are then set through the properties.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Only arguments that match a field below are kept; the store, second price and amount, second
    ''' tax, cost, update time and user arguments are accepted but not stored, and Spec is not a
    ''' parameter, so it stays Nothing.
    ''' </summary>
    Public Sub New(ByVal _ID As String, ByVal _OrderVendorID As String, ByVal _storeID As String, ByVal _productID As String, ByVal _description As String, ByVal _note As String, ByVal _unitID As String, ByVal _unitID2 As String, ByVal _quantity As Object, ByVal _quantity2 As Object, ByVal _unitPrice As Object, ByVal _unitPrice2 As Object, ByVal _amount As Object, ByVal _amount2 As Object, ByVal _taxRate As Object, ByVal _taxAmount As Object, ByVal _taxAmount2 As Object, ByVal _unitCostPrice As Object, ByVal _costAmount As Object, ByVal _unitCostPrice2 As Object, ByVal _costAmount2 As Object, ByVal _updateTime As Date, ByVal _userID As String)
        ' The parameters share the field names, so Me is needed to reach the field; without it the
        ' parameter would just be assigned to itself.
        Me._ID = _ID
        Me._OrderVendorID = _OrderVendorID
        Me._productID = _productID
        Me._description = _description
        Me._note = _note
        Me._unitID = _unitID
        Me._unitID2 = _unitID2
        Me._quantity = _quantity
        Me._quantity2 = _quantity2
        Me._unitPrice = _unitPrice
        Me._amount = _amount
        Me._taxRate = _taxRate
        Me._taxAmount = _taxAmount
    End Sub

    ''' <summary>
    ''' Every named column, Spec included, must exist in the row's table, or the indexer throws. IIf
    ''' evaluates both branches, so each column is read even when it holds DBNull.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        ' IIf returns Object, and assigning it to a String field relies on implicit conversion; a
        ' numeric ID of 5 would be stored as "5". DBNull is swapped for Nothing because DBNull
        ' cannot convert to String.
        Me._ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        Me._OrderVendorID = IIf(IsDBNull(dr("OrderVendorID")), Nothing, dr("OrderVendorID"))
        Me._productID = IIf(IsDBNull(dr("ProductID")), Nothing, dr("ProductID"))
        Me._description = IIf(IsDBNull(dr("Description")), Nothing, dr("Description"))
        Me._note = IIf(IsDBNull(dr("Note")), Nothing, dr("Note"))
        Me._unitID = IIf(IsDBNull(dr("UnitID")), Nothing, dr("UnitID"))
        Me._unitID2 = IIf(IsDBNull(dr("UnitID2")), Nothing, dr("UnitID2"))
        ' A null Quantity gives Nothing rather than DBNull.Value or zero, so callers check with Is
        ' Nothing.
        Me._quantity = IIf(IsDBNull(dr("Quantity")), Nothing, dr("Quantity"))
        Me._quantity2 = IIf(IsDBNull(dr("Quantity2")), Nothing, dr("Quantity2"))
        Me._unitPrice = IIf(IsDBNull(dr("UnitPrice")), Nothing, dr("UnitPrice"))
        Me._amount = IIf(IsDBNull(dr("Amount")), Nothing, dr("Amount"))
        Me._taxRate = IIf(IsDBNull(dr("TaxRate")), Nothing, dr("TaxRate"))
        Me._taxAmount = IIf(IsDBNull(dr("TaxAmount")), Nothing, dr("TaxAmount"))
        Me._Spec = IIf(IsDBNull(dr("Spec")), Nothing, dr("Spec"))

    End Sub

    ''' <summary>
    ''' Performs the same column-to-field mapping as the DataRow constructor, so bound view rows
    ''' give the same entity; a column added to one constructor must be added to the other.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        Me._ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        Me._OrderVendorID = IIf(IsDBNull(dr("OrderVendorID")), Nothing, dr("OrderVendorID"))
        Me._productID = IIf(IsDBNull(dr("ProductID")), Nothing, dr("ProductID"))
        Me._description = IIf(IsDBNull(dr("Description")), Nothing, dr("Description"))
        Me._note = IIf(IsDBNull(dr("Note")), Nothing, dr("Note"))
        Me._unitID = IIf(IsDBNull(dr("UnitID")), Nothing, dr("UnitID"))
        Me._unitID2 = IIf(IsDBNull(dr("UnitID2")), Nothing, dr("UnitID2"))
        Me._quantity = IIf(IsDBNull(dr("Quantity")), Nothing, dr("Quantity"))
        Me._quantity2 = IIf(IsDBNull(dr("Quantity2")), Nothing, dr("Quantity2"))
        Me._unitPrice = IIf(IsDBNull(dr("UnitPrice")), Nothing, dr("UnitPrice"))
        Me._amount = IIf(IsDBNull(dr("Amount")), Nothing, dr("Amount"))
        Me._taxRate = IIf(IsDBNull(dr("TaxRate")), Nothing, dr("TaxRate"))
        Me._taxAmount = IIf(IsDBNull(dr("TaxAmount")), Nothing, dr("TaxAmount"))
        Me._Spec = IIf(IsDBNull(dr("Spec")), Nothing, dr("Spec"))

    End Sub

    Public Property ID() As String
        Get
            Return Me._ID
        End Get
        Set(ByVal Value As String)
            Me._ID = Value
        End Set
    End Property

    Public Property OrderVendorID() As String
        Get
            Return Me._OrderVendorID
        End Get
        Set(ByVal Value As String)
            Me._OrderVendorID = Value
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
    ''' Returns exactly what was stored: Nothing for a null column, otherwise the column's own boxed
    ''' type, such as Decimal or Integer.
    ''' </summary>
    Public Property Quantity() As Object
        Get
            Return Me._quantity
        End Get
        Set(ByVal Value As Object)
            Me._quantity = Value
        End Set
    End Property

    Public Property Quantity2() As Object
        Get
            Return Me._quantity2
        End Get
        Set(ByVal Value As Object)
            Me._quantity2 = Value
        End Set
    End Property

    Public Property UnitPrice() As Object
        Get
            Return Me._unitPrice
        End Get
        Set(ByVal Value As Object)
            Me._unitPrice = Value
        End Set
    End Property

    ''' <summary>
    ''' Amount is not computed from Quantity and UnitPrice here; setting one does not change the
    ''' other.
    ''' </summary>
    Public Property Amount() As Object
        Get
            Return Me._amount
        End Get
        Set(ByVal Value As Object)
            Me._amount = Value
        End Set
    End Property

    Public Property TaxRate() As Object
        Get
            Return Me._taxRate
        End Get
        Set(ByVal Value As Object)
            Me._taxRate = Value
        End Set
    End Property

    Public Property TaxAmount() As Object
        Get
            Return Me._taxAmount
        End Get
        Set(ByVal Value As Object)
            Me._taxAmount = Value
        End Set
    End Property


    ''' <summary>
    ''' Spec is filled only by the row constructors or this setter, never by the argument
    ''' constructor.
    ''' </summary>
    Public Property Spec() As String
        Get
            Return Me._Spec
        End Get
        Set(ByVal Value As String)
            Me._Spec = Value
        End Set
    End Property

End Class
