''' <summary>
''' Holds one detail record: the AdjustInventoryID it belongs to, a product with its code and
''' description, two unit IDs each paired with a quantity, a unit price, an amount and a note.
''' Instances are filled either from constructor arguments or from a DataRow or DataRowView. The two
''' row constructors read the same eleven columns the same way and turn database nulls into Nothing.
''' After construction every value is a plain read-write property with no validation.
''' </summary>
Public Class AdjustInventoryDetailEntity
#Region " Class Member Declarations "
    Private m_adjustInventoryID, m_productID, m_code, m_description As String
    Private m_unitID, m_unitID2 As String
    ''' <summary>
    ''' The numeric values are kept as Object so that a missing database value stays Nothing rather
    ''' than becoming zero. The boxed value keeps whatever numeric type the column had.
    ''' </summary>
    Private m_quantity, m_quantity2, m_unitPrice, m_amount As Object
    Private m_note As String
#End Region

    ''' <summary>
    ''' Leaves every field Nothing so the caller can fill the properties one at a time.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal _ID As String, ByVal _AdjustInventoryID As String, ByVal _storeID As String, ByVal _productID As String, ByVal _description As String, ByVal _note As String, ByVal _unitID As String, ByVal _unitID2 As String, ByVal _quantity As Object, ByVal _quantity2 As Object, ByVal _unitPrice As Object, ByVal _unitPrice2 As Object, ByVal _amount As Object, ByVal _amount2 As Object, ByVal _taxRate As Object, ByVal _taxAmount As Object, ByVal _taxAmount2 As Object, ByVal _unitCostPrice As Object, ByVal _costAmount As Object, ByVal _unitCostPrice2 As Object, ByVal _costAmount2 As Object, ByVal _updateTime As Date, ByVal _userID As String)
        m_adjustInventoryID = _AdjustInventoryID
        m_productID = _productID
        m_description = _description
        m_unitID = _unitID
        m_unitID2 = _unitID2
        m_quantity = _quantity
        m_quantity2 = _quantity2
        m_unitPrice = _unitPrice
        m_amount = _amount
    End Sub

    ''' <summary>
    ''' Every column named below must exist in the row's table, or the indexer throws. IIf evaluates
    ''' both branches, so each column is read twice, and a DBNull yields Nothing instead of
    ''' DBNull.Value.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)

        ' String fields take the column value through an implicit conversion, so a non-text
        ' column, such as a number, is stored as its string form.
        m_adjustInventoryID = IIf(IsDBNull(dr("AdjustInventoryID")), Nothing, dr("AdjustInventoryID"))
        m_productID = IIf(IsDBNull(dr("ProductID")), Nothing, dr("ProductID"))
        m_code = IIf(IsDBNull(dr("Code")), Nothing, dr("Code"))
        m_description = IIf(IsDBNull(dr("Description")), Nothing, dr("Description"))
        m_unitID = IIf(IsDBNull(dr("UnitID")), Nothing, dr("UnitID"))
        m_unitID2 = IIf(IsDBNull(dr("UnitID2")), Nothing, dr("UnitID2"))

        ' No conversion happens for the Object fields: a non-null value is stored exactly as the
        ' row boxed it, so a Decimal 12.5 stays a Decimal.
        m_quantity = IIf(IsDBNull(dr("Quantity")), Nothing, dr("Quantity"))
        m_quantity2 = IIf(IsDBNull(dr("Quantity2")), Nothing, dr("Quantity2"))
        m_unitPrice = IIf(IsDBNull(dr("UnitPrice")), Nothing, dr("UnitPrice"))
        m_amount = IIf(IsDBNull(dr("Amount")), Nothing, dr("Amount"))

        m_note = IIf(IsDBNull(dr("Note")), Nothing, dr("Note"))
    End Sub

    ''' <summary>
    ''' Maps the same columns in the same way as the DataRow constructor, so an entity built from a
    ''' view row holds the same values as one built from its underlying row. A change to one mapping
    ''' needs the same change here.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        m_adjustInventoryID = IIf(IsDBNull(dr("AdjustInventoryID")), Nothing, dr("AdjustInventoryID"))
        m_productID = IIf(IsDBNull(dr("ProductID")), Nothing, dr("ProductID"))
        m_code = IIf(IsDBNull(dr("Code")), Nothing, dr("Code"))
        m_description = IIf(IsDBNull(dr("Description")), Nothing, dr("Description"))
        m_unitID = IIf(IsDBNull(dr("UnitID")), Nothing, dr("UnitID"))
        m_unitID2 = IIf(IsDBNull(dr("UnitID2")), Nothing, dr("UnitID2"))

        m_quantity = IIf(IsDBNull(dr("Quantity")), Nothing, dr("Quantity"))
        m_quantity2 = IIf(IsDBNull(dr("Quantity2")), Nothing, dr("Quantity2"))
        m_unitPrice = IIf(IsDBNull(dr("UnitPrice")), Nothing, dr("UnitPrice"))
        m_amount = IIf(IsDBNull(dr("Amount")), Nothing, dr("Amount"))

        m_note = IIf(IsDBNull(dr("Note")), Nothing, dr("Note"))
    End Sub

#Region " Class Property Declarations "
    Public Property AdjustInventoryID() As String
        Get
            Return m_adjustInventoryID
        End Get
        Set(ByVal Value As String)
            m_adjustInventoryID = Value
        End Set
    End Property

    Public Property ProductID() As String
        Get
            Return m_productID
        End Get
        Set(ByVal Value As String)
            m_productID = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return m_description
        End Get
        Set(ByVal Value As String)
            m_description = Value
        End Set
    End Property

    Public Property Code() As String
        Get
            Return m_code
        End Get
        Set(ByVal Value As String)
            m_code = Value
        End Set
    End Property

    Public Property UnitID() As String
        Get
            Return m_unitID
        End Get
        Set(ByVal Value As String)
            m_unitID = Value
        End Set
    End Property

    Public Property UnitID2() As String
        Get
            Return m_unitID2
        End Get
        Set(ByVal Value As String)
            m_unitID2 = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the raw boxed value, possibly Nothing, and callers convert it themselves; for
    ''' example, CDec on a Nothing quantity gives 0.
    ''' </summary>
    Public Property Quantity() As Object
        Get
            Return m_quantity
        End Get
        Set(ByVal Value As Object)
            m_quantity = Value
        End Set
    End Property

    Public Property Quantity2() As Object
        Get
            Return m_quantity2
        End Get
        Set(ByVal Value As Object)
            m_quantity2 = Value
        End Set
    End Property

    Public Property UnitPrice() As Object
        Get
            Return m_unitPrice
        End Get
        Set(ByVal Value As Object)
            m_unitPrice = Value
        End Set
    End Property

    Public Property Amount() As Object
        Get
            Return m_amount
        End Get
        Set(ByVal Value As Object)
            m_amount = Value
        End Set
    End Property

    Public Property Note() As String
        Get
            Return m_note
        End Get
        Set(ByVal Value As String)
            m_note = Value
        End Set
    End Property


#End Region
End Class
