''' <summary>
''' Names the Bus classes send to the procedures: action names (the value of @Action/@ActionMode),
''' parameter names ("@" and the parameter name) and the TableName given to the tables they return.
''' An action name or table name is the member's own name.
''' </summary>
Friend Class MyConst
    Public Const GET_ACTION As String = "GET_ACTION"
    Public Const GET_LIST_STATUS As String = "GET_LIST_STATUS"
    Public Const LIST_BY_MONTH_YEAR As String = "LIST_BY_MONTH_YEAR"
    Public Const GET_ITEM_BY_KEY As String = "GET_ITEM_BY_KEY"
    Public Const ExistNumber As String = "ExistNumber"
    Public Const ADD_NEW As String = "ADD_NEW"
    Public Const UPDATE As String = "UPDATE"
    Public Const SAVE As String = "SAVE"
    Public Const DELETE As String = "DELETE"
    Public Const UPDATE_STATUS As String = "UPDATE_STATUS"
    Public Const GET_NEW_NUMBER As String = "GET_NEW_NUMBER"
    Public Const LIST_IN_TIME_PERIOD As String = "LIST_IN_TIME_PERIOD"
    Friend Class HistoryVoucher
        Public Const ListAll As String = "ListAll"
        Public Const ListReceipt As String = "ListReceipt"
        Public Const ListPayment As String = "ListPayment"
        Public Const ListImport As String = "ListImport"
        Public Const ListExport As String = "ListExport"
        Public Const ListOrder As String = "ListOrder"
        Public Const ListAddDebitVendor As String = "ListAddDebitVendor"
        Public Const ListAddDebitCustomer As String = "ListAddDebitCustomer"
        Public Const ListSaleReturn As String = "ListSaleReturn"
        Public Const ListExportVendor As String = "ListExportVendor"
        Public Const ListVoucherModifyByRootID_TableName As String = "ListVoucherModifyByRootID_TableName"
    End Class
    Friend Class ImExportDirect
        Public Const Add As String = "Add"
        Public Const Delete As String = "Delete"
        Public Const FirstCode As String = "FirstCode"
        Public Const GetData As String = "GetData"
        Public Const GetDataForExportVendor As String = "GetDataForExportVendor"
        Public Const GetExportVendorID As String = "GetExportVendorID"
        Public Const GetNewNumberImExportDirect As String = "GetNewNumberImExportDirect"
        Public Const IsExistNumber As String = "IsExistNumber"
        Public Const ListActive As String = "ListActive"
        Public Const ListAll As String = "ListAll"
        Public Const ListByMonth_Year As String = "ListByMonth_Year"
        Public Const ListForApportion As String = "ListForApportion"
        Public Const ListInTimePeriod As String = "ListInTimePeriod"
        Public Const Save As String = "Save"
        Public Const SearchAll As String = "SearchAll"
        Public Const SearchByDate As String = "SearchByDate"
        Public Const SearchByDescription As String = "SearchByDescription"
        Public Const SearchByDetailDescription As String = "SearchByDetailDescription"
        Public Const SearchByDetailMoney As String = "SearchByDetailMoney"
        Public Const SearchByObjectName As String = "SearchByObjectName"
        Public Const SearchByTotal As String = "SearchByTotal"
        Public Const Update As String = "Update"
        Public Const UpdateOrderVendorID As String = "UpdateOrderVendorID"
        Public Const UpdateStatus As String = "UpdateStatus"
        Public Const UpdateStatusByRootID As String = "UpdateStatusByRootID"
    End Class
    Friend Class SqlParamvalue
        Public Const ID As String = "@ID"
        Public Const ImExportDirectTypeID As String = "@ImExportDirectTypeID"
        Public Const ImExportDirect_Number As String = "@Number"
        Public Const Month As String = "@Month"
        Public Const Year As String = "@Year"
        Public Const NewOrderVendorID As String = "@NewOrderVendorID"
        Public Const OrderVendorID As String = "@OrderVendorID"
        Public Const RootID As String = "@RootID"
        Public Const VendorID As String = "@VendorID"
        Public Const fromDate As String = "@FromDate"
        Public Const toDate As String = "@ToDate"
        Public Const strSearch As String = "@strSearch"
        Public Const tableName As String = "@tableName"
    End Class
    Friend Class Table
        Public Const ImExportDirect As String = "ImExportDirect"
    End Class
End Class

Friend Class SqlMapping
    Public Const GET_LIST As String = "GET_LIST"
    Public Const ADD_NEW As String = "ADD_NEW"
    Public Const UPDATE_DATA As String = "UPDATE_DATA"
    Public Const SAVE_DATA As String = "SAVE_DATA"
    Public Const DELETE_DATA As String = "DELETE_DATA"
    Public Const SEARCH_BY_ID As String = "SEARCH_BY_ID"
    Public Const SEARCH_BY_NAME As String = "SEARCH_BY_NAME"
    Public Const SEARCH_BY_ADDRESS As String = "SEARCH_BY_ADDRESS"
    Public Const SEARCH_BY_TEL As String = "SEARCH_BY_TEL"
    Public Const SEARCH_BY_TAXCODE As String = "SEARCH_BY_TAXCODE"
    Public Const CUSTOMER_GET_BY_KEY As String = "CUSTOMER_GET_BY_KEY"
    Public Const CUSTOMER_GET_BY_STOREID As String = "CUSTOMER_GET_BY_STOREID"
    Public Const CUSTOMER_GET_BY_USERID As String = "CUSTOMER_GET_BY_USERID"
    Public Const CUSTOMER_LIST As String = "CUSTOMER_LIST"
    Public Const CUSTOMER_DELETE_TEMP As String = "CUSTOMER_DELETE_TEMP"
    Public Const CUSTOMER_TEMP_TO_CUSTOMER As String = "CUSTOMER_TEMP_TO_CUSTOMER"
    Public Const EMPLOYEE_GET_BY_KEY As String = "EMPLOYEE_GET_BY_KEY"
    Public Const EXPENSE_GET_BY_KEY As String = "EXPENSE_GET_BY_KEY"
    Public Const CUSTOMER_TABLENAME As String = "CUSTOMER_TABLENAME"
    Public Const EMPLOYEE_TABLENAME As String = "EMPLOYEE_TABLENAME"
    Public Const COMMON_TABLENAME_EXPENSE As String = "COMMON_TABLENAME_EXPENSE"
    Public Const CUSTOMER_STOREID As String = "@StoreID"
    Public Const USER_USERID As String = "@UserID"
    Public Const CUSTOMER_AREAID As String = "@AreaID"
End Class

Friend Class CommandText
    Public Const GetAll As String = "GetAll"
    Public Const GetAllByStatus As String = "GetAllByStatus"
    Public Const ListByMonthYear As String = "ListByMonthYear"
    Public Const GetItemByList As String = "GetItemByList"
    Public Const IsExist As String = "IsExist"
    Public Const AddNew As String = "AddNew"
    Public Const Update As String = "Update"
    Public Const Save As String = "Save"
    Public Const Delete As String = "Delete"
    Public Const UpdateStatus As String = "UpdateStatus"
    Public Const UpdateStatusByRoodID As String = "UpdateStatusByRoodID"
    Public Const UpdateExportID As String = "UpdateExportID"
    Public Const GetNewNum As String = "GetNewNum"
    Public Const ListInTimePeriod As String = "ListInTimePeriod"
    Public Const ListByYear As String = "ListByYear"
    Public Const SearchByID As String = "SearchByID"
    Public Const SearchByName As String = "SearchByName"
    Public Const listByYear_StoreID As String = "listByYear_StoreID"
End Class

Friend Class ColumnNames
    Public Const MonthID As String = "@Month"
    Public Const YearID As String = "@Year"
    Public Const UserID As String = "@UserID"
    Public Const StoreID As String = "@StoreID"
    Public Const Number As String = "@Number"
    Public Const ExportID As String = "@ExportID"
    Public Const NewExportID As String = "@NewExportID"
    Public Const FromDate As String = "@FromDate"
    Public Const ToDate As String = "@ToDate"
    Public Const StrSearch As String = "@StrSearch"
End Class

Friend Class SqlAction
    Public Const GetAll As String = "GetAll"
    Public Const GetByKey As String = "GetByKey"
    Public Const AddNew As String = "AddNew"
    Public Const Update As String = "Update"
    Public Const Save As String = "Save"
    Public Const Delete As String = "Delete"
    Public Const searchByID As String = "searchByID"
    Public Const searchByName As String = "searchByName"
    Public Const searchByAddress As String = "searchByAddress"
    Public Const searchByTel As String = "searchByTel"
    Public Const searchByTaxCode As String = "searchByTaxCode"
    Public Const List_Vendor_By_UserID As String = "List_Vendor_By_UserID"
    Public Const List_Vendor_By_VendorID As String = "List_Vendor_By_VendorID"
    Public Const List_Store_By_StoreID As String = "List_Store_By_StoreID"
    Public Const Delete_Vendor_Store As String = "Delete_Vendor_Store"
    Public Const DeleteVendorTemp As String = "DeleteVendorTemp"
    Public Const VendorTempToVendor As String = "VendorTempToVendor"
    Public Const ListForExportExcel As String = "ListForExportExcel"
End Class

Friend Class Sql_Ent_Sql_Param
    Public Const userID As String = "@UserID"
    Public Const VendorID As String = "@VendorID"
    Public Const StoreID As String = "@StoreID"
End Class

Friend Class sp_AddCash
    Public Const GetList As String = "GetList"
    Public Const GetListActive As String = "GetListActive"
    Public Const ListByMonthYear As String = "ListByMonthYear"
    Public Const GetItemByKey As String = "GetItemByKey"
    Public Const Is_Exist_Number As String = "Is_Exist_Number"
    Public Const AddNew As String = "AddNew"
    Public Const Update As String = "Update"
    Public Const Save As String = "Save"
    Public Const Delete As String = "Delete"
    Public Const UpdateStatus As String = "UpdateStatus"
    Public Const GetNewNumber As String = "GetNewNumber"
    Public Const ListInTimePeriod As String = "ListInTimePeriod"
End Class

Friend Class sp_AddCashInBank
    Public Const GetList As String = "GetList"
    Public Const GetListActive As String = "GetListActive"
    Public Const ListByMonthYear As String = "ListByMonthYear"
    Public Const GetItemByKey As String = "GetItemByKey"
    Public Const Is_Exist_Number As String = "Is_Exist_Number"
    Public Const AddNew As String = "AddNew"
    Public Const Update As String = "Update"
    Public Const Save As String = "Save"
    Public Const Delete As String = "Delete"
    Public Const UpdateStatus As String = "UpdateStatus"
    Public Const GetNewNumber As String = "GetNewNumber"
    Public Const ListInTimePeriod As String = "ListInTimePeriod"
End Class

Friend Class ConstAddDebitCustomer
    Public Const ADDDEBITCUSTOMER_TABLE As String = "ADDDEBITCUSTOMER_TABLE"
    Public Const COL_MONTH As String = "@Month"
    Public Const COL_YEAR As String = "@Year"
    Public Const COL_USERID As String = "@UserID"
    Public Const COL_NUMBER As String = "@Number"
    Public Const COL_STOREID As String = "@StoreID"
    Public Const COL_FROM_DATE As String = "@FromDate"
    Public Const COL_TO_DATE As String = "@ToDate"
End Class

Friend Class ConstAddDebitEmployee
    Public Const ADDDEBITEMPLOYEE_TABLE As String = "ADDDEBITEMPLOYEE_TABLE"
    Public Const COL_MONTH As String = "@Month"
    Public Const COL_YEAR As String = "@Year"
    Public Const COL_USERID As String = "@UserID"
    Public Const COL_NUMBER As String = "@Number"
    Public Const COL_STOREID As String = "@StoreID"
    Public Const COL_FROM_DATE As String = "@FromDate"
    Public Const COL_TO_DATE As String = "@ToDate"
End Class

''' <summary>
''' GetRes(n) is a hidden-string call: it is not decoded and gives back the number as text.
''' </summary>
Friend Module HiddenStrings
    Friend Function GetRes(ByVal n As Integer) As String
        Return CStr(n)
    End Function
