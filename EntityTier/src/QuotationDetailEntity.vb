''' <summary>
''' Holds one quotation line as a plain data carrier. Identifiers and text are strings, while
''' quantities, prices, amounts and rates are Object values, so a missing database value can stay
''' Nothing instead of becoming zero. An instance is built empty, from explicit arguments, or by
''' copying columns out of a DataRow or DataRowView, where each DBNull becomes Nothing. The two row
''' constructors read the same eighteen columns in the same order, so a column added to one should
''' be added to the other. No property recomputes another: amounts, taxes and second-unit quantities
''' are kept exactly as supplied.
''' </summary>
Public Class QuotationDetailEntity
    ''' <summary>
    ''' Leaves every field at Nothing, for callers that fill the properties one at a time.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Object arguments are stored as passed, without conversion, so Nothing, a Decimal or even
    ''' DBNull.Value comes back unchanged from the matching property. UnitPriceNoneVAT,
    ''' AmountNoneVAT and QuantityRate are not set here and stay Nothing.
    ''' </summary>
    Public Sub New(ByVal _ID As String, ByVal _QuotationID As String, ByVal _storeID As String, ByVal _productID As String, ByVal _description As String, ByVal _note As String, ByVal _unitID As String, ByVal _unitID2 As String, ByVal _quantity As Object, ByVal _quantity2 As Object, ByVal _unitPrice As Object, ByVal _importPrice As Object, ByVal _amount As Object, ByVal _ProfitRate As Object, ByVal _taxRate As Object, ByVal _taxAmount As Object, ByVal _taxProfitRate As Object, ByVal _addCostAmount As Object, ByVal _importTaxAmount As Object, ByVal _addCostProfitRate As Object, ByVal _importTaxProfitRate As Object, ByVal _updateTime As DateTime, ByVal _userID As String)
        m_ID = _ID
        m_QuotationID = _QuotationID
        m_ProductID = _productID
        m_Description = _description
        m_Note = _note
        m_UnitID = _unitID
        m_Quantity = _quantity
        m_UnitPrice = _unitPrice
        m_ImportPrice = _importPrice
        m_Amount = _amount
        m_ProfitRate = _ProfitRate
        m_TaxRate = _taxRate
        m_TaxAmount = _taxAmount
    End Sub

    ''' <summary>
    ''' Each line tests the column for DBNull and stores Nothing in that case, otherwise the raw
    ''' value. IIf evaluates both branches, so dr.Item is read twice per column, and a key the row
    ''' lacks throws whichever branch applies. For example, a DBNull quantity leaves Quantity as
    ''' Nothing, while a stored 12.5 is kept as whatever boxed type the column holds. String fields
    ''' receive the value through implicit conversion, so a numeric column is stored as its text
    ''' form.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        m_ID = IIf(IsDBNull(dr.Item(f.ao(1006963422))) = True, Nothing, dr.Item(f.ao(1006963422)))
        m_QuotationID = IIf(IsDBNull(dr.Item(f.ao(1006962416))) = True, Nothing, dr.Item(f.ao(1006962416)))
        m_ProductID = IIf(IsDBNull(dr.Item(f.ao(1006963685))) = True, Nothing, dr.Item(f.ao(1006963685)))
        m_Description = IIf(IsDBNull(dr.Item(f.ao(1006963455))) = True, Nothing, dr.Item(f.ao(1006963455)))
        m_Note = IIf(IsDBNull(dr.Item(f.ao(1006963582))) = True, Nothing, dr.Item(f.ao(1006963582)))
        m_UnitID = IIf(IsDBNull(dr.Item(f.ao(1006963584))) = True, Nothing, dr.Item(f.ao(1006963584)))
        m_Quantity = IIf(IsDBNull(dr.Item(f.ao(1006963631))) = True, Nothing, dr.Item(f.ao(1006963631)))
        m_UnitPrice = IIf(IsDBNull(dr.Item(f.ao(1006963534))) = True, Nothing, dr.Item(f.ao(1006963534)))
        m_ImportPrice = IIf(IsDBNull(dr.Item(f.ao(1006967337))) = True, Nothing, dr.Item(f.ao(1006967337)))
        m_Amount = IIf(IsDBNull(dr.Item(f.ao(1006963437))) = True, Nothing, dr.Item(f.ao(1006963437)))
        m_ProfitRate = IIf(IsDBNull(dr.Item(f.ao(1006967775))) = True, Nothing, dr.Item(f.ao(1006967775)))
        m_TaxRate = IIf(IsDBNull(dr.Item(f.ao(1006964409))) = True, Nothing, dr.Item(f.ao(1006964409)))
        m_TaxAmount = IIf(IsDBNull(dr.Item(f.ao(1006964395))) = True, Nothing, dr.Item(f.ao(1006964395)))
        ' UnitPriceNoneVAT, AmountNoneVAT and QuantityRate are filled only by the two row
        ' constructors or by their setters.
        m_UnitPriceNoneVAT = IIf(IsDBNull(dr.Item(f.ao(1006960921))) = True, Nothing, dr.Item(f.ao(1006960921)))
        m_AmountNoneVAT = IIf(IsDBNull(dr.Item(f.ao(1006960896))) = True, Nothing, dr.Item(f.ao(1006960896)))
        m_UnitID2 = IIf(IsDBNull(dr.Item(f.ao(1006963645))) = True, Nothing, dr.Item(f.ao(1006963645)))
        m_QuantityRate = IIf(IsDBNull(dr.Item(f.ao(1006960948))) = True, Nothing, dr.Item(f.ao(1006960948)))
        m_Quantity2 = IIf(IsDBNull(dr.Item(f.ao(1006963550))) = True, Nothing, dr.Item(f.ao(1006963550)))
    End Sub

    ''' <summary>
    ''' Performs the same reads as the DataRow constructor, but through the view. Values therefore
    ''' come from the row version the view exposes, such as the proposed version while the row is
    ''' being edited.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        m_ID = IIf(IsDBNull(dr.Item(f.ao(1006963422))) = True, Nothing, dr.Item(f.ao(1006963422)))
        m_QuotationID = IIf(IsDBNull(dr.Item(f.ao(1006962416))) = True, Nothing, dr.Item(f.ao(1006962416)))
        m_ProductID = IIf(IsDBNull(dr.Item(f.ao(1006963685))) = True, Nothing, dr.Item(f.ao(1006963685)))
        m_Description = IIf(IsDBNull(dr.Item(f.ao(1006963455))) = True, Nothing, dr.Item(f.ao(1006963455)))
        m_Note = IIf(IsDBNull(dr.Item(f.ao(1006963582))) = True, Nothing, dr.Item(f.ao(1006963582)))
        m_UnitID = IIf(IsDBNull(dr.Item(f.ao(1006963584))) = True, Nothing, dr.Item(f.ao(1006963584)))
        m_Quantity = IIf(IsDBNull(dr.Item(f.ao(1006963631))) = True, Nothing, dr.Item(f.ao(1006963631)))
        m_UnitPrice = IIf(IsDBNull(dr.Item(f.ao(1006963534))) = True, Nothing, dr.Item(f.ao(1006963534)))
        m_ImportPrice = IIf(IsDBNull(dr.Item(f.ao(1006967337))) = True, Nothing, dr.Item(f.ao(1006967337)))
        m_Amount = IIf(IsDBNull(dr.Item(f.ao(1006963437))) = True, Nothing, dr.Item(f.ao(1006963437)))
        m_ProfitRate = IIf(IsDBNull(dr.Item(f.ao(1006967775))) = True, Nothing, dr.Item(f.ao(1006967775)))
        m_TaxRate = IIf(IsDBNull(dr.Item(f.ao(1006964409))) = True, Nothing, dr.Item(f.ao(1006964409)))
        m_TaxAmount = IIf(IsDBNull(dr.Item(f.ao(1006964395))) = True, Nothing, dr.Item(f.ao(1006964395)))
        m_UnitPriceNoneVAT = IIf(IsDBNull(dr.Item(f.ao(1006960921))) = True, Nothing, dr.Item(f.ao(1006960921)))
        m_AmountNoneVAT = IIf(IsDBNull(dr.Item(f.ao(1006960896))) = True, Nothing, dr.Item(f.ao(1006960896)))
        m_UnitID2 = IIf(IsDBNull(dr.Item(f.ao(1006963645))) = True, Nothing, dr.Item(f.ao(1006963645)))
        m_QuantityRate = IIf(IsDBNull(dr.Item(f.ao(1006960948))) = True, Nothing, dr.Item(f.ao(1006960948)))
        m_Quantity2 = IIf(IsDBNull(dr.Item(f.ao(1006963550))) = True, Nothing, dr.Item(f.ao(1006963550)))
    End Sub

    ''' <summary>
    ''' Key of this line. Nothing when the source column was DBNull, so callers must not assume it
    ''' is set.
    ''' </summary>
    Private m_ID As String
    Public Property ID() As String
        Get
            Return m_ID
        End Get
        Set(ByVal Value As String)
            m_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Links the line to its parent quotation. The class itself never checks that the parent
    ''' exists.
    ''' </summary>
    Private m_QuotationID As String
    Public Property QuotationID() As String
        Get
            Return m_QuotationID
        End Get
        Set(ByVal Value As String)
            m_QuotationID = Value
        End Set
    End Property

    Private m_ProductID As String
    Public Property ProductID() As String
        Get
            Return m_ProductID
        End Get
        Set(ByVal Value As String)
            m_ProductID = Value
        End Set
    End Property

    Private m_Description As String
    Public Property Description() As String
        Get
            Return m_Description
        End Get
        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property

    Private m_Note As String
    Public Property Note() As String
        Get
            Return m_Note
        End Get
        Set(ByVal Value As String)
            m_Note = Value
        End Set
    End Property

    Private m_UnitID As String
    Public Property UnitID() As String
        Get
            Return m_UnitID
        End Get
        Set(ByVal Value As String)
            m_UnitID = Value
        End Set
    End Property

    ''' <summary>
    ''' Object-typed like the other numeric fields. Nothing means the source had no value, which is
    ''' distinct from 0, and callers must convert it before doing arithmetic.
    ''' </summary>
    Private m_ProfitRate As Object
    Public Property ProfitRate() As Object
        Get
            Return m_ProfitRate
        End Get
        Set(ByVal Value As Object)
            m_ProfitRate = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting Quantity does not update Amount, TaxAmount or Quantity2.
    ''' </summary>
    Private m_Quantity As Object
    Public Property Quantity() As Object
        Get
            Return m_Quantity
        End Get
        Set(ByVal Value As Object)
            m_Quantity = Value
        End Set
    End Property

    ''' <summary>
    ''' Changing UnitPrice leaves Amount and UnitPriceNoneVAT as they were. Keeping them consistent
    ''' is the caller's job.
    ''' </summary>
    Private m_UnitPrice As Object
    Public Property UnitPrice() As Object
        Get
            Return m_UnitPrice
        End Get
        Set(ByVal Value As Object)
            m_UnitPrice = Value
        End Set
    End Property

    Private m_ImportPrice As Object
    Public Property ImportPrice() As Object
        Get
            Return m_ImportPrice
        End Get
        Set(ByVal Value As Object)
            m_ImportPrice = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given rather than derived. With Quantity 3 and UnitPrice 10, Amount reads 30 only
    ''' if the source or a caller set it to 30.
    ''' </summary>
    Private m_Amount As Object
    Public Property Amount() As Object
        Get
            Return m_Amount
        End Get
        Set(ByVal Value As Object)
            m_Amount = Value
        End Set
    End Property

    ''' <summary>
    ''' TaxRate and TaxAmount are independent fields. Setting one never recalculates the other.
    ''' </summary>
    Private m_TaxRate As Object
    Public Property TaxRate() As Object
        Get
            Return m_TaxRate
        End Get
        Set(ByVal Value As Object)
            m_TaxRate = Value
        End Set
    End Property

    ''' <summary>
    ''' Whatever the row or caller supplied. It is not computed from Amount and TaxRate.
    ''' </summary>
    Private m_TaxAmount As Object
    Public Property TaxAmount() As Object
        Get
            Return m_TaxAmount
        End Get
        Set(ByVal Value As Object)
            m_TaxAmount = Value
        End Set
    End Property

    ''' <summary>
    ''' Counterpart of UnitPrice without VAT. Only the row constructors or this setter give it a
    ''' value.
    ''' </summary>
    Private m_UnitPriceNoneVAT As Object
    Public Property UnitPriceNoneVAT() As Object
        Get
            Return m_UnitPriceNoneVAT
        End Get
        Set(ByVal Value As Object)
            m_UnitPriceNoneVAT = Value
        End Set
    End Property

    ''' <summary>
    ''' Counterpart of Amount without VAT. It follows the same rules as UnitPriceNoneVAT.
    ''' </summary>
    Private m_AmountNoneVAT As Object
    Public Property AmountNoneVAT() As Object
        Get
            Return m_AmountNoneVAT
        End Get
        Set(ByVal Value As Object)
            m_AmountNoneVAT = Value
        End Set
    End Property

    ''' <summary>
    ''' Second unit for the line. It is read from the row as a string and may be Nothing.
    ''' </summary>
    Private m_UnitID2 As String
    Public Property UnitID2() As String
        Get
            Return m_UnitID2
        End Get
        Set(ByVal Value As String)
            m_UnitID2 = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing in this class relates Quantity2 to Quantity through this rate. All three are stored
    ''' independently, and a caller that changes one must update the others itself.
    ''' </summary>
    Private m_QuantityRate As Object
    Public Property QuantityRate() As Object
        Get
            Return m_QuantityRate
        End Get
        Set(ByVal Value As Object)
            m_QuantityRate = Value
        End Set
    End Property

    ''' <summary>
    ''' Quantity in the second unit. It is Nothing after a row whose column held DBNull.
    ''' </summary>
    Private m_Quantity2 As Object
    Public Property Quantity2() As Object
        Get
            Return m_Quantity2
        End Get
        Set(ByVal Value As Object)
            m_Quantity2 = Value
        End Set
    End Property

End Class
