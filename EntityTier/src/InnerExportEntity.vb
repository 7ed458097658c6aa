' Holds one inner export record as a set of private fields, each exposed through a plain
' read/write property, with no validation or persistence of its own. Instances are filled in one
' of three ways: field by field through the setters, through a positional constructor that covers
' only part of the fields, or from a data row whose column names carry type prefixes such as iID,
' vSign or dDate. The two row constructors map the same 26 columns to the same fields. They turn
' DBNull into Nothing, which then becomes the type's default for DateTime and Boolean fields.
Imports System

Public Class InnerExportEntity
	Private m_ID As String
	Private m_InnerExportTypeID As String
	Private m_Sign As String
	Private m_OrderID As String
	Private m_Number As String
	''' <summary>
	''' Being a DateTime, this field cannot hold Nothing, so a null dDate column ends up as
	''' DateTime.MinValue; the other DateTime fields behave the same way.
	''' </summary>
	Private m_Date As DateTime
	Private m_DueDate As DateTime
	''' <summary>
	''' Object-typed fields such as this one, Status, Extras and ReceivedAmount keep Nothing for a
	''' null column and otherwise hold the boxed value in whatever type the column returns.
	''' </summary>
	Private m_DueDayQuantity As Object
	Private m_CustomerID As String
	Private m_CustomerName As String
	Private m_CustomerAddress As String
	Private m_CustomerTaxCode As String
	Private m_Receiver As String
	Private m_Description As String
	Private m_Doccument As String
	Private m_ImportID As String
	''' <summary>
	''' Stored as String even though the positional constructor accepts it as Object.
	''' </summary>
	Private m_EmployeeID As String
	''' <summary>
	''' A null bDebt column and an explicit false both end up as False here, so the two cannot be
	''' told apart afterwards.
	''' </summary>
	Private m_Debt As Boolean
	Private m_UpdateTime As DateTime
	Private m_UserID As String
	Private m_Status As Object
	Private m_RootID As String
	Private m_Extras As Object
	Private m_ReceivedAmount As Object
	Private m_StoreID As String
	Private m_ImportDate As DateTime
	
	Public Sub New()
	End Sub
	
	''' <summary>
	''' Leaves InnerExportTypeID, OrderID, DueDate, DueDayQuantity, Extras, ReceivedAmount, StoreID
	''' and ImportDate at their defaults: Nothing for the String and Object fields,
	''' DateTime.MinValue for the dates.
	''' </summary>
	Public Sub New(ByVal _ID As String, ByVal _Sign As String, ByVal _number As String, ByVal _date As DateTime, ByVal _customerID As String, ByVal _customerName As String, ByVal _customerAddress As String, ByVal _customerTaxCode As String, ByVal _receiver As String, ByVal _description As String, ByVal _doccument As String, ByVal _importID As String, ByVal _employeeID As Object, ByVal _debt As Object, ByVal _updateTime As DateTime, ByVal _userID As String, ByVal _status As Object, ByVal _rootID As String)
		m_ID = _ID
		m_Sign = _Sign
		m_Number = _number
		m_Date = _date
		m_CustomerID = _customerID
		m_CustomerName = _customerName
		m_CustomerAddress = _customerAddress
		m_CustomerTaxCode = _customerTaxCode
		m_Receiver = _receiver
		m_Description = _description
		m_Doccument = _doccument
		m_ImportID = _importID
		' The Object argument is converted to String at run time, so an integer 7 is stored as
		' "7".
		m_EmployeeID = _employeeID
		' The Object argument is converted to Boolean at run time: Nothing gives False, and a
		' value that cannot be converted throws an InvalidCastException.
		m_Debt = _debt
		m_UpdateTime = _updateTime
		m_UserID = _userID
		m_Status = _status
		m_RootID = _rootID
	End Sub
	
	''' <summary>
	''' Every one of the 26 column names below must exist in the row's table, because each is looked
	''' up by name, and a missing column makes the lookup fail. IIf evaluates both branches, so each
	''' column is read once for the null test and again for the value.
	''' </summary>
	Public Sub New(ByVal dr As DataRow)
		' IIf returns Object, and the assignment converts it late-bound to the field's type: an
		' integer 42 in iID becomes "42", while DBNull takes the Nothing branch.
		m_ID = IIf(IsDBNull(dr.Item("iID")), Nothing, dr.Item("iID"))
		m_InnerExportTypeID = IIf(IsDBNull(dr.Item("iInnerExportTypeID")), Nothing, dr.Item("iInnerExportTypeID"))
		m_Sign = IIf(IsDBNull(dr.Item("vSign")), Nothing, dr.Item("vSign"))
		m_OrderID = IIf(IsDBNull(dr.Item("iOrderID")), Nothing, dr.Item("iOrderID"))
		m_Number = IIf(IsDBNull(dr.Item("vNumber")), Nothing, dr.Item("vNumber"))
		' Nothing assigned to a DateTime yields DateTime.MinValue, so a null date looks like
		' MinValue to callers.
		m_Date = IIf(IsDBNull(dr.Item("dDate")), Nothing, dr.Item("dDate"))
		m_DueDate = IIf(IsDBNull(dr.Item("dDueDate")), Nothing, dr.Item("dDueDate"))
		' No conversion happens here because the field is Object; the column's boxed value is kept
		' as is.
		m_DueDayQuantity = IIf(IsDBNull(dr.Item("iDueDayQuantity")), Nothing, dr.Item("iDueDayQuantity"))
		m_CustomerID = IIf(IsDBNull(dr.Item("iCustomerID")), Nothing, dr.Item("iCustomerID"))
		m_CustomerName = IIf(IsDBNull(dr.Item("vCustomerName")), Nothing, dr.Item("vCustomerName"))
		m_CustomerAddress = IIf(IsDBNull(dr.Item("vCustomerAddress")), Nothing, dr.Item("vCustomerAddress"))
		m_CustomerTaxCode = IIf(IsDBNull(dr.Item("vCustomerTaxCode")), Nothing, dr.Item("vCustomerTaxCode"))
		m_Receiver = IIf(IsDBNull(dr.Item("vReceiver")), Nothing, dr.Item("vReceiver"))
		m_Description = IIf(IsDBNull(dr.Item("nvDescription")), Nothing, dr.Item("nvDescription"))
		m_Doccument = IIf(IsDBNull(dr.Item("vDoccument")), Nothing, dr.Item("vDoccument"))
		m_ImportID = IIf(IsDBNull(dr.Item("iImportID")), Nothing, dr.Item("iImportID"))
		m_EmployeeID = IIf(IsDBNull(dr.Item("iEmployeeID")), Nothing, dr.Item("iEmployeeID"))
		' Nothing assigned to a Boolean yields False.
		m_Debt = IIf(IsDBNull(dr.Item("bDebt")), Nothing, dr.Item("bDebt"))
		m_UpdateTime = IIf(IsDBNull(dr.Item("dUpdateTime")), Nothing, dr.Item("dUpdateTime"))
		m_UserID = IIf(IsDBNull(dr.Item("iUserID")), Nothing, dr.Item("iUserID"))
		m_Status = IIf(IsDBNull(dr.Item("iStatus")), Nothing, dr.Item("iStatus"))
		m_RootID = IIf(IsDBNull(dr.Item("vRootID")), Nothing, dr.Item("vRootID"))
		m_Extras = IIf(IsDBNull(dr.Item("iExtras")), Nothing, dr.Item("iExtras"))
		m_ReceivedAmount = IIf(IsDBNull(dr.Item("iReceivedAmount")), Nothing, dr.Item("iReceivedAmount"))
		m_StoreID = IIf(IsDBNull(dr.Item("vStoreID")), Nothing, dr.Item("vStoreID"))
		m_ImportDate = IIf(IsDBNull(dr.Item("dImportDate")), Nothing, dr.Item("dImportDate"))
	End Sub
	
	''' <summary>
	''' Same column-to-field mapping as the DataRow constructor, read through a DataRowView; a
	''' change to a column name or field must be made in both constructors to keep them loading
	''' identically.
	''' </summary>
	Public Sub New(ByVal dr As DataRowView)
		m_ID = IIf(IsDBNull(dr.Item("iID")), Nothing, dr.Item("iID"))
		m_InnerExportTypeID = IIf(IsDBNull(dr.Item("iInnerExportTypeID")), Nothing, dr.Item("iInnerExportTypeID"))
		m_Sign = IIf(IsDBNull(dr.Item("vSign")), Nothing, dr.Item("vSign"))
		m_OrderID = IIf(IsDBNull(dr.Item("iOrderID")), Nothing, dr.Item("iOrderID"))
		m_Number = IIf(IsDBNull(dr.Item("vNumber")), Nothing, dr.Item("vNumber"))
		m_Date = IIf(IsDBNull(dr.Item("dDate")), Nothing, dr.Item("dDate"))
		m_DueDate = IIf(IsDBNull(dr.Item("dDueDate")), Nothing, dr.Item("dDueDate"))
		m_DueDayQuantity = IIf(IsDBNull(dr.Item("iDueDayQuantity")), Nothing, dr.Item("iDueDayQuantity"))
		m_CustomerID = IIf(IsDBNull(dr.Item("iCustomerID")), Nothing, dr.Item("iCustomerID"))
		m_CustomerName = IIf(IsDBNull(dr.Item("vCustomerName")), Nothing, dr.Item("vCustomerName"))
		m_CustomerAddress = IIf(IsDBNull(dr.Item("vCustomerAddress")), Nothing, dr.Item("vCustomerAddress"))
		m_CustomerTaxCode = IIf(IsDBNull(dr.Item("vCustomerTaxCode")), Nothing, dr.Item("vCustomerTaxCode"))
		m_Receiver = IIf(IsDBNull(dr.Item("vReceiver")), Nothing, dr.Item("vReceiver"))
		m_Description = IIf(IsDBNull(dr.Item("nvDescription")), Nothing, dr.Item("nvDescription"))
		m_Doccument = IIf(IsDBNull(dr.Item("vDoccument")), Nothing, dr.Item("vDoccument"))
		m_ImportID = IIf(IsDBNull(dr.Item("iImportID")), Nothing, dr.Item("iImportID"))
		m_EmployeeID = IIf(IsDBNull(dr.Item("iEmployeeID")), Nothing, dr.Item("iEmployeeID"))
		m_Debt = IIf(IsDBNull(dr.Item("bDebt")), Nothing, dr.Item("bDebt"))
		m_UpdateTime = IIf(IsDBNull(dr.Item("dUpdateTime")), Nothing, dr.Item("dUpdateTime"))
		m_UserID = IIf(IsDBNull(dr.Item("iUserID")), Nothing, dr.Item("iUserID"))
		m_Status = IIf(IsDBNull(dr.Item("iStatus")), Nothing, dr.Item("iStatus"))
		m_RootID = IIf(IsDBNull(dr.Item("vRootID")), Nothing, dr.Item("vRootID"))
		m_Extras = IIf(IsDBNull(dr.Item("iExtras")), Nothing, dr.Item("iExtras"))
		m_ReceivedAmount = IIf(IsDBNull(dr.Item("iReceivedAmount")), Nothing, dr.Item("iReceivedAmount"))
		m_StoreID = IIf(IsDBNull(dr.Item("vStoreID")), Nothing, dr.Item("vStoreID"))
		m_ImportDate = IIf(IsDBNull(dr.Item("dImportDate")), Nothing, dr.Item("dImportDate"))
	End Sub
	
	Public Property ID() As String
		Get
			Return m_ID
		End Get
		Set
			m_ID = value
		End Set
	End Property
	
	Public Property InnerExportTypeID() As String
		Get
			Return m_InnerExportTypeID
		End Get
		Set
			m_InnerExportTypeID = value
		End Set
	End Property
	
	Public Property Sign() As String
		Get
			Return m_Sign
		End Get
		Set
			m_Sign = value
		End Set
	End Property
	
	Public Property OrderID() As String
		Get
			Return m_OrderID
		End Get
		Set
			m_OrderID = value
		End Set
	End Property
	
	Public Property [Number]() As String
		Get
			Return m_Number
		End Get
		Set
			m_Number = value
		End Set
	End Property
	
	''' <summary>
	''' Brackets are needed because Date is a Visual Basic keyword; returns DateTime.MinValue if the
	''' source column was null or the field was never set.
	''' </summary>
	Public Property [Date]() As DateTime
		Get
			Return m_Date
		End Get
		Set
			m_Date = value
		End Set
	End Property
	
	''' <summary>
	''' Only the row constructors and this setter fill ImportDate; the positional constructor leaves
	''' it at DateTime.MinValue.
	''' </summary>
	Public Property ImportDate() As DateTime
		Get
			Return m_ImportDate
		End Get
		Set
			m_ImportDate = value
		End Set
	End Property
	
	Public Property DueDate() As DateTime
		Get
			Return m_DueDate
		End Get
		Set
			m_DueDate = value
		End Set
	End Property
	
	''' <summary>
	''' Returns Object, so callers must cast it and check for Nothing, which is what a null
	''' iDueDayQuantity column produces.
	''' </summary>
	Public Property DueDayQuantity() As Object
		Get
			Return m_DueDayQuantity
		End Get
		Set
			m_DueDayQuantity = value
		End Set
	End Property
	
	Public Property CustomerID() As String
		Get
			Return m_CustomerID
		End Get
		Set
			m_CustomerID = value
		End Set
	End Property
	
	Public Property CustomerName() As String
		Get
			Return m_CustomerName
		End Get
		Set
			m_CustomerName = value
		End Set
	End Property
	
	Public Property CustomerAddress() As String
		Get
			Return m_CustomerAddress
		End Get
		Set
			m_CustomerAddress = value
		End Set
	End Property
	
	Public Property CustomerTaxCode() As String
		Get
			Return m_CustomerTaxCode
		End Get
		Set
			m_CustomerTaxCode = value
		End Set
	End Property
	
	Public Property Receiver() As String
		Get
			Return m_Receiver
		End Get
		Set
			m_Receiver = value
		End Set
	End Property
	
	Public Property Description() As String
		Get
			Return m_Description
		End Get
		Set
			m_Description = value
		End Set
	End Property
	
	Public Property Doccument() As String
		Get
			Return m_Doccument
		End Get
		Set
			m_Doccument = value
		End Set
	End Property
	
	Public Property ImportID() As String
		Get
			Return m_ImportID
		End Get
		Set
			m_ImportID = value
		End Set
	End Property
	
	''' <summary>
	''' The field is a String, so a value loaded from an integer column comes back as its text form.
	''' </summary>
	Public Property EmployeeID() As String
		Get
			Return m_EmployeeID
		End Get
		Set
			m_EmployeeID = value
		End Set
	End Property
	
	''' <summary>
	''' False both for a false column and for a null one.
	''' </summary>
	Public Property Debt() As Boolean
		Get
			Return m_Debt
		End Get
		Set
			m_Debt = value
		End Set
	End Property
	
	Public Property UpdateTime() As DateTime
		Get
			Return m_UpdateTime
		End Get
		Set
			m_UpdateTime = value
		End Set
	End Property
	
	Public Property UserID() As String
		Get
			Return m_UserID
		End Get
		Set
			m_UserID = value
		End Set
	End Property
	
	''' <summary>
	''' Keeps the column's raw type, or Nothing when null; callers must cast before comparing.
	''' </summary>
	Public Property Status() As Object
		Get
			Return m_Status
		End Get
		Set
			m_Status = value
		End Set
	End Property
	
	Public Property RootID() As String
		Get
			Return m_RootID
		End Get
		Set
			m_RootID = value
		End Set
	End Property
	
	Public Property Extras() As Object
		Get
			Return m_Extras
		End Get
		Set
			m_Extras = value
		End Set
	End Property
	
	''' <summary>
	''' Object like Status, so a null amount stays Nothing rather than becoming zero.
	''' </summary>
	Public Property ReceivedAmount() As Object
		Get
			Return m_ReceivedAmount
		End Get
		Set
			m_ReceivedAmount = value
		End Set
	End Property
	
	''' <summary>
	''' Set only by the row constructors or this setter; the positional constructor leaves it
	''' Nothing.
	''' </summary>
	Public Property StoreID() As String
		Get
			Return m_StoreID
		End Get
		Set
			m_StoreID = value
		End Set
	End Property
End Class