End Module

Partial Public Class AddCashBus
    Private Const key_AddCash_number As String = "@Number"
    Private Const key_AddCash_month As String = "@Month"
    Private Const key_AddCash_year As String = "@Year"
    Private Const key_AddCash_StoreID As String = "@StoreID"
    Private Const key_AddCash_FromDate As String = "@FromDate"
    Private Const key_AddCash_ToDate As String = "@ToDate"
    Private Const key_AddCash_UserID As String = "@UserID"
    Private Const table_AddCash As String = "table_AddCash"
End Class

Partial Public Class AddCashInBankBus
    Private Const key_AddCashInBank_number As String = "@Number"
    Private Const key_AddCashInBank_month As String = "@Month"
    Private Const key_AddCashInBank_year As String = "@Year"
    Private Const key_AddCashInBank_StoreID As String = "@StoreID"
    Private Const key_AddCashInBank_FromDate As String = "@FromDate"
    Private Const key_AddCashInBank_ToDate As String = "@ToDate"
    Private Const key_AddCashInBank_UserID As String = "@UserID"
    Private Const table_AddCashInBank As String = "table_AddCashInBank"
End Class

Partial Public Class VendorBus
    Private Const str_Vendor As String = "str_Vendor"
End Class

Partial Public Class Vendor_StoreBus
    Private Const str_Vendor_Store As String = "str_Vendor_Store"
