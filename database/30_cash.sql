-- 30_cash.sql: cash and bank vouchers, debt vouchers, opening balances (receivable, payable),
-- period end (balances by month and year, close book), the admin tools of spd_Global (server
-- date, delete data, clean data), voucher history, recovery of deleted vouchers, renumbering.
-- Conventions as in 05_start.sql: @X of the client is p_X here, every parameter any caller sends
-- is declared, a read returns one result set with every column its entity reads, a write returns
-- nothing, an unknown action raises an error (sp_UnknownAction, 05_start.sql).
-- Voucher rows: Status 1 = the current version, 2 = an older version (an edit adds a new row with
-- the same RootID and sets the others to 2), 0 = deleted (the row stays, spd_RecoverVoucherDeleted
-- sets it back to 1).  Voucher numbers are a prefix and four digits; GetNewNumber actions return
-- the number of the month, year and store with the highest four digits; the Bus class adds one.
-- Stock figures (spd_Global, month close of Inventories, average price) come from 20_vouchers.sql:
-- vw_StockMovement, fn_StockQty, fn_StockQty2, fn_StockAmount, fn_UnitCostPrice.
-- Voucher types (set by the forms): Receipt.ReceiptType 1 customer, 2 employee, 3 vendor,
-- 4 income, 5 capital; Payment.Ph_Pay_ID (PaymentType) 1 vendor, 2 customer, 3 expense,
-- 4 employee, 5 contractor; ReceiptBank.ReceiptBankType and PaymentBank.PaymentBankType are read
-- alike for the debts (ReceiptBank 1 customer, 2 employee, 3 vendor; PaymentBank 1 vendor,
-- 3 customer, 4 employee).

DELIMITER $$

-- 1 when user p_UserID sees the vouchers of store p_StoreID: no user given, a voucher without store,
-- a user without stores (User_Store), or one of his stores (as fn_UserSeesStore, 20_vouchers.sql).
CREATE OR REPLACE FUNCTION `fn_cash_UserStore`(p_UserID VARCHAR(100), p_StoreID VARCHAR(100))
RETURNS TINYINT READS SQL DATA
BEGIN
  RETURN IFNULL(p_UserID, '') = '' OR IFNULL(p_StoreID, '') = ''
    OR NOT EXISTS (SELECT 1 FROM `User_Store` WHERE `UserID` = p_UserID)
    OR EXISTS (SELECT 1 FROM `User_Store` WHERE `UserID` = p_UserID AND `StoreID` = p_StoreID);
END$$

