-- 41_reports.sql: the report procedures of the inventory, sales, receivable/payable, journal and
-- reminder reports and look-ups (frmInventorySummary, frmInventoryDetail, frmQueryInventory,
-- frmSaleSummaryBook, frmSaleDetailBook, frmLookupSale, frmReceivable*/frmPayable* books and their
-- _View forms, frmReceivableCustomerRetailBook, frmJournalBook(2), frmOldDebt_*, frmRemindImport,
-- frmProductSaleSlow) and the voucher prints of frmPrintGeneral (Rpt_<voucher>).
-- Conventions as in 05_start.sql: @X of the client is p_X here, every parameter any ReportBus
-- function sends to the procedure is declared (unsent ones arrive NULL); each returns one result
-- set.  Where a typed DataSet of SOLRIFEN describes the table (ds*.Designer.vb), its columns
-- are returned; where a form binds or reads other names, those are returned beside them.
-- Lists of IDs (@St_CH, @Store_ID, @St_KH, @St_SP, @St_Cat, @St_NV) come as the forms join them:
-- "A,B", "A, B" or "A','B" (fn_rpt2_InList); an empty list is no filter.  Dates are whole days.
-- Stock comes from 20_vouchers.sql (vw_StockMovement, fn_StockQty, fn_StockQty2, fn_StockAmount),
-- debts from 30_cash.sql (vw_cash_Receivable, vw_cash_Payable, fn_cash_Debt), current vouchers
-- only (Status 1).  Sales are the lines of the current sale vouchers (Export/ExportDetail):
-- revenue = Amount, cost = CostAmount.

DELIMITER $$

