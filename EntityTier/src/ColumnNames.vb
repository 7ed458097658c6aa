''' <summary>
''' Column names that the entity constructors read rows by. Each value is the name of the column
''' the procedures return, which is the name of the entity property it fills.
''' </summary>
Namespace Global.Config
    ''' <summary>
    ''' Columns of the single-key lists: Bank, Branch, Categories and CloseBook.
    ''' </summary>
    Friend Class field_Single
        Public Const TEN__1 As String = "ID"
        Public Const TEN__7 As String = "Name"
        Public Const DIACHI As String = "Address"
        Public Const DIENTHOAI As String = "Tel"
        Public Const EMAIL As String = "Email"
        Public Const FAX As String = "Fax"
        Public Const MASOTHUE As String = "TaxCode"
        Public Const GHICHU As String = "Note"
        Public Const KYHIEU As String = "Sign"
        Public Const XUATXU As String = "Origin"
        Public Const DONVITN As String = "UnitID"
        Public Const DONVITM As String = "UnitID2"
        Public Const DONVITNGAY As String = "UnitIn"
        Public Const DONVITMSO As String = "UnitOut"
        Public Const SOHIEU As String = "Number"
        Public Const XUATTHEOTHONGSO As String = "IsExportBySpec"
        Public Const DONVITS As String = "UnitIDSpec"
        Public Const ISHIKAN As String = "IsService"
        Public Const ISNGUYENVAT As String = "IsMaterial"
        Public Const ISMAVACH As String = "IsCode"
        Public Const DONVIC As String = "UnitIDlength"
        Public Const DONVIR As String = "UnitIDwidth"
        Public Const THANG As String = "Month"
        Public Const NAM As String = "Year"
        Public Const TRANGTHAI As String = "Status"
    End Class
End Namespace

''' <summary>
''' Bare column names of Customer, Employee, Expense (label*) and of Store, Unit, User, User_Store,
''' Vendor and Vendor_Store (m_*).
''' </summary>
Friend Module EntityColumns
    Public Const labelID As String = "ID"
    Public Const labelName As String = "Name"
    Public Const labelAddress As String = "Address"
    Public Const labelTel As String = "Tel"
    Public Const labelEmail As String = "Email"
    Public Const labelFax As String = "Fax"
    Public Const labelTaxCode As String = "TaxCode"
    Public Const labelNote As String = "Note"
    Public Const labelAreaID As String = "AreaID"
    Public Const labelDebtLimit As String = "DebtLimit"
    Public Const labelNoPrintDebt As String = "NoPrintDebt"
    Public Const labelContact As String = "Contact"
    Public Const labelContactPhone As String = "ContactPhone"
    Public Const labelContactEmail As String = "ContactEmail"
    Public Const labelContractorID As String = "ContractorID"
    Public Const m_manhom As String = "ID"
    Public Const m_ten As String = "Name"
    Public Const m_diachi As String = "Address"
    Public Const m_ghichu As String = "Note"
    Public Const m_tel As String = "Tel"
    Public Const m_macdinh As String = "IsDefault"
    Public Const m_kyhieu As String = "Sign"
    Public Const m_tendonvi As String = "Name"
    Public Const m_ghichudonvi As String = "Note"
    Public Const m_nhanvien As String = "UserID"
    Public Const m_makho As String = "StoreID"
    Public Const m_chinh As String = "IsPrimary"
    Public Const m_hoten As String = "UserName"
    Public Const m_matkhau As String = "PassWord"
    Public Const m_DuocSuaMaVT As String = "IsEditCode"
    Public Const m_HideAmount As String = "IsHidePrice"
    Public Const m_manhacungcap As String = "VendorID"
    Public Const m_email As String = "Email"
    Public Const m_fax As String = "Fax"
    Public Const m_masothue As String = "TaxCode"
    Public Const m_NoToiDa As String = "DebtLimit"
End Module

''' <summary>
''' Columns of OrderVendor; Base holds the columns every voucher carries.
''' </summary>
Friend Class SQLField
    Friend Class OrderVendor
        Public Const ID As String = "ID"
        Public Const Sign As String = "Sign"
        Public Const Number As String = "Number"
        Public Const [Date] As String = "Date"
        Public Const VendorName As String = "VendorName"
        Public Const VendorAddress As String = "VendorAddress"
        Public Const QuotationID As String = "QuotationID"
        Public Const BeginDateOfPayment As String = "BeginDateOfPayment"
        Public Const NumberDateOfPayment As String = "NumberDateOfPayment"
        Public Const Deposit As String = "Deposit"
        Public Const Receiver As String = "Receiver"
        Public Const ReceivedDate As String = "ReceivedDate"
        Public Const DeliveryStatus As String = "DeliveryStatus"
        Public Const Tel As String = "Tel"
        Public Const Fax As String = "Fax"
        Public Const Note As String = "Note"
        Public Const DeliveryDate As String = "DeliveryDate"
        Public Const StoreID As String = "StoreID"
        Public Const DeliveryAddress As String = "DeliveryAddress"
        Public Const DeliveryTime As String = "DeliveryTime"
        Public Const ReceiverIDAddress As String = "ReceiverIDAddress"
        Public Const ReceiverIDDate As String = "ReceiverIDDate"
        Public Const ReceiverIDNumber As String = "ReceiverIDNumber"
        Public Const ReceiverTel As String = "ReceiverTel"
        Public Const NoteOther As String = "NoteOther"
        Public Const CUSTOMER As String = "VendorID"
        Public Const PAYMENTTERM As String = "PaymentTerm"
        Public Const STATUS As String = "OrderVendorStatus"
    End Class
    Friend Class Base
        Public Const UPDATETIME As String = "UpdateTime"
        Public Const USERID As String = "UserID"
        Public Const STATUS As String = "Status"
        Public Const ROOTID As String = "RootID"
        Public Const Extras As String = "Extras"
    End Class
