-- 20_vouchers.sql: the procedures behind the sales, purchase and stock vouchers (quotations,
-- orders, sales and their sub-lines, sale returns, inner exports, vendor orders, imports,
-- returns to vendors, direct im/exports, cost apportioning, stock adjustments, stock transfers,
-- opening stock), and the stock quantities and cost prices computed from them.
-- Conventions (as every database/*.sql): a parameter @X of the client is p_X here; every parameter
-- any caller sends is declared (unsent ones arrive NULL); a read returns exactly one result set
-- with every column its entity reads; a write returns nothing; an action the procedure does not
-- know raises an error naming it (sp_UnknownAction, 05_start.sql).
--
-- Vouchers and their history.  The forms keep every version of a voucher: a new voucher has
-- Status 1 and RootID = its own ID; an edit sets Status 2 on the versions of its RootID
-- (UpdateStatusByRootID, or UpdateStatus on the one shown) and saves a new row with Status 1 and
-- the same RootID; a delete sets Status 0 (UpdateStatus).  So Status 1 is the current voucher,
-- 2 an earlier version (spd_Voucher_History), 0 a deleted one (spd_RecoverVoucherDeleted).  Lists
-- by month, searches, "active" lists and stock count Status 1 (or no status) only; the whole-table
-- lists and the lists of a time period (data to file, delete data) give every row.  The Bus
-- Delete actions remove a voucher and its lines for good.
-- Numbers.  GetNewNumber... answers one row, one column: the highest sequence (the last four
-- characters of Number as a number, zero-padded to four digits) among the vouchers of that type,
-- month, year and store, or '' when there is none; the Bus adds one (frmExport etc. show
-- type/sign/date before it and save the four digits as Number).  IsExistNumber answers the
-- vouchers of that type, month, year and store with that Number (no row: free).
-- Users.  A list "by user" shows the vouchers of the stores the user works in (User_Store); a user
-- with no store row, no user given or a voucher without store sees all (fn_UserSeesStore).
-- Searches (SearchBy...) run inside the month and year given: by day, by part of the object's
-- name or of the description (LIKE), by the voucher's total (sum of its lines' Amount and
-- TaxAmount) or a line's Amount being equal to the number given.
-- Stock: vw_StockMovement, fn_StockQty, fn_StockQty2, fn_StockAmount, fn_UnitCostPrice (below the
-- helpers) for spd_Global and the reports.

DELIMITER $$

-- 1 when the user sees the vouchers of the store (see Users above).
CREATE OR REPLACE FUNCTION `fn_UserSeesStore`(p_UserID VARCHAR(255), p_StoreID VARCHAR(255)) RETURNS TINYINT
READS SQL DATA
BEGIN
  RETURN IFNULL(p_UserID, '') = '' OR IFNULL(p_StoreID, '') = ''
      OR NOT EXISTS (SELECT 1 FROM `User_Store` WHERE `UserID` = p_UserID)
      OR EXISTS (SELECT 1 FROM `User_Store` WHERE `UserID` = p_UserID AND `StoreID` = p_StoreID);
END$$

-- AddNew of a key that exists is refused, as the table's key would refuse it (Update and Save
-- write over the row).
CREATE OR REPLACE PROCEDURE `sp_RefuseDuplicate`(p_Exists INT, p_Procedure VARCHAR(100), p_ID VARCHAR(255))
BEGIN
  DECLARE v_msg VARCHAR(400) DEFAULT CONCAT(p_Procedure, ': a row with key "', IFNULL(p_ID, ''), '" exists already');
  IF p_Exists THEN
    SIGNAL SQLSTATE '23000' SET MESSAGE_TEXT = v_msg;
  END IF;
END$$

-- The sequence part of a voucher number: its last four characters as a number (0 if not digits).
CREATE OR REPLACE FUNCTION `fn_NumberSeq`(p_Number VARCHAR(255)) RETURNS INT
DETERMINISTIC
BEGIN
  RETURN IF(RIGHT(TRIM(p_Number), 4) REGEXP '^[0-9]+$', CAST(RIGHT(TRIM(p_Number), 4) AS UNSIGNED), 0);
END$$

-- The answer of GetNewNumber...: the highest sequence zero-padded to four digits, '' for none.
CREATE OR REPLACE FUNCTION `fn_LastNumber`(p_MaxSeq INT) RETURNS VARCHAR(10)
DETERMINISTIC
BEGIN
  RETURN IF(p_MaxSeq IS NULL, '', LPAD(p_MaxSeq, 4, '0'));
END$$

-- 1 when a date falls in the month and year given.
CREATE OR REPLACE FUNCTION `fn_InMonth`(p_Date DATETIME, p_Month INT, p_Year INT) RETURNS TINYINT
DETERMINISTIC
BEGIN
  RETURN IFNULL(MONTH(p_Date) = p_Month AND YEAR(p_Date) = p_Year, 0);
END$$

-- 1 when a date falls in [from day, to day] (whole days; an open end is no limit).
CREATE OR REPLACE FUNCTION `fn_InPeriod`(p_Date DATETIME, p_From DATETIME, p_To DATETIME) RETURNS TINYINT
DETERMINISTIC
BEGIN
  RETURN IFNULL((p_From IS NULL OR p_Date >= DATE(p_From)) AND (p_To IS NULL OR p_Date < DATE(p_To) + INTERVAL 1 DAY), 0);
END$$

-- The number a search text stands for (SearchByTotalAmount / SearchByDetailAmount).
CREATE OR REPLACE FUNCTION `fn_SearchNumber`(p_Text VARCHAR(255)) RETURNS DECIMAL(20,4)
DETERMINISTIC
BEGIN
  RETURN IF(TRIM(p_Text) REGEXP '^-?[0-9]+([.][0-9]*)?$', CAST(TRIM(p_Text) AS DECIMAL(20,4)), NULL);
END$$

DELIMITER ;

-- Stock movements: one row per voucher line that moves stock, from the current vouchers
-- (Status 1 or none).  Direction 1 = into StoreID, -1 = out of it; Quantity, Quantity2 (in the
-- line's UnitID / UnitID2) and Amount (the value at cost) are not negative.
--   Import          +  ImportDetail (store of the line, else of the voucher); value = Amount +
--                      AddCostAmount + ImportTaxAmount
--   Export          -  ExportDetail; value = CostAmount
--   SaleReturn      +  SaleReturnDetail; value = CostAmount
--   ExportVendor    -  ExportVendorDetail (return to the vendor); value = Amount
--   InnerExport     -  InnerExportDetail (materials out); value = CostAmount
--   InnerImport     +  InnerExportImportDetail (products in, on ImportDate or the voucher's date);
--                      value = amount + addCostAmount + importTaxAmount
--   TransferOut     -  StockTransferDetail out of ExportStore; value = Amount
--   TransferIn      +  StockTransferDetail into ImportStore; value = Amount
--   Adjust          +/- AdjustInventoryDetail in the voucher's store, by the sign of Quantity (of
--                      Amount when Quantity is 0)
--   DirectIn        +  ImExportDirectDetail bought; value = Amount + AddCostAmount + ImportTaxAmount
--   DirectOut       -  ImExportDirectDetail sold on (QuantityOut, else Quantity); value = CostAmount
-- ObjectID is the customer, vendor or other party of the voucher.
CREATE OR REPLACE VIEW `vw_StockMovement` AS
SELECT 'Import' AS `VoucherType`, 1 AS `Direction`, m.`ID` AS `VoucherID`, d.`ID` AS `DetailID`,
       m.`Num` AS `Number`, m.`Date` AS `VoucherDate`, COALESCE(NULLIF(d.`StoreID`, ''), m.`StoreID`) AS `StoreID`,
       m.`ObjectID` AS `ObjectID`, d.`ProductID` AS `ProductID`, IFNULL(d.`Code`, '') AS `Code`,
       d.`Description` AS `Description`, d.`UnitID` AS `UnitID`, d.`UnitID2` AS `UnitID2`,
       IFNULL(d.`Quantity`, 0) AS `Quantity`, IFNULL(d.`Quantity2`, 0) AS `Quantity2`,
       IFNULL(d.`Amount`, 0) + IFNULL(d.`AddCostAmount`, 0) + IFNULL(d.`ImportTaxAmount`, 0) AS `Amount`
FROM `ImportDetail` d JOIN `Import` m ON m.`ID` = d.`ImportID` WHERE IFNULL(m.`Status`, 1) = 1
UNION ALL
SELECT 'Export', -1, m.`ID`, d.`ID`, m.`Number`, m.`Date`, COALESCE(NULLIF(d.`StoreID`, ''), m.`StoreID`),
       m.`CustomerID`, d.`ProductID`, IFNULL(d.`Code`, ''), d.`Description`, d.`UnitID`, d.`UnitID2`,
       IFNULL(d.`Quantity`, 0), IFNULL(d.`Quantity2`, 0), IFNULL(d.`CostAmount`, 0)
FROM `ExportDetail` d JOIN `Export` m ON m.`ID` = d.`ExportID` WHERE IFNULL(m.`Status`, 1) = 1
UNION ALL
SELECT 'SaleReturn', 1, m.`ID`, d.`ID`, m.`number`, m.`date`, COALESCE(NULLIF(d.`StoreID`, ''), m.`storeID`),
       m.`objectID`, d.`ProductID`, IFNULL(d.`Code`, ''), d.`Description`, d.`UnitID`, d.`UnitID2`,
       IFNULL(d.`Quantity`, 0), IFNULL(d.`Quantity2`, 0), IFNULL(d.`CostAmount`, 0)
FROM `SaleReturnDetail` d JOIN `SaleReturn` m ON m.`ID` = d.`SaleReturnID` WHERE IFNULL(m.`status`, 1) = 1
UNION ALL
SELECT 'ExportVendor', -1, m.`ID`, d.`ID`, m.`Number`, m.`Date`, COALESCE(NULLIF(d.`StoreID`, ''), m.`StoreID`),
       m.`ObjectID`, d.`ProductID`, IFNULL(d.`Code`, ''), d.`Description`, d.`UnitID`, d.`UnitID2`,
       IFNULL(d.`Quantity`, 0), IFNULL(d.`Quantity2`, 0), IFNULL(d.`Amount`, 0)
FROM `ExportVendorDetail` d JOIN `ExportVendor` m ON m.`ID` = d.`ExportVendorID` WHERE IFNULL(m.`Status`, 1) = 1
UNION ALL
SELECT 'InnerExport', -1, m.`iID`, d.`ID`, m.`vNumber`, m.`dDate`, COALESCE(NULLIF(d.`StoreID`, ''), m.`vStoreID`),
       m.`iCustomerID`, d.`ProductID`, IFNULL(d.`Code`, ''), d.`Description`, d.`UnitID`, d.`UnitID2`,
       IFNULL(d.`Quantity`, 0), IFNULL(d.`Quantity2`, 0), IFNULL(d.`CostAmount`, 0)
FROM `InnerExportDetail` d JOIN `InnerExport` m ON m.`iID` = d.`InnerExportID` WHERE IFNULL(m.`iStatus`, 1) = 1
UNION ALL
SELECT 'InnerImport', 1, m.`iID`, d.`ID`, m.`vNumber`, IFNULL(m.`dImportDate`, m.`dDate`),
       COALESCE(NULLIF(d.`storeID`, ''), m.`vStoreID`), m.`iCustomerID`, d.`productID`, IFNULL(d.`Code`, ''),
       d.`description`, d.`unitID`, d.`unitID2`, IFNULL(d.`quantity`, 0), IFNULL(d.`quantity2`, 0),
       IFNULL(d.`amount`, 0) + IFNULL(d.`addCostAmount`, 0) + IFNULL(d.`importTaxAmount`, 0)
FROM `InnerExportImportDetail` d JOIN `InnerExport` m ON m.`iID` = d.`InnerExportID` WHERE IFNULL(m.`iStatus`, 1) = 1
UNION ALL
SELECT 'TransferOut', -1, m.`ID`, d.`ID`, m.`Number`, m.`Date`, d.`ExportStore`, m.`ObjectID`, d.`ProductID`,
       IFNULL(d.`Code`, ''), d.`Description`, d.`UnitID`, d.`UnitID2`, IFNULL(d.`Quantity`, 0),
       IFNULL(d.`Quantity2`, 0), IFNULL(d.`Amount`, 0)
FROM `StockTransferDetail` d JOIN `StockTransfer` m ON m.`ID` = d.`StockTransferID` WHERE IFNULL(m.`Status`, 1) = 1
UNION ALL
SELECT 'TransferIn', 1, m.`ID`, d.`ID`, m.`Number`, m.`Date`, d.`ImportStore`, m.`ObjectID`, d.`ProductID`,
       IFNULL(d.`Code`, ''), d.`Description`, d.`UnitID`, d.`UnitID2`, IFNULL(d.`Quantity`, 0),
       IFNULL(d.`Quantity2`, 0), IFNULL(d.`Amount`, 0)
FROM `StockTransferDetail` d JOIN `StockTransfer` m ON m.`ID` = d.`StockTransferID` WHERE IFNULL(m.`Status`, 1) = 1
UNION ALL
SELECT 'Adjust', IF(IFNULL(d.`Quantity`, 0) < 0 OR (IFNULL(d.`Quantity`, 0) = 0 AND IFNULL(d.`Amount`, 0) < 0), -1, 1),
       m.`ID`, NULL, m.`Number`, m.`Date`, m.`StoreID`, NULL, d.`ProductID`, IFNULL(d.`Code`, ''), d.`Description`,
       d.`UnitID`, d.`UnitID2`, ABS(IFNULL(d.`Quantity`, 0)), ABS(IFNULL(d.`Quantity2`, 0)), ABS(IFNULL(d.`Amount`, 0))
FROM `AdjustInventoryDetail` d JOIN `AdjustInventory` m ON m.`ID` = d.`AdjustInventoryID` WHERE IFNULL(m.`Status`, 1) = 1
UNION ALL
SELECT 'DirectIn', 1, m.`ID`, d.`ID`, m.`Number`, m.`Date`, d.`StoreID`, m.`VendorID`, d.`ProductID`, '',
       d.`Description`, d.`UnitID`, d.`UnitID2`, IFNULL(d.`Quantity`, 0), IFNULL(d.`Quantity2`, 0),
       IFNULL(d.`Amount`, 0) + IFNULL(d.`AddCostAmount`, 0) + IFNULL(d.`ImportTaxAmount`, 0)
FROM `ImExportDirectDetail` d JOIN `ImExportDirect` m ON m.`ID` = d.`ImExportDirectID` WHERE IFNULL(m.`Status`, 1) = 1
UNION ALL
SELECT 'DirectOut', -1, m.`ID`, d.`ID`, m.`Number`, m.`Date`, d.`StoreID`, m.`CustomerID`, d.`ProductID`, '',
       d.`Description`, d.`UnitID`, d.`UnitID2`, IFNULL(d.`QuantityOut`, IFNULL(d.`Quantity`, 0)),
       IFNULL(d.`Quantity2`, 0), IFNULL(d.`CostAmount`, 0)
FROM `ImExportDirectDetail` d JOIN `ImExportDirect` m ON m.`ID` = d.`ImExportDirectID` WHERE IFNULL(m.`Status`, 1) = 1;

DELIMITER $$

-- The year of the opening stock (Inventories) that a balance in p_Year starts from: the latest
-- year up to p_Year with an Inventories row for the store, product and code; NULL when none.
CREATE OR REPLACE FUNCTION `fn_StockOpenYear`(p_StoreID VARCHAR(255), p_ProductID VARCHAR(255), p_Code VARCHAR(255),
  p_Year INT) RETURNS INT
READS SQL DATA
BEGIN
  RETURN (SELECT MAX(`Year`) FROM `Inventories` WHERE `StoreID` = p_StoreID AND `ProductID` = p_ProductID
          AND IFNULL(`Code`, '') = IFNULL(p_Code, '') AND `Year` <= p_Year);
END$$

-- The stock of a product at the end of day p_ToDate (NULL: everything saved), as p_What:
-- 'Quantity' (UnitID), 'Quantity2' (UnitID2) or 'Amount' (value at cost).  Per store and code:
-- the opening of the latest Inventories year up to p_ToDate's year, plus the movements from the
-- 1st of January of that year (all movements when there is no opening row).  p_StoreID or p_Code
-- empty/NULL: all stores / all codes.
CREATE OR REPLACE FUNCTION `fn_StockBalance`(p_What VARCHAR(20), p_StoreID VARCHAR(255), p_ProductID VARCHAR(255),
  p_Code VARCHAR(255), p_ToDate DATETIME) RETURNS DECIMAL(20,4)
READS SQL DATA
BEGIN
  DECLARE v_year INT DEFAULT YEAR(IFNULL(p_ToDate, NOW()));
  DECLARE v_open, v_moved DECIMAL(20,4);
  SELECT SUM(CASE p_What WHEN 'Quantity2' THEN i.`OpenQty2` WHEN 'Amount' THEN i.`OpenAmt` ELSE i.`OpenQty` END)
    INTO v_open FROM `Inventories` i
  WHERE i.`ProductID` = p_ProductID AND (IFNULL(p_StoreID, '') = '' OR i.`StoreID` = p_StoreID)
    AND (IFNULL(p_Code, '') = '' OR IFNULL(i.`Code`, '') = p_Code)
    AND i.`Year` = fn_StockOpenYear(i.`StoreID`, i.`ProductID`, i.`Code`, v_year);
  SELECT SUM(v.`Direction` * CASE p_What WHEN 'Quantity2' THEN v.`Quantity2` WHEN 'Amount' THEN v.`Amount` ELSE v.`Quantity` END)
    INTO v_moved FROM `vw_StockMovement` v
  WHERE v.`ProductID` = p_ProductID AND (IFNULL(p_StoreID, '') = '' OR v.`StoreID` = p_StoreID)
    AND (IFNULL(p_Code, '') = '' OR v.`Code` = p_Code)
    AND (p_ToDate IS NULL OR v.`VoucherDate` < DATE(p_ToDate) + INTERVAL 1 DAY)
    AND v.`VoucherDate` >= IFNULL(MAKEDATE(fn_StockOpenYear(v.`StoreID`, v.`ProductID`, v.`Code`, v_year), 1), '1000-01-01');
  RETURN IFNULL(v_open, 0) + IFNULL(v_moved, 0);
END$$

-- Quantity on hand (UnitID) of a product in a store (all stores when empty), code (all when
-- empty), at the end of day p_ToDate.
CREATE OR REPLACE FUNCTION `fn_StockQty`(p_StoreID VARCHAR(255), p_ProductID VARCHAR(255), p_Code VARCHAR(255),
  p_ToDate DATETIME) RETURNS DECIMAL(20,4)
READS SQL DATA
BEGIN
  RETURN fn_StockBalance('Quantity', p_StoreID, p_ProductID, p_Code, p_ToDate);
END$$

-- The same in the second unit (UnitID2).
CREATE OR REPLACE FUNCTION `fn_StockQty2`(p_StoreID VARCHAR(255), p_ProductID VARCHAR(255), p_Code VARCHAR(255),
  p_ToDate DATETIME) RETURNS DECIMAL(20,4)
READS SQL DATA
BEGIN
  RETURN fn_StockBalance('Quantity2', p_StoreID, p_ProductID, p_Code, p_ToDate);
END$$

-- The value at cost of that stock.
CREATE OR REPLACE FUNCTION `fn_StockAmount`(p_StoreID VARCHAR(255), p_ProductID VARCHAR(255), p_Code VARCHAR(255),
  p_ToDate DATETIME) RETURNS DECIMAL(20,4)
READS SQL DATA
BEGIN
  RETURN fn_StockBalance('Amount', p_StoreID, p_ProductID, p_Code, p_ToDate);
END$$

-- Unit cost price (UnitID) at the end of day p_ToDate: weighted average of the opening stock and
-- everything that came in up to then, (opening value + value in) / (opening qty + qty in); for
-- all stores (p_StoreID empty) transfers between stores are left out.  With nothing in stock or
-- received it is the product's BuyPrice (0 when none).
CREATE OR REPLACE FUNCTION `fn_UnitCostPrice`(p_StoreID VARCHAR(255), p_ProductID VARCHAR(255), p_Code VARCHAR(255),
  p_ToDate DATETIME) RETURNS DECIMAL(20,4)
READS SQL DATA
BEGIN
  DECLARE v_year INT DEFAULT YEAR(IFNULL(p_ToDate, NOW()));
  DECLARE v_qty, v_amt DECIMAL(20,4);
  SELECT SUM(t.`q`), SUM(t.`a`) INTO v_qty, v_amt FROM (
    SELECT i.`OpenQty` AS `q`, i.`OpenAmt` AS `a` FROM `Inventories` i
    WHERE i.`ProductID` = p_ProductID AND (IFNULL(p_StoreID, '') = '' OR i.`StoreID` = p_StoreID)
      AND (IFNULL(p_Code, '') = '' OR IFNULL(i.`Code`, '') = p_Code)
      AND i.`Year` = fn_StockOpenYear(i.`StoreID`, i.`ProductID`, i.`Code`, v_year)
    UNION ALL
    SELECT v.`Quantity`, v.`Amount` FROM `vw_StockMovement` v
    WHERE v.`Direction` = 1 AND v.`ProductID` = p_ProductID
      AND (IFNULL(p_StoreID, '') = '' AND v.`VoucherType` <> 'TransferIn' OR v.`StoreID` = p_StoreID)
      AND (IFNULL(p_Code, '') = '' OR v.`Code` = p_Code)
      AND (p_ToDate IS NULL OR v.`VoucherDate` < DATE(p_ToDate) + INTERVAL 1 DAY)
      AND v.`VoucherDate` >= IFNULL(MAKEDATE(fn_StockOpenYear(v.`StoreID`, v.`ProductID`, v.`Code`, v_year), 1), '1000-01-01')
  ) t;
  IF IFNULL(v_qty, 0) > 0 THEN
    RETURN ROUND(v_amt / v_qty, 4);
  END IF;
  RETURN IFNULL((SELECT `BuyPrice` FROM `Product` WHERE `ID` = p_ProductID), 0);
END$$

DELIMITER ;

-- ===================================================================================== sales ==

DELIMITER $$

-- QuotationBus (@Action).  Quotation's key column is QuoteID (QuotationEntity).  ListForOrder /
-- ListForOrderVendor: the current quotations (frmOrder picks one).
CREATE OR REPLACE PROCEDURE `spQuotation`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_Sign VARCHAR(255), p_Number VARCHAR(255), p_Date DATETIME,
  p_EndDate DATETIME, p_Contact VARCHAR(255), p_CustomerAddress VARCHAR(255), p_CustomerID VARCHAR(255),
  p_CustomerName VARCHAR(255), p_DeliveryTerm VARCHAR(2000), p_Discount DECIMAL(20,4), p_Fax VARCHAR(255),
  p_Note VARCHAR(2000), p_paymentTerm VARCHAR(2000), p_PriceEffect DECIMAL(20,4), p_ProfitRate DECIMAL(20,4),
  p_Tel VARCHAR(255), p_UpdateTime DATETIME, p_UserID VARCHAR(255), p_Status INT, p_RootID VARCHAR(255),
  p_Email VARCHAR(255), p_Chat VARCHAR(2000), p_Tolerance VARCHAR(255), p_contactMobile VARCHAR(255),
  p_offered VARCHAR(255), p_offeredMobile VARCHAR(255), p_offeredEmail VARCHAR(255), p_StoreID VARCHAR(255),
  p_Month INT, p_Year INT, p_FromDate DATETIME, p_ToDate DATETIME, p_strSearch VARCHAR(255))
BEGIN
  IF p_Action IN ('EntityList', 'EntityListActive', 'ListForOrder', 'ListForOrderVendor', 'ItemByKey',
                  'ListByMonthYear', 'ListInTimePeriod', 'SearchAll', 'SearchByDate', 'SearchByObjectName',
                  'SearchByTotalAmount', 'SearchByDetailAmount', 'SearchByDescription', 'SearchByDetailDescription') THEN
    SELECT q.*, IFNULL(t.`TotalAmount`, 0) AS `TotalAmount`
    FROM `Quotation` q
    LEFT JOIN (SELECT `QuotationID`, SUM(IFNULL(`Amount`, 0) + IFNULL(`TaxAmount`, 0)) AS `TotalAmount`
               FROM `QuotationDetail` GROUP BY `QuotationID`) t ON t.`QuotationID` = q.`QuoteID`
    WHERE CASE
      WHEN p_Action = 'EntityList' THEN 1
      WHEN p_Action = 'ItemByKey' THEN q.`QuoteID` = p_ID
      WHEN p_Action = 'ListInTimePeriod' THEN fn_InPeriod(q.`Date`, p_FromDate, p_ToDate)
      WHEN IFNULL(q.`Status`, 1) <> 1 THEN 0
      WHEN p_Action IN ('EntityListActive', 'ListForOrder', 'ListForOrderVendor') THEN 1
      WHEN NOT fn_InMonth(q.`Date`, p_Month, p_Year) THEN 0
      WHEN p_Action IN ('ListByMonthYear', 'SearchAll') THEN 1
      WHEN p_Action = 'SearchByDate' THEN DATE(q.`Date`) = DATE(p_strSearch)
      WHEN p_Action = 'SearchByObjectName' THEN q.`CustomerName` LIKE CONCAT('%', p_strSearch, '%')
      WHEN p_Action = 'SearchByTotalAmount' THEN IFNULL(t.`TotalAmount`, 0) = fn_SearchNumber(p_strSearch)
      WHEN p_Action = 'SearchByDescription' THEN q.`Note` LIKE CONCAT('%', p_strSearch, '%')
      WHEN p_Action = 'SearchByDetailAmount' THEN EXISTS (SELECT 1 FROM `QuotationDetail` d
        WHERE d.`QuotationID` = q.`QuoteID` AND d.`Amount` = fn_SearchNumber(p_strSearch))
      ELSE EXISTS (SELECT 1 FROM `QuotationDetail` d
        WHERE d.`QuotationID` = q.`QuoteID` AND d.`Description` LIKE CONCAT('%', p_strSearch, '%'))
    END
    ORDER BY q.`Date`, q.`Number`;
  ELSEIF p_Action = 'IsExistNumber' THEN
    SELECT `QuoteID` FROM `Quotation` WHERE `Number` = p_Number AND fn_InMonth(`Date`, p_Month, p_Year);
  ELSEIF p_Action = 'GetNewNumberQuotation' THEN
    SELECT fn_LastNumber(MAX(fn_NumberSeq(`Number`))) AS `LastNumber` FROM `Quotation`
    WHERE fn_InMonth(`Date`, p_Month, p_Year);
  ELSEIF p_Action IN ('AddNew', 'Update', 'Save') THEN
    CALL sp_RefuseDuplicate(p_Action = 'AddNew' AND EXISTS (SELECT 1 FROM `Quotation` WHERE `QuoteID` = p_ID), 'spQuotation', p_ID);
    IF p_Action <> 'Update' OR EXISTS (SELECT 1 FROM `Quotation` WHERE `QuoteID` = p_ID) THEN
      REPLACE INTO `Quotation` (`QuoteID`, `Sign`, `Number`, `Date`, `EndDate`, `CustomerID`, `CustomerName`,
        `CustomerAddress`, `paymentTerm`, `DeliveryTerm`, `Discount`, `ProfitRate`, `PriceEffect`, `Contact`, `Tel`,
        `Fax`, `Note`, `updateTime`, `UserID`, `Status`, `RootID`, `Email`, `Chat`, `Tolerance`, `contactMobile`,
        `offered`, `offeredMobile`, `offeredEmail`, `StoreID`)
      VALUES (p_ID, p_Sign, p_Number, p_Date, p_EndDate, p_CustomerID, p_CustomerName, p_CustomerAddress,
        p_paymentTerm, p_DeliveryTerm, p_Discount, p_ProfitRate, p_PriceEffect, p_Contact, p_Tel, p_Fax, p_Note,
        p_UpdateTime, p_UserID, p_Status, p_RootID, p_Email, p_Chat, p_Tolerance, p_contactMobile, p_offered,
        p_offeredMobile, p_offeredEmail, p_StoreID);
    END IF;
  ELSEIF p_Action = 'Delete' THEN
    DELETE d2 FROM `QuotationDetail2` d2 JOIN `QuotationDetail` d ON d.`ID` = d2.`QuotationDetailID`
    WHERE d.`QuotationID` = p_ID;
    DELETE FROM `QuotationDetail` WHERE `QuotationID` = p_ID;
    DELETE FROM `Quotation` WHERE `QuoteID` = p_ID;
  ELSEIF p_Action = 'UpdateStatus' THEN
    UPDATE `Quotation` SET `Status` = p_Status WHERE `QuoteID` = p_ID;
  ELSEIF p_Action = 'UpdateStatusByRootID' THEN
    UPDATE `Quotation` SET `Status` = p_Status WHERE `RootID` = p_RootID;
  ELSE
    CALL sp_UnknownAction('spQuotation', p_Action);
  END IF;
END$$

-- QuotationDetailBus (@Action): the lines of a quotation.
CREATE OR REPLACE PROCEDURE `spQuoteDetail`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_QuotationID VARCHAR(255), p_ProductID VARCHAR(255),
  p_Description VARCHAR(2000), p_UnitID VARCHAR(255), p_ProfitRate DECIMAL(20,4), p_Quantity DECIMAL(20,4),
  p_UnitPrice DECIMAL(20,4), p_Amount DECIMAL(20,4), p_TaxRate DECIMAL(20,4), p_TaxAmount DECIMAL(20,4),
  p_ImportPrice DECIMAL(20,4), p_Note VARCHAR(2000), p_UnitPriceNoneVAT DECIMAL(20,4),
  p_AmountNoneVAT DECIMAL(20,4), p_UnitID2 VARCHAR(255), p_QuantityRate DECIMAL(20,4),
  p_Quantity2 DECIMAL(20,4), p_FromDate DATETIME, p_ToDate DATETIME)
BEGIN
  IF p_Action IN ('EntityList', 'ListByQuotationID', 'ItemByKey', 'ListInTimePeriod') THEN
    SELECT d.* FROM `QuotationDetail` d LEFT JOIN `Quotation` q ON q.`QuoteID` = d.`QuotationID`
    WHERE CASE p_Action
      WHEN 'EntityList' THEN 1
      WHEN 'ListByQuotationID' THEN d.`QuotationID` = p_QuotationID
      WHEN 'ItemByKey' THEN d.`ID` = p_ID
      ELSE fn_InPeriod(q.`Date`, p_FromDate, p_ToDate)
    END
    ORDER BY d.`QuotationID`, d.`ID`;
  ELSEIF p_Action IN ('AddNew', 'Update', 'Save') THEN
    CALL sp_RefuseDuplicate(p_Action = 'AddNew' AND EXISTS (SELECT 1 FROM `QuotationDetail` WHERE `ID` = p_ID), 'spQuoteDetail', p_ID);
    IF p_Action <> 'Update' OR EXISTS (SELECT 1 FROM `QuotationDetail` WHERE `ID` = p_ID) THEN
      REPLACE INTO `QuotationDetail` (`ID`, `QuotationID`, `ProductID`, `Description`, `Note`, `UnitID`, `Quantity`,
        `UnitPrice`, `ImportPrice`, `Amount`, `ProfitRate`, `TaxRate`, `TaxAmount`, `UnitPriceNoneVAT`, `AmountNoneVAT`,
        `UnitID2`, `QuantityRate`, `Quantity2`)
      VALUES (p_ID, p_QuotationID, p_ProductID, p_Description, p_Note, p_UnitID, p_Quantity, p_UnitPrice,
        p_ImportPrice, p_Amount, p_ProfitRate, p_TaxRate, p_TaxAmount, p_UnitPriceNoneVAT, p_AmountNoneVAT,
        p_UnitID2, p_QuantityRate, p_Quantity2);
    END IF;
  ELSEIF p_Action = 'Delete' THEN
    DELETE FROM `QuotationDetail2` WHERE `QuotationDetailID` = p_ID;
    DELETE FROM `QuotationDetail` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('spQuoteDetail', p_Action);
  END IF;
END$$

-- QuotationDetail2Bus (@Action): the sub-lines of a quotation line.
CREATE OR REPLACE PROCEDURE `spQuoteDetail2`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_QuotationDetailID VARCHAR(255), p_Note VARCHAR(2000),
  p_Qty1 DECIMAL(20,4), p_Qty2 DECIMAL(20,4), p_FromDate DATETIME, p_ToDate DATETIME)
BEGIN
  IF p_Action IN ('EntityList', 'ListByQuotationDetailID', 'ItemByKey', 'ListInTimePeriod') THEN
    SELECT d2.* FROM `QuotationDetail2` d2
    LEFT JOIN `QuotationDetail` d ON d.`ID` = d2.`QuotationDetailID`
    LEFT JOIN `Quotation` q ON q.`QuoteID` = d.`QuotationID`
    WHERE CASE p_Action
      WHEN 'EntityList' THEN 1
      WHEN 'ListByQuotationDetailID' THEN d2.`QuotationDetailID` = p_QuotationDetailID
      WHEN 'ItemByKey' THEN d2.`ID` = p_ID
      ELSE fn_InPeriod(q.`Date`, p_FromDate, p_ToDate)
    END
    ORDER BY d2.`QuotationDetailID`, d2.`ID`;
  ELSEIF p_Action IN ('AddNew', 'Update', 'Save') THEN
    CALL sp_RefuseDuplicate(p_Action = 'AddNew' AND EXISTS (SELECT 1 FROM `QuotationDetail2` WHERE `ID` = p_ID), 'spQuoteDetail2', p_ID);
    IF p_Action <> 'Update' OR EXISTS (SELECT 1 FROM `QuotationDetail2` WHERE `ID` = p_ID) THEN
      REPLACE INTO `QuotationDetail2` (`ID`, `QuotationDetailID`, `Note`, `Qty1`, `Qty2`)
      VALUES (p_ID, p_QuotationDetailID, p_Note, p_Qty1, p_Qty2);
    END IF;
  ELSEIF p_Action = 'Delete' THEN
    DELETE FROM `QuotationDetail2` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('spQuoteDetail2', p_Action);
  END IF;
END$$

DELIMITER ;

DELIMITER $$

-- OrderBus (@Action, the name My.Resources.constAction gives): sale orders, table Orders.
-- DeliveryStatus 0 = not delivered yet (frmExport and frmInnerExport list those).  IsInExport
-- answers 1 when a current sale or inner export names the order, else 0; ListInExport /
-- ListNotInExport list the current orders that one does / does not name.  UpdateQuationtionID
-- moves the orders of a quotation to its new version.
CREATE OR REPLACE PROCEDURE `appOrder`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_Number VARCHAR(255), p_Date DATETIME, p_Sign VARCHAR(255),
  p_BeginDateOfPayment DATETIME, p_NumberDateOfPayment INT, p_Deposit DECIMAL(20,4), p_ReceivedDate DATETIME,
  p_Receiver VARCHAR(255), p_CustomerID VARCHAR(255), p_CustomerName VARCHAR(255),
  p_CustomerAddress VARCHAR(255), p_DeliveryStatus INT, p_Fax VARCHAR(255), p_Note VARCHAR(2000),
  p_PaymentTerm VARCHAR(2000), p_QuotationID VARCHAR(255), p_OrderStatus INT, p_Tel VARCHAR(255),
  p_UpdateTime DATETIME, p_UserID VARCHAR(255), p_Status INT, p_RootID VARCHAR(255), p_Extras DECIMAL(20,4),
  p_DeliveryDate DATETIME, p_EmployeeID VARCHAR(255), p_StoreID VARCHAR(255), p_FromDate DATETIME,
  p_ToDate DATETIME, p_Month INT, p_Year INT, p_StrSearch VARCHAR(255), p_NewQuotationID VARCHAR(255))
BEGIN
  IF p_Action = 'ListByDeliveryDate' THEN
    -- frmRemindDelivery's grid binds these names; frmLookupSale reads ID and Amount.
    SELECT o.*, o.`ID` AS `OtherTransID`, o.`Number` AS `OderNumber`, o.`Note` AS `Description`,
      IFNULL(t.`TotalAmount`, 0) AS `Amount`, o.`CustomerName` AS `ObjectName`, o.`CustomerAddress` AS `Address`,
      a.`Name` AS `AreaName`, o.`CustomerID` AS `ObjectID`
    FROM `Orders` o
    LEFT JOIN (SELECT `OrderID`, SUM(IFNULL(`Amount`, 0) + IFNULL(`TaxAmount`, 0)) AS `TotalAmount`
               FROM `OrderDetail` GROUP BY `OrderID`) t ON t.`OrderID` = o.`ID`
    LEFT JOIN `Customer` c ON c.`ID` = o.`CustomerID`
    LEFT JOIN `Area` a ON a.`ID` = c.`AreaID`
    WHERE IFNULL(o.`Status`, 1) = 1 AND fn_InPeriod(o.`DeliveryDate`, p_FromDate, p_ToDate)
    ORDER BY o.`Date`, o.`Number`;
  ELSEIF p_Action IN ('SelectAll', 'SelectAllActive', 'GetItemByKey', 'ListInTimePeriod', 'ListByMonth_Year',
                  'ListByDeliveryStatus', 'ListByDeliveryStatus_UserID', 'ListInExport', 'ListNotInExport',
                  'SearchAll', 'SearchByDate', 'SearchByObjectName', 'SearchByTotalAmount',
                  'SearchByDetailAmount', 'SearchByDescription', 'SearchByDetailDescription') THEN
    SELECT o.*, IFNULL(t.`TotalAmount`, 0) AS `TotalAmount`
    FROM `Orders` o
    LEFT JOIN (SELECT `OrderID`, SUM(IFNULL(`Amount`, 0) + IFNULL(`TaxAmount`, 0)) AS `TotalAmount`
               FROM `OrderDetail` GROUP BY `OrderID`) t ON t.`OrderID` = o.`ID`
    WHERE CASE
      WHEN p_Action = 'SelectAll' THEN 1
      WHEN p_Action = 'GetItemByKey' THEN o.`ID` = p_ID
      WHEN p_Action = 'ListInTimePeriod' THEN fn_InPeriod(o.`Date`, p_FromDate, p_ToDate)
      WHEN IFNULL(o.`Status`, 1) <> 1 THEN 0
      WHEN p_Action = 'SelectAllActive' THEN 1
      WHEN p_Action IN ('ListInExport', 'ListNotInExport') THEN (p_Action = 'ListInExport') =
        (EXISTS (SELECT 1 FROM `Export` e WHERE e.`OrderID` = o.`ID` AND IFNULL(e.`Status`, 1) = 1)
         OR EXISTS (SELECT 1 FROM `InnerExport` e WHERE e.`iOrderID` = o.`ID` AND IFNULL(e.`iStatus`, 1) = 1))
      WHEN NOT fn_UserSeesStore(p_UserID, o.`StoreID`) THEN 0
      WHEN p_Action IN ('ListByDeliveryStatus', 'ListByDeliveryStatus_UserID') THEN IFNULL(o.`DeliveryStatus`, 0) = p_DeliveryStatus
      WHEN NOT fn_InMonth(o.`Date`, p_Month, p_Year) THEN 0
      WHEN p_Action IN ('ListByMonth_Year', 'SearchAll') THEN 1
      WHEN p_Action = 'SearchByDate' THEN DATE(o.`Date`) = DATE(p_StrSearch)
      WHEN p_Action = 'SearchByObjectName' THEN o.`CustomerName` LIKE CONCAT('%', p_StrSearch, '%')
      WHEN p_Action = 'SearchByTotalAmount' THEN IFNULL(t.`TotalAmount`, 0) = fn_SearchNumber(p_StrSearch)
      WHEN p_Action = 'SearchByDescription' THEN o.`Note` LIKE CONCAT('%', p_StrSearch, '%')
      WHEN p_Action = 'SearchByDetailAmount' THEN EXISTS (SELECT 1 FROM `OrderDetail` d
        WHERE d.`OrderID` = o.`ID` AND d.`Amount` = fn_SearchNumber(p_StrSearch))
      ELSE EXISTS (SELECT 1 FROM `OrderDetail` d
        WHERE d.`OrderID` = o.`ID` AND d.`Description` LIKE CONCAT('%', p_StrSearch, '%'))
    END
    ORDER BY o.`Date`, o.`Number`;
  ELSEIF p_Action = 'IsInExport' THEN
    SELECT IF(EXISTS (SELECT 1 FROM `Export` WHERE `OrderID` = p_ID AND IFNULL(`Status`, 1) = 1)
              OR EXISTS (SELECT 1 FROM `InnerExport` WHERE `iOrderID` = p_ID AND IFNULL(`iStatus`, 1) = 1), 1, 0) AS `IsInExport`;
  ELSEIF p_Action = 'IsExistNumber' THEN
    SELECT `ID` FROM `Orders` WHERE `Number` = p_Number AND fn_InMonth(`Date`, p_Month, p_Year)
      AND (IFNULL(p_StoreID, '') = '' OR `StoreID` = p_StoreID);
  ELSEIF p_Action = 'GetNewNumberOrder' THEN
    SELECT fn_LastNumber(MAX(fn_NumberSeq(`Number`))) AS `LastNumber` FROM `Orders`
    WHERE fn_InMonth(`Date`, p_Month, p_Year) AND (IFNULL(p_StoreID, '') = '' OR `StoreID` = p_StoreID);
  ELSEIF p_Action IN ('AddNew', 'Update', 'Save') THEN
    CALL sp_RefuseDuplicate(p_Action = 'AddNew' AND EXISTS (SELECT 1 FROM `Orders` WHERE `ID` = p_ID), 'appOrder', p_ID);
    IF p_Action <> 'Update' OR EXISTS (SELECT 1 FROM `Orders` WHERE `ID` = p_ID) THEN
      REPLACE INTO `Orders` (`ID`, `Sign`, `Number`, `Date`, `CustomerID`, `CustomerName`, `CustomerAddress`,
        `QuotationID`, `paymentTerm`, `BeginDateOfPayment`, `NumberDateOfPayment`, `Deposit`, `Receiver`,
        `ReceivedDate`, `OrderStatus`, `DeliveryStatus`, `Tel`, `Fax`, `Note`, `UpdateTime`, `UserID`, `Status`,
        `RootID`, `Extras`, `DeliveryDate`, `EmployeeID`, `StoreID`)
      VALUES (p_ID, p_Sign, p_Number, p_Date, p_CustomerID, p_CustomerName, p_CustomerAddress, p_QuotationID,
        p_PaymentTerm, p_BeginDateOfPayment, p_NumberDateOfPayment, p_Deposit, p_Receiver, p_ReceivedDate,
        p_OrderStatus, p_DeliveryStatus, p_Tel, p_Fax, p_Note, p_UpdateTime, p_UserID, p_Status, p_RootID,
        p_Extras, p_DeliveryDate, p_EmployeeID, p_StoreID);
    END IF;
  ELSEIF p_Action = 'Delete' THEN
    DELETE d2 FROM `OrderDetail2` d2 JOIN `OrderDetail` d ON d.`ID` = d2.`OrderDetailID` WHERE d.`OrderID` = p_ID;
    DELETE FROM `OrderDetail` WHERE `OrderID` = p_ID;
    DELETE FROM `Orders` WHERE `ID` = p_ID;
  ELSEIF p_Action = 'UpdateStatus' THEN
    UPDATE `Orders` SET `Status` = p_Status WHERE `ID` = p_ID;
  ELSEIF p_Action = 'UpdateStatusByRootID' THEN
    UPDATE `Orders` SET `Status` = p_Status WHERE `RootID` = p_RootID;
  ELSEIF p_Action = 'UpdateQuationtionID' THEN
    UPDATE `Orders` SET `QuotationID` = p_NewQuotationID WHERE `QuotationID` = p_QuotationID;
  ELSE
    CALL sp_UnknownAction('appOrder', p_Action);
  END IF;
END$$

-- OrderDetailBus (@Action): the lines of a sale order.
CREATE OR REPLACE PROCEDURE `appOrderDetail`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_OrderID VARCHAR(255), p_UnitID VARCHAR(255),
  p_UnitID2 VARCHAR(255), p_ProductID VARCHAR(255), p_Description VARCHAR(2000), p_Note VARCHAR(2000),
  p_Quantity DECIMAL(20,4), p_Quantity2 DECIMAL(20,4), p_UnitPrice DECIMAL(20,4), p_Amount DECIMAL(20,4),
  p_TaxRate DECIMAL(20,4), p_TaxAmount DECIMAL(20,4), p_Spec VARCHAR(255), p_UnitPriceNoneVAT DECIMAL(20,4),
  p_AmountNoneVAT DECIMAL(20,4), p_QuantityRate DECIMAL(20,4), p_FromDate DATETIME, p_ToDate DATETIME)
BEGIN
  IF p_Action IN ('OrderDetail_ListAll', 'OrderDetail_ListByOrderID', 'OrderDetail_GetItemByKey',
                  'OrderDetail_ListInTimePeriod') THEN
    SELECT d.* FROM `OrderDetail` d LEFT JOIN `Orders` o ON o.`ID` = d.`OrderID`
    WHERE CASE p_Action
      WHEN 'OrderDetail_ListAll' THEN 1
      WHEN 'OrderDetail_ListByOrderID' THEN d.`OrderID` = p_OrderID
      WHEN 'OrderDetail_GetItemByKey' THEN d.`ID` = p_ID
      ELSE fn_InPeriod(o.`Date`, p_FromDate, p_ToDate)
    END
    ORDER BY d.`OrderID`, d.`ID`;
  ELSEIF p_Action IN ('OrderDetail_AddNew', 'OrderDetail_Update', 'OrderDetail_Save') THEN
    CALL sp_RefuseDuplicate(p_Action = 'OrderDetail_AddNew' AND EXISTS (SELECT 1 FROM `OrderDetail` WHERE `ID` = p_ID), 'appOrderDetail', p_ID);
    IF p_Action <> 'OrderDetail_Update' OR EXISTS (SELECT 1 FROM `OrderDetail` WHERE `ID` = p_ID) THEN
      REPLACE INTO `OrderDetail` (`ID`, `OrderID`, `ProductID`, `Description`, `Note`, `UnitID`, `UnitID2`, `Quantity`,
        `Quantity2`, `UnitPrice`, `Amount`, `TaxRate`, `TaxAmount`, `Spec`, `UnitPriceNoneVAT`, `AmountNoneVAT`,
        `QuantityRate`)
      VALUES (p_ID, p_OrderID, p_ProductID, p_Description, p_Note, p_UnitID, p_UnitID2, p_Quantity, p_Quantity2,
        p_UnitPrice, p_Amount, p_TaxRate, p_TaxAmount, p_Spec, p_UnitPriceNoneVAT, p_AmountNoneVAT, p_QuantityRate);
    END IF;
  ELSEIF p_Action = 'OrderDetail_Delete' THEN
    DELETE FROM `OrderDetail2` WHERE `OrderDetailID` = p_ID;
    DELETE FROM `OrderDetail` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('appOrderDetail', p_Action);
  END IF;
END$$

-- OrderDetail2Bus (@Action): the sub-lines of a sale order line.
CREATE OR REPLACE PROCEDURE `appOrderDetail2`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_OrderDetailID VARCHAR(255), p_Note VARCHAR(2000),
  p_Qty1 DECIMAL(20,4), p_Qty2 DECIMAL(20,4), p_Qty3 DECIMAL(20,4), p_Description VARCHAR(2000),
  p_FromDate DATETIME, p_ToDate DATETIME)
BEGIN
  IF p_Action IN ('SelectAll', 'ListByOrderDetailID', 'GetItemByKey', 'ListInTimePeriod') THEN
    SELECT d2.* FROM `OrderDetail2` d2
    LEFT JOIN `OrderDetail` d ON d.`ID` = d2.`OrderDetailID`
    LEFT JOIN `Orders` o ON o.`ID` = d.`OrderID`
    WHERE CASE p_Action
      WHEN 'SelectAll' THEN 1
      WHEN 'ListByOrderDetailID' THEN d2.`OrderDetailID` = p_OrderDetailID
      WHEN 'GetItemByKey' THEN d2.`ID` = p_ID
      ELSE fn_InPeriod(o.`Date`, p_FromDate, p_ToDate)
    END
    ORDER BY d2.`OrderDetailID`, d2.`ID`;
  ELSEIF p_Action IN ('AddNew', 'Update', 'Save') THEN
    CALL sp_RefuseDuplicate(p_Action = 'AddNew' AND EXISTS (SELECT 1 FROM `OrderDetail2` WHERE `ID` = p_ID), 'appOrderDetail2', p_ID);
    IF p_Action <> 'Update' OR EXISTS (SELECT 1 FROM `OrderDetail2` WHERE `ID` = p_ID) THEN
      REPLACE INTO `OrderDetail2` (`ID`, `OrderDetailID`, `Note`, `Qty1`, `Qty2`, `Qty3`, `Description`)
      VALUES (p_ID, p_OrderDetailID, p_Note, p_Qty1, p_Qty2, p_Qty3, p_Description);
    END IF;
  ELSEIF p_Action = 'Delete' THEN
    DELETE FROM `OrderDetail2` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('appOrderDetail2', p_Action);
  END IF;
END$$

DELIMITER ;

DELIMITER $$

-- ExportBus (@ActionMode): sales and other exports (ExportTypeID; 0 or none = every type).
-- The export's total (FGetAmountBy_Key, TotalAmount) is the sum of its lines' Amount and
-- TaxAmount (frmExport takes DiscountAmount off it).  FEXP_ListForSaleReturn: the customer's
-- current exports of the type up to the day given; FEXP_ListForReceipt: the current exports of
-- the type up to the day that the user sees.  FSAR_GetSaleReturnID / FRC_GetReceiptID: the
-- current sale return / receipt of the export (NULL when none); FEXP_GetSaleReturnAmount: what
-- its current sale returns come to.  FEXP_SearchForAddCode: the month's exports with a line of a
-- product whose group keeps codes (Categories.IsCode) and no code yet.
CREATE OR REPLACE PROCEDURE `Export_Update_Insert_Select`(
  p_ActionMode VARCHAR(200), p_ID VARCHAR(255), p_ExportTypeID VARCHAR(255), p_OrderID VARCHAR(255),
  p_Number VARCHAR(255), p_Date DATETIME, p_DueDate DATETIME, p_DueDayQuantity DECIMAL(20,4),
  p_CustomerID VARCHAR(255), p_CustomerName VARCHAR(255), p_CustomerAddress VARCHAR(255),
  p_CustomerTaxCode VARCHAR(255), p_Receiver VARCHAR(255), p_Description VARCHAR(2000),
  p_Doccument VARCHAR(255), p_ImportID VARCHAR(255), p_EmployeeID VARCHAR(255), p_Debt TINYINT,
  p_UpdateTime DATETIME, p_UserID VARCHAR(255), p_Status INT, p_RootID VARCHAR(255), p_Extra DECIMAL(20,4),
  p_ReceivedAmount DECIMAL(20,4), p_StoreID VARCHAR(255), p_Sign VARCHAR(255), p_CustomerTel VARCHAR(255),
  p_Delivery VARCHAR(255), p_DiscountAmount DECIMAL(20,4), p_DiscountRate DECIMAL(20,4), p_isSaleKg TINYINT,
  p_fromDate DATETIME, p_toDate DATETIME, p_month INT, p_year INT, p_strSearch VARCHAR(255),
  p_NewOrderID VARCHAR(255))
BEGIN
  DECLARE v_act VARCHAR(200) DEFAULT p_ActionMode;
  DECLARE v_type VARCHAR(255) DEFAULT NULLIF(NULLIF(p_ExportTypeID, ''), '0');
  IF v_act IN ('LI_ExportSTD', 'LI_Ex_PR_Active', 'GetItemBy_key_ExportSTD', 'FEXP_ListInTimePeriod',
               'FEXP_ListByExportType_By_Year_Month', 'FEXP_ListForSaleReturn', 'FEXP_ListForReceipt',
               'FEXP_SearchAll', 'FEXP_SearchByDate', 'FEXP_SearchByObjectName', 'FEXP_SearchByTotalAmount',
               'FEXP2_SearchByTotalAmount', 'FEXP_SearchByDescription', 'FEXP2_SearchByDescription',
               'FEXP_SearchForAddCode') THEN
    SELECT e.*, IFNULL(t.`TotalAmount`, 0) AS `TotalAmount`
    FROM `Export` e
    LEFT JOIN (SELECT `ExportID`, SUM(IFNULL(`Amount`, 0) + IFNULL(`TaxAmount`, 0)) AS `TotalAmount`
               FROM `ExportDetail` GROUP BY `ExportID`) t ON t.`ExportID` = e.`ID`
    WHERE CASE
      WHEN v_act = 'LI_ExportSTD' THEN 1
      WHEN v_act = 'GetItemBy_key_ExportSTD' THEN e.`ID` = p_ID
      WHEN v_act = 'FEXP_ListInTimePeriod' THEN fn_InPeriod(e.`Date`, p_fromDate, p_toDate)
      WHEN IFNULL(e.`Status`, 1) <> 1 THEN 0
      WHEN v_act = 'LI_Ex_PR_Active' THEN 1
      WHEN v_type IS NOT NULL AND IFNULL(e.`ExportTypeID`, '') <> v_type THEN 0
      WHEN v_act = 'FEXP_ListForSaleReturn' THEN e.`CustomerID` = p_CustomerID AND fn_InPeriod(e.`Date`, NULL, p_Date)
      WHEN NOT fn_UserSeesStore(p_UserID, e.`StoreID`) THEN 0
      WHEN v_act = 'FEXP_ListForReceipt' THEN fn_InPeriod(e.`Date`, NULL, p_Date)
      WHEN NOT fn_InMonth(e.`Date`, p_month, p_year) THEN 0
      WHEN v_act IN ('FEXP_ListByExportType_By_Year_Month', 'FEXP_SearchAll') THEN 1
      WHEN v_act = 'FEXP_SearchByDate' THEN DATE(e.`Date`) = DATE(p_strSearch)
      WHEN v_act = 'FEXP_SearchByObjectName' THEN e.`CustomerName` LIKE CONCAT('%', p_strSearch, '%')
      WHEN v_act = 'FEXP_SearchByTotalAmount' THEN IFNULL(t.`TotalAmount`, 0) = fn_SearchNumber(p_strSearch)
      WHEN v_act = 'FEXP_SearchByDescription' THEN e.`Description` LIKE CONCAT('%', p_strSearch, '%')
      WHEN v_act = 'FEXP2_SearchByTotalAmount' THEN EXISTS (SELECT 1 FROM `ExportDetail` d
        WHERE d.`ExportID` = e.`ID` AND d.`Amount` = fn_SearchNumber(p_strSearch))
      WHEN v_act = 'FEXP2_SearchByDescription' THEN EXISTS (SELECT 1 FROM `ExportDetail` d
        WHERE d.`ExportID` = e.`ID` AND d.`Description` LIKE CONCAT('%', p_strSearch, '%'))
      ELSE EXISTS (SELECT 1 FROM `ExportDetail` d JOIN `Product` p ON p.`ID` = d.`ProductID`
        JOIN `Categories` c ON c.`ID` = p.`CategoryID`
        WHERE d.`ExportID` = e.`ID` AND c.`IsCode` = 1 AND IFNULL(d.`Code`, '') = '')
    END
    ORDER BY e.`Date`, e.`Number`;
  ELSEIF v_act = 'ExistsNumberExport' THEN
    SELECT `ID` FROM `Export` WHERE `Number` = p_Number AND fn_InMonth(`Date`, p_month, p_year)
      AND (v_type IS NULL OR `ExportTypeID` = v_type) AND (IFNULL(p_StoreID, '') = '' OR `StoreID` = p_StoreID);
  ELSEIF v_act = 'GetNewNumberExport' THEN
    SELECT fn_LastNumber(MAX(fn_NumberSeq(`Number`))) AS `LastNumber` FROM `Export`
    WHERE fn_InMonth(`Date`, p_month, p_year) AND (v_type IS NULL OR `ExportTypeID` = v_type)
      AND (IFNULL(p_StoreID, '') = '' OR `StoreID` = p_StoreID);
  ELSEIF v_act = 'FGetAmountBy_Key' THEN
    SELECT IFNULL(SUM(IFNULL(`Amount`, 0) + IFNULL(`TaxAmount`, 0)), 0) AS `Amount` FROM `ExportDetail` WHERE `ExportID` = p_ID;
  ELSEIF v_act = 'FEXP_GetSaleReturnAmount' THEN
    SELECT IFNULL(SUM(IFNULL(d.`Amount`, 0) + IFNULL(d.`TaxAmount`, 0)), 0) AS `Amount`
    FROM `SaleReturnDetail` d JOIN `SaleReturn` s ON s.`ID` = d.`SaleReturnID`
    WHERE s.`exportID` = p_ID AND IFNULL(s.`status`, 1) = 1;
  ELSEIF v_act = 'FSAR_GetSaleReturnID' THEN
    SELECT (SELECT `ID` FROM `SaleReturn` WHERE `exportID` = p_ID AND IFNULL(`status`, 1) = 1 ORDER BY `date` LIMIT 1) AS `SaleReturnID`;
  ELSEIF v_act = 'FRC_GetReceiptID' THEN
    SELECT (SELECT `ID` FROM `Receipt` WHERE `ExportID` = p_ID AND IFNULL(`Status`, 1) = 1 ORDER BY `Date` LIMIT 1) AS `ReceiptID`;
  ELSEIF v_act IN ('AddnewExportSTD', 'ModifyExportSTD', 'SaveExportSTD') THEN
    CALL sp_RefuseDuplicate(v_act = 'AddnewExportSTD' AND EXISTS (SELECT 1 FROM `Export` WHERE `ID` = p_ID), 'Export_Update_Insert_Select', p_ID);
    IF v_act <> 'ModifyExportSTD' OR EXISTS (SELECT 1 FROM `Export` WHERE `ID` = p_ID) THEN
      REPLACE INTO `Export` (`ID`, `ExportTypeID`, `OrderID`, `Number`, `Date`, `DueDate`, `DueDayQuantity`, `CustomerID`,
        `CustomerName`, `CustomerAddress`, `CustomerTaxCode`, `Receiver`, `Description`, `Doccument`, `ImportID`,
        `EmployeeID`, `Debt`, `UpdateTime`, `UserID`, `Status`, `RootID`, `Extras`, `ReceivedAmount`, `StoreID`, `Sign`,
        `customerTel`, `deliveryAddress`, `DiscountAmount`, `DiscountRate`, `isSaleKg`)
      VALUES (p_ID, p_ExportTypeID, p_OrderID, p_Number, p_Date, p_DueDate, p_DueDayQuantity, p_CustomerID,
        p_CustomerName, p_CustomerAddress, p_CustomerTaxCode, p_Receiver, p_Description, p_Doccument, p_ImportID,
        p_EmployeeID, p_Debt, p_UpdateTime, p_UserID, p_Status, p_RootID, p_Extra, p_ReceivedAmount, p_StoreID, p_Sign,
        p_CustomerTel, p_Delivery, p_DiscountAmount, p_DiscountRate, p_isSaleKg);
    END IF;
  ELSEIF v_act = 'DeleteExportSTD' THEN
    DELETE d2 FROM `ExportDetail2` d2 JOIN `ExportDetail` d ON d.`ID` = d2.`exportDetailID` WHERE d.`ExportID` = p_ID;
    DELETE FROM `ExportDetail` WHERE `ExportID` = p_ID;
    DELETE FROM `Export` WHERE `ID` = p_ID;
  ELSEIF v_act = 'UpdateStatusExportSTD' THEN
    UPDATE `Export` SET `Status` = p_Status WHERE `ID` = p_ID;
  ELSEIF v_act = 'UpStatexbyRootID' THEN
    UPDATE `Export` SET `Status` = p_Status WHERE `RootID` = p_RootID;
  ELSEIF v_act = 'FEXP_UpdateOrderID' THEN
    UPDATE `Export` SET `OrderID` = p_NewOrderID WHERE `OrderID` = p_OrderID;
  ELSE
    CALL sp_UnknownAction('Export_Update_Insert_Select', v_act);
  END IF;
END$$

-- ExportDetailBus (Action): the lines of an export.
CREATE OR REPLACE PROCEDURE `spd_Export_Detail`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_ExportID VARCHAR(255), p_StoreID VARCHAR(255),
  p_UnitID VARCHAR(255), p_UnitID2 VARCHAR(255), p_ProductID VARCHAR(255), p_Code VARCHAR(255),
  p_Description VARCHAR(2000), p_Note VARCHAR(2000), p_Quantity DECIMAL(20,4), p_Quantity2 DECIMAL(20,4),
  p_UnitPrice DECIMAL(20,4), p_UnitPrice2 DECIMAL(20,4), p_Amount DECIMAL(20,4), p_Amount2 DECIMAL(20,4),
  p_TaxRate DECIMAL(20,4), p_TaxAmount DECIMAL(20,4), p_TaxAmount2 DECIMAL(20,4), p_CostAmount DECIMAL(20,4),
  p_CostAmount2 DECIMAL(20,4), p_UnitCostPrice DECIMAL(20,4), p_UnitCostPrice2 DECIMAL(20,4),
  p_UpdateTime DATETIME, p_UserID VARCHAR(255), p_Spec VARCHAR(255), p_ProcessingRate DECIMAL(20,4),
  p_ProcessingTypeID VARCHAR(255), p_QuantityForAmount DECIMAL(20,4), p_fromDate DATETIME, p_toDate DATETIME)
BEGIN
  IF p_Action IN ('Export_Detail_ListAll', 'Export_Detail_ListByExportID', 'Export_Detail_GetByKey',
                  'Exp_Det_ListInTimePeriod') THEN
    SELECT d.* FROM `ExportDetail` d LEFT JOIN `Export` e ON e.`ID` = d.`ExportID`
    WHERE CASE p_Action
      WHEN 'Export_Detail_ListAll' THEN 1
      WHEN 'Export_Detail_ListByExportID' THEN d.`ExportID` = p_ExportID
      WHEN 'Export_Detail_GetByKey' THEN d.`ID` = p_ID
      ELSE fn_InPeriod(e.`Date`, p_fromDate, p_toDate)
    END
    ORDER BY d.`ExportID`, d.`ID`;
  ELSEIF p_Action IN ('Export_Detail_Add', 'Export_Detail_Update', 'Export_Detail_Save') THEN
    CALL sp_RefuseDuplicate(p_Action = 'Export_Detail_Add' AND EXISTS (SELECT 1 FROM `ExportDetail` WHERE `ID` = p_ID), 'spd_Export_Detail', p_ID);
    IF p_Action <> 'Export_Detail_Update' OR EXISTS (SELECT 1 FROM `ExportDetail` WHERE `ID` = p_ID) THEN
      REPLACE INTO `ExportDetail` (`ID`, `ExportID`, `StoreID`, `ProductID`, `Code`, `Description`, `Note`, `UnitID`,
        `UnitID2`, `Quantity`, `Quantity2`, `UnitPrice`, `UnitPrice2`, `Amount`, `Amount2`, `TaxRate`, `TaxAmount`,
        `TaxAmount2`, `UnitCostPrice`, `CostAmount`, `UnitCostPrice2`, `CostAmount2`, `UpdateTime`, `UserID`, `Spec`,
        `ProcessingTypeID`, `ProcessingRate`, `QuantityForAmount`)
      VALUES (p_ID, p_ExportID, p_StoreID, p_ProductID, p_Code, p_Description, p_Note, p_UnitID, p_UnitID2,
        p_Quantity, p_Quantity2, p_UnitPrice, p_UnitPrice2, p_Amount, p_Amount2, p_TaxRate, p_TaxAmount,
        p_TaxAmount2, p_UnitCostPrice, p_CostAmount, p_UnitCostPrice2, p_CostAmount2, p_UpdateTime, p_UserID, p_Spec,
        p_ProcessingTypeID, p_ProcessingRate, p_QuantityForAmount);
    END IF;
  ELSEIF p_Action = 'Export_Detail_Delete' THEN
    DELETE FROM `ExportDetail2` WHERE `exportDetailID` = p_ID;
    DELETE FROM `ExportDetail` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('spd_Export_Detail', p_Action);
  END IF;
END$$

-- ExportDetail2Bus (@ActionMode, the action names of ExportBus): the sub-lines of an export line.
CREATE OR REPLACE PROCEDURE `ExportDetail2_Update_Insert_Select`(
  p_ActionMode VARCHAR(200), p_ID VARCHAR(255), p_exportDetailID VARCHAR(255), p_Note VARCHAR(2000),
  p_Qty1 DECIMAL(20,4), p_Qty2 DECIMAL(20,4), p_Qty3 DECIMAL(20,4), p_Description VARCHAR(2000),
  p_fromDate DATETIME, p_toDate DATETIME)
BEGIN
  IF p_ActionMode IN ('LI_ExportSTD', 'FSFI_ListByExportDetailID', 'GetItemBy_key_ExportSTD', 'FEXP_ListInTimePeriod') THEN
    SELECT d2.* FROM `ExportDetail2` d2
    LEFT JOIN `ExportDetail` d ON d.`ID` = d2.`exportDetailID`
    LEFT JOIN `Export` e ON e.`ID` = d.`ExportID`
    WHERE CASE p_ActionMode
      WHEN 'LI_ExportSTD' THEN 1
      WHEN 'FSFI_ListByExportDetailID' THEN d2.`exportDetailID` = p_exportDetailID
      WHEN 'GetItemBy_key_ExportSTD' THEN d2.`ID` = p_ID
      ELSE fn_InPeriod(e.`Date`, p_fromDate, p_toDate)
    END
    ORDER BY d2.`exportDetailID`, d2.`ID`;
  ELSEIF p_ActionMode IN ('AddnewExportSTD', 'ModifyExportSTD', 'SaveExportSTD') THEN
    CALL sp_RefuseDuplicate(p_ActionMode = 'AddnewExportSTD' AND EXISTS (SELECT 1 FROM `ExportDetail2` WHERE `ID` = p_ID), 'ExportDetail2_Update_Insert_Select', p_ID);
    IF p_ActionMode <> 'ModifyExportSTD' OR EXISTS (SELECT 1 FROM `ExportDetail2` WHERE `ID` = p_ID) THEN
      REPLACE INTO `ExportDetail2` (`ID`, `exportDetailID`, `Note`, `Qty1`, `Qty2`, `Qty3`, `Description`)
      VALUES (p_ID, p_exportDetailID, p_Note, p_Qty1, p_Qty2, p_Qty3, p_Description);
    END IF;
  ELSEIF p_ActionMode = 'DeleteExportSTD' THEN
    DELETE FROM `ExportDetail2` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('ExportDetail2_Update_Insert_Select', p_ActionMode);
  END IF;
END$$

DELIMITER ;

DELIMITER $$

-- SaleReturnBus (@Action): goods a customer brings back (columns in lower case, as
-- SaleReturnEntity reads them).  sp_SaleReturn_GetLastNumber is the GetNewNumber of sale
-- returns; sp_SaleReturn_GetAmountByKey the return's total; sp_SaleReturn_UpdateExportID moves
-- the returns of a sale to its new version.
CREATE OR REPLACE PROCEDURE `spd_SaleReturn`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_Sign VARCHAR(255), p_Number VARCHAR(255), p_Date DATETIME,
  p_ObjectID VARCHAR(255), p_ObjectName VARCHAR(255), p_ObjectAddress VARCHAR(255),
  p_ObjectTaxCode VARCHAR(255), p_Deliverer VARCHAR(255), p_Description VARCHAR(2000),
  p_Doccument VARCHAR(255), p_ExportID VARCHAR(255), p_UpdateTime DATETIME, p_UserID VARCHAR(255),
  p_Status INT, p_RootID VARCHAR(255), p_StoreID VARCHAR(255), p_isDebit TINYINT, p_fromDate DATETIME,
  p_toDate DATETIME, p_month INT, p_year INT, p_strSearch VARCHAR(255), p_newExportID VARCHAR(255))
BEGIN
  IF p_Action IN ('sp_SaleReturn_GetAll', 'sp_SaleReturn_GetActive', 'sp_SaleReturn_GetItemByKey',
                  'sp_SaleReturn_ListInTimePeriod', 'sp_SaleReturn_ListBy_Month_Year', 'sp_SaleReturn_SearchAll',
                  'sp_SaleReturn_SearchByNumber', 'sp_SaleReturn_SearchByDate', 'sp_SaleReturn_SearchByObjectName',
                  'sp_SaleReturn_SearchByTotalAmount', 'sp_SaleReturn_SearchByDetailAmount',
                  'sp_SaleReturn_SearchByDescription', 'sp_SaleReturn_SearchByDetailDescription') THEN
    SELECT s.*, IFNULL(t.`TotalAmount`, 0) AS `TotalAmount`
    FROM `SaleReturn` s
    LEFT JOIN (SELECT `SaleReturnID`, SUM(IFNULL(`Amount`, 0) + IFNULL(`TaxAmount`, 0)) AS `TotalAmount`
               FROM `SaleReturnDetail` GROUP BY `SaleReturnID`) t ON t.`SaleReturnID` = s.`ID`
    WHERE CASE
      WHEN p_Action = 'sp_SaleReturn_GetAll' THEN 1
      WHEN p_Action = 'sp_SaleReturn_GetItemByKey' THEN s.`ID` = p_ID
      WHEN p_Action = 'sp_SaleReturn_ListInTimePeriod' THEN fn_InPeriod(s.`date`, p_fromDate, p_toDate)
      WHEN IFNULL(s.`status`, 1) <> 1 THEN 0
      WHEN p_Action = 'sp_SaleReturn_GetActive' THEN 1
      WHEN NOT fn_UserSeesStore(p_UserID, s.`storeID`) OR NOT fn_InMonth(s.`date`, p_month, p_year) THEN 0
      WHEN p_Action IN ('sp_SaleReturn_ListBy_Month_Year', 'sp_SaleReturn_SearchAll') THEN 1
      WHEN p_Action = 'sp_SaleReturn_SearchByNumber' THEN s.`number` LIKE CONCAT('%', p_strSearch, '%')
      WHEN p_Action = 'sp_SaleReturn_SearchByDate' THEN DATE(s.`date`) = DATE(p_strSearch)
      WHEN p_Action = 'sp_SaleReturn_SearchByObjectName' THEN s.`objectName` LIKE CONCAT('%', p_strSearch, '%')
      WHEN p_Action = 'sp_SaleReturn_SearchByTotalAmount' THEN IFNULL(t.`TotalAmount`, 0) = fn_SearchNumber(p_strSearch)
      WHEN p_Action = 'sp_SaleReturn_SearchByDescription' THEN s.`description` LIKE CONCAT('%', p_strSearch, '%')
      WHEN p_Action = 'sp_SaleReturn_SearchByDetailAmount' THEN EXISTS (SELECT 1 FROM `SaleReturnDetail` d
        WHERE d.`SaleReturnID` = s.`ID` AND d.`Amount` = fn_SearchNumber(p_strSearch))
      ELSE EXISTS (SELECT 1 FROM `SaleReturnDetail` d
        WHERE d.`SaleReturnID` = s.`ID` AND d.`Description` LIKE CONCAT('%', p_strSearch, '%'))
    END
    ORDER BY s.`date`, s.`number`;
  ELSEIF p_Action = 'sp_SaleReturn_IsExistByNumber' THEN
    SELECT `ID` FROM `SaleReturn` WHERE `number` = p_Number AND fn_InMonth(`date`, p_month, p_year)
      AND (IFNULL(p_StoreID, '') = '' OR `storeID` = p_StoreID);
  ELSEIF p_Action = 'sp_SaleReturn_GetLastNumber' THEN
    SELECT fn_LastNumber(MAX(fn_NumberSeq(`number`))) AS `LastNumber` FROM `SaleReturn`
    WHERE fn_InMonth(`date`, p_month, p_year) AND (IFNULL(p_StoreID, '') = '' OR `storeID` = p_StoreID);
  ELSEIF p_Action = 'sp_SaleReturn_GetAmountByKey' THEN
    SELECT IFNULL(SUM(IFNULL(`Amount`, 0) + IFNULL(`TaxAmount`, 0)), 0) AS `Amount` FROM `SaleReturnDetail`
    WHERE `SaleReturnID` = p_ID;
  ELSEIF p_Action IN ('sp_SaleReturn_Insert', 'sp_SaleReturn_Update', 'sp_SaleReturn_Save') THEN
    CALL sp_RefuseDuplicate(p_Action = 'sp_SaleReturn_Insert' AND EXISTS (SELECT 1 FROM `SaleReturn` WHERE `ID` = p_ID), 'spd_SaleReturn', p_ID);
    IF p_Action <> 'sp_SaleReturn_Update' OR EXISTS (SELECT 1 FROM `SaleReturn` WHERE `ID` = p_ID) THEN
      REPLACE INTO `SaleReturn` (`ID`, `sign`, `number`, `date`, `objectID`, `objectName`, `objectAddress`,
        `objectTaxCode`, `deliverer`, `exportID`, `description`, `doccument`, `updateTime`, `userID`, `status`,
        `rootID`, `storeID`, `isDebit`)
      VALUES (p_ID, p_Sign, p_Number, p_Date, p_ObjectID, p_ObjectName, p_ObjectAddress, p_ObjectTaxCode,
        p_Deliverer, p_ExportID, p_Description, p_Doccument, p_UpdateTime, p_UserID, p_Status, p_RootID,
        p_StoreID, p_isDebit);
    END IF;
  ELSEIF p_Action = 'sp_SaleReturn_Delete' THEN
    DELETE FROM `SaleReturnDetail` WHERE `SaleReturnID` = p_ID;
    DELETE FROM `SaleReturn` WHERE `ID` = p_ID;
  ELSEIF p_Action = 'sp_SaleReturn_UpdateStatus' THEN
    UPDATE `SaleReturn` SET `status` = p_Status WHERE `ID` = p_ID;
  ELSEIF p_Action = 'sp_SaleReturn_UpdateExportID' THEN
    UPDATE `SaleReturn` SET `exportID` = p_newExportID WHERE `exportID` = p_ExportID;
  ELSE
    CALL sp_UnknownAction('spd_SaleReturn', p_Action);
  END IF;
END$$

-- SaleReturnDetailBus (@Action): the lines of a sale return.
CREATE OR REPLACE PROCEDURE `GetActionSaleReturnDetail`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_SaleReturnID VARCHAR(255), p_StoreID VARCHAR(255),
  p_ProductID VARCHAR(255), p_Code VARCHAR(255), p_UnitID VARCHAR(255), p_UnitID2 VARCHAR(255),
  p_Description VARCHAR(2000), p_Note VARCHAR(2000), p_Quantity DECIMAL(20,4), p_Quantity2 DECIMAL(20,4),
  p_UnitPrice DECIMAL(20,4), p_UnitCostPrice DECIMAL(20,4), p_Amount DECIMAL(20,4), p_TaxRate DECIMAL(20,4),
  p_TaxAmount DECIMAL(20,4), p_CostAmount DECIMAL(20,4), p_UserID VARCHAR(255), p_UpdateTime DATETIME,
  p_QtyInven DECIMAL(20,4), p_fromDate DATETIME, p_toDate DATETIME)
BEGIN
  IF p_Action IN ('sp_SaleReturnDetail_GetAll', 'sp_SaleReturnDetail_ListBySaleReturnID',
                  'sp_SaleReturnDetail_GetItemByKey', 'sp_SaleReturnDetail_ListInTimePeriod') THEN
    SELECT d.* FROM `SaleReturnDetail` d LEFT JOIN `SaleReturn` s ON s.`ID` = d.`SaleReturnID`
    WHERE CASE p_Action
      WHEN 'sp_SaleReturnDetail_GetAll' THEN 1
      WHEN 'sp_SaleReturnDetail_ListBySaleReturnID' THEN d.`SaleReturnID` = p_SaleReturnID
      WHEN 'sp_SaleReturnDetail_GetItemByKey' THEN d.`ID` = p_ID
      ELSE fn_InPeriod(s.`date`, p_fromDate, p_toDate)
    END
    ORDER BY d.`SaleReturnID`, d.`ID`;
  ELSEIF p_Action IN ('sp_SaleReturnDetail_Insert', 'sp_SaleReturnDetail_Update', 'sp_SaleReturnDetail_Save') THEN
    CALL sp_RefuseDuplicate(p_Action = 'sp_SaleReturnDetail_Insert' AND EXISTS (SELECT 1 FROM `SaleReturnDetail` WHERE `ID` = p_ID), 'GetActionSaleReturnDetail', p_ID);
    IF p_Action <> 'sp_SaleReturnDetail_Update' OR EXISTS (SELECT 1 FROM `SaleReturnDetail` WHERE `ID` = p_ID) THEN
      REPLACE INTO `SaleReturnDetail` (`ID`, `SaleReturnID`, `StoreID`, `ProductID`, `Code`, `UnitID`, `UnitID2`,
        `Description`, `Note`, `Quantity`, `Quantity2`, `UnitPrice`, `UnitCostPrice`, `Amount`, `TaxRate`, `TaxAmount`,
        `CostAmount`, `UpdateTime`, `UserID`, `QtyInven`)
      VALUES (p_ID, p_SaleReturnID, p_StoreID, p_ProductID, p_Code, p_UnitID, p_UnitID2, p_Description, p_Note,
        p_Quantity, p_Quantity2, p_UnitPrice, p_UnitCostPrice, p_Amount, p_TaxRate, p_TaxAmount, p_CostAmount,
        p_UpdateTime, p_UserID, p_QtyInven);
    END IF;
  ELSEIF p_Action = 'sp_SaleReturnDetail_Delete' THEN
    DELETE FROM `SaleReturnDetail` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('GetActionSaleReturnDetail', p_Action);
  END IF;
END$$

-- InnerExportBus (@Action): inner exports (materials out, InnerExportDetail; products made from
-- them in, InnerExportImportDetail), columns as InnerExportEntity reads them (iID, vNumber,
-- dDate ...).  The type (InnerExportTypeID, none = every type) counts in the lists by month,
-- numbers and IsExistByNumber; the searches take every type.
CREATE OR REPLACE PROCEDURE `GetActionIDXE`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_InnerExportTypeID VARCHAR(255), p_Sign VARCHAR(255),
  p_OrderID VARCHAR(255), p_Number VARCHAR(255), p_Date DATETIME, p_DueDate DATETIME,
  p_DueDayQuantity DECIMAL(20,4), p_CustomerID VARCHAR(255), p_CustomerName VARCHAR(255),
  p_CustomerAddress VARCHAR(255), p_CustomerTaxCode VARCHAR(255), p_Receiver VARCHAR(255),
  p_Description VARCHAR(2000), p_Doccument VARCHAR(255), p_ImportID VARCHAR(255), p_EmployeeID VARCHAR(255),
  p_Debt TINYINT, p_UpdateTime DATETIME, p_UserID VARCHAR(255), p_Status INT, p_RootID VARCHAR(255),
  p_Extras DECIMAL(20,4), p_ReceivedAmount DECIMAL(20,4), p_StoreID VARCHAR(255), p_ImportDate DATETIME,
  p_FromDate DATETIME, p_ToDate DATETIME, p_month INT, p_year INT, p_strSearch VARCHAR(255),
  p_NewOrderID VARCHAR(255))
BEGIN
  DECLARE v_type VARCHAR(255) DEFAULT NULLIF(p_InnerExportTypeID, '');
  IF p_Action IN ('spr_InnerExport_GetList', 'spr_InnerExport_GetListActive', 'spr_InnerExport_GetItemByKey',
                  'spr_InnerExport_ListInTimePeriod', 'spr_InnerExport_ListByMonth_Year', 'spr_InnerExport_SearchAll',
                  'spr_InnerExport_SearchByDate', 'spr_InnerExport_SearchByObjectName',
                  'spr_InnerExport_SearchByTotalAmount', 'spr_InnerExport_SearchByDetailAmount',
                  'spr_InnerExport_SearchByDescription', 'spr_InnerExport_SearchByDetailDescription') THEN
    SELECT x.*, IFNULL(t.`TotalAmount`, 0) AS `TotalAmount`
    FROM `InnerExport` x
    LEFT JOIN (SELECT `InnerExportID`, SUM(IFNULL(`Amount`, 0) + IFNULL(`TaxAmount`, 0)) AS `TotalAmount`
               FROM `InnerExportDetail` GROUP BY `InnerExportID`) t ON t.`InnerExportID` = x.`iID`
    WHERE CASE
      WHEN p_Action = 'spr_InnerExport_GetList' THEN 1
      WHEN p_Action = 'spr_InnerExport_GetItemByKey' THEN x.`iID` = p_ID
      WHEN p_Action = 'spr_InnerExport_ListInTimePeriod' THEN fn_InPeriod(x.`dDate`, p_FromDate, p_ToDate)
      WHEN IFNULL(x.`iStatus`, 1) <> 1 THEN 0
      WHEN p_Action = 'spr_InnerExport_GetListActive' THEN 1
      WHEN NOT fn_UserSeesStore(p_UserID, x.`vStoreID`) OR NOT fn_InMonth(x.`dDate`, p_month, p_year) THEN 0
      WHEN p_Action = 'spr_InnerExport_ListByMonth_Year' THEN v_type IS NULL OR x.`iInnerExportTypeID` = v_type
      WHEN p_Action = 'spr_InnerExport_SearchAll' THEN 1
      WHEN p_Action = 'spr_InnerExport_SearchByDate' THEN DATE(x.`dDate`) = DATE(p_strSearch)
      WHEN p_Action = 'spr_InnerExport_SearchByObjectName' THEN x.`vCustomerName` LIKE CONCAT('%', p_strSearch, '%')
      WHEN p_Action = 'spr_InnerExport_SearchByTotalAmount' THEN IFNULL(t.`TotalAmount`, 0) = fn_SearchNumber(p_strSearch)
      WHEN p_Action = 'spr_InnerExport_SearchByDescription' THEN x.`nvDescription` LIKE CONCAT('%', p_strSearch, '%')
      WHEN p_Action = 'spr_InnerExport_SearchByDetailAmount' THEN EXISTS (SELECT 1 FROM `InnerExportDetail` d
        WHERE d.`InnerExportID` = x.`iID` AND d.`Amount` = fn_SearchNumber(p_strSearch))
      ELSE EXISTS (SELECT 1 FROM `InnerExportDetail` d
        WHERE d.`InnerExportID` = x.`iID` AND d.`Description` LIKE CONCAT('%', p_strSearch, '%'))
    END
    ORDER BY x.`dDate`, x.`vNumber`;
  ELSEIF p_Action = 'spr_InnerExport_IsExistByNumber' THEN
    SELECT `iID` FROM `InnerExport` WHERE `vNumber` = p_Number AND fn_InMonth(`dDate`, p_month, p_year)
      AND (v_type IS NULL OR `iInnerExportTypeID` = v_type);
  ELSEIF p_Action = 'spr_InnerExport_GetNewNumber' THEN
    SELECT fn_LastNumber(MAX(fn_NumberSeq(`vNumber`))) AS `LastNumber` FROM `InnerExport`
    WHERE fn_InMonth(`dDate`, p_month, p_year) AND (v_type IS NULL OR `iInnerExportTypeID` = v_type);
  ELSEIF p_Action = 'spr_InnerExport_GetAmountByKey' THEN
    SELECT IFNULL(SUM(IFNULL(`Amount`, 0) + IFNULL(`TaxAmount`, 0)), 0) AS `Amount` FROM `InnerExportDetail`
    WHERE `InnerExportID` = p_ID;
  ELSEIF p_Action IN ('spr_InnerExport_AddNew', 'spr_InnerExport_Update', 'spr_InnerExport_Save') THEN
    CALL sp_RefuseDuplicate(p_Action = 'spr_InnerExport_AddNew' AND EXISTS (SELECT 1 FROM `InnerExport` WHERE `iID` = p_ID), 'GetActionIDXE', p_ID);
    IF p_Action <> 'spr_InnerExport_Update' OR EXISTS (SELECT 1 FROM `InnerExport` WHERE `iID` = p_ID) THEN
      REPLACE INTO `InnerExport` (`iID`, `iInnerExportTypeID`, `vSign`, `iOrderID`, `vNumber`, `dDate`, `dDueDate`,
        `iDueDayQuantity`, `iCustomerID`, `vCustomerName`, `vCustomerAddress`, `vCustomerTaxCode`, `vReceiver`,
        `nvDescription`, `vDoccument`, `iImportID`, `iEmployeeID`, `bDebt`, `dUpdateTime`, `iUserID`, `iStatus`,
        `vRootID`, `iExtras`, `iReceivedAmount`, `vStoreID`, `dImportDate`)
      VALUES (p_ID, p_InnerExportTypeID, p_Sign, p_OrderID, p_Number, p_Date, p_DueDate, p_DueDayQuantity,
        p_CustomerID, p_CustomerName, p_CustomerAddress, p_CustomerTaxCode, p_Receiver, p_Description, p_Doccument,
        p_ImportID, p_EmployeeID, p_Debt, p_UpdateTime, p_UserID, p_Status, p_RootID, p_Extras, p_ReceivedAmount,
        p_StoreID, p_ImportDate);
    END IF;
  ELSEIF p_Action = 'spr_InnerExport_Delete' THEN
    DELETE FROM `InnerExportDetail` WHERE `InnerExportID` = p_ID;
    DELETE FROM `InnerExportImportDetail` WHERE `InnerExportID` = p_ID;
    DELETE FROM `InnerExport` WHERE `iID` = p_ID;
  ELSEIF p_Action = 'spr_InnerExport_UpdateStatus' THEN
    UPDATE `InnerExport` SET `iStatus` = p_Status WHERE `iID` = p_ID;
  ELSEIF p_Action = 'spr_InnerExport_UpdateStatusByRootID' THEN
    UPDATE `InnerExport` SET `iStatus` = p_Status WHERE `vRootID` = p_RootID;
  ELSEIF p_Action = 'spr_InnerExport_UpdateOrderID' THEN
    UPDATE `InnerExport` SET `iOrderID` = p_NewOrderID WHERE `iOrderID` = p_OrderID;
  ELSE
    CALL sp_UnknownAction('GetActionIDXE', p_Action);
  END IF;
END$$

-- InnerExportDetailBus (@Action): the materials an inner export takes out.
CREATE OR REPLACE PROCEDURE `GetActionIDXEDT`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_InnerExportID VARCHAR(255), p_StoreID VARCHAR(255),
  p_UnitID VARCHAR(255), p_UnitID2 VARCHAR(255), p_ProductID VARCHAR(255), p_Code VARCHAR(255),
  p_Description VARCHAR(2000), p_Note VARCHAR(2000), p_Quantity DECIMAL(20,4), p_Quantity2 DECIMAL(20,4),
  p_UnitPrice DECIMAL(20,4), p_UnitPrice2 DECIMAL(20,4), p_Amount DECIMAL(20,4), p_Amount2 DECIMAL(20,4),
  p_TaxRate DECIMAL(20,4), p_TaxAmount DECIMAL(20,4), p_TaxAmount2 DECIMAL(20,4), p_CostAmount DECIMAL(20,4),
  p_CostAmount2 DECIMAL(20,4), p_UnitCostPrice DECIMAL(20,4), p_UnitCostPrice2 DECIMAL(20,4),
  p_UpdateTime DATETIME, p_UserID VARCHAR(255), p_Spec VARCHAR(255), p_FinishedProductID VARCHAR(255),
  p_FinishedProductName VARCHAR(255), p_QtyFinishedProduct DECIMAL(20,4), p_FromDate DATETIME,
  p_ToDate DATETIME)
BEGIN
  IF p_Action IN ('spr_InnerExportDetail_GetList', 'spr_InnerExportDetail_ListByInnerExportID',
                  'spr_InnerExportDetail_GetItemByKey', 'spr_InnerExportDetail_ListInTimePeriod') THEN
    SELECT d.* FROM `InnerExportDetail` d LEFT JOIN `InnerExport` x ON x.`iID` = d.`InnerExportID`
    WHERE CASE p_Action
      WHEN 'spr_InnerExportDetail_GetList' THEN 1
      WHEN 'spr_InnerExportDetail_ListByInnerExportID' THEN d.`InnerExportID` = p_InnerExportID
      WHEN 'spr_InnerExportDetail_GetItemByKey' THEN d.`ID` = p_ID
      ELSE fn_InPeriod(x.`dDate`, p_FromDate, p_ToDate)
    END
    ORDER BY d.`InnerExportID`, d.`ID`;
  ELSEIF p_Action IN ('spr_InnerExportDetail_AddNew', 'spr_InnerExportDetail_Update', 'spr_InnerExportDetail_Save') THEN
    CALL sp_RefuseDuplicate(p_Action = 'spr_InnerExportDetail_AddNew' AND EXISTS (SELECT 1 FROM `InnerExportDetail` WHERE `ID` = p_ID), 'GetActionIDXEDT', p_ID);
    IF p_Action <> 'spr_InnerExportDetail_Update' OR EXISTS (SELECT 1 FROM `InnerExportDetail` WHERE `ID` = p_ID) THEN
      REPLACE INTO `InnerExportDetail` (`ID`, `InnerExportID`, `StoreID`, `ProductID`, `Description`, `Code`, `Note`,
        `UnitID`, `UnitID2`, `Quantity`, `Quantity2`, `UnitPrice`, `UnitPrice2`, `Amount`, `Amount2`, `TaxRate`,
        `TaxAmount`, `TaxAmount2`, `UnitCostPrice`, `CostAmount`, `UnitCostPrice2`, `CostAmount2`, `UpdateTime`,
        `UserID`, `Spec`, `FinishedProductID`, `FinishedProductName`, `QtyFinishedProduct`)
      VALUES (p_ID, p_InnerExportID, p_StoreID, p_ProductID, p_Description, p_Code, p_Note, p_UnitID, p_UnitID2,
        p_Quantity, p_Quantity2, p_UnitPrice, p_UnitPrice2, p_Amount, p_Amount2, p_TaxRate, p_TaxAmount,
        p_TaxAmount2, p_UnitCostPrice, p_CostAmount, p_UnitCostPrice2, p_CostAmount2, p_UpdateTime, p_UserID, p_Spec,
        p_FinishedProductID, p_FinishedProductName, p_QtyFinishedProduct);
    END IF;
  ELSEIF p_Action = 'spr_InnerExportDetail_Delete' THEN
    DELETE FROM `InnerExportDetail` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('GetActionIDXEDT', p_Action);
  END IF;
END$$

-- InnerExportImportDetailBus (@Action): the products an inner export brings in.
CREATE OR REPLACE PROCEDURE `InnerExportImportDetailProcedure`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_InnerExportID VARCHAR(255), p_StoreID VARCHAR(255),
  p_UnitId VARCHAR(255), p_UnitId2 VARCHAR(255), p_ProductId VARCHAR(255), p_Code VARCHAR(255),
  p_ProductIDParent VARCHAR(255), p_Description VARCHAR(2000), p_Note VARCHAR(2000),
  p_Quantity DECIMAL(20,4), p_Quantity2 DECIMAL(20,4), p_UnitPrice DECIMAL(20,4), p_UnitPrice2 DECIMAL(20,4),
  p_Amount DECIMAL(20,4), p_Amount2 DECIMAL(20,4), p_TaxRate DECIMAL(20,4), p_TaxAmount DECIMAL(20,4),
  p_TaxAmount2 DECIMAL(20,4), p_AddCostAmount DECIMAL(20,4), p_ImportTaxAmount DECIMAL(20,4),
  p_AddCostAmount2 DECIMAL(20,4), p_ImportTaxAmount2 DECIMAL(20,4), p_UpdateTime DATETIME,
  p_UserId VARCHAR(255), p_Spec VARCHAR(255), p_FromDate DATETIME, p_ToDate DATETIME)
BEGIN
  IF p_Action IN ('spr_InnerExportImportDetail_GetList', 'spr_InnerExportImportDetail_ListByInnerExportID',
                  'spr_InnerExportImportDetail_GetItemByKey', 'spr_InnerExportImportDetail_ListInTimePeriod') THEN
    SELECT d.* FROM `InnerExportImportDetail` d LEFT JOIN `InnerExport` x ON x.`iID` = d.`InnerExportID`
    WHERE CASE p_Action
      WHEN 'spr_InnerExportImportDetail_GetList' THEN 1
      WHEN 'spr_InnerExportImportDetail_ListByInnerExportID' THEN d.`InnerExportID` = p_InnerExportID
      WHEN 'spr_InnerExportImportDetail_GetItemByKey' THEN d.`ID` = p_ID
      ELSE fn_InPeriod(x.`dDate`, p_FromDate, p_ToDate)
    END
    ORDER BY d.`InnerExportID`, d.`ID`;
  ELSEIF p_Action IN ('spr_InnerExportImportDetail_AddNew', 'spr_InnerExportImportDetail_Update',
                      'spr_InnerExportImportDetail_Save') THEN
    CALL sp_RefuseDuplicate(p_Action = 'spr_InnerExportImportDetail_AddNew' AND EXISTS (SELECT 1 FROM `InnerExportImportDetail` WHERE `ID` = p_ID), 'InnerExportImportDetailProcedure', p_ID);
    IF p_Action <> 'spr_InnerExportImportDetail_Update' OR EXISTS (SELECT 1 FROM `InnerExportImportDetail` WHERE `ID` = p_ID) THEN
      REPLACE INTO `InnerExportImportDetail` (`ID`, `InnerExportID`, `storeID`, `productID`, `Code`, `productIDParent`,
        `description`, `note`, `unitID`, `unitID2`, `quantity`, `quantity2`, `unitPrice`, `unitPrice2`, `amount`,
        `amount2`, `taxRate`, `taxAmount`, `taxAmount2`, `addCostAmount`, `importTaxAmount`, `addCostAmount2`,
        `importTaxAmount2`, `updateTime`, `userID`, `Spec`)
      VALUES (p_ID, p_InnerExportID, p_StoreID, p_ProductId, p_Code, p_ProductIDParent, p_Description, p_Note,
        p_UnitId, p_UnitId2, p_Quantity, p_Quantity2, p_UnitPrice, p_UnitPrice2, p_Amount, p_Amount2, p_TaxRate,
        p_TaxAmount, p_TaxAmount2, p_AddCostAmount, p_ImportTaxAmount, p_AddCostAmount2, p_ImportTaxAmount2,
        p_UpdateTime, p_UserId, p_Spec);
    END IF;
  ELSEIF p_Action = 'spr_InnerExportImportDetail_Delete' THEN
    DELETE FROM `InnerExportImportDetail` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('InnerExportImportDetailProcedure', p_Action);
  END IF;
END$$

DELIMITER ;

-- ================================================================================== purchases ==

DELIMITER $$

-- OrderVendorBus (@Action, the name My.Resources.constAction gives): orders to vendors.
-- OrderVendor_IsExistInImport answers 1 when a current import names the order, else 0;
-- OrderVendor_ListInImport / _ListNotInImport list the current orders that one does / does not
-- name.  OrderVendor_GetNumber is the GetNewNumber of vendor orders.
CREATE OR REPLACE PROCEDURE `appOrderVendor`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_Number VARCHAR(255), p_Date DATETIME, p_Sign VARCHAR(255),
  p_BeginDateOfPayment DATETIME, p_NumberDateOfPayment INT, p_Deposit DECIMAL(20,4), p_ReceivedDate DATETIME,
  p_Receiver VARCHAR(255), p_VendorID VARCHAR(255), p_VendorName VARCHAR(255), p_VendorAddress VARCHAR(255),
  p_DeliveryStatus INT, p_Fax VARCHAR(255), p_Note VARCHAR(2000), p_PaymentTerm VARCHAR(2000),
  p_QuotationID VARCHAR(255), p_OrderVendorStatus INT, p_Tel VARCHAR(255), p_UpdateTime DATETIME,
  p_UserID VARCHAR(255), p_Status INT, p_RootID VARCHAR(255), p_Extras DECIMAL(20,4),
  p_DeliveryDate DATETIME, p_StoreID VARCHAR(255), p_DeliveryAddress VARCHAR(255),
  p_DeliveryTime VARCHAR(255), p_ReceiverIDAddress VARCHAR(255), p_ReceiverIDDate VARCHAR(255),
  p_ReceiverIDNumber VARCHAR(255), p_NoteOther VARCHAR(2000), p_ReceiverTel VARCHAR(255),
  p_FromDate DATETIME, p_ToDate DATETIME, p_Month INT, p_Year INT, p_StrSearch VARCHAR(255))
BEGIN
  IF p_Action IN ('OrderVendor_ListAll', 'OrderVendor_ListByStatus_Active', 'OrderVendor_GetItemByKey',
                  'OrderVendor_ListInTimePeriod', 'OrderVendor_ListByMonth_Year', 'OrderVendor_ListByDeliveryStatus',
                  'OrderVendor_ListByDeliveryStatus_UserID', 'OrderVendor_ListInImport', 'OrderVendor_ListNotInImport',
                  'OrderVendor_ListByDeliveryDate', 'OrderVendor_SearchAll', 'OrderVendor_SearchByDate',
                  'OrderVendor_SearchByObjectName', 'OrderVendor_SearchByTotalAmount', 'OrderVendor_SearchByDetailAmount',
                  'OrderVendor_SearchByDescription', 'OrderVendor_SearchByDetailDescription') THEN
    SELECT o.*, IFNULL(t.`TotalAmount`, 0) AS `TotalAmount`
    FROM `OrderVendor` o
    LEFT JOIN (SELECT `OrderVendorID`, SUM(IFNULL(`Amount`, 0) + IFNULL(`TaxAmount`, 0)) AS `TotalAmount`
               FROM `OrderVendorDetail` GROUP BY `OrderVendorID`) t ON t.`OrderVendorID` = o.`ID`
    WHERE CASE
      WHEN p_Action = 'OrderVendor_ListAll' THEN 1
      WHEN p_Action = 'OrderVendor_GetItemByKey' THEN o.`ID` = p_ID
      WHEN p_Action = 'OrderVendor_ListInTimePeriod' THEN fn_InPeriod(o.`Date`, p_FromDate, p_ToDate)
      WHEN IFNULL(o.`Status`, 1) <> 1 THEN 0
      WHEN p_Action = 'OrderVendor_ListByStatus_Active' THEN 1
      WHEN p_Action = 'OrderVendor_ListByDeliveryDate' THEN fn_InPeriod(o.`DeliveryDate`, p_FromDate, p_ToDate)
      WHEN p_Action IN ('OrderVendor_ListInImport', 'OrderVendor_ListNotInImport') THEN
        (p_Action = 'OrderVendor_ListInImport') =
        EXISTS (SELECT 1 FROM `Import` i WHERE i.`OrderVendorID` = o.`ID` AND IFNULL(i.`Status`, 1) = 1)
      WHEN NOT fn_UserSeesStore(p_UserID, o.`StoreID`) THEN 0
      WHEN p_Action IN ('OrderVendor_ListByDeliveryStatus', 'OrderVendor_ListByDeliveryStatus_UserID') THEN
        IFNULL(o.`DeliveryStatus`, 0) = p_DeliveryStatus
      WHEN NOT fn_InMonth(o.`Date`, p_Month, p_Year) THEN 0
      WHEN p_Action IN ('OrderVendor_ListByMonth_Year', 'OrderVendor_SearchAll') THEN 1
      WHEN p_Action = 'OrderVendor_SearchByDate' THEN DATE(o.`Date`) = DATE(p_StrSearch)
      WHEN p_Action = 'OrderVendor_SearchByObjectName' THEN o.`VendorName` LIKE CONCAT('%', p_StrSearch, '%')
      WHEN p_Action = 'OrderVendor_SearchByTotalAmount' THEN IFNULL(t.`TotalAmount`, 0) = fn_SearchNumber(p_StrSearch)
      WHEN p_Action = 'OrderVendor_SearchByDescription' THEN o.`Note` LIKE CONCAT('%', p_StrSearch, '%')
      WHEN p_Action = 'OrderVendor_SearchByDetailAmount' THEN EXISTS (SELECT 1 FROM `OrderVendorDetail` d
        WHERE d.`OrderVendorID` = o.`ID` AND d.`Amount` = fn_SearchNumber(p_StrSearch))
      ELSE EXISTS (SELECT 1 FROM `OrderVendorDetail` d
        WHERE d.`OrderVendorID` = o.`ID` AND d.`Description` LIKE CONCAT('%', p_StrSearch, '%'))
    END
    ORDER BY o.`Date`, o.`Number`;
  ELSEIF p_Action = 'OrderVendor_IsExistInImport' THEN
    SELECT IF(EXISTS (SELECT 1 FROM `Import` WHERE `OrderVendorID` = p_ID AND IFNULL(`Status`, 1) = 1), 1, 0) AS `IsInImport`;
  ELSEIF p_Action = 'OrderVendor_IsExistNumber' THEN
    SELECT `ID` FROM `OrderVendor` WHERE `Number` = p_Number AND fn_InMonth(`Date`, p_Month, p_Year);
  ELSEIF p_Action = 'OrderVendor_GetNumber' THEN
    SELECT fn_LastNumber(MAX(fn_NumberSeq(`Number`))) AS `LastNumber` FROM `OrderVendor`
    WHERE fn_InMonth(`Date`, p_Month, p_Year) AND (IFNULL(p_StoreID, '') = '' OR `StoreID` = p_StoreID);
  ELSEIF p_Action IN ('OrderVendor_AddNew', 'OrderVendor_Update', 'OrderVendor_Save') THEN
    CALL sp_RefuseDuplicate(p_Action = 'OrderVendor_AddNew' AND EXISTS (SELECT 1 FROM `OrderVendor` WHERE `ID` = p_ID), 'appOrderVendor', p_ID);
    IF p_Action <> 'OrderVendor_Update' OR EXISTS (SELECT 1 FROM `OrderVendor` WHERE `ID` = p_ID) THEN
      REPLACE INTO `OrderVendor` (`ID`, `Sign`, `Number`, `Date`, `VendorID`, `VendorName`, `VendorAddress`,
        `QuotationID`, `paymentTerm`, `BeginDateOfPayment`, `NumberDateOfPayment`, `Deposit`, `Receiver`,
        `ReceivedDate`, `OrderVendorStatus`, `DeliveryStatus`, `Tel`, `Fax`, `Note`, `UpdateTime`, `UserID`,
        `Status`, `RootID`, `Extras`, `DeliveryDate`, `StoreID`, `DeliveryAddress`, `DeliveryTime`,
        `ReceiverIDAddress`, `ReceiverIDDate`, `ReceiverIDNumber`, `ReceiverTel`, `NoteOther`)
      VALUES (p_ID, p_Sign, p_Number, p_Date, p_VendorID, p_VendorName, p_VendorAddress, p_QuotationID,
        p_PaymentTerm, p_BeginDateOfPayment, p_NumberDateOfPayment, p_Deposit, p_Receiver, p_ReceivedDate,
        p_OrderVendorStatus, p_DeliveryStatus, p_Tel, p_Fax, p_Note, p_UpdateTime, p_UserID, p_Status,
        p_RootID, p_Extras, p_DeliveryDate, p_StoreID, p_DeliveryAddress, p_DeliveryTime,
        p_ReceiverIDAddress, p_ReceiverIDDate, p_ReceiverIDNumber, p_ReceiverTel, p_NoteOther);
    END IF;
  ELSEIF p_Action = 'OrderVendor_Delete' THEN
    DELETE FROM `OrderVendorDetail` WHERE `OrderVendorID` = p_ID;
    DELETE FROM `OrderVendor` WHERE `ID` = p_ID;
  ELSEIF p_Action = 'OrderVendor_UpdateStatus' THEN
    UPDATE `OrderVendor` SET `Status` = p_Status WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('appOrderVendor', p_Action);
  END IF;
END$$

-- OrderVendorDetailBus (@Action): the lines of an order to a vendor.
CREATE OR REPLACE PROCEDURE `appOrderVendorDetail`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_OrderVendorID VARCHAR(255), p_UnitID VARCHAR(255),
  p_UnitID2 VARCHAR(255), p_ProductID VARCHAR(255), p_Description VARCHAR(2000), p_Note VARCHAR(2000),
  p_Quantity DECIMAL(20,4), p_Quantity2 DECIMAL(20,4), p_UnitPrice DECIMAL(20,4), p_Amount DECIMAL(20,4),
  p_TaxRate DECIMAL(20,4), p_TaxAmount DECIMAL(20,4), p_Spec VARCHAR(255), p_FromDate DATETIME,
  p_ToDate DATETIME)
BEGIN
  IF p_Action IN ('OrderVendorDetail_List', 'OrderVendorDetail_ByOrderVendorID', 'OrderVendorDetail_ItemByKey',
                  'OrderVendorDetail_ListInTimePeriod') THEN
    SELECT d.* FROM `OrderVendorDetail` d LEFT JOIN `OrderVendor` o ON o.`ID` = d.`OrderVendorID`
    WHERE CASE p_Action
      WHEN 'OrderVendorDetail_List' THEN 1
      WHEN 'OrderVendorDetail_ByOrderVendorID' THEN d.`OrderVendorID` = p_OrderVendorID
      WHEN 'OrderVendorDetail_ItemByKey' THEN d.`ID` = p_ID
      ELSE fn_InPeriod(o.`Date`, p_FromDate, p_ToDate)
    END
    ORDER BY d.`OrderVendorID`, d.`ID`;
  ELSEIF p_Action IN ('OrderVendorDetail_AddNew', 'OrderVendorDetail_Update', 'OrderVendorDetail_Save') THEN
    CALL sp_RefuseDuplicate(p_Action = 'OrderVendorDetail_AddNew' AND EXISTS (SELECT 1 FROM `OrderVendorDetail` WHERE `ID` = p_ID), 'appOrderVendorDetail', p_ID);
    IF p_Action <> 'OrderVendorDetail_Update' OR EXISTS (SELECT 1 FROM `OrderVendorDetail` WHERE `ID` = p_ID) THEN
      REPLACE INTO `OrderVendorDetail` (`ID`, `OrderVendorID`, `ProductID`, `Description`, `Note`, `UnitID`, `UnitID2`,
        `Quantity`, `Quantity2`, `UnitPrice`, `Amount`, `TaxRate`, `TaxAmount`, `Spec`)
      VALUES (p_ID, p_OrderVendorID, p_ProductID, p_Description, p_Note, p_UnitID, p_UnitID2, p_Quantity,
        p_Quantity2, p_UnitPrice, p_Amount, p_TaxRate, p_TaxAmount, p_Spec);
    END IF;
  ELSEIF p_Action = 'OrderVendorDetail_Delete' THEN
    DELETE FROM `OrderVendorDetail` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('appOrderVendorDetail', p_Action);
  END IF;
END$$

-- ImportBus (@Action): purchases.  Every action of ImportBus but ListByMonthYear is a hidden
-- string (f.ao(n)), so it arrives as a number this procedure does not know (and its hidden
-- parameter names are not declared): saving, listing, numbering and searching imports through
-- ImportBus does not work.  ListByMonthYear (frmImport): the month's current imports, with the
-- columns ImportEntity reads (Num, ObjectID, VendorName, Address, TaxCode and "[Date]").
CREATE OR REPLACE PROCEDURE `spImport`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_ImportTypeID VARCHAR(255), p_Number VARCHAR(255),
  p_Date DATETIME, p_DueDate DATETIME, p_DueDayQuantity DECIMAL(20,4), p_VendorID VARCHAR(255),
  p_Deliverer VARCHAR(255), p_Description VARCHAR(2000), p_Doccument VARCHAR(255), p_ExportID VARCHAR(255),
  p_PurchaseCost DECIMAL(20,4), p_ApportionTypeID INT, p_UpdateTime DATETIME, p_UserID VARCHAR(255),
  p_Status INT, p_RootID VARCHAR(255), p_StoreID VARCHAR(255), p_Sign VARCHAR(255),
  p_OrderVendorID VARCHAR(255), p_objectName VARCHAR(255), p_objectAddress VARCHAR(255),
  p_objectTaxCode VARCHAR(255), p_Month INT, p_Year INT)
BEGIN
  IF p_Action = 'ListByMonthYear' THEN
    SELECT i.*, i.`Date` AS `[Date]`, IFNULL(t.`TotalAmount`, 0) AS `TotalAmount`
    FROM `Import` i
    LEFT JOIN (SELECT `ImportID`, SUM(IFNULL(`Amount`, 0) + IFNULL(`TaxAmount`, 0)) AS `TotalAmount`
               FROM `ImportDetail` GROUP BY `ImportID`) t ON t.`ImportID` = i.`ID`
    WHERE IFNULL(i.`Status`, 1) = 1 AND fn_InMonth(i.`Date`, p_Month, p_Year)
    ORDER BY i.`Date`, i.`Num`;
  ELSE
    CALL sp_UnknownAction('spImport', p_Action);
  END IF;
END$$

-- ImportDetailBus (@Action): the lines of an import.  GetItemByProductID_Code: the current import
-- line of that product and code (the latest).
CREATE OR REPLACE PROCEDURE `spImportDetail`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_ImportID VARCHAR(255), p_StoreID VARCHAR(255),
  p_UnitID VARCHAR(255), p_UnitID2 VARCHAR(255), p_ProductID VARCHAR(255), p_Code VARCHAR(255),
  p_Description VARCHAR(2000), p_Note VARCHAR(2000), p_Quantity DECIMAL(20,4), p_Quantity2 DECIMAL(20,4),
  p_UnitPrice DECIMAL(20,4), p_UnitPrice2 DECIMAL(20,4), p_Amount DECIMAL(20,4), p_Amount2 DECIMAL(20,4),
  p_TaxRate DECIMAL(20,4), p_TaxAmount DECIMAL(20,4), p_TaxAmount2 DECIMAL(20,4),
  p_AddCostAmount DECIMAL(20,4), p_ImportTaxAmount DECIMAL(20,4), p_AddCostAmount2 DECIMAL(20,4),
  p_ImportTaxAmount2 DECIMAL(20,4), p_UpdateTime DATETIME, p_UserID VARCHAR(255), p_Spec VARCHAR(255),
  p_FromDate DATETIME, p_ToDate DATETIME)
BEGIN
  IF p_Action IN ('GetAllItem', 'ListByImportID', 'GetItemByKey', 'ListInTimePeriod') THEN
    SELECT d.* FROM `ImportDetail` d LEFT JOIN `Import` i ON i.`ID` = d.`ImportID`
    WHERE CASE p_Action
      WHEN 'GetAllItem' THEN 1
      WHEN 'ListByImportID' THEN d.`ImportID` = p_ImportID
      WHEN 'GetItemByKey' THEN d.`ID` = p_ID
      ELSE fn_InPeriod(i.`Date`, p_FromDate, p_ToDate)
    END
    ORDER BY d.`ImportID`, d.`ID`;
  ELSEIF p_Action = 'GetItemByProductID_Code' THEN
    SELECT d.* FROM `ImportDetail` d JOIN `Import` i ON i.`ID` = d.`ImportID`
    WHERE d.`ProductID` = p_ProductID AND IFNULL(d.`Code`, '') = IFNULL(p_Code, '') AND IFNULL(i.`Status`, 1) = 1
    ORDER BY i.`Date` DESC LIMIT 1;
  ELSEIF p_Action IN ('AddNew', 'Update', 'Save') THEN
    CALL sp_RefuseDuplicate(p_Action = 'AddNew' AND EXISTS (SELECT 1 FROM `ImportDetail` WHERE `ID` = p_ID), 'spImportDetail', p_ID);
    IF p_Action <> 'Update' OR EXISTS (SELECT 1 FROM `ImportDetail` WHERE `ID` = p_ID) THEN
      REPLACE INTO `ImportDetail` (`ID`, `ImportID`, `StoreID`, `ProductID`, `Code`, `Description`, `Note`, `UnitID`,
        `UnitID2`, `Quantity`, `Quantity2`, `UnitPrice`, `UnitPrice2`, `Amount`, `Amount2`, `TaxRate`, `TaxAmount`,
        `TaxAmount2`, `AddCostAmount`, `ImportTaxAmount`, `AddCostAmount2`, `ImportTaxAmount2`, `UpdateTime`, `UserID`,
        `Spec`)
      VALUES (p_ID, p_ImportID, p_StoreID, p_ProductID, p_Code, p_Description, p_Note, p_UnitID, p_UnitID2,
        p_Quantity, p_Quantity2, p_UnitPrice, p_UnitPrice2, p_Amount, p_Amount2, p_TaxRate, p_TaxAmount,
        p_TaxAmount2, p_AddCostAmount, p_ImportTaxAmount, p_AddCostAmount2, p_ImportTaxAmount2, p_UpdateTime,
        p_UserID, p_Spec);
    END IF;
  ELSEIF p_Action = 'Delete' THEN
    DELETE FROM `ImportDetail` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('spImportDetail', p_Action);
  END IF;
END$$

-- ExportVendorBus (Action): goods sent back to vendors.  Export_Vendor_GetAmountByKey: the
-- voucher's total; Export_Vendor_UpdateImportID moves the returns of an import to its new version.
CREATE OR REPLACE PROCEDURE `spd_Export_Vendor`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_Sign VARCHAR(255), p_Number VARCHAR(255), p_Date DATETIME,
  p_ObjectID VARCHAR(255), p_ObjectName VARCHAR(255), p_ObjectAddress VARCHAR(255),
  p_ObjectTaxCode VARCHAR(255), p_Deliverer VARCHAR(255), p_Description VARCHAR(2000),
  p_Doccument VARCHAR(255), p_ImportID VARCHAR(255), p_UpdateTime DATETIME, p_UserID VARCHAR(255),
  p_Status INT, p_RootID VARCHAR(255), p_StoreID VARCHAR(255), p_fromDate DATETIME, p_toDate DATETIME,
  p_month INT, p_year INT, p_strSearch VARCHAR(255), p_newImportID VARCHAR(255))
BEGIN
  IF p_Action IN ('Export_Vendor_ListAll', 'Export_Vendor_Active', 'Export_Vendor_GetByKey', 'Exp_Ven_ListInTimePeriod',
                  'Export_Vendor_ListBy_Month_Year', 'Export_Vendor_SearchAll', 'Export_Vendor_SearchByNumber',
                  'Export_Vendor_SearchByDate', 'Export_Vendor_SearchByObjectName', 'Export_Vendor_SearchByTotalAmount',
                  'Export_Vendor_SearchByDetailAmount', 'Export_Vendor_SearchByDescription',
                  'Export_Vendor_SearchByDetailDescription') THEN
    SELECT v.*, IFNULL(t.`TotalAmount`, 0) AS `TotalAmount`
    FROM `ExportVendor` v
    LEFT JOIN (SELECT `ExportVendorID`, SUM(IFNULL(`Amount`, 0) + IFNULL(`TaxAmount`, 0)) AS `TotalAmount`
               FROM `ExportVendorDetail` GROUP BY `ExportVendorID`) t ON t.`ExportVendorID` = v.`ID`
    WHERE CASE
      WHEN p_Action = 'Export_Vendor_ListAll' THEN 1
      WHEN p_Action = 'Export_Vendor_GetByKey' THEN v.`ID` = p_ID
      WHEN p_Action = 'Exp_Ven_ListInTimePeriod' THEN fn_InPeriod(v.`Date`, p_fromDate, p_toDate)
      WHEN IFNULL(v.`Status`, 1) <> 1 THEN 0
      WHEN p_Action = 'Export_Vendor_Active' THEN 1
      WHEN NOT fn_UserSeesStore(p_UserID, v.`StoreID`) OR NOT fn_InMonth(v.`Date`, p_month, p_year) THEN 0
      WHEN p_Action IN ('Export_Vendor_ListBy_Month_Year', 'Export_Vendor_SearchAll') THEN 1
      WHEN p_Action = 'Export_Vendor_SearchByNumber' THEN v.`Number` LIKE CONCAT('%', p_strSearch, '%')
      WHEN p_Action = 'Export_Vendor_SearchByDate' THEN DATE(v.`Date`) = DATE(p_strSearch)
      WHEN p_Action = 'Export_Vendor_SearchByObjectName' THEN v.`ObjectName` LIKE CONCAT('%', p_strSearch, '%')
      WHEN p_Action = 'Export_Vendor_SearchByTotalAmount' THEN IFNULL(t.`TotalAmount`, 0) = fn_SearchNumber(p_strSearch)
      WHEN p_Action = 'Export_Vendor_SearchByDescription' THEN v.`Description` LIKE CONCAT('%', p_strSearch, '%')
      WHEN p_Action = 'Export_Vendor_SearchByDetailAmount' THEN EXISTS (SELECT 1 FROM `ExportVendorDetail` d
        WHERE d.`ExportVendorID` = v.`ID` AND d.`Amount` = fn_SearchNumber(p_strSearch))
      ELSE EXISTS (SELECT 1 FROM `ExportVendorDetail` d
        WHERE d.`ExportVendorID` = v.`ID` AND d.`Description` LIKE CONCAT('%', p_strSearch, '%'))
    END
    ORDER BY v.`Date`, v.`Number`;
  ELSEIF p_Action = 'Export_Vendor_IsExistNumber' THEN
    SELECT `ID` FROM `ExportVendor` WHERE `Number` = p_Number AND fn_InMonth(`Date`, p_month, p_year)
      AND (IFNULL(p_StoreID, '') = '' OR `StoreID` = p_StoreID);
  ELSEIF p_Action = 'Export_Vendor_GetNewNumber' THEN
    SELECT fn_LastNumber(MAX(fn_NumberSeq(`Number`))) AS `LastNumber` FROM `ExportVendor`
    WHERE fn_InMonth(`Date`, p_month, p_year) AND (IFNULL(p_StoreID, '') = '' OR `StoreID` = p_StoreID);
  ELSEIF p_Action = 'Export_Vendor_GetAmountByKey' THEN
    SELECT IFNULL(SUM(IFNULL(`Amount`, 0) + IFNULL(`TaxAmount`, 0)), 0) AS `Amount` FROM `ExportVendorDetail`
    WHERE `ExportVendorID` = p_ID;
  ELSEIF p_Action IN ('Export_Vendor_Add', 'Export_Vendor_Update', 'Export_Vendor_Save') THEN
    CALL sp_RefuseDuplicate(p_Action = 'Export_Vendor_Add' AND EXISTS (SELECT 1 FROM `ExportVendor` WHERE `ID` = p_ID), 'spd_Export_Vendor', p_ID);
    IF p_Action <> 'Export_Vendor_Update' OR EXISTS (SELECT 1 FROM `ExportVendor` WHERE `ID` = p_ID) THEN
      REPLACE INTO `ExportVendor` (`ID`, `Sign`, `Number`, `Date`, `ObjectID`, `ObjectName`, `ObjectAddress`,
        `ObjectTaxCode`, `Deliverer`, `ImportID`, `Description`, `Doccument`, `UpdateTime`, `UserID`, `Status`,
        `RootID`, `StoreID`)
      VALUES (p_ID, p_Sign, p_Number, p_Date, p_ObjectID, p_ObjectName, p_ObjectAddress, p_ObjectTaxCode,
        p_Deliverer, p_ImportID, p_Description, p_Doccument, p_UpdateTime, p_UserID, p_Status, p_RootID, p_StoreID);
    END IF;
  ELSEIF p_Action = 'Export_Vendor_Delete' THEN
    DELETE FROM `ExportVendorDetail` WHERE `ExportVendorID` = p_ID;
    DELETE FROM `ExportVendor` WHERE `ID` = p_ID;
  ELSEIF p_Action = 'Export_Vendor_UpdateStatus' THEN
    UPDATE `ExportVendor` SET `Status` = p_Status WHERE `ID` = p_ID;
  ELSEIF p_Action = 'Export_Vendor_UpdateImportID' THEN
    UPDATE `ExportVendor` SET `ImportID` = p_newImportID WHERE `ImportID` = p_ImportID;
  ELSE
    CALL sp_UnknownAction('spd_Export_Vendor', p_Action);
  END IF;
END$$

-- ExportVendorDetailBus (Action): the lines of a return to a vendor.
CREATE OR REPLACE PROCEDURE `spd_Export_Vendor_Detail`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_ExportVendorID VARCHAR(255), p_StoreID VARCHAR(255),
  p_ProductID VARCHAR(255), p_Code VARCHAR(255), p_UnitID VARCHAR(255), p_UnitID2 VARCHAR(255),
  p_Description VARCHAR(2000), p_Note VARCHAR(2000), p_Quantity DECIMAL(20,4), p_Quantity2 DECIMAL(20,4),
  p_UnitPrice DECIMAL(20,4), p_Amount DECIMAL(20,4), p_TaxRate DECIMAL(20,4), p_TaxAmount DECIMAL(20,4),
  p_UserID VARCHAR(255), p_UpdateTime DATETIME, p_QtyInven DECIMAL(20,4), p_fromDate DATETIME,
  p_toDate DATETIME)
BEGIN
  IF p_Action IN ('ExportVendorDetail.GetAll', 'ExportVendorDetail.ListByExportVendorID', 'ExportVendorDetail.GetByID',
                  'ExportVendorDetail.ListInTimePeriod') THEN
    SELECT d.* FROM `ExportVendorDetail` d LEFT JOIN `ExportVendor` v ON v.`ID` = d.`ExportVendorID`
    WHERE CASE p_Action
      WHEN 'ExportVendorDetail.GetAll' THEN 1
      WHEN 'ExportVendorDetail.ListByExportVendorID' THEN d.`ExportVendorID` = p_ExportVendorID
      WHEN 'ExportVendorDetail.GetByID' THEN d.`ID` = p_ID
      ELSE fn_InPeriod(v.`Date`, p_fromDate, p_toDate)
    END
    ORDER BY d.`ExportVendorID`, d.`ID`;
  ELSEIF p_Action IN ('ExportVendorDetail.AddNew', 'ExportVendorDetail.UpdateByID', 'ExportVendorDetail.AddOrUpdate') THEN
    CALL sp_RefuseDuplicate(p_Action = 'ExportVendorDetail.AddNew' AND EXISTS (SELECT 1 FROM `ExportVendorDetail` WHERE `ID` = p_ID), 'spd_Export_Vendor_Detail', p_ID);
    IF p_Action <> 'ExportVendorDetail.UpdateByID' OR EXISTS (SELECT 1 FROM `ExportVendorDetail` WHERE `ID` = p_ID) THEN
      REPLACE INTO `ExportVendorDetail` (`ID`, `ExportVendorID`, `StoreID`, `ProductID`, `Code`, `UnitID`, `UnitID2`,
        `Description`, `Note`, `Quantity`, `Quantity2`, `UnitPrice`, `Amount`, `TaxRate`, `TaxAmount`, `UpdateTime`,
        `UserID`, `QtyInven`)
      VALUES (p_ID, p_ExportVendorID, p_StoreID, p_ProductID, p_Code, p_UnitID, p_UnitID2, p_Description, p_Note,
        p_Quantity, p_Quantity2, p_UnitPrice, p_Amount, p_TaxRate, p_TaxAmount, p_UpdateTime, p_UserID, p_QtyInven);
    END IF;
  ELSEIF p_Action = 'ExportVendorDetail.DeleteByID' THEN
    DELETE FROM `ExportVendorDetail` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('spd_Export_Vendor_Detail', p_Action);
  END IF;
END$$

DELIMITER ;

DELIMITER $$

-- ImExportDirectBus (@Action, the myConst.ImExportDirect names): goods bought from a vendor and
-- delivered straight to a customer.  GetData = the voucher by key; GetDataForExportVendor: the
-- vendor's current vouchers up to the day given (@FromDate); GetExportVendorID: the current
-- return to vendor that names the voucher (ImportID), no row when none; ListForApportion: the
-- current vouchers with their totals (the table has no type, @ImExportDirectTypeID is not used).
CREATE OR REPLACE PROCEDURE `spImExportDirect`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_Sign VARCHAR(255), p_Number VARCHAR(255), p_Date DATETIME,
  p_DueDate DATETIME, p_DueDayQuantity DECIMAL(20,4), p_VendorID VARCHAR(255), p_Deliverer VARCHAR(255),
  p_Description VARCHAR(2000), p_Doccument VARCHAR(255), p_ExportID VARCHAR(255),
  p_PurchaseCost DECIMAL(20,4), p_ApportionTypeID INT, p_UpdateTime DATETIME, p_UserID VARCHAR(255),
  p_Status INT, p_RootID VARCHAR(255), p_DiscountAmount DECIMAL(20,4), p_OrderVendorID VARCHAR(255),
  p_CustomerID VARCHAR(255), p_CustomerName VARCHAR(255), p_CustomerAddress VARCHAR(255),
  p_CustomerTaxCode VARCHAR(255), p_Receiver VARCHAR(255), p_EmployeeID VARCHAR(255),
  p_ReceivedAmount DECIMAL(20,4), p_DriverID VARCHAR(255), p_DriverTel VARCHAR(255), p_NumberPlate VARCHAR(255),
  p_TelContact VARCHAR(255), p_IsCompareInvoice TINYINT, p_DiscountAmountVendor DECIMAL(20,4), p_Month INT,
  p_Year INT, p_FromDate DATETIME, p_ToDate DATETIME, p_strSearch VARCHAR(255), p_ImExportDirectTypeID INT,
  p_NewOrderVendorID VARCHAR(255))
BEGIN
  IF p_Action IN ('ListAll', 'ListActive', 'GetData', 'ListInTimePeriod', 'ListByMonth_Year', 'GetDataForExportVendor',
                  'ListForApportion', 'SearchAll', 'SearchByDate', 'SearchByObjectName', 'SearchByTotal',
                  'SearchByDetailMoney', 'SearchByDescription', 'SearchByDetailDescription') THEN
    SELECT m.*, IFNULL(t.`TotalAmount`, 0) AS `TotalAmount`
    FROM `ImExportDirect` m
    LEFT JOIN (SELECT `ImExportDirectID`, SUM(IFNULL(`Amount`, 0) + IFNULL(`TaxAmount`, 0)) AS `TotalAmount`
               FROM `ImExportDirectDetail` GROUP BY `ImExportDirectID`) t ON t.`ImExportDirectID` = m.`ID`
    WHERE CASE
      WHEN p_Action = 'ListAll' THEN 1
      WHEN p_Action = 'GetData' THEN m.`ID` = p_ID
      WHEN p_Action = 'ListInTimePeriod' THEN fn_InPeriod(m.`Date`, p_FromDate, p_ToDate)
      WHEN IFNULL(m.`Status`, 1) <> 1 THEN 0
      WHEN p_Action IN ('ListActive', 'ListForApportion') THEN 1
      WHEN p_Action = 'GetDataForExportVendor' THEN m.`VendorID` = p_VendorID AND fn_InPeriod(m.`Date`, NULL, p_FromDate)
      WHEN NOT fn_InMonth(m.`Date`, p_Month, p_Year) THEN 0
      WHEN p_Action IN ('ListByMonth_Year', 'SearchAll') THEN 1
      WHEN p_Action = 'SearchByDate' THEN DATE(m.`Date`) = DATE(p_strSearch)
      WHEN p_Action = 'SearchByObjectName' THEN m.`CustomerName` LIKE CONCAT('%', p_strSearch, '%')
      WHEN p_Action = 'SearchByTotal' THEN IFNULL(t.`TotalAmount`, 0) = fn_SearchNumber(p_strSearch)
      WHEN p_Action = 'SearchByDescription' THEN m.`Description` LIKE CONCAT('%', p_strSearch, '%')
      WHEN p_Action = 'SearchByDetailMoney' THEN EXISTS (SELECT 1 FROM `ImExportDirectDetail` d
        WHERE d.`ImExportDirectID` = m.`ID` AND d.`Amount` = fn_SearchNumber(p_strSearch))
      ELSE EXISTS (SELECT 1 FROM `ImExportDirectDetail` d
        WHERE d.`ImExportDirectID` = m.`ID` AND d.`Description` LIKE CONCAT('%', p_strSearch, '%'))
    END
    ORDER BY m.`Date`, m.`Number`;
  ELSEIF p_Action = 'IsExistNumber' THEN
    SELECT `ID` FROM `ImExportDirect` WHERE `Number` = p_Number AND fn_InMonth(`Date`, p_Month, p_Year);
  ELSEIF p_Action = 'GetNewNumberImExportDirect' THEN
    SELECT fn_LastNumber(MAX(fn_NumberSeq(`Number`))) AS `LastNumber` FROM `ImExportDirect`
    WHERE fn_InMonth(`Date`, p_Month, p_Year);
  ELSEIF p_Action = 'GetExportVendorID' THEN
    SELECT `ID` FROM `ExportVendor` WHERE `ImportID` = p_ID AND IFNULL(`Status`, 1) = 1 ORDER BY `Date` LIMIT 1;
  ELSEIF p_Action IN ('Add', 'Update', 'Save') THEN
    CALL sp_RefuseDuplicate(p_Action = 'Add' AND EXISTS (SELECT 1 FROM `ImExportDirect` WHERE `ID` = p_ID), 'spImExportDirect', p_ID);
    IF p_Action <> 'Update' OR EXISTS (SELECT 1 FROM `ImExportDirect` WHERE `ID` = p_ID) THEN
      REPLACE INTO `ImExportDirect` (`ID`, `Sign`, `Number`, `Date`, `DueDate`, `DueDayQuantity`, `VendorID`, `Deliverer`,
        `Description`, `Doccument`, `ExportID`, `PurchaseCost`, `ApportionTypeID`, `UpdateTime`, `UserID`, `Status`,
        `RootID`, `DiscountAmount`, `OrderVendorID`, `CustomerID`, `CustomerName`, `CustomerAddress`,
        `CustomerTaxCode`, `Receiver`, `EmployeeID`, `ReceivedAmount`, `DriverID`, `DriverTel`, `NumberPlate`,
        `TelContact`, `IsCompareInvoice`, `DiscountAmountVendor`)
      VALUES (p_ID, p_Sign, p_Number, p_Date, p_DueDate, p_DueDayQuantity, p_VendorID, p_Deliverer, p_Description,
        p_Doccument, p_ExportID, p_PurchaseCost, p_ApportionTypeID, p_UpdateTime, p_UserID, p_Status, p_RootID,
        p_DiscountAmount, p_OrderVendorID, p_CustomerID, p_CustomerName, p_CustomerAddress, p_CustomerTaxCode,
        p_Receiver, p_EmployeeID, p_ReceivedAmount, p_DriverID, p_DriverTel, p_NumberPlate, p_TelContact,
        p_IsCompareInvoice, p_DiscountAmountVendor);
    END IF;
  ELSEIF p_Action = 'Delete' THEN
    DELETE FROM `ImExportDirectDetail` WHERE `ImExportDirectID` = p_ID;
    DELETE FROM `ImExportDirect` WHERE `ID` = p_ID;
  ELSEIF p_Action = 'UpdateStatus' THEN
    UPDATE `ImExportDirect` SET `Status` = p_Status WHERE `ID` = p_ID;
  ELSEIF p_Action = 'UpdateStatusByRootID' THEN
    UPDATE `ImExportDirect` SET `Status` = p_Status WHERE `RootID` = p_RootID;
  ELSEIF p_Action = 'UpdateOrderVendorID' THEN
    UPDATE `ImExportDirect` SET `OrderVendorID` = p_NewOrderVendorID WHERE `OrderVendorID` = p_OrderVendorID;
  ELSE
    CALL sp_UnknownAction('spImExportDirect', p_Action);
  END IF;
END$$

-- ImExportDirectDetailBus (@Action): every action of it is a hidden string (f.ao(n)); none is
-- known here, so the lines of a direct im/export are not saved or read through it.
CREATE OR REPLACE PROCEDURE `spImExportDirectDetail`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_ImExportDirectID VARCHAR(255), p_StoreID VARCHAR(255),
  p_UnitID VARCHAR(255), p_UnitID2 VARCHAR(255), p_ProductID VARCHAR(255), p_Description VARCHAR(2000),
  p_Note VARCHAR(2000), p_Quantity DECIMAL(20,4), p_Quantity2 DECIMAL(20,4), p_UnitPrice DECIMAL(20,4),
  p_UnitPrice2 DECIMAL(20,4), p_Amount DECIMAL(20,4), p_Amount2 DECIMAL(20,4), p_UnitCostPrice DECIMAL(20,4),
  p_UnitCostPrice2 DECIMAL(20,4), p_CostAmount DECIMAL(20,4), p_CostAmount2 DECIMAL(20,4),
  p_TaxRate DECIMAL(20,4), p_TaxAmount DECIMAL(20,4), p_TaxAmount2 DECIMAL(20,4),
  p_AddCostAmount DECIMAL(20,4), p_ImportTaxAmount DECIMAL(20,4), p_AddCostAmount2 DECIMAL(20,4),
  p_ImportTaxAmount2 DECIMAL(20,4), p_UpdateTime DATETIME, p_UserID VARCHAR(255), p_Spec VARCHAR(255),
  p_QuantityOut DECIMAL(20,4))
BEGIN
  CALL sp_UnknownAction('spImExportDirectDetail', p_Action);
END$$

-- Payment_impdtBus (@Action): the share of a payment (cost of buying: transport, fees ...) put on
-- each import line.  The date of a share is its payment's (cash or bank).  Progressive amount =
-- what all payments have put on the line so far.  Payment_imp_IsExistPayment /
-- Payment_imp_IsExistImport answer 1 when the payment / an import line of the import has shares.
CREATE OR REPLACE PROCEDURE `spr_Payment_impDT`(
  p_Action VARCHAR(200), p_PaymentID VARCHAR(255), p_ImportDetailID VARCHAR(255), p_Amount DECIMAL(20,4),
  p_Amount2 DECIMAL(20,4), p_ApportionType INT, p_UpdateTime DATETIME, p_UserID VARCHAR(255),
  p_PaymentType INT, p_FromDate DATETIME, p_ToDate DATETIME, p_ImportID VARCHAR(255))
BEGIN
  IF p_Action IN ('Payment_impdt_List', 'Payment_impdt_ItemByKey', 'Payment_impdt_ListInTimePeriod') THEN
    SELECT p.* FROM `Payment_impdt` p
    WHERE CASE p_Action
      WHEN 'Payment_impdt_List' THEN 1
      WHEN 'Payment_impdt_ItemByKey' THEN p.`PaymentID` = p_PaymentID AND p.`ImportDetailID` = p_ImportDetailID
      ELSE fn_InPeriod(COALESCE((SELECT `Ph_Date` FROM `Payment` WHERE `Ph_ID` = p.`PaymentID`),
                                (SELECT `Date` FROM `PaymentBank` WHERE `ID` = p.`PaymentID`), p.`UpdateTime`),
                       p_FromDate, p_ToDate)
    END
    ORDER BY p.`PaymentID`, p.`ImportDetailID`;
  ELSEIF p_Action = 'Payment_imp_ListByPaymentID' THEN
    SELECT i.`ID`, i.`ID` AS `Code`, i.`Num` AS `Number`, i.`Date`, i.`VendorName` AS `ObjectName`,
           i.`Description`, SUM(p.`Amount`) AS `Amount`
    FROM `Payment_impdt` p JOIN `ImportDetail` d ON d.`ID` = p.`ImportDetailID` JOIN `Import` i ON i.`ID` = d.`ImportID`
    WHERE p.`PaymentID` = p_PaymentID
    GROUP BY i.`ID`, i.`Num`, i.`Date`, i.`VendorName`, i.`Description`
    ORDER BY i.`Date`, i.`Num`;
  ELSEIF p_Action = 'Payment_imp_ListDetailByPaymentID' THEN
    SELECT d.`ID`, d.`ImportID`, i.`Num` AS `Number`, i.`Date`, i.`VendorName` AS `ObjectName`, d.`ProductID`,
           pr.`Name` AS `ProductName`, d.`Description`, d.`Quantity`, d.`Amount` AS `DetailAmount`,
           p.`Amount`, p.`Amount2`, p.`ApportionType`, p.`PaymentType`,
           (SELECT SUM(a.`Amount`) FROM `Payment_impdt` a WHERE a.`ImportDetailID` = d.`ID`) AS `Progress`
    FROM `Payment_impdt` p JOIN `ImportDetail` d ON d.`ID` = p.`ImportDetailID`
    LEFT JOIN `Import` i ON i.`ID` = d.`ImportID` LEFT JOIN `Product` pr ON pr.`ID` = d.`ProductID`
    WHERE p.`PaymentID` = p_PaymentID
    ORDER BY i.`Date`, d.`ImportID`, d.`ID`;
  ELSEIF p_Action = 'Payment_impdt_GetProgressiveAmountByImportDetailID' THEN
    SELECT IFNULL(SUM(`Amount`), 0) AS `Progress` FROM `Payment_impdt` WHERE `ImportDetailID` = p_ImportDetailID;
  ELSEIF p_Action = 'Payment_imp_IsExistPayment' THEN
    SELECT IF(EXISTS (SELECT 1 FROM `Payment_impdt` WHERE `PaymentID` = p_PaymentID), 1, 0) AS `IsExist`;
  ELSEIF p_Action = 'Payment_imp_IsExistImport' THEN
    SELECT IF(EXISTS (SELECT 1 FROM `Payment_impdt` p JOIN `ImportDetail` d ON d.`ID` = p.`ImportDetailID`
                      WHERE d.`ImportID` = p_ImportID), 1, 0) AS `IsExist`;
  ELSEIF p_Action IN ('Payment_impdt_AddNew', 'Payment_impdt_Update', 'Payment_impdt_Save') THEN
    CALL sp_RefuseDuplicate(p_Action = 'Payment_impdt_AddNew' AND EXISTS (SELECT 1 FROM `Payment_impdt`
      WHERE `PaymentID` = p_PaymentID AND `ImportDetailID` = p_ImportDetailID), 'spr_Payment_impDT', CONCAT(p_PaymentID, '/', p_ImportDetailID));
    IF p_Action <> 'Payment_impdt_Update' OR EXISTS (SELECT 1 FROM `Payment_impdt`
        WHERE `PaymentID` = p_PaymentID AND `ImportDetailID` = p_ImportDetailID) THEN
      REPLACE INTO `Payment_impdt` (`PaymentID`, `ImportDetailID`, `Amount`, `Amount2`, `ApportionType`, `UpdateTime`,
        `UserID`, `PaymentType`)
      VALUES (p_PaymentID, p_ImportDetailID, p_Amount, p_Amount2, p_ApportionType, p_UpdateTime, p_UserID,
        p_PaymentType);
    END IF;
  ELSEIF p_Action = 'Payment_impdt_Delete' THEN
    DELETE FROM `Payment_impdt` WHERE `PaymentID` = p_PaymentID AND `ImportDetailID` = p_ImportDetailID;
  ELSEIF p_Action = 'Payment_imp_DeleteByPaymentID' THEN
    DELETE FROM `Payment_impdt` WHERE `PaymentID` = p_PaymentID;
  ELSEIF p_Action = 'Payment_imp_DeleteByImportID' THEN
    DELETE p FROM `Payment_impdt` p JOIN `ImportDetail` d ON d.`ID` = p.`ImportDetailID` WHERE d.`ImportID` = p_ImportID;
  ELSE
    CALL sp_UnknownAction('spr_Payment_impDT', p_Action);
  END IF;
END$$

DELIMITER ;

-- ====================================================================================== stock ==

DELIMITER $$

-- AdjustInventoryBus (@Action): stock adjustments of a store (one voucher per store and month
-- when made from an Excel sheet: Account_GetAdjustInventoryByMonth_Year_StoreID).  The lists by
-- month take @MONTH_/@YEAR_ (or @month/@year) and @Condition as the search text; "object name"
-- is the store's name.  ...ByDeliveryStatus: the user's current vouchers whose Status is the one
-- given (the table has no delivery status).  ...ForExportExcel: the voucher's lines with the
-- product's name.  The total of a voucher is the sum of its lines' Amount.
CREATE OR REPLACE PROCEDURE `proc_AdjustInventory`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_Sign VARCHAR(255), p_Number VARCHAR(255), p_Date DATETIME,
  p_StoreID VARCHAR(255), p_UpdateTime DATETIME, p_UserID VARCHAR(255), p_Status INT, p_RootID VARCHAR(255),
  p_Description VARCHAR(2000), p_FromDate DATETIME, p_ToDate DATETIME, p_MONTH_ INT, p_YEAR_ INT,
  p_DeliveryStatus INT, p_month INT, p_year INT, p_Condition VARCHAR(255))
BEGIN
  DECLARE v_month INT DEFAULT IFNULL(p_MONTH_, p_month);
  DECLARE v_year INT DEFAULT IFNULL(p_YEAR_, p_year);
  IF p_Action IN ('Account_GetAdjustInventory', 'Account_GetListAdjustInventoryActive', 'Account_GetAdjustInventoryByKey',
                  'Account_GetAdjustInventoryInTimePeriod', 'Account_GetListAdjustInventoryByMonthYear',
                  'Account_GetListAdjustInventoryByDeliveryStatus', 'Account_GetAdjustInventoryByMonth_Year_StoreID',
                  'Account_GetAdjustInventoryAll', 'Account_GetAdjustInventoryByDate',
                  'Account_GetAdjustInventoryByObjectName', 'Account_GetAdjustInventoryByTotalAmount',
                  'Account_GetAdjustInventoryByDetailAmount', 'Account_GetAdjustInventoryByDescription',
                  'Account_GetAdjustInventoryByDetailDescription') THEN
    SELECT a.*, IFNULL(t.`TotalAmount`, 0) AS `TotalAmount`
    FROM `AdjustInventory` a
    LEFT JOIN (SELECT `AdjustInventoryID`, SUM(IFNULL(`Amount`, 0)) AS `TotalAmount`
               FROM `AdjustInventoryDetail` GROUP BY `AdjustInventoryID`) t ON t.`AdjustInventoryID` = a.`ID`
    WHERE CASE
      WHEN p_Action = 'Account_GetAdjustInventory' THEN 1
      WHEN p_Action = 'Account_GetAdjustInventoryByKey' THEN a.`ID` = p_ID
      WHEN p_Action = 'Account_GetAdjustInventoryInTimePeriod' THEN fn_InPeriod(a.`Date`, p_FromDate, p_ToDate)
      WHEN p_Action = 'Account_GetListAdjustInventoryByDeliveryStatus' THEN
        IFNULL(a.`Status`, 1) = p_DeliveryStatus AND fn_UserSeesStore(p_UserID, a.`StoreID`)
      WHEN IFNULL(a.`Status`, 1) <> 1 THEN 0
      WHEN p_Action = 'Account_GetListAdjustInventoryActive' THEN 1
      WHEN NOT fn_InMonth(a.`Date`, v_month, v_year) THEN 0
      WHEN p_Action = 'Account_GetAdjustInventoryByMonth_Year_StoreID' THEN a.`StoreID` = p_StoreID
      WHEN NOT fn_UserSeesStore(p_UserID, a.`StoreID`) THEN 0
      WHEN p_Action IN ('Account_GetListAdjustInventoryByMonthYear', 'Account_GetAdjustInventoryAll') THEN 1
      WHEN p_Action = 'Account_GetAdjustInventoryByDate' THEN DATE(a.`Date`) = DATE(p_Condition)
      WHEN p_Action = 'Account_GetAdjustInventoryByObjectName' THEN EXISTS (SELECT 1 FROM `Store` s
        WHERE s.`ID` = a.`StoreID` AND s.`Name` LIKE CONCAT('%', p_Condition, '%'))
      WHEN p_Action = 'Account_GetAdjustInventoryByTotalAmount' THEN IFNULL(t.`TotalAmount`, 0) = fn_SearchNumber(p_Condition)
      WHEN p_Action = 'Account_GetAdjustInventoryByDescription' THEN a.`Description` LIKE CONCAT('%', p_Condition, '%')
      WHEN p_Action = 'Account_GetAdjustInventoryByDetailAmount' THEN EXISTS (SELECT 1 FROM `AdjustInventoryDetail` d
        WHERE d.`AdjustInventoryID` = a.`ID` AND d.`Amount` = fn_SearchNumber(p_Condition))
      ELSE EXISTS (SELECT 1 FROM `AdjustInventoryDetail` d
        WHERE d.`AdjustInventoryID` = a.`ID` AND d.`Description` LIKE CONCAT('%', p_Condition, '%'))
    END
    ORDER BY a.`Date`, a.`Number`;
  ELSEIF p_Action = 'Account_GetAdjustInventoryForExportExcel' THEN
    SELECT d.*, p.`Name` AS `ProductName` FROM `AdjustInventoryDetail` d LEFT JOIN `Product` p ON p.`ID` = d.`ProductID`
    WHERE d.`AdjustInventoryID` = p_ID ORDER BY d.`ProductID`, d.`Code`;
  ELSEIF p_Action = 'Account_ExistAdjustInventoryNumber' THEN
    SELECT `ID` FROM `AdjustInventory` WHERE `Number` = p_Number AND fn_InMonth(`Date`, v_month, v_year)
      AND (IFNULL(p_StoreID, '') = '' OR `StoreID` = p_StoreID);
  ELSEIF p_Action = 'Account_GetNewNumberAdjustInventory' THEN
    SELECT fn_LastNumber(MAX(fn_NumberSeq(`Number`))) AS `LastNumber` FROM `AdjustInventory`
    WHERE fn_InMonth(`Date`, v_month, v_year) AND (IFNULL(p_StoreID, '') = '' OR `StoreID` = p_StoreID);
  ELSEIF p_Action IN ('Account_InsertAdjustInventory', 'Account_UpdateAdjustInventory', 'Account_SaveAdjustInventory') THEN
    CALL sp_RefuseDuplicate(p_Action = 'Account_InsertAdjustInventory' AND EXISTS (SELECT 1 FROM `AdjustInventory` WHERE `ID` = p_ID), 'proc_AdjustInventory', p_ID);
    IF p_Action <> 'Account_UpdateAdjustInventory' OR EXISTS (SELECT 1 FROM `AdjustInventory` WHERE `ID` = p_ID) THEN
      REPLACE INTO `AdjustInventory` (`ID`, `Sign`, `Number`, `Date`, `Description`, `StoreID`, `UpdateTime`, `UserID`,
        `Status`, `RootID`)
      VALUES (p_ID, p_Sign, p_Number, p_Date, p_Description, p_StoreID, p_UpdateTime, p_UserID, p_Status, p_RootID);
    END IF;
  ELSEIF p_Action = 'Account_DeleteAdjustInventory' THEN
    DELETE FROM `AdjustInventoryDetail` WHERE `AdjustInventoryID` = p_ID;
    DELETE FROM `AdjustInventory` WHERE `ID` = p_ID;
  ELSEIF p_Action = 'Account_UpdateAdjustInventoryStatus' THEN
    UPDATE `AdjustInventory` SET `Status` = p_Status WHERE `ID` = p_ID;
  ELSEIF p_Action = 'Account_UpdateAdjustInventoryStatusByRootID' THEN
    UPDATE `AdjustInventory` SET `Status` = p_Status WHERE `RootID` = p_RootID;
  ELSE
    CALL sp_UnknownAction('proc_AdjustInventory', p_Action);
  END IF;
END$$

-- AdjustInventoryDetailBus (@Action): the lines of an adjustment, keyed by voucher, product and
-- code; Quantity / Amount are what is added to the stock (negative: taken off).  The Excel import
-- fills AdjustInventoryDetailTemp (same columns) and ..._TEMP_TOADJUSTINVENTORYDETAIL takes its
-- rows of known products into the voucher given (a line of the same product and code is
-- replaced; a missing unit is the product's), answering the rows of unknown products.
CREATE OR REPLACE PROCEDURE `proc_AdjustInventoryDetail`(
  p_Action VARCHAR(200), p_AdjustInventoryID VARCHAR(255), p_UnitID VARCHAR(255), p_UnitID2 VARCHAR(255),
  p_ProductID VARCHAR(255), p_Code VARCHAR(255), p_Description VARCHAR(2000), p_Quantity DECIMAL(20,4),
  p_Quantity2 DECIMAL(20,4), p_UnitPrice DECIMAL(20,4), p_Amount DECIMAL(20,4), p_Note VARCHAR(2000),
  p_FromDate DATETIME, p_ToDate DATETIME)
BEGIN
  DECLARE v_has TINYINT DEFAULT EXISTS (SELECT 1 FROM `AdjustInventoryDetail` WHERE `AdjustInventoryID` = p_AdjustInventoryID
    AND `ProductID` = p_ProductID AND IFNULL(`Code`, '') = IFNULL(p_Code, ''));
  IF p_Action IN ('SP_ADJUSTINVENTORYDETAIL_GETLIST', 'SP_ADJUSTINVENTORYDETAIL_LISTBYADJUSTINVENTORYID',
                  'SP_ADJUSTINVENTORYDETAIL_GETITEMBYKEY', 'SP_ADJUSTINVENTORYDETAIL_GETLISTBYTIMEPERIOD') THEN
    SELECT d.* FROM `AdjustInventoryDetail` d LEFT JOIN `AdjustInventory` a ON a.`ID` = d.`AdjustInventoryID`
    WHERE CASE p_Action
      WHEN 'SP_ADJUSTINVENTORYDETAIL_GETLIST' THEN 1
      WHEN 'SP_ADJUSTINVENTORYDETAIL_LISTBYADJUSTINVENTORYID' THEN d.`AdjustInventoryID` = p_AdjustInventoryID
      WHEN 'SP_ADJUSTINVENTORYDETAIL_GETITEMBYKEY' THEN d.`AdjustInventoryID` = p_AdjustInventoryID
        AND d.`ProductID` = p_ProductID AND IFNULL(d.`Code`, '') = IFNULL(p_Code, '')
      ELSE fn_InPeriod(a.`Date`, p_FromDate, p_ToDate)
    END
    ORDER BY d.`AdjustInventoryID`, d.`ProductID`, d.`Code`;
  ELSEIF p_Action IN ('SP_ADJUSTINVENTORYDETAIL_ADDNEW', 'SP_ADJUSTINVENTORYDETAIL_UPDATE', 'SP_ADJUSTINVENTORYDETAIL_SAVE') THEN
    CALL sp_RefuseDuplicate(p_Action = 'SP_ADJUSTINVENTORYDETAIL_ADDNEW' AND v_has, 'proc_AdjustInventoryDetail',
      CONCAT_WS('/', p_AdjustInventoryID, p_ProductID, p_Code));
    IF p_Action <> 'SP_ADJUSTINVENTORYDETAIL_UPDATE' OR v_has THEN
      DELETE FROM `AdjustInventoryDetail` WHERE `AdjustInventoryID` = p_AdjustInventoryID AND `ProductID` = p_ProductID
        AND IFNULL(`Code`, '') = IFNULL(p_Code, '');
      INSERT INTO `AdjustInventoryDetail` (`AdjustInventoryID`, `ProductID`, `Code`, `Description`, `UnitID`, `UnitID2`,
        `Quantity`, `Quantity2`, `UnitPrice`, `Amount`, `Note`)
      VALUES (p_AdjustInventoryID, p_ProductID, p_Code, p_Description, p_UnitID, p_UnitID2, p_Quantity, p_Quantity2,
        p_UnitPrice, p_Amount, p_Note);
    END IF;
  ELSEIF p_Action = 'SP_ADJUSTINVENTORYDETAIL_DELETE' THEN
    DELETE FROM `AdjustInventoryDetail` WHERE `AdjustInventoryID` = p_AdjustInventoryID AND `ProductID` = p_ProductID
      AND IFNULL(`Code`, '') = IFNULL(p_Code, '');
  ELSEIF p_Action = 'SP_ADJUSTINVENTORYDETAIL_DELTETEBYADJUSTINVENTORYID' THEN
    DELETE FROM `AdjustInventoryDetail` WHERE `AdjustInventoryID` = p_AdjustInventoryID;
  ELSEIF p_Action = 'SP_ADJUSTINVENTORYDETAIL_TEMP_DELETEALL' THEN
    DELETE FROM `AdjustInventoryDetailTemp`;
  ELSEIF p_Action = 'SP_ADJUSTINVENTORYDETAIL_TEMP_TOADJUSTINVENTORYDETAIL' THEN
    DELETE d FROM `AdjustInventoryDetail` d JOIN `AdjustInventoryDetailTemp` t ON t.`ProductID` = d.`ProductID`
      AND IFNULL(t.`Code`, '') = IFNULL(d.`Code`, '')
    WHERE d.`AdjustInventoryID` = p_AdjustInventoryID;
    INSERT INTO `AdjustInventoryDetail` (`AdjustInventoryID`, `ProductID`, `Code`, `Description`, `UnitID`, `UnitID2`,
      `Quantity`, `Quantity2`, `UnitPrice`, `Amount`, `Note`)
    SELECT p_AdjustInventoryID, t.`ProductID`, IFNULL(t.`Code`, ''), IFNULL(t.`Description`, p.`Name`),
      IFNULL(t.`UnitID`, p.`UnitID`), IFNULL(t.`UnitID2`, p.`UnitID2`), t.`Quantity`, t.`Quantity2`, t.`UnitPrice`,
      IFNULL(t.`Amount`, IFNULL(t.`Quantity`, 0) * IFNULL(t.`UnitPrice`, 0)), t.`Note`
    FROM `AdjustInventoryDetailTemp` t JOIN `Product` p ON p.`ID` = t.`ProductID`;
    SELECT t.* FROM `AdjustInventoryDetailTemp` t WHERE NOT EXISTS (SELECT 1 FROM `Product` p WHERE p.`ID` = t.`ProductID`);
  ELSE
    CALL sp_UnknownAction('proc_AdjustInventoryDetail', p_Action);
  END IF;
END$$

-- StockTransferBus (@Action): stock moved from one store to another (each line says from which,
-- ExportStore, and to which, ImportStore).  Numbers are per month (the voucher has no store); a
-- user's lists show the transfers touching one of the user's stores.
CREATE OR REPLACE PROCEDURE `GetActionStockTransfer`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_Sign VARCHAR(255), p_Number VARCHAR(255), p_Date DATETIME,
  p_ObjectID VARCHAR(255), p_ObjectName VARCHAR(255), p_ObjectAddress VARCHAR(255),
  p_Description VARCHAR(2000), p_Doccument VARCHAR(255), p_Receiver VARCHAR(255), p_UpdateTime DATETIME,
  p_UserID VARCHAR(255), p_Status INT, p_RootID VARCHAR(255), p_FromDate DATETIME, p_ToDate DATETIME,
  p_month INT, p_year INT, p_strSearch VARCHAR(255))
BEGIN
  IF p_Action IN ('sp_Get_StockTransfer', 'sp_Get_StockTransferActive', 'sp_Get_StockTransferByKey',
                  'spGetStockTransferInTime', 'GetStockTransferByMonth_Year', 'SearchStockTransferAll',
                  'SearchStockTransferByNumber', 'SearchStockTransferByDate', 'SearchStockTransferByObjectName',
                  'SearchStockTransferByTotalAmount', 'SearchStockTransferByDetailAmount',
                  'SearchStockTransferByDescription', 'SearchStockTransferByDetailDescription') THEN
    SELECT s.*, IFNULL(t.`TotalAmount`, 0) AS `TotalAmount`
    FROM `StockTransfer` s
    LEFT JOIN (SELECT `StockTransferID`, SUM(IFNULL(`Amount`, 0)) AS `TotalAmount`
               FROM `StockTransferDetail` GROUP BY `StockTransferID`) t ON t.`StockTransferID` = s.`ID`
    WHERE CASE
      WHEN p_Action = 'sp_Get_StockTransfer' THEN 1
      WHEN p_Action = 'sp_Get_StockTransferByKey' THEN s.`ID` = p_ID
      WHEN p_Action = 'spGetStockTransferInTime' THEN fn_InPeriod(s.`Date`, p_FromDate, p_ToDate)
      WHEN IFNULL(s.`Status`, 1) <> 1 THEN 0
      WHEN p_Action = 'sp_Get_StockTransferActive' THEN 1
      WHEN NOT fn_InMonth(s.`Date`, p_month, p_year) THEN 0
      WHEN p_Action = 'GetStockTransferByMonth_Year' THEN 1
      WHEN IFNULL(p_UserID, '') <> '' AND EXISTS (SELECT 1 FROM `StockTransferDetail` d WHERE d.`StockTransferID` = s.`ID`)
        AND NOT EXISTS (SELECT 1 FROM `StockTransferDetail` d WHERE d.`StockTransferID` = s.`ID`
          AND (fn_UserSeesStore(p_UserID, d.`ExportStore`) OR fn_UserSeesStore(p_UserID, d.`ImportStore`))) THEN 0
      WHEN p_Action = 'SearchStockTransferAll' THEN 1
      WHEN p_Action = 'SearchStockTransferByNumber' THEN s.`Number` LIKE CONCAT('%', p_strSearch, '%')
      WHEN p_Action = 'SearchStockTransferByDate' THEN DATE(s.`Date`) = DATE(p_strSearch)
      WHEN p_Action = 'SearchStockTransferByObjectName' THEN s.`ObjectName` LIKE CONCAT('%', p_strSearch, '%')
      WHEN p_Action = 'SearchStockTransferByTotalAmount' THEN IFNULL(t.`TotalAmount`, 0) = fn_SearchNumber(p_strSearch)
      WHEN p_Action = 'SearchStockTransferByDescription' THEN s.`Description` LIKE CONCAT('%', p_strSearch, '%')
      WHEN p_Action = 'SearchStockTransferByDetailAmount' THEN EXISTS (SELECT 1 FROM `StockTransferDetail` d
        WHERE d.`StockTransferID` = s.`ID` AND d.`Amount` = fn_SearchNumber(p_strSearch))
      ELSE EXISTS (SELECT 1 FROM `StockTransferDetail` d
        WHERE d.`StockTransferID` = s.`ID` AND d.`Description` LIKE CONCAT('%', p_strSearch, '%'))
    END
    ORDER BY s.`Date`, s.`Number`;
  ELSEIF p_Action = 'GetStockTransferByNumber' THEN
    SELECT `ID` FROM `StockTransfer` WHERE `Number` = p_Number AND fn_InMonth(`Date`, p_month, p_year);
  ELSEIF p_Action = 'sp_GetNewNumStockTransfers' THEN
    SELECT fn_LastNumber(MAX(fn_NumberSeq(`Number`))) AS `LastNumber` FROM `StockTransfer`
    WHERE fn_InMonth(`Date`, p_month, p_year);
  ELSEIF p_Action IN ('sp_Add_StockTransfer', 'sp_Updated_StockTransfer', 'sp_Save_StockTransfer') THEN
    CALL sp_RefuseDuplicate(p_Action = 'sp_Add_StockTransfer' AND EXISTS (SELECT 1 FROM `StockTransfer` WHERE `ID` = p_ID), 'GetActionStockTransfer', p_ID);
    IF p_Action <> 'sp_Updated_StockTransfer' OR EXISTS (SELECT 1 FROM `StockTransfer` WHERE `ID` = p_ID) THEN
      REPLACE INTO `StockTransfer` (`ID`, `Sign`, `Number`, `Date`, `ObjectID`, `ObjectName`, `ObjectAddress`,
        `Description`, `Doccument`, `Receiver`, `UpdateTime`, `UserID`, `Status`, `RootID`)
      VALUES (p_ID, p_Sign, p_Number, p_Date, p_ObjectID, p_ObjectName, p_ObjectAddress, p_Description, p_Doccument,
        p_Receiver, p_UpdateTime, p_UserID, p_Status, p_RootID);
    END IF;
  ELSEIF p_Action = 'sp_Delete_StockTransfer' THEN
    DELETE FROM `StockTransferDetail` WHERE `StockTransferID` = p_ID;
    DELETE FROM `StockTransfer` WHERE `ID` = p_ID;
  ELSEIF p_Action = 'sp_UpdatedStatusStockTransfer' THEN
    UPDATE `StockTransfer` SET `Status` = p_Status WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('GetActionStockTransfer', p_Action);
  END IF;
END$$

-- StockTransferDetailBus (@Action, SP_STOCKTRANSFERDETAIL_<VERB>): the lines of a transfer.
CREATE OR REPLACE PROCEDURE `GetActionStockTransferDetail`(
  p_Action VARCHAR(200), p_ID VARCHAR(255), p_StockTransferID VARCHAR(255), p_ImportStore VARCHAR(255),
  p_ExportStore VARCHAR(255), p_ProductID VARCHAR(255), p_Code VARCHAR(255), p_Description VARCHAR(2000),
  p_UnitID VARCHAR(255), p_UnitID2 VARCHAR(255), p_Quantity DECIMAL(20,4), p_Quantity2 DECIMAL(20,4),
  p_UnitPrice DECIMAL(20,4), p_Amount DECIMAL(20,4), p_UpdateTime DATETIME, p_UserID VARCHAR(255))
BEGIN
  IF p_Action = 'SP_STOCKTRANSFERDETAIL_LISTBYSTOCKTRANSFERID' THEN
    SELECT * FROM `StockTransferDetail` WHERE `StockTransferID` = p_StockTransferID ORDER BY `ID`;
  ELSEIF p_Action = 'SP_STOCKTRANSFERDETAIL_GETITEMBYKEY' THEN
    SELECT * FROM `StockTransferDetail` WHERE `ID` = p_ID;
  ELSEIF p_Action = 'SP_STOCKTRANSFERDETAIL_ADDNEW' THEN
    INSERT INTO `StockTransferDetail` (`ID`, `StockTransferID`, `ImportStore`, `ExportStore`, `ProductID`, `Code`,
      `Description`, `UnitID`, `UnitID2`, `Quantity`, `Quantity2`, `UnitPrice`, `Amount`, `UpdateTime`, `UserID`)
    VALUES (p_ID, p_StockTransferID, p_ImportStore, p_ExportStore, p_ProductID, p_Code, p_Description, p_UnitID,
      p_UnitID2, p_Quantity, p_Quantity2, p_UnitPrice, p_Amount, p_UpdateTime, p_UserID);
  ELSE
    CALL sp_UnknownAction('GetActionStockTransferDetail', p_Action);
  END IF;
END$$

-- InventoriesBus (@Action): opening stock of a store, product, year and code (OpenQty, OpenQty2,
-- OpenAmt; Qty01..12, Qty201..212, Amt01..12 are the month-end figures the closing fills in).
-- The balances (fn_StockQty ...) start from the latest year that has a row.  The store's list
-- (frmInventories) shows ProductName, UnitID, Quantity, Price, Amount, Quantity2, UnitID2.
-- stp_inventories_tempToInventories takes the rows of InventoriesTemp (Excel) over, replacing
-- those of the same key.
CREATE OR REPLACE PROCEDURE `InventoriesProcedure`(
  p_Action VARCHAR(200), p_StoreID VARCHAR(255), p_ProductId VARCHAR(255), p_Year INT, p_Code VARCHAR(255),
  p_OpenQty DECIMAL(20,4), p_OpenQty2 DECIMAL(20,4), p_OpenAmt DECIMAL(20,4), p_Qty01 DECIMAL(20,4),
  p_Qty02 DECIMAL(20,4), p_Qty03 DECIMAL(20,4), p_Qty04 DECIMAL(20,4), p_Qty05 DECIMAL(20,4),
  p_Qty06 DECIMAL(20,4), p_Qty07 DECIMAL(20,4), p_Qty08 DECIMAL(20,4), p_Qty09 DECIMAL(20,4),
  p_Qty10 DECIMAL(20,4), p_Qty11 DECIMAL(20,4), p_Qty12 DECIMAL(20,4), p_Qty201 DECIMAL(20,4),
  p_Qty202 DECIMAL(20,4), p_Qty203 DECIMAL(20,4), p_Qty204 DECIMAL(20,4), p_Qty205 DECIMAL(20,4),
  p_Qty206 DECIMAL(20,4), p_Qty207 DECIMAL(20,4), p_Qty208 DECIMAL(20,4), p_Qty209 DECIMAL(20,4),
  p_Qty210 DECIMAL(20,4), p_Qty211 DECIMAL(20,4), p_Qty212 DECIMAL(20,4), p_Amt01 DECIMAL(20,4),
  p_Amt02 DECIMAL(20,4), p_Amt03 DECIMAL(20,4), p_Amt04 DECIMAL(20,4), p_Amt05 DECIMAL(20,4),
  p_Amt06 DECIMAL(20,4), p_Amt07 DECIMAL(20,4), p_Amt08 DECIMAL(20,4), p_Amt09 DECIMAL(20,4),
  p_Amt10 DECIMAL(20,4), p_Amt11 DECIMAL(20,4), p_Amt12 DECIMAL(20,4), p_Status INT)
BEGIN
  DECLARE v_has TINYINT DEFAULT EXISTS (SELECT 1 FROM `Inventories` WHERE `StoreID` = p_StoreID AND `ProductID` = p_ProductId
    AND `Year` = p_Year AND IFNULL(`Code`, '') = IFNULL(p_Code, ''));
  IF p_Action IN ('sp_Inventories_GetAction', 'sp_Inventories_GetByKey') THEN
    SELECT * FROM `Inventories`
    WHERE p_Action = 'sp_Inventories_GetAction' OR (`StoreID` = p_StoreID AND `ProductID` = p_ProductId
      AND `Year` = p_Year AND IFNULL(`Code`, '') = IFNULL(p_Code, ''))
    ORDER BY `StoreID`, `Year`, `ProductID`, `Code`;
  ELSEIF p_Action IN ('stp_inventories_listByStoreID', 'sp_Inventories_ForExportExcel') THEN
    SELECT i.*, p.`Name` AS `ProductName`, p.`UnitID`, p.`UnitID2`, i.`OpenQty` AS `Quantity`,
           i.`OpenQty2` AS `Quantity2`, IF(IFNULL(i.`OpenQty`, 0) = 0, 0, ROUND(i.`OpenAmt` / i.`OpenQty`, 4)) AS `Price`,
           i.`OpenAmt` AS `Amount`
    FROM `Inventories` i LEFT JOIN `Product` p ON p.`ID` = i.`ProductID`
    WHERE i.`StoreID` = p_StoreID AND i.`Year` = p_Year
    ORDER BY i.`ProductID`, i.`Code`;
  ELSEIF p_Action IN ('sp_Inventories_AddNew', 'sp_Inventories_Update', 'sp_Inventories_Save') THEN
    CALL sp_RefuseDuplicate(p_Action = 'sp_Inventories_AddNew' AND v_has, 'InventoriesProcedure',
      CONCAT_WS('/', p_StoreID, p_ProductId, p_Year, p_Code));
    IF p_Action <> 'sp_Inventories_Update' OR v_has THEN
      DELETE FROM `Inventories` WHERE `StoreID` = p_StoreID AND `ProductID` = p_ProductId AND `Year` = p_Year
        AND IFNULL(`Code`, '') = IFNULL(p_Code, '');
      INSERT INTO `Inventories` (`StoreID`, `ProductID`, `Year`, `Code`, `OpenQty`, `OpenQty2`, `OpenAmt`, `Qty01`, `Qty02`,
        `Qty03`, `Qty04`, `Qty05`, `Qty06`, `Qty07`, `Qty08`, `Qty09`, `Qty10`, `Qty11`, `Qty12`, `Qty201`, `Qty202`,
        `Qty203`, `Qty204`, `Qty205`, `Qty206`, `Qty207`, `Qty208`, `Qty209`, `Qty210`, `Qty211`, `Qty212`, `Amt01`,
        `Amt02`, `Amt03`, `Amt04`, `Amt05`, `Amt06`, `Amt07`, `Amt08`, `Amt09`, `Amt10`, `Amt11`, `Amt12`, `Status`)
      VALUES (p_StoreID, p_ProductId, p_Year, p_Code, p_OpenQty, p_OpenQty2, p_OpenAmt, p_Qty01, p_Qty02, p_Qty03,
        p_Qty04, p_Qty05, p_Qty06, p_Qty07, p_Qty08, p_Qty09, p_Qty10, p_Qty11, p_Qty12, p_Qty201, p_Qty202, p_Qty203,
        p_Qty204, p_Qty205, p_Qty206, p_Qty207, p_Qty208, p_Qty209, p_Qty210, p_Qty211, p_Qty212, p_Amt01, p_Amt02,
        p_Amt03, p_Amt04, p_Amt05, p_Amt06, p_Amt07, p_Amt08, p_Amt09, p_Amt10, p_Amt11, p_Amt12, p_Status);
    END IF;
  ELSEIF p_Action = 'sp_Inventories_Delete' THEN
    DELETE FROM `Inventories` WHERE `StoreID` = p_StoreID AND `ProductID` = p_ProductId AND `Year` = p_Year
      AND IFNULL(`Code`, '') = IFNULL(p_Code, '');
  ELSEIF p_Action = 'del_inventoriesTemp' THEN
    DELETE FROM `InventoriesTemp`;
  ELSEIF p_Action = 'stp_inventories_tempToInventories' THEN
    DELETE i FROM `Inventories` i JOIN `InventoriesTemp` t ON t.`StoreID` = i.`StoreID` AND t.`ProductID` = i.`ProductID`
      AND t.`Year` = i.`Year` AND IFNULL(t.`Code`, '') = IFNULL(i.`Code`, '');
    INSERT INTO `Inventories` SELECT * FROM `InventoriesTemp`;
  ELSE
    CALL sp_UnknownAction('InventoriesProcedure', p_Action);
  END IF;
END$$

DELIMITER ;