-- 1 when the list is empty or holds the value.
CREATE OR REPLACE FUNCTION `fn_rpt2_InList`(p_List TEXT, p_Value VARCHAR(255)) RETURNS TINYINT
DETERMINISTIC
BEGIN
  RETURN IFNULL(TRIM(p_List), '') = ''
      OR FIND_IN_SET(IFNULL(p_Value, ''), REPLACE(REPLACE(p_List, '''', ''), ' ', '')) > 0;
END$$

DELIMITER ;

-- One row per line of a current sale voucher, with the names the sale books show.
CREATE OR REPLACE VIEW `vw_rpt2_Sale` AS
SELECT m.`ID` AS `VoucherID`, m.`Number`, m.`Date`, COALESCE(NULLIF(d.`StoreID`, ''), m.`StoreID`) AS `StoreID`,
       m.`CustomerID`, COALESCE(c.`Name`, m.`CustomerName`) AS `CustomerName`, m.`EmployeeID`,
       e.`Name` AS `EmployeeName`, d.`ProductID`, COALESCE(p.`Name`, d.`Description`) AS `ProductName`,
       p.`CategoryID`, k.`Name` AS `CategoryName`, d.`UnitID`, IFNULL(u.`Name`, d.`UnitID`) AS `UnitName`,
       d.`UnitID2`, IFNULL(u2.`Name`, d.`UnitID2`) AS `UnitName2`, IFNULL(d.`Quantity`, 0) AS `Quantity`,
       IFNULL(d.`Quantity2`, 0) AS `Quantity2`, IFNULL(d.`UnitPrice`, 0) AS `UnitPrice`,
       IFNULL(d.`Amount`, 0) AS `Amount`, IFNULL(d.`TaxAmount`, 0) AS `TaxAmount`,
       IFNULL(d.`CostAmount`, 0) AS `CostAmount`, COALESCE(d.`Note`, m.`Description`) AS `Note`
FROM `ExportDetail` d JOIN `Export` m ON m.`ID` = d.`ExportID`
LEFT JOIN `Customer` c ON c.`ID` = m.`CustomerID` LEFT JOIN `Employee` e ON e.`ID` = m.`EmployeeID`
LEFT JOIN `Product` p ON p.`ID` = d.`ProductID` LEFT JOIN `Categories` k ON k.`ID` = p.`CategoryID`
LEFT JOIN `Unit` u ON u.`ID` = d.`UnitID` LEFT JOIN `Unit` u2 ON u2.`ID` = d.`UnitID2`
WHERE IFNULL(m.`Status`, 1) = 1;

-- The current vouchers that move money or debts, for the journal books: Amount of a voucher with
-- lines = its lines' Amount + TaxAmount (a sale less its discount).
CREATE OR REPLACE VIEW `vw_rpt2_Journal` AS
SELECT 'Export' AS `VoucherType`, m.`ID`, m.`Number`, m.`Date`, m.`Description`, m.`CustomerID` AS `ObjectID`,
       m.`CustomerName` AS `ObjectName`, m.`StoreID`,
       IFNULL((SELECT SUM(IFNULL(d.`Amount`, 0) + IFNULL(d.`TaxAmount`, 0)) FROM `ExportDetail` d
               WHERE d.`ExportID` = m.`ID`), 0) - IFNULL(m.`DiscountAmount`, 0) AS `Amount`
FROM `Export` m WHERE IFNULL(m.`Status`, 1) = 1
UNION ALL
SELECT 'Import', m.`ID`, m.`Num`, m.`Date`, m.`Description`, m.`ObjectID`, m.`VendorName`, m.`StoreID`,
       IFNULL((SELECT SUM(IFNULL(d.`Amount`, 0) + IFNULL(d.`TaxAmount`, 0)) FROM `ImportDetail` d WHERE d.`ImportID` = m.`ID`), 0)
FROM `Import` m WHERE IFNULL(m.`Status`, 1) = 1
UNION ALL
SELECT 'SaleReturn', m.`ID`, m.`number`, m.`date`, m.`description`, m.`objectID`, m.`objectName`, m.`storeID`,
       IFNULL((SELECT SUM(IFNULL(d.`Amount`, 0) + IFNULL(d.`TaxAmount`, 0)) FROM `SaleReturnDetail` d WHERE d.`SaleReturnID` = m.`ID`), 0)
FROM `SaleReturn` m WHERE IFNULL(m.`status`, 1) = 1
UNION ALL
SELECT 'ExportVendor', m.`ID`, m.`Number`, m.`Date`, m.`Description`, m.`ObjectID`, m.`ObjectName`, m.`StoreID`,
       IFNULL((SELECT SUM(IFNULL(d.`Amount`, 0) + IFNULL(d.`TaxAmount`, 0)) FROM `ExportVendorDetail` d WHERE d.`ExportVendorID` = m.`ID`), 0)
FROM `ExportVendor` m WHERE IFNULL(m.`Status`, 1) = 1
UNION ALL
SELECT 'Receipt', `ID`, `Number`, `Date`, `Description`, `CustomerID`, `ObjectName`, `StoreID`, IFNULL(`Amount`, 0)
FROM `Receipt` WHERE IFNULL(`Status`, 1) = 1
UNION ALL
SELECT 'Payment', `Ph_ID`, `Ph_Number`, `Ph_Date`, `Ph_Description`, `Ph_VendorID`, `Den_tieger`, `Ph_Store_ID`,
       IFNULL(`Foryo_Amount`, 0)
FROM `Payment` WHERE IFNULL(`Ph_Status`, 1) = 1
UNION ALL
SELECT 'ReceiptBank', `ID`, `Number`, `Date`, `Description`, `ObjectID`, `ObjectName`, `StoreID`, IFNULL(`Amount`, 0)
FROM `ReceiptBank` WHERE IFNULL(`Status`, 1) = 1
UNION ALL
SELECT 'PaymentBank', `ID`, `Number`, `Date`, `Description`, `ObjectID`, `ObjectName`, `StoreID`, IFNULL(`Amount`, 0)
FROM `PaymentBank` WHERE IFNULL(`Status`, 1) = 1
UNION ALL
SELECT 'AddDebitCustomer', `ID`, `Number`, `Date`, `Description`, `CustomerID`, `ObjectName`, `StoreID`, IFNULL(`Amount`, 0)
FROM `AddDebitCustomer` WHERE IFNULL(`Status`, 1) = 1
UNION ALL
SELECT 'AddDebitVendor', `ID`, `number`, `date`, `description`, `vendorID`, `objectName`, `storeID`, IFNULL(`amount`, 0)
FROM `AddDebitVendor` WHERE IFNULL(`status`, 1) = 1
UNION ALL
SELECT 'AddDebitEmployee', `ID`, `number`, `date`, `description`, `objectID`, `objectName`, `storeID`, IFNULL(`amount`, 0)
FROM `AddDebitEmployee` WHERE IFNULL(`status`, 1) = 1;

DELIMITER $$

-- ================================================================================== stock ==
-- The stock of each store and product (of the lists given) that has an opening (Inventories) or
-- a movement up to p_To: in and out in [p_From, p_To], closing at the end of p_To (fn_StockQty,
-- fn_StockQty2, fn_StockAmount), opening = closing - in + out.  Left in tmp_rpt2_Stock.
CREATE OR REPLACE PROCEDURE `sp_rpt2_Stock`(p_From DATETIME, p_To DATETIME, p_Stores TEXT, p_Categories TEXT,
  p_Products TEXT)
BEGIN
  DECLARE v_from DATETIME DEFAULT DATE(IFNULL(p_From, '1000-01-01'));
  DECLARE v_to DATETIME DEFAULT DATE(IFNULL(p_To, NOW())) + INTERVAL 1 DAY;
  CREATE OR REPLACE TEMPORARY TABLE `tmp_rpt2_Stock` AS
  SELECT k.`StoreID`, k.`ProductID`,
         IFNULL(SUM(IF(v.`Direction` = 1, v.`Quantity`, 0)), 0) AS `InQty`,
         IFNULL(SUM(IF(v.`Direction` = 1, v.`Quantity2`, 0)), 0) AS `InQty2`,
         IFNULL(SUM(IF(v.`Direction` = 1, v.`Amount`, 0)), 0) AS `InAmt`,
         IFNULL(SUM(IF(v.`Direction` = -1, v.`Quantity`, 0)), 0) AS `OutQty`,
         IFNULL(SUM(IF(v.`Direction` = -1, v.`Quantity2`, 0)), 0) AS `OutQty2`,
         IFNULL(SUM(IF(v.`Direction` = -1, v.`Amount`, 0)), 0) AS `OutAmt`,
         fn_StockQty(k.`StoreID`, k.`ProductID`, '', p_To) AS `CloseQty`,
         fn_StockQty2(k.`StoreID`, k.`ProductID`, '', p_To) AS `CloseQty2`,
         fn_StockAmount(k.`StoreID`, k.`ProductID`, '', p_To) AS `CloseAmt`
  FROM (SELECT `StoreID`, `ProductID` FROM `Inventories` WHERE `Year` <= YEAR(v_to - INTERVAL 1 DAY)
        UNION SELECT `StoreID`, `ProductID` FROM `vw_StockMovement` WHERE `VoucherDate` < v_to) k
  JOIN `Product` p ON p.`ID` = k.`ProductID`
  LEFT JOIN `vw_StockMovement` v ON v.`StoreID` = k.`StoreID` AND v.`ProductID` = k.`ProductID`
       AND v.`VoucherDate` >= v_from AND v.`VoucherDate` < v_to
  WHERE fn_rpt2_InList(p_Stores, k.`StoreID`) AND fn_rpt2_InList(p_Categories, p.`CategoryID`)
    AND fn_rpt2_InList(p_Products, k.`ProductID`)
  GROUP BY k.`StoreID`, k.`ProductID`;
END$$

-- ReportBus.TableRpt_InventorySummary_* and TableRpt_QueryInventory: opening, in, out and closing
-- (quantity in both units, value) by store and product (@type ..._cua_hang_..., not
-- tat_ca_cac_cua_hang), by category and product (..._loai...) or by product over the stores
-- (the others: ..._san_pham..., tat_ca_cac_cua_hang, nhom_theo_tot).  nhom = the store or the
-- category.  Beside dsInventorySummary's columns, frmQueryInventory's grid columns (ProductID,
-- ProductName2, Quantity, QuantityConvert, UnitID, UnitID2, Quantity2, Weight, SalePriceVND,
-- SalePriceAUD) and CategoryID.
CREATE OR REPLACE PROCEDURE `Rpt_InventorySummary`(p_type VARCHAR(100), p_From_Date DATETIME, p_To_Date DATETIME,
  p_St_CH TEXT, p_St_Cat TEXT, p_St_SP TEXT)
BEGIN
  DECLARE v_byStore TINYINT DEFAULT p_type LIKE '%cua_hang%' AND p_type <> 'tat_ca_cac_cua_hang';
  DECLARE v_byCat TINYINT DEFAULT p_type LIKE '%loai%';
  CALL sp_rpt2_Stock(p_From_Date, p_To_Date, p_St_CH, p_St_Cat, p_St_SP);
  SELECT t.*, ROW_NUMBER() OVER (ORDER BY t.`nhom`, t.`ma_hang`) AS `stt`,
         IF(t.`so_luong_ton_cuoi` <> 0, ROUND(t.`so_tien_ton_cuoi` / t.`so_luong_ton_cuoi`, 4), 0) AS `dgbq`,
         IF(t.`so_luong_ton_cuoi` <> 0, ROUND(t.`so_luong_ton_cuoi2` / t.`so_luong_ton_cuoi`, 4), 0) AS `trong_luong_trung_binh`,
         FORMAT(t.`so_luong_ton_cuoi`, 2) AS `str_so_luong_ton_cuoi`, FORMAT(t.`so_luong_ton_cuoi2`, 2) AS `str_so_luong_ton_cuoi2`,
         FORMAT(IF(t.`so_luong_ton_cuoi` <> 0, t.`so_luong_ton_cuoi2` / t.`so_luong_ton_cuoi`, 0), 2) AS `str_trong_luong_trung_binh`,
         FORMAT(t.`SalePriceVND`, 0) AS `str_gia_ban1`, FORMAT(t.`SalePriceAUD`, 0) AS `str_gia_ban2`,
         FORMAT(IF(t.`so_luong_ton_cuoi` <> 0, t.`so_tien_ton_cuoi` / t.`so_luong_ton_cuoi`, 0), 0) AS `str_gia_von`,
         t.`ma_hang` AS `ProductID`, t.`ten_hang` AS `ProductName2`, t.`so_luong_ton_cuoi` AS `Quantity`,
         t.`so_luong_ton_cuoi` AS `QuantityConvert`, t.`ma_dvt` AS `UnitID`, t.`ma_dvt2` AS `UnitID2`,
         t.`so_luong_ton_cuoi2` AS `Quantity2`, t.`so_luong_ton_cuoi2` AS `Weight`, t.`ma_loai` AS `CategoryID`
  FROM (SELECT IF(v_byStore, s.`StoreID`, IF(v_byCat, p.`CategoryID`, '')) AS `nhom`,
               IF(v_byStore, s.`StoreID`, '') AS `ma_kho`, MAX(IF(v_byStore, st.`Name`, '')) AS `ten_kho`,
               p.`CategoryID` AS `ma_loai`, MAX(k.`Name`) AS `ten_loai`, p.`ID` AS `ma_hang`, MAX(p.`Name`) AS `ten_hang`,
               MAX(p.`UnitID`) AS `ma_dvt`, MAX(IFNULL(u.`Name`, p.`UnitID`)) AS `ten_dvt`,
               MAX(p.`UnitID2`) AS `ma_dvt2`, MAX(IFNULL(u2.`Name`, p.`UnitID2`)) AS `ten_dvt2`, '' AS `ma_cuon`,
               SUM(s.`CloseQty` - s.`InQty` + s.`OutQty`) AS `so_luong_ton_dau`,
               SUM(s.`CloseQty2` - s.`InQty2` + s.`OutQty2`) AS `so_luong_ton_dau2`,
               SUM(s.`CloseAmt` - s.`InAmt` + s.`OutAmt`) AS `so_tien_ton_dau`,
               SUM(s.`InQty`) AS `so_luong_nhap`, SUM(s.`InQty2`) AS `so_luong_nhap2`, SUM(s.`InAmt`) AS `so_tien_nhap`,
               SUM(s.`OutQty`) AS `so_luong_xuat`, SUM(s.`OutQty2`) AS `so_luong_xuat2`, SUM(s.`OutAmt`) AS `so_tien_xuat`,
               SUM(s.`CloseQty`) AS `so_luong_ton_cuoi`, SUM(s.`CloseQty2`) AS `so_luong_ton_cuoi2`,
               SUM(s.`CloseAmt`) AS `so_tien_ton_cuoi`, MAX(p.`SalePrice`) AS `SalePriceVND`, MAX(p.`SalePrice2`) AS `SalePriceAUD`
        FROM `tmp_rpt2_Stock` s JOIN `Product` p ON p.`ID` = s.`ProductID`
        LEFT JOIN `Store` st ON st.`ID` = s.`StoreID` LEFT JOIN `Categories` k ON k.`ID` = p.`CategoryID`
        LEFT JOIN `Unit` u ON u.`ID` = p.`UnitID` LEFT JOIN `Unit` u2 ON u2.`ID` = p.`UnitID2`
        GROUP BY `nhom`, `ma_kho`, p.`ID`) t
  ORDER BY t.`nhom`, t.`ma_hang`;
END$$

-- ReportBus.TableRpt_InventoryDetail_*: every stock movement of [@From_Date, @To_Date] (one row a
-- voucher line: in or out, quantity, value, unit price), with the opening of its group on every
-- row, and one row for a group that has an opening and no movement.  Groups as in
-- Rpt_InventorySummary: by store and product (..._cua_hang_...), by category and product
-- (..._loai...), by product over the stores (..._san_pham...), by product and code
-- (..._ma_...; the opening is the product's).  dsInventoryDetail's columns.
CREATE OR REPLACE PROCEDURE `Rpt_InventoryDetail`(p_type VARCHAR(100), p_From_Date DATETIME, p_To_Date DATETIME,
  p_St_CH TEXT, p_St_Cat TEXT, p_St_SP TEXT)
BEGIN
  DECLARE v_byStore TINYINT DEFAULT p_type LIKE '%cua_hang%';
  DECLARE v_byCat TINYINT DEFAULT p_type LIKE '%loai%';
  DECLARE v_from DATETIME DEFAULT DATE(IFNULL(p_From_Date, '1000-01-01'));
  DECLARE v_to DATETIME DEFAULT DATE(IFNULL(p_To_Date, NOW())) + INTERVAL 1 DAY;
  CALL sp_rpt2_Stock(p_From_Date, p_To_Date, p_St_CH, p_St_Cat, p_St_SP);
  CREATE OR REPLACE TEMPORARY TABLE `tmp_rpt2_Open` AS
  SELECT IF(v_byStore, `StoreID`, '') AS `StoreID`, `ProductID`, SUM(`CloseQty` - `InQty` + `OutQty`) AS `Qty`,
         SUM(`CloseQty2` - `InQty2` + `OutQty2`) AS `Qty2`, SUM(`CloseAmt` - `InAmt` + `OutAmt`) AS `Amt`,
         SUM(`InQty` + `OutQty`) AS `Moved`
  FROM `tmp_rpt2_Stock` GROUP BY IF(v_byStore, `StoreID`, ''), `ProductID`;
  SELECT l.`so_chung_tu`, l.`ngay_chung_tu`, l.`noi_dung`, l.`ten_doi_tuong`, l.`don_gia`, l.`so_luong_nhap`,
         l.`so_tien_nhap`, l.`so_luong_xuat`, l.`so_tien_xuat`, o.`Qty` AS `so_luong_ton_dau`, o.`Amt` AS `so_tien_ton_dau`,
         l.`so_luong_nhap2`, l.`so_luong_xuat2`, o.`Qty2` AS `so_luong_ton_dau2`, o.`StoreID` AS `ma_kho`,
         st.`Name` AS `ten_kho`, p.`CategoryID` AS `ma_loai`, k.`Name` AS `ten_loai`, p.`ID` AS `ma_hang`, p.`Name` AS `ten_hang`,
         p.`UnitID` AS `ma_dvt`, IFNULL(u.`Name`, p.`UnitID`) AS `ten_dvt`, p.`UnitID2` AS `ma_dvt2`,
         IFNULL(u2.`Name`, p.`UnitID2`) AS `ten_dvt2`,
         IF(v_byStore, o.`StoreID`, IF(v_byCat, p.`CategoryID`, '')) AS `nhom`, l.`code`
  FROM `tmp_rpt2_Open` o JOIN `Product` p ON p.`ID` = o.`ProductID`
  LEFT JOIN (SELECT IF(v_byStore, v.`StoreID`, '') AS `StoreID`, v.`ProductID`, v.`Number` AS `so_chung_tu`,
                    v.`VoucherDate` AS `ngay_chung_tu`, v.`Description` AS `noi_dung`,
                    COALESCE(c.`Name`, vd.`Name`) AS `ten_doi_tuong`,
                    IF(v.`Quantity` <> 0, ROUND(v.`Amount` / v.`Quantity`, 4), 0) AS `don_gia`,
                    IF(v.`Direction` = 1, v.`Quantity`, 0) AS `so_luong_nhap`, IF(v.`Direction` = 1, v.`Amount`, 0) AS `so_tien_nhap`,
                    IF(v.`Direction` = -1, v.`Quantity`, 0) AS `so_luong_xuat`, IF(v.`Direction` = -1, v.`Amount`, 0) AS `so_tien_xuat`,
                    IF(v.`Direction` = 1, v.`Quantity2`, 0) AS `so_luong_nhap2`, IF(v.`Direction` = -1, v.`Quantity2`, 0) AS `so_luong_xuat2`,
                    v.`Code` AS `code`
             FROM `vw_StockMovement` v LEFT JOIN `Customer` c ON c.`ID` = v.`ObjectID` LEFT JOIN `Vendor` vd ON vd.`ID` = v.`ObjectID`
             WHERE v.`VoucherDate` >= v_from AND v.`VoucherDate` < v_to AND fn_rpt2_InList(p_St_CH, v.`StoreID`)) l
         ON l.`StoreID` = o.`StoreID` AND l.`ProductID` = o.`ProductID`
  LEFT JOIN `Store` st ON st.`ID` = o.`StoreID` LEFT JOIN `Categories` k ON k.`ID` = p.`CategoryID`
  LEFT JOIN `Unit` u ON u.`ID` = p.`UnitID` LEFT JOIN `Unit` u2 ON u2.`ID` = p.`UnitID2`
  WHERE l.`ProductID` IS NOT NULL OR o.`Qty` <> 0 OR o.`Amt` <> 0
  ORDER BY `nhom`, p.`ID`, l.`code`, l.`ngay_chung_tu`, l.`so_chung_tu`;
END$$

-- Products whose stock (all stores) at the end of @To_Date is under their minimum: what to buy
-- (up to the maximum, or the minimum when no maximum is set).  frmRemindImport; the columns of
-- rptRemindImport_View (05_start.sql), which reads the month close instead.
CREATE OR REPLACE PROCEDURE `rptRemindImport`(p_From_Date DATETIME, p_To_Date DATETIME)
BEGIN
  SELECT t.`ProductID`, t.`Description`, t.`Unit`, t.`CloseQty`, t.`MinQuantity`,
         GREATEST(t.`Target` - t.`CloseQty`, 0) AS `ImportQty`
  FROM (SELECT p.`ID` AS `ProductID`, p.`Name` AS `Description`, IFNULL(u.`Name`, p.`UnitID`) AS `Unit`,
               p.`MinQuantity`, GREATEST(IFNULL(p.`MaxQuantity`, 0), p.`MinQuantity`) AS `Target`,
               fn_StockQty('', p.`ID`, '', p_To_Date) AS `CloseQty`
        FROM `Product` p LEFT JOIN `Unit` u ON u.`ID` = p.`UnitID` WHERE p.`MinQuantity` > 0) t
  WHERE t.`CloseQty` < t.`MinQuantity`
  ORDER BY t.`ProductID`;
END$$

-- Products in stock at the end of @To_Date (all stores) that sold nothing in the @QuantityDay
-- days up to it: their stock, last sale and the days since (NULL: never sold).
CREATE OR REPLACE PROCEDURE `rptProductSaleSlow`(p_QuantityDay INT, p_To_Date DATETIME)
BEGIN
  DECLARE v_to DATETIME DEFAULT DATE(IFNULL(p_To_Date, NOW()));
  SELECT t.*, DATEDIFF(v_to, t.`ngay_ban_cuoi`) AS `so_ngay_chua_ban`
  FROM (SELECT p.`ID` AS `ma_hang`, p.`Name` AS `ten_hang`, p.`UnitID` AS `ma_dvt`, IFNULL(u.`Name`, p.`UnitID`) AS `ten_dvt`,
               p.`CategoryID` AS `ma_loai`, fn_StockQty('', p.`ID`, '', v_to) AS `so_luong_ton`,
               (SELECT MAX(s.`Date`) FROM `vw_rpt2_Sale` s WHERE s.`ProductID` = p.`ID` AND s.`Date` < v_to + INTERVAL 1 DAY) AS `ngay_ban_cuoi`
        FROM `Product` p LEFT JOIN `Unit` u ON u.`ID` = p.`UnitID`) t
  WHERE t.`so_luong_ton` > 0
    AND (t.`ngay_ban_cuoi` IS NULL OR t.`ngay_ban_cuoi` < v_to - INTERVAL (IFNULL(p_QuantityDay, 0) - 1) DAY)
  ORDER BY t.`ma_hang`;
END$$

-- ================================================================================== sales ==
-- ReportBus.TableRpt_SaleSummaryBook_*: quantity, revenue (doanh_thu; doanh_thu2 with tax), cost
-- and margin of the sales of [@From_Date, @To_Date] in the stores @St_CH, by product
-- (nhom_theo_san_pham), customer and product (nhom_theo_khach_hang_san_pham; ma_nhom the
-- customer), customer (nhom_theo_khach_hang), employee (nhom_theo_nhan_vien), store
-- (tat_ca_cac_cua_hang; ma_nhom the store) or category and product (nhom_theo_loai).
-- dsSaleSummaryBook's columns.
CREATE OR REPLACE PROCEDURE `rptSaleSummaryBook`(p_type VARCHAR(100), p_From_Date DATETIME, p_To_Date DATETIME, p_St_CH TEXT)
BEGIN
  DECLARE v_cust TINYINT DEFAULT p_type IN ('nhom_theo_khach_hang', 'nhom_theo_khach_hang_san_pham');
  DECLARE v_prod TINYINT DEFAULT p_type IN ('nhom_theo_san_pham', 'nhom_theo_khach_hang_san_pham', 'nhom_theo_loai');
  DECLARE v_emp TINYINT DEFAULT p_type = 'nhom_theo_nhan_vien';
  SELECT t.`ma_nhom`, MAX(t.`ten_nhom`) AS `ten_nhom`, t.`ma_khach_hang`, MAX(t.`ten_khach_hang`) AS `ten_khach_hang`,
         t.`ma_hang`, MAX(t.`ten_hang`) AS `ten_hang`, MAX(t.`don_vi_tinh`) AS `don_vi_tinh`,
         MAX(t.`ten_nhan_vien`) AS `ten_nhan_vien`, NULL AS `ghi_chu`, SUM(t.`Quantity`) AS `so_luong`,
         SUM(t.`Quantity2`) AS `trong_luong`, SUM(t.`Amount`) AS `doanh_thu`, SUM(t.`Amount` + t.`TaxAmount`) AS `doanh_thu2`,
         SUM(t.`CostAmount`) AS `tien_von`, SUM(t.`Amount` - t.`CostAmount`) AS `chenh_lech`
  FROM (SELECT CASE p_type WHEN 'tat_ca_cac_cua_hang' THEN s.`StoreID` WHEN 'nhom_theo_loai' THEN s.`CategoryID`
                 WHEN 'nhom_theo_khach_hang_san_pham' THEN s.`CustomerID` WHEN 'nhom_theo_nhan_vien' THEN s.`EmployeeID` END AS `ma_nhom`,
               CASE p_type WHEN 'tat_ca_cac_cua_hang' THEN st.`Name` WHEN 'nhom_theo_loai' THEN s.`CategoryName`
                 WHEN 'nhom_theo_khach_hang_san_pham' THEN s.`CustomerName` WHEN 'nhom_theo_nhan_vien' THEN s.`EmployeeName` END AS `ten_nhom`,
               IF(v_cust, s.`CustomerID`, NULL) AS `ma_khach_hang`, IF(v_cust, s.`CustomerName`, NULL) AS `ten_khach_hang`,
               IF(v_prod, s.`ProductID`, NULL) AS `ma_hang`, IF(v_prod, s.`ProductName`, NULL) AS `ten_hang`,
               IF(v_prod, s.`UnitName`, NULL) AS `don_vi_tinh`, IF(v_emp, s.`EmployeeName`, NULL) AS `ten_nhan_vien`,
               s.`Quantity`, s.`Quantity2`, s.`Amount`, s.`TaxAmount`, s.`CostAmount`
        FROM `vw_rpt2_Sale` s LEFT JOIN `Store` st ON st.`ID` = s.`StoreID`
        WHERE s.`Date` >= DATE(p_From_Date) AND s.`Date` < DATE(p_To_Date) + INTERVAL 1 DAY
          AND fn_rpt2_InList(p_St_CH, s.`StoreID`)) t
  GROUP BY t.`ma_nhom`, t.`ma_khach_hang`, t.`ma_hang`
  ORDER BY t.`ma_nhom`, t.`ma_khach_hang`, t.`ma_hang`;
END$$

-- ReportBus.TableRpt_SaleSummaryBook2: the sales by customer and product in both units, with the
-- average price.  dsSaleSummaryBook2's columns.
CREATE OR REPLACE PROCEDURE `rptSaleSummaryBook2`(p_type VARCHAR(100), p_From_Date DATETIME, p_To_Date DATETIME, p_St_CH TEXT)
BEGIN
  SELECT s.`ProductID` AS `ma_hang`, MAX(s.`ProductName`) AS `ten_hang`, MAX(s.`UnitName`) AS `don_vi_tinh`,
         MAX(s.`UnitName2`) AS `don_vi_tinh2`, SUM(s.`Quantity`) AS `so_luong`, SUM(s.`Quantity2`) AS `so_luong2`,
         IF(SUM(s.`Quantity`) <> 0, ROUND(SUM(s.`Amount`) / SUM(s.`Quantity`), 4), 0) AS `don_gia`,
         SUM(s.`Amount`) AS `doanh_thu`, SUM(s.`CostAmount`) AS `tien_von`, SUM(s.`Amount` - s.`CostAmount`) AS `chenh_lech`,
         s.`CustomerID` AS `ma_khach_hang`, MAX(s.`CustomerName`) AS `ten_khach_hang`,
         MAX(s.`EmployeeName`) AS `ten_nhan_vien`, NULL AS `ghi_chu`
  FROM `vw_rpt2_Sale` s
  WHERE s.`Date` >= DATE(p_From_Date) AND s.`Date` < DATE(p_To_Date) + INTERVAL 1 DAY AND fn_rpt2_InList(p_St_CH, s.`StoreID`)
  GROUP BY s.`CustomerID`, s.`ProductID`
  ORDER BY s.`CustomerID`, s.`ProductID`;
END$$

-- ReportBus.TableRpt_SaleDetailBook_*: every sale line of [@From_Date, @To_Date] in the stores
-- @St_CH (and of the products @St_SP, customers @St_KH, employees @St_NV, categories @St_Cat
-- given), grouped (ma_nhom) by product, customer (nhom_theo_khach_hang and
-- nhom_theo_khach_hang_san_pham), employee, voucher (tra_cac_chung_tu_goc_phat_sinh), store
-- (tat_ca_cac_cua_hang) or category (nhom_theo_loai).  dsSaleSummaryBook's columns and the
-- voucher's number and date.
CREATE OR REPLACE PROCEDURE `rptSaleDetailBook`(p_type VARCHAR(100), p_St_SP TEXT, p_St_KH TEXT, p_St_NV TEXT,
  p_St_Cat TEXT, p_From_Date DATETIME, p_To_Date DATETIME, p_St_CH TEXT)
BEGIN
  SELECT CASE p_type WHEN 'nhom_theo_san_pham' THEN s.`ProductID` WHEN 'nhom_theo_nhan_vien' THEN s.`EmployeeID`
           WHEN 'tra_cac_chung_tu_goc_phat_sinh' THEN s.`Number` WHEN 'tat_ca_cac_cua_hang' THEN s.`StoreID`
           WHEN 'nhom_theo_loai' THEN s.`CategoryID` ELSE s.`CustomerID` END AS `ma_nhom`,
         CASE p_type WHEN 'nhom_theo_san_pham' THEN s.`ProductName` WHEN 'nhom_theo_nhan_vien' THEN s.`EmployeeName`
           WHEN 'tra_cac_chung_tu_goc_phat_sinh' THEN s.`Number` WHEN 'tat_ca_cac_cua_hang' THEN st.`Name`
           WHEN 'nhom_theo_loai' THEN s.`CategoryName` ELSE s.`CustomerName` END AS `ten_nhom`,
         s.`VoucherID` AS `ma_chung_tu`, s.`Number` AS `so_chung_tu`, s.`Date` AS `ngay_chung_tu`, s.`StoreID` AS `ma_kho`,
         s.`CustomerID` AS `ma_khach_hang`, s.`CustomerName` AS `ten_khach_hang`, s.`EmployeeName` AS `ten_nhan_vien`,
         s.`ProductID` AS `ma_hang`, s.`ProductName` AS `ten_hang`, s.`UnitName` AS `don_vi_tinh`, s.`Quantity` AS `so_luong`,
         s.`Quantity2` AS `trong_luong`, s.`UnitPrice` AS `don_gia`, s.`Amount` AS `doanh_thu`,
         s.`Amount` + s.`TaxAmount` AS `doanh_thu2`, s.`CostAmount` AS `tien_von`, s.`Amount` - s.`CostAmount` AS `chenh_lech`,
         s.`Note` AS `ghi_chu`
  FROM `vw_rpt2_Sale` s LEFT JOIN `Store` st ON st.`ID` = s.`StoreID`
  WHERE s.`Date` >= DATE(p_From_Date) AND s.`Date` < DATE(p_To_Date) + INTERVAL 1 DAY
    AND fn_rpt2_InList(p_St_CH, s.`StoreID`) AND fn_rpt2_InList(p_St_SP, s.`ProductID`)
    AND fn_rpt2_InList(p_St_KH, s.`CustomerID`) AND fn_rpt2_InList(p_St_NV, s.`EmployeeID`)
    AND fn_rpt2_InList(p_St_Cat, s.`CategoryID`)
  ORDER BY `ma_nhom`, s.`Date`, s.`Number`, s.`ProductID`;
END$$

-- ReportBus.TableRpt_LookupSale (frmLookupSale's grid): per customer the sales of
-- [@From_Date, @To_Date] (Amount), their cost and the difference, for the customers whose sales
-- lie between @From_Amount and @To_Amount (0 or none: no bound).
CREATE OR REPLACE PROCEDURE `rptLookupSale`(p_type VARCHAR(100), p_From_Date DATETIME, p_To_Date DATETIME,
  p_From_Amount DOUBLE, p_To_Amount DOUBLE)
BEGIN
  SELECT s.`CustomerID` AS `ID`, MAX(s.`CustomerName`) AS `ObjName`, SUM(s.`Amount`) AS `Amount`,
         SUM(s.`CostAmount`) AS `CostAmount`, SUM(s.`Amount` - s.`CostAmount`) AS `PriceDiff`
  FROM `vw_rpt2_Sale` s
  WHERE s.`Date` >= DATE(p_From_Date) AND s.`Date` < DATE(p_To_Date) + INTERVAL 1 DAY
  GROUP BY s.`CustomerID`
  HAVING (IFNULL(p_From_Amount, 0) = 0 OR SUM(s.`Amount`) >= p_From_Amount)
     AND (IFNULL(p_To_Amount, 0) = 0 OR SUM(s.`Amount`) <= p_To_Amount)
  ORDER BY s.`CustomerID`;
END$$

-- ReportBus.TableRpt_ReceivableCustomerRetailBook: the sale vouchers of [@From_Date, @To_Date] in
-- the stores @Store_ID, what each came to (lines with tax, less the discount), what was paid (at
-- the sale and by the receipts against it up to @To_Date) and what remains; @type 'Remain' keeps
-- those with something left to pay.
CREATE OR REPLACE PROCEDURE `rptReceivableCustomerRetailBook`(p_From_Date DATETIME, p_To_Date DATETIME,
  p_type VARCHAR(100), p_Store_ID TEXT)
BEGIN
  SELECT t.*, t.`tong_tien` - t.`da_tra` AS `con_lai`
  FROM (SELECT j.`ID` AS `ma_chung_tu`, j.`Number` AS `so_chung_tu`, j.`Date` AS `ngay_chung_tu`, j.`StoreID` AS `ma_kho`,
               j.`ObjectID` AS `ma_khach_hang`, COALESCE(NULLIF(e.`CustomerName`, ''), c.`Name`) AS `ten_khach_hang`,
               COALESCE(NULLIF(e.`CustomerAddress`, ''), c.`Address`) AS `dia_chi`,
               COALESCE(NULLIF(e.`customerTel`, ''), c.`Tel`) AS `dien_thoai`, j.`Description` AS `noi_dung`,
               j.`Amount` AS `tong_tien`,
               IFNULL(e.`ReceivedAmount`, 0) + IFNULL((SELECT SUM(r.`Amount`) FROM `Receipt` r WHERE r.`ExportID` = j.`ID`
                 AND IFNULL(r.`Status`, 1) = 1 AND r.`Date` < DATE(p_To_Date) + INTERVAL 1 DAY), 0) AS `da_tra`
        FROM `vw_rpt2_Journal` j JOIN `Export` e ON e.`ID` = j.`ID` LEFT JOIN `Customer` c ON c.`ID` = j.`ObjectID`
        WHERE j.`VoucherType` = 'Export' AND j.`Date` >= DATE(p_From_Date) AND j.`Date` < DATE(p_To_Date) + INTERVAL 1 DAY
          AND fn_rpt2_InList(p_Store_ID, j.`StoreID`)) t
  WHERE IFNULL(p_type, '') <> 'Remain' OR t.`tong_tien` - t.`da_tra` > 0
  ORDER BY t.`ngay_chung_tu`, t.`so_chung_tu`;
END$$

-- ================================================================================= journal ==
-- ReportBus.TableRpt_JournalBook: every current voucher of [@From_Date, @To_Date] that moves
-- money or a debt (sales, purchases, returns, receipts and payments in cash and bank, debt
-- vouchers), of the store @St_CH (none: all), by date.
CREATE OR REPLACE PROCEDURE `rptJournalBook`(p_From_Date DATETIME, p_To_Date DATETIME, p_St_CH TEXT)
BEGIN
  SELECT j.`Date` AS `ngay_chung_tu`, j.`Number` AS `so_chung_tu`, j.`VoucherType` AS `loai_chung_tu`,
         j.`ID` AS `ma_chung_tu`, j.`Description` AS `noi_dung`, j.`ObjectID` AS `ma_doi_tuong`,
         j.`ObjectName` AS `ten_doi_tuong`, j.`Amount` AS `so_tien`, j.`StoreID` AS `ma_kho`
  FROM `vw_rpt2_Journal` j
  WHERE j.`Date` >= DATE(p_From_Date) AND j.`Date` < DATE(p_To_Date) + INTERVAL 1 DAY AND fn_rpt2_InList(p_St_CH, j.`StoreID`)
  ORDER BY j.`Date`, j.`VoucherType`, j.`Number`;
END$$

-- ReportBus.TableRpt_JournalBook2: the same vouchers summed by kind: how many and their amount.
CREATE OR REPLACE PROCEDURE `rptJournalBook2`(p_From_Date DATETIME, p_To_Date DATETIME, p_St_CH TEXT)
BEGIN
  SELECT j.`VoucherType` AS `loai_chung_tu`, COUNT(*) AS `so_chung_tu`, SUM(j.`Amount`) AS `so_tien`
  FROM `vw_rpt2_Journal` j
  WHERE j.`Date` >= DATE(p_From_Date) AND j.`Date` < DATE(p_To_Date) + INTERVAL 1 DAY AND fn_rpt2_InList(p_St_CH, j.`StoreID`)
  GROUP BY j.`VoucherType` ORDER BY j.`VoucherType`;
END$$

-- =================================================================================== debts ==
-- The debts of the customers (p_Kind 'R') or vendors ('P') of the list p_Objects (empty: all), in
-- the stores p_Stores (a voucher or balance without store counts for every store), over
-- [p_From, p_To]: tmp_rpt2_DebtLine holds the period's movements (vw_cash_Receivable /
-- vw_cash_Payable: Debit raises the debt, Credit lowers it) with the voucher's number and
-- description; tmp_rpt2_DebtSum per object the opening (the latest yearly opening balance up to
-- p_From's year plus the movements from its 1st of January to p_From; positive: the customer owes,
-- the company owes the vendor), Debit and Credit of the period and the closing, for the objects
-- with any of them.
CREATE OR REPLACE PROCEDURE `sp_rpt2_Debt`(p_Kind CHAR(1), p_From DATETIME, p_To DATETIME, p_Objects TEXT, p_Stores TEXT)
BEGIN
  DECLARE v_bal VARCHAR(64) DEFAULT IF(p_Kind = 'R', 'ReceivableBalance', 'PayableBalance');
  DECLARE v_key VARCHAR(64) DEFAULT IF(p_Kind = 'R', 'CustomerID', 'VendorID');
  DECLARE v_vw VARCHAR(64) DEFAULT IF(p_Kind = 'R', 'vw_cash_Receivable', 'vw_cash_Payable');
  DECLARE v_obj VARCHAR(64) DEFAULT IF(p_Kind = 'R', 'Customer', 'Vendor');
  DECLARE v_store VARCHAR(200) DEFAULT '(IFNULL(x.`StoreID`, '''') = '''' OR fn_rpt2_InList(@rpt2_stores, x.`StoreID`))';
  SET @rpt2_from = DATE(IFNULL(p_From, '1000-01-01')), @rpt2_to = DATE(IFNULL(p_To, NOW())) + INTERVAL 1 DAY,
      @rpt2_objects = p_Objects, @rpt2_stores = p_Stores;
  EXECUTE IMMEDIATE CONCAT('CREATE OR REPLACE TEMPORARY TABLE `tmp_rpt2_DebtLine` AS ',
    'SELECT x.`ObjectID`, x.`VoucherType`, x.`VoucherID`, x.`Date`, x.`StoreID`, x.`Debit`, x.`Credit`, ',
    'COALESCE(cv.`Number`, rb.`Number`, pb.`Number`) AS `Number`, ',
    'COALESCE(cv.`Description`, rb.`Description`, pb.`Description`) AS `Description` ',
    'FROM `', v_vw, '` x LEFT JOIN `vw_cash_Voucher` cv ON cv.`TableName` = LOWER(x.`VoucherType`) AND cv.`ID` = x.`VoucherID` ',
    'LEFT JOIN `ReceiptBank` rb ON x.`VoucherType` = ''ReceiptBank'' AND rb.`ID` = x.`VoucherID` ',
    'LEFT JOIN `PaymentBank` pb ON x.`VoucherType` = ''PaymentBank'' AND pb.`ID` = x.`VoucherID` ',
    'WHERE x.`Date` >= @rpt2_from AND x.`Date` < @rpt2_to AND fn_rpt2_InList(@rpt2_objects, x.`ObjectID`) AND ', v_store);
  EXECUTE IMMEDIATE CONCAT('CREATE OR REPLACE TEMPORARY TABLE `tmp_rpt2_DebtSum` AS ',
    'SELECT y.`ObjectID`, y.`Opening`, IFNULL(l.`Debit`, 0) AS `Debit`, IFNULL(l.`Credit`, 0) AS `Credit`, ',
    'y.`Opening` + IFNULL(l.`Debit`, 0) - IFNULL(l.`Credit`, 0) AS `Closing` ',
    'FROM (SELECT o.`ID` AS `ObjectID`, ',
    '  IFNULL((SELECT SUM(IFNULL(x.`OpenDebit`, 0) - IFNULL(x.`OpenCredit`, 0)) FROM `', v_bal, '` x ',
    '          WHERE x.`', v_key, '` = o.`ID` AND x.`Year` = o.`Y0` AND ', v_store, '), 0) ',
    '+ IFNULL((SELECT SUM(x.`Debit` - x.`Credit`) FROM `', v_vw, '` x WHERE x.`ObjectID` = o.`ID` ',
    '          AND x.`Date` >= IFNULL(MAKEDATE(o.`Y0`, 1), ''1000-01-01'') AND x.`Date` < @rpt2_from AND ', v_store, '), 0) AS `Opening` ',
    '  FROM (SELECT b.`ID`, (SELECT MAX(x.`Year`) FROM `', v_bal, '` x WHERE x.`', v_key, '` = b.`ID` ',
    '          AND x.`Year` <= YEAR(@rpt2_from) AND ', v_store, ') AS `Y0` ',
    '        FROM `', v_obj, '` b WHERE fn_rpt2_InList(@rpt2_objects, b.`ID`)) o) y ',
    'LEFT JOIN (SELECT `ObjectID`, SUM(`Debit`) AS `Debit`, SUM(`Credit`) AS `Credit` FROM `tmp_rpt2_DebtLine` ',
    '           GROUP BY `ObjectID`) l ON l.`ObjectID` = y.`ObjectID` ',
    'WHERE y.`Opening` <> 0 OR l.`ObjectID` IS NOT NULL');
END$$

-- ReportBus.TableRpt_ReceivableSummaryBook: per customer with a debt or a movement, the opening,
-- what raised (no_phat_sinh) and lowered (co_phat_sinh) the debt in [@From_Date, @To_Date] and the
-- closing (a debt on the debit side, an advance on the credit side), in the stores @Store_ID;
-- @type '2001' (quotes dropped) groups them by area (nhom), '2002' lists them.
-- dsReceivableSummaryBook's columns and those of frmReceivableSummaryBook_View (OtherTransID,
-- Object = the customer, Description = his name, OpenDebit ... CloseCredit).
CREATE OR REPLACE PROCEDURE `rptReceivableSummaryBook`(p_From_Date DATETIME, p_To_Date DATETIME, p_type VARCHAR(100),
  p_User_ID VARCHAR(100), p_Store_ID TEXT)
BEGIN
  DECLARE v_byArea TINYINT DEFAULT IFNULL(REPLACE(p_type, '''', ''), '') = '2001';
  CALL sp_rpt2_Debt('R', p_From_Date, p_To_Date, NULL, p_Store_ID);
  SELECT t.*, t.`ma_doi_tuong` AS `OtherTransID`, t.`ma_doi_tuong` AS `Object`, t.`ten_doi_tuong` AS `Description`,
         t.`no_dau_ky` AS `OpenDebit`, t.`co_dau_ky` AS `OpenCredit`, t.`no_phat_sinh` AS `Debit`,
         t.`co_phat_sinh` AS `Credit`, t.`no_cuoi_ky` AS `CloseDebit`, t.`co_cuoi_ky` AS `CloseCredit`
  FROM (SELECT c.`ID` AS `ma_doi_tuong`, c.`Name` AS `ten_doi_tuong`, GREATEST(s.`Opening`, 0) AS `no_dau_ky`,
               GREATEST(-s.`Opening`, 0) AS `co_dau_ky`, s.`Debit` AS `no_phat_sinh`, s.`Credit` AS `co_phat_sinh`,
               GREATEST(s.`Closing`, 0) AS `no_cuoi_ky`, GREATEST(-s.`Closing`, 0) AS `co_cuoi_ky`,
               c.`Address` AS `dia_chi`, c.`Tel` AS `dien_thoai`, c.`Fax` AS `fax`, c.`TaxCode` AS `ma_so_thue`,
               c.`ContractorID` AS `ma_nhan_vien`, ct.`Name` AS `ten_nhan_vien`, IF(v_byArea, IFNULL(c.`AreaID`, ''), '') AS `nhom`,
               IF(v_byArea, a.`Name`, '') AS `ten_nhom`, '' AS `ma_kho`
        FROM `tmp_rpt2_DebtSum` s JOIN `Customer` c ON c.`ID` = s.`ObjectID`
        LEFT JOIN `Area` a ON a.`ID` = c.`AreaID` LEFT JOIN `Contractor` ct ON ct.`ID` = c.`ContractorID`) t
  ORDER BY t.`nhom`, t.`ma_doi_tuong`;
END$$

-- ReportBus.TableRpt_PayableSummaryBook: per vendor with a debt or a movement, in the stores
-- @Store_ID, the opening, what lowered the debt (Debit: payments, returns) and raised it (Credit:
-- purchases, debt vouchers) in [@From_Date, @To_Date] and the closing (owed: credit side), under
-- the names frmPayableSummaryBook_View binds (ID, VendorID, VendorName, Name, OpenDebit ...).
CREATE OR REPLACE PROCEDURE `rptPayableSummaryBook`(p_From_Date DATETIME, p_To_Date DATETIME, p_Store_ID TEXT,
  p_User_ID VARCHAR(100))
BEGIN
  CALL sp_rpt2_Debt('P', p_From_Date, p_To_Date, NULL, p_Store_ID);
  SELECT v.`ID`, v.`ID` AS `VendorID`, v.`Name` AS `VendorName`, v.`Name`, v.`Address`, v.`Tel`,
         GREATEST(-s.`Opening`, 0) AS `OpenDebit`, GREATEST(s.`Opening`, 0) AS `OpenCredit`,
         s.`Credit` AS `Debit`, s.`Debit` AS `Credit`,
         GREATEST(-s.`Closing`, 0) AS `CloseDebit`, GREATEST(s.`Closing`, 0) AS `CloseCredit`
  FROM `tmp_rpt2_DebtSum` s JOIN `Vendor` v ON v.`ID` = s.`ObjectID`
  ORDER BY v.`ID`;
END$$

-- ReportBus.TableRpt_ReceivableDetailBook_*: per customer (@St_KH; none: all with a debt or a
-- movement) in the stores @Store_ID a heading row (IsTypeCode 0: IDCode = the customer, Name =
-- his name, AccDate = @From_Date) and a row a voucher of [@From_Date, @To_Date] (IsTypeCode 1: ID,
-- IDCode = number, AccDate, Description, Debit raising / Credit lowering the debt), Remain the
-- running debt; every row carries the customer's opening and closing (OpenDebit ... CloseCredit)
-- and ObjectName = the customer, by which frmReceivableDetailBook_View groups the rows.  Beside
-- them dsReceivableDetailBook's columns.
CREATE OR REPLACE PROCEDURE `rptReceivableDetailBook`(p_From_Date DATETIME, p_To_Date DATETIME, p_St_KH TEXT,
  p_User_ID VARCHAR(100), p_Store_ID TEXT)
BEGIN
  CALL sp_rpt2_Debt('R', p_From_Date, p_To_Date, p_St_KH, p_Store_ID);
  SELECT t.*, t.`IDCode` AS `so_chung_tu`, t.`AccDate` AS `ngay_chung_tu`, t.`Description` AS `noi_dung`,
         t.`UnitName` AS `don_vi_tinh`, t.`Quantity` AS `so_luong`, t.`UnitPrice` AS `don_gia`,
         t.`ObjectName` AS `ma_doi_tuong`, t.`Name` AS `ten_doi_tuong`, t.`Tel` AS `dien_thoai`, t.`Address` AS `dia_chi`,
         t.`ObjectName` AS `nhom`, t.`OpenDebit` AS `no_dau_ky`, t.`OpenCredit` AS `co_dau_ky`, t.`Debit` AS `no_phat_sinh`,
         t.`Credit` AS `co_phat_sinh`, t.`CloseDebit` AS `no_cuoi_ky`, t.`CloseCredit` AS `co_cuoi_ky`,
         t.`Remain` AS `con_lai`, CONCAT(t.`ObjectName`, t.`IsTypeCode`, DATE_FORMAT(t.`AccDate`, '%Y%m%d')) AS `sap_xep`,
         t.`AccDate` AS `ngay`, t.`ID` AS `chung_tu`, 0 AS `kieu_in`, 0 AS `loc`, t.`Debit` + t.`Credit` AS `tien_phieu`,
         0 AS `con_lai_khac`, t.`Credit` AS `tien_tra`, t.`VoucherType` AS `loai_phieu`, t.`StoreID` AS `storeID`,
         t.`StoreID` AS `ma_kho`
  FROM (SELECT r.*, c.`Name`, c.`Tel`, c.`Address`, GREATEST(s.`Opening`, 0) AS `OpenDebit`,
               GREATEST(-s.`Opening`, 0) AS `OpenCredit`, GREATEST(s.`Closing`, 0) AS `CloseDebit`,
               GREATEST(-s.`Closing`, 0) AS `CloseCredit`
        FROM (SELECT NULL AS `ID`, `ObjectID` AS `IDCode`, DATE(p_From_Date) AS `AccDate`, NULL AS `Description`,
                     NULL AS `UnitName`, NULL AS `Quantity`, NULL AS `UnitPrice`, 0 AS `Debit`, 0 AS `Credit`,
                     `Opening` AS `Remain`, 0 AS `IsTypeCode`, `ObjectID` AS `ObjectName`, NULL AS `VoucherType`,
                     NULL AS `StoreID`
              FROM `tmp_rpt2_DebtSum`
              UNION ALL
              SELECT l.`VoucherID`, l.`Number`, l.`Date`, l.`Description`, NULL, NULL, NULL, l.`Debit`, l.`Credit`,
                     s.`Opening` + SUM(l.`Debit` - l.`Credit`) OVER (PARTITION BY l.`ObjectID` ORDER BY l.`Date`, l.`Number`, l.`VoucherID`),
                     1, l.`ObjectID`, l.`VoucherType`, l.`StoreID`
              FROM `tmp_rpt2_DebtLine` l JOIN `tmp_rpt2_DebtSum` s ON s.`ObjectID` = l.`ObjectID`) r
        JOIN `tmp_rpt2_DebtSum` s ON s.`ObjectID` = r.`ObjectName` JOIN `Customer` c ON c.`ID` = r.`ObjectName`) t
  ORDER BY t.`ObjectName`, t.`IsTypeCode`, t.`AccDate`, t.`IDCode`;
END$$

-- ReportBus.TableRpt_PayableDetailBook_*: per vendor (@St_KH; none: all with a debt or a
-- movement) in the stores @Store_ID a heading row (IsHistory 0, DebitAccount 1111: Code = the
-- vendor, AccountName = his name) and a row a voucher of [@From_Date, @To_Date] (IsHistory 1: ID,
-- Number, SignDate, Description, Debit = what lowered the debt, Credit = what raised it); Remain
-- the running debt (owed: positive); every row carries the vendor's DebitOpen ... CreditClose,
-- the names frmPayableDetailBook_View reads.
CREATE OR REPLACE PROCEDURE `rptPayableDetailBook`(p_From_Date DATETIME, p_To_Date DATETIME, p_St_KH TEXT,
  p_User_ID VARCHAR(100), p_Store_ID TEXT)
BEGIN
  CALL sp_rpt2_Debt('P', p_From_Date, p_To_Date, p_St_KH, p_Store_ID);
  SELECT r.*, v.`Name` AS `AccountName`, GREATEST(-s.`Opening`, 0) AS `DebitOpen`, GREATEST(s.`Opening`, 0) AS `CreditOpen`,
         GREATEST(-s.`Closing`, 0) AS `DebitClose`, GREATEST(s.`Closing`, 0) AS `CreditClose`
  FROM (SELECT NULL AS `ID`, `ObjectID` AS `Number`, DATE(p_From_Date) AS `SignDate`, NULL AS `Description`,
               NULL AS `Unit`, NULL AS `Quantity`, NULL AS `UnitPrice`, 0 AS `Debit`, 0 AS `Credit`, `Opening` AS `Remain`,
               `ObjectID` AS `Code`, 1111 AS `DebitAccount`, 0 AS `IsHistory`, NULL AS `VoucherType`, NULL AS `StoreID`
        FROM `tmp_rpt2_DebtSum`
        UNION ALL
        SELECT l.`VoucherID`, l.`Number`, l.`Date`, l.`Description`, NULL, NULL, NULL, l.`Credit`, l.`Debit`,
               s.`Opening` + SUM(l.`Debit` - l.`Credit`) OVER (PARTITION BY l.`ObjectID` ORDER BY l.`Date`, l.`Number`, l.`VoucherID`),
               l.`ObjectID`, 331, 1, l.`VoucherType`, l.`StoreID`
        FROM `tmp_rpt2_DebtLine` l JOIN `tmp_rpt2_DebtSum` s ON s.`ObjectID` = l.`ObjectID`) r
  JOIN `tmp_rpt2_DebtSum` s ON s.`ObjectID` = r.`Code` JOIN `Vendor` v ON v.`ID` = r.`Code`
  ORDER BY r.`Code`, r.`IsHistory`, r.`SignDate`, r.`Number`;
END$$

-- ReportBus.TableRpt_OldDebt: the customers (@object_type 1) or vendors (2) of @St_KH (none: all)
-- who owe / are owed something at the end of @To_Date (fn_cash_Debt), with the day of the last
-- voucher that raised the debt and the days since.
CREATE OR REPLACE PROCEDURE `rptOldDebt`(p_To_Date DATETIME, p_St_KH TEXT, p_object_type INT)
BEGIN
  DECLARE v_to DATETIME DEFAULT DATE(IFNULL(p_To_Date, NOW()));
  SELECT t.*, DATEDIFF(v_to, t.`ngay_phat_sinh`) AS `so_ngay_no`
  FROM (SELECT o.`ID` AS `ma_doi_tuong`, o.`Name` AS `ten_doi_tuong`, o.`Address` AS `dia_chi`, o.`Tel` AS `dien_thoai`,
               fn_cash_Debt(IF(p_object_type = 2, 'P', 'R'), o.`ID`, v_to) AS `so_tien_no`,
               (SELECT MAX(x.`Date`) FROM `vw_cash_Receivable` x WHERE x.`ObjectID` = o.`ID` AND x.`Debit` > 0
                  AND x.`Date` < v_to + INTERVAL 1 DAY) AS `ngay_phat_sinh`
        FROM `Customer` o WHERE IFNULL(p_object_type, 1) <> 2 AND fn_rpt2_InList(p_St_KH, o.`ID`)
        UNION ALL
        SELECT o.`ID`, o.`Name`, o.`Address`, o.`Tel`, fn_cash_Debt('P', o.`ID`, v_to),
               (SELECT MAX(x.`Date`) FROM `vw_cash_Payable` x WHERE x.`ObjectID` = o.`ID` AND x.`Debit` > 0
                  AND x.`Date` < v_to + INTERVAL 1 DAY)
        FROM `Vendor` o WHERE p_object_type = 2 AND fn_rpt2_InList(p_St_KH, o.`ID`)) t
  WHERE t.`so_tien_no` > 0
  ORDER BY t.`ma_doi_tuong`;
END$$

DELIMITER ;

DELIMITER $$

-- ========================================================================== voucher prints ==
-- frmPrintGeneral prints one voucher: Rpt_<voucher> fills tmp_rpt2_Head (the voucher) and
-- tmp_rpt2_Line (its lines; none for a voucher of one amount) and sp_rpt2_PrintEnd gives one row a
-- line (one row for a voucher without lines) under the columns of the typed DataSets
-- (dsExport.spRpt_Export, dsImport.spRpt_Import, dsInnerExport.spRpt_InnerExport; every print
-- gives them all): So_tien = the lines with tax, less the discount, plus the extras (the amount
-- of a voucher without lines), Tong_cong = the lines' amount, Tra_ky_nay = what was paid at once,
-- Con_lai = what remains of it; for a customer's voucher No_ky_truoc = his debt before it
-- (fn_cash_Debt at its day, less what it adds) and So_du_no = his debt with it.
CREATE OR REPLACE PROCEDURE `sp_rpt2_PrintBegin`()
BEGIN
  CREATE OR REPLACE TEMPORARY TABLE `tmp_rpt2_Head` (`Number` VARCHAR(100), `Date` DATETIME, `ObjectID` VARCHAR(100),
    `ObjectName` VARCHAR(255), `ObjectAddress` VARCHAR(255), `Tel` VARCHAR(255), `Person` VARCHAR(255),
    `Description` VARCHAR(2000), `Doccument` VARCHAR(255), `StoreID` VARCHAR(100), `EmployeeID` VARCHAR(100),
    `UserID` VARCHAR(100), `Amount` DECIMAL(18,2), `Extras` DECIMAL(18,2), `Received` DECIMAL(18,2),
    `Discount` DECIMAL(18,2), `DiscountRate` DECIMAL(18,4), `Deposit` DECIMAL(18,2), `DeliveryAddress` VARCHAR(255),
    `DebtKind` CHAR(1));
  CREATE OR REPLACE TEMPORARY TABLE `tmp_rpt2_Line` (`Seq` INT AUTO_INCREMENT PRIMARY KEY, `StoreID` VARCHAR(100),
    `ProductID` VARCHAR(100), `Description` VARCHAR(2000), `Code` VARCHAR(100), `Spec` VARCHAR(255), `UnitID` VARCHAR(100),
    `UnitID2` VARCHAR(100), `Quantity` DECIMAL(18,4), `Quantity2` DECIMAL(18,4), `UnitPrice` DECIMAL(18,4),
    `Amount` DECIMAL(18,2), `TaxRate` DECIMAL(18,4), `TaxAmount` DECIMAL(18,2), `Note` VARCHAR(2000),
    `CostPrice` DECIMAL(18,4), `CostAmount` DECIMAL(18,2));
END$$

CREATE OR REPLACE PROCEDURE `sp_rpt2_PrintEnd`(p_Cost TINYINT)
BEGIN
  DECLARE v_n INT;
  DECLARE v_lines, v_cost, v_tax, v_sale, v_total, v_received, v_debt DECIMAL(18,2);
  SELECT COUNT(*), IFNULL(SUM(`Amount`), 0), IFNULL(SUM(`CostAmount`), 0), IFNULL(SUM(`TaxAmount`), 0)
    INTO v_n, v_lines, v_cost, v_tax FROM `tmp_rpt2_Line`;
  SELECT IF(v_n = 0, IFNULL(`Amount`, 0), v_lines + v_tax - IFNULL(`Discount`, 0) + IFNULL(`Extras`, 0)),
         IFNULL(`Received`, 0), IF(`DebtKind` = 'R' AND v_n > 0, fn_cash_Debt('R', `ObjectID`, `Date`), NULL)
    INTO v_sale, v_received, v_debt FROM `tmp_rpt2_Head` LIMIT 1;
  SET v_debt = v_debt - (v_sale - v_received), v_total = IF(p_Cost, v_cost, v_sale),
      v_lines = IF(v_n = 0, v_sale, IF(p_Cost, v_cost, v_lines));
  SELECT h.`Date` AS `Ngay_chung_tu`, h.`Number` AS `So_chung_tu`, h.`Person` AS `Nguoi_giao_dich`,
         h.`ObjectID` AS `Ma_doi_tuong`, COALESCE(NULLIF(h.`ObjectName`, ''), c.`Name`, v.`Name`) AS `Ten_doi_tuong`,
         COALESCE(NULLIF(h.`ObjectAddress`, ''), c.`Address`, v.`Address`) AS `Dia_chi_doi_tuong`,
         COALESCE(NULLIF(h.`Tel`, ''), c.`Tel`, v.`Tel`) AS `Dien_thoai`, h.`Description` AS `Noi_dung`,
         v_total AS `So_tien`, NULL AS `So_tien_bang_chu`, h.`Doccument` AS `Kem_theo`, IFNULL(h.`Extras`, 0) AS `Phu_thu`,
         IF(v_n > 0, v_sale - v_received, 0) AS `Con_lai`, v_debt AS `No_ky_truoc`, v_received AS `Tra_ky_nay`,
         v_debt + v_sale - v_received AS `So_du_no`, st.`ID` AS `Ma_kho`, st.`Name` AS `Ten_kho`,
         l.`ProductID` AS `Ma_hang`, COALESCE(p.`Name`, l.`Description`) AS `Ten_hang`, COALESCE(l.`Spec`, p.`Spec`) AS `Quy_cach`,
         l.`UnitID` AS `Ma_DVT`, IFNULL(u.`Name`, l.`UnitID`) AS `Ten_DVT`, l.`Quantity` AS `So_luong`,
         IF(p_Cost, l.`CostPrice`, l.`UnitPrice`) AS `Don_gia`, IF(p_Cost, l.`CostAmount`, l.`Amount`) AS `Thanh_tien`,
         l.`Note` AS `Ghi_chu`, v_lines AS `Tong_cong`, e.`Name` AS `Nhan_vien`, 0 AS `So_tien_ngoai_te`,
         l.`TaxRate` AS `Thue_suat`, l.`TaxAmount` AS `Tien_thue`, 0 AS `Tien_thue_ngoai_te`, IFNULL(h.`Deposit`, 0) AS `Tien_coc`,
         IFNULL(c.`NoPrintDebt`, 0) AS `Khong_in_no_cu`, st.`Address` AS `Dia_chi_kho`, st.`Tel` AS `Dien_thoai_kho`,
         NULL AS `Fax_kho`, NULL AS `Email_kho`, NULL AS `Website_kho`, h.`DeliveryAddress` AS `Dia_chi_giao_hang`,
         IFNULL(h.`DiscountRate`, 0) AS `ty_le_CK`, IFNULL(h.`Discount`, 0) AS `Tien_CK`, IFNULL(h.`Discount`, 0) AS `Chiet_khau`,
         NULL AS `Xe_VC`, l.`UnitID2` AS `Ma_DVT2`, IFNULL(u2.`Name`, l.`UnitID2`) AS `Ten_DVT2`, l.`Quantity2` AS `So_luong2`,
         l.`Quantity2` AS `soKG`, e.`Tel` AS `Dien_thoai_NV`, l.`Code` AS `So_cuon`, l.`Quantity2` AS `trong_luong`,
         h.`UserID` AS `Nguoi_lap_phieu`, h.`UserID` AS `Nguoi_Lap`, 0 AS `ty_trong`, p.`CategoryID` AS `Nhom`,
         k.`Name` AS `Ten_nhom`, l.`Code` AS `Ma_cuon`, 0 AS `Don_gia_GC`, 0 AS `Tien_GC`
  FROM `tmp_rpt2_Head` h LEFT JOIN `tmp_rpt2_Line` l ON 1 = 1
  LEFT JOIN `Store` st ON st.`ID` = COALESCE(NULLIF(l.`StoreID`, ''), h.`StoreID`)
  LEFT JOIN `Customer` c ON h.`DebtKind` = 'R' AND c.`ID` = h.`ObjectID`
  LEFT JOIN `Vendor` v ON h.`DebtKind` = 'P' AND v.`ID` = h.`ObjectID`
  LEFT JOIN `Employee` e ON e.`ID` = h.`EmployeeID` LEFT JOIN `Product` p ON p.`ID` = l.`ProductID`
  LEFT JOIN `Categories` k ON k.`ID` = p.`CategoryID` LEFT JOIN `Unit` u ON u.`ID` = l.`UnitID`
  LEFT JOIN `Unit` u2 ON u2.`ID` = l.`UnitID2`
  ORDER BY l.`Seq`;
END$$

-- A sale (@type ExportCost: at cost, UnitCostPrice and CostAmount).
CREATE OR REPLACE PROCEDURE `Rpt_Export`(p_type VARCHAR(100), p_ExportID VARCHAR(100))
BEGIN
  CALL sp_rpt2_PrintBegin();
  INSERT INTO `tmp_rpt2_Head` SELECT `Number`, `Date`, `CustomerID`, `CustomerName`, `CustomerAddress`, `customerTel`,
    `Receiver`, `Description`, `Doccument`, `StoreID`, `EmployeeID`, `UserID`, NULL, `Extras`, `ReceivedAmount`,
    `DiscountAmount`, `DiscountRate`, NULL, `deliveryAddress`, 'R' FROM `Export` WHERE `ID` = p_ExportID;
  INSERT INTO `tmp_rpt2_Line` (`StoreID`, `ProductID`, `Description`, `Code`, `Spec`, `UnitID`, `UnitID2`, `Quantity`,
    `Quantity2`, `UnitPrice`, `Amount`, `TaxRate`, `TaxAmount`, `Note`, `CostPrice`, `CostAmount`)
  SELECT `StoreID`, `ProductID`, `Description`, `Code`, `Spec`, `UnitID`, `UnitID2`, `Quantity`, `Quantity2`, `UnitPrice`,
    `Amount`, `TaxRate`, `TaxAmount`, `Note`, `UnitCostPrice`, `CostAmount` FROM `ExportDetail` WHERE `ExportID` = p_ExportID ORDER BY `ID`;
  CALL sp_rpt2_PrintEnd(IFNULL(p_type, '') = 'ExportCost');
END$$

CREATE OR REPLACE PROCEDURE `Rpt_Import`(p_ImportID VARCHAR(100))
BEGIN
  CALL sp_rpt2_PrintBegin();
  INSERT INTO `tmp_rpt2_Head` SELECT `Num`, `Date`, `ObjectID`, `VendorName`, `Address`, NULL, `Deliverer`, `Description`,
    `Doccument`, `StoreID`, NULL, `UserID`, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'P' FROM `Import` WHERE `ID` = p_ImportID;
  INSERT INTO `tmp_rpt2_Line` (`StoreID`, `ProductID`, `Description`, `Code`, `Spec`, `UnitID`, `UnitID2`, `Quantity`,
    `Quantity2`, `UnitPrice`, `Amount`, `TaxRate`, `TaxAmount`, `Note`)
  SELECT `StoreID`, `ProductID`, `Description`, `Code`, `Spec`, `UnitID`, `UnitID2`, `Quantity`, `Quantity2`, `UnitPrice`,
    `Amount`, `TaxRate`, `TaxAmount`, `Note` FROM `ImportDetail` WHERE `ImportID` = p_ImportID ORDER BY `ID`;
  CALL sp_rpt2_PrintEnd(0);
END$$

CREATE OR REPLACE PROCEDURE `Rpt_ImExportDirect`(p_ImExportDirectID VARCHAR(100))
BEGIN
  CALL sp_rpt2_PrintBegin();
  INSERT INTO `tmp_rpt2_Head` SELECT `Number`, `Date`, `CustomerID`, `CustomerName`, `CustomerAddress`, `TelContact`,
    `Receiver`, `Description`, `Doccument`, NULL, `EmployeeID`, `UserID`, NULL, NULL, `ReceivedAmount`, `DiscountAmount`,
    NULL, NULL, NULL, 'R' FROM `ImExportDirect` WHERE `ID` = p_ImExportDirectID;
  INSERT INTO `tmp_rpt2_Line` (`StoreID`, `ProductID`, `Description`, `Spec`, `UnitID`, `UnitID2`, `Quantity`,
    `Quantity2`, `UnitPrice`, `Amount`, `TaxRate`, `TaxAmount`, `Note`, `CostPrice`, `CostAmount`)
  SELECT `StoreID`, `ProductID`, `Description`, `Spec`, `UnitID`, `UnitID2`, `Quantity`, `Quantity2`, `UnitPrice`,
    `Amount`, `TaxRate`, `TaxAmount`, `Note`, `UnitCostPrice`, `CostAmount`
  FROM `ImExportDirectDetail` WHERE `ImExportDirectID` = p_ImExportDirectID ORDER BY `ID`;
  CALL sp_rpt2_PrintEnd(0);
END$$

CREATE OR REPLACE PROCEDURE `Rpt_SaleReturn`(p_SaleReturnID VARCHAR(100))
BEGIN
  CALL sp_rpt2_PrintBegin();
  INSERT INTO `tmp_rpt2_Head` SELECT `number`, `date`, `objectID`, `objectName`, `objectAddress`, NULL, `deliverer`,
    `description`, `doccument`, `storeID`, NULL, `userID`, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL
  FROM `SaleReturn` WHERE `ID` = p_SaleReturnID;
  INSERT INTO `tmp_rpt2_Line` (`StoreID`, `ProductID`, `Description`, `Code`, `UnitID`, `UnitID2`, `Quantity`,
    `Quantity2`, `UnitPrice`, `Amount`, `TaxRate`, `TaxAmount`, `Note`, `CostPrice`, `CostAmount`)
  SELECT `StoreID`, `ProductID`, `Description`, `Code`, `UnitID`, `UnitID2`, `Quantity`, `Quantity2`, `UnitPrice`,
    `Amount`, `TaxRate`, `TaxAmount`, `Note`, `UnitCostPrice`, `CostAmount`
  FROM `SaleReturnDetail` WHERE `SaleReturnID` = p_SaleReturnID ORDER BY `ID`;
  CALL sp_rpt2_PrintEnd(0);
END$$

CREATE OR REPLACE PROCEDURE `Rpt_ExportVendor`(p_ExportVendorID VARCHAR(100))
BEGIN
  CALL sp_rpt2_PrintBegin();
  INSERT INTO `tmp_rpt2_Head` SELECT `Number`, `Date`, `ObjectID`, `ObjectName`, `ObjectAddress`, NULL, `Deliverer`,
    `Description`, `Doccument`, `StoreID`, NULL, `UserID`, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'P'
  FROM `ExportVendor` WHERE `ID` = p_ExportVendorID;
  INSERT INTO `tmp_rpt2_Line` (`StoreID`, `ProductID`, `Description`, `Code`, `UnitID`, `UnitID2`, `Quantity`,
    `Quantity2`, `UnitPrice`, `Amount`, `TaxRate`, `TaxAmount`, `Note`)
  SELECT `StoreID`, `ProductID`, `Description`, `Code`, `UnitID`, `UnitID2`, `Quantity`, `Quantity2`, `UnitPrice`,
    `Amount`, `TaxRate`, `TaxAmount`, `Note` FROM `ExportVendorDetail` WHERE `ExportVendorID` = p_ExportVendorID ORDER BY `ID`;
  CALL sp_rpt2_PrintEnd(0);
END$$

CREATE OR REPLACE PROCEDURE `Rpt_StockTransfer`(p_StockTransferID VARCHAR(100))
BEGIN
  CALL sp_rpt2_PrintBegin();
  INSERT INTO `tmp_rpt2_Head` SELECT `Number`, `Date`, `ObjectID`, `ObjectName`, `ObjectAddress`, NULL, `Receiver`,
    `Description`, `Doccument`, NULL, NULL, `UserID`, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL
  FROM `StockTransfer` WHERE `ID` = p_StockTransferID;
  INSERT INTO `tmp_rpt2_Line` (`StoreID`, `ProductID`, `Description`, `Code`, `UnitID`, `UnitID2`, `Quantity`,
    `Quantity2`, `UnitPrice`, `Amount`, `Note`)
  SELECT `ExportStore`, `ProductID`, `Description`, `Code`, `UnitID`, `UnitID2`, `Quantity`, `Quantity2`, `UnitPrice`,
    `Amount`, CONCAT(IFNULL(`ExportStore`, ''), ' > ', IFNULL(`ImportStore`, ''))
  FROM `StockTransferDetail` WHERE `StockTransferID` = p_StockTransferID ORDER BY `ID`;
  CALL sp_rpt2_PrintEnd(0);
END$$

CREATE OR REPLACE PROCEDURE `Rpt_Quotation`(p_QuotationID VARCHAR(100))
BEGIN
  CALL sp_rpt2_PrintBegin();
  INSERT INTO `tmp_rpt2_Head` SELECT `Number`, `Date`, `CustomerID`, `CustomerName`, `CustomerAddress`, `Tel`, `Contact`,
    `Note`, NULL, `StoreID`, NULL, `UserID`, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL
  FROM `Quotation` WHERE `QuoteID` = p_QuotationID;
  INSERT INTO `tmp_rpt2_Line` (`ProductID`, `Description`, `UnitID`, `UnitID2`, `Quantity`, `Quantity2`, `UnitPrice`,
    `Amount`, `TaxRate`, `TaxAmount`, `Note`)
  SELECT `ProductID`, `Description`, `UnitID`, `UnitID2`, `Quantity`, `Quantity2`, `UnitPrice`, `Amount`, `TaxRate`,
    `TaxAmount`, `Note` FROM `QuotationDetail` WHERE `QuotationID` = p_QuotationID ORDER BY `ID`;
  CALL sp_rpt2_PrintEnd(0);
END$$

CREATE OR REPLACE PROCEDURE `Rpt_InnerExport`(p_InnerExportID VARCHAR(100))
BEGIN
  CALL sp_rpt2_PrintBegin();
  INSERT INTO `tmp_rpt2_Head` SELECT `vNumber`, `dDate`, `iCustomerID`, `vCustomerName`, `vCustomerAddress`, NULL,
    `vReceiver`, `nvDescription`, `vDoccument`, `vStoreID`, `iEmployeeID`, `iUserID`, NULL, `iExtras`,
    `iReceivedAmount`, NULL, NULL, NULL, NULL, NULL FROM `InnerExport` WHERE `iID` = p_InnerExportID;
  INSERT INTO `tmp_rpt2_Line` (`StoreID`, `ProductID`, `Description`, `Code`, `Spec`, `UnitID`, `UnitID2`, `Quantity`,
    `Quantity2`, `UnitPrice`, `Amount`, `TaxRate`, `TaxAmount`, `Note`, `CostPrice`, `CostAmount`)
  SELECT `StoreID`, `ProductID`, `Description`, `Code`, `Spec`, `UnitID`, `UnitID2`, `Quantity`, `Quantity2`, `UnitPrice`,
    `Amount`, `TaxRate`, `TaxAmount`, `Note`, `UnitCostPrice`, `CostAmount`
  FROM `InnerExportDetail` WHERE `InnerExportID` = p_InnerExportID ORDER BY `ID`;
  CALL sp_rpt2_PrintEnd(0);
END$$

CREATE OR REPLACE PROCEDURE `Rpt_Order`(p_OrderID VARCHAR(100))
BEGIN
  CALL sp_rpt2_PrintBegin();
  INSERT INTO `tmp_rpt2_Head` SELECT `Number`, `Date`, `CustomerID`, `CustomerName`, `CustomerAddress`, `Tel`, `Receiver`,
    `Note`, NULL, `StoreID`, `EmployeeID`, `UserID`, NULL, `Extras`, NULL, NULL, NULL, `Deposit`, NULL, NULL
  FROM `Orders` WHERE `ID` = p_OrderID;
  INSERT INTO `tmp_rpt2_Line` (`ProductID`, `Description`, `Spec`, `UnitID`, `UnitID2`, `Quantity`, `Quantity2`,
    `UnitPrice`, `Amount`, `TaxRate`, `TaxAmount`, `Note`)
  SELECT `ProductID`, `Description`, `Spec`, `UnitID`, `UnitID2`, `Quantity`, `Quantity2`, `UnitPrice`, `Amount`,
    `TaxRate`, `TaxAmount`, `Note` FROM `OrderDetail` WHERE `OrderID` = p_OrderID ORDER BY `ID`;
  CALL sp_rpt2_PrintEnd(0);
END$$

CREATE OR REPLACE PROCEDURE `Rpt_OrderVendor`(p_OrderVendorID VARCHAR(100))
BEGIN
  CALL sp_rpt2_PrintBegin();
  INSERT INTO `tmp_rpt2_Head` SELECT `Number`, `Date`, `VendorID`, `VendorName`, `VendorAddress`, `Tel`, `Receiver`,
    `Note`, NULL, `StoreID`, NULL, `UserID`, NULL, `Extras`, NULL, NULL, NULL, `Deposit`, `DeliveryAddress`, NULL
  FROM `OrderVendor` WHERE `ID` = p_OrderVendorID;
  INSERT INTO `tmp_rpt2_Line` (`ProductID`, `Description`, `Spec`, `UnitID`, `UnitID2`, `Quantity`, `Quantity2`,
    `UnitPrice`, `Amount`, `TaxRate`, `TaxAmount`, `Note`)
  SELECT `ProductID`, `Description`, `Spec`, `UnitID`, `UnitID2`, `Quantity`, `Quantity2`, `UnitPrice`, `Amount`,
    `TaxRate`, `TaxAmount`, `Note` FROM `OrderVendorDetail` WHERE `OrderVendorID` = p_OrderVendorID ORDER BY `ID`;
  CALL sp_rpt2_PrintEnd(0);
END$$

CREATE OR REPLACE PROCEDURE `Rpt_AdjustInventory`(p_AdjustInventoryID VARCHAR(100))
BEGIN
  CALL sp_rpt2_PrintBegin();
  INSERT INTO `tmp_rpt2_Head` SELECT `Number`, `Date`, NULL, NULL, NULL, NULL, NULL, `Description`, NULL, `StoreID`, NULL,
    `UserID`, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL FROM `AdjustInventory` WHERE `ID` = p_AdjustInventoryID;
  INSERT INTO `tmp_rpt2_Line` (`ProductID`, `Description`, `Code`, `UnitID`, `UnitID2`, `Quantity`, `Quantity2`,
    `UnitPrice`, `Amount`, `Note`)
  SELECT `ProductID`, `Description`, `Code`, `UnitID`, `UnitID2`, `Quantity`, `Quantity2`, `UnitPrice`, `Amount`, `Note`
  FROM `AdjustInventoryDetail` WHERE `AdjustInventoryID` = p_AdjustInventoryID;
  CALL sp_rpt2_PrintEnd(0);
END$$

-- The vouchers of one amount: cash and bank receipts and payments, debt vouchers, other income.
CREATE OR REPLACE PROCEDURE `Rpt_Receipt`(p_ID VARCHAR(100))
BEGIN
  CALL sp_rpt2_PrintBegin();
  INSERT INTO `tmp_rpt2_Head` SELECT `Number`, `Date`, `CustomerID`, `ObjectName`, `ObjectAddress`, NULL, NULL,
    `Description`, `Doccument`, `StoreID`, NULL, `UserID`, `Amount`, NULL, NULL, NULL, NULL, NULL, NULL,
    CASE `ReceiptType` WHEN '1' THEN 'R' WHEN '3' THEN 'P' END FROM `Receipt` WHERE `ID` = p_ID;
  CALL sp_rpt2_PrintEnd(0);
END$$

CREATE OR REPLACE PROCEDURE `Rpt_ReceiptBank`(p_ID VARCHAR(100))
BEGIN
  CALL sp_rpt2_PrintBegin();
  INSERT INTO `tmp_rpt2_Head` SELECT `Number`, `Date`, `ObjectID`, `ObjectName`, `ObjectAddress`, NULL, `BankName`,
    `Description`, `Doccument`, `StoreID`, NULL, `UserID`, `Amount`, NULL, NULL, NULL, NULL, NULL, NULL,
    CASE `ReceiptBankType` WHEN 1 THEN 'R' WHEN 3 THEN 'P' END FROM `ReceiptBank` WHERE `ID` = p_ID;
  CALL sp_rpt2_PrintEnd(0);
END$$

CREATE OR REPLACE PROCEDURE `Rpt_Payment`(p_ID VARCHAR(100))
BEGIN
  CALL sp_rpt2_PrintBegin();
  INSERT INTO `tmp_rpt2_Head` SELECT `Ph_Number`, `Ph_Date`, `Ph_VendorID`, `Den_tieger`, `Ph_ObjectAddress`, NULL,
    `AddName`, `Ph_Description`, `Ph_Doccument`, `Ph_Store_ID`, NULL, `User_ID`, `Foryo_Amount`, NULL, NULL, NULL, NULL,
    NULL, NULL, CASE `Ph_Pay_ID` WHEN 1 THEN 'P' WHEN 2 THEN 'R' END FROM `Payment` WHERE `Ph_ID` = p_ID;
  CALL sp_rpt2_PrintEnd(0);
END$$

CREATE OR REPLACE PROCEDURE `Rpt_PaymentBank`(p_ID VARCHAR(100))
BEGIN
  CALL sp_rpt2_PrintBegin();
  INSERT INTO `tmp_rpt2_Head` SELECT `Number`, `Date`, `ObjectID`, `ObjectName`, `ObjectAddress`, NULL, `BankName`,
    `Description`, `Doccument`, `StoreID`, NULL, `UserID`, `Amount`, NULL, NULL, NULL, NULL, NULL, NULL,
    CASE `PaymentBankType` WHEN '1' THEN 'P' WHEN '3' THEN 'R' END FROM `PaymentBank` WHERE `ID` = p_ID;
  CALL sp_rpt2_PrintEnd(0);
END$$

CREATE OR REPLACE PROCEDURE `Rpt_AddDebitCustomer`(p_ID VARCHAR(100))
BEGIN
  CALL sp_rpt2_PrintBegin();
  INSERT INTO `tmp_rpt2_Head` SELECT `Number`, `Date`, `CustomerID`, `ObjectName`, `ObjectAddress`, NULL, NULL,
    `Description`, `Doccument`, `StoreID`, NULL, `UserID`, `Amount`, NULL, NULL, NULL, NULL, NULL, NULL, 'R'
  FROM `AddDebitCustomer` WHERE `ID` = p_ID;
  CALL sp_rpt2_PrintEnd(0);
END$$

CREATE OR REPLACE PROCEDURE `Rpt_AddDebitVendor`(p_ID VARCHAR(100))
BEGIN
  CALL sp_rpt2_PrintBegin();
  INSERT INTO `tmp_rpt2_Head` SELECT `number`, `date`, `vendorID`, `objectName`, `objectAddress`, NULL, NULL,
    `description`, `doccument`, `storeID`, NULL, `userID`, `amount`, NULL, NULL, NULL, NULL, NULL, NULL, 'P'
  FROM `AddDebitVendor` WHERE `ID` = p_ID;
  CALL sp_rpt2_PrintEnd(0);
END$$

CREATE OR REPLACE PROCEDURE `Rpt_IncomeVoucher`(p_ID VARCHAR(100))
BEGIN
  CALL sp_rpt2_PrintBegin();
  INSERT INTO `tmp_rpt2_Head` SELECT `Number`, `Date`, `ObjectID`, `ObjectName`, `ObjectAddress`, NULL, `IncomeName`,
    `Description`, `Doccument`, `StoreID`, NULL, `UserID`, `Amount`, NULL, NULL, NULL, NULL, NULL, NULL, NULL
  FROM `IncomeVoucher` WHERE `ID` = p_ID;
  CALL sp_rpt2_PrintEnd(0);
END$$

-- The opening balances of the year @year (frmPrintGeneral "sumdebit" / "sumdebitcustomer"): per
-- vendor / customer and store, debit and credit side; @User_ID's stores (fn_cash_UserStore).
CREATE OR REPLACE PROCEDURE `Rpt_PayableBalance`(p_year INT, p_User_ID VARCHAR(100))
BEGIN
  SELECT b.`VendorID` AS `Ma_doi_tuong`, v.`Name` AS `Ten_doi_tuong`, v.`Address` AS `Dia_chi_doi_tuong`, b.`StoreID` AS `Ma_kho`,
         b.`Year` AS `Nam`, IFNULL(b.`OpenDebit`, 0) AS `No_dau_ky`, IFNULL(b.`OpenCredit`, 0) AS `Co_dau_ky`
  FROM `PayableBalance` b LEFT JOIN `Vendor` v ON v.`ID` = b.`VendorID`
  WHERE b.`Year` = p_year AND fn_cash_UserStore(p_User_ID, b.`StoreID`)
  ORDER BY b.`VendorID`, b.`StoreID`;
END$$

CREATE OR REPLACE PROCEDURE `Rpt_ReceivableBalance`(p_year INT, p_User_ID VARCHAR(100))
BEGIN
  SELECT b.`CustomerID` AS `Ma_doi_tuong`, c.`Name` AS `Ten_doi_tuong`, c.`Address` AS `Dia_chi_doi_tuong`, b.`StoreID` AS `Ma_kho`,
         b.`Year` AS `Nam`, IFNULL(b.`OpenDebit`, 0) AS `No_dau_ky`, IFNULL(b.`OpenCredit`, 0) AS `Co_dau_ky`
  FROM `ReceivableBalance` b LEFT JOIN `Customer` c ON c.`ID` = b.`CustomerID`
  WHERE b.`Year` = p_year AND fn_cash_UserStore(p_User_ID, b.`StoreID`)
  ORDER BY b.`CustomerID`, b.`StoreID`;
END$$

-- The product list (frmPrintGeneral "product").
CREATE OR REPLACE PROCEDURE `Rpt_Product`()
BEGIN
  SELECT p.`ID` AS `Ma_hang`, p.`Name` AS `Ten_hang`, p.`Spec` AS `Quy_cach`, p.`UnitID` AS `Ma_DVT`,
         IFNULL(u.`Name`, p.`UnitID`) AS `Ten_DVT`, p.`CategoryID` AS `Nhom`, k.`Name` AS `Ten_nhom`,
         p.`BuyPrice` AS `Gia_mua`, p.`SalePrice` AS `Gia_ban`, p.`SalePrice2` AS `Gia_ban2`
  FROM `Product` p LEFT JOIN `Unit` u ON u.`ID` = p.`UnitID` LEFT JOIN `Categories` k ON k.`ID` = p.`CategoryID`
  ORDER BY p.`ID`;
END$$

DELIMITER ;
