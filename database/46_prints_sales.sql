-- 46_prints_sales.sql: what the sales voucher forms (frmExport, frmExport2, frmOrder,
-- frmQuotation, frmSaleReturn) need from the database beyond 20_vouchers.sql.
-- Their prints, Rpt_Export, Rpt_Order, Rpt_Quotation and Rpt_SaleReturn, stand with the other
-- voucher prints of frmPrintGeneral in 41_reports.sql.
-- Rows the forms read:
--  * export type 3: Command opens the sales invoice list with type 3 for frmExport2, which takes
--    the type's name for the voucher number (type 1 is frmExport's);
--  * configuration key OrderSign: frmOrder's start reads whether an order's number carries the
--    store's sign ("1"), as frmQuotation reads QuotationSign.
INSERT IGNORE INTO `ExportType` (`ID`, `Name`, `Note`) VALUES
  (3, 'Xuất bán hàng 2', 'Sale (second invoice form)');
INSERT IGNORE INTO `Config` (`Name`, `Value`, `Description`, `Target`, `UserID`, `UpdateTime`) VALUES
  ('OrderSign', '0', 'Số đơn hàng có ký hiệu cửa hàng: 1', 'Đơn hàng', 'admin', NOW());
