''' <summary>
''' Holds one detail line of an inner export/import record as a mutable data object, with no logic
''' beyond copying values in and out. Values reach it in one of three ways: from explicit arguments,
''' from a DataRow, or from a DataRowView. The two row-based constructors map the same set of
''' columns in the same way, turning database nulls into Nothing. The numeric amounts are kept as
''' Object, and no method computes one value from another, so quantity, price, amount and tax are
''' never checked against each other here.
''' </summary>
Public Class InnerExportImportDetailEntity
	#Region "Field"
	Private _ID As String
	Private _InnerExportID As String
	Private _storeID As String
	Private _productID As String
	Private _code As String
	Private _productIDParent As String
	Private _description As String
	Private _note As String
	Private _unitID As String
	Private _unitID2 As String
	''' <summary>
	''' Quantities, prices, rates and amounts are typed Object so that a null column can be stored
	''' as Nothing and any other value keeps the column's own runtime type, such as Decimal. Callers
	''' must test for Nothing and convert the value before doing arithmetic.
	''' </summary>
	Private _quantity As Object
	Private _quantity2 As Object
	Private _unitPrice As Object
	Private _unitPrice2 As Object
	Private _amount As Object
	Private _amount2 As Object
	Private _taxRate As Object
	Private _taxAmount As Object
	Private _taxAmount2 As Object
	Private _addCostAmount As Object
	Private _importTaxAmount As Object
	Private _addCostAmount2 As Object
	Private _importTaxAmount2 As Object
	''' <summary>
	''' Being a DateTime value type, this field can never be Nothing; rows with a null update time
	''' arrive as DateTime.MinValue instead.
	''' </summary>
	Private _updateTime As DateTime
	Private _userID As String
	Private _spec As String
	#End Region
	
	#Region "Constructor"
	''' <summary>
	''' Leaves every String and Object field as Nothing and the update time at DateTime.MinValue,
	''' for callers that fill the object through its properties.
	''' </summary>
	Public Sub New()
	End Sub
	''' <summary>
	''' Takes no values for code, productIDParent or spec, so after this constructor those three
	''' fields stay Nothing until their properties are set. Arguments are stored as given, with no
	''' null or range checks.
	''' </summary>
	Public Sub New(ByVal _ID As String, ByVal _InnerExportID As String, ByVal _storeID As String, ByVal _productID As String, ByVal _description As String, ByVal _note As String, ByVal _unitID As String, ByVal _unitID2 As String, ByVal _quantity As Object, ByVal _quantity2 As Object, ByVal _unitPrice As Object, ByVal _unitPrice2 As Object, ByVal _amount As Object, ByVal _amount2 As Object, ByVal _taxRate As Object, ByVal _taxAmount As Object, ByVal _taxAmount2 As Object, ByVal _addCostAmount As Object, ByVal _importTaxAmount As Object, ByVal _addCostAmount2 As Object, ByVal _importTaxAmount2 As Object, ByVal _updateTime As DateTime, ByVal _userID As String)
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
		Me._addCostAmount = _addCostAmount
		Me._importTaxAmount = _importTaxAmount
		Me._addCostAmount2 = _addCostAmount2
		Me._importTaxAmount2 = _importTaxAmount2
		Me._updateTime = _updateTime
		Me._userID = _userID
	End Sub
	''' <summary>
	''' Reads every column by name, so the row's table must contain all of these columns, including
	''' Code, productIDParent and Spec; a missing column makes the indexer throw before the null
	''' test can help.
	''' </summary>
	Public Sub New(ByVal dr As DataRow)
		' IIf evaluates both branches, so dr("ID") is read even when it is DBNull. The result is
		' then passed to CStr, which returns Nothing for Nothing and formats any non-string value
		' as text, so a numeric ID of 42 becomes "42".
		Me._ID = CStr(IIf(IsDBNull(dr("ID")), Nothing, dr("ID")))
		Me._InnerExportID = CStr(IIf(IsDBNull(dr("InnerExportID")), Nothing, dr("InnerExportID")))
		Me._storeID = CStr(IIf(IsDBNull(dr("storeID")), Nothing, dr("storeID")))
		Me._productID = CStr(IIf(IsDBNull(dr("productID")), Nothing, dr("productID")))
		' Code, productIDParent and spec are filled only by the row-based constructors and their
		' property setters, never by the argument constructor.
		Me._code = CStr(IIf(IsDBNull(dr("Code")), Nothing, dr("Code")))
		Me._productIDParent = CStr(IIf(IsDBNull(dr("productIDParent")), Nothing, dr("productIDParent")))
		Me._description = CStr(IIf(IsDBNull(dr("description")), Nothing, dr("description")))
		Me._note = CStr(IIf(IsDBNull(dr("note")), Nothing, dr("note")))
		Me._unitID = CStr(IIf(IsDBNull(dr("unitID")), Nothing, dr("unitID")))
		Me._unitID2 = CStr(IIf(IsDBNull(dr("unitID2")), Nothing, dr("unitID2")))
		' Numeric columns are not converted: a null becomes Nothing and any other value is stored
		' as the same boxed object the row holds.
		Me._quantity = IIf(IsDBNull(dr("quantity")), Nothing, dr("quantity"))
		Me._quantity2 = IIf(IsDBNull(dr("quantity2")), Nothing, dr("quantity2"))
		Me._unitPrice = IIf(IsDBNull(dr("unitPrice")), Nothing, dr("unitPrice"))
		Me._unitPrice2 = IIf(IsDBNull(dr("unitPrice2")), Nothing, dr("unitPrice2"))
		Me._amount = IIf(IsDBNull(dr("amount")), Nothing, dr("amount"))
		Me._amount2 = IIf(IsDBNull(dr("amount2")), Nothing, dr("amount2"))
		Me._taxRate = IIf(IsDBNull(dr("taxRate")), Nothing, dr("taxRate"))
		Me._taxAmount = IIf(IsDBNull(dr("taxAmount")), Nothing, dr("taxAmount"))
		Me._taxAmount2 = IIf(IsDBNull(dr("taxAmount2")), Nothing, dr("taxAmount2"))
		Me._addCostAmount = IIf(IsDBNull(dr("addCostAmount")), Nothing, dr("addCostAmount"))
		Me._importTaxAmount = IIf(IsDBNull(dr("importTaxAmount")), Nothing, dr("importTaxAmount"))
		Me._addCostAmount2 = IIf(IsDBNull(dr("addCostAmount2")), Nothing, dr("addCostAmount2"))
		Me._importTaxAmount2 = IIf(IsDBNull(dr("importTaxAmount2")), Nothing, dr("importTaxAmount2"))
		' CDate of Nothing yields DateTime.MinValue, so a null updateTime does not throw; it
		' becomes 1 January of year 1, midnight, which callers may need to treat as "unset".
		Me._updateTime = CDate(IIf(IsDBNull(dr("updateTime")), Nothing, dr("updateTime")))
		Me._userID = CStr(IIf(IsDBNull(dr("userID")), Nothing, dr("userID")))
		Me._spec = CStr(IIf(IsDBNull(dr("Spec")), Nothing, dr("Spec")))
	End Sub
	''' <summary>
	''' Keep this in step with the DataRow constructor: it reads the same columns through the view's
	''' indexer and applies the same null handling. A column added to one constructor has to be
	''' added to the other as well.
	''' </summary>
	Public Sub New(ByVal dr As DataRowView)
		Me._ID = CStr(IIf(IsDBNull(dr("ID")), Nothing, dr("ID")))
		Me._InnerExportID = CStr(IIf(IsDBNull(dr("InnerExportID")), Nothing, dr("InnerExportID")))
		Me._storeID = CStr(IIf(IsDBNull(dr("storeID")), Nothing, dr("storeID")))
		Me._productID = CStr(IIf(IsDBNull(dr("productID")), Nothing, dr("productID")))
		Me._code = CStr(IIf(IsDBNull(dr("Code")), Nothing, dr("Code")))
		Me._productIDParent = CStr(IIf(IsDBNull(dr("productIDParent")), Nothing, dr("productIDParent")))
		Me._description = CStr(IIf(IsDBNull(dr("description")), Nothing, dr("description")))
		Me._note = CStr(IIf(IsDBNull(dr("note")), Nothing, dr("note")))
		Me._unitID = CStr(IIf(IsDBNull(dr("unitID")), Nothing, dr("unitID")))
		Me._unitID2 = CStr(IIf(IsDBNull(dr("unitID2")), Nothing, dr("unitID2")))
		Me._quantity = IIf(IsDBNull(dr("quantity")), Nothing, dr("quantity"))
		Me._quantity2 = IIf(IsDBNull(dr("quantity2")), Nothing, dr("quantity2"))
		Me._unitPrice = IIf(IsDBNull(dr("unitPrice")), Nothing, dr("unitPrice"))
		Me._unitPrice2 = IIf(IsDBNull(dr("unitPrice2")), Nothing, dr("unitPrice2"))
		Me._amount = IIf(IsDBNull(dr("amount")), Nothing, dr("amount"))
		Me._amount2 = IIf(IsDBNull(dr("amount2")), Nothing, dr("amount2"))
		Me._taxRate = IIf(IsDBNull(dr("taxRate")), Nothing, dr("taxRate"))
		Me._taxAmount = IIf(IsDBNull(dr("taxAmount")), Nothing, dr("taxAmount"))
		Me._taxAmount2 = IIf(IsDBNull(dr("taxAmount2")), Nothing, dr("taxAmount2"))
		Me._addCostAmount = IIf(IsDBNull(dr("addCostAmount")), Nothing, dr("addCostAmount"))
		Me._importTaxAmount = IIf(IsDBNull(dr("importTaxAmount")), Nothing, dr("importTaxAmount"))
		Me._addCostAmount2 = IIf(IsDBNull(dr("addCostAmount2")), Nothing, dr("addCostAmount2"))
		Me._importTaxAmount2 = IIf(IsDBNull(dr("importTaxAmount2")), Nothing, dr("importTaxAmount2"))
		Me._updateTime = CDate(IIf(IsDBNull(dr("updateTime")), Nothing, dr("updateTime")))
		Me._userID = CStr(IIf(IsDBNull(dr("userID")), Nothing, dr("userID")))
		Me._spec = CStr(IIf(IsDBNull(dr("Spec")), Nothing, dr("Spec")))
	End Sub
	#End Region
	
	#Region "Public Property"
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
	''' Has no matching argument in the full-value constructor, so the property setter is the only
	''' way to assign it on an object that was not built from a row.
	''' </summary>
	Public Property Code() As String
		Get
			Return _code
		End Get
		Set(ByVal Value As String)
			_code = Value
		End Set
	End Property
	Public Property ProductIDParent() As String
		Get
			Return _productIDParent
		End Get
		Set(ByVal Value As String)
			_productIDParent = Value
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
	''' Returns whatever boxed value was stored, or Nothing, and accepts any object when set; no
	''' type or sign check is made.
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
	''' Amount is stored independently of Quantity and UnitPrice; setting one does not recompute the
	''' others.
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
	''' The rate is stored as given, and the tax amounts are not derived from it anywhere in this
	''' class.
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
	Public Property AddCostAmount() As Object
		Get
			Return _addCostAmount
		End Get
		Set(ByVal Value As Object)
			_addCostAmount = Value
		End Set
	End Property
	Public Property ImportTaxAmount() As Object
		Get
			Return _importTaxAmount
		End Get
		Set(ByVal Value As Object)
			_importTaxAmount = Value
		End Set
	End Property
	Public Property AddCostAmount2() As Object
		Get
			Return _addCostAmount2
		End Get
		Set(ByVal Value As Object)
			_addCostAmount2 = Value
		End Set
	End Property
	Public Property ImportTaxAmount2() As Object
		Get
			Return _importTaxAmount2
		End Get
		Set(ByVal Value As Object)
			_importTaxAmount2 = Value
		End Set
	End Property
	''' <summary>
	''' Getting this value never returns Nothing; an unset or null-sourced time reads back as
	''' DateTime.MinValue.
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
	''' Like Code, this is populated only from a row or through this setter, because the argument
	''' constructor has no parameter for it.
	''' </summary>
	Public Property Spec() As String
		Get
			Return _spec
		End Get
		Set(ByVal Value As String)
			_spec = Value
		End Set
	End Property
	#End Region
	
End Class
