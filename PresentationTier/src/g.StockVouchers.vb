''' <summary>
''' Named constants of class g that the stock-voucher forms (frmExportTransfer, frmExportVendor,
''' frmImExportDirect, frmInnerExport, frmInnerExport2) use: form states, the detail table's column
''' names as the database returns them, message texts and print keys.
''' </summary>
Partial Public Class g
    ' Form states; the forms compare them after ToUpper.
    Public Const mcnAddNew As String = "ADDNEW"
    Public Const mcnEdit As String = "EDIT"
    Public Const mcnView As String = "VIEW"
    Public Const mcnXoaTam As String = "XOATAM"

    ' Columns of the stock transfer lines (StockTransferDetail).
    Public Const ProductIDcode As String = "ProductID"
    Public Const Code As String = "Code"
    Public Const ImportStore As String = "ImportStore"
    Public Const ExportStore As String = "ExportStore"
    Public Const DescriptionOrder As String = "Description"
    Public Const UnitID As String = "UnitID"
    Public Const UnitID2 As String = "UnitID2"
    Public Const Quantity As String = "Quantity"
    Public Const Quantity2 As String = "Quantity2"
    Public Const UnitPrice As String = "UnitPrice"
    Public Const Amount As String = "Amount"

    ' Message texts (the second argument of mShowMessage is the kind of box).
    Public Const mcnDaySoHuan As String = "The day "
    Public Const mcnDaKhoaSo As String = " is closed."
    Public Const mcnKhongThemHoacXoaDuocSoLieu As String = " is closed: nothing can be added or deleted."
    Public Const mcnChacChanXoa As String = "DELETE"
    Public Const mcnTitleChacChanXoa As String = SMmodule.SMmodule.mCONST_YESNO
    Public Const mcnKhauTruThanhToanCuaPhieuThuTien As String = "Delete the voucher"
    Public Const mcnKhongPhepDeTrongCot As String = "EMPTY_COLUMN"
    Public Const mcnKhongPhepDeTrongCotTitle As String = SMmodule.SMmodule.mCONST_WARN
    Public Const mcnCanBoViTriTrong As String = "Both stores of a line must be filled in."
    Public Const mcnSoPhieuChiDaDuocSuDung As String = "NUMBER_USED"
    Public Const mcnSoDaDuocSuDung As String = SMmodule.SMmodule.mCONST_WARN
    Public Const mcnSoPhieu As String = "The voucher number "
    Public Const mcnDaDuocSuDungLaBanKhongTheLuu As String = " is taken; the voucher gets a new number."

    ' Print keys of frmPrintGeneral: the stock transfer is its "adjuststock" voucher.
    Public Const mcnXuatKho_nvb As String = "adjuststock"
    Public Const mcnBillInventoryTrasfer As String = "adjuststock"
End Class