End Class

Friend Class ReceivableBalanceFields
    Public Const CustomerID As String = "CustomerID"
    Public Const Year As String = "Year"
    Public Const StoreID As String = "StoreID"
    Public Const OpenDebit As String = "OpenDebit"
    Public Const OpenCredit As String = "OpenCredit"
    Public Const Debit01 As String = "Debit01"
    Public Const Debit02 As String = "Debit02"
    Public Const Debit03 As String = "Debit03"
    Public Const Debit04 As String = "Debit04"
    Public Const Debit05 As String = "Debit05"
    Public Const Debit06 As String = "Debit06"
    Public Const Debit07 As String = "Debit07"
    Public Const Debit08 As String = "Debit08"
    Public Const Debit09 As String = "Debit09"
    Public Const Debit10 As String = "Debit10"
    Public Const Debit11 As String = "Debit11"
    Public Const Debit12 As String = "Debit12"
    Public Const Credit01 As String = "Credit01"
    Public Const Credit02 As String = "Credit02"
    Public Const Credit03 As String = "Credit03"
    Public Const Credit04 As String = "Credit04"
    Public Const Credit05 As String = "Credit05"
    Public Const Credit06 As String = "Credit06"
    Public Const Credit07 As String = "Credit07"
    Public Const Credit08 As String = "Credit08"
    Public Const Credit09 As String = "Credit09"
    Public Const Credit10 As String = "Credit10"
    Public Const Credit11 As String = "Credit11"
    Public Const Credit12 As String = "Credit12"
End Class

Friend Class t_PaymentBank
    Public Const ID As String = "ID"
    Public Const Number As String = "Number"
    Public Const [Date] As String = "Date"
    Public Const StoreID As String = "StoreID"
    Public Const BankID As String = "BankID"
    Public Const BankName As String = "BankName"
    Public Const ObjectID As String = "ObjectID"
    Public Const ObjectName As String = "ObjectName"
    Public Const ObjectAddress As String = "ObjectAddress"
    Public Const Description As String = "Description"
    Public Const Amount As String = "Amount"
    Public Const Doccument As String = "Doccument"
    Public Const IsExpense As String = "IsExpense"
    Public Const ExpenseID As String = "ExpenseID"
    Public Const UpdateTime As String = "UpdateTime"
    Public Const UserID As String = "UserID"
    Public Const status As String = "Status"
    Public Const RootID As String = "RootID"
    Public Const PaymentBankType As String = "PaymentBankType"
    Public Const addCol As String = "addCol"
End Class

Friend Class t_Payment_impdt
    Public Const PaymentID As String = "PaymentID"
    Public Const importDetailID As String = "ImportDetailID"
    Public Const amount As String = "Amount"
    Public Const amount2 As String = "Amount2"
    Public Const apportionType As String = "ApportionType"
    Public Const updateTime As String = "UpdateTime"
    Public Const userID As String = "UserID"
    Public Const PaymentType As String = "PaymentType"
End Class

