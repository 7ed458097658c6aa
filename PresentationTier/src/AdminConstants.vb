''' <summary>
''' Named constants that the admin tools use. Values: the column, table and menu names that the
''' database and the other forms use, and plain texts.
''' </summary>
Partial Class frmSortVoucherNumber
    ' Members of the ObjectForComboBox items that fill the month and year combos.
    Private Const NAME_ID As String = "ValueMember"
    Private Const NAME_CODE As String = "TextVN"
    ' Voucher kinds (ID and text of the grid's rows).
    Private Const IDS_SReceipt As String = "Phiếu thu/Receipt"
    Private Const IDS_SReceiptBank As String = "Phiếu thu ngân hàng/Bank receipt"
    Private Const IDS_SPayment As String = "Phiếu chi/Payment"
    Private Const IDS_SPaymentBank As String = "Phiếu chi ngân hàng/Bank payment"
    Private Const IDS_SImport As String = "Phiếu nhập/Import"
    Private Const IDS_SExport As String = "Hóa đơn bán hàng/Sales invoice"
    Private Const IDS_SExportExchange As String = "Hóa đơn bán hàng 2/Sales invoice 2"
    Private Const IDS_SOrder As String = "Đơn đặt hàng/Order"
    Private Const IDS_SOrderCustomer As String = IDS_SOrder
    Private Const IDS_SOrderVendor As String = "Đơn đặt hàng nhà cung cấp/Vendor order"
    Private Const IDS_SStockTransfer As String = "Chuyển kho/Stock transfer"
    Private Const IDS_SInnerExport As String = "Xuất nội bộ/Inner export"
    Private Const IDS_SSaleReturn As String = "Hàng bán trả lại/Sales return"
    Private Const IDS_SExportVendor As String = "Xuất trả nhà cung cấp/Return to vendor"
    Private Const IDS_SIncome As String = "Phiếu thu khác/Income voucher"
    Private Const IDS_SAddDebitVendor As String = "Thêm nợ nhà cung cấp/Vendor debt"
    Private Const IDS_SAddDebitCustomer As String = "Thêm nợ khách hàng/Customer debt"
    Private Const IDS_SAdjustInventory As String = "Điều chỉnh tồn kho/Inventory adjustment"
    Private Const IDS_SuccessAccept As String = "SuccessAccept"
    Private Const IDS_SMessageBoxTitle1 As String = "Thực hiện xong/Done"
End Class

