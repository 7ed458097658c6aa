''' <summary>
''' Holds one product record as plain fields with pass-through properties. It is filled either field
''' by field or from a data row whose column names match the property names. The DataRow and
''' DataRowView constructors apply the same mapping and turn each database null into Nothing, so
''' callers test for Nothing rather than DBNull. Prices, rates, quantities, dimensions and Status
''' are typed Object so that a missing value can stay Nothing instead of becoming zero. No property
''' validates or converts its input, and no member needs another to be called first.
''' </summary>
Public Class ProductEntity
    Private _ID As String
    Private _Name As String
    Private _Name2 As String
    Private _UnitID As String
    Private _UnitID2 As String
    Private _Spec As String
    ''' <summary>
    ''' Using Object rather than a numeric type lets this field and the other Object fields keep
    ''' Nothing for a null column. They also keep whatever boxed numeric type the row supplied, such
    ''' as a Decimal 12.5 read from BuyPrice.
    ''' </summary>
    Private _BuyPrice As Object
    Private _SalePrice As Object
    Private _TaxRate As Object
    Private _ProfitRate As Object
    Private _MaxQuantity As Object
    Private _MinQuantity As Object
    Private _CategoryID As String
    Private _Note As String
    Private _UnitIn As String
    Private _UnitOut As String
    Private _QuantityRate As Object
    Private _Thick As Object
    Private _Wide As Object
    Private _Length As Object
    Private _Diameter As Object
    Private _Formula As String
    Private _Status As Object
    Private _UserID As String
    ''' <summary>
    ''' Date is a value type, so this field can never be Nothing, and a null UpdateTime column ends
    ''' up as the default Date value.
    ''' </summary>
    Private _UpdateTime As Date
    Private _SalePrice2 As Object

    ''' <summary>
    ''' Leaves every field at its default: Nothing for the String and Object fields, and the default
    ''' Date for UpdateTime.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Takes values in field order but has no parameter for ProfitRate or SalePrice2, so both stay
    ''' Nothing until their properties are set.
    ''' </summary>
    Public Sub New(ByVal _ID As String, ByVal _name As String, ByVal _name2 As String, ByVal _unitID As String, ByVal _unitID2 As String, ByVal _spec As String, ByVal _buyPrice As Object, ByVal _salePrice As Object, ByVal _taxRate As Object, ByVal _maxQuantity As Object, ByVal _minQuantity As Object, ByVal _categoryID As String, ByVal _note As String, ByVal _unitIn As String, ByVal _unitOut As String, ByVal _quantityRate As Object, ByVal _thick As Object, ByVal _wide As Object, ByVal _length As Object, ByVal _diameter As Object, ByVal _formula As String, ByVal _status As Object, ByVal _userID As String, ByVal _updateTime As Date)
        ' VB names are case-insensitive, so each parameter here hides the field with the same
        ' name. The Me. prefix on every line is what sends the value to the field; dropping it
        ' would assign the parameter to itself and leave the field unset.
        Me._ID = _ID
        Me._Name = _name
        Me._Name2 = _name2
        Me._UnitID = _unitID
        Me._UnitID2 = _unitID2
        Me._Spec = _spec
        Me._BuyPrice = _buyPrice
        Me._SalePrice = _salePrice
        Me._TaxRate = _taxRate
        Me._MaxQuantity = _maxQuantity
        Me._MinQuantity = _minQuantity
        Me._CategoryID = _categoryID
        Me._Note = _note
        Me._UnitIn = _unitIn
        Me._UnitOut = _unitOut
        Me._QuantityRate = _quantityRate
        Me._Thick = _thick
        Me._Wide = _wide
        Me._Length = _length
        Me._Diameter = _diameter
        Me._Formula = _formula
        Me._Status = _status
        Me._UserID = _userID
        Me._UpdateTime = _updateTime
    End Sub

    ''' <summary>
    ''' Reads every column by name, so the row's table must contain all 26 columns listed here,
    ''' including ProfitRate and SalePrice2. A missing column makes the indexer throw, and no object
    ''' is produced.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        ' IIf is a function, so both branches are evaluated before it returns, and dr("ID") is
        ' read even when it is null. The Object result is converted to the String field only on
        ' assignment, so a numeric ID of 42 is stored as "42".
        _ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        _Name = IIf(IsDBNull(dr("Name")), Nothing, dr("Name"))
        _Name2 = IIf(IsDBNull(dr("Name2")), Nothing, dr("Name2"))
        _UnitID = IIf(IsDBNull(dr("UnitID")), Nothing, dr("UnitID"))
        _UnitID2 = IIf(IsDBNull(dr("UnitID2")), Nothing, dr("UnitID2"))
        _Spec = IIf(IsDBNull(dr("Spec")), Nothing, dr("Spec"))
        _BuyPrice = IIf(IsDBNull(dr("BuyPrice")), Nothing, dr("BuyPrice"))
        _SalePrice = IIf(IsDBNull(dr("SalePrice")), Nothing, dr("SalePrice"))
        _TaxRate = IIf(IsDBNull(dr("TaxRate")), Nothing, dr("TaxRate"))
        ' This constructor and the DataRowView one fill ProfitRate and SalePrice2, which the
        ' field-by-field constructor leaves as Nothing.
        _ProfitRate = IIf(IsDBNull(dr("ProfitRate")), Nothing, dr("ProfitRate"))
        _MaxQuantity = IIf(IsDBNull(dr("MaxQuantity")), Nothing, dr("MaxQuantity"))
        _MinQuantity = IIf(IsDBNull(dr("MinQuantity")), Nothing, dr("MinQuantity"))
        _CategoryID = IIf(IsDBNull(dr("CategoryID")), Nothing, dr("CategoryID"))
        _Note = IIf(IsDBNull(dr("Note")), Nothing, dr("Note"))
        _UnitIn = IIf(IsDBNull(dr("UnitIn")), Nothing, dr("UnitIn"))
        _UnitOut = IIf(IsDBNull(dr("UnitOut")), Nothing, dr("UnitOut"))
        _QuantityRate = IIf(IsDBNull(dr("QuantityRate")), Nothing, dr("QuantityRate"))
        _Thick = IIf(IsDBNull(dr("Thick")), Nothing, dr("Thick"))
        _Wide = IIf(IsDBNull(dr("Wide")), Nothing, dr("Wide"))
        _Length = IIf(IsDBNull(dr("Length")), Nothing, dr("Length"))
        _Diameter = IIf(IsDBNull(dr("Diameter")), Nothing, dr("Diameter"))
        _Formula = IIf(IsDBNull(dr("Formula")), Nothing, dr("Formula"))
        _Status = IIf(IsDBNull(dr("Status")), Nothing, dr("Status"))
        _UserID = IIf(IsDBNull(dr("UserID")), Nothing, dr("UserID"))
        ' A null UpdateTime yields Nothing, which the Date field stores as its default value
        ' rather than as a null. A non-null value must convert to Date, or the assignment throws.
        _UpdateTime = IIf(IsDBNull(dr("UpdateTime")), Nothing, dr("UpdateTime"))
        ' Read last but set like the others; its position among the columns in the row does not
        ' matter because lookup is by name.
        _SalePrice2 = IIf(IsDBNull(dr("SalePrice2")), Nothing, dr("SalePrice2"))
    End Sub

    ''' <summary>
    ''' Uses the same mapping as the DataRow constructor, but values come through the view's
    ''' indexer. They therefore reflect the row as the view presents it, not necessarily the
    ''' underlying row's current version.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        _ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        _Name = IIf(IsDBNull(dr("Name")), Nothing, dr("Name"))
        _Name2 = IIf(IsDBNull(dr("Name2")), Nothing, dr("Name2"))
        _UnitID = IIf(IsDBNull(dr("UnitID")), Nothing, dr("UnitID"))
        _UnitID2 = IIf(IsDBNull(dr("UnitID2")), Nothing, dr("UnitID2"))
        _Spec = IIf(IsDBNull(dr("Spec")), Nothing, dr("Spec"))
        _BuyPrice = IIf(IsDBNull(dr("BuyPrice")), Nothing, dr("BuyPrice"))
        _SalePrice = IIf(IsDBNull(dr("SalePrice")), Nothing, dr("SalePrice"))
        _TaxRate = IIf(IsDBNull(dr("TaxRate")), Nothing, dr("TaxRate"))
        _ProfitRate = IIf(IsDBNull(dr("ProfitRate")), Nothing, dr("ProfitRate"))
        _MaxQuantity = IIf(IsDBNull(dr("MaxQuantity")), Nothing, dr("MaxQuantity"))
        _MinQuantity = IIf(IsDBNull(dr("MinQuantity")), Nothing, dr("MinQuantity"))
        _CategoryID = IIf(IsDBNull(dr("CategoryID")), Nothing, dr("CategoryID"))
        _Note = IIf(IsDBNull(dr("Note")), Nothing, dr("Note"))
        _UnitIn = IIf(IsDBNull(dr("UnitIn")), Nothing, dr("UnitIn"))
        _UnitOut = IIf(IsDBNull(dr("UnitOut")), Nothing, dr("UnitOut"))
        _QuantityRate = IIf(IsDBNull(dr("QuantityRate")), Nothing, dr("QuantityRate"))
        _Thick = IIf(IsDBNull(dr("Thick")), Nothing, dr("Thick"))
        _Wide = IIf(IsDBNull(dr("Wide")), Nothing, dr("Wide"))
        _Length = IIf(IsDBNull(dr("Length")), Nothing, dr("Length"))
        _Diameter = IIf(IsDBNull(dr("Diameter")), Nothing, dr("Diameter"))
        _Formula = IIf(IsDBNull(dr("Formula")), Nothing, dr("Formula"))
        _Status = IIf(IsDBNull(dr("Status")), Nothing, dr("Status"))
        _UserID = IIf(IsDBNull(dr("UserID")), Nothing, dr("UserID"))
        _UpdateTime = IIf(IsDBNull(dr("UpdateTime")), Nothing, dr("UpdateTime"))
        _SalePrice2 = IIf(IsDBNull(dr("SalePrice2")), Nothing, dr("SalePrice2"))
    End Sub

    ''' <summary>
    ''' Like every property below, this is a direct get and set on its field, with no validation,
    ''' trimming or change notification.
    ''' </summary>
    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(ByVal Value As String)
            _ID = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal Value As String)
            _Name = Value
        End Set
    End Property

    Public Property Name2() As String
        Get
            Return _Name2
        End Get
        Set(ByVal Value As String)
            _Name2 = Value
        End Set
    End Property

    Public Property UnitID() As String
        Get
            Return _UnitID
        End Get
        Set(ByVal Value As String)
            _UnitID = Value
        End Set
    End Property

    Public Property UnitID2() As String
        Get
            Return _UnitID2
        End Get
        Set(ByVal Value As String)
            _UnitID2 = Value
        End Set
    End Property

    Public Property Spec() As String
        Get
            Return _Spec
        End Get
        Set(ByVal Value As String)
            _Spec = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing when the column was null. Callers that need a number must test for Nothing
    ''' and convert the boxed value themselves.
    ''' </summary>
    Public Property BuyPrice() As Object
        Get
            Return _BuyPrice
        End Get
        Set(ByVal Value As Object)
            _BuyPrice = Value
        End Set
    End Property

    Public Property SalePrice() As Object
        Get
            Return _SalePrice
        End Get
        Set(ByVal Value As Object)
            _SalePrice = Value
        End Set
    End Property

    Public Property TaxRate() As Object
        Get
            Return _TaxRate
        End Get
        Set(ByVal Value As Object)
            _TaxRate = Value
        End Set
    End Property

    Public Property ProfitRate() As Object
        Get
            Return _ProfitRate
        End Get
        Set(ByVal Value As Object)
            _ProfitRate = Value
        End Set
    End Property

    Public Property MaxQuantity() As Object
        Get
            Return _MaxQuantity
        End Get
        Set(ByVal Value As Object)
            _MaxQuantity = Value
        End Set
    End Property

    Public Property MinQuantity() As Object
        Get
            Return _MinQuantity
        End Get
        Set(ByVal Value As Object)
            _MinQuantity = Value
        End Set
    End Property

    Public Property CategoryID() As String
        Get
            Return _CategoryID
        End Get
        Set(ByVal Value As String)
            _CategoryID = Value
        End Set
    End Property

    Public Property Note() As String
        Get
            Return _Note
        End Get
        Set(ByVal Value As String)
            _Note = Value
        End Set
    End Property

    Public Property UnitIn() As String
        Get
            Return _UnitIn
        End Get
        Set(ByVal Value As String)
            _UnitIn = Value
        End Set
    End Property

    Public Property UnitOut() As String
        Get
            Return _UnitOut
        End Get
        Set(ByVal Value As String)
            _UnitOut = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds whatever the QuantityRate column supplied, unconverted; nothing in this class uses it
    ''' to relate UnitIn and UnitOut.
    ''' </summary>
    Public Property QuantityRate() As Object
        Get
            Return _QuantityRate
        End Get
        Set(ByVal Value As Object)
            _QuantityRate = Value
        End Set
    End Property

    Public Property Thick() As Object
        Get
            Return _Thick
        End Get
        Set(ByVal Value As Object)
            _Thick = Value
        End Set
    End Property

    Public Property Wide() As Object
        Get
            Return _Wide
        End Get
        Set(ByVal Value As Object)
            _Wide = Value
        End Set
    End Property

    Public Property Length() As Object
        Get
            Return _Length
        End Get
        Set(ByVal Value As Object)
            _Length = Value
        End Set
    End Property

    Public Property Diameter() As Object
        Get
            Return _Diameter
        End Get
        Set(ByVal Value As Object)
            _Diameter = Value
        End Set
    End Property

    Public Property Formula() As String
        Get
            Return _Formula
        End Get
        Set(ByVal Value As String)
            _Formula = Value
        End Set
    End Property

    ''' <summary>
    ''' Status is also Object, so the value comes back in whatever type the Status column held, or
    ''' as Nothing.
    ''' </summary>
    Public Property Status() As Object
        Get
            Return _Status
        End Get
        Set(ByVal Value As Object)
            _Status = Value
        End Set
    End Property

    Public Property UserID() As String
        Get
            Return _UserID
        End Get
        Set(ByVal Value As String)
            _UserID = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the Object properties, this one cannot report a missing value. A row whose UpdateTime
    ''' was null reads back as Date.MinValue, indistinguishable from a stored minimum date.
    ''' </summary>
    Public Property UpdateTime() As Date
        Get
            Return _UpdateTime
        End Get
        Set(ByVal Value As Date)
            _UpdateTime = Value
        End Set
    End Property

    ''' <summary>
    ''' Set only by the two row constructors or by this setter, never by the field-by-field
    ''' constructor.
    ''' </summary>
    Public Property SalePrice2() As Object
        Get
            Return _SalePrice2
        End Get
        Set(ByVal Value As Object)
            _SalePrice2 = Value
        End Set
    End Property

End Class
