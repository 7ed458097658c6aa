-- 02_seed.sql: the rows the program needs to start and run.
SET NAMES utf8mb4;

-- The first user: admin / admin.  passWord is Utility.EncryptMD5("admin", "Elbeza") (SMcommon,
-- key = SMmodule's mKey, as frmLogin encrypts it), computed by running the program's own
-- SMcommon.dll: New SMcommon.Utility().EncryptMD5("admin", "Elbeza") = "rgmfw8MtiG8=".
INSERT INTO `Users` (`userID`, `userName`, `passWord`, `IsEditCode`, `isHidePrice`) VALUES
  ('admin', 'Administrator', 'rgmfw8MtiG8=', 1, 0);

-- frmLogin would create this row at the first login (ID = user ID in upper case).
INSERT INTO `Employee` (`ID`, `Name`) VALUES ('ADMIN', 'Administrator');

-- A store, and the admin's primary store (frmLogin: mStoreID).
INSERT INTO `Store` (`ID`, `Name`, `Address`, `Note`, `Tel`, `IsDefault`, `Sign`) VALUES
  ('CH01', 'Cửa hàng chính', '', '', '', 1, 'CH');
INSERT INTO `User_Store` (`UserID`, `StoreID`, `IsPrimary`) VALUES ('admin', 'CH01', 1);

-- The menu: one row per public method of SMcomponents' Command (`Function` = the method name), under
-- eight top-level menus (Item_Number '0').  ImageButton '1' also puts the item on the toolbar.
INSERT INTO `PARENT_Code` (`AD`, `Item_Number`, `prompt`, `Function`, `TEXT`, `ImageButton`, `ActionValue`) VALUES
  ('01', '0', 'System', '', 1, '0', 0),
  ('0101', '01', 'Users and rights', 'managerUser', 1, '0', 15),
  ('0102', '01', 'Menu', 'systemmenu', 2, '0', 15),
  ('0103', '01', 'Settings', 'frmConfig', 3, '0', 15),
  ('0104', '01', 'Connection', 'frmConnectionInfo', 4, '0', 15),
  ('0105', '01', 'Change password', 'frmChangePassWord', 5, '0', 15),
  ('0106', '01', 'Log in again', 'frmReLogin', 6, '0', 15),
  ('0107', '01', 'Switch language', 'InitializeMainWindow', 7, '0', 15),
  ('0108', '01', 'Logo', 'frmLogo', 8, '0', 15),
  ('0109', '01', 'Register', 'frmRegisterSoftWare', 9, '0', 15),
  ('0110', '01', 'Data to file', 'frmFromDataToFile', 10, '0', 15),
  ('0111', '01', 'Data from file', 'frmFromFileToData', 11, '0', 15),
  ('0112', '01', 'Balances to next month', 'frmBalanceToNextMonth', 12, '0', 15),
  ('0113', '01', 'Balances to next year', 'frmBalanceToNextYear', 13, '0', 15),
  ('0114', '01', 'Close book', 'frmCloseBook', 14, '0', 15),
  ('0115', '01', 'Average price', 'frmUpdateAvgPrice', 15, '0', 15),
  ('0116', '01', 'Renumber vouchers', 'frmSortVoucherNumber', 16, '0', 15),
  ('0117', '01', 'Voucher history', 'frmHistoryVoucher', 17, '0', 15),
  ('0118', '01', 'Recover deleted vouchers', 'frmRecoverVoucherDeleted', 18, '0', 15),
  ('0119', '01', 'Delete data', 'frmDeleteData', 19, '0', 15),
  ('0120', '01', 'Delete all data', 'deleteAllData', 20, '0', 15),
  ('0121', '01', 'Clean data', 'frmCleanData', 21, '0', 15),
  ('0122', '01', 'Exit', 'exitApplication', 22, '1', 15),
  ('0123', '01', 'Quit without asking', 'Quit', 23, '0', 15),
  ('02', '0', 'Lists', '', 2, '0', 0),
  ('0201', '02', 'Areas', 'frmAreaList', 1, '0', 15),
  ('0202', '02', 'Branches', 'frmBranchList', 2, '0', 15),
  ('0203', '02', 'Stores', 'frmStoreList', 3, '0', 15),
  ('0204', '02', 'Units', 'frmUnitList', 4, '0', 15),
  ('0205', '02', 'Categories', 'frmCategoriesList', 5, '0', 15),
  ('0206', '02', 'Products', 'frmProductList', 6, '1', 15),
  ('0207', '02', 'Processing types', 'frmProcessingType', 7, '0', 15),
  ('0208', '02', 'Sale prices by category', 'frmSalePriceByCategories', 8, '0', 15),
  ('0209', '02', 'Product sale prices', 'frmProductSalePrice', 9, '0', 15),
  ('0210', '02', 'Customers', 'frmCustomerList', 10, '1', 15),
  ('0211', '02', 'Contractors', 'frmContractorList', 11, '0', 15),
  ('0212', '02', 'Vendors', 'frmVendorList', 12, '0', 15),
  ('0213', '02', 'Employees', 'frmEmployeeList', 13, '0', 15),
  ('0214', '02', 'Banks', 'frmBankList', 14, '0', 15),
  ('0215', '02', 'Expenses', 'frmExpenseList', 15, '0', 15),
  ('0216', '02', 'Incomes', 'frmIncomeList', 16, '0', 15),
  ('0217', '02', 'Closed dates', 'frmCloseDateList', 17, '0', 15),
  ('03', '0', 'Sales', '', 3, '0', 0),
  ('0301', '03', 'Quotation', 'frmQuotation', 1, '0', 15),
  ('0302', '03', 'Order', 'frmOrder', 2, '0', 15),
  ('0303', '03', 'Sale', 'frmExport', 3, '1', 15),
  ('0304', '03', 'Sale by weight', 'frmExport2', 4, '0', 15),
  ('0305', '03', 'Sale return', 'frmSaleReturn', 5, '0', 15),
  ('0306', '03', 'Inner export', 'frmInnerExport', 6, '0', 15),
  ('0307', '03', 'Inner export 2', 'frmInnerExport2', 7, '0', 15),
  ('0308', '03', 'Look up sales', 'frmLookupSale', 8, '0', 15),
  ('0309', '03', 'Delivery reminder', 'frmRemindDelivery', 9, '0', 15),
  ('04', '0', 'Purchases', '', 4, '0', 0),
  ('0401', '04', 'Vendor order', 'frmOrderVendor', 1, '0', 15),
  ('0402', '04', 'Import', 'frmImport', 2, '1', 15),
  ('0403', '04', 'Return to vendor', 'frmExportVendor', 3, '0', 15),
  ('0404', '04', 'Direct import/export', 'frmImExportDirect', 4, '0', 15),
  ('0405', '04', 'Import reminder', 'frmRemindImport', 5, '0', 15),
  ('05', '0', 'Stock', '', 5, '0', 0),
  ('0501', '05', 'Opening stock', 'frmInventories', 1, '0', 15),
  ('0502', '05', 'Adjust inventory', 'frmAdjustInventory', 2, '0', 15),
  ('0503', '05', 'Stock transfer', 'frmExportTransfer', 3, '0', 15),
  ('0504', '05', 'Query inventory', 'frmQueryInventory', 4, '0', 15),
  ('06', '0', 'Cash and bank', '', 6, '0', 0),
  ('0601', '06', 'Receipt', 'frmReceipt', 1, '1', 15),
  ('0602', '06', 'Payment', 'frmPayment', 2, '1', 15),
  ('0603', '06', 'Bank receipt', 'frmReceiptBank', 3, '0', 15),
  ('0604', '06', 'Bank payment', 'frmPaymentBank', 4, '0', 15),
  ('0605', '06', 'Opening cash', 'frmAddCash', 5, '0', 15),
  ('0606', '06', 'Opening bank balance', 'frmAddCashInBank', 6, '0', 15),
  ('0607', '06', 'Income voucher', 'frmIncomeVoucher', 7, '0', 15),
  ('0608', '06', 'Customer debt', 'frmAddDebitCustomer', 8, '0', 15),
  ('0609', '06', 'Vendor debt', 'frmAddDebitVendor', 9, '0', 15),
  ('0610', '06', 'Employee debt', 'frmAddDebitEmployee', 10, '0', 15),
  ('0611', '06', 'Receivable balances', 'frmReceivableBalance', 11, '0', 15),
  ('0612', '06', 'Payable balances', 'frmPayableBalance', 12, '0', 15),
  ('07', '0', 'Reports', '', 7, '0', 0),
  ('0701', '07', 'Inventory summary', 'frmInventorySummary', 1, '1', 15),
  ('0702', '07', 'Inventory detail', 'frmInventoryDetail', 2, '0', 15),
  ('0703', '07', 'Sale summary', 'frmSaleSummaryBook', 3, '0', 15),
  ('0704', '07', 'Sale detail', 'frmSaleDetailBook', 4, '0', 15),
  ('0705', '07', 'Inner sale summary', 'frmInnerSaleSummaryBook', 5, '0', 15),
  ('0706', '07', 'Inner sale detail', 'frmInnerSaleDetailBook', 6, '0', 15),
  ('0707', '07', 'Slow-selling products', 'frmProductSaleSlow', 7, '0', 15),
  ('0708', '07', 'Import summary', 'frmImportSummaryBook', 8, '0', 15),
  ('0709', '07', 'Import detail', 'frmImportDetailBook', 9, '0', 15),
  ('0710', '07', 'Receivable summary', 'frmReceivableSummaryBook', 10, '0', 15),
  ('0711', '07', 'Receivable detail', 'frmReceivableDetailBook', 11, '0', 15),
  ('0712', '07', 'Retail customer receivables', 'frmReceivableCustomerRetailBook', 12, '0', 15),
  ('0713', '07', 'Old customer debts', 'frmOldDebt_Customer', 13, '0', 15),
  ('0714', '07', 'Payable summary', 'frmPayableSummaryBook', 14, '0', 15),
  ('0715', '07', 'Payable detail', 'frmPayableDetailBook', 15, '0', 15),
  ('0716', '07', 'Old vendor debts', 'frmOldDebt_Vendor', 16, '0', 15),
  ('0717', '07', 'Cash book', 'frmCashBook', 17, '0', 15),
  ('0718', '07', 'Bank book', 'frmCashInBank', 18, '0', 15),
  ('0719', '07', 'Journal', 'frmJournalBook', 19, '0', 15),
  ('0720', '07', 'Journal 2', 'frmJournalBook2', 20, '0', 15),
  ('0721', '07', 'Income statement', 'frmIncomeStatement', 21, '0', 15),
  ('0722', '07', 'Income statement by date', 'frmIncomeStatement_Date', 22, '0', 15),
  ('0723', '07', 'Apportioned cost summary', 'frmApportionCostSummaryBook', 23, '0', 15),
  ('0724', '07', 'Apportioned cost detail', 'frmApportionCostDetailBook', 24, '0', 15),
  ('0725', '07', 'Apportioned cost by product', 'frmApportionCostDetailBook_Product', 25, '0', 15),
  ('0726', '07', 'Expense summary', 'frmExpenseSummaryBook', 26, '0', 15),
  ('0727', '07', 'Expense detail', 'frmExpenseDetail', 27, '0', 15),
  ('0728', '07', 'Advance summary', 'frmAdvanceSummaryBook', 28, '0', 15),
  ('0729', '07', 'Advance detail', 'frmAdvanceDetailBook', 29, '0', 15),
  ('0730', '07', 'Income voucher summary', 'frmIncomeVoucherSummary', 30, '0', 15),
  ('0731', '07', 'Income voucher detail', 'frmIncomeVoucherDetail', 31, '0', 15),
  ('0732', '07', 'Contractor sales', 'frmContractorSaleSummaryBook', 32, '0', 15),
  ('0733', '07', 'Contractor payments summary', 'frmContractorPaidSummaryBook', 33, '0', 15),
  ('0734', '07', 'Contractor payments detail', 'frmContractorPaidDetailBook', 34, '0', 15),
  ('08', '0', 'Help', '', 8, '0', 0),
  ('0801', '08', 'Help', 'help', 1, '0', 15),
  ('0802', '08', 'About', 'frmAbout', 2, '0', 15);

-- The admin sees every item with every right (1 add + 2 delete + 4 edit + 8 print).
INSERT INTO `PARENT_Language` (`CODE`, `AD`, `Status`, `RightValue`)
SELECT 'admin', `AD`, 0, 15 FROM `PARENT_Code`;

INSERT INTO `Rights` (`ItemID`, `ItemName`, `Value`) VALUES
  ('ADD', 'Thêm', 1), ('DELETE', 'Xóa', 2), ('EDIT', 'Sửa', 4), ('PRINT', 'In', 8);

-- Settings the code reads by literal name.  The company rows are what Rpt_CompanyInfo returns.
-- The voucher-number keys are set so that numbers get no store sign (the value that switches
-- the sign on is in the Description).
INSERT INTO `Config` (`Name`, `Value`, `Description`, `Target`, `UserID`, `UpdateTime`) VALUES
  ('Ten_Cong_Ty', 'Công ty Demo', 'Tên công ty', 'Báo cáo, màn hình chính', 'admin', NOW()),
  ('Ten_Don_Vi_Chu_Quan', '', 'Tên đơn vị chủ quản', 'Báo cáo', 'admin', NOW()),
  ('Ten_Giam_Doc', '', 'Tên giám đốc', 'Báo cáo', 'admin', NOW()),
  ('Ten_Ke_Toan_Truong', '', 'Tên kế toán trưởng', 'Báo cáo', 'admin', NOW()),
  ('Ten_Lap_Bieu', '', 'Tên người lập biểu', 'Báo cáo', 'admin', NOW()),
  ('Quan_Huyen', '', 'Quận huyện', 'Báo cáo', 'admin', NOW()),
  ('Tinh_Thanh', '', 'Tỉnh thành', 'Báo cáo', 'admin', NOW()),
  ('Ten_Co_Quan_Thue', '', 'Tên cơ quan thuế', 'Báo cáo', 'admin', NOW()),
  ('Dia_Chi', '1 Đường Demo', 'Địa chỉ', 'Báo cáo', 'admin', NOW()),
  ('Dien_Thoai', '000000000', 'Điện thoại', 'Báo cáo', 'admin', NOW()),
  ('Email', '', 'Email', 'Báo cáo', 'admin', NOW()),
  ('Fax', '', 'Fax', 'Báo cáo', 'admin', NOW()),
  ('WebSite', '', 'Website', 'Báo cáo', 'admin', NOW()),
  ('Ten_Thu_Quy', '', 'Tên thủ quỹ', 'Báo cáo', 'admin', NOW()),
  ('Ten_Thu_Kho', '', 'Tên thủ kho', 'Báo cáo', 'admin', NOW()),
  ('Logo', '', 'Logo', 'Báo cáo', 'admin', NOW()),
  ('Ma_So_Thue', '', 'Mã số thuế', 'Báo cáo', 'admin', NOW()),
  ('Nganh_Nghe_Kinh_Doanh', '', 'Ngành nghề kinh doanh', 'Báo cáo', 'admin', NOW()),
  ('So_Tai_Khoan', '', 'Số tài khoản', 'Báo cáo', 'admin', NOW()),
  ('Dau_Cach_Thap_Phan', ',', 'Dấu cách thập phân', 'Số', 'admin', NOW()),
  ('Dau_Cach_Phan_Nghin', '.', 'Dấu cách phần nghìn', 'Số', 'admin', NOW()),
  ('283101', '0', 'Số phiếu xuất có ký hiệu cửa hàng: 38', 'Phiếu xuất', 'admin', NOW()),
  ('Số phiếu thu', '0', 'Số phiếu thu khác có ký hiệu cửa hàng: ID', 'Phiếu thu khác', 'admin', NOW()),
  ('vphm', '0', 'Số phiếu xuất nội bộ có ký hiệu cửa hàng: vphm2', 'Phiếu xuất nội bộ', 'admin', NOW()),
  ('SMSETCURY', '0', 'Số phiếu nợ khách hàng có ký hiệu cửa hàng: ADDNO4', 'Nợ khách hàng', 'admin', NOW()),
  ('IsSignStore', '0', 'Số phiếu nhập có ký hiệu cửa hàng: 1', 'Phiếu nhập', 'admin', NOW()),
  ('Sign_Store_Off', '0', 'Số phiếu trả nhà cung cấp có ký hiệu cửa hàng: 1', 'Phiếu trả nhà cung cấp', 'admin', NOW()),
  ('SIGN_SHOW_ON_WAREHOUSE', 'FALSE', 'Số phiếu xuất nội bộ có ký hiệu kho: TRUE', 'Phiếu xuất nội bộ', 'admin', NOW()),
  ('QuotationSign', '0', 'Số báo giá có ký hiệu cửa hàng: 1', 'Báo giá', 'admin', NOW());

-- Texts of common buttons (the program looks a control's Name up, upper-cased); no icon files.
INSERT INTO `ControlText` (`Name`, `VnText`, `EnText`, `File1`, `File2`) VALUES
  ('btnAdd', 'Thêm', 'Add', '', ''),
  ('btnEdit', 'Sửa', 'Edit', '', ''),
  ('btnDelete', 'Xóa', 'Delete', '', ''),
  ('btnSave', 'Lưu', 'Save', '', ''),
  ('btnCancel', 'Hủy', 'Cancel', '', ''),
  ('btnPrint', 'In', 'Print', '', ''),
  ('btnSearch', 'Tìm', 'Search', '', ''),
  ('btnReload', 'Nạp lại', 'Reload', '', ''),
  ('btnExit', 'Thoát', 'Exit', '', '');

-- Voucher types (ExportTypeID / ImportTypeID are Integers).
INSERT INTO `ExportType` (`ID`, `Name`, `Note`) VALUES
  (1, 'Xuất bán hàng', 'Sale'), (2, 'Xuất khác', 'Other export');
INSERT INTO `ImportType` (`ID`, `Name`, `Note`) VALUES
  (1, 'Nhập mua hàng', 'Purchase'), (2, 'Nhập hàng bán bị trả lại', 'Sale return'), (3, 'Nhập khác', 'Other import');
