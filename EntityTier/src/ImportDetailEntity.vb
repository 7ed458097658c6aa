''' <summary>
''' Carries one detail line of an import as plain fields, with no logic beyond storing and returning
''' values. It can be filled field by field through the parameterless constructor and properties,
''' all at once through the long constructor, or from a DataRow or DataRowView whose columns have
''' the same names as the fields. Database nulls become Nothing on load. Text columns land in String
''' fields and numeric columns in Object fields, so numeric values keep whatever boxed type the data
''' source gave them. No value is computed from another: quantities, prices, amounts, taxes and
''' costs are stored exactly as supplied.
''' </summary>
Public Class ImportDetailEntity
    Private m_ID As String
    Private m_ImportID As String
    Private m_StoreID As String
    Private m_ProductID As String
    Private m_Code As String
    Private m_Description As String
    Private m_Note As String
    Private m_UnitID As String
    Private m_UnitID2 As String
    ''' <summary>
    ''' Numeric values are held as Object so that a missing value can stay Nothing rather than
    ''' becoming zero. Any caller doing arithmetic must check for Nothing first and convert the
    ''' boxed value itself.
    ''' </summary>
    Private m_Quantity As Object
    Private m_Quantity2 As Object
    Private m_UnitPrice As Object
    Private m_UnitPrice2 As Object
    Private m_Amount As Object
    Private m_Amount2 As Object
    Private m_TaxRate As Object
    Private m_TaxAmount As Object
    Private m_TaxAmount2 As Object
    Private m_AddCostAmount As Object
    Private m_ImportTaxAmount As Object
    Private m_AddCostAmount2 As Object
    Private m_ImportTaxAmount2 As Object
    ''' <summary>
    ''' Unlike the Object fields, a Date cannot hold Nothing. A null update time therefore reads
    ''' back as the default Date value and cannot be told apart from one that was never set.
    ''' </summary>
    Private m_UpdateTime As Date
    Private m_UserID As String
    Private m_Spec As String
    ''' <summary>
    ''' Leaves every String and Object field as Nothing and UpdateTime at the default Date, for
    ''' callers that fill the entity through its properties.
    ''' </summary>
    Sub New()
    End Sub
   
    ''' <summary>
    ''' Copies each argument straight into its field with no checks. Code and Spec have no
    ''' parameter, so they stay Nothing here until set through their properties. Many neighbouring
    ''' parameters share the Object type, so swapping two arguments compiles without complaint and
    ''' silently stores values in the wrong fields.
    ''' </summary>
    Sub New(ByVal _ID As String, ByVal _importID As String, ByVal _storeID As String, ByVal _productID As String, ByVal _description As String, ByVal _note As String, ByVal _unitID As String, ByVal _unitID2 As String, ByVal _quantity As Object, ByVal _quantity2 As Object, ByVal _unitPrice As Object, ByVal _unitPrice2 As Object, ByVal _amount As Object, ByVal _amount2 As Object, ByVal _taxRate As Object, ByVal _taxAmount As Object, ByVal _taxAmount2 As Object, ByVal _addCostAmount As Object, ByVal _importTaxAmount As Object, ByVal _addCostAmount2 As Object, ByVal _importTaxAmount2 As Object, ByVal _updateTime As Date, ByVal _userID As String)
        m_ID = _ID
        m_ImportID = _importID
        m_StoreID = _storeID
        m_ProductID = _productID
        m_Description = _description
        m_Note = _note
        m_UnitID = _unitID
        m_UnitID2 = _unitID2
        m_Quantity = _quantity
        m_Quantity2 = _quantity2
        m_UnitPrice = _unitPrice
        m_UnitPrice2 = _unitPrice2
        m_Amount = _amount
        m_Amount2 = _amount2
        m_TaxRate = _taxRate
        m_TaxAmount = _taxAmount
        m_TaxAmount2 = _taxAmount2
        m_AddCostAmount = _addCostAmount
        m_ImportTaxAmount = _importTaxAmount
        m_AddCostAmount2 = _addCostAmount2
        m_ImportTaxAmount2 = _importTaxAmount2
        m_UpdateTime = _updateTime
        m_UserID = _userID
    End Sub

    ''' <summary>
    ''' Reads every column by name, so the row must contain all of these columns, including Code and
    ''' Spec, or the indexer throws. IIf evaluates both branches, so each column is read twice. IIf
    ''' also returns Object, so storing into String and Date fields relies on late-bound conversion;
    ''' a numeric ID column, for example, is stored as its text form.
    ''' </summary>
    Sub New(ByVal dr As DataRow)
        m_ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        m_ImportID = IIf(IsDBNull(dr("ImportID")), Nothing, dr("ImportID"))
        m_StoreID = IIf(IsDBNull(dr("StoreID")), Nothing, dr("StoreID"))
        m_ProductID = IIf(IsDBNull(dr("ProductID")), Nothing, dr("ProductID"))
        m_Code = IIf(IsDBNull(dr("Code")), Nothing, dr("Code"))
        m_Description = IIf(IsDBNull(dr("Description")), Nothing, dr("Description"))
        m_Note = IIf(IsDBNull(dr("Note")), Nothing, dr("Note"))
        m_UnitID = IIf(IsDBNull(dr("UnitID")), Nothing, dr("UnitID"))
        m_UnitID2 = IIf(IsDBNull(dr("UnitID2")), Nothing, dr("UnitID2"))
        ' A DBNull becomes Nothing. Any other value is kept as the row returned it, so a Decimal
        ' 12.5 in Quantity stays a boxed Decimal 12.5 rather than being converted.
        m_Quantity = IIf(IsDBNull(dr("Quantity")), Nothing, dr("Quantity"))
        m_Quantity2 = IIf(IsDBNull(dr("Quantity2")), Nothing, dr("Quantity2"))
        m_UnitPrice = IIf(IsDBNull(dr("UnitPrice")), Nothing, dr("UnitPrice"))
        m_UnitPrice2 = IIf(IsDBNull(dr("UnitPrice2")), Nothing, dr("UnitPrice2"))
        m_Amount = IIf(IsDBNull(dr("Amount")), Nothing, dr("Amount"))
        m_Amount2 = IIf(IsDBNull(dr("Amount2")), Nothing, dr("Amount2"))
        m_TaxRate = IIf(IsDBNull(dr("TaxRate")), Nothing, dr("TaxRate"))
        m_TaxAmount = IIf(IsDBNull(dr("TaxAmount")), Nothing, dr("TaxAmount"))
        m_TaxAmount2 = IIf(IsDBNull(dr("TaxAmount2")), Nothing, dr("TaxAmount2"))
        m_AddCostAmount = IIf(IsDBNull(dr("AddCostAmount")), Nothing, dr("AddCostAmount"))
        m_ImportTaxAmount = IIf(IsDBNull(dr("ImportTaxAmount")), Nothing, dr("ImportTaxAmount"))
        m_AddCostAmount2 = IIf(IsDBNull(dr("AddCostAmount2")), Nothing, dr("AddCostAmount2"))
        m_ImportTaxAmount2 = IIf(IsDBNull(dr("ImportTaxAmount2")), Nothing, dr("ImportTaxAmount2"))
        ' Converting Nothing to Date gives the default Date value, so a null UpdateTime in the row
        ' does not stay empty on the entity.
        m_UpdateTime = IIf(IsDBNull(dr("UpdateTime")), Nothing, dr("UpdateTime"))
        m_UserID = IIf(IsDBNull(dr("UserID")), Nothing, dr("UserID"))
        m_Spec = IIf(IsDBNull(dr("Spec")), Nothing, dr("Spec"))
    End Sub

    ''' <summary>
    ''' Applies the same column-to-field mapping as the DataRow constructor but indexes through the
    ''' view. The two lists are written out separately, so a column added or renamed in one must be
    ''' mirrored in the other.
    ''' </summary>
    Sub New(ByVal dr As DataRowView)
        m_ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        m_ImportID = IIf(IsDBNull(dr("ImportID")), Nothing, dr("ImportID"))
        m_StoreID = IIf(IsDBNull(dr("StoreID")), Nothing, dr("StoreID"))
        m_ProductID = IIf(IsDBNull(dr("ProductID")), Nothing, dr("ProductID"))
        m_Code = IIf(IsDBNull(dr("Code")), Nothing, dr("Code"))
        m_Description = IIf(IsDBNull(dr("Description")), Nothing, dr("Description"))
        m_Note = IIf(IsDBNull(dr("Note")), Nothing, dr("Note"))
        m_UnitID = IIf(IsDBNull(dr("UnitID")), Nothing, dr("UnitID"))
        m_UnitID2 = IIf(IsDBNull(dr("UnitID2")), Nothing, dr("UnitID2"))
        m_Quantity = IIf(IsDBNull(dr("Quantity")), Nothing, dr("Quantity"))
        m_Quantity2 = IIf(IsDBNull(dr("Quantity2")), Nothing, dr("Quantity2"))
        m_UnitPrice = IIf(IsDBNull(dr("UnitPrice")), Nothing, dr("UnitPrice"))
        m_UnitPrice2 = IIf(IsDBNull(dr("UnitPrice2")), Nothing, dr("UnitPrice2"))
        m_Amount = IIf(IsDBNull(dr("Amount")), Nothing, dr("Amount"))
        m_Amount2 = IIf(IsDBNull(dr("Amount2")), Nothing, dr("Amount2"))
        m_TaxRate = IIf(IsDBNull(dr("TaxRate")), Nothing, dr("TaxRate"))
        m_TaxAmount = IIf(IsDBNull(dr("TaxAmount")), Nothing, dr("TaxAmount"))
        m_TaxAmount2 = IIf(IsDBNull(dr("TaxAmount2")), Nothing, dr("TaxAmount2"))
        m_AddCostAmount = IIf(IsDBNull(dr("AddCostAmount")), Nothing, dr("AddCostAmount"))
        m_ImportTaxAmount = IIf(IsDBNull(dr("ImportTaxAmount")), Nothing, dr("ImportTaxAmount"))
        m_AddCostAmount2 = IIf(IsDBNull(dr("AddCostAmount2")), Nothing, dr("AddCostAmount2"))
        m_ImportTaxAmount2 = IIf(IsDBNull(dr("ImportTaxAmount2")), Nothing, dr("ImportTaxAmount2"))
        m_UpdateTime = IIf(IsDBNull(dr("UpdateTime")), Nothing, dr("UpdateTime"))
        m_UserID = IIf(IsDBNull(dr("UserID")), Nothing, dr("UserID"))
        m_Spec = IIf(IsDBNull(dr("Spec")), Nothing, dr("Spec"))
    End Sub

    ''' <summary>
    ''' Every property here stores and returns its field unchanged, with no validation, trimming or
    ''' change notification.
    ''' </summary>
    Public Property ID() As String
        Get
            Return m_ID
        End Get
        Set(ByVal value As String)
            m_ID = value
        End Set
    End Property

    Public Property ImportID() As String
        Get
            Return m_ImportID
        End Get
        Set(ByVal value As String)
            m_ImportID = value
        End Set
    End Property

    Public Property StoreID() As String
        Get
            Return m_StoreID
        End Get
        Set(ByVal value As String)
            m_StoreID = value
        End Set
    End Property

    Public Property ProductID() As String
        Get
            Return m_ProductID
        End Get
        Set(ByVal value As String)
            m_ProductID = value
        End Set
    End Property

    ''' <summary>
    ''' Code is filled only by the two row-based constructors or by this setter, never by the long
    ''' constructor.
    ''' </summary>
    Public Property Code() As String
        Get
            Return m_Code
        End Get
        Set(ByVal value As String)
            m_Code = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return m_Description
        End Get
        Set(ByVal value As String)
            m_Description = value
        End Set
    End Property

    Public Property Note() As String
        Get
            Return m_Note
        End Get
        Set(ByVal value As String)
            m_Note = value
        End Set
    End Property

    Public Property UnitID() As String
        Get
            Return m_UnitID
        End Get
        Set(ByVal value As String)
            m_UnitID = value
        End Set
    End Property

    Public Property UnitID2() As String
        Get
            Return m_UnitID2
        End Get
        Set(ByVal value As String)
            m_UnitID2 = value
        End Set
    End Property

    ''' <summary>
    ''' Setting Quantity or UnitPrice does not touch Amount. With a quantity of 3 and a unit price
    ''' of 10, Amount still returns whatever was last stored there, not 30.
    ''' </summary>
    Public Property Quantity() As Object
        Get
            Return m_Quantity
        End Get
        Set(ByVal value As Object)
            m_Quantity = value
        End Set
    End Property

    Public Property Quantity2() As Object
        Get
            Return m_Quantity2
        End Get
        Set(ByVal value As Object)
            m_Quantity2 = value
        End Set
    End Property

    Public Property UnitPrice() As Object
        Get
            Return m_UnitPrice
        End Get
        Set(ByVal value As Object)
            m_UnitPrice = value
        End Set
    End Property

    Public Property UnitPrice2() As Object
        Get
            Return m_UnitPrice2
        End Get
        Set(ByVal value As Object)
            m_UnitPrice2 = value
        End Set
    End Property

    Public Property Amount() As Object
        Get
            Return m_Amount
        End Get
        Set(ByVal value As Object)
            m_Amount = value
        End Set
    End Property

    Public Property Amount2() As Object
        Get
            Return m_Amount2
        End Get
        Set(ByVal value As Object)
            m_Amount2 = value
        End Set
    End Property


    ''' <summary>
    ''' TaxRate and TaxAmount are independent of each other and of Amount; changing one leaves the
    ''' others as they were.
    ''' </summary>
    Public Property TaxRate() As Object
        Get
            Return m_TaxRate
        End Get
        Set(ByVal value As Object)
            m_TaxRate = value
        End Set
    End Property

    Public Property TaxAmount() As Object
        Get
            Return m_TaxAmount
        End Get
        Set(ByVal value As Object)
            m_TaxAmount = value
        End Set
    End Property

    Public Property TaxAmount2() As Object
        Get
            Return m_TaxAmount2
        End Get
        Set(ByVal value As Object)
            m_TaxAmount2 = value
        End Set
    End Property

    Public Property AddCostAmount() As Object
        Get
            Return m_AddCostAmount
        End Get
        Set(ByVal value As Object)
            m_AddCostAmount = value
        End Set
    End Property

    Public Property ImportTaxAmount() As Object
        Get
            Return m_ImportTaxAmount
        End Get
        Set(ByVal value As Object)
            m_ImportTaxAmount = value
        End Set
    End Property

    Public Property AddCostAmount2() As Object
        Get
            Return m_AddCostAmount2
        End Get
        Set(ByVal value As Object)
            m_AddCostAmount2 = value
        End Set
    End Property

    Public Property ImportTaxAmount2() As Object
        Get
            Return m_ImportTaxAmount2
        End Get
        Set(ByVal value As Object)
            m_ImportTaxAmount2 = value
        End Set
    End Property

    ''' <summary>
    ''' Being a Date, this never returns Nothing. A caller checking for a missing time must compare
    ''' against the default Date value instead.
    ''' </summary>
    Public Property UpdateTime() As Date
        Get
            Return m_UpdateTime
        End Get
        Set(ByVal value As Date)
            m_UpdateTime = value
        End Set
    End Property

    Public Property UserID() As String
        Get
            Return m_UserID
        End Get
        Set(ByVal value As String)
            m_UserID = value
        End Set
    End Property

    ''' <summary>
    ''' Spec is outside the long constructor, so an entity built that way reports Nothing here
    ''' unless this setter is called.
    ''' </summary>
    Public Property Spec() As String
        Get
            Return m_Spec
        End Get
        Set(ByVal value As String)
            m_Spec = value
        End Set
    End Property
End Class
