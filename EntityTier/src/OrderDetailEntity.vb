''' <summary>
''' OrderDetailEntity holds one order-detail line as plain fields. Values come in through one of
''' four constructors (empty, explicit arguments, a DataRow or a DataRowView) and go out through
''' read/write properties. The row-based constructors copy each column named by DM.OrderDetail into
''' the matching field. A database null in any column becomes Nothing. The properties add no checks,
''' so whatever a constructor or setter stores is what a reader later gets back.
''' </summary>
Public Class OrderDetailEntity
#Region "Member Variables"
    ''' <summary>
    ''' String fields take row values through implicit conversion, so a numeric key column holding 5
    ''' is stored as "5".
    ''' </summary>
    Dim _ID As String
    Dim _OrderID As String

    Dim _productID As String
    Dim _description As String
    Dim _note As String
    Dim _unitID As String
    Dim _unitID2 As String
    ''' <summary>
    ''' Fields declared without a type are Object, so they can hold either a database number or
    ''' Nothing when the column was null.
    ''' </summary>
    Dim _quantity
    Dim _quantity2
    Dim _unitPrice
    Dim _amount
    Dim _taxRate
    Dim _taxAmount

    ''' <summary>
    ''' The non-VAT price and amount are filled only by the row constructors and their setters; the
    ''' argument constructor leaves them Nothing.
    ''' </summary>
    Dim _unitPriceNoneVAT
    Dim _amountNoneVAT

    Dim _spec As String

    ''' <summary>
    ''' Kept as Object like the other numeric fields; filled from the QuantityRate column by both
    ''' row constructors.
    ''' </summary>
    Dim _QuantityRate
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Leaves every field at Nothing, so the caller must fill the needed values through the
    ''' properties.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Only ID, OrderID, product, description, note, both unit IDs, both quantities, unit price,
    ''' amount, tax rate and tax amount are stored. Spec, the non-VAT values and QuantityRate keep
    ''' Nothing. Any other argument has no effect on this object.
    ''' </summary>
    Public Sub New(ByVal _ID As String, ByVal _OrderID As String, ByVal _storeID As String,  ByVal _productID As String, ByVal _description As String, ByVal _note As String, ByVal _unitID As String, ByVal _unitID2 As String, ByVal _quantity As Object, ByVal _quantity2 As Object, ByVal _unitPrice As Object, ByVal _unitPrice2 As Object, ByVal _amount As Object, ByVal _amount2 As Object, ByVal _taxRate As Object, ByVal _taxAmount As Object, ByVal _taxAmount2 As Object, ByVal _unitCostPrice As Object, ByVal _costAmount As Object, ByVal _unitCostPrice2 As Object, ByVal _costAmount2 As Object, ByVal _updateTime As DateTime, ByVal _userID As String)
        Me._ID = _ID
        Me._OrderID = _OrderID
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
    ''' Each read indexes the row by column name, so the row's table must contain all sixteen named
    ''' columns or the indexer throws before the object is built.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        ' IIf evaluates both branches, so the column is read twice; the IsDBNull test then picks
        ' Nothing for a database null or the raw value otherwise.
        Me._ID = IIf(IsDBNull(dr(DM.OrderDetail.ID.ColumnName)), Nothing, dr(DM.OrderDetail.ID.ColumnName))
        Me._OrderID = IIf(IsDBNull(dr(DM.OrderDetail.OrderID.ColumnName)), Nothing, dr(DM.OrderDetail.OrderID.ColumnName))

        Me._productID = IIf(IsDBNull(dr(DM.OrderDetail.ProductID.ColumnName)), Nothing, dr(DM.OrderDetail.ProductID.ColumnName))
        Me._description = IIf(IsDBNull(dr(DM.OrderDetail.Description.ColumnName)), Nothing, dr(DM.OrderDetail.Description.ColumnName))
        Me._note = IIf(IsDBNull(dr(DM.OrderDetail.Note.ColumnName)), Nothing, dr(DM.OrderDetail.Note.ColumnName))
        Me._unitID = IIf(IsDBNull(dr(DM.OrderDetail.UnitID.ColumnName)), Nothing, dr(DM.OrderDetail.UnitID.ColumnName))
        Me._unitID2 = IIf(IsDBNull(dr(DM.OrderDetail.UnitID2.ColumnName)), Nothing, dr(DM.OrderDetail.UnitID2.ColumnName))
        ' The raw column value is kept untouched, for example a decimal 2.5 stays a decimal inside
        ' the Object field, not a converted number.
        Me._quantity = IIf(IsDBNull(dr(DM.OrderDetail.Quantity.ColumnName)), Nothing, dr(DM.OrderDetail.Quantity.ColumnName))
        Me._quantity2 = IIf(IsDBNull(dr(DM.OrderDetail.Quantity2.ColumnName)), Nothing, dr(DM.OrderDetail.Quantity2.ColumnName))
        Me._unitPrice = IIf(IsDBNull(dr(DM.OrderDetail.UnitPrice.ColumnName)), Nothing, dr(DM.OrderDetail.UnitPrice.ColumnName))
        Me._amount = IIf(IsDBNull(dr(DM.OrderDetail.Amount.ColumnName)), Nothing, dr(DM.OrderDetail.Amount.ColumnName))
        Me._taxRate = IIf(IsDBNull(dr(DM.OrderDetail.TaxRate.ColumnName)), Nothing, dr(DM.OrderDetail.TaxRate.ColumnName))
        Me._taxAmount = IIf(IsDBNull(dr(DM.OrderDetail.TaxAmount.ColumnName)), Nothing, dr(DM.OrderDetail.TaxAmount.ColumnName))

        ' Spec is read after the tax fields but does not depend on them; the order of these
        ' assignments can change freely.
        Me._spec = IIf(IsDBNull(dr(DM.OrderDetail.Spec.ColumnName)), Nothing, dr(DM.OrderDetail.Spec.ColumnName))
        Me._unitPriceNoneVAT = IIf(IsDBNull(dr(DM.OrderDetail.UnitPriceNoneVAT.ColumnName)), Nothing, dr(DM.OrderDetail.UnitPriceNoneVAT.ColumnName))
        Me._amountNoneVAT = IIf(IsDBNull(dr(DM.OrderDetail.AmountNoneVAT.ColumnName)), Nothing, dr(DM.OrderDetail.AmountNoneVAT.ColumnName))

        ' QuantityRate is the last field read, so a missing QuantityRate column throws only after
        ' all earlier fields have been assigned.
        Me._QuantityRate = IIf(IsDBNull(dr(DM.OrderDetail.QuantityRate.ColumnName)), Nothing, dr(DM.OrderDetail.QuantityRate.ColumnName))
    End Sub

    ''' <summary>
    ''' Mirrors the DataRow constructor field for field. The view's indexer returns the row version
    ''' that the view exposes, so a pending edit made through the view is the value copied. Any new
    ''' column must be added to both row constructors to keep them in step.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        Me._ID = IIf(IsDBNull(dr(DM.OrderDetail.ID.ColumnName)), Nothing, dr(DM.OrderDetail.ID.ColumnName))
        Me._OrderID = IIf(IsDBNull(dr(DM.OrderDetail.OrderID.ColumnName)), Nothing, dr(DM.OrderDetail.OrderID.ColumnName))

        Me._productID = IIf(IsDBNull(dr(DM.OrderDetail.ProductID.ColumnName)), Nothing, dr(DM.OrderDetail.ProductID.ColumnName))
        Me._description = IIf(IsDBNull(dr(DM.OrderDetail.Description.ColumnName)), Nothing, dr(DM.OrderDetail.Description.ColumnName))
        Me._note = IIf(IsDBNull(dr(DM.OrderDetail.Note.ColumnName)), Nothing, dr(DM.OrderDetail.Note.ColumnName))
        Me._unitID = IIf(IsDBNull(dr(DM.OrderDetail.UnitID.ColumnName)), Nothing, dr(DM.OrderDetail.UnitID.ColumnName))
        Me._unitID2 = IIf(IsDBNull(dr(DM.OrderDetail.UnitID2.ColumnName)), Nothing, dr(DM.OrderDetail.UnitID2.ColumnName))
        Me._quantity = IIf(IsDBNull(dr(DM.OrderDetail.Quantity.ColumnName)), Nothing, dr(DM.OrderDetail.Quantity.ColumnName))
        Me._quantity2 = IIf(IsDBNull(dr(DM.OrderDetail.Quantity2.ColumnName)), Nothing, dr(DM.OrderDetail.Quantity2.ColumnName))
        Me._unitPrice = IIf(IsDBNull(dr(DM.OrderDetail.UnitPrice.ColumnName)), Nothing, dr(DM.OrderDetail.UnitPrice.ColumnName))
        Me._amount = IIf(IsDBNull(dr(DM.OrderDetail.Amount.ColumnName)), Nothing, dr(DM.OrderDetail.Amount.ColumnName))
        Me._taxRate = IIf(IsDBNull(dr(DM.OrderDetail.TaxRate.ColumnName)), Nothing, dr(DM.OrderDetail.TaxRate.ColumnName))
        Me._taxAmount = IIf(IsDBNull(dr(DM.OrderDetail.TaxAmount.ColumnName)), Nothing, dr(DM.OrderDetail.TaxAmount.ColumnName))

        Me._spec = IIf(IsDBNull(dr(DM.OrderDetail.Spec.ColumnName)), Nothing, dr(DM.OrderDetail.Spec.ColumnName))
        Me._unitPriceNoneVAT = IIf(IsDBNull(dr(DM.OrderDetail.UnitPriceNoneVAT.ColumnName)), Nothing, dr(DM.OrderDetail.UnitPriceNoneVAT.ColumnName))
        Me._amountNoneVAT = IIf(IsDBNull(dr(DM.OrderDetail.AmountNoneVAT.ColumnName)), Nothing, dr(DM.OrderDetail.AmountNoneVAT.ColumnName))

        Me._QuantityRate = IIf(IsDBNull(dr(DM.OrderDetail.QuantityRate.ColumnName)), Nothing, dr(DM.OrderDetail.QuantityRate.ColumnName))
    End Sub

#End Region

#Region "Property Access Methods"
    ''' <summary>
    ''' The plain string properties from here on return and replace their field with no validation;
    ''' an empty or Nothing value is accepted.
    ''' </summary>
    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(ByVal Value As String)
            _ID = Value
        End Set
    End Property

    Public Property OrderID() As String
        Get
            Return _OrderID
        End Get
        Set(ByVal Value As String)
            _OrderID = Value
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
    ''' The numeric properties are typed Object and may return Nothing for a database null. Callers
    ''' must test for Nothing before doing arithmetic on Quantity, Quantity2, UnitPrice, Amount,
    ''' TaxRate or TaxAmount.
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

    Public Property Amount() As Object
        Get
            Return _amount
        End Get
        Set(ByVal Value As Object)
            _amount = Value
        End Set
    End Property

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

    ''' <summary>
    ''' Spec is typed String, unlike the numeric values around it, and comes back as Nothing when
    ''' its column was null.
    ''' </summary>
    Public Property Spec() As String
        Get
            Return _spec
        End Get
        Set(ByVal Value As String)
            _spec = Value
        End Set
    End Property

    ''' <summary>
    ''' After the argument constructor this returns Nothing unless it is set here, because that
    ''' constructor never assigns it.
    ''' </summary>
    Public Property UnitPriceNoneVAT() As Object
        Get
            Return _unitPriceNoneVAT
        End Get
        Set(ByVal Value As Object)
            _unitPriceNoneVAT = Value
        End Set
    End Property

    Public Property AmountNoneVAT() As Object
        Get
            Return _amountNoneVAT
        End Get
        Set(ByVal Value As Object)
            _amountNoneVAT = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts any object, so a string or other non-numeric value can be stored here and
    ''' is returned unchanged by the getter.
    ''' </summary>
    Public Property QuantityRate() As Object
        Get
            Return _QuantityRate
        End Get
        Set(ByVal value As Object)
            _QuantityRate = value
        End Set
    End Property

#End Region

End Class
