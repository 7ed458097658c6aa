-- 48_prints_purchase_cash.sql: what the purchase and cash voucher forms (frmImport,
-- frmOrderVendor, frmReceipt, frmReceiptBank, frmPaymentBank) read and no other file holds: the
-- settings their Load reads by a named key (ConfigBus.GetItemByKey(key).Value; a key without its
-- row stops the form's Load), whether the store's sign goes into their voucher numbers.  Value '0'
-- leaves the sign out, as 02_seed.sql does for the other vouchers; the value that puts it in is in
-- the Description.
SET NAMES utf8mb4;

INSERT IGNORE INTO `Config` (`Name`, `Value`, `Description`, `Target`, `UserID`, `UpdateTime`) VALUES
  ('PaymentBankSign', '0', 'Số phiếu chi ngân hàng có ký hiệu cửa hàng: 1', 'Phiếu chi ngân hàng', 'admin', NOW()),
  ('OrderVendorSign', '0', 'Số đơn đặt hàng nhà cung cấp có ký hiệu cửa hàng: OrderVendorSign', 'Đơn đặt hàng nhà cung cấp', 'admin', NOW()),
  ('ReceiptSign', '0', 'Số phiếu thu có ký hiệu cửa hàng: SelectStore', 'Phiếu thu', 'admin', NOW());
