''' <summary>
''' One line of a sales return. Quantity, price, amount and tax fields are Object so they can hold
''' the raw column value or Nothing. Callers must convert them and check for Nothing themselves.
''' </summary>
Public Class SaleReturnDetailEntity
    Private _id As String
    Private _saleReturnID As String
    Private _storeID As String
    Private _productID As String
    Private _unitID As String
    Private _unitID2 As String
    Private _description As String
    Private _note As String
    ''' <summary>
    ''' Quantity, amount, price and tax fields keep the boxed value exactly as it was assigned. A
    ''' decimal column stays a boxed Decimal, and a NULL stays Nothing, so arithmetic on them needs
    ''' an explicit conversion first.
    ''' </summary>
    Private _quantity As [Object]
    Private _quantity2 As [Object]
    Private _unitPrice As [Object]
    Private _unitCostPrice As [Object]
    Private _amount As [Object]
    Private _taxRate As [Object]
    Private _taxAmount As [Object]
    Private _costAmount As [Object]
    ''' <summary>
    ''' Being a DateTime value type, this field can never be Nothing; until something assigns it, it
    ''' holds DateTime's default value.
    ''' </summary>
    Private _updateTime As DateTime
    Private _userID As String
    Private _code As String
    Private _qtyInven As [Object]

    ''' <summary>
    ''' Leaves every String and Object field Nothing and UpdateTime at its default, so a caller
    ''' building a detail line this way must set each needed property itself.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Fills only ID, SaleReturnID, StoreID, ProductID, Description, Note, Quantity, UnitPrice,
    ''' UnitCostPrice, Amount, TaxRate, TaxAmount, CostAmount, UpdateTime and UserID. Code, UnitID,
    ''' UnitID2, Quantity2 and QtyInven stay Nothing.
    ''' </summary>
    Public Sub New(ByVal _ID As String, ByVal _saleReturnID As String, ByVal _storeID As String, ByVal _productID As String, ByVal _description As String, ByVal _alterProName As String, ByVal _note As String, ByVal _quantity As [Object], ByVal _price As [Object], ByVal _price2 As [Object], ByVal _costPrice As [Object], ByVal _costPrice2 As [Object], ByVal _amount As [Object], ByVal _amount2 As [Object], ByVal _taxRate As [Object], ByVal _taxAmount As [Object], ByVal _taxAmount2 As [Object], ByVal _costAmount As [Object], ByVal _costAmount2 As [Object], ByVal _saleReturnAccount As String, ByVal _saleReturnDetail1 As String, ByVal _saleReturnDetail2 As String, ByVal _stockAccount As String, ByVal _stockDetail1 As String, ByVal _stockDetail2 As String, ByVal _costAccount As String, ByVal _costDetail1 As String, ByVal _costDetail2 As String, ByVal _payableAccount As String, ByVal _payableDetail1 As String, ByVal _payableDetail2 As String, ByVal _taxAccount As String, ByVal _taxDetail1 As String, ByVal _taxDetail2 As String, ByVal _addCostAmount As [Object], ByVal _addCostAmount2 As [Object], ByVal _updateTime As DateTime, ByVal _userID As String)
        ' Values go through the property setters, which store them unchanged. The parameter _price
        ' lands in UnitPrice and _costPrice in UnitCostPrice, so the parameter names do not match
        ' the property names.
        ID = _ID
        SaleReturnID = _saleReturnID
        StoreID = _storeID
        ProductID = _productID

        Description = _description

        Note = _note
        ' Quantity, prices, amounts and the tax rate are stored as passed, so Nothing or a value
        ' of any type is accepted here without complaint.
        Quantity = _quantity
        UnitPrice = _price
        UnitCostPrice = _costPrice
        Amount = _amount

        TaxRate = _taxRate
        TaxAmount = _taxAmount

        CostAmount = _costAmount
        ' The time is copied as given; passing Nothing from a caller yields DateTime's default,
        ' the same as the row constructors do for NULL.
        UpdateTime = _updateTime
        UserID = _userID

    End Sub


    ''' <summary>
    ''' Fills the entity from one row. Every column read here must exist in the row, or the indexer
    ''' throws. A database NULL becomes Nothing, not DBNull.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        ' IIf evaluates both branches, so each column is looked up twice and the lookup runs even
        ' when the value is NULL. String properties receive the column value converted to text.
        ID = IIf(IsDBNull(dr(f.ao(1006963422))) = True, Nothing, dr(f.ao(1006963422)))
        ' Each property reads one column, whose key comes from the numbered f.ao call; the
        ' DataRowView constructor uses the same number for the same property.
        SaleReturnID = IIf(IsDBNull(dr(f.ao(1006966929))) = True, Nothing, dr(f.ao(1006966929)))
        StoreID = IIf(IsDBNull(dr(f.ao(1006963286))) = True, Nothing, dr(f.ao(1006963286)))
        ProductID = IIf(IsDBNull(dr(f.ao(1006963685))) = True, Nothing, dr(f.ao(1006963685)))
        ' Code, UnitID and UnitID2 are filled only by the two row constructors, so a detail line
        ' needs a row to carry them unless a caller sets them later.
        Code = IIf(IsDBNull(dr(f.ao(1006963605))) = True, Nothing, dr(f.ao(1006963605)))
        UnitID = IIf(IsDBNull(dr(f.ao(1006963584))) = True, Nothing, dr(f.ao(1006963584)))
        UnitID2 = IIf(IsDBNull(dr(f.ao(1006963645))) = True, Nothing, dr(f.ao(1006963645)))
        Description = IIf(IsDBNull(dr(f.ao(1006963455))) = True, Nothing, dr(f.ao(1006963455)))
        Note = IIf(IsDBNull(dr(f.ao(1006963582))) = True, Nothing, dr(f.ao(1006963582)))
        ' Quantity keeps the column's own type rather than a fixed numeric type. A NULL quantity
        ' ends up as Nothing, so callers test with IsNothing, not IsDBNull.
        Quantity = IIf(IsDBNull(dr(f.ao(1006963631))) = True, Nothing, dr(f.ao(1006963631)))
        Quantity2 = IIf(IsDBNull(dr(f.ao(1006963550))) = True, Nothing, dr(f.ao(1006963550)))
        UnitPrice = IIf(IsDBNull(dr(f.ao(1006963534))) = True, Nothing, dr(f.ao(1006963534)))
        UnitCostPrice = IIf(IsDBNull(dr(f.ao(1006964296))) = True, Nothing, dr(f.ao(1006964296)))
        Amount = IIf(IsDBNull(dr(f.ao(1006963437))) = True, Nothing, dr(f.ao(1006963437)))
        TaxRate = IIf(IsDBNull(dr(f.ao(1006964409))) = True, Nothing, dr(f.ao(1006964409)))
        TaxAmount = IIf(IsDBNull(dr(f.ao(1006964395))) = True, Nothing, dr(f.ao(1006964395)))
        CostAmount = IIf(IsDBNull(dr(f.ao(1006964348))) = True, Nothing, dr(f.ao(1006964348)))
        ' UpdateTime is a DateTime, not a nullable type, so a NULL here becomes DateTime's default
        ' value (MinValue). A value that cannot convert to a date throws.
        UpdateTime = IIf(IsDBNull(dr(f.ao(1006963342))) = True, Nothing, dr(f.ao(1006963342)))
        ' UserID is a String, so a non-text column is converted on assignment. For example, an
        ' integer 7 becomes "7", while NULL stays Nothing.
        UserID = IIf(IsDBNull(dr(f.ao(1006963391))) = True, Nothing, dr(f.ao(1006963391)))
        QtyInven = IIf(IsDBNull(dr(f.ao(1006963802))) = True, Nothing, dr(f.ao(1006963802)))

    End Sub

    ''' <summary>
    ''' Uses the same columns and mapping as the DataRow constructor, so both must be changed
    ''' together.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        ' Takes the item a DataView yields, so rows from a filtered or sorted view become entities
        ' without going through the view's Row property. The column lookups and the double
        ' evaluation of IIf work exactly as in the DataRow constructor.
        ID = IIf(IsDBNull(dr(f.ao(1006963422))) = True, Nothing, dr(f.ao(1006963422)))
        SaleReturnID = IIf(IsDBNull(dr(f.ao(1006966929))) = True, Nothing, dr(f.ao(1006966929)))
        StoreID = IIf(IsDBNull(dr(f.ao(1006963286))) = True, Nothing, dr(f.ao(1006963286)))
        ProductID = IIf(IsDBNull(dr(f.ao(1006963685))) = True, Nothing, dr(f.ao(1006963685)))
        Code = IIf(IsDBNull(dr(f.ao(1006963605))) = True, Nothing, dr(f.ao(1006963605)))
        UnitID = IIf(IsDBNull(dr(f.ao(1006963584))) = True, Nothing, dr(f.ao(1006963584)))
        UnitID2 = IIf(IsDBNull(dr(f.ao(1006963645))) = True, Nothing, dr(f.ao(1006963645)))
        Description = IIf(IsDBNull(dr(f.ao(1006963455))) = True, Nothing, dr(f.ao(1006963455)))
        Note = IIf(IsDBNull(dr(f.ao(1006963582))) = True, Nothing, dr(f.ao(1006963582)))
        Quantity = IIf(IsDBNull(dr(f.ao(1006963631))) = True, Nothing, dr(f.ao(1006963631)))
        Quantity2 = IIf(IsDBNull(dr(f.ao(1006963550))) = True, Nothing, dr(f.ao(1006963550)))
        UnitPrice = IIf(IsDBNull(dr(f.ao(1006963534))) = True, Nothing, dr(f.ao(1006963534)))
        UnitCostPrice = IIf(IsDBNull(dr(f.ao(1006964296))) = True, Nothing, dr(f.ao(1006964296)))
        Amount = IIf(IsDBNull(dr(f.ao(1006963437))) = True, Nothing, dr(f.ao(1006963437)))
        TaxRate = IIf(IsDBNull(dr(f.ao(1006964409))) = True, Nothing, dr(f.ao(1006964409)))
        TaxAmount = IIf(IsDBNull(dr(f.ao(1006964395))) = True, Nothing, dr(f.ao(1006964395)))
        CostAmount = IIf(IsDBNull(dr(f.ao(1006964348))) = True, Nothing, dr(f.ao(1006964348)))
        ' A NULL time here also ends up as DateTime's default rather than Nothing, matching the
        ' DataRow constructor.
        UpdateTime = IIf(IsDBNull(dr(f.ao(1006963342))) = True, Nothing, dr(f.ao(1006963342)))
        UserID = IIf(IsDBNull(dr(f.ao(1006963391))) = True, Nothing, dr(f.ao(1006963391)))
        QtyInven = IIf(IsDBNull(dr(f.ao(1006963802))) = True, Nothing, dr(f.ao(1006963802)))

    End Sub

    ''' <summary>
    ''' Plain getter and setter with no validation; Nothing and empty text are both stored as given.
    ''' </summary>
    Public Property ID() As String
        Get
            Return _id
        End Get
        Set(ByVal value As String)
            _id = value
        End Set
    End Property

    Public Property SaleReturnID() As String
        Get
            Return _saleReturnID
        End Get
        Set(ByVal value As String)
            _saleReturnID = value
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

    Public Property ProductID() As String
        Get
            Return _productID
        End Get
        Set(ByVal value As String)
            _productID = value
        End Set
    End Property
    ''' <summary>
    ''' Holds whatever the row's column gave, converted to text, or a value set later.
    ''' </summary>
    Public Property Code() As String
        Get
            Return _code
        End Get
        Set(ByVal value As String)
            _code = value
        End Set
    End Property
    Public Property UnitID() As String
        Get
            Return _unitID
        End Get
        Set(ByVal value As String)
            _unitID = value
        End Set
    End Property
    ''' <summary>
    ''' Kept separately from UnitID; nothing here links the two units or converts between them.
    ''' </summary>
    Public Property UnitID2() As String
        Get
            Return _unitID2
        End Get
        Set(ByVal value As String)
            _unitID2 = value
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

    Public Property Note() As String
        Get
            Return _note
        End Get
        Set(ByVal value As String)
            _note = value
        End Set
    End Property

    ''' <summary>
    ''' Stores whatever the row or caller supplies, with no type or range check.
    ''' </summary>
    Public Property Quantity() As [Object]
        Get
            Return _quantity
        End Get
        Set(ByVal value As [Object])
            _quantity = value
        End Set
    End Property


    ''' <summary>
    ''' Independent of Quantity: setting one never changes the other, so keeping them consistent is
    ''' up to the caller.
    ''' </summary>
    Public Property Quantity2() As [Object]
        Get
            Return _quantity2
        End Get
        Set(ByVal value As [Object])
            _quantity2 = value
        End Set
    End Property
    ''' <summary>
    ''' No property here derives one figure from another. For example, setting Quantity to 3 and
    ''' UnitPrice to 10 leaves Amount as it was, not 30.
    ''' </summary>
    Public Property UnitPrice() As [Object]
        Get
            Return _unitPrice
        End Get
        Set(ByVal value As [Object])
            _unitPrice = value
        End Set
    End Property

    ''' <summary>
    ''' Stored apart from UnitPrice; CostAmount is not recomputed from it or from Quantity.
    ''' </summary>
    Public Property UnitCostPrice() As [Object]
        Get
            Return _unitCostPrice
        End Get
        Set(ByVal value As [Object])
            _unitCostPrice = value
        End Set
    End Property

    Public Property Amount() As [Object]
        Get
            Return _amount
        End Get
        Set(ByVal value As [Object])
            _amount = value
        End Set
    End Property

    ''' <summary>
    ''' TaxRate and TaxAmount are not tied together: changing the rate from 10 to 5 leaves TaxAmount
    ''' unchanged.
    ''' </summary>
    Public Property TaxRate() As [Object]
        Get
            Return _taxRate
        End Get
        Set(ByVal value As [Object])
            _taxRate = value
        End Set
    End Property

    Public Property TaxAmount() As [Object]
        Get
            Return _taxAmount
        End Get
        Set(ByVal value As [Object])
            _taxAmount = value
        End Set
    End Property

    ''' <summary>
    ''' The cost total is whatever was last assigned, whether from the row, the long constructor or
    ''' a caller.
    ''' </summary>
    Public Property CostAmount() As [Object]
        Get
            Return _costAmount
        End Get
        Set(ByVal value As [Object])
            _costAmount = value
        End Set
    End Property
    ''' <summary>
    ''' Because NULL arrives as DateTime's default, callers cannot test this for Nothing; comparing
    ''' with DateTime.MinValue is how an unset time shows.
    ''' </summary>
    Public Property UpdateTime() As DateTime
        Get
            Return _updateTime
        End Get
        Set(ByVal value As DateTime)
            _updateTime = value
        End Set
    End Property
    ''' <summary>
    ''' Like the other String properties, this receives text converted from the row's column, or
    ''' Nothing for NULL.
    ''' </summary>
    Public Property UserID() As String
        Get
            Return _userID
        End Get
        Set(ByVal value As String)
            _userID = value
        End Set
    End Property
    ''' <summary>
    ''' Only the two row constructors fill this value.
    ''' </summary>
    Public Property QtyInven() As [Object]
        Get
            ' Returns Nothing for entities built with either non-row constructor unless a caller
            ' sets it afterwards.
            Return _qtyInven
        End Get
        Set(ByVal value As [Object])
            _qtyInven = value
        End Set
    End Property
End Class