Partial Class frmFromFileToData
    Private Const BACKSLASH As String = "\"

    Private Class EnumType
        Public Const XML As String = ".xml"
    End Class

    Private Class EnumResMessage
        Public Const CHONTHUMUCBACKUPDULIEU As String = "CHONTHUMUCBACKUPDULIEU"
        Public Const CHUYENDULIEUTUFILETHANHCONG As String = "CHUYENDULIEUTUFILETHANHCONG"
    End Class

    Private Class EnumTitleMessageBox
        Public Const WARNING As String = "Chọn thư mục dữ liệu/Choose the data folder"
        Public Const INFORMATION As String = "Chuyển dữ liệu xong/Data loaded"
    End Class

    ''' <summary>
    ''' The file names that frmFromDataToFile writes ("Table_" and the table's TableName), lower
    ''' case and without ".xml". Tables that no file is written for get their own name.
    ''' </summary>
    Private Class EnumTableName
        Public Const baoHongHang As String = "table_baohonghang"
        Public Const bookEntry As String = "table_bookentry"
        Public Const categories As String = "table_categoriestable"
        Public Const config As String = "table_configtable"
        Public Const controlText As String = "table_controltext"
        Public Const customer As String = "table_customer_tablename"
        Public Const employee As String = "table_employee_tablename"
        Public Const export As String = "table_tbl_export"
        Public Const exportDetail As String = "table_export_detail_entity"
        Public Const exportType As String = "table_export_type_entity"
        Public Const hoaDonTaiChinh As String = "table_hoadontaichinh"
        Public Const import As String = "table_import"
        Public Const importDetail As String = "table_table_importdetail"
        Public Const importType As String = "table_table_importtype"
        Public Const inventories As String = "table_inventories"
        Public Const payableBalance As String = "table_payablebalance"
        Public Const payment As String = "table_payment"
        Public Const pictures As String = "table_pictures"
        Public Const product As String = "table__tablename"
        Public Const productDetail As String = "table_productdetail"
        Public Const receipt As String = "table_receipt"
        Public Const receivableBalance As String = "table_receivablebalance"
        Public Const store As String = "table_store"
        Public Const themTienNo As String = "table_themtienno"
        Public Const unit As String = "table_unit"
        Public Const user As String = "table_user"
        Public Const vendor As String = "table_str_vendor"
        Public Const order As String = "table_tablecatalog"
        Public Const orderDetail As String = "table_table"
        Public Const addDebitCustomer As String = "table_adddebitcustomer_table"
        Public Const addDebitVendor As String = "table_adddebitvendor"
        Public Const saleReturn As String = "table_salereturn"
        Public Const saleReturnDetail As String = "table_salereturndetail"
        Public Const exportVendor As String = "table_export_vendor_entity"
        Public Const exportVendorDetail As String = "table_exportvendordetailtable"
        Public Const expense As String = "table_common_tablename_expense"
    End Class
End Class

Partial Class frmHistoryVoucher
    ' Prefix of the two-digit month texts.
    Private Const conMonth As String = "0"
    ' TableName, VoucherCode and VoucherDate: columns of spd_Voucher_History's rows.
    Private Const conTableNameReceipt As String = "receipt"
    Private Const conTableNamePayment As String = "payment"
    Private Const conTableNameImport As String = "import"
    Private Const conTableNameExport As String = "export"
    Private Const conTableNameOrder As String = "orders"
    Private Const conTableNameAddDebitVendor As String = "adddebitvendor"
    Private Const conTableNameAddDebitCustomer As String = "adddebitcustomer"
    Private Const conTableNameSaleReturn As String = "salereturn"
    Private Const conTableNameExportVendor As String = "exportvendor"
    Private Const conVoucherCode As String = "VoucherCode"
    Private Const conVoucherDate As String = "VoucherDate"
    ' The menu's Command of each voucher's entry form, and the mark that opens it read-only.
    Private Const conMenuCodeReceipt As String = "frmReceipt"
    Private Const conMenuCodePayment As String = "frmPayment"
    Private Const conMenuCodeImport As String = "frmImport"
    Private Const conMenuCodeExport As String = "frmExport"
    Private Const conMenuCodeOrder As String = "frmOrder"
    Private Const conMenuCodeAddDebitVendor As String = "frmAddDebitVendor"
    Private Const conMenuCodeAddDebitCustomer As String = "frmAddDebitCustomer"
    Private Const conMenuCodeSaleReturn As String = "frmSaleReturn"
    Private Const conMenuCodeExportVendor As String = "frmExportVendor"
    Private Const conHistoryDetail As String = "HistoryDetail"
    ' Texts of the voucher-kind combo (Vietnamese, English).
    Private Const conVoucherTypeReceiptHasModify As String = "Phiếu thu"
    Private Const conVoucherCodeReceiptHasModify As String = "Receipt"
    Private Const conVoucherTypePaymentHasModify As String = "Phiếu chi"
    Private Const conVoucherCodePaymentHasModify As String = "Payment"
    Private Const conVoucherTypeImportHasModify As String = "Phiếu nhập"
    Private Const conVoucherCodeImportHasModify As String = "Import"
    Private Const conVoucherTypeExportHasModify As String = "Hóa đơn bán hàng"
    Private Const conVoucherCodeExportHasModify As String = "Sales invoice"
    Private Const conVoucherTypeOrderHasModify As String = "Đơn đặt hàng"
    Private Const conVoucherCodeOrder As String = "Order"
    Private Const conVoucherTypeAddDebitVendorHasModify As String = "Thêm nợ nhà cung cấp"
    Private Const conVoucherCodeAddDebitVendorHasModify As String = "Vendor debt"
    Private Const conVoucherTypeAddDebitCustomerHasModify As String = "Thêm nợ khách hàng"
    Private Const conVoucherCodeAddDebitCustomerHasModify As String = "Customer debt"
    Private Const conVoucherTypeSaleReturnHasModify As String = "Hàng bán trả lại"
    Private Const conVoucherCodeSaleReturnHasModify As String = "Sales return"
    Private Const conVoucherTypeExportVendorHasModify As String = "Xuất trả nhà cung cấp"
    Private Const conVoucherCodeExportVendorHasModify As String = "Return to vendor"
    ' Texts of the search combo (Vietnamese, English).
    Private Const SearchFullCd As String = "Số chứng từ"
    Private Const SearchFullEn As String = "Voucher number"
    Private Const SearchByDateCd As String = "Ngày"
    Private Const SearchByDateEn As String = "Date"
    Private Const SearchByCustomerCd As String = "Đối tượng"
    Private Const SearchByCustomerEn As String = "Customer"
    Private Const SearchByMoneyCd As String = "Số tiền"
    Private Const SearchByMoneyEn As String = "Amount"
    Private Const SearchUserCd As String = "Người dùng"
    Private Const SearchUserEn As String = "User"
End Class
