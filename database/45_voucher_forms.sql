-- 45_voucher_forms.sql: the settings the small voucher forms read when they open
-- (ConfigBus.GetItemByKey(key).Value; a key without its row stops the form's Load): whether the
-- store's sign goes into the voucher numbers of frmAddCash (InvoiceNumberConfig), frmAddCashInBank
-- (lblSalesPrefix) and frmAddDebitEmployee (TYPE_STORE_CONFIG_ID).  Their value '0' leaves it out,
-- as 02_seed.sql does for the other vouchers; the value that puts it in is in the Description.
-- The prints of these vouchers (frmPrintGeneral -> Rpt_*) are in 41_reports.sql.
SET NAMES utf8mb4;

INSERT IGNORE INTO `Config` (`Name`, `Value`, `Description`, `Target`, `UserID`, `UpdateTime`) VALUES
  ('InvoiceNumberConfig', '0', 'Số phiếu nộp tiền có ký hiệu cửa hàng: Thêm h\\F3a \\1A1n', 'Nộp tiền mặt', 'admin', NOW()),
  ('lblSalesPrefix', '0', 'Số phiếu nộp tiền ngân hàng có ký hiệu cửa hàng: 1', 'Nộp tiền ngân hàng', 'admin', NOW()),
  ('TYPE_STORE_CONFIG_ID', '0', 'Số phiếu nợ nhân viên có ký hiệu cửa hàng: Them', 'Nợ nhân viên', 'admin', NOW());
