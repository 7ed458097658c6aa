-- 40_reports.sql: the report procedures (ReportBus -> ReportDataAccess.GetTableForReport) of the
-- cash and bank books, employee advances, contractors, expenses, other income, imports, internal
-- sales, apportioned costs and income statements.  41_reports.sql holds the others.
-- Conventions (as every database/*.sql): a parameter @X of the client is p_X here; every parameter
-- any caller sends is declared (unsent ones arrive NULL); one result set.  Periods are whole days
-- (the forms send the To date with its time of day).  A list parameter (@St_KH, @St_SP, @Store_ID
-- ...) holds one code or several joined by ",", ";" or "|" (the pickers and forms join them so,
-- some quoted: A','B); empty or NULL means all (fn_rpt_InList).  Only current vouchers count
-- (Status 1).  Column names follow the typed DataSets of SOLRIFEN (spRpt_IncomeStatement) and,
-- where none exists, their style; the contractor books have the columns of
-- frmPayableSummaryBook_View's grid, where the forms show them.

DELIMITER $$

-- 1 when p_ID is one of the codes of list p_List, or the list is empty.
CREATE OR REPLACE FUNCTION `fn_rpt_InList`(p_List TEXT, p_ID VARCHAR(255)) RETURNS TINYINT
DETERMINISTIC
BEGIN
  RETURN IFNULL(TRIM(p_List), '') = ''
      OR FIND_IN_SET(IFNULL(p_ID, ''), REGEXP_REPLACE(REPLACE(TRIM(p_List), '''', ''), '\\s*[,;|]\\s*', ',')) > 0;
END$$

-- 1 when a date falls in the days p_From .. p_To.
CREATE OR REPLACE FUNCTION `fn_rpt_InPeriod`(p_Date DATETIME, p_From DATETIME, p_To DATETIME) RETURNS TINYINT
DETERMINISTIC
BEGIN
  RETURN IFNULL(p_Date >= DATE(p_From) AND p_Date < DATE(p_To) + INTERVAL 1 DAY, 0);
END$$

DELIMITER ;

-- Money in and out, one row per current voucher: Book 'cash' (Receipt, AddCash, Payment), 'bank'
-- (ReceiptBank, AddCashInBank, PaymentBank) or 'debt' (AddDebitEmployee, no money moves).
-- ObjectType: C customer, E employee, V vendor, K contractor, X expense, I other income, O other;
-- the types of the vouchers are read as 30_cash.sql reads them (Payment type 3 is an expense,
-- 5 a contractor; a bank payment with an expense and no other object type is an expense).
-- AddDebitEmployee raises what the company owes the employee, as a receipt from him does.
CREATE OR REPLACE VIEW `vw_rpt_Money` AS
SELECT 'cash' AS `Book`, 'Receipt' AS `VoucherType`, `ID` AS `VoucherID`, `Number`, `Date`, `StoreID`,
       NULL AS `BankID`, NULL AS `BankName`,
       CASE `ReceiptType` WHEN '1' THEN 'C' WHEN '2' THEN 'E' WHEN '3' THEN 'V' WHEN '4' THEN 'I' ELSE 'O' END AS `ObjectType`,
       `CustomerID` AS `ObjectID`, `ObjectName`, `Description`, NULL AS `ExpenseID`, `IncomeID`,
       IFNULL(`Amount`, 0) AS `AmountIn`, 0 AS `AmountOut`
FROM `Receipt` WHERE `Status` = 1
UNION ALL
SELECT 'cash', 'AddCash', `ID`, `Number`, `Date`, `StoreID`, NULL, NULL, 'O', NULL, NULL, `Description`, NULL, NULL,
       IFNULL(`Amount`, 0), 0
FROM `AddCash` WHERE `Status` = 1
UNION ALL
SELECT 'cash', 'Payment', `Ph_ID`, `Ph_Number`, `Ph_Date`, `Ph_Store_ID`, NULL, NULL,
       CASE `Ph_Pay_ID` WHEN 1 THEN 'V' WHEN 2 THEN 'C' WHEN 3 THEN 'X' WHEN 4 THEN 'E' WHEN 5 THEN 'K' ELSE 'O' END,
       `Ph_VendorID`, `Den_tieger`, `Ph_Description`, IF(`Ph_Pay_ID` = 3, `Ph_ExpenseID`, NULL), NULL,
       0, IFNULL(`Foryo_Amount`, 0)
FROM `Payment` WHERE `Ph_Status` = 1
UNION ALL
SELECT 'bank', 'ReceiptBank', `ID`, `Number`, `Date`, `StoreID`, `BankID`, `BankName`,
       CASE `ReceiptBankType` WHEN 1 THEN 'C' WHEN 2 THEN 'E' WHEN 3 THEN 'V' ELSE 'O' END,
       `ObjectID`, `ObjectName`, `Description`, NULL, `IncomeID`, IFNULL(`Amount`, 0), 0
FROM `ReceiptBank` WHERE `Status` = 1
UNION ALL
SELECT 'bank', 'AddCashInBank', `ID`, `Number`, `Date`, `StoreID`, `BankID`, `BankName`, 'O', NULL, NULL,
       `Description`, NULL, NULL, IFNULL(`Amount`, 0), 0
FROM `AddCashInBank` WHERE `Status` = 1
UNION ALL
SELECT 'bank', 'PaymentBank', `ID`, `Number`, `Date`, `StoreID`, `BankID`, `BankName`,
       CASE `PaymentBankType` WHEN '1' THEN 'V' WHEN '3' THEN 'C' WHEN '4' THEN 'E'
         ELSE IF(`IsExpense` = 1 AND IFNULL(`ExpenseID`, '') <> '', 'X', 'O') END,
       `ObjectID`, `ObjectName`, `Description`, IF(`IsExpense` = 1, `ExpenseID`, NULL), NULL, 0, IFNULL(`Amount`, 0)
FROM `PaymentBank` WHERE `Status` = 1
UNION ALL
SELECT 'debt', 'AddDebitEmployee', `ID`, `number`, `date`, `storeID`, NULL, NULL, 'E', `objectID`, `objectName`,
       `description`, NULL, NULL, IFNULL(`amount`, 0), 0
FROM `AddDebitEmployee` WHERE `status` = 1;

-- Lines of the current purchases with the names of vendor, store, category, product and unit.
CREATE OR REPLACE VIEW `vw_rpt_ImportLine` AS
SELECT i.`ID` AS `ImportID`, d.`ID` AS `DetailID`, i.`Num` AS `so_chung_tu`, i.`Date` AS `ngay_chung_tu`, i.`Description` AS `noi_dung`,
       i.`ObjectID` AS `ma_ncc`, IFNULL(v.`Name`, i.`VendorName`) AS `ten_ncc`,
       COALESCE(NULLIF(d.`StoreID`, ''), i.`StoreID`) AS `ma_kho`, s.`Name` AS `ten_kho`,
       p.`CategoryID` AS `ma_loai`, c.`Name` AS `ten_loai`, d.`ProductID` AS `ma_hang`,
       IFNULL(p.`Name`, d.`Description`) AS `ten_hang`, d.`UnitID` AS `ma_dvt`, u.`Name` AS `ten_dvt`,
       IFNULL(d.`Quantity`, 0) AS `so_luong`, IFNULL(d.`UnitPrice`, 0) AS `don_gia`, IFNULL(d.`Amount`, 0) AS `thanh_tien`,
       IFNULL(d.`TaxAmount`, 0) AS `tien_thue`, IFNULL(d.`AddCostAmount`, 0) + IFNULL(d.`ImportTaxAmount`, 0) AS `chi_phi`,
       IFNULL(d.`Amount`, 0) + IFNULL(d.`TaxAmount`, 0) AS `tong_cong`
FROM `ImportDetail` d JOIN `Import` i ON i.`ID` = d.`ImportID`
  LEFT JOIN `Vendor` v ON v.`ID` = i.`ObjectID` LEFT JOIN `Product` p ON p.`ID` = d.`ProductID`
  LEFT JOIN `Categories` c ON c.`ID` = p.`CategoryID` LEFT JOIN `Unit` u ON u.`ID` = d.`UnitID`
  LEFT JOIN `Store` s ON s.`ID` = COALESCE(NULLIF(d.`StoreID`, ''), i.`StoreID`)
WHERE i.`Status` = 1;

-- Lines of the current internal sales (InnerExport) with the names of customer, employee and
-- product; revenue = Amount, cost = CostAmount.
CREATE OR REPLACE VIEW `vw_rpt_InnerSaleLine` AS
SELECT m.`iID` AS `InnerExportID`, m.`vNumber` AS `so_chung_tu`, m.`dDate` AS `ngay_chung_tu`,
       m.`nvDescription` AS `noi_dung`, m.`iCustomerID` AS `ma_khach_hang`,
       IFNULL(c.`Name`, m.`vCustomerName`) AS `ten_khach_hang`, m.`iEmployeeID` AS `ma_nhan_vien`,
       e.`Name` AS `ten_nhan_vien`, d.`ProductID` AS `ma_hang`, IFNULL(p.`Name`, d.`Description`) AS `ten_hang`,
       d.`UnitID` AS `don_vi_tinh`, IFNULL(d.`Quantity`, 0) AS `so_luong`, IFNULL(d.`UnitPrice`, 0) AS `don_gia`,
       IFNULL(d.`Amount`, 0) AS `doanh_thu`, IFNULL(d.`TaxAmount`, 0) AS `tien_thue`,
       IFNULL(d.`CostAmount`, 0) AS `tien_von`, IFNULL(d.`Amount`, 0) - IFNULL(d.`CostAmount`, 0) AS `chenh_lech`
FROM `InnerExportDetail` d JOIN `InnerExport` m ON m.`iID` = d.`InnerExportID`
  LEFT JOIN `Customer` c ON c.`ID` = m.`iCustomerID` LEFT JOIN `Employee` e ON e.`ID` = m.`iEmployeeID`
  LEFT JOIN `Product` p ON p.`ID` = d.`ProductID`
WHERE m.`iStatus` = 1;

-- Costs apportioned to purchase lines (Payment_impdt), on the date of the cash or bank payment.
CREATE OR REPLACE VIEW `vw_rpt_Apportion` AS
SELECT a.`PaymentID`, COALESCE(pc.`Ph_Number`, pb.`Number`) AS `so_phieu_chi`,
       COALESCE(pc.`Ph_Date`, pb.`Date`, a.`UpdateTime`) AS `ngay_phieu_chi`, l.`so_chung_tu` AS `so_phieu_nhap`,
       l.`ngay_chung_tu` AS `ngay_phieu_nhap`, l.`ma_ncc`, l.`ten_ncc`, l.`ma_kho`, l.`ten_kho`, l.`ma_hang`,
       l.`ten_hang`, l.`ma_dvt`, l.`so_luong`, l.`thanh_tien` AS `tien_hang`, IFNULL(a.`Amount`, 0) AS `chi_phi_phan_bo`,
       a.`ApportionType` AS `loai_phan_bo`
FROM `Payment_impdt` a JOIN `vw_rpt_ImportLine` l ON l.`DetailID` = a.`ImportDetailID`
  LEFT JOIN `Payment` pc ON pc.`Ph_ID` = a.`PaymentID` LEFT JOIN `PaymentBank` pb ON pb.`ID` = a.`PaymentID`
WHERE IFNULL(pc.`Ph_Status`, 1) = 1 AND IFNULL(pb.`Status`, 1) = 1;

DELIMITER $$

-- Cash book of the stores @Store_ID: every cash receipt and payment of the period, in date order,
-- with the store's opening (all cash movements before the period), the running balance after the
-- row (ton) and the closing (ton_cuoi_ky).  @type is not used ("").
CREATE OR REPLACE PROCEDURE `rptTreasurerBook`(p_type VARCHAR(100), p_From_Date DATETIME, p_To_Date DATETIME,
  p_Store_ID TEXT)
BEGIN
  SELECT m.`VoucherID` AS `ID`, m.`Date` AS `ngay_chung_tu`, IF(m.`AmountIn` <> 0, m.`Number`, NULL) AS `so_phieu_thu`,
         IF(m.`AmountOut` <> 0, m.`Number`, NULL) AS `so_phieu_chi`, m.`VoucherType` AS `loai_phieu`,
         m.`ObjectID` AS `ma_doi_tuong`, m.`ObjectName` AS `ten_doi_tuong`, m.`Description` AS `noi_dung`,
         m.`StoreID` AS `ma_kho`, o.`ton_dau_ky`, m.`AmountIn` AS `so_tien_thu`, m.`AmountOut` AS `so_tien_chi`,
         o.`ton_dau_ky` + SUM(m.`AmountIn` - m.`AmountOut`) OVER (ORDER BY m.`Date`, m.`Number`, m.`VoucherID`) AS `ton`,
         o.`ton_dau_ky` + SUM(m.`AmountIn` - m.`AmountOut`) OVER () AS `ton_cuoi_ky`
  FROM `vw_rpt_Money` m
    JOIN (SELECT IFNULL(SUM(`AmountIn` - `AmountOut`), 0) AS `ton_dau_ky` FROM `vw_rpt_Money`
          WHERE `Book` = 'cash' AND fn_rpt_InList(p_Store_ID, `StoreID`) AND `Date` < DATE(p_From_Date)) o
  WHERE m.`Book` = 'cash' AND fn_rpt_InList(p_Store_ID, m.`StoreID`) AND fn_rpt_InPeriod(m.`Date`, p_From_Date, p_To_Date)
  ORDER BY m.`Date`, m.`Number`, m.`VoucherID`;
END$$

-- Bank book of the banks @St_ThuKho: as the cash book, one account per bank.
CREATE OR REPLACE PROCEDURE `rptBankBook`(p_type VARCHAR(100), p_From_Date DATETIME, p_To_Date DATETIME,
  p_St_ThuKho TEXT)
BEGIN
  SELECT m.`VoucherID` AS `ID`, m.`BankID` AS `ma_ngan_hang`, IFNULL(b.`Name`, m.`BankName`) AS `ten_ngan_hang`,
         m.`Date` AS `ngay_chung_tu`, IF(m.`AmountIn` <> 0, m.`Number`, NULL) AS `so_phieu_thu`,
         IF(m.`AmountOut` <> 0, m.`Number`, NULL) AS `so_phieu_chi`, m.`VoucherType` AS `loai_phieu`,
         m.`ObjectID` AS `ma_doi_tuong`, m.`ObjectName` AS `ten_doi_tuong`, m.`Description` AS `noi_dung`,
         IFNULL(o.`ton_dau_ky`, 0) AS `ton_dau_ky`, m.`AmountIn` AS `so_tien_thu`, m.`AmountOut` AS `so_tien_chi`,
         IFNULL(o.`ton_dau_ky`, 0) + SUM(m.`AmountIn` - m.`AmountOut`)
           OVER (PARTITION BY m.`BankID` ORDER BY m.`Date`, m.`Number`, m.`VoucherID`) AS `ton`,
         IFNULL(o.`ton_dau_ky`, 0) + SUM(m.`AmountIn` - m.`AmountOut`) OVER (PARTITION BY m.`BankID`) AS `ton_cuoi_ky`
  FROM `vw_rpt_Money` m LEFT JOIN `Bank` b ON b.`ID` = m.`BankID`
    LEFT JOIN (SELECT `BankID`, SUM(`AmountIn` - `AmountOut`) AS `ton_dau_ky` FROM `vw_rpt_Money`
               WHERE `Book` = 'bank' AND `Date` < DATE(p_From_Date) GROUP BY `BankID`) o ON o.`BankID` <=> m.`BankID`
  WHERE m.`Book` = 'bank' AND fn_rpt_InList(p_St_ThuKho, m.`BankID`) AND fn_rpt_InPeriod(m.`Date`, p_From_Date, p_To_Date)
  ORDER BY m.`BankID`, m.`Date`, m.`Number`, m.`VoucherID`;
END$$

-- Employee advances (@St_NV: the employees, all when empty): what an employee owes, raised by a
-- payment to him (tam_ung), lowered by a receipt from him or a debt to him (hoan_ung).  The
-- detail: each voucher of the period with the employee's opening (du_dau_ky) and the balance
-- after it (du_cuoi_ky); the summary: one row per employee with a balance or a movement.
CREATE OR REPLACE PROCEDURE `sp_rpt_Advance`(p_Summary TINYINT, p_From_Date DATETIME, p_To_Date DATETIME, p_St_NV TEXT)
BEGIN
  CREATE OR REPLACE TEMPORARY TABLE `tmp_rpt_Advance` AS
  SELECT m.*, IF(m.`Date` < DATE(p_From_Date), 1, 0) AS `Before`
  FROM `vw_rpt_Money` m
  WHERE m.`ObjectType` = 'E' AND fn_rpt_InList(p_St_NV, m.`ObjectID`) AND m.`Date` < DATE(p_To_Date) + INTERVAL 1 DAY;
  IF p_Summary THEN
    SELECT a.`ObjectID` AS `ma_nhan_vien`, e.`Name` AS `ten_nhan_vien`,
           SUM(IF(a.`Before`, a.`AmountOut` - a.`AmountIn`, 0)) AS `du_dau_ky`,
           SUM(IF(a.`Before`, 0, a.`AmountOut`)) AS `tam_ung`, SUM(IF(a.`Before`, 0, a.`AmountIn`)) AS `hoan_ung`,
           SUM(a.`AmountOut` - a.`AmountIn`) AS `du_cuoi_ky`
    FROM `tmp_rpt_Advance` a LEFT JOIN `Employee` e ON e.`ID` = a.`ObjectID`
    GROUP BY a.`ObjectID`, e.`Name` ORDER BY a.`ObjectID`;
  ELSE
    SELECT a.`ObjectID` AS `ma_nhan_vien`, e.`Name` AS `ten_nhan_vien`, a.`VoucherID` AS `ID`, a.`Number` AS `so_chung_tu`,
           a.`Date` AS `ngay_chung_tu`, a.`VoucherType` AS `loai_phieu`, a.`Description` AS `noi_dung`,
           IFNULL(o.`du`, 0) AS `du_dau_ky`, a.`AmountOut` AS `tam_ung`, a.`AmountIn` AS `hoan_ung`,
           IFNULL(o.`du`, 0) + SUM(a.`AmountOut` - a.`AmountIn`)
             OVER (PARTITION BY a.`ObjectID` ORDER BY a.`Date`, a.`Number`, a.`VoucherID`) AS `du_cuoi_ky`
    FROM `tmp_rpt_Advance` a LEFT JOIN `Employee` e ON e.`ID` = a.`ObjectID`
      LEFT JOIN (SELECT `ObjectID`, SUM(`AmountOut` - `AmountIn`) AS `du` FROM `tmp_rpt_Advance` WHERE `Before` = 1
                 GROUP BY `ObjectID`) o ON o.`ObjectID` = a.`ObjectID`
    WHERE a.`Before` = 0 ORDER BY a.`ObjectID`, a.`Date`, a.`Number`, a.`VoucherID`;
  END IF;
  DROP TEMPORARY TABLE `tmp_rpt_Advance`;
END$$

CREATE OR REPLACE PROCEDURE `rptAdvanceDetailBook`(p_From_Date DATETIME, p_To_Date DATETIME, p_St_NV TEXT)
BEGIN
  CALL sp_rpt_Advance(0, p_From_Date, p_To_Date, p_St_NV);
END$$

CREATE OR REPLACE PROCEDURE `rptAdvanceSummaryBook`(p_From_Date DATETIME, p_To_Date DATETIME, p_St_NV TEXT)
BEGIN
  CALL sp_rpt_Advance(1, p_From_Date, p_To_Date, p_St_NV);
END$$

-- What was paid to contractors (@St_NVBH, all when empty; cash payments of type 5), in the
-- columns of frmPayableSummaryBook_View (VendorID, VendorName and Name = the contractor), which
-- both forms show: paid before the period (OpenDebit), in it (Debit) and up to its end
-- (CloseDebit); the credit columns stay 0.  The detail has, as the other detail books, a heading
-- row per contractor (IsHistory 0: his OpenDebit and CloseDebit) and a row per payment of the
-- period (IsHistory 1: Debit; Remain: paid up to and with it), so that the sums of the columns,
-- which frmPayableSummaryBook_View shows, come right; the summary one row per contractor.
CREATE OR REPLACE PROCEDURE `sp_rpt_ContractorPaid`(p_Summary TINYINT, p_From_Date DATETIME, p_To_Date DATETIME,
  p_St_NVBH TEXT)
BEGIN
  CREATE OR REPLACE TEMPORARY TABLE `tmp_rpt_Paid` AS
  SELECT m.*, IF(m.`Date` < DATE(p_From_Date), 1, 0) AS `Before` FROM `vw_rpt_Money` m
  WHERE m.`ObjectType` = 'K' AND fn_rpt_InList(p_St_NVBH, m.`ObjectID`) AND m.`Date` < DATE(p_To_Date) + INTERVAL 1 DAY;
  IF p_Summary THEN
    SELECT a.`ObjectID` AS `ID`, a.`ObjectID` AS `VendorID`, IFNULL(k.`Name`, MAX(a.`ObjectName`)) AS `VendorName`,
           IFNULL(k.`Name`, MAX(a.`ObjectName`)) AS `Name`,
           SUM(IF(a.`Before`, a.`AmountOut`, 0)) AS `OpenDebit`, 0 AS `OpenCredit`,
           SUM(IF(a.`Before`, 0, a.`AmountOut`)) AS `Debit`, 0 AS `Credit`, SUM(a.`AmountOut`) AS `CloseDebit`, 0 AS `CloseCredit`
    FROM `tmp_rpt_Paid` a LEFT JOIN `Contractor` k ON k.`ID` = a.`ObjectID`
    GROUP BY a.`ObjectID`, k.`Name` ORDER BY a.`ObjectID`;
  ELSE
    SELECT NULL AS `ID`, a.`ObjectID` AS `so_chung_tu`, DATE(p_From_Date) AS `ngay_chung_tu`, NULL AS `noi_dung`,
           a.`ObjectID` AS `VendorID`, IFNULL(k.`Name`, MAX(a.`ObjectName`)) AS `VendorName`, IFNULL(k.`Name`, MAX(a.`ObjectName`)) AS `Name`,
           SUM(IF(a.`Before`, a.`AmountOut`, 0)) AS `OpenDebit`, 0 AS `OpenCredit`, 0 AS `Debit`, 0 AS `Credit`,
           SUM(a.`AmountOut`) AS `CloseDebit`, 0 AS `CloseCredit`, SUM(IF(a.`Before`, a.`AmountOut`, 0)) AS `Remain`, 0 AS `IsHistory`
    FROM `tmp_rpt_Paid` a LEFT JOIN `Contractor` k ON k.`ID` = a.`ObjectID`
    GROUP BY a.`ObjectID`, k.`Name`
    UNION ALL
    SELECT a.`VoucherID`, a.`Number`, a.`Date`, a.`Description`,
           a.`ObjectID`, IFNULL(k.`Name`, a.`ObjectName`), IFNULL(k.`Name`, a.`ObjectName`),
           0, 0, a.`AmountOut`, 0,
           0, 0, IFNULL(o.`paid`, 0) + SUM(a.`AmountOut`) OVER (PARTITION BY a.`ObjectID` ORDER BY a.`Date`, a.`Number`, a.`VoucherID`), 1
    FROM `tmp_rpt_Paid` a LEFT JOIN `Contractor` k ON k.`ID` = a.`ObjectID`
      LEFT JOIN (SELECT `ObjectID`, SUM(`AmountOut`) AS `paid` FROM `tmp_rpt_Paid` WHERE `Before` = 1 GROUP BY `ObjectID`) o
        ON o.`ObjectID` = a.`ObjectID`
    WHERE a.`Before` = 0 ORDER BY `VendorID`, `IsHistory`, `ngay_chung_tu`, `so_chung_tu`, `ID`;
  END IF;
  DROP TEMPORARY TABLE `tmp_rpt_Paid`;
END$$

CREATE OR REPLACE PROCEDURE `rptContractorPaidDetailBook`(p_From_Date DATETIME, p_To_Date DATETIME, p_St_NVBH TEXT)
BEGIN
  CALL sp_rpt_ContractorPaid(0, p_From_Date, p_To_Date, p_St_NVBH);
END$$

CREATE OR REPLACE PROCEDURE `rptContractorPaidSummaryBook`(p_From_Date DATETIME, p_To_Date DATETIME, p_St_NVBH TEXT)
BEGIN
  CALL sp_rpt_ContractorPaid(1, p_From_Date, p_To_Date, p_St_NVBH);
END$$

-- Sales of the period to the customers of each contractor (Customer.ContractorID; @St_NVBH, all
-- when empty), one row per contractor and customer.
CREATE OR REPLACE PROCEDURE `rptContractorSaleSummaryBook`(p_From_Date DATETIME, p_To_Date DATETIME, p_St_NVBH TEXT)
BEGIN
  SELECT c.`ContractorID` AS `ma_dai_ly`, k.`Name` AS `ten_dai_ly`, e.`CustomerID` AS `ma_khach_hang`,
         IFNULL(c.`Name`, MAX(e.`CustomerName`)) AS `ten_khach_hang`, SUM(IFNULL(d.`Quantity`, 0)) AS `so_luong`,
         SUM(IFNULL(d.`Amount`, 0)) AS `doanh_thu`, SUM(IFNULL(d.`TaxAmount`, 0)) AS `tien_thue`,
         SUM(IFNULL(d.`Amount`, 0) + IFNULL(d.`TaxAmount`, 0)) AS `tong_cong`
  FROM `Export` e JOIN `ExportDetail` d ON d.`ExportID` = e.`ID` JOIN `Customer` c ON c.`ID` = e.`CustomerID`
    LEFT JOIN `Contractor` k ON k.`ID` = c.`ContractorID`
  WHERE e.`Status` = 1 AND IFNULL(c.`ContractorID`, '') <> '' AND fn_rpt_InList(p_St_NVBH, c.`ContractorID`)
    AND fn_rpt_InPeriod(e.`Date`, p_From_Date, p_To_Date)
  GROUP BY c.`ContractorID`, k.`Name`, e.`CustomerID`, c.`Name` ORDER BY c.`ContractorID`, e.`CustomerID`;
END$$

-- Expenses paid (cash and bank, Expense of the voucher: @St_CPC, all when empty) in the stores
-- @Store_ID: the detail one row per voucher, the summary one row per expense and store.
CREATE OR REPLACE PROCEDURE `rptExpenseDetailBook`(p_St_CPC TEXT, p_From_Date DATETIME, p_To_Date DATETIME,
  p_Store_ID TEXT)
BEGIN
  SELECT m.`ExpenseID` AS `ma_chi_phi`, x.`Name` AS `ten_chi_phi`, m.`VoucherID` AS `ID`, m.`Number` AS `so_chung_tu`,
         m.`Date` AS `ngay_chung_tu`, m.`Book` AS `hinh_thuc`, m.`ObjectID` AS `ma_doi_tuong`, m.`ObjectName` AS `ten_doi_tuong`,
         m.`Description` AS `noi_dung`, m.`StoreID` AS `ma_kho`, m.`AmountOut` AS `so_tien`
  FROM `vw_rpt_Money` m LEFT JOIN `Expense` x ON x.`ID` = m.`ExpenseID`
  WHERE m.`ObjectType` = 'X' AND fn_rpt_InList(p_St_CPC, m.`ExpenseID`) AND fn_rpt_InList(p_Store_ID, m.`StoreID`)
    AND fn_rpt_InPeriod(m.`Date`, p_From_Date, p_To_Date)
  ORDER BY m.`ExpenseID`, m.`Date`, m.`Number`;
END$$

CREATE OR REPLACE PROCEDURE `rptExpenseSummaryBook`(p_From_Date DATETIME, p_To_Date DATETIME, p_St_CPC TEXT,
  p_Store_ID TEXT)
BEGIN
  SELECT m.`ExpenseID` AS `ma_chi_phi`, x.`Name` AS `ten_chi_phi`, m.`StoreID` AS `ma_kho`, s.`Name` AS `ten_kho`,
         COUNT(*) AS `so_phieu`, SUM(m.`AmountOut`) AS `so_tien`
  FROM `vw_rpt_Money` m LEFT JOIN `Expense` x ON x.`ID` = m.`ExpenseID` LEFT JOIN `Store` s ON s.`ID` = m.`StoreID`
  WHERE m.`ObjectType` = 'X' AND fn_rpt_InList(p_St_CPC, m.`ExpenseID`) AND fn_rpt_InList(p_Store_ID, m.`StoreID`)
    AND fn_rpt_InPeriod(m.`Date`, p_From_Date, p_To_Date)
  GROUP BY m.`ExpenseID`, x.`Name`, m.`StoreID`, s.`Name` ORDER BY m.`ExpenseID`, m.`StoreID`;
END$$

-- Purchases of the period (vw_rpt_ImportLine) filtered by @St_SP products, @St_Cat categories,
-- @St_NCC vendors and @Store_ID stores, grouped by @type: nhom_theo_san_pham (product),
-- nhom_theo_loai (category), nhom_theo_nha_cung_cap (vendor), nhom_theo_Vendor_san_pham (vendor
-- and product), tat_ca_cac_cua_hang (store); nhom / ten_nhom name the group.  The detail book
-- has one row per line, the summary one row per group and product.
CREATE OR REPLACE PROCEDURE `sp_rpt_Import`(p_Summary TINYINT, p_type VARCHAR(100), p_From_Date DATETIME,
  p_To_Date DATETIME, p_St_SP TEXT, p_St_Cat TEXT, p_St_NCC TEXT, p_Store_ID TEXT)
BEGIN
  IF IFNULL(p_type, '') NOT IN ('nhom_theo_san_pham', 'nhom_theo_loai', 'nhom_theo_nha_cung_cap',
                                'nhom_theo_Vendor_san_pham', 'tat_ca_cac_cua_hang') THEN
    CALL sp_UnknownAction(IF(p_Summary, 'rptImportSummaryBook', 'rptImportDetailBook'), p_type);
  END IF;
  CREATE OR REPLACE TEMPORARY TABLE `tmp_rpt_Import` AS
  SELECT CASE p_type WHEN 'nhom_theo_san_pham' THEN l.`ma_hang` WHEN 'nhom_theo_loai' THEN l.`ma_loai`
           WHEN 'nhom_theo_nha_cung_cap' THEN l.`ma_ncc` WHEN 'nhom_theo_Vendor_san_pham' THEN CONCAT(l.`ma_ncc`, ' - ', l.`ma_hang`)
           ELSE l.`ma_kho` END AS `nhom`,
         CASE p_type WHEN 'nhom_theo_san_pham' THEN l.`ten_hang` WHEN 'nhom_theo_loai' THEN l.`ten_loai`
           WHEN 'nhom_theo_nha_cung_cap' THEN l.`ten_ncc` WHEN 'nhom_theo_Vendor_san_pham' THEN CONCAT(l.`ten_ncc`, ' - ', l.`ten_hang`)
           ELSE l.`ten_kho` END AS `ten_nhom`, l.*
  FROM `vw_rpt_ImportLine` l
  WHERE fn_rpt_InPeriod(l.`ngay_chung_tu`, p_From_Date, p_To_Date) AND fn_rpt_InList(p_St_SP, l.`ma_hang`)
    AND fn_rpt_InList(p_St_Cat, l.`ma_loai`) AND fn_rpt_InList(p_St_NCC, l.`ma_ncc`) AND fn_rpt_InList(p_Store_ID, l.`ma_kho`);
  IF p_Summary THEN
    SELECT `nhom`, `ten_nhom`, `ma_hang`, `ten_hang`, `ma_dvt`, `ten_dvt`, SUM(`so_luong`) AS `so_luong`,
           IF(SUM(`so_luong`) = 0, 0, ROUND(SUM(`thanh_tien`) / SUM(`so_luong`), 4)) AS `don_gia`,
           SUM(`thanh_tien`) AS `thanh_tien`, SUM(`tien_thue`) AS `tien_thue`, SUM(`chi_phi`) AS `chi_phi`,
           SUM(`tong_cong`) AS `tong_cong`
    FROM `tmp_rpt_Import` GROUP BY `nhom`, `ten_nhom`, `ma_hang`, `ten_hang`, `ma_dvt`, `ten_dvt` ORDER BY `nhom`, `ma_hang`;
  ELSE
    SELECT * FROM `tmp_rpt_Import` ORDER BY `nhom`, `ngay_chung_tu`, `so_chung_tu`, `ma_hang`;
  END IF;
  DROP TEMPORARY TABLE `tmp_rpt_Import`;
END$$

CREATE OR REPLACE PROCEDURE `rptImportDetailBook`(p_type VARCHAR(100), p_From_Date DATETIME, p_To_Date DATETIME,
  p_St_SP TEXT, p_St_Cat TEXT, p_St_NCC TEXT, p_Store_ID TEXT)
BEGIN
  CALL sp_rpt_Import(0, p_type, p_From_Date, p_To_Date, p_St_SP, p_St_Cat, p_St_NCC, p_Store_ID);
END$$

CREATE OR REPLACE PROCEDURE `rptImportSummaryBook`(p_type VARCHAR(100), p_From_Date DATETIME, p_To_Date DATETIME,
  p_St_SP TEXT, p_St_Cat TEXT, p_St_NCC TEXT, p_Store_ID TEXT)
BEGIN
  CALL sp_rpt_Import(1, p_type, p_From_Date, p_To_Date, p_St_SP, p_St_Cat, p_St_NCC, p_Store_ID);
END$$

-- Internal sales of the period (vw_rpt_InnerSaleLine) filtered by @St_KH customers, @St_SP
-- products and @St_NV employees, grouped by @type: nhom_theo_san_pham, nhom_theo_khach_hang
-- (and _2), nhom_theo_nhan_vien (and 2), nhom_theo_khach_hang_san_pham, or
-- tra_cac_chung_tu_goc_phat_sinh (by voucher).  The detail has one row per line, the summary one
-- row per group and product.
CREATE OR REPLACE PROCEDURE `sp_rpt_InnerSale`(p_Summary TINYINT, p_type VARCHAR(100), p_From_Date DATETIME,
  p_To_Date DATETIME, p_St_KH TEXT, p_St_SP TEXT, p_St_NV TEXT)
BEGIN
  DECLARE v_by VARCHAR(20) DEFAULT CASE p_type WHEN 'nhom_theo_san_pham' THEN 'product'
    WHEN 'nhom_theo_khach_hang' THEN 'customer' WHEN 'nhom_theo_khach_hang_2' THEN 'customer'
    WHEN 'nhom_theo_nhan_vien' THEN 'employee' WHEN 'nhom_theo_nhan_vien2' THEN 'employee'
    WHEN 'nhom_theo_khach_hang_san_pham' THEN 'customerproduct' WHEN 'tra_cac_chung_tu_goc_phat_sinh' THEN 'voucher' END;
  IF v_by IS NULL THEN
    CALL sp_UnknownAction(IF(p_Summary, 'rptInnerSaleSummaryBook', 'rptInnerSaleDetailBook'), p_type);
  END IF;
  CREATE OR REPLACE TEMPORARY TABLE `tmp_rpt_InnerSale` AS
  SELECT CASE v_by WHEN 'product' THEN l.`ma_hang` WHEN 'customer' THEN l.`ma_khach_hang`
           WHEN 'employee' THEN l.`ma_nhan_vien` WHEN 'customerproduct' THEN CONCAT(l.`ma_khach_hang`, ' - ', l.`ma_hang`)
           ELSE l.`so_chung_tu` END AS `nhom`,
         CASE v_by WHEN 'product' THEN l.`ten_hang` WHEN 'customer' THEN l.`ten_khach_hang`
           WHEN 'employee' THEN l.`ten_nhan_vien` WHEN 'customerproduct' THEN CONCAT(l.`ten_khach_hang`, ' - ', l.`ten_hang`)
           ELSE l.`noi_dung` END AS `ten_nhom`, l.*
  FROM `vw_rpt_InnerSaleLine` l
  WHERE fn_rpt_InPeriod(l.`ngay_chung_tu`, p_From_Date, p_To_Date) AND fn_rpt_InList(p_St_KH, l.`ma_khach_hang`)
    AND fn_rpt_InList(p_St_SP, l.`ma_hang`) AND fn_rpt_InList(p_St_NV, l.`ma_nhan_vien`);
  IF p_Summary THEN
    SELECT `nhom`, `ten_nhom`, `ma_hang`, `ten_hang`, `don_vi_tinh`, SUM(`so_luong`) AS `so_luong`,
           SUM(`doanh_thu`) AS `doanh_thu`, SUM(`tien_thue`) AS `tien_thue`, SUM(`tien_von`) AS `tien_von`,
           SUM(`chenh_lech`) AS `chenh_lech`
    FROM `tmp_rpt_InnerSale` GROUP BY `nhom`, `ten_nhom`, `ma_hang`, `ten_hang`, `don_vi_tinh` ORDER BY `nhom`, `ma_hang`;
  ELSE
    SELECT * FROM `tmp_rpt_InnerSale` ORDER BY `nhom`, `ngay_chung_tu`, `so_chung_tu`, `ma_hang`;
  END IF;
  DROP TEMPORARY TABLE `tmp_rpt_InnerSale`;
END$$

CREATE OR REPLACE PROCEDURE `rptInnerSaleDetailBook`(p_type VARCHAR(100), p_From_Date DATETIME, p_To_Date DATETIME,
  p_St_KH TEXT, p_St_SP TEXT, p_St_NV TEXT)
BEGIN
  CALL sp_rpt_InnerSale(0, p_type, p_From_Date, p_To_Date, p_St_KH, p_St_SP, p_St_NV);
END$$

CREATE OR REPLACE PROCEDURE `rptInnerSaleSummaryBook`(p_type VARCHAR(100), p_From_Date DATETIME, p_To_Date DATETIME)
BEGIN
  CALL sp_rpt_InnerSale(1, p_type, p_From_Date, p_To_Date, NULL, NULL, NULL);
END$$

-- Other income (IncomeVoucher) of the period: the detail by customer (@type nhom_theo_khach_hang,
-- @St_KH) or by kind of income (nhom_theo_doanh_thu_khac, @St_Inc), one row per voucher; the
-- summary one row per kind of income and customer.
CREATE OR REPLACE PROCEDURE `rptIncomeVoucherDetail`(p_type VARCHAR(100), p_From_Date DATETIME, p_To_Date DATETIME,
  p_St_KH TEXT, p_St_Inc TEXT)
BEGIN
  IF IFNULL(p_type, '') NOT IN ('nhom_theo_khach_hang', 'nhom_theo_doanh_thu_khac') THEN
    CALL sp_UnknownAction('rptIncomeVoucherDetail', p_type);
  END IF;
  SELECT IF(p_type = 'nhom_theo_khach_hang', v.`ObjectID`, v.`IncomeID`) AS `nhom`,
         IF(p_type = 'nhom_theo_khach_hang', IFNULL(c.`Name`, v.`ObjectName`), IFNULL(i.`Name`, v.`IncomeName`)) AS `ten_nhom`,
         v.`ID`, v.`Number` AS `so_chung_tu`, v.`Date` AS `ngay_chung_tu`, v.`ObjectID` AS `ma_doi_tuong`,
         IFNULL(c.`Name`, v.`ObjectName`) AS `ten_doi_tuong`, v.`IncomeID` AS `ma_doanh_thu`,
         IFNULL(i.`Name`, v.`IncomeName`) AS `ten_doanh_thu`, v.`Description` AS `noi_dung`, v.`StoreID` AS `ma_kho`,
         IFNULL(v.`Amount`, 0) AS `so_tien`
  FROM `IncomeVoucher` v LEFT JOIN `Customer` c ON c.`ID` = v.`ObjectID` LEFT JOIN `Income` i ON i.`ID` = v.`IncomeID`
  WHERE v.`Status` = 1 AND fn_rpt_InPeriod(v.`Date`, p_From_Date, p_To_Date)
    AND fn_rpt_InList(IF(p_type = 'nhom_theo_khach_hang', p_St_KH, p_St_Inc),
                      IF(p_type = 'nhom_theo_khach_hang', v.`ObjectID`, v.`IncomeID`))
  ORDER BY `nhom`, v.`Date`, v.`Number`;
END$$

CREATE OR REPLACE PROCEDURE `rptIncomeVoucherSummary`(p_From_Date DATETIME, p_To_Date DATETIME)
BEGIN
  SELECT v.`IncomeID` AS `ma_doanh_thu`, IFNULL(i.`Name`, MAX(v.`IncomeName`)) AS `ten_doanh_thu`,
         v.`ObjectID` AS `ma_doi_tuong`, IFNULL(c.`Name`, MAX(v.`ObjectName`)) AS `ten_doi_tuong`,
         COUNT(*) AS `so_phieu`, SUM(IFNULL(v.`Amount`, 0)) AS `so_tien`
  FROM `IncomeVoucher` v LEFT JOIN `Customer` c ON c.`ID` = v.`ObjectID` LEFT JOIN `Income` i ON i.`ID` = v.`IncomeID`
  WHERE v.`Status` = 1 AND fn_rpt_InPeriod(v.`Date`, p_From_Date, p_To_Date)
  GROUP BY v.`IncomeID`, i.`Name`, v.`ObjectID`, c.`Name` ORDER BY v.`IncomeID`, v.`ObjectID`;
END$$

-- Costs apportioned to purchases (vw_rpt_Apportion) of the period: the detail of the products
-- @St_SP, the same by store (@St_CH) and product, and the summary one row per product.
CREATE OR REPLACE PROCEDURE `rptApportionCostDetailBook`(p_From_Date DATETIME, p_To_Date DATETIME, p_St_SP TEXT)
BEGIN
  SELECT * FROM `vw_rpt_Apportion`
  WHERE fn_rpt_InPeriod(`ngay_phieu_chi`, p_From_Date, p_To_Date) AND fn_rpt_InList(p_St_SP, `ma_hang`)
  ORDER BY `ma_hang`, `ngay_phieu_chi`, `so_phieu_chi`;
END$$

CREATE OR REPLACE PROCEDURE `rptApportionCostDetailBook_Product`(p_From_Date DATETIME, p_To_Date DATETIME,
  p_St_CH TEXT, p_St_SP TEXT)
BEGIN
  SELECT * FROM `vw_rpt_Apportion`
  WHERE fn_rpt_InPeriod(`ngay_phieu_chi`, p_From_Date, p_To_Date) AND fn_rpt_InList(p_St_SP, `ma_hang`)
    AND fn_rpt_InList(p_St_CH, `ma_kho`)
  ORDER BY `ma_kho`, `ma_hang`, `ngay_phieu_chi`, `so_phieu_chi`;
END$$

CREATE OR REPLACE PROCEDURE `rptApportionCostSummaryBook`(p_From_Date DATETIME, p_To_Date DATETIME)
BEGIN
  SELECT `ma_hang`, `ten_hang`, `ma_dvt`, SUM(`so_luong`) AS `so_luong`, SUM(`tien_hang`) AS `tien_hang`,
         SUM(`chi_phi_phan_bo`) AS `chi_phi_phan_bo`, SUM(`tien_hang` + `chi_phi_phan_bo`) AS `tong_cong`,
         IF(SUM(`so_luong`) = 0, 0, ROUND(SUM(`tien_hang` + `chi_phi_phan_bo`) / SUM(`so_luong`), 4)) AS `don_gia_von`
  FROM `vw_rpt_Apportion` WHERE fn_rpt_InPeriod(`ngay_phieu_chi`, p_From_Date, p_To_Date)
  GROUP BY `ma_hang`, `ten_hang`, `ma_dvt` ORDER BY `ma_hang`;
END$$

-- Income statement of the stores p_Store_ID (spRpt_IncomeStatement): amount = the days p_From ..
-- p_To, accumulate = p_AccFrom .. p_To.  Lines: 1 sales (lines' Amount), 2 deductions (discounts
-- and sale returns), 3 net sales, 4 cost of sales (CostAmount of sales less that of returns),
-- 5 gross profit, 6 other income (IncomeVoucher), 7 expenses (expense payments, cash and bank),
-- 8 net profit; the totals (3, 5, 8) have fontStyle 1.
CREATE OR REPLACE PROCEDURE `sp_rpt_IncomeStatement`(p_From DATETIME, p_To DATETIME, p_AccFrom DATETIME, p_Store_ID TEXT)
BEGIN
  CREATE OR REPLACE TEMPORARY TABLE `tmp_rpt_Income` AS
  SELECT t.`k`, SUM(IF(t.`Date` >= DATE(p_From), t.`v`, 0)) AS `a`, SUM(IF(t.`Date` >= DATE(p_AccFrom), t.`v`, 0)) AS `c`
  FROM (SELECT 1 AS `k`, e.`Date`, IFNULL(d.`Amount`, 0) AS `v`, e.`StoreID`
        FROM `Export` e JOIN `ExportDetail` d ON d.`ExportID` = e.`ID` WHERE e.`Status` = 1
        UNION ALL SELECT 4, e.`Date`, IFNULL(d.`CostAmount`, 0), e.`StoreID`
        FROM `Export` e JOIN `ExportDetail` d ON d.`ExportID` = e.`ID` WHERE e.`Status` = 1
        UNION ALL SELECT 2, `Date`, IFNULL(`DiscountAmount`, 0), `StoreID` FROM `Export` WHERE `Status` = 1
        UNION ALL SELECT 2, s.`date`, IFNULL(d.`Amount`, 0), s.`storeID`
        FROM `SaleReturn` s JOIN `SaleReturnDetail` d ON d.`SaleReturnID` = s.`ID` WHERE s.`status` = 1
        UNION ALL SELECT 4, s.`date`, -IFNULL(d.`CostAmount`, 0), s.`storeID`
        FROM `SaleReturn` s JOIN `SaleReturnDetail` d ON d.`SaleReturnID` = s.`ID` WHERE s.`status` = 1
        UNION ALL SELECT 6, `Date`, IFNULL(`Amount`, 0), `StoreID` FROM `IncomeVoucher` WHERE `Status` = 1
        UNION ALL SELECT 7, `Date`, `AmountOut`, `StoreID` FROM `vw_rpt_Money` WHERE `ObjectType` = 'X') t
  WHERE fn_rpt_InList(p_Store_ID, t.`StoreID`) AND t.`Date` >= LEAST(DATE(p_From), DATE(p_AccFrom))
    AND t.`Date` < DATE(p_To) + INTERVAL 1 DAY
  GROUP BY t.`k`;
  -- A line is its own figure; a total (3, 5, 8) adds the lines above it, sales and other income
  -- counting up, the others down.
  SELECT n.`stt`, n.`item`, CAST(IFNULL(SUM(IF(r.`k` = n.`stt` OR r.`k` IN (1, 6), 1, -1) * r.`a`), 0) AS DECIMAL(18,2)) AS `amount`,
         CAST(IFNULL(SUM(IF(r.`k` = n.`stt` OR r.`k` IN (1, 6), 1, -1) * r.`c`), 0) AS DECIMAL(18,2)) AS `accumulate`,
         IF(n.`stt` IN (3, 5, 8), 1, 0) AS `fontStyle`, p_Store_ID AS `Ma_cua_hang`,
         (SELECT `Name` FROM `Store` WHERE `ID` = p_Store_ID) AS `Ten_cua_hang`, CAST(NULL AS CHAR) AS `unitID`,
         CAST(NULL AS CHAR) AS `unitID2`, CAST(NULL AS DECIMAL(18,4)) AS `quantity`, CAST(NULL AS DECIMAL(18,4)) AS `quantity2`,
         CAST(NULL AS DECIMAL(18,2)) AS `costAmount`, CAST(NULL AS DECIMAL(18,2)) AS `profit`
  FROM (SELECT 1 AS `stt`, 'Doanh thu bán hàng' AS `item` UNION ALL SELECT 2, 'Các khoản giảm trừ doanh thu'
        UNION ALL SELECT 3, 'Doanh thu thuần' UNION ALL SELECT 4, 'Giá vốn hàng bán' UNION ALL SELECT 5, 'Lợi nhuận gộp'
        UNION ALL SELECT 6, 'Thu nhập khác' UNION ALL SELECT 7, 'Chi phí' UNION ALL SELECT 8, 'Lợi nhuận thuần') n
    LEFT JOIN `tmp_rpt_Income` r ON r.`k` = n.`stt` OR (n.`stt` IN (3, 5, 8) AND r.`k` < n.`stt`)
  GROUP BY n.`stt`, n.`item` ORDER BY n.`stt`;
  DROP TEMPORARY TABLE `tmp_rpt_Income`;
END$$

-- The period's statement with the year to date as accumulate.
CREATE OR REPLACE PROCEDURE `rptIncomeStatement`(p_From_Date DATETIME, p_To_Date DATETIME, p_Store_ID TEXT)
BEGIN
  CALL sp_rpt_IncomeStatement(p_From_Date, p_To_Date, MAKEDATE(YEAR(p_To_Date), 1), p_Store_ID);
END$$

-- The day's statement (frmIncomeStatement_Date sends the day as both dates) with the month to
-- date as accumulate.
CREATE OR REPLACE PROCEDURE `rptIncomeStatement_Date`(p_From_Date DATETIME, p_To_Date DATETIME, p_Store_ID TEXT)
BEGIN
  CALL sp_rpt_IncomeStatement(p_From_Date, p_To_Date, DATE(p_To_Date) - INTERVAL (DAY(p_To_Date) - 1) DAY, p_Store_ID);
END$$

DELIMITER ;