End Class

Partial Public Class ProductBus
    Private Const _getListSQL As String = "_getListSQL"
    Private Const _getListByMaterialSQL As String = "_getListByMaterialSQL"
    Private Const _getItemByKeySQL As String = "_getItemByKeySQL"
    Private Const _addNewSQL As String = "_addNewSQL"
    Private Const _updateSQL As String = "_updateSQL"
    Private Const _saveSQL As String = "_saveSQL"
    Private Const _deleteSQL As String = "_deleteSQL"
    Private Const _searchByIDSQL As String = "_searchByIDSQL"
    Private Const _searchByNameSQL As String = "_searchByNameSQL"
    Private Const _listByCategoryIDSQL As String = "_listByCategoryIDSQL"
    Private Const _updatePriceByCategoryIDSQL As String = "_updatePriceByCategoryIDSQL"
    Private Const _updateSalePriceByCategoryIDSQL As String = "_updateSalePriceByCategoryIDSQL"
    Private Const _listForExportExcelSQL As String = "_listForExportExcelSQL"
    Private Const _deleteProductTempSQL As String = "_deleteProductTempSQL"
    Private Const _productTempToProductSQL As String = "_productTempToProductSQL"
    Private Const _tableName As String = "_tableName"
    Private Const _para_ID As String = "@ID"
    Private Const _para_CategoryID As String = "@CategoryID"
    Private Const _para_EditValue1 As String = "@EditValue1"
    Private Const _para_EditValue2 As String = "@EditValue2"
    Private Const _para_UnitID As String = "@UnitID"
    Private Const _para_UnitID2 As String = "@UnitID2"
    Private Const _para_ToDate As String = "@ToDate"