''' <summary>
''' The OrderDetail table's columns, read through their ColumnName.
''' </summary>
Friend Class DM
    Friend Class OrderDetail
        Public Shared ReadOnly ID As New DataColumn("ID")
        Public Shared ReadOnly OrderID As New DataColumn("OrderID")
        Public Shared ReadOnly ProductID As New DataColumn("ProductID")
        Public Shared ReadOnly Description As New DataColumn("Description")
        Public Shared ReadOnly Note As New DataColumn("Note")
        Public Shared ReadOnly UnitID As New DataColumn("UnitID")
        Public Shared ReadOnly UnitID2 As New DataColumn("UnitID2")
        Public Shared ReadOnly Quantity As New DataColumn("Quantity")
        Public Shared ReadOnly Quantity2 As New DataColumn("Quantity2")
        Public Shared ReadOnly UnitPrice As New DataColumn("UnitPrice")
        Public Shared ReadOnly Amount As New DataColumn("Amount")
        Public Shared ReadOnly TaxRate As New DataColumn("TaxRate")
        Public Shared ReadOnly TaxAmount As New DataColumn("TaxAmount")
        Public Shared ReadOnly Spec As New DataColumn("Spec")
        Public Shared ReadOnly UnitPriceNoneVAT As New DataColumn("UnitPriceNoneVAT")
        Public Shared ReadOnly AmountNoneVAT As New DataColumn("AmountNoneVAT")
        Public Shared ReadOnly QuantityRate As New DataColumn("QuantityRate")
    End Class
End Class

''' <summary>
''' Columns of Order, in four holders. _O and _o are one name in VB, so one class holds both.
''' </summary>
Friend Class _F
    Public Const FieldID As String = "ID"
    Public Const FieldCustomerID As String = "CustomerID"
    Public Const FieldCustomerName As String = "CustomerName"
    Public Const FieldDateTime As String = "UpdateTime"
    Public Const FieldUser As String = "UserID"
    Public Const FieldStatus As String = "Status"
    Public Const FieldRootID As String = "RootID"
    Public Const FieldExtras As String = "Extras"
End Class

Friend Class _o
    Public Const fsign As String = "Sign"
    Public Const fnumber As String = "Number"
    Public Const forderID As String = "QuotationID"
    Public Const paymentTerm As String = "PaymentTerm"
    Public Const beginDateOfPayment As String = "BeginDateOfPayment"
    Public Const numberDateOfPayment As String = "NumberDateOfPayment"
    Public Const fdeposit As String = "Deposit"
    Public Const freciever As String = "Receiver"
    Public Const recievedDate As String = "ReceivedDate"
    Public Const orderStatus As String = "OrderStatus"
    Public Const DeliveryStatus As String = "DeliveryStatus"
    Public Const ftel As String = "Tel"
    Public Const ffax As String = "Fax"
    Public Const fnote As String = "Note"
    Public Const deliveryDate As String = "DeliveryDate"
    Public Const EmployeeID As String = "EmployeeID"
    Public Const StoreID As String = "StoreID"
End Class

Friend Class _D
    Public Const FieldDate As String = "Date"
End Class

Friend Class _C
    Public Const fAddress As String = "CustomerAddress"
End Class

''' <summary>
''' Columns of ExportType (ExType_*) and ExportVendorDetail (Exdt_*), each by its SYSName.
''' </summary>
Friend Class ColName
    Friend Class Column
        Public ReadOnly SYSName As String
        Public Sub New(ByVal name As String)
            SYSName = name
        End Sub
    End Class
    Public Shared ReadOnly ExType_ID As New Column("ID")
    Public Shared ReadOnly ExType_Name As New Column("Name")
    Public Shared ReadOnly ExType_Note As New Column("Note")
    Public Shared ReadOnly Exdt_ID As New Column("ID")
    Public Shared ReadOnly Exdt_ExportVendorID As New Column("ExportVendorID")
    Public Shared ReadOnly Exdt_StoreID As New Column("StoreID")
    Public Shared ReadOnly Exdt_ProductID As New Column("ProductID")
    Public Shared ReadOnly Exdt_Code As New Column("Code")
    Public Shared ReadOnly Exdt_UnitID As New Column("UnitID")
    Public Shared ReadOnly Exdt_UnitID2 As New Column("UnitID2")
    Public Shared ReadOnly Exdt_Description As New Column("Description")
    Public Shared ReadOnly Exdt_Note As New Column("Note")
    Public Shared ReadOnly Exdt_Quantity As New Column("Quantity")
    Public Shared ReadOnly Exdt_Quantity2 As New Column("Quantity2")
    Public Shared ReadOnly Exdt_UnitPrice As New Column("UnitPrice")
    Public Shared ReadOnly Exdt_Amount As New Column("Amount")
    Public Shared ReadOnly Exdt_TaxRate As New Column("TaxRate")
    Public Shared ReadOnly Exdt_TaxAmount As New Column("TaxAmount")
    Public Shared ReadOnly Exdt_UpdateTime As New Column("UpdateTime")
    Public Shared ReadOnly Exdt_UserID As New Column("UserID")
    Public Shared ReadOnly Exdt_QtyInven As New Column("QtyInven")
End Class

''' <summary>
''' F (f) is one name in VB: it holds the InnerExportDetail columns and ao, the hidden-string call.
''' ao is not decoded: it gives back the number it is given, as text.
''' </summary>
Public Class F
    Public Const ID As String = "ID"
    Public Const innerExportID As String = "InnerExportID"
    Public Const storeID As String = "StoreID"
    Public Const productID As String = "ProductID"
    Public Const description As String = "Description"
    Public Const Code As String = "Code"
    Public Const note As String = "Note"
    Public Const unitID As String = "UnitID"
    Public Const unitID2 As String = "UnitID2"
    Public Const quantity As String = "Quantity"
    Public Const quantity2 As String = "Quantity2"
    Public Const unitPrice As String = "UnitPrice"
    Public Const unitPrice2 As String = "UnitPrice2"
    Public Const amount As String = "Amount"
    Public Const amount2 As String = "Amount2"
    Public Const taxRate As String = "TaxRate"
    Public Const taxAmount As String = "TaxAmount"
    Public Const taxAmount2 As String = "TaxAmount2"
    Public Const unitCostPrice As String = "UnitCostPrice"
    Public Const costAmount As String = "CostAmount"
    Public Const unitCostPrice2 As String = "UnitCostPrice2"
    Public Const costAmount2 As String = "CostAmount2"
    Public Const updateTime As String = "UpdateTime"
    Public Const userID As String = "UserID"
    Public Const spec As String = "Spec"
    Public Const finishedProductID As String = "FinishedProductID"
    Public Const finishedProductName As String = "FinishedProductName"
    Public Const qtyFinishedProduct As String = "QtyFinishedProduct"
    Public Const productIDParent As String = "productIDParent"
    Public Shared Function ao(ByVal n As Integer) As String
        Return CStr(n)
    End Function
End Class

''' <summary>
''' Decrypt(n) is the same hidden-string call as f.ao: it gives back the number as text.
''' </summary>
Friend Module HiddenStrings
    Friend Function Decrypt(ByVal n As Integer) As String
        Return CStr(n)
    End Function