-- The actions every voucher procedure shares, on table p_Table whose id, number, date, status,
-- root and store columns are named by p_IdC .. p_StoreC.  p_Kind: all, active, month (of a user:
-- fn_cash_UserStore), key, exist (a current voucher with this number in the month,
-- year and store), newnum (the number of the month, year and store with the highest last four
-- digits; none: no row), period (current vouchers between two days), status, statusroot, delete.
-- p_Cols is the select list (the entity's columns).
CREATE OR REPLACE PROCEDURE `sp_cash_Voucher`(
  p_Kind VARCHAR(20), p_Table VARCHAR(64), p_Cols VARCHAR(2000), p_IdC VARCHAR(64),
  p_NumC VARCHAR(64), p_DateC VARCHAR(64), p_StatusC VARCHAR(64), p_RootC VARCHAR(64),
  p_StoreC VARCHAR(64), p_ID VARCHAR(100), p_Number VARCHAR(100), p_Month INT, p_Year INT,
  p_StoreID VARCHAR(100), p_UserID VARCHAR(100), p_FromDate DATETIME, p_ToDate DATETIME,
  p_RootID VARCHAR(100), p_Status INT)
BEGIN
  DECLARE v_from TEXT DEFAULT CONCAT(' FROM `', p_Table, '` t ');
  DECLARE v_sel TEXT DEFAULT CONCAT('SELECT ', p_Cols, v_from);
  DECLARE v_order TEXT DEFAULT CONCAT(' ORDER BY t.`', p_DateC, '`, t.`', p_NumC, '`');
  DECLARE v_active TEXT DEFAULT CONCAT('WHERE t.`', p_StatusC, '` = 1');
  DECLARE v_month TEXT DEFAULT CONCAT(' AND MONTH(t.`', p_DateC, '`) = ? AND YEAR(t.`', p_DateC, '`) = ?');
  DECLARE v_store TEXT DEFAULT CONCAT(' AND (? IS NULL OR IFNULL(t.`', p_StoreC, '`, '''') = ?)');
  CASE p_Kind
  WHEN 'all' THEN EXECUTE IMMEDIATE CONCAT(v_sel, v_order);
  WHEN 'active' THEN EXECUTE IMMEDIATE CONCAT(v_sel, v_active, v_order);
  WHEN 'month' THEN
    EXECUTE IMMEDIATE CONCAT(v_sel, v_active, v_month, ' AND fn_cash_UserStore(?, t.`', p_StoreC, '`)', v_order)
      USING p_Month, p_Year, p_UserID;
  WHEN 'key' THEN EXECUTE IMMEDIATE CONCAT(v_sel, 'WHERE t.`', p_IdC, '` = ?') USING p_ID;
  WHEN 'exist' THEN
    EXECUTE IMMEDIATE CONCAT('SELECT t.`', p_IdC, '` AS `ID`', v_from, v_active, ' AND t.`', p_NumC, '` = ?', v_month, v_store)
      USING p_Number, p_Month, p_Year, p_StoreID, p_StoreID;
  WHEN 'newnum' THEN
    EXECUTE IMMEDIATE CONCAT('SELECT t.`', p_NumC, '` AS `Number`', v_from, v_active, v_month, v_store,
      ' ORDER BY RIGHT(t.`', p_NumC, '`, 4) DESC LIMIT 1') USING p_Month, p_Year, p_StoreID, p_StoreID;
  WHEN 'period' THEN
    EXECUTE IMMEDIATE CONCAT(v_sel, v_active, ' AND t.`', p_DateC, '` >= DATE(?) AND t.`', p_DateC,
      '` < DATE(?) + INTERVAL 1 DAY', v_order) USING p_FromDate, p_ToDate;
  WHEN 'status' THEN
    EXECUTE IMMEDIATE CONCAT('UPDATE `', p_Table, '` SET `', p_StatusC, '` = ? WHERE `', p_IdC, '` = ?') USING p_Status, p_ID;
  WHEN 'statusroot' THEN
    EXECUTE IMMEDIATE CONCAT('UPDATE `', p_Table, '` SET `', p_StatusC, '` = ? WHERE `', p_RootC, '` = ?') USING p_Status, p_RootID;
  WHEN 'delete' THEN EXECUTE IMMEDIATE CONCAT('DELETE FROM `', p_Table, '` WHERE `', p_IdC, '` = ?') USING p_ID;
  END CASE;
END$$

-- ReceiptBus (CommandText.*): cash receipts.
CREATE OR REPLACE PROCEDURE `spd_Receipt`(
  p_Action VARCHAR(100), p_ID VARCHAR(100), p_Amount DECIMAL(18,2), p_Date DATETIME,
  p_Description VARCHAR(2000), p_Doccument VARCHAR(255), p_Number VARCHAR(100), p_RootID VARCHAR(100),
  p_Status INT, p_CustomerID VARCHAR(100), p_ObjectName VARCHAR(255), p_ObjectAddress VARCHAR(255),
  p_UpdateTime DATETIME, p_UserID VARCHAR(100), p_StoreID VARCHAR(100), p_ExportID VARCHAR(100),
  p_ReceiptType VARCHAR(255), p_IncomeID VARCHAR(100), p_Month INT, p_Year INT,
  p_FromDate DATETIME, p_ToDate DATETIME, p_NewExportID VARCHAR(100))
BEGIN
  DECLARE v_kind VARCHAR(20) DEFAULT CASE p_Action WHEN 'GetAll' THEN 'all' WHEN 'GetAllByStatus' THEN 'active'
    WHEN 'ListByMonthYear' THEN 'month' WHEN 'GetItemByList' THEN 'key' WHEN 'IsExist' THEN 'exist'
    WHEN 'GetNewNum' THEN 'newnum' WHEN 'ListInTimePeriod' THEN 'period' WHEN 'UpdateStatus' THEN 'status'
    WHEN 'UpdateStatusByRoodID' THEN 'statusroot' WHEN 'Delete' THEN 'delete' END;
  IF v_kind IS NOT NULL THEN
    CALL sp_cash_Voucher(v_kind, 'Receipt', 't.*', 'ID', 'Number', 'Date', 'Status', 'RootID', 'StoreID',
      p_ID, p_Number, p_Month, p_Year, p_StoreID, p_UserID, p_FromDate, p_ToDate, p_RootID, p_Status);
  ELSEIF p_Action IN ('AddNew', 'Update', 'Save') THEN
    REPLACE INTO `Receipt` (`ID`, `Number`, `Date`, `CustomerID`, `ObjectName`, `ObjectAddress`, `Description`,
      `Amount`, `Doccument`, `UpdateTime`, `UserID`, `Status`, `RootID`, `StoreID`, `ExportID`, `ReceiptType`, `IncomeID`)
    VALUES (p_ID, p_Number, p_Date, p_CustomerID, p_ObjectName, p_ObjectAddress, p_Description, p_Amount,
      p_Doccument, IFNULL(p_UpdateTime, NOW()), p_UserID, p_Status, p_RootID, p_StoreID, p_ExportID, p_ReceiptType, p_IncomeID);
  ELSEIF p_Action = 'UpdateExportID' THEN
    UPDATE `Receipt` SET `ExportID` = p_NewExportID WHERE `ExportID` = p_ExportID;
  ELSE
    CALL sp_UnknownAction('spd_Receipt', p_Action);
  END IF;
END$$

-- ReceiptBankBus (CommandText.*): bank receipts.
CREATE OR REPLACE PROCEDURE `spd_ReceiptBank`(
  p_Action VARCHAR(100), p_ID VARCHAR(100), p_Amount DECIMAL(18,2), p_Date DATETIME,
  p_Description VARCHAR(2000), p_Doccument VARCHAR(255), p_Number VARCHAR(100), p_RootID VARCHAR(100),
  p_Status INT, p_ObjectID VARCHAR(100), p_ObjectName VARCHAR(255), p_ObjectAddress VARCHAR(255),
  p_UpdateTime DATETIME, p_UserID VARCHAR(100), p_StoreID VARCHAR(100), p_BankID VARCHAR(100),
  p_BankName VARCHAR(255), p_ReceiptBankType INT, p_IncomeID VARCHAR(100), p_ExportID VARCHAR(100),
  p_Month INT, p_Year INT, p_FromDate DATETIME, p_ToDate DATETIME, p_NewExportID VARCHAR(100))
BEGIN
  DECLARE v_kind VARCHAR(20) DEFAULT CASE p_Action WHEN 'GetAll' THEN 'all' WHEN 'GetAllByStatus' THEN 'active'
    WHEN 'ListByMonthYear' THEN 'month' WHEN 'GetItemByList' THEN 'key' WHEN 'IsExist' THEN 'exist'
    WHEN 'GetNewNum' THEN 'newnum' WHEN 'ListInTimePeriod' THEN 'period' WHEN 'UpdateStatus' THEN 'status'
    WHEN 'UpdateStatusByRoodID' THEN 'statusroot' WHEN 'Delete' THEN 'delete' END;
  IF v_kind IS NOT NULL THEN
    CALL sp_cash_Voucher(v_kind, 'ReceiptBank', 't.*', 'ID', 'Number', 'Date', 'Status', 'RootID', 'StoreID',
      p_ID, p_Number, p_Month, p_Year, p_StoreID, p_UserID, p_FromDate, p_ToDate, p_RootID, p_Status);
  ELSEIF p_Action IN ('AddNew', 'Update', 'Save') THEN
    REPLACE INTO `ReceiptBank` (`ID`, `Number`, `StoreID`, `BankID`, `BankName`, `ObjectID`, `ObjectName`,
      `ObjectAddress`, `Description`, `Amount`, `Doccument`, `UpdateTime`, `UserID`, `Status`, `RootID`,
      `ReceiptBankType`, `IncomeID`, `ExportID`, `Date`)
    VALUES (p_ID, p_Number, p_StoreID, p_BankID, p_BankName, p_ObjectID, p_ObjectName, p_ObjectAddress,
      p_Description, p_Amount, p_Doccument, IFNULL(p_UpdateTime, NOW()), p_UserID, p_Status, p_RootID,
      p_ReceiptBankType, p_IncomeID, p_ExportID, p_Date);
  ELSEIF p_Action = 'UpdateExportID' THEN
    UPDATE `ReceiptBank` SET `ExportID` = p_NewExportID WHERE `ExportID` = p_ExportID;
  ELSE
    CALL sp_UnknownAction('spd_ReceiptBank', p_Action);
  END IF;
END$$

-- PaymentBus: cash payments (the table keeps the entity's column names Ph_*, Den_tieger, ...).
CREATE OR REPLACE PROCEDURE `spr_Payment`(
  p_Action VARCHAR(100), p_ID VARCHAR(100), p_Amount DECIMAL(18,2), p_Date DATETIME,
  p_Description VARCHAR(2000), p_Doccument VARCHAR(255), p_Number VARCHAR(100), p_RootID VARCHAR(100),
  p_Status INT, p_VendorID VARCHAR(100), p_ObjectName VARCHAR(255), p_ObjectAddress VARCHAR(255),
  p_IsExpense TINYINT, p_ExpenseID VARCHAR(100), p_UpdateTime DATETIME, p_UserID VARCHAR(100),
  p_PaymentType INT, p_StoreID VARCHAR(100), p_Month INT, p_Year INT, p_FromDate DATETIME, p_ToDate DATETIME)
BEGIN
  DECLARE v_kind VARCHAR(20) DEFAULT CASE p_Action WHEN 'Payment_List' THEN 'all' WHEN 'Payment_ListActive' THEN 'active'
    WHEN 'Payment_ListByMonthYear' THEN 'month' WHEN 'Payment_GetByID' THEN 'key' WHEN 'Payment_isExistNumber' THEN 'exist'
    WHEN 'Payment_getMaxnumber' THEN 'newnum' WHEN 'Payment_ListInTimePeriod' THEN 'period'
    WHEN 'Payment_UpdateStatus' THEN 'status' WHEN 'Payment_Delete' THEN 'delete' END;
  IF v_kind IS NOT NULL THEN
    CALL sp_cash_Voucher(v_kind, 'Payment', 't.*', 'Ph_ID', 'Ph_Number', 'Ph_Date', 'Ph_Status', 'MainID', 'Ph_Store_ID',
      p_ID, p_Number, p_Month, p_Year, p_StoreID, p_UserID, p_FromDate, p_ToDate, p_RootID, p_Status);
  ELSEIF p_Action IN ('Payment_Add', 'Payment_Update', 'Payment_Save') THEN
    REPLACE INTO `Payment` (`Ph_ID`, `Ph_Number`, `Ph_Date`, `Ph_VendorID`, `Den_tieger`, `Ph_ObjectAddress`,
      `Ph_Description`, `Foryo_Amount`, `Ph_Doccument`, `Ph_IsExpense`, `Ph_ExpenseID`, `Ph_Date_Update`, `User_ID`,
      `Ph_Status`, `MainID`, `Ph_Pay_ID`, `Ph_Store_ID`)
    VALUES (p_ID, p_Number, p_Date, p_VendorID, p_ObjectName, p_ObjectAddress, p_Description, p_Amount,
      p_Doccument, IFNULL(p_IsExpense, 0), p_ExpenseID, IFNULL(p_UpdateTime, NOW()), p_UserID, p_Status, p_RootID,
      p_PaymentType, p_StoreID);
  ELSE
    CALL sp_UnknownAction('spr_Payment', p_Action);
  END IF;
END$$

-- PaymentBankBus: bank payments.
CREATE OR REPLACE PROCEDURE `spr_PaymentBank`(
  p_Action VARCHAR(100), p_ID VARCHAR(100), p_Amount DECIMAL(18,2), p_Date DATETIME,
  p_Description VARCHAR(2000), p_Doccument VARCHAR(255), p_Number VARCHAR(100), p_RootID VARCHAR(100),
  p_Status INT, p_ObjectID VARCHAR(100), p_ObjectName VARCHAR(255), p_ObjectAddress VARCHAR(255),
  p_IsExpense TINYINT, p_ExpenseID VARCHAR(100), p_UpdateTime DATETIME, p_UserID VARCHAR(100),
  p_StoreID VARCHAR(100), p_BankID VARCHAR(100), p_BankName VARCHAR(255), p_PaymentBankType VARCHAR(255),
  p_Month INT, p_Year INT, p_FromDate DATETIME, p_ToDate DATETIME)
BEGIN
  DECLARE v_kind VARCHAR(20) DEFAULT CASE p_Action WHEN 'PaymentBank_List' THEN 'all'
    WHEN 'PaymentBank_ListActive' THEN 'active' WHEN 'PaymentBank_ListByMonthYear' THEN 'month'
    WHEN 'PaymentBank_GetByID' THEN 'key' WHEN 'PaymentBank_isExistNumber' THEN 'exist'
    WHEN 'PaymentBank_getMaxnumber' THEN 'newnum' WHEN 'PaymentBank_ListInTimePeriod' THEN 'period'
    WHEN 'PaymentBank_UpdateStatus' THEN 'status' WHEN 'PaymentBank_UpdateStatusByRootID' THEN 'statusroot'
    WHEN 'PaymentBank_Delete' THEN 'delete' END;
  IF v_kind IS NOT NULL THEN
    CALL sp_cash_Voucher(v_kind, 'PaymentBank', 't.*', 'ID', 'Number', 'Date', 'Status', 'RootID', 'StoreID',
      p_ID, p_Number, p_Month, p_Year, p_StoreID, p_UserID, p_FromDate, p_ToDate, p_RootID, p_Status);
  ELSEIF p_Action IN ('PaymentBank_Add', 'PaymentBank_Update', 'PaymentBank_Save') THEN
    REPLACE INTO `PaymentBank` (`ID`, `Number`, `Date`, `StoreID`, `BankID`, `BankName`, `ObjectID`, `ObjectName`,
      `ObjectAddress`, `Description`, `Amount`, `Doccument`, `IsExpense`, `ExpenseID`, `UpdateTime`, `UserID`,
      `Status`, `RootID`, `PaymentBankType`)
    VALUES (p_ID, p_Number, p_Date, p_StoreID, p_BankID, p_BankName, p_ObjectID, p_ObjectName, p_ObjectAddress,
      p_Description, p_Amount, p_Doccument, IFNULL(p_IsExpense, 0), p_ExpenseID, IFNULL(p_UpdateTime, NOW()),
      p_UserID, p_Status, p_RootID, p_PaymentBankType);
  ELSE
    CALL sp_UnknownAction('spr_PaymentBank', p_Action);
  END IF;
END$$

-- AddCashBus (sp_AddCash.*): cash put into the till.
CREATE OR REPLACE PROCEDURE `QL_AddCash_GetAction`(
  p_Action VARCHAR(100), p_ID VARCHAR(100), p_Amount DECIMAL(18,2), p_Date DATETIME,
  p_Description VARCHAR(2000), p_Doccument VARCHAR(255), p_Number VARCHAR(100), p_RootID VARCHAR(100),
  p_Status INT, p_UpdateTime DATETIME, p_UserID VARCHAR(100), p_StoreID VARCHAR(100),
  p_Month INT, p_Year INT, p_FromDate DATETIME, p_ToDate DATETIME)
BEGIN
  DECLARE v_kind VARCHAR(20) DEFAULT CASE p_Action WHEN 'GetList' THEN 'all' WHEN 'GetListActive' THEN 'active'
    WHEN 'ListByMonthYear' THEN 'month' WHEN 'GetItemByKey' THEN 'key' WHEN 'Is_Exist_Number' THEN 'exist'
    WHEN 'GetNewNumber' THEN 'newnum' WHEN 'ListInTimePeriod' THEN 'period' WHEN 'UpdateStatus' THEN 'status'
    WHEN 'Delete' THEN 'delete' END;
  IF v_kind IS NOT NULL THEN
    CALL sp_cash_Voucher(v_kind, 'AddCash', 't.*', 'ID', 'Number', 'Date', 'Status', 'RootID', 'StoreID',
      p_ID, p_Number, p_Month, p_Year, p_StoreID, p_UserID, p_FromDate, p_ToDate, p_RootID, p_Status);
  ELSEIF p_Action IN ('AddNew', 'Update', 'Save') THEN
    REPLACE INTO `AddCash` (`ID`, `Number`, `Date`, `Description`, `Amount`, `Doccument`, `UpdateTime`, `UserID`,
      `Status`, `RootID`, `StoreID`)
    VALUES (p_ID, p_Number, p_Date, p_Description, p_Amount, p_Doccument, IFNULL(p_UpdateTime, NOW()), p_UserID,
      p_Status, p_RootID, p_StoreID);
  ELSE
    CALL sp_UnknownAction('QL_AddCash_GetAction', p_Action);
  END IF;
END$$

-- AddCashInBankBus (sp_AddCashInBank.*): money put into a bank account.
CREATE OR REPLACE PROCEDURE `QL_AddCashInBank_GetAction`(
  p_Action VARCHAR(100), p_ID VARCHAR(100), p_Amount DECIMAL(18,2), p_Date DATETIME,
  p_Description VARCHAR(2000), p_Doccument VARCHAR(255), p_Number VARCHAR(100), p_RootID VARCHAR(100),
  p_Status INT, p_UpdateTime DATETIME, p_UserID VARCHAR(100), p_StoreID VARCHAR(100), p_BankID VARCHAR(100),
  p_BankName VARCHAR(255), p_Month INT, p_Year INT, p_FromDate DATETIME, p_ToDate DATETIME)
BEGIN
  DECLARE v_kind VARCHAR(20) DEFAULT CASE p_Action WHEN 'GetList' THEN 'all' WHEN 'GetListActive' THEN 'active'
    WHEN 'ListByMonthYear' THEN 'month' WHEN 'GetItemByKey' THEN 'key' WHEN 'Is_Exist_Number' THEN 'exist'
    WHEN 'GetNewNumber' THEN 'newnum' WHEN 'ListInTimePeriod' THEN 'period' WHEN 'UpdateStatus' THEN 'status'
    WHEN 'Delete' THEN 'delete' END;
  IF v_kind IS NOT NULL THEN
    CALL sp_cash_Voucher(v_kind, 'AddCashInBank', 't.*', 'ID', 'Number', 'Date', 'Status', 'RootID', 'StoreID',
      p_ID, p_Number, p_Month, p_Year, p_StoreID, p_UserID, p_FromDate, p_ToDate, p_RootID, p_Status);
  ELSEIF p_Action IN ('AddNew', 'Update', 'Save') THEN
    REPLACE INTO `AddCashInBank` (`ID`, `Number`, `Date`, `Description`, `Amount`, `Doccument`, `UpdateTime`,
      `UserID`, `Status`, `RootID`, `StoreID`, `BankID`, `BankName`)
    VALUES (p_ID, p_Number, p_Date, p_Description, p_Amount, p_Doccument, IFNULL(p_UpdateTime, NOW()), p_UserID,
      p_Status, p_RootID, p_StoreID, p_BankID, p_BankName);
  ELSE
    CALL sp_UnknownAction('QL_AddCashInBank_GetAction', p_Action);
  END IF;
END$$

-- IncomeVoucherBus: other income vouchers.
CREATE OR REPLACE PROCEDURE `GetActionIncomeV`(
  p_Action VARCHAR(100), p_ID VARCHAR(100), p_Amount DECIMAL(18,2), p_Date DATETIME,
  p_Description VARCHAR(2000), p_Doccument VARCHAR(255), p_Number VARCHAR(100), p_RootID VARCHAR(100),
  p_Status INT, p_ObjectID VARCHAR(100), p_ObjectName VARCHAR(255), p_ObjectAddress VARCHAR(255),
  p_UpdateTime DATETIME, p_UserID VARCHAR(100), p_IncomeID VARCHAR(100), p_IncomeName VARCHAR(255),
  p_StoreID VARCHAR(100), p_Month INT, p_Year INT, p_FromDate DATETIME, p_ToDate DATETIME)
BEGIN
  DECLARE v_kind VARCHAR(20) DEFAULT CASE p_Action WHEN 'GetAllItem' THEN 'all' WHEN 'ListActive' THEN 'active'
    WHEN 'ListByMonthYear' THEN 'month' WHEN 'GetItemByKey' THEN 'key' WHEN 'IsExistNumber' THEN 'exist'
    WHEN 'GetNewNumberIncomeVoucher' THEN 'newnum' WHEN 'ListInTimePeriod' THEN 'period'
    WHEN 'UpdateStatus' THEN 'status' WHEN 'Delete' THEN 'delete' END;
  IF v_kind IS NOT NULL THEN
    CALL sp_cash_Voucher(v_kind, 'IncomeVoucher', 't.*', 'ID', 'Number', 'Date', 'Status', 'RootID', 'StoreID',
      p_ID, p_Number, p_Month, p_Year, p_StoreID, p_UserID, p_FromDate, p_ToDate, p_RootID, p_Status);
  ELSEIF p_Action IN ('AddNew', 'Update', 'Save') THEN
    REPLACE INTO `IncomeVoucher` (`ID`, `Amount`, `Date`, `Description`, `Doccument`, `Number`, `RootID`, `Status`,
      `ObjectID`, `ObjectName`, `ObjectAddress`, `UpdateTime`, `UserID`, `IncomeID`, `IncomeName`, `StoreID`)
    VALUES (p_ID, p_Amount, p_Date, p_Description, p_Doccument, p_Number, p_RootID, p_Status, p_ObjectID,
      p_ObjectName, p_ObjectAddress, IFNULL(p_UpdateTime, NOW()), p_UserID, p_IncomeID, p_IncomeName, p_StoreID);
  ELSE
    CALL sp_UnknownAction('GetActionIncomeV', p_Action);
  END IF;
END$$

-- AddDebitCustomerBus (MyConst.*): a customer's debt raised by hand.
CREATE OR REPLACE PROCEDURE `QL_AddDebitCustomer_GetAction`(
  p_Action VARCHAR(100), p_ID VARCHAR(100), p_Amount DECIMAL(18,2), p_Date DATETIME,
  p_Description VARCHAR(2000), p_Doccument VARCHAR(255), p_Number VARCHAR(100), p_RootID VARCHAR(100),
  p_Status INT, p_CustomerID VARCHAR(100), p_ObjectName VARCHAR(255), p_ObjectAddress VARCHAR(255),
  p_UpdateTime DATETIME, p_UserID VARCHAR(100), p_StoreID VARCHAR(100),
  p_Month INT, p_Year INT, p_FromDate DATETIME, p_ToDate DATETIME)
BEGIN
  DECLARE v_kind VARCHAR(20) DEFAULT CASE p_Action WHEN 'GET_ACTION' THEN 'all' WHEN 'GET_LIST_STATUS' THEN 'active'
    WHEN 'LIST_BY_MONTH_YEAR' THEN 'month' WHEN 'GET_ITEM_BY_KEY' THEN 'key' WHEN 'ExistNumber' THEN 'exist'
    WHEN 'GET_NEW_NUMBER' THEN 'newnum' WHEN 'LIST_IN_TIME_PERIOD' THEN 'period' WHEN 'UPDATE_STATUS' THEN 'status'
    WHEN 'DELETE' THEN 'delete' END;
  IF v_kind IS NOT NULL THEN
    CALL sp_cash_Voucher(v_kind, 'AddDebitCustomer', 't.*', 'ID', 'Number', 'Date', 'Status', 'RootID', 'StoreID',
      p_ID, p_Number, p_Month, p_Year, p_StoreID, p_UserID, p_FromDate, p_ToDate, p_RootID, p_Status);
  ELSEIF p_Action IN ('ADD_NEW', 'UPDATE', 'SAVE') THEN
    REPLACE INTO `AddDebitCustomer` (`ID`, `Number`, `Date`, `CustomerID`, `ObjectName`, `ObjectAddress`,
      `Description`, `Amount`, `Doccument`, `UpdateTime`, `UserID`, `Status`, `RootID`, `StoreID`)
    VALUES (p_ID, p_Number, p_Date, p_CustomerID, p_ObjectName, p_ObjectAddress, p_Description, p_Amount,
      p_Doccument, IFNULL(p_UpdateTime, NOW()), p_UserID, p_Status, p_RootID, p_StoreID);
  ELSE
    CALL sp_UnknownAction('QL_AddDebitCustomer_GetAction', p_Action);
  END IF;
END$$

-- AddDebitEmployeeBus (MyConst.*): what the company owes an employee, raised by hand.
CREATE OR REPLACE PROCEDURE `QL_AddDebitEmployee_GetAction`(
  p_Action VARCHAR(100), p_ID VARCHAR(100), p_Amount DECIMAL(18,2), p_Date DATETIME,
  p_Description VARCHAR(2000), p_Doccument VARCHAR(255), p_Number VARCHAR(100), p_RootID VARCHAR(100),
  p_Status INT, p_ObjectID VARCHAR(100), p_ObjectName VARCHAR(255), p_ObjectAddress VARCHAR(255),
  p_UpdateTime DATETIME, p_UserID VARCHAR(100), p_StoreID VARCHAR(100),
  p_Month INT, p_Year INT, p_FromDate DATETIME, p_ToDate DATETIME)
BEGIN
  DECLARE v_kind VARCHAR(20) DEFAULT CASE p_Action WHEN 'GET_ACTION' THEN 'all' WHEN 'GET_LIST_STATUS' THEN 'active'
    WHEN 'LIST_BY_MONTH_YEAR' THEN 'month' WHEN 'GET_ITEM_BY_KEY' THEN 'key' WHEN 'ExistNumber' THEN 'exist'
    WHEN 'GET_NEW_NUMBER' THEN 'newnum' WHEN 'LIST_IN_TIME_PERIOD' THEN 'period' WHEN 'UPDATE_STATUS' THEN 'status'
    WHEN 'DELETE' THEN 'delete' END;
  IF v_kind IS NOT NULL THEN
    CALL sp_cash_Voucher(v_kind, 'AddDebitEmployee', 't.*', 'ID', 'number', 'date', 'status', 'rootID', 'storeID',
      p_ID, p_Number, p_Month, p_Year, p_StoreID, p_UserID, p_FromDate, p_ToDate, p_RootID, p_Status);
  ELSEIF p_Action IN ('ADD_NEW', 'UPDATE', 'SAVE') THEN
    REPLACE INTO `AddDebitEmployee` (`ID`, `number`, `date`, `objectID`, `objectName`, `objectAddress`,
      `description`, `amount`, `doccument`, `updateTime`, `userID`, `status`, `rootID`, `storeID`)
    VALUES (p_ID, p_Number, p_Date, p_ObjectID, p_ObjectName, p_ObjectAddress, p_Description, p_Amount,
      p_Doccument, IFNULL(p_UpdateTime, NOW()), p_UserID, p_Status, p_RootID, p_StoreID);
  ELSE
    CALL sp_UnknownAction('QL_AddDebitEmployee_GetAction', p_Action);
  END IF;
END$$

-- AddDebitVendorBus: what the company owes a vendor, raised by hand.  ListByMonthYear sends
-- @MONTH_ and @YEAR_, the other actions @month and @year.
CREATE OR REPLACE PROCEDURE `proc_AddDebitVendor`(
  p_Action VARCHAR(100), p_ID VARCHAR(100), p_Amount DECIMAL(18,2), p_Date DATETIME,
  p_Description VARCHAR(2000), p_Doccument VARCHAR(255), p_Number VARCHAR(100), p_RootID VARCHAR(100),
  p_Status INT, p_VendorID VARCHAR(100), p_ObjectName VARCHAR(255), p_ObjectAddress VARCHAR(255),
  p_UpdateTime DATETIME, p_UserID VARCHAR(100), p_StoreID VARCHAR(100), p_ExpenseID VARCHAR(100),
  p_month INT, p_year INT, p_MONTH_ INT, p_YEAR_ INT, p_FromDate DATETIME, p_ToDate DATETIME)
BEGIN
  DECLARE v_kind VARCHAR(20) DEFAULT CASE p_Action WHEN 'Account_GetAddDebitVendor' THEN 'all'
    WHEN 'Account_GetListAddDebitVendorActive' THEN 'active' WHEN 'Account_GetListAddDebitVendorByMonthYear' THEN 'month'
    WHEN 'Account_GetAddDebitVendorByKey' THEN 'key' WHEN 'Account_ExistAddDebitVendorNumber' THEN 'exist'
    WHEN 'Account_GetNewNumberAddDebitVendor' THEN 'newnum' WHEN 'Account_GetAddDebitVendorInTimePeriod' THEN 'period'
    WHEN 'Account_UpdateAddDebitVendorStatus' THEN 'status' WHEN 'Account_DeleteAddDebitVendor' THEN 'delete' END;
  IF v_kind IS NOT NULL THEN
    CALL sp_cash_Voucher(v_kind, 'AddDebitVendor', 't.*', 'ID', 'number', 'date', 'status', 'rootID', 'storeID',
      p_ID, p_Number, IFNULL(p_MONTH_, p_month), IFNULL(p_YEAR_, p_year), p_StoreID, p_UserID, p_FromDate, p_ToDate,
      p_RootID, p_Status);
  ELSEIF p_Action IN ('Account_InsertAddDebitVendor', 'Account_UpdateAddDebitVendor', 'Account_SaveAddDebitVendor') THEN
    REPLACE INTO `AddDebitVendor` (`ID`, `number`, `date`, `vendorID`, `objectName`, `objectAddress`, `description`,
      `amount`, `doccument`, `updateTime`, `userID`, `status`, `rootID`, `storeID`, `expenseID`)
    VALUES (p_ID, p_Number, p_Date, p_VendorID, p_ObjectName, p_ObjectAddress, p_Description, p_Amount, p_Doccument,
      IFNULL(p_UpdateTime, NOW()), p_UserID, p_Status, p_RootID, p_StoreID, p_ExpenseID);
  ELSE
    CALL sp_UnknownAction('proc_AddDebitVendor', p_Action);
  END IF;
END$$

-- Opening balances by customer (ReceivableBalance) or vendor (PayableBalance), year and store:
-- OpenDebit = the balance owed (by the customer / to the vendor), OpenCredit = paid in advance;
-- DebitMM / CreditMM = what raised / lowered it in month MM (filled by the month close).
-- p_Kind: all, key, save (AddNew, Update, Save: the row of the key is replaced), delete, list (every
-- customer or vendor p_Obj with his balances of the year, summed over the stores, or of store
-- p_StoreID when p_ByStore; p_IdLike / p_NameLike narrow it).  p_Extra adds columns to the list.
CREATE OR REPLACE PROCEDURE `sp_cash_Balance`(
  p_Kind VARCHAR(20), p_Table VARCHAR(64), p_KeyC VARCHAR(64), p_Obj VARCHAR(64), p_Extra VARCHAR(500),
  p_ID VARCHAR(100), p_Year INT, p_StoreID VARCHAR(100), p_ByStore TINYINT, p_IdLike VARCHAR(255),
  p_NameLike VARCHAR(255), p_OpenDebit DECIMAL(18,2), p_OpenCredit DECIMAL(18,2),
  p_D01 DECIMAL(18,2), p_D02 DECIMAL(18,2), p_D03 DECIMAL(18,2), p_D04 DECIMAL(18,2), p_D05 DECIMAL(18,2),
  p_D06 DECIMAL(18,2), p_D07 DECIMAL(18,2), p_D08 DECIMAL(18,2), p_D09 DECIMAL(18,2), p_D10 DECIMAL(18,2),
  p_D11 DECIMAL(18,2), p_D12 DECIMAL(18,2), p_C01 DECIMAL(18,2), p_C02 DECIMAL(18,2), p_C03 DECIMAL(18,2),
  p_C04 DECIMAL(18,2), p_C05 DECIMAL(18,2), p_C06 DECIMAL(18,2), p_C07 DECIMAL(18,2), p_C08 DECIMAL(18,2),
  p_C09 DECIMAL(18,2), p_C10 DECIMAL(18,2), p_C11 DECIMAL(18,2), p_C12 DECIMAL(18,2))
BEGIN
  DECLARE v_key TEXT DEFAULT CONCAT(' WHERE `', p_KeyC, '` = ? AND `Year` = ? AND IFNULL(`StoreID`, '''') = IFNULL(?, '''')');
  CASE p_Kind
  WHEN 'all' THEN EXECUTE IMMEDIATE CONCAT('SELECT * FROM `', p_Table, '` ORDER BY `Year`, `', p_KeyC, '`, `StoreID`');
  WHEN 'key' THEN EXECUTE IMMEDIATE CONCAT('SELECT * FROM `', p_Table, '`', v_key) USING p_ID, p_Year, p_StoreID;
  WHEN 'delete' THEN EXECUTE IMMEDIATE CONCAT('DELETE FROM `', p_Table, '`', v_key) USING p_ID, p_Year, p_StoreID;
  WHEN 'save' THEN
    EXECUTE IMMEDIATE CONCAT('DELETE FROM `', p_Table, '`', v_key) USING p_ID, p_Year, p_StoreID;
    EXECUTE IMMEDIATE CONCAT('INSERT INTO `', p_Table, '` VALUES (', REPEAT('?, ', 28), '?)')
      USING p_ID, p_Year, IFNULL(p_StoreID, ''), p_OpenDebit, p_OpenCredit, p_D01, p_D02, p_D03, p_D04, p_D05, p_D06,
        p_D07, p_D08, p_D09, p_D10, p_D11, p_D12, p_C01, p_C02, p_C03, p_C04, p_C05, p_C06, p_C07, p_C08, p_C09,
        p_C10, p_C11, p_C12;
  WHEN 'list' THEN
    EXECUTE IMMEDIATE CONCAT('SELECT o.`ID` AS `', p_KeyC, '`, o.`Name`, ? AS `Year`, ',
      'SUM(b.`OpenDebit`) AS `OpenDebit`, SUM(b.`OpenCredit`) AS `OpenCredit`', p_Extra,
      ' FROM `', p_Obj, '` o LEFT JOIN `', p_Table, '` b ON b.`', p_KeyC, '` = o.`ID` AND b.`Year` = ?',
      ' AND (? = 0 OR IFNULL(b.`StoreID`, '''') = IFNULL(?, ''''))',
      ' WHERE o.`ID` LIKE CONCAT(''%'', ?, ''%'') AND IFNULL(o.`Name`, '''') LIKE CONCAT(''%'', ?, ''%'')',
      ' GROUP BY o.`ID`, o.`Name` ORDER BY o.`ID`')
      USING p_Year, p_Year, IFNULL(p_ByStore, 0), p_StoreID, IFNULL(p_IdLike, ''), IFNULL(p_NameLike, '');
  END CASE;
END$$

-- ReceivableBalanceBus (CommandText.*): customers' opening balances.  The lists give CustomerID,
-- Name, OpenDebit, OpenCredit and, under the names frmReceivableBalance's grid binds,
-- ReceivableBalance and ReceivedInAdvance.
CREATE OR REPLACE PROCEDURE `spd_ReceivableBalance`(
  p_Action VARCHAR(100), p_StoreID VARCHAR(100), p_CustomerID VARCHAR(100), p_Year INT,
  p_OpenDebit DECIMAL(18,2), p_OpenCredit DECIMAL(18,2),
  p_Debit01 DECIMAL(18,2), p_Debit02 DECIMAL(18,2), p_Debit03 DECIMAL(18,2), p_Debit04 DECIMAL(18,2),
  p_Debit05 DECIMAL(18,2), p_Debit06 DECIMAL(18,2), p_Debit07 DECIMAL(18,2), p_Debit08 DECIMAL(18,2),
  p_Debit09 DECIMAL(18,2), p_Debit10 DECIMAL(18,2), p_Debit11 DECIMAL(18,2), p_Debit12 DECIMAL(18,2),
  p_Credit01 DECIMAL(18,2), p_Credit02 DECIMAL(18,2), p_Credit03 DECIMAL(18,2), p_Credit04 DECIMAL(18,2),
  p_Credit05 DECIMAL(18,2), p_Credit06 DECIMAL(18,2), p_Credit07 DECIMAL(18,2), p_Credit08 DECIMAL(18,2),
  p_Credit09 DECIMAL(18,2), p_Credit10 DECIMAL(18,2), p_Credit11 DECIMAL(18,2), p_Credit12 DECIMAL(18,2),
  p_UserID VARCHAR(100), p_StrSearch VARCHAR(255))
BEGIN
  DECLARE v_kind VARCHAR(20) DEFAULT CASE p_Action WHEN 'GetAll' THEN 'all' WHEN 'GetItemByList' THEN 'key'
    WHEN 'AddNew' THEN 'save' WHEN 'Update' THEN 'save' WHEN 'Save' THEN 'save' WHEN 'Delete' THEN 'delete'
    WHEN 'ListByYear' THEN 'list' WHEN 'SearchByID' THEN 'list' WHEN 'SearchByName' THEN 'list'
    WHEN 'listByYear_StoreID' THEN 'list' END;
  IF v_kind IS NULL THEN
    CALL sp_UnknownAction('spd_ReceivableBalance', p_Action);
  ELSE
    CALL sp_cash_Balance(v_kind, 'ReceivableBalance', 'CustomerID', 'Customer',
      ', SUM(b.`OpenDebit`) AS `ReceivableBalance`, SUM(b.`OpenCredit`) AS `ReceivedInAdvance`',
      p_CustomerID, p_Year, p_StoreID, p_Action IN ('listByYear_StoreID', 'SearchByID', 'SearchByName'),
      IF(p_Action = 'SearchByID', p_StrSearch, NULL),
      IF(p_Action = 'SearchByName', p_StrSearch, NULL), p_OpenDebit, p_OpenCredit, p_Debit01, p_Debit02, p_Debit03,
      p_Debit04, p_Debit05, p_Debit06, p_Debit07, p_Debit08, p_Debit09, p_Debit10, p_Debit11, p_Debit12, p_Credit01,
      p_Credit02, p_Credit03, p_Credit04, p_Credit05, p_Credit06, p_Credit07, p_Credit08, p_Credit09, p_Credit10,
      p_Credit11, p_Credit12);
  END IF;
END$$

-- PayableBalanceBus: vendors' opening balances (lists: VendorID, Name, OpenDebit, OpenCredit).
CREATE OR REPLACE PROCEDURE `spr_PayableBalance`(
  p_Action VARCHAR(100), p_StoreID VARCHAR(100), p_VendorID VARCHAR(100), p_Year INT,
  p_OpenDebit DECIMAL(18,2), p_OpenCredit DECIMAL(18,2),
  p_Debit01 DECIMAL(18,2), p_Debit02 DECIMAL(18,2), p_Debit03 DECIMAL(18,2), p_Debit04 DECIMAL(18,2),
  p_Debit05 DECIMAL(18,2), p_Debit06 DECIMAL(18,2), p_Debit07 DECIMAL(18,2), p_Debit08 DECIMAL(18,2),
  p_Debit09 DECIMAL(18,2), p_Debit10 DECIMAL(18,2), p_Debit11 DECIMAL(18,2), p_Debit12 DECIMAL(18,2),
  p_Credit01 DECIMAL(18,2), p_Credit02 DECIMAL(18,2), p_Credit03 DECIMAL(18,2), p_Credit04 DECIMAL(18,2),
  p_Credit05 DECIMAL(18,2), p_Credit06 DECIMAL(18,2), p_Credit07 DECIMAL(18,2), p_Credit08 DECIMAL(18,2),
  p_Credit09 DECIMAL(18,2), p_Credit10 DECIMAL(18,2), p_Credit11 DECIMAL(18,2), p_Credit12 DECIMAL(18,2),
  p_UserID VARCHAR(100), p_StrSearch VARCHAR(255))
BEGIN
  DECLARE v_kind VARCHAR(20) DEFAULT CASE p_Action WHEN 'PayableBalance_List' THEN 'all'
    WHEN 'PayableBalance_ItemByKey' THEN 'key' WHEN 'PayableBalance_AddNew' THEN 'save'
    WHEN 'PayableBalance_Update' THEN 'save' WHEN 'PayableBalance_Save' THEN 'save'
    WHEN 'PayableBalance_Delete' THEN 'delete' WHEN 'PayableBalance_ListByYear' THEN 'list'
    WHEN 'PayableBalance_SearchByID' THEN 'list' WHEN 'PayableBalance_SearchByName' THEN 'list'
    WHEN 'PayableBalance_ListByYear_StoreID' THEN 'list' END;
  IF v_kind IS NULL THEN
    CALL sp_UnknownAction('spr_PayableBalance', p_Action);
  ELSE
    CALL sp_cash_Balance(v_kind, 'PayableBalance', 'VendorID', 'Vendor', '',
      p_VendorID, p_Year, p_StoreID,
      p_Action IN ('PayableBalance_ListByYear_StoreID', 'PayableBalance_SearchByID', 'PayableBalance_SearchByName'),
      IF(p_Action = 'PayableBalance_SearchByID', p_StrSearch, NULL),
      IF(p_Action = 'PayableBalance_SearchByName', p_StrSearch, NULL), p_OpenDebit, p_OpenCredit, p_Debit01,
      p_Debit02, p_Debit03, p_Debit04, p_Debit05, p_Debit06, p_Debit07, p_Debit08, p_Debit09, p_Debit10, p_Debit11,
      p_Debit12, p_Credit01, p_Credit02, p_Credit03, p_Credit04, p_Credit05, p_Credit06, p_Credit07, p_Credit08,
      p_Credit09, p_Credit10, p_Credit11, p_Credit12);
  END IF;
END$$

DELIMITER ;

-- What raises (Debit) and lowers (Credit) a customer's debt, from the current vouchers: a sale
-- (its lines' Amount + TaxAmount, less its discount; what it received at once lowers it), a sale
-- return entered as debt (isDebit), a debt raised by hand, a payment to the customer, a receipt
-- from him (cash and bank).
CREATE OR REPLACE VIEW `vw_cash_Receivable` AS
SELECT 'Export' AS `VoucherType`, e.`ID` AS `VoucherID`, e.`CustomerID` AS `ObjectID`, e.`StoreID`, e.`Date`,
       e.`UpdateTime`, IFNULL((SELECT SUM(IFNULL(d.`Amount`, 0) + IFNULL(d.`TaxAmount`, 0)) FROM `ExportDetail` d
                               WHERE d.`ExportID` = e.`ID`), 0) - IFNULL(e.`DiscountAmount`, 0) AS `Debit`,
       IFNULL(e.`ReceivedAmount`, 0) AS `Credit`
FROM `Export` e WHERE e.`Status` = 1
UNION ALL
SELECT 'SaleReturn', s.`ID`, s.`objectID`, s.`storeID`, s.`date`, s.`updateTime`, 0,
       IFNULL((SELECT SUM(IFNULL(d.`Amount`, 0) + IFNULL(d.`TaxAmount`, 0)) FROM `SaleReturnDetail` d
               WHERE d.`SaleReturnID` = s.`ID`), 0)
FROM `SaleReturn` s WHERE s.`status` = 1 AND s.`isDebit` = 1
UNION ALL
SELECT 'AddDebitCustomer', `ID`, `CustomerID`, `StoreID`, `Date`, `UpdateTime`, IFNULL(`Amount`, 0), 0
FROM `AddDebitCustomer` WHERE `Status` = 1
UNION ALL
SELECT 'Payment', `Ph_ID`, `Ph_VendorID`, `Ph_Store_ID`, `Ph_Date`, `Ph_Date_Update`, IFNULL(`Foryo_Amount`, 0), 0
FROM `Payment` WHERE `Ph_Status` = 1 AND `Ph_Pay_ID` = 2
UNION ALL
SELECT 'PaymentBank', `ID`, `ObjectID`, `StoreID`, `Date`, `UpdateTime`, IFNULL(`Amount`, 0), 0
FROM `PaymentBank` WHERE `Status` = 1 AND `PaymentBankType` = '3'
UNION ALL
SELECT 'Receipt', `ID`, `CustomerID`, `StoreID`, `Date`, `UpdateTime`, 0, IFNULL(`Amount`, 0)
FROM `Receipt` WHERE `Status` = 1 AND `ReceiptType` = '1'
UNION ALL
SELECT 'ReceiptBank', `ID`, `ObjectID`, `StoreID`, `Date`, `UpdateTime`, 0, IFNULL(`Amount`, 0)
FROM `ReceiptBank` WHERE `Status` = 1 AND `ReceiptBankType` = 1;

-- What raises (Debit) and lowers (Credit) what the company owes a vendor: a purchase (its lines'
-- Amount + TaxAmount), a debt raised by hand, a receipt from the vendor; a payment to him (cash
-- and bank), goods returned to him.
CREATE OR REPLACE VIEW `vw_cash_Payable` AS
SELECT 'Import' AS `VoucherType`, i.`ID` AS `VoucherID`, i.`ObjectID`, i.`StoreID`, i.`Date`, i.`UpdateTime`,
       IFNULL((SELECT SUM(IFNULL(d.`Amount`, 0) + IFNULL(d.`TaxAmount`, 0)) FROM `ImportDetail` d
               WHERE d.`ImportID` = i.`ID`), 0) AS `Debit`, 0 AS `Credit`
FROM `Import` i WHERE i.`Status` = 1
UNION ALL
SELECT 'AddDebitVendor', `ID`, `vendorID`, `storeID`, `date`, `updateTime`, IFNULL(`amount`, 0), 0
FROM `AddDebitVendor` WHERE `status` = 1
UNION ALL
SELECT 'Receipt', `ID`, `CustomerID`, `StoreID`, `Date`, `UpdateTime`, IFNULL(`Amount`, 0), 0
FROM `Receipt` WHERE `Status` = 1 AND `ReceiptType` = '3'
UNION ALL
SELECT 'ReceiptBank', `ID`, `ObjectID`, `StoreID`, `Date`, `UpdateTime`, IFNULL(`Amount`, 0), 0
FROM `ReceiptBank` WHERE `Status` = 1 AND `ReceiptBankType` = 3
UNION ALL
SELECT 'Payment', `Ph_ID`, `Ph_VendorID`, `Ph_Store_ID`, `Ph_Date`, `Ph_Date_Update`, 0, IFNULL(`Foryo_Amount`, 0)
FROM `Payment` WHERE `Ph_Status` = 1 AND `Ph_Pay_ID` = 1
UNION ALL
SELECT 'PaymentBank', `ID`, `ObjectID`, `StoreID`, `Date`, `UpdateTime`, 0, IFNULL(`Amount`, 0)
FROM `PaymentBank` WHERE `Status` = 1 AND `PaymentBankType` = '1'
UNION ALL
SELECT 'ExportVendor', x.`ID`, x.`ObjectID`, x.`StoreID`, x.`Date`, x.`UpdateTime`, 0,
       IFNULL((SELECT SUM(IFNULL(d.`Amount`, 0) + IFNULL(d.`TaxAmount`, 0)) FROM `ExportVendorDetail` d
               WHERE d.`ExportVendorID` = x.`ID`), 0)
FROM `ExportVendor` x WHERE x.`Status` = 1;

-- What the company owes an employee: raised by hand and by a receipt from him, lowered by a
-- payment to him (cash and bank).
CREATE OR REPLACE VIEW `vw_cash_Employee` AS
SELECT 'AddDebitEmployee' AS `VoucherType`, `ID` AS `VoucherID`, `objectID` AS `ObjectID`, `storeID` AS `StoreID`,
       `date` AS `Date`, `updateTime` AS `UpdateTime`, IFNULL(`amount`, 0) AS `Debit`, 0 AS `Credit`
FROM `AddDebitEmployee` WHERE `status` = 1
UNION ALL
SELECT 'Receipt', `ID`, `CustomerID`, `StoreID`, `Date`, `UpdateTime`, IFNULL(`Amount`, 0), 0
FROM `Receipt` WHERE `Status` = 1 AND `ReceiptType` = '2'
UNION ALL
SELECT 'ReceiptBank', `ID`, `ObjectID`, `StoreID`, `Date`, `UpdateTime`, IFNULL(`Amount`, 0), 0
FROM `ReceiptBank` WHERE `Status` = 1 AND `ReceiptBankType` = 2
UNION ALL
SELECT 'Payment', `Ph_ID`, `Ph_VendorID`, `Ph_Store_ID`, `Ph_Date`, `Ph_Date_Update`, 0, IFNULL(`Foryo_Amount`, 0)
FROM `Payment` WHERE `Ph_Status` = 1 AND `Ph_Pay_ID` = 4
UNION ALL
SELECT 'PaymentBank', `ID`, `ObjectID`, `StoreID`, `Date`, `UpdateTime`, 0, IFNULL(`Amount`, 0)
FROM `PaymentBank` WHERE `Status` = 1 AND `PaymentBankType` = '4';

DELIMITER $$

-- The debt of a customer (p_Kind 'R'), vendor ('P') or employee ('E') at the end of day p_Date:
-- the opening balance of the latest year up to p_Date's year that has one, plus the movements from
-- the 1st of January of that year (all movements when there is none; employees have none).
CREATE OR REPLACE FUNCTION `fn_cash_Debt`(p_Kind CHAR(1), p_ID VARCHAR(100), p_Date DATETIME)
RETURNS DECIMAL(18,2) READS SQL DATA
BEGIN
  DECLARE v_to DATETIME DEFAULT DATE(IFNULL(p_Date, NOW())) + INTERVAL 1 DAY;
  DECLARE v_year INT;
  DECLARE v_open, v_moved DECIMAL(18,2);
  IF p_Kind = 'R' THEN
    SELECT MAX(`Year`) INTO v_year FROM `ReceivableBalance` WHERE `CustomerID` = p_ID AND `Year` <= YEAR(p_Date);
    SELECT SUM(IFNULL(`OpenDebit`, 0) - IFNULL(`OpenCredit`, 0)) INTO v_open FROM `ReceivableBalance`
    WHERE `CustomerID` = p_ID AND `Year` = v_year;
    SELECT SUM(`Debit` - `Credit`) INTO v_moved FROM `vw_cash_Receivable`
    WHERE `ObjectID` = p_ID AND `Date` < v_to AND `Date` >= IFNULL(MAKEDATE(v_year, 1), '1000-01-01');
  ELSEIF p_Kind = 'P' THEN
    SELECT MAX(`Year`) INTO v_year FROM `PayableBalance` WHERE `VendorID` = p_ID AND `Year` <= YEAR(p_Date);
    SELECT SUM(IFNULL(`OpenDebit`, 0) - IFNULL(`OpenCredit`, 0)) INTO v_open FROM `PayableBalance`
    WHERE `VendorID` = p_ID AND `Year` = v_year;
    SELECT SUM(`Debit` - `Credit`) INTO v_moved FROM `vw_cash_Payable`
    WHERE `ObjectID` = p_ID AND `Date` < v_to AND `Date` >= IFNULL(MAKEDATE(v_year, 1), '1000-01-01');
  ELSE
    SELECT SUM(`Debit` - `Credit`) INTO v_moved FROM `vw_cash_Employee` WHERE `ObjectID` = p_ID AND `Date` < v_to;
  END IF;
  RETURN IFNULL(v_open, 0) + IFNULL(v_moved, 0);
END$$

-- Month close of the receivables ('R') or payables ('P'): Debit/Credit of month p_month of year
-- p_year from the movements, for every customer/vendor and store (a row is added for one that has
-- movements and no row yet).
CREATE OR REPLACE PROCEDURE `sp_cash_CloseDebt`(p_Kind CHAR(1), p_month INT, p_year INT)
BEGIN
  DECLARE v_tbl VARCHAR(64) DEFAULT IF(p_Kind = 'R', 'ReceivableBalance', 'PayableBalance');
  DECLARE v_key VARCHAR(64) DEFAULT IF(p_Kind = 'R', 'CustomerID', 'VendorID');
  DECLARE v_vw VARCHAR(64) DEFAULT IF(p_Kind = 'R', 'vw_cash_Receivable', 'vw_cash_Payable');
  DECLARE v_m CHAR(2) DEFAULT LPAD(p_month, 2, '0');
  DECLARE v_sum TEXT DEFAULT CONCAT(' FROM `', v_vw, '` v WHERE v.`ObjectID` = b.`', v_key,
    '` AND IFNULL(v.`StoreID`, '''') = IFNULL(b.`StoreID`, '''') AND YEAR(v.`Date`) = b.`Year` AND MONTH(v.`Date`) = ?), 0)');
  EXECUTE IMMEDIATE CONCAT('INSERT INTO `', v_tbl, '` (`', v_key, '`, `Year`, `StoreID`, `OpenDebit`, `OpenCredit`) ',
    'SELECT DISTINCT v.`ObjectID`, ?, IFNULL(v.`StoreID`, ''''), 0, 0 FROM `', v_vw, '` v ',
    'WHERE YEAR(v.`Date`) = ? AND MONTH(v.`Date`) = ? AND IFNULL(v.`ObjectID`, '''') <> '''' AND NOT EXISTS ',
    '(SELECT 1 FROM `', v_tbl, '` b WHERE b.`', v_key, '` = v.`ObjectID` AND b.`Year` = ? ',
    'AND IFNULL(b.`StoreID`, '''') = IFNULL(v.`StoreID`, ''''))') USING p_year, p_year, p_month, p_year;
  EXECUTE IMMEDIATE CONCAT('UPDATE `', v_tbl, '` b SET b.`Debit', v_m, '` = IFNULL((SELECT SUM(v.`Debit`)', v_sum,
    ', b.`Credit', v_m, '` = IFNULL((SELECT SUM(v.`Credit`)', v_sum, ' WHERE b.`Year` = ?') USING p_month, p_month, p_year;
END$$

-- Month close of the stock (Inventories): QtyMM, Qty2MM and AmtMM of month p_month = the net
-- movement (in less out) of every store, product and code in that month (vw_StockMovement,
-- 20_vouchers.sql); a row is added for one that moved and has no row yet.
CREATE OR REPLACE PROCEDURE `sp_cash_CloseStock`(p_month INT, p_year INT)
BEGIN
  DECLARE v_m CHAR(2) DEFAULT LPAD(p_month, 2, '0');
  DECLARE v_sum TEXT DEFAULT ' FROM `vw_StockMovement` v WHERE v.`StoreID` = i.`StoreID` AND v.`ProductID` = i.`ProductID`
    AND v.`Code` = IFNULL(i.`Code`, '''') AND YEAR(v.`VoucherDate`) = i.`Year` AND MONTH(v.`VoucherDate`) = ?), 0)';
  INSERT INTO `Inventories` (`StoreID`, `ProductID`, `Year`, `Code`, `OpenQty`, `OpenQty2`, `OpenAmt`)
  SELECT DISTINCT v.`StoreID`, v.`ProductID`, p_year, v.`Code`, 0, 0, 0 FROM `vw_StockMovement` v
  WHERE YEAR(v.`VoucherDate`) = p_year AND MONTH(v.`VoucherDate`) = p_month AND NOT EXISTS
    (SELECT 1 FROM `Inventories` i WHERE i.`StoreID` = v.`StoreID` AND i.`ProductID` = v.`ProductID`
     AND i.`Year` = p_year AND IFNULL(i.`Code`, '') = v.`Code`);
  EXECUTE IMMEDIATE CONCAT('UPDATE `Inventories` i SET i.`Qty', v_m, '` = IFNULL((SELECT SUM(v.`Direction` * v.`Quantity`)',
    v_sum, ', i.`Qty2', v_m, '` = IFNULL((SELECT SUM(v.`Direction` * v.`Quantity2`)', v_sum,
    ', i.`Amt', v_m, '` = IFNULL((SELECT SUM(v.`Direction` * v.`Amount`)', v_sum, ' WHERE i.`Year` = ?')
    USING p_month, p_month, p_month, p_year;
END$$

-- Balances to the next month: the month close of receivables, payables and stock.
CREATE OR REPLACE PROCEDURE `sp_cash_CloseMonth`(p_month INT, p_year INT)
BEGIN
  CALL sp_cash_CloseDebt('R', p_month, p_year);
  CALL sp_cash_CloseDebt('P', p_month, p_year);
  CALL sp_cash_CloseStock(p_month, p_year);
END$$

-- Balances to the next year: the twelve month closes of p_year, then the opening of p_year + 1 =
-- the closing of p_year (OpenDebit when owed, OpenCredit when paid in advance; stock: OpenQty,
-- OpenQty2, OpenAmt), for every row of p_year (rows of p_year + 1 are added where missing).
CREATE OR REPLACE PROCEDURE `sp_cash_CarryYear`(p_year INT)
BEGIN
  DECLARE v_m INT DEFAULT 1;
  DECLARE v_d, v_c, v_q, v_q2, v_a TEXT DEFAULT '';
  WHILE v_m <= 12 DO
    CALL sp_cash_CloseMonth(v_m, p_year);
    SET v_d = CONCAT(v_d, ' + IFNULL(`Debit', LPAD(v_m, 2, '0'), '`, 0)'),
        v_c = CONCAT(v_c, ' - IFNULL(`Credit', LPAD(v_m, 2, '0'), '`, 0)'),
        v_q = CONCAT(v_q, ' + IFNULL(`Qty', LPAD(v_m, 2, '0'), '`, 0)'),
        v_q2 = CONCAT(v_q2, ' + IFNULL(`Qty2', LPAD(v_m, 2, '0'), '`, 0)'),
        v_a = CONCAT(v_a, ' + IFNULL(`Amt', LPAD(v_m, 2, '0'), '`, 0)'), v_m = v_m + 1;
  END WHILE;
  CREATE OR REPLACE TEMPORARY TABLE `tmp_cash_Close` (`Kind` CHAR(1), `ObjectID` VARCHAR(100), `StoreID` VARCHAR(100),
    `Code` VARCHAR(100), `Bal` DECIMAL(18,4), `Bal2` DECIMAL(18,4), `Amt` DECIMAL(18,2));
  EXECUTE IMMEDIATE CONCAT('INSERT INTO `tmp_cash_Close` SELECT ''R'', `CustomerID`, IFNULL(`StoreID`, ''''), '''', ',
    'SUM(IFNULL(`OpenDebit`, 0) - IFNULL(`OpenCredit`, 0)', v_d, v_c, '), 0, 0 FROM `ReceivableBalance` WHERE `Year` = ? ',
    'GROUP BY `CustomerID`, IFNULL(`StoreID`, '''')') USING p_year;
  EXECUTE IMMEDIATE CONCAT('INSERT INTO `tmp_cash_Close` SELECT ''P'', `VendorID`, IFNULL(`StoreID`, ''''), '''', ',
    'SUM(IFNULL(`OpenDebit`, 0) - IFNULL(`OpenCredit`, 0)', v_d, v_c, '), 0, 0 FROM `PayableBalance` WHERE `Year` = ? ',
    'GROUP BY `VendorID`, IFNULL(`StoreID`, '''')') USING p_year;
  EXECUTE IMMEDIATE CONCAT('INSERT INTO `tmp_cash_Close` SELECT ''I'', `ProductID`, `StoreID`, IFNULL(`Code`, ''''), ',
    'SUM(IFNULL(`OpenQty`, 0)', v_q, '), SUM(IFNULL(`OpenQty2`, 0)', v_q2, '), SUM(IFNULL(`OpenAmt`, 0)', v_a, ') ',
    'FROM `Inventories` WHERE `Year` = ? GROUP BY `ProductID`, `StoreID`, IFNULL(`Code`, '''')') USING p_year;
  INSERT INTO `ReceivableBalance` (`CustomerID`, `Year`, `StoreID`) SELECT t.`ObjectID`, p_year + 1, t.`StoreID`
  FROM `tmp_cash_Close` t WHERE t.`Kind` = 'R' AND NOT EXISTS (SELECT 1 FROM `ReceivableBalance` b
    WHERE b.`CustomerID` = t.`ObjectID` AND b.`Year` = p_year + 1 AND IFNULL(b.`StoreID`, '') = t.`StoreID`);
  UPDATE `ReceivableBalance` b JOIN `tmp_cash_Close` t ON t.`Kind` = 'R' AND t.`ObjectID` = b.`CustomerID`
    AND t.`StoreID` = IFNULL(b.`StoreID`, '')
  SET b.`OpenDebit` = GREATEST(t.`Bal`, 0), b.`OpenCredit` = GREATEST(-t.`Bal`, 0) WHERE b.`Year` = p_year + 1;
  INSERT INTO `PayableBalance` (`VendorID`, `Year`, `StoreID`) SELECT t.`ObjectID`, p_year + 1, t.`StoreID`
  FROM `tmp_cash_Close` t WHERE t.`Kind` = 'P' AND NOT EXISTS (SELECT 1 FROM `PayableBalance` b
    WHERE b.`VendorID` = t.`ObjectID` AND b.`Year` = p_year + 1 AND IFNULL(b.`StoreID`, '') = t.`StoreID`);
  UPDATE `PayableBalance` b JOIN `tmp_cash_Close` t ON t.`Kind` = 'P' AND t.`ObjectID` = b.`VendorID`
    AND t.`StoreID` = IFNULL(b.`StoreID`, '')
  SET b.`OpenDebit` = GREATEST(t.`Bal`, 0), b.`OpenCredit` = GREATEST(-t.`Bal`, 0) WHERE b.`Year` = p_year + 1;
  INSERT INTO `Inventories` (`ProductID`, `Year`, `StoreID`, `Code`) SELECT t.`ObjectID`, p_year + 1, t.`StoreID`, t.`Code`
  FROM `tmp_cash_Close` t WHERE t.`Kind` = 'I' AND NOT EXISTS (SELECT 1 FROM `Inventories` i WHERE i.`ProductID` = t.`ObjectID`
    AND i.`Year` = p_year + 1 AND i.`StoreID` = t.`StoreID` AND IFNULL(i.`Code`, '') = t.`Code`);
  UPDATE `Inventories` i JOIN `tmp_cash_Close` t ON t.`Kind` = 'I' AND t.`ObjectID` = i.`ProductID`
    AND t.`StoreID` = i.`StoreID` AND t.`Code` = IFNULL(i.`Code`, '')
  SET i.`OpenQty` = t.`Bal`, i.`OpenQty2` = t.`Bal2`, i.`OpenAmt` = t.`Amt` WHERE i.`Year` = p_year + 1;
  DROP TEMPORARY TABLE `tmp_cash_Close`;
END$$

DELIMITER ;
DELIMITER $$

-- 1 when a voucher of date p_Date and status p_Status goes in mode p_Mode: 'all' (every voucher),
-- 'clean' (deleted ones and older versions: status 0 or 2), 'period' (dated in [p_From, p_To]).
CREATE OR REPLACE FUNCTION `fn_cash_Gone`(p_Mode VARCHAR(10), p_From DATETIME, p_To DATETIME, p_Date DATETIME,
  p_Status INT) RETURNS TINYINT DETERMINISTIC
BEGIN
  RETURN p_Mode = 'all' OR (p_Mode = 'clean' AND p_Status IN (0, 2))
    OR (p_Mode = 'period' AND p_Date >= DATE(p_From) AND p_Date < DATE(p_To) + INTERVAL 1 DAY);
END$$

-- Deletes the vouchers of every kind that fn_cash_Gone picks, with their lines.
CREATE OR REPLACE PROCEDURE `sp_cash_DeleteVouchers`(p_Mode VARCHAR(10), p_From DATETIME, p_To DATETIME)
BEGIN
  DELETE x FROM `ExportDetail2` x JOIN `ExportDetail` d ON d.`ID` = x.`exportDetailID` JOIN `Export` m ON m.`ID` = d.`ExportID`
  WHERE fn_cash_Gone(p_Mode, p_From, p_To, m.`Date`, m.`Status`);
  DELETE d FROM `ExportDetail` d JOIN `Export` m ON m.`ID` = d.`ExportID` WHERE fn_cash_Gone(p_Mode, p_From, p_To, m.`Date`, m.`Status`);
  DELETE FROM `Export` WHERE fn_cash_Gone(p_Mode, p_From, p_To, `Date`, `Status`);
  DELETE x FROM `OrderDetail2` x JOIN `OrderDetail` d ON d.`ID` = x.`OrderDetailID` JOIN `Orders` m ON m.`ID` = d.`OrderID`
  WHERE fn_cash_Gone(p_Mode, p_From, p_To, m.`Date`, m.`Status`);
  DELETE d FROM `OrderDetail` d JOIN `Orders` m ON m.`ID` = d.`OrderID` WHERE fn_cash_Gone(p_Mode, p_From, p_To, m.`Date`, m.`Status`);
  DELETE FROM `Orders` WHERE fn_cash_Gone(p_Mode, p_From, p_To, `Date`, `Status`);
  DELETE x FROM `QuotationDetail2` x JOIN `QuotationDetail` d ON d.`ID` = x.`QuotationDetailID`
    JOIN `Quotation` m ON m.`QuoteID` = d.`QuotationID` WHERE fn_cash_Gone(p_Mode, p_From, p_To, m.`Date`, m.`Status`);
  DELETE d FROM `QuotationDetail` d JOIN `Quotation` m ON m.`QuoteID` = d.`QuotationID`
  WHERE fn_cash_Gone(p_Mode, p_From, p_To, m.`Date`, m.`Status`);
  DELETE FROM `Quotation` WHERE fn_cash_Gone(p_Mode, p_From, p_To, `Date`, `Status`);
  DELETE d FROM `SaleReturnDetail` d JOIN `SaleReturn` m ON m.`ID` = d.`SaleReturnID`
  WHERE fn_cash_Gone(p_Mode, p_From, p_To, m.`date`, m.`status`);
  DELETE FROM `SaleReturn` WHERE fn_cash_Gone(p_Mode, p_From, p_To, `date`, `status`);
  DELETE d FROM `InnerExportDetail` d JOIN `InnerExport` m ON m.`iID` = d.`InnerExportID`
  WHERE fn_cash_Gone(p_Mode, p_From, p_To, m.`dDate`, m.`iStatus`);
  DELETE d FROM `InnerExportImportDetail` d JOIN `InnerExport` m ON m.`iID` = d.`InnerExportID`
  WHERE fn_cash_Gone(p_Mode, p_From, p_To, m.`dDate`, m.`iStatus`);
  DELETE FROM `InnerExport` WHERE fn_cash_Gone(p_Mode, p_From, p_To, `dDate`, `iStatus`);
  DELETE d FROM `ExportVendorDetail` d JOIN `ExportVendor` m ON m.`ID` = d.`ExportVendorID`
  WHERE fn_cash_Gone(p_Mode, p_From, p_To, m.`Date`, m.`Status`);
  DELETE FROM `ExportVendor` WHERE fn_cash_Gone(p_Mode, p_From, p_To, `Date`, `Status`);
  DELETE d FROM `ImExportDirectDetail` d JOIN `ImExportDirect` m ON m.`ID` = d.`ImExportDirectID`
  WHERE fn_cash_Gone(p_Mode, p_From, p_To, m.`Date`, m.`Status`);
  DELETE FROM `ImExportDirect` WHERE fn_cash_Gone(p_Mode, p_From, p_To, `Date`, `Status`);
  DELETE d FROM `ImportDetail` d JOIN `Import` m ON m.`ID` = d.`ImportID` WHERE fn_cash_Gone(p_Mode, p_From, p_To, m.`Date`, m.`Status`);
  DELETE FROM `Import` WHERE fn_cash_Gone(p_Mode, p_From, p_To, `Date`, `Status`);
  DELETE p FROM `Payment_impdt` p WHERE NOT EXISTS (SELECT 1 FROM `ImportDetail` d WHERE d.`ID` = p.`ImportDetailID`);
  DELETE d FROM `OrderVendorDetail` d JOIN `OrderVendor` m ON m.`ID` = d.`OrderVendorID`
  WHERE fn_cash_Gone(p_Mode, p_From, p_To, m.`Date`, m.`Status`);
  DELETE FROM `OrderVendor` WHERE fn_cash_Gone(p_Mode, p_From, p_To, `Date`, `Status`);
  DELETE d FROM `AdjustInventoryDetail` d JOIN `AdjustInventory` m ON m.`ID` = d.`AdjustInventoryID`
  WHERE fn_cash_Gone(p_Mode, p_From, p_To, m.`Date`, m.`Status`);
  DELETE FROM `AdjustInventory` WHERE fn_cash_Gone(p_Mode, p_From, p_To, `Date`, `Status`);
  DELETE d FROM `StockTransferDetail` d JOIN `StockTransfer` m ON m.`ID` = d.`StockTransferID`
  WHERE fn_cash_Gone(p_Mode, p_From, p_To, m.`Date`, m.`Status`);
  DELETE FROM `StockTransfer` WHERE fn_cash_Gone(p_Mode, p_From, p_To, `Date`, `Status`);
  DELETE FROM `Receipt` WHERE fn_cash_Gone(p_Mode, p_From, p_To, `Date`, `Status`);
  DELETE FROM `ReceiptBank` WHERE fn_cash_Gone(p_Mode, p_From, p_To, `Date`, `Status`);
  DELETE FROM `Payment` WHERE fn_cash_Gone(p_Mode, p_From, p_To, `Ph_Date`, `Ph_Status`);
  DELETE FROM `PaymentBank` WHERE fn_cash_Gone(p_Mode, p_From, p_To, `Date`, `Status`);
  DELETE FROM `AddCash` WHERE fn_cash_Gone(p_Mode, p_From, p_To, `Date`, `Status`);
  DELETE FROM `AddCashInBank` WHERE fn_cash_Gone(p_Mode, p_From, p_To, `Date`, `Status`);
  DELETE FROM `IncomeVoucher` WHERE fn_cash_Gone(p_Mode, p_From, p_To, `Date`, `Status`);
  DELETE FROM `AddDebitCustomer` WHERE fn_cash_Gone(p_Mode, p_From, p_To, `Date`, `Status`);
  DELETE FROM `AddDebitEmployee` WHERE fn_cash_Gone(p_Mode, p_From, p_To, `date`, `status`);
  DELETE FROM `AddDebitVendor` WHERE fn_cash_Gone(p_Mode, p_From, p_To, `date`, `status`);
END$$

-- Average cost price: the sales, inner exports and sale returns dated in [p_From, p_To] get the
-- unit cost price (fn_UnitCostPrice, 20_vouchers.sql) of their store, product and code at the end
-- of p_To, and CostAmount = Quantity * that price.
CREATE OR REPLACE PROCEDURE `sp_cash_AvgPrice`(p_From DATETIME, p_To DATETIME)
BEGIN
  CREATE OR REPLACE TEMPORARY TABLE `tmp_cash_Cost` AS
  SELECT t.`StoreID`, t.`ProductID`, t.`Code`, fn_UnitCostPrice(t.`StoreID`, t.`ProductID`, t.`Code`, p_To) AS `Price`
  FROM (SELECT DISTINCT v.`StoreID`, v.`ProductID`, v.`Code` FROM `vw_StockMovement` v
        WHERE v.`VoucherType` IN ('Export', 'InnerExport', 'SaleReturn') AND v.`VoucherDate` >= DATE(p_From)
          AND v.`VoucherDate` < DATE(p_To) + INTERVAL 1 DAY) t;
  UPDATE `ExportDetail` d JOIN `Export` m ON m.`ID` = d.`ExportID` JOIN `tmp_cash_Cost` c
    ON c.`StoreID` = COALESCE(NULLIF(d.`StoreID`, ''), m.`StoreID`) AND c.`ProductID` = d.`ProductID` AND c.`Code` = IFNULL(d.`Code`, '')
  SET d.`UnitCostPrice` = c.`Price`, d.`CostAmount` = ROUND(IFNULL(d.`Quantity`, 0) * c.`Price`, 2)
  WHERE m.`Status` = 1 AND m.`Date` >= DATE(p_From) AND m.`Date` < DATE(p_To) + INTERVAL 1 DAY;
  UPDATE `InnerExportDetail` d JOIN `InnerExport` m ON m.`iID` = d.`InnerExportID` JOIN `tmp_cash_Cost` c
    ON c.`StoreID` = COALESCE(NULLIF(d.`StoreID`, ''), m.`vStoreID`) AND c.`ProductID` = d.`ProductID` AND c.`Code` = IFNULL(d.`Code`, '')
  SET d.`UnitCostPrice` = c.`Price`, d.`CostAmount` = ROUND(IFNULL(d.`Quantity`, 0) * c.`Price`, 2)
  WHERE m.`iStatus` = 1 AND m.`dDate` >= DATE(p_From) AND m.`dDate` < DATE(p_To) + INTERVAL 1 DAY;
  UPDATE `SaleReturnDetail` d JOIN `SaleReturn` m ON m.`ID` = d.`SaleReturnID` JOIN `tmp_cash_Cost` c
    ON c.`StoreID` = COALESCE(NULLIF(d.`StoreID`, ''), m.`storeID`) AND c.`ProductID` = d.`ProductID` AND c.`Code` = IFNULL(d.`Code`, '')
  SET d.`UnitCostPrice` = c.`Price`, d.`CostAmount` = ROUND(IFNULL(d.`Quantity`, 0) * c.`Price`, 2)
  WHERE m.`status` = 1 AND m.`date` >= DATE(p_From) AND m.`date` < DATE(p_To) + INTERVAL 1 DAY;
  DROP TEMPORARY TABLE `tmp_cash_Cost`;
END$$

-- GlobalBus (action "Action", sent without "@"): every action of the main program's GlobalBus.
-- Stock figures come from 20_vouchers.sql (fn_StockQty, fn_StockQty2, fn_StockAmount,
-- fn_UnitCostPrice, vw_StockMovement): at the end of @toDate, for the store (all when empty) and
-- code (all when empty).  Debts at a date: fn_cash_Debt.  BackupDatabase does nothing: MariaDB
-- cannot write a backup file from a procedure.
CREATE OR REPLACE PROCEDURE `spd_Global`(
  p_Action VARCHAR(100), p_ProductID VARCHAR(100), p_StoreID VARCHAR(100), p_code VARCHAR(100),
  p_fromDate DATETIME, p_toDate DATETIME, p_ImportID VARCHAR(100), p_unitID VARCHAR(100),
  p_ExportID VARCHAR(100), p_saleReturnID VARCHAR(100), p_ExportVendorID VARCHAR(100),
  p_InnerExportID VARCHAR(100), p_receiptID VARCHAR(100), p_paymentID VARCHAR(100),
  p_month INT, p_year INT, p_ObjectID VARCHAR(100), p_Date DATETIME, p_userID VARCHAR(100))
BEGIN
  DECLARE v_first DATETIME DEFAULT MAKEDATE(p_year, 1) + INTERVAL (p_month - 1) MONTH;
  CASE IF(p_Action IN ('getInQuantityByImportID_UnitID', 'getOutQuantityByExportID_UnitID',
    'getInQuantityBySaleReturnID_UnitID', 'getInQuantityByExportVendorID_UnitID',
    'getOutQuantityByInnerExportID_UnitID'), 'QuantityByID_UnitID', p_Action)
  WHEN 'GETDATE' THEN SELECT NOW() AS `ServerDate`;
  WHEN 'insertHistoryUpdate' THEN INSERT IGNORE INTO `HistoryUpdate` (`Year`, `UpdateTime`) VALUES (p_year, NOW());
  WHEN 'BackupDatabase' THEN DO 0;
  WHEN 'GetQuantityInventory' THEN SELECT fn_StockQty(p_StoreID, p_ProductID, p_code, p_toDate) AS `Quantity`;
  WHEN 'GetQuantity2Inventory' THEN SELECT fn_StockQty2(p_StoreID, p_ProductID, p_code, p_toDate) AS `Quantity2`;
  WHEN 'getQuantityInventory_2Unit' THEN
    -- TOL_PN / TOL_P: the same stock in UnitID / UnitID2 (SMmodule converts units by their ratio).
    SELECT t.`q` AS `Quantity`, t.`q2` AS `Quantity2`, t.`q` AS `TOL_PN`, t.`q2` AS `TOL_P`
    FROM (SELECT fn_StockQty(p_StoreID, p_ProductID, p_code, p_toDate) AS `q`,
                 fn_StockQty2(p_StoreID, p_ProductID, p_code, p_toDate) AS `q2`) t;
  WHEN 'GetUnitCostPrice' THEN
    -- Quantity / Quantity2 in the product's UnitID / UnitID2, Amount = their value at cost.
    SELECT p.`UnitID`, fn_StockQty(p_StoreID, p.`ID`, p_code, p_toDate) AS `Quantity`,
           fn_StockQty2(p_StoreID, p.`ID`, p_code, p_toDate) AS `Quantity2`,
           fn_StockAmount(p_StoreID, p.`ID`, p_code, p_toDate) AS `Amount`,
           fn_UnitCostPrice(p_StoreID, p.`ID`, p_code, p_toDate) AS `UnitCostPrice`
    FROM `Product` p WHERE p.`ID` = p_ProductID;
  WHEN 'QuantityByID_UnitID' THEN
    -- get...QuantityBy...ID_UnitID: the quantity of the product on that voucher, in unit @unitID
    -- (the line's first or second unit).
    SELECT IFNULL(SUM(CASE WHEN IFNULL(p_unitID, '') IN ('', v.`UnitID`) THEN v.`Quantity`
                           WHEN v.`UnitID2` = p_unitID THEN v.`Quantity2` ELSE 0 END), 0) AS `Quantity`
    FROM `vw_StockMovement` v
    WHERE v.`ProductID` = p_ProductID AND (IFNULL(p_StoreID, '') = '' OR v.`StoreID` = p_StoreID)
      AND (v.`VoucherType`, v.`VoucherID`) IN (('Import', p_ImportID), ('Export', p_ExportID),
        ('SaleReturn', p_saleReturnID), ('ExportVendor', p_ExportVendorID), ('InnerExport', p_InnerExportID));
  WHEN 'GetSalePrice' THEN
    -- The latest general price (no customer) up to @toDate, SalePrice2 for the second unit; else
    -- the product's own.
    SELECT IFNULL((SELECT IF(p_unitID = p.`UnitID2` AND p_unitID <> p.`UnitID`, s.`SalePrice2`, s.`SalePrice`)
                   FROM `ProductSalePrice` s WHERE s.`ProductID` = p.`ID` AND IFNULL(s.`CustomerID`, '') = ''
                     AND s.`Date` < DATE(IFNULL(p_toDate, NOW())) + INTERVAL 1 DAY ORDER BY s.`Date` DESC LIMIT 1),
                  IF(p_unitID = p.`UnitID2` AND p_unitID <> p.`UnitID`, p.`SalePrice2`, p.`SalePrice`)) AS `SalePrice`
    FROM `Product` p WHERE p.`ID` = p_ProductID;
  WHEN 'GetNumberOfCode' THEN
    -- Codes (lots) of the product already received that day on other imports.
    SELECT COUNT(DISTINCT d.`Code`) AS `Number` FROM `ImportDetail` d JOIN `Import` m ON m.`ID` = d.`ImportID`
    WHERE d.`ProductID` = p_ProductID AND IFNULL(d.`Code`, '') <> '' AND m.`Status` = 1
      AND DATE(m.`Date`) = DATE(p_Date) AND m.`ID` <> IFNULL(p_ImportID, '');
  WHEN 'IsExistCode' THEN
    SELECT EXISTS (SELECT 1 FROM `vw_StockMovement` WHERE `ProductID` = p_ProductID AND `Code` = p_code)
        OR EXISTS (SELECT 1 FROM `Inventories` WHERE `ProductID` = p_ProductID AND `Code` = p_code) AS `IsExist`;
  WHEN 'ListCode' THEN
    -- The product's codes starting with @code that are in stock at @date: Code, first date, Qty.
    SELECT c.`Code`, MIN(c.`Date`) AS `Date`, fn_StockQty(p_StoreID, p_ProductID, c.`Code`, p_Date) AS `Qty`
    FROM (SELECT `Code`, `VoucherDate` AS `Date` FROM `vw_StockMovement` WHERE `ProductID` = p_ProductID
          UNION ALL SELECT `Code`, MAKEDATE(`Year`, 1) FROM `Inventories` WHERE `ProductID` = p_ProductID) c
    WHERE IFNULL(c.`Code`, '') <> '' AND c.`Code` LIKE CONCAT(IFNULL(p_code, ''), '%')
    GROUP BY c.`Code` HAVING `Qty` > 0 ORDER BY `Date`, c.`Code`;
  WHEN 'TableCustomer_Product' THEN
    SELECT DISTINCT e.`CustomerID`, IFNULL(c.`Name`, e.`CustomerName`) AS `CustomerName`, d.`ProductID`,
           IFNULL(p.`Name`, d.`Description`) AS `ProductName`
    FROM `Export` e JOIN `ExportDetail` d ON d.`ExportID` = e.`ID` LEFT JOIN `Customer` c ON c.`ID` = e.`CustomerID`
      LEFT JOIN `Product` p ON p.`ID` = d.`ProductID`
    WHERE e.`Status` = 1 AND e.`Date` >= DATE(p_fromDate) AND e.`Date` < DATE(p_toDate) + INTERVAL 1 DAY
    ORDER BY e.`CustomerID`, d.`ProductID`;
  WHEN 'TableVendor_Product' THEN
    SELECT DISTINCT i.`ObjectID` AS `VendorID`, IFNULL(v.`Name`, i.`VendorName`) AS `VendorName`, d.`ProductID`,
           IFNULL(p.`Name`, d.`Description`) AS `ProductName`
    FROM `Import` i JOIN `ImportDetail` d ON d.`ImportID` = i.`ID` LEFT JOIN `Vendor` v ON v.`ID` = i.`ObjectID`
      LEFT JOIN `Product` p ON p.`ID` = d.`ProductID`
    WHERE i.`Status` = 1 AND i.`Date` >= DATE(p_fromDate) AND i.`Date` < DATE(p_toDate) + INTERVAL 1 DAY
    ORDER BY i.`ObjectID`, d.`ProductID`;
  WHEN 'UpdateCloseBalance' THEN
    CALL sp_cash_CloseDebt('R', p_month, p_year);
    CALL sp_cash_CloseDebt('P', p_month, p_year);
  WHEN 'UpdateCloseReceivable' THEN CALL sp_cash_CloseDebt('R', p_month, p_year);
  WHEN 'UpdateClosePayable' THEN CALL sp_cash_CloseDebt('P', p_month, p_year);
  WHEN 'UpdateCloseInventories' THEN CALL sp_cash_CloseStock(p_month, p_year);
  WHEN 'UpdateCloseInventories2' THEN CALL sp_cash_CloseStock(p_month, p_year);
  WHEN 'UpdateBalanceToNextMonth' THEN CALL sp_cash_CloseMonth(p_month, p_year);
  WHEN 'UpdateBalanceToNextYear' THEN CALL sp_cash_CarryYear(p_year);
  WHEN 'UpdateAvgPriceByMonth' THEN CALL sp_cash_AvgPrice(v_first, LAST_DAY(v_first));
  WHEN 'UpdateAvgPriceByTime' THEN CALL sp_cash_AvgPrice(p_fromDate, p_toDate);
  WHEN 'GetCloseReceivableObject' THEN SELECT fn_cash_Debt('R', p_ObjectID, p_toDate) AS `Amount`;
  WHEN 'GetClosePayableObject' THEN SELECT fn_cash_Debt('P', p_ObjectID, p_toDate) AS `Amount`;
  WHEN 'GetCloseEmpolyee' THEN SELECT fn_cash_Debt('E', p_ObjectID, p_toDate) AS `Amount`;
  WHEN 'GetSumAmountExportAfter' THEN
    -- What the customer's later sales (after this one) added to his debt.
    SELECT IFNULL(SUM(v.`Debit` - v.`Credit`), 0) AS `Amount` FROM `Export` e JOIN `vw_cash_Receivable` v
      ON v.`VoucherType` = 'Export' AND v.`ObjectID` = e.`CustomerID` AND v.`VoucherID` <> e.`ID`
      AND (v.`Date` > e.`Date` OR v.`Date` = e.`Date` AND v.`UpdateTime` > e.`UpdateTime`)
    WHERE e.`ID` = p_ExportID;
  WHEN 'GetSumAmountReceiptAfter' THEN
    -- The receipts of the same object and type after this one.
    SELECT IFNULL(SUM(a.`Amount`), 0) AS `Amount` FROM `Receipt` r JOIN `Receipt` a ON a.`Status` = 1
      AND a.`CustomerID` = r.`CustomerID` AND a.`ReceiptType` = r.`ReceiptType` AND a.`ID` <> r.`ID`
      AND (a.`Date` > r.`Date` OR a.`Date` = r.`Date` AND a.`UpdateTime` > r.`UpdateTime`)
    WHERE r.`ID` = p_receiptID;
  WHEN 'GetSumAmountPaymentAfter' THEN
    SELECT IFNULL(SUM(a.`Foryo_Amount`), 0) AS `Amount` FROM `Payment` r JOIN `Payment` a ON a.`Ph_Status` = 1
      AND a.`Ph_VendorID` = r.`Ph_VendorID` AND a.`Ph_Pay_ID` = r.`Ph_Pay_ID` AND a.`Ph_ID` <> r.`Ph_ID`
      AND (a.`Ph_Date` > r.`Ph_Date` OR a.`Ph_Date` = r.`Ph_Date` AND a.`Ph_Date_Update` > r.`Ph_Date_Update`)
    WHERE r.`Ph_ID` = p_paymentID;
  WHEN 'GetCloseBookByDate' THEN
    -- The last day of the latest month closed by CloseBook (none: no row, the Bus uses 1/1/2010).
    SELECT LAST_DAY(MAKEDATE(`Year`, 1) + INTERVAL (`Month` - 1) MONTH) AS `CloseDate` FROM `CloseBook`
    WHERE `Status` = 1 ORDER BY `Year` DESC, `Month` DESC LIMIT 1;
  WHEN 'DeleteData' THEN CALL sp_cash_DeleteVouchers('period', p_fromDate, p_toDate);
  WHEN 'CleanData' THEN CALL sp_cash_DeleteVouchers('clean', NULL, NULL);
  WHEN 'DeleteAllData' THEN
    CALL sp_cash_DeleteVouchers('all', NULL, NULL);
    DELETE FROM `ReceivableBalance`;
    DELETE FROM `PayableBalance`;
    DELETE FROM `Inventories`;
    DELETE FROM `CloseBook`;
    DELETE FROM `CloseDate`;
  ELSE CALL sp_UnknownAction('spd_Global', p_Action);
  END CASE;
END$$

DELIMITER ;
-- The vouchers that the history and the recovery of deleted vouchers show, in one shape.
-- TableName (the name spd_Voucher_History and spd_RecoverVoucherDeleted take back, lower case) and
-- VoucherCode: receipt 1, payment 2, import 3, export 4, orders 5, adddebitvendor 6,
-- adddebitcustomer 7, salereturn 8, exportvendor 9.  Amount of a voucher with lines = the sum of
-- its lines' Amount + TaxAmount.
CREATE OR REPLACE VIEW `vw_cash_Voucher` AS
SELECT 'receipt' AS `TableName`, 1 AS `VoucherCode`, `ID`, `RootID`, `Status`, `Number`, `Date`, `Description`,
       `Amount`, `ObjectName`, `ObjectAddress` AS `Address`, `UserID`, `UpdateTime` FROM `Receipt`
UNION ALL
SELECT 'payment', 2, `Ph_ID`, `MainID`, `Ph_Status`, `Ph_Number`, `Ph_Date`, `Ph_Description`, `Foryo_Amount`,
       `Den_tieger`, `Ph_ObjectAddress`, `User_ID`, `Ph_Date_Update` FROM `Payment`
UNION ALL
SELECT 'import', 3, m.`ID`, m.`RootID`, m.`Status`, m.`Num`, m.`Date`, m.`Description`,
       (SELECT SUM(IFNULL(d.`Amount`, 0) + IFNULL(d.`TaxAmount`, 0)) FROM `ImportDetail` d WHERE d.`ImportID` = m.`ID`),
       m.`VendorName`, m.`Address`, m.`UserID`, m.`UpdateTime` FROM `Import` m
UNION ALL
SELECT 'export', 4, m.`ID`, m.`RootID`, m.`Status`, m.`Number`, m.`Date`, m.`Description`,
       (SELECT SUM(IFNULL(d.`Amount`, 0) + IFNULL(d.`TaxAmount`, 0)) FROM `ExportDetail` d WHERE d.`ExportID` = m.`ID`),
       m.`CustomerName`, m.`CustomerAddress`, m.`UserID`, m.`UpdateTime` FROM `Export` m
UNION ALL
SELECT 'orders', 5, m.`ID`, m.`RootID`, m.`Status`, m.`Number`, m.`Date`, m.`Note`,
       (SELECT SUM(IFNULL(d.`Amount`, 0) + IFNULL(d.`TaxAmount`, 0)) FROM `OrderDetail` d WHERE d.`OrderID` = m.`ID`),
       m.`CustomerName`, m.`CustomerAddress`, m.`UserID`, m.`UpdateTime` FROM `Orders` m
UNION ALL
SELECT 'adddebitvendor', 6, `ID`, `rootID`, `status`, `number`, `date`, `description`, `amount`, `objectName`,
       `objectAddress`, `userID`, `updateTime` FROM `AddDebitVendor`
UNION ALL
SELECT 'adddebitcustomer', 7, `ID`, `RootID`, `Status`, `Number`, `Date`, `Description`, `Amount`, `ObjectName`,
       `ObjectAddress`, `UserID`, `UpdateTime` FROM `AddDebitCustomer`
UNION ALL
SELECT 'salereturn', 8, m.`ID`, m.`rootID`, m.`status`, m.`number`, m.`date`, m.`description`,
       (SELECT SUM(IFNULL(d.`Amount`, 0) + IFNULL(d.`TaxAmount`, 0)) FROM `SaleReturnDetail` d WHERE d.`SaleReturnID` = m.`ID`),
       m.`objectName`, m.`objectAddress`, m.`userID`, m.`updateTime` FROM `SaleReturn` m
UNION ALL
SELECT 'exportvendor', 9, m.`ID`, m.`RootID`, m.`Status`, m.`Number`, m.`Date`, m.`Description`,
       (SELECT SUM(IFNULL(d.`Amount`, 0) + IFNULL(d.`TaxAmount`, 0)) FROM `ExportVendorDetail` d WHERE d.`ExportVendorID` = m.`ID`),
       m.`ObjectName`, m.`ObjectAddress`, m.`UserID`, m.`UpdateTime` FROM `ExportVendor` m;

DELIMITER $$

-- HistoryVoucherBus (myConst.HistoryVoucher.*): the vouchers of the month that were edited (more
-- than one version of their RootID), one row each (the current version, ID = its RootID), and
-- the versions of one of them (ListVoucherModifyByRootID_TableName).  Columns: the grid's (ID,
-- NumberVoucher, Date2_details, Voucher_Desc_1, Amount, ObjectName, Address, Full_Name,
-- HasEditTime) and those the form searches and opens by (Number, UserID, TableName, VoucherCode,
-- VoucherDate).
CREATE OR REPLACE PROCEDURE `spd_Voucher_History`(p_Action VARCHAR(100), p_Month INT, p_Year INT,
  p_RootID VARCHAR(100), p_tableName VARCHAR(64))
BEGIN
  DECLARE v_table VARCHAR(64) DEFAULT CASE p_Action WHEN 'ListReceipt' THEN 'receipt' WHEN 'ListPayment' THEN 'payment'
    WHEN 'ListImport' THEN 'import' WHEN 'ListExport' THEN 'export' WHEN 'ListOrder' THEN 'orders'
    WHEN 'ListAddDebitVendor' THEN 'adddebitvendor' WHEN 'ListAddDebitCustomer' THEN 'adddebitcustomer'
    WHEN 'ListSaleReturn' THEN 'salereturn' WHEN 'ListExportVendor' THEN 'exportvendor' END;
  IF p_Action = 'ListVoucherModifyByRootID_TableName' THEN
    SELECT v.`ID`, v.`Number` AS `NumberVoucher`, v.`Number`, v.`Date` AS `Date2_details`,
           v.`Description` AS `Voucher_Desc_1`, v.`Amount`, v.`ObjectName`, v.`Address`,
           IFNULL(u.`userName`, v.`UserID`) AS `Full_Name`, v.`UpdateTime` AS `HasEditTime`, v.`UserID`,
           v.`TableName`, v.`VoucherCode`, v.`Date` AS `VoucherDate`, v.`Status`
    FROM `vw_cash_Voucher` v LEFT JOIN `Users` u ON u.`userID` = v.`UserID`
    WHERE v.`TableName` = p_tableName AND v.`RootID` = p_RootID ORDER BY v.`UpdateTime`;
  ELSEIF p_Action = 'ListAll' OR v_table IS NOT NULL THEN
    SELECT v.`RootID` AS `ID`, v.`Number` AS `NumberVoucher`, v.`Number`, v.`Date` AS `Date2_details`,
           v.`Description` AS `Voucher_Desc_1`, v.`Amount`, v.`ObjectName`, v.`Address`,
           IFNULL(u.`userName`, v.`UserID`) AS `Full_Name`, v.`UpdateTime` AS `HasEditTime`, v.`UserID`,
           v.`TableName`, v.`VoucherCode`, v.`Date` AS `VoucherDate`
    FROM `vw_cash_Voucher` v LEFT JOIN `Users` u ON u.`userID` = v.`UserID`
    WHERE v.`Status` = 1 AND MONTH(v.`Date`) = p_Month AND YEAR(v.`Date`) = p_Year
      AND (v_table IS NULL OR v.`TableName` = v_table)
      AND (SELECT COUNT(*) FROM `vw_cash_Voucher` w WHERE w.`TableName` = v.`TableName` AND w.`RootID` = v.`RootID`) > 1
    ORDER BY v.`Date`, v.`Number`;
  ELSE
    CALL sp_UnknownAction('spd_Voucher_History', p_Action);
  END IF;
END$$

-- RecoverVoucherDeletedBus: the deleted vouchers (Status 0) of the month, and the recovery of one
-- (Status back to 1).  Columns: the grid's (_trans_type_id, reference_document_number,
-- reference_document_doc_date, VoucherName, Amount, ObjectName, address, revision_user_id_create,
-- revision_update_time) and ID, TableName (what RecoverVoucherByID_tableName takes back).
CREATE OR REPLACE PROCEDURE `spd_RecoverVoucherDeleted`(p_Action VARCHAR(100), p_month INT, p_year INT,
  p_ID VARCHAR(100), p_tableName VARCHAR(64))
BEGIN
  DECLARE v_table VARCHAR(64) DEFAULT CASE p_Action WHEN 'dbVoucher_Receipt_Details_ActionAll' THEN 'receipt'
    WHEN 'dbVoucher_Payment_Details_ActionAll' THEN 'payment' WHEN 'dbImport_Voucher_ActionAll' THEN 'import'
    WHEN 'dbExport_Voucher_ActionAll' THEN 'export' WHEN 'dbOrder_Voucher_ActionAll' THEN 'orders'
    WHEN 'dbAdd_Debit_Vendor_ActionAll' THEN 'adddebitvendor' WHEN 'dbAdd_Debit_Customer_ActionAll' THEN 'adddebitcustomer'
    WHEN 'dbSale_Return_ActionAll' THEN 'salereturn' WHEN 'dbExport_Vendor_ActionAll' THEN 'exportvendor' END;
  IF p_Action = 'dbRecoverVoucherByID_tableName' THEN
    CASE LOWER(p_tableName)
    WHEN 'receipt' THEN UPDATE `Receipt` SET `Status` = 1 WHERE `ID` = p_ID;
    WHEN 'payment' THEN UPDATE `Payment` SET `Ph_Status` = 1 WHERE `Ph_ID` = p_ID;
    WHEN 'import' THEN UPDATE `Import` SET `Status` = 1 WHERE `ID` = p_ID;
    WHEN 'export' THEN UPDATE `Export` SET `Status` = 1 WHERE `ID` = p_ID;
    WHEN 'orders' THEN UPDATE `Orders` SET `Status` = 1 WHERE `ID` = p_ID;
    WHEN 'adddebitvendor' THEN UPDATE `AddDebitVendor` SET `status` = 1 WHERE `ID` = p_ID;
    WHEN 'adddebitcustomer' THEN UPDATE `AddDebitCustomer` SET `Status` = 1 WHERE `ID` = p_ID;
    WHEN 'salereturn' THEN UPDATE `SaleReturn` SET `status` = 1 WHERE `ID` = p_ID;
    WHEN 'exportvendor' THEN UPDATE `ExportVendor` SET `Status` = 1 WHERE `ID` = p_ID;
    ELSE CALL sp_UnknownAction('spd_RecoverVoucherDeleted', CONCAT(p_Action, ' ', IFNULL(p_tableName, '')));
    END CASE;
  ELSEIF p_Action = 'dbVouche_List_ActionAll' OR v_table IS NOT NULL THEN
    SELECT v.`ID`, v.`TableName`, v.`VoucherCode` AS `_trans_type_id`, v.`Number` AS `reference_document_number`,
           v.`Date` AS `reference_document_doc_date`, v.`Description` AS `VoucherName`, v.`Amount`, v.`ObjectName`,
           v.`Address` AS `address`, v.`UserID` AS `revision_user_id_create`, v.`UpdateTime` AS `revision_update_time`
    FROM `vw_cash_Voucher` v
    WHERE v.`Status` = 0 AND MONTH(v.`Date`) = p_month AND YEAR(v.`Date`) = p_year
      AND (v_table IS NULL OR v.`TableName` = v_table)
    ORDER BY v.`Date`, v.`Number`;
  ELSE
    CALL sp_UnknownAction('spd_RecoverVoucherDeleted', p_Action);
  END IF;
END$$

-- Renumbers the current vouchers (status 1) of table p_Table of a month, year and store (all
-- stores when p_storeID is empty or the table has no store, p_StoreC NULL): in order of date and
-- number, the last four characters of each number become 0001, 0002, ... (a sequence per prefix,
-- the part before them).
CREATE OR REPLACE PROCEDURE `sp_cash_Renumber`(p_Table VARCHAR(64), p_IdC VARCHAR(64), p_NumC VARCHAR(64),
  p_DateC VARCHAR(64), p_StatusC VARCHAR(64), p_StoreC VARCHAR(64), p_month INT, p_year INT, p_storeID VARCHAR(100))
BEGIN
  DECLARE v_pre TEXT DEFAULT CONCAT('LEFT(`', p_NumC, '`, GREATEST(CHAR_LENGTH(`', p_NumC, '`) - 4, 0))');
  CREATE OR REPLACE TEMPORARY TABLE `tmp_cash_Number` (`ID` VARCHAR(100) PRIMARY KEY, `Number` VARCHAR(100));
  EXECUTE IMMEDIATE CONCAT('INSERT INTO `tmp_cash_Number` SELECT `', p_IdC, '`, CONCAT(', v_pre, ', LPAD(ROW_NUMBER() ',
    'OVER (PARTITION BY ', v_pre, ' ORDER BY `', p_DateC, '`, `', p_NumC, '`, `', p_IdC, '`), 4, ''0'')) FROM `', p_Table,
    '` WHERE `', p_StatusC, '` = 1 AND MONTH(`', p_DateC, '`) = ? AND YEAR(`', p_DateC, '`) = ?',
    ' AND (IFNULL(?, '''') = '''' OR `',
    IFNULL(p_StoreC, p_IdC), '` = ?)') USING p_month, p_year, IF(p_StoreC IS NULL, NULL, p_storeID), p_storeID;
  EXECUTE IMMEDIATE CONCAT('UPDATE `', p_Table, '` t JOIN `tmp_cash_Number` n ON n.`ID` = t.`', p_IdC,
    '` SET t.`', p_NumC, '` = n.`Number`');
  DROP TEMPORARY TABLE `tmp_cash_Number`;
END$$

-- SortVoucherNumberBus (frmSortVoucherNumber): renumbers one kind of voucher of a month, year and
-- store.  sp_SortExport and sp_SortExport2 both renumber the sales (Export); StockTransfer has no
-- store.
CREATE OR REPLACE PROCEDURE `GetActionSortVoucherNumber`(p_Action VARCHAR(100), p_month INT, p_year INT,
  p_storeID VARCHAR(100))
BEGIN
  CASE p_Action
  WHEN 'sp_SortReceipt' THEN CALL sp_cash_Renumber('Receipt', 'ID', 'Number', 'Date', 'Status', 'StoreID', p_month, p_year, p_storeID);
  WHEN 'sp_SortReceiptBank' THEN CALL sp_cash_Renumber('ReceiptBank', 'ID', 'Number', 'Date', 'Status', 'StoreID', p_month, p_year, p_storeID);
  WHEN 'sp_SortPayment' THEN
    CALL sp_cash_Renumber('Payment', 'Ph_ID', 'Ph_Number', 'Ph_Date', 'Ph_Status', 'Ph_Store_ID', p_month, p_year, p_storeID);
  WHEN 'sp_SortPaymentBank' THEN CALL sp_cash_Renumber('PaymentBank', 'ID', 'Number', 'Date', 'Status', 'StoreID', p_month, p_year, p_storeID);
  WHEN 'sp_SortImport' THEN CALL sp_cash_Renumber('Import', 'ID', 'Num', 'Date', 'Status', 'StoreID', p_month, p_year, p_storeID);
  WHEN 'sp_SortExport' THEN CALL sp_cash_Renumber('Export', 'ID', 'Number', 'Date', 'Status', 'StoreID', p_month, p_year, p_storeID);
  WHEN 'sp_SortExport2' THEN CALL sp_cash_Renumber('Export', 'ID', 'Number', 'Date', 'Status', 'StoreID', p_month, p_year, p_storeID);
  WHEN 'sp_SortOrder' THEN CALL sp_cash_Renumber('Orders', 'ID', 'Number', 'Date', 'Status', 'StoreID', p_month, p_year, p_storeID);
  WHEN 'sp_sortOrderSupplier' THEN CALL sp_cash_Renumber('OrderVendor', 'ID', 'Number', 'Date', 'Status', 'StoreID', p_month, p_year, p_storeID);
  WHEN 'sp_sortAddDebitSupplier' THEN
    CALL sp_cash_Renumber('AddDebitVendor', 'ID', 'number', 'date', 'status', 'storeID', p_month, p_year, p_storeID);
  WHEN 'sp_sortAddDebitCustomer' THEN
    CALL sp_cash_Renumber('AddDebitCustomer', 'ID', 'Number', 'Date', 'Status', 'StoreID', p_month, p_year, p_storeID);
  WHEN 'sp_sortSaleReturn' THEN CALL sp_cash_Renumber('SaleReturn', 'ID', 'number', 'date', 'status', 'storeID', p_month, p_year, p_storeID);
  WHEN 'sp_SortExportSupplier' THEN CALL sp_cash_Renumber('ExportVendor', 'ID', 'Number', 'Date', 'Status', 'StoreID', p_month, p_year, p_storeID);
  WHEN 'sp_sortStockTransfer' THEN CALL sp_cash_Renumber('StockTransfer', 'ID', 'Number', 'Date', 'Status', NULL, p_month, p_year, p_storeID);
  WHEN 'sp_sortInnerExport' THEN CALL sp_cash_Renumber('InnerExport', 'iID', 'vNumber', 'dDate', 'iStatus', 'vStoreID', p_month, p_year, p_storeID);
  WHEN 'sp_sortIncomeVoucher' THEN CALL sp_cash_Renumber('IncomeVoucher', 'ID', 'Number', 'Date', 'Status', 'StoreID', p_month, p_year, p_storeID);
  WHEN 'sp_sortAdjustInventory' THEN
    CALL sp_cash_Renumber('AdjustInventory', 'ID', 'Number', 'Date', 'Status', 'StoreID', p_month, p_year, p_storeID);
  ELSE CALL sp_UnknownAction('GetActionSortVoucherNumber', p_Action);
  END CASE;
END$$

DELIMITER ;