End Class

Partial Public Class ProductSalePriceBus
    Private Const _getListSQL As String = "_getListSQL"
    Private Const _getItemByKeySQL As String = "_getItemByKeySQL"
    Private Const _addNewSQL As String = "_addNewSQL"
    Private Const _updateSQL As String = "_updateSQL"
    Private Const _saveSQL As String = "_saveSQL"
    Private Const _deleteSQL As String = "_deleteSQL"
    Private Const _deleteByCustomerID_DateSQL As String = "_deleteByCustomerID_DateSQL"
    Private Const _listByDateSQL As String = "_listByDateSQL"
    Private Const _listForExcelSQL As String = "_listForExcelSQL"
    Private Const _listByProductIDSQL As String = "_listByProductIDSQL"
    Private Const _deleteProductSalePriceTempSQL As String = "_deleteProductSalePriceTempSQL"
    Private Const _tempToProductSalePriceSQL As String = "_tempToProductSalePriceSQL"
    Private Const _getListDateSQL As String = "_getListDateSQL"
    Private Const _getLastItemByDate_ProductID_CustomerIDSQL As String = "_getLastItemByDate_ProductID_CustomerIDSQL"
    Private Const GetListDateByCustomerIDSQL As String = "GetListDateByCustomerIDSQL"
    Private Const ListTableByCustomerID_DateSQL As String = "ListTableByCustomerID_DateSQL"
    Private Const _tableName As String = "_tableName"
    Private Const _para_customerID As String = "@CustomerID"
    Private Const _para_Date As String = "@Date"
    Private Const _para_Date1 As String = "@Date1"
    Private Const _para_ProductID As String = "@ProductID"
End Class

''' <summary>
''' Columns of the rptReceivableDetailBook result that frmReceivableDetailBook_View reads; the
''' grid binds the same names (DataPropertyName).
''' </summary>
Partial Public Class ReportBus
    Public Const colRpt_ReceivableDetailBook_ID As String = "ID"
    Public Const colRpt_ReceivableDetailBook_IDCode As String = "IDCode"
    Public Const colRpt_ReceivableDetailBook_AccDate As String = "AccDate"
    Public Const colRpt_ReceivableDetailBook_Debit As String = "Debit"
    Public Const colRpt_ReceivableDetailBook_Credit As String = "Credit"
    Public Const colRpt_ReceivableDetailBook_OpenDebit As String = "OpenDebit"
    Public Const colRpt_ReceivableDetailBook_OpenCredit As String = "OpenCredit"
    Public Const colRpt_ReceivableDetailBook_CloseDebit As String = "CloseDebit"
    Public Const colRpt_ReceivableDetailBook_CloseCredit As String = "CloseCredit"
    Public Const colRpt_ReceivableDetailBook_IsTypeCode As String = "IsTypeCode"
End Class