End Module

''' <summary>
''' Parameter names the DataAccess classes send the voucher fields under.
''' </summary>
Partial Public Class AddCashEntity
    Public Const STR_ID As String = "@ID"
    Public Const STR_Amount As String = "@Amount"
    Public Const STR_DATE As String = "@Date"
    Public Const STR_Description As String = "@Description"
    Public Const STR_Document As String = "@Doccument"
    Public Const STR_Number As String = "@Number"
    Public Const STR_RootID As String = "@RootID"
    Public Const STR_Status As String = "@Status"
    Public Const STR_UpdateTime As String = "@UpdateTime"
    Public Const STR_UserID As String = "@UserID"
    Public Const STR_StoreID As String = "@StoreID"
End Class

Partial Public Class AddCashInBankEntity
    Public Const STR_ID As String = "@ID"
    Public Const STR_Amount As String = "@Amount"
    Public Const STR_DATE As String = "@Date"
    Public Const STR_Description As String = "@Description"
    Public Const STR_Document As String = "@Doccument"
    Public Const STR_Number As String = "@Number"
    Public Const STR_RootID As String = "@RootID"
    Public Const STR_Status As String = "@Status"
    Public Const STR_UpdateTime As String = "@UpdateTime"
    Public Const STR_UserID As String = "@UserID"
    Public Const STR_StoreID As String = "@StoreID"
    Public Const STR_BankID As String = "@BankID"
    Public Const STR_BankName As String = "@BankName"
End Class

Partial Public Class AddDebitCustomerEntity
    Public Const STR_ID As String = "@ID"
    Public Const STR_Amount As String = "@Amount"
    Public Const STR_DATE As String = "@Date"
    Public Const STR_Description As String = "@Description"
    Public Const STR_Document As String = "@Doccument"
    Public Const STR_Number As String = "@Number"
    Public Const STR_RootID As String = "@RootID"
    Public Const STR_Status As String = "@Status"
    Public Const STR_UpdateTime As String = "@UpdateTime"
    Public Const STR_UserID As String = "@UserID"
    Public Const STR_StoreID As String = "@StoreID"
    Public Const STR_CustomerID As String = "@CustomerID"
    Public Const STR_ObjectName As String = "@ObjectName"
    Public Const STR_ObjectAddress As String = "@ObjectAddress"
End Class

Partial Public Class AddDebitEmployeeEntity
    Public Const STR_ID As String = "@ID"
    Public Const STR_Amount As String = "@Amount"
    Public Const STR_DATE As String = "@Date"
    Public Const STR_Description As String = "@Description"
    Public Const STR_Document As String = "@Doccument"
    Public Const STR_Number As String = "@Number"
    Public Const STR_RootID As String = "@RootID"
    Public Const STR_Status As String = "@Status"
    Public Const STR_UpdateTime As String = "@UpdateTime"
    Public Const STR_UserID As String = "@UserID"
    Public Const STR_StoreID As String = "@StoreID"
    Public Const STR_ObjectID As String = "@ObjectID"
    Public Const STR_ObjectName As String = "@ObjectName"
    Public Const STR_ObjectAddress As String = "@ObjectAddress"
End Class
