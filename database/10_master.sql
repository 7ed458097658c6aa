-- 10_master.sql: the procedures behind the master-data lists (areas, banks, branches, product
-- groups, contractors, customers and their stores, expense and income kinds, export and import
-- kinds, stores, units, vendors and their stores, products and their Excel staging table, sale
-- prices, processing kinds, closing dates, closed months, logos).
-- Conventions (as every database/*.sql): a parameter @X of the client is p_X here; every parameter
-- any caller sends is declared (unsent ones arrive NULL); a read returns exactly one result set
-- with every column its entity reads; a write returns nothing; an action the procedure does not
-- know raises an error naming it (sp_UnknownAction, 05_start.sql).
-- Refusals: AddNew of a key that exists fails on the table's primary key (the forms ask isExist
-- first); CloseDate's insert, which its form sends unasked, and a sale price's AddNew (no key)
-- raise their own error.  Deleting a row that other rows use is refused with an error naming
-- the user (sp_RefuseDelete); a bank is the exception, since frmBankList asks IsExistData and
-- deletes after a second yes.  The client's data layer shows the error in a message box.
-- Searches (Search*/SELECTBY*/search*) match a part of the text: LIKE '%text%'.

DELIMITER $$

-- Raises "<what> <id> is used by <user>: it is not deleted" when p_Used is true.
CREATE OR REPLACE PROCEDURE `sp_RefuseDelete`(p_Used INT, p_What VARCHAR(100), p_ID VARCHAR(255), p_UsedBy VARCHAR(100))
BEGIN
  DECLARE v_msg VARCHAR(500) DEFAULT CONCAT(p_What, ' "', IFNULL(p_ID, ''), '" is used by ', p_UsedBy, ': it is not deleted');
  IF p_Used THEN
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = v_msg;
  END IF;
END$$

-- AreaBus (@Action): SP_AREA_<VERB>.
CREATE OR REPLACE PROCEDURE `proc_AreaAction`(
  p_Action VARCHAR(100), p_ID VARCHAR(100), p_Name VARCHAR(255), p_Note VARCHAR(2000))
BEGIN
  IF p_Action IN ('SP_AREA_GETLIST', 'SP_AREA_GETITEMBYKEY', 'SP_AREA_SELECTBYID', 'SP_AREA_SELECTBYNAME') THEN
    SELECT `ID`, `Name`, `Note` FROM `Area`
    WHERE p_Action = 'SP_AREA_GETLIST'
       OR (p_Action = 'SP_AREA_GETITEMBYKEY' AND `ID` = p_ID)
       OR (p_Action = 'SP_AREA_SELECTBYID' AND `ID` LIKE CONCAT('%', p_ID, '%'))
       OR (p_Action = 'SP_AREA_SELECTBYNAME' AND `Name` LIKE CONCAT('%', p_Name, '%'))
    ORDER BY `ID`;
  ELSEIF p_Action = 'SP_AREA_ADDNEW' THEN
    INSERT INTO `Area` (`ID`, `Name`, `Note`) VALUES (p_ID, p_Name, p_Note);
  ELSEIF p_Action = 'SP_AREA_UPDATE' THEN
    UPDATE `Area` SET `Name` = p_Name, `Note` = p_Note WHERE `ID` = p_ID;
  ELSEIF p_Action = 'SP_AREA_SAVE' THEN
    INSERT INTO `Area` (`ID`, `Name`, `Note`) VALUES (p_ID, p_Name, p_Note)
    ON DUPLICATE KEY UPDATE `Name` = VALUES(`Name`), `Note` = VALUES(`Note`);
  ELSEIF p_Action = 'SP_AREA_DELETE' THEN
    CALL sp_RefuseDelete(EXISTS(SELECT 1 FROM `Customer` WHERE `AreaID` = p_ID), 'Area', p_ID, 'a customer');
    DELETE FROM `Area` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('proc_AreaAction', p_Action);
  END IF;
END$$

-- BankBus (@Action): SP_BANK_<VERB>; SP_BANK_ISEXISTDATA answers 1 when vouchers name the bank.
CREATE OR REPLACE PROCEDURE `proc_Bank`(
  p_Action VARCHAR(100), p_ID VARCHAR(100), p_Name VARCHAR(255), p_Address VARCHAR(255), p_Tel VARCHAR(255),
  p_Email VARCHAR(255), p_Fax VARCHAR(255), p_TaxCode VARCHAR(255), p_Note VARCHAR(2000))
BEGIN
  IF p_Action IN ('SP_BANK_GETLIST', 'SP_BANK_GETITEMBYKEY', 'SP_BANK_SELECTBYID', 'SP_BANK_SELECTBYNAME',
                  'SP_BANK_SELECTBYADDRESS', 'SP_BANK_SELECTBYTEL', 'SP_BANK_SELECTBYTAXCODE') THEN
    SELECT `ID`, `Name`, `Address`, `Tel`, `Email`, `Fax`, `TaxCode`, `Note` FROM `Bank`
    WHERE p_Action = 'SP_BANK_GETLIST'
       OR (p_Action = 'SP_BANK_GETITEMBYKEY' AND `ID` = p_ID)
       OR (p_Action = 'SP_BANK_SELECTBYID' AND `ID` LIKE CONCAT('%', p_ID, '%'))
       OR (p_Action = 'SP_BANK_SELECTBYNAME' AND `Name` LIKE CONCAT('%', p_Name, '%'))
       OR (p_Action = 'SP_BANK_SELECTBYADDRESS' AND `Address` LIKE CONCAT('%', p_Address, '%'))
       OR (p_Action = 'SP_BANK_SELECTBYTEL' AND `Tel` LIKE CONCAT('%', p_Tel, '%'))
       OR (p_Action = 'SP_BANK_SELECTBYTAXCODE' AND `TaxCode` LIKE CONCAT('%', p_TaxCode, '%'))
    ORDER BY `ID`;
  ELSEIF p_Action = 'SP_BANK_ISEXISTDATA' THEN
    SELECT IF(EXISTS(SELECT 1 FROM `AddCashInBank` WHERE `BankID` = p_ID)
              OR EXISTS(SELECT 1 FROM `PaymentBank` WHERE `BankID` = p_ID)
              OR EXISTS(SELECT 1 FROM `ReceiptBank` WHERE `BankID` = p_ID), 1, 0) AS `IsExistData`;
  ELSEIF p_Action = 'SP_BANK_ADDNEW' THEN
    INSERT INTO `Bank` (`ID`, `Name`, `Address`, `Tel`, `Email`, `Fax`, `TaxCode`, `Note`)
    VALUES (p_ID, p_Name, p_Address, p_Tel, p_Email, p_Fax, p_TaxCode, p_Note);
  ELSEIF p_Action = 'SP_BANK_SAVE' THEN
    INSERT INTO `Bank` (`ID`, `Name`, `Address`, `Tel`, `Email`, `Fax`, `TaxCode`, `Note`)
    VALUES (p_ID, p_Name, p_Address, p_Tel, p_Email, p_Fax, p_TaxCode, p_Note)
    ON DUPLICATE KEY UPDATE `Name` = VALUES(`Name`), `Address` = VALUES(`Address`), `Tel` = VALUES(`Tel`),
      `Email` = VALUES(`Email`), `Fax` = VALUES(`Fax`), `TaxCode` = VALUES(`TaxCode`), `Note` = VALUES(`Note`);
  ELSEIF p_Action = 'SP_BANK_UPDATE' THEN
    UPDATE `Bank` SET `Name` = p_Name, `Address` = p_Address, `Tel` = p_Tel, `Email` = p_Email,
      `Fax` = p_Fax, `TaxCode` = p_TaxCode, `Note` = p_Note WHERE `ID` = p_ID;
  ELSEIF p_Action = 'SP_BANK_DELETE' THEN
    DELETE FROM `Bank` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('proc_Bank', p_Action);
  END IF;
END$$

-- BranchBus (@Action): load, GetItemByKey, insert, update, save, delete, SearchById, SearchByName.
CREATE OR REPLACE PROCEDURE `_Branch_GetAction`(
  p_Action VARCHAR(100), p_ID VARCHAR(100), p_Name VARCHAR(255), p_Sign VARCHAR(100))
BEGIN
  IF p_Action IN ('load', 'GetItemByKey', 'SearchById', 'SearchByName') THEN
    SELECT `ID`, `Name`, `Sign` FROM `Branch`
    WHERE p_Action = 'load'
       OR (p_Action = 'GetItemByKey' AND `ID` = p_ID)
       OR (p_Action = 'SearchById' AND `ID` LIKE CONCAT('%', p_ID, '%'))
       OR (p_Action = 'SearchByName' AND `Name` LIKE CONCAT('%', p_Name, '%'))
    ORDER BY `ID`;
  ELSEIF p_Action = 'insert' THEN
    INSERT INTO `Branch` (`ID`, `Name`, `Sign`) VALUES (p_ID, p_Name, p_Sign);
  ELSEIF p_Action = 'update' THEN
    UPDATE `Branch` SET `Name` = p_Name, `Sign` = p_Sign WHERE `ID` = p_ID;
  ELSEIF p_Action = 'save' THEN
    INSERT INTO `Branch` (`ID`, `Name`, `Sign`) VALUES (p_ID, p_Name, p_Sign)
    ON DUPLICATE KEY UPDATE `Name` = VALUES(`Name`), `Sign` = VALUES(`Sign`);
  ELSEIF p_Action = 'delete' THEN
    DELETE FROM `Branch` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('_Branch_GetAction', p_Action);
  END IF;
END$$

-- CategoriesBus (@Action): load, GetItemByKey, insert, update, save, delete, SearchById,
-- SearchByName; and, by @CategoryID, for frmCategoriesList's change of units:
-- CheckForUpdate ("None" when the group's products have stock moves, so their units may not be
-- swapped), UpdateProductForSwapUnit (the products take the group's units),
-- UpdateProductForChangeUnit (a product unit equal to the old unit becomes the new one),
-- UpdateUnitIn_UnitOut.
CREATE OR REPLACE PROCEDURE `_Categories_GetAction`(
  p_Action VARCHAR(100), p_ID VARCHAR(100), p_Name VARCHAR(255), p_Origin VARCHAR(255), p_Note VARCHAR(2000),
  p_UnitID VARCHAR(100), p_UnitID2 VARCHAR(100), p_UnitIn VARCHAR(255), p_UnitOut VARCHAR(255),
  p_Number VARCHAR(100), p_UnitIDSpec VARCHAR(255), p_IsExportBySpec TINYINT(1), p_IsService TINYINT(1),
  p_IsMaterial TINYINT(1), p_IsCode TINYINT(1), p_UnitIDlength VARCHAR(255), p_UnitIDwidth VARCHAR(255),
  p_CategoryID VARCHAR(100), p_oldUnitID VARCHAR(100), p_oldUnitID2 VARCHAR(100))
BEGIN
  IF p_Action IN ('load', 'GetItemByKey', 'SearchById', 'SearchByName') THEN
    SELECT `ID`, `Name`, `Origin`, `Note`, `UnitID`, `UnitID2`, `UnitIn`, `UnitOut`, `Number`, `IsExportBySpec`,
           `UnitIDSpec`, `IsService`, `IsMaterial`, `IsCode`, `UnitIDlength`, `UnitIDwidth`
    FROM `Categories`
    WHERE p_Action = 'load'
       OR (p_Action = 'GetItemByKey' AND `ID` = p_ID)
       OR (p_Action = 'SearchById' AND `ID` LIKE CONCAT('%', p_ID, '%'))
       OR (p_Action = 'SearchByName' AND `Name` LIKE CONCAT('%', p_Name, '%'))
    ORDER BY `ID`;
  ELSEIF p_Action = 'insert' OR (p_Action = 'save' AND NOT EXISTS(SELECT 1 FROM `Categories` WHERE `ID` = p_ID)) THEN
    INSERT INTO `Categories` (`ID`, `Name`, `Origin`, `Note`, `UnitID`, `UnitID2`, `UnitIn`, `UnitOut`, `Number`,
      `IsExportBySpec`, `UnitIDSpec`, `IsService`, `IsMaterial`, `IsCode`, `UnitIDlength`, `UnitIDwidth`)
    VALUES (p_ID, p_Name, p_Origin, p_Note, p_UnitID, p_UnitID2, p_UnitIn, p_UnitOut, p_Number,
      IFNULL(p_IsExportBySpec, 0), p_UnitIDSpec, IFNULL(p_IsService, 0), IFNULL(p_IsMaterial, 0),
      IFNULL(p_IsCode, 0), p_UnitIDlength, p_UnitIDwidth);
  ELSEIF p_Action IN ('update', 'save') THEN
    UPDATE `Categories` SET `Name` = p_Name, `Origin` = p_Origin, `Note` = p_Note, `UnitID` = p_UnitID,
      `UnitID2` = p_UnitID2, `UnitIn` = p_UnitIn, `UnitOut` = p_UnitOut, `Number` = p_Number,
      `IsExportBySpec` = IFNULL(p_IsExportBySpec, 0), `UnitIDSpec` = p_UnitIDSpec,
      `IsService` = IFNULL(p_IsService, 0), `IsMaterial` = IFNULL(p_IsMaterial, 0), `IsCode` = IFNULL(p_IsCode, 0),
      `UnitIDlength` = p_UnitIDlength, `UnitIDwidth` = p_UnitIDwidth
    WHERE `ID` = p_ID;
  ELSEIF p_Action = 'delete' THEN
    CALL sp_RefuseDelete(EXISTS(SELECT 1 FROM `Product` WHERE `CategoryID` = p_ID), 'Product group', p_ID, 'a product');
    DELETE FROM `Categories` WHERE `ID` = p_ID;
  ELSEIF p_Action = 'CheckForUpdate' THEN
    SELECT IF(EXISTS(SELECT 1 FROM `Product` p WHERE p.`CategoryID` = p_CategoryID
                     AND (EXISTS(SELECT 1 FROM `ImportDetail` d WHERE d.`ProductID` = p.`ID`)
                          OR EXISTS(SELECT 1 FROM `ExportDetail` d WHERE d.`ProductID` = p.`ID`)
                          OR EXISTS(SELECT 1 FROM `Inventories` i WHERE i.`ProductID` = p.`ID`))),
              'None', 'OK') AS `CheckForUpdate`;
  ELSEIF p_Action = 'UpdateProductForSwapUnit' THEN
    UPDATE `Product` SET `UnitID` = p_UnitID, `UnitID2` = p_UnitID2, `UnitIn` = p_UnitIn, `UnitOut` = p_UnitOut
    WHERE `CategoryID` = p_CategoryID;
  ELSEIF p_Action = 'UpdateProductForChangeUnit' THEN
    UPDATE `Product` SET `UnitID` = IF(`UnitID` <=> p_oldUnitID, p_UnitID, `UnitID`),
      `UnitID2` = IF(`UnitID2` <=> p_oldUnitID2, p_UnitID2, `UnitID2`), `UnitIn` = p_UnitIn, `UnitOut` = p_UnitOut
    WHERE `CategoryID` = p_CategoryID;
  ELSEIF p_Action = 'UpdateUnitIn_UnitOut' THEN
    UPDATE `Product` SET `UnitIn` = p_UnitIn, `UnitOut` = p_UnitOut WHERE `CategoryID` = p_CategoryID;
  ELSE
    CALL sp_UnknownAction('_Categories_GetAction', p_Action);
  END IF;
END$$

-- ContractorBus (@Action): Contractors_<verb>; "UpadtePartial" keeps the fields the caller leaves out.
CREATE OR REPLACE PROCEDURE `_Contractor_GetAction`(
  p_Action VARCHAR(100), p_ID VARCHAR(100), p_Name VARCHAR(255), p_Address VARCHAR(255), p_Tel VARCHAR(255),
  p_Email VARCHAR(255), p_Fax VARCHAR(255), p_TaxCode VARCHAR(255), p_Note VARCHAR(2000))
BEGIN
  IF p_Action IN ('Contractors_GetAction', 'Contractors_GetItemsByKey', 'Contractors_SearchTable_ByID',
                  'Contractors_SearchTable_ByName', 'Contractors_SearchTable_ByAddress',
                  'Contractors_SearchTable_ByTel', 'Contractors_SearchTable_ByTaxCode') THEN
    SELECT `ID`, `Name`, `Address`, `Tel`, `Email`, `Fax`, `TaxCode`, `Note` FROM `Contractor`
    WHERE p_Action = 'Contractors_GetAction'
       OR (p_Action = 'Contractors_GetItemsByKey' AND `ID` = p_ID)
       OR (p_Action = 'Contractors_SearchTable_ByID' AND `ID` LIKE CONCAT('%', p_ID, '%'))
       OR (p_Action = 'Contractors_SearchTable_ByName' AND `Name` LIKE CONCAT('%', p_Name, '%'))
       OR (p_Action = 'Contractors_SearchTable_ByAddress' AND `Address` LIKE CONCAT('%', p_Address, '%'))
       OR (p_Action = 'Contractors_SearchTable_ByTel' AND `Tel` LIKE CONCAT('%', p_Tel, '%'))
       OR (p_Action = 'Contractors_SearchTable_ByTaxCode' AND `TaxCode` LIKE CONCAT('%', p_TaxCode, '%'))
    ORDER BY `ID`;
  ELSEIF p_Action = 'Contractors_Insert_Action' THEN
    INSERT INTO `Contractor` (`ID`, `Name`, `Address`, `Tel`, `Email`, `Fax`, `TaxCode`, `Note`)
    VALUES (p_ID, p_Name, p_Address, p_Tel, p_Email, p_Fax, p_TaxCode, p_Note);
  ELSEIF p_Action = 'Contractors_UpadtePartial_Action' THEN
    UPDATE `Contractor` SET `Name` = IFNULL(p_Name, `Name`), `Address` = IFNULL(p_Address, `Address`),
      `Tel` = IFNULL(p_Tel, `Tel`), `Email` = IFNULL(p_Email, `Email`), `Fax` = IFNULL(p_Fax, `Fax`),
      `TaxCode` = IFNULL(p_TaxCode, `TaxCode`), `Note` = IFNULL(p_Note, `Note`)
    WHERE `ID` = p_ID;
  ELSEIF p_Action = 'Contractors_Save_Action' THEN
    INSERT INTO `Contractor` (`ID`, `Name`, `Address`, `Tel`, `Email`, `Fax`, `TaxCode`, `Note`)
    VALUES (p_ID, p_Name, p_Address, p_Tel, p_Email, p_Fax, p_TaxCode, p_Note)
    ON DUPLICATE KEY UPDATE `Name` = VALUES(`Name`), `Address` = VALUES(`Address`), `Tel` = VALUES(`Tel`),
      `Email` = VALUES(`Email`), `Fax` = VALUES(`Fax`), `TaxCode` = VALUES(`TaxCode`), `Note` = VALUES(`Note`);
  ELSEIF p_Action = 'Contractors_Delete_Action' THEN
    CALL sp_RefuseDelete(EXISTS(SELECT 1 FROM `Customer` WHERE `ContractorID` = p_ID), 'Contractor', p_ID, 'a customer');
    DELETE FROM `Contractor` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('_Contractor_GetAction', p_Action);
  END IF;
END$$

-- CustomerBus (@ActionMode = SqlMapping.X = "X").  CUSTOMER_GET_BY_STOREID / _BY_USERID: the
-- customers of the stores ("A,B") / of the user's stores (Customer_Store, User_Store); CUSTOMER_LIST: the
-- customers (of @AreaID when given) for the Excel export, first columns in CustomerTemp's order;
-- CUSTOMER_TEMP_TO_CUSTOMER lists the sheet's IDs that exist already, then adds the others.
-- Deleting a customer deletes its store rows; one that has sales is refused.
CREATE OR REPLACE PROCEDURE `Customer_Update_Insert_Select`(
  p_ActionMode VARCHAR(100), p_ID VARCHAR(100), p_Name VARCHAR(255), p_Address VARCHAR(255), p_Tel VARCHAR(255),
  p_Email VARCHAR(255), p_Fax VARCHAR(255), p_TaxCode VARCHAR(255), p_Note VARCHAR(2000), p_AreaID VARCHAR(100),
  p_DebtLimit DECIMAL(18,2), p_NoPrintDebt TINYINT(1), p_Contact VARCHAR(255), p_ContactPhone VARCHAR(255),
  p_ContactEmail VARCHAR(255), p_ContractorID VARCHAR(100), p_StoreID VARCHAR(100), p_UserID VARCHAR(100))
BEGIN
  IF p_ActionMode IN ('GET_LIST', 'CUSTOMER_GET_BY_KEY', 'SEARCH_BY_ID', 'SEARCH_BY_NAME', 'SEARCH_BY_ADDRESS',
                      'SEARCH_BY_TEL', 'SEARCH_BY_TAXCODE', 'CUSTOMER_LIST') THEN
    SELECT `ID`, `Name`, `Address`, `Tel`, `Email`, `Fax`, `TaxCode`, `Note`, `AreaID`, `DebtLimit`, `NoPrintDebt`,
           `Contact`, `ContactPhone`, `ContactEmail`, `ContractorID`
    FROM `Customer`
    WHERE p_ActionMode = 'GET_LIST'
       OR (p_ActionMode = 'CUSTOMER_GET_BY_KEY' AND `ID` = p_ID)
       OR (p_ActionMode = 'SEARCH_BY_ID' AND `ID` LIKE CONCAT('%', p_ID, '%'))
       OR (p_ActionMode = 'SEARCH_BY_NAME' AND `Name` LIKE CONCAT('%', p_Name, '%'))
       OR (p_ActionMode = 'SEARCH_BY_ADDRESS' AND `Address` LIKE CONCAT('%', p_Address, '%'))
       OR (p_ActionMode = 'SEARCH_BY_TEL' AND `Tel` LIKE CONCAT('%', p_Tel, '%'))
       OR (p_ActionMode = 'SEARCH_BY_TAXCODE' AND `TaxCode` LIKE CONCAT('%', p_TaxCode, '%'))
       OR (p_ActionMode = 'CUSTOMER_LIST' AND (IFNULL(p_AreaID, '') = '' OR `AreaID` = p_AreaID))
    ORDER BY `ID`;
  ELSEIF p_ActionMode IN ('CUSTOMER_GET_BY_STOREID', 'CUSTOMER_GET_BY_USERID') THEN
    SELECT c.`ID`, c.`Name`, c.`Address`, c.`Tel`, c.`Email`, c.`Fax`, c.`TaxCode`, c.`Note`, c.`AreaID`,
           c.`DebtLimit`, c.`NoPrintDebt`, c.`Contact`, c.`ContactPhone`, c.`ContactEmail`, c.`ContractorID`
    FROM `Customer` c
    WHERE EXISTS(SELECT 1 FROM `Customer_Store` cs WHERE cs.`CustomerID` = c.`ID`
                 AND (FIND_IN_SET(cs.`StoreID`, p_StoreID)
                      OR (p_ActionMode = 'CUSTOMER_GET_BY_USERID'
                          AND cs.`StoreID` IN (SELECT `StoreID` FROM `User_Store` WHERE `UserID` = p_UserID))))
    ORDER BY c.`ID`;
  ELSEIF p_ActionMode = 'ADD_NEW' OR (p_ActionMode = 'SAVE_DATA' AND NOT EXISTS(SELECT 1 FROM `Customer` WHERE `ID` = p_ID)) THEN
    INSERT INTO `Customer` (`ID`, `Name`, `Address`, `Tel`, `Email`, `Fax`, `TaxCode`, `Note`, `AreaID`, `DebtLimit`,
      `NoPrintDebt`, `Contact`, `ContactPhone`, `ContactEmail`, `ContractorID`)
    VALUES (p_ID, p_Name, p_Address, p_Tel, p_Email, p_Fax, p_TaxCode, p_Note, p_AreaID, p_DebtLimit,
      IFNULL(p_NoPrintDebt, 0), p_Contact, p_ContactPhone, p_ContactEmail, p_ContractorID);
  ELSEIF p_ActionMode IN ('UPDATE_DATA', 'SAVE_DATA') THEN
    UPDATE `Customer` SET `Name` = p_Name, `Address` = p_Address, `Tel` = p_Tel, `Email` = p_Email, `Fax` = p_Fax,
      `TaxCode` = p_TaxCode, `Note` = p_Note, `AreaID` = p_AreaID, `DebtLimit` = p_DebtLimit,
      `NoPrintDebt` = IFNULL(p_NoPrintDebt, 0), `Contact` = p_Contact, `ContactPhone` = p_ContactPhone,
      `ContactEmail` = p_ContactEmail, `ContractorID` = p_ContractorID
    WHERE `ID` = p_ID;
  ELSEIF p_ActionMode = 'DELETE_DATA' THEN
    CALL sp_RefuseDelete(EXISTS(SELECT 1 FROM `Export` WHERE `CustomerID` = p_ID), 'Customer', p_ID, 'a sale');
    DELETE FROM `Customer_Store` WHERE `CustomerID` = p_ID;
    DELETE FROM `Customer` WHERE `ID` = p_ID;
  ELSEIF p_ActionMode = 'CUSTOMER_DELETE_TEMP' THEN
    DELETE FROM `CustomerTemp`;
  ELSEIF p_ActionMode = 'CUSTOMER_TEMP_TO_CUSTOMER' THEN
    SELECT t.* FROM `CustomerTemp` t WHERE EXISTS(SELECT 1 FROM `Customer` c WHERE c.`ID` = t.`ID`);
    INSERT IGNORE INTO `Customer` SELECT t.* FROM `CustomerTemp` t WHERE IFNULL(t.`ID`, '') <> '';
  ELSE
    CALL sp_UnknownAction('Customer_Update_Insert_Select', p_ActionMode);
  END IF;
END$$

-- Customer_StoreBus (@ActionMode): Customer_Stores_<verb>; the two columns are the key, so an
-- update, like a save, adds the pair when it is missing.
CREATE OR REPLACE PROCEDURE `Customer_Store_Update_Insert_Select`(
  p_ActionMode VARCHAR(100), p_CustomerID VARCHAR(100), p_StoreID VARCHAR(100))
BEGIN
  IF p_ActionMode IN ('Customer_Stores_GetAction', 'Customer_Stores_GetItemsByKey',
                      'Customer_Stores_ListByCustomerID', 'Customer_Stores_ListByStoreID') THEN
    SELECT `CustomerID`, `StoreID` FROM `Customer_Store`
    WHERE p_ActionMode = 'Customer_Stores_GetAction'
       OR (p_ActionMode = 'Customer_Stores_GetItemsByKey' AND `CustomerID` = p_CustomerID AND `StoreID` = p_StoreID)
       OR (p_ActionMode = 'Customer_Stores_ListByCustomerID' AND `CustomerID` = p_CustomerID)
       OR (p_ActionMode = 'Customer_Stores_ListByStoreID' AND `StoreID` = p_StoreID)
    ORDER BY `CustomerID`, `StoreID`;
  ELSEIF p_ActionMode = 'Customer_Stores_Insert_Action' THEN
    INSERT INTO `Customer_Store` (`CustomerID`, `StoreID`) VALUES (p_CustomerID, p_StoreID);
  ELSEIF p_ActionMode IN ('Customer_Stores_Save_Action', 'Customer_Stores_UpadtePartial_Action') THEN
    INSERT IGNORE INTO `Customer_Store` (`CustomerID`, `StoreID`) VALUES (p_CustomerID, p_StoreID);
  ELSEIF p_ActionMode = 'Customer_Stores_Delete_Action' THEN
    DELETE FROM `Customer_Store` WHERE `CustomerID` = p_CustomerID AND `StoreID` = p_StoreID;
  ELSEIF p_ActionMode = 'Customer_Stores_DeleteByCustomerID' THEN
    DELETE FROM `Customer_Store` WHERE `CustomerID` = p_CustomerID;
  ELSE
    CALL sp_UnknownAction('Customer_Store_Update_Insert_Select', p_ActionMode);
  END IF;
END$$

-- ExpenseBus (@ActionMode = SqlMapping.X = "X").
CREATE OR REPLACE PROCEDURE `Expense_Update_Insert_Select`(
  p_ActionMode VARCHAR(100), p_ID VARCHAR(100), p_Name VARCHAR(255), p_Note VARCHAR(2000))
BEGIN
  IF p_ActionMode IN ('GET_LIST', 'EXPENSE_GET_BY_KEY', 'SEARCH_BY_ID', 'SEARCH_BY_NAME') THEN
    SELECT `ID`, `Name`, `Note` FROM `Expense`
    WHERE p_ActionMode = 'GET_LIST'
       OR (p_ActionMode = 'EXPENSE_GET_BY_KEY' AND `ID` = p_ID)
       OR (p_ActionMode = 'SEARCH_BY_ID' AND `ID` LIKE CONCAT('%', p_ID, '%'))
       OR (p_ActionMode = 'SEARCH_BY_NAME' AND `Name` LIKE CONCAT('%', p_Name, '%'))
    ORDER BY `ID`;
  ELSEIF p_ActionMode = 'ADD_NEW' THEN
    INSERT INTO `Expense` (`ID`, `Name`, `Note`) VALUES (p_ID, p_Name, p_Note);
  ELSEIF p_ActionMode = 'UPDATE_DATA' THEN
    UPDATE `Expense` SET `Name` = p_Name, `Note` = p_Note WHERE `ID` = p_ID;
  ELSEIF p_ActionMode = 'SAVE_DATA' THEN
    INSERT INTO `Expense` (`ID`, `Name`, `Note`) VALUES (p_ID, p_Name, p_Note)
    ON DUPLICATE KEY UPDATE `Name` = VALUES(`Name`), `Note` = VALUES(`Note`);
  ELSEIF p_ActionMode = 'DELETE_DATA' THEN
    CALL sp_RefuseDelete(EXISTS(SELECT 1 FROM `Payment` WHERE `Ph_ExpenseID` = p_ID)
      OR EXISTS(SELECT 1 FROM `PaymentBank` WHERE `ExpenseID` = p_ID), 'Expense', p_ID, 'a payment');
    DELETE FROM `Expense` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('Expense_Update_Insert_Select', p_ActionMode);
  END IF;
END$$

-- IncomeBus (@Action): GetAllItem, GetItemByKey, AddNew, Update, Save, Delete, SearchByID, SearchByName.
CREATE OR REPLACE PROCEDURE `GetActionIncome`(
  p_Action VARCHAR(100), p_ID VARCHAR(100), p_Name VARCHAR(255), p_Note VARCHAR(2000))
BEGIN
  IF p_Action IN ('GetAllItem', 'GetItemByKey', 'SearchByID', 'SearchByName') THEN
    SELECT `ID`, `Name`, `Note` FROM `Income`
    WHERE p_Action = 'GetAllItem'
       OR (p_Action = 'GetItemByKey' AND `ID` = p_ID)
       OR (p_Action = 'SearchByID' AND `ID` LIKE CONCAT('%', p_ID, '%'))
       OR (p_Action = 'SearchByName' AND `Name` LIKE CONCAT('%', p_Name, '%'))
    ORDER BY `ID`;
  ELSEIF p_Action = 'AddNew' THEN
    INSERT INTO `Income` (`ID`, `Name`, `Note`) VALUES (p_ID, p_Name, p_Note);
  ELSEIF p_Action = 'Update' THEN
    UPDATE `Income` SET `Name` = p_Name, `Note` = p_Note WHERE `ID` = p_ID;
  ELSEIF p_Action = 'Save' THEN
    INSERT INTO `Income` (`ID`, `Name`, `Note`) VALUES (p_ID, p_Name, p_Note)
    ON DUPLICATE KEY UPDATE `Name` = VALUES(`Name`), `Note` = VALUES(`Note`);
  ELSEIF p_Action = 'Delete' THEN
    CALL sp_RefuseDelete(EXISTS(SELECT 1 FROM `Receipt` WHERE `IncomeID` = p_ID)
      OR EXISTS(SELECT 1 FROM `ReceiptBank` WHERE `IncomeID` = p_ID)
      OR EXISTS(SELECT 1 FROM `IncomeVoucher` WHERE `IncomeID` = p_ID), 'Income', p_ID, 'a receipt');
    DELETE FROM `Income` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('GetActionIncome', p_Action);
  END IF;
END$$

-- ExportTypeBus (parameters sent without "@": Action, ID, Name, Note): Export_Type_<verb>.  The ID
-- is a number; an AddNew without one takes the next.
CREATE OR REPLACE PROCEDURE `spd_Export_Type`(
  p_Action VARCHAR(100), p_ID VARCHAR(100), p_Name VARCHAR(255), p_Note VARCHAR(2000))
BEGIN
  IF p_Action IN ('Export_Type_ListAll', 'Export_Type_GetByKey') THEN
    SELECT `ID`, `Name`, `Note` FROM `ExportType`
    WHERE p_Action = 'Export_Type_ListAll' OR `ID` = p_ID ORDER BY `ID`;
  ELSEIF p_Action = 'Export_Type_Add' THEN
    INSERT INTO `ExportType` (`ID`, `Name`, `Note`) VALUES (NULLIF(p_ID, ''), p_Name, p_Note);
  ELSEIF p_Action = 'Export_Type_Update' THEN
    UPDATE `ExportType` SET `Name` = p_Name, `Note` = p_Note WHERE `ID` = p_ID;
  ELSEIF p_Action = 'Export_Type_Save' THEN
    INSERT INTO `ExportType` (`ID`, `Name`, `Note`) VALUES (NULLIF(p_ID, ''), p_Name, p_Note)
    ON DUPLICATE KEY UPDATE `Name` = VALUES(`Name`), `Note` = VALUES(`Note`);
  ELSEIF p_Action = 'Export_Type_Delete' THEN
    CALL sp_RefuseDelete(EXISTS(SELECT 1 FROM `Export` WHERE `ExportTypeID` = p_ID), 'Export kind', p_ID, 'a sale');
    DELETE FROM `ExportType` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('spd_Export_Type', p_Action);
  END IF;
END$$

-- ImportTypeBus (@Action): GetAllItem, GetItemByKey, AddNew, Update, Save, Delete.  The ID is a
-- number; an AddNew without one takes the next.
CREATE OR REPLACE PROCEDURE `GetActionNhapXuat`(
  p_Action VARCHAR(100), p_ID VARCHAR(100), p_Name VARCHAR(255), p_Note VARCHAR(2000))
BEGIN
  IF p_Action IN ('GetAllItem', 'GetItemByKey') THEN
    SELECT `ID`, `Name`, `Note` FROM `ImportType`
    WHERE p_Action = 'GetAllItem' OR `ID` = p_ID ORDER BY `ID`;
  ELSEIF p_Action = 'AddNew' THEN
    INSERT INTO `ImportType` (`ID`, `Name`, `Note`) VALUES (NULLIF(p_ID, ''), p_Name, p_Note);
  ELSEIF p_Action = 'Update' THEN
    UPDATE `ImportType` SET `Name` = p_Name, `Note` = p_Note WHERE `ID` = p_ID;
  ELSEIF p_Action = 'Save' THEN
    INSERT INTO `ImportType` (`ID`, `Name`, `Note`) VALUES (NULLIF(p_ID, ''), p_Name, p_Note)
    ON DUPLICATE KEY UPDATE `Name` = VALUES(`Name`), `Note` = VALUES(`Note`);
  ELSEIF p_Action = 'Delete' THEN
    CALL sp_RefuseDelete(EXISTS(SELECT 1 FROM `Import` WHERE `ImportTypeID` = p_ID), 'Import kind', p_ID, 'a purchase');
    DELETE FROM `ImportType` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('GetActionNhapXuat', p_Action);
  END IF;
END$$

-- StoreBus (@Action): SP_STORE_<VERB>; LISTBYUSERID: the user's stores (User_Store), the primary
-- first; GETITEMDEFAULT: the store marked IsDefault.
CREATE OR REPLACE PROCEDURE `GetActionStore`(
  p_Action VARCHAR(100), p_ID VARCHAR(100), p_Name VARCHAR(255), p_Address VARCHAR(255), p_Note VARCHAR(2000),
  p_Tel VARCHAR(255), p_IsDefault TINYINT(1), p_Sign VARCHAR(100), p_UserID VARCHAR(100))
BEGIN
  IF p_Action IN ('SP_STORE_GETLIST', 'SP_STORE_GETITEMBYKEY', 'SP_STORE_GETITEMDEFAULT',
                  'SP_STORE_SELECTBYID', 'SP_STORE_SELECTBYNAME') THEN
    SELECT `ID`, `Name`, `Address`, `Note`, `Tel`, `IsDefault`, `Sign` FROM `Store`
    WHERE p_Action = 'SP_STORE_GETLIST'
       OR (p_Action = 'SP_STORE_GETITEMBYKEY' AND `ID` = p_ID)
       OR (p_Action = 'SP_STORE_GETITEMDEFAULT' AND `IsDefault` = 1)
       OR (p_Action = 'SP_STORE_SELECTBYID' AND `ID` LIKE CONCAT('%', p_ID, '%'))
       OR (p_Action = 'SP_STORE_SELECTBYNAME' AND `Name` LIKE CONCAT('%', p_Name, '%'))
    ORDER BY `ID`;
  ELSEIF p_Action = 'SP_STORE_LISTBYUSERID' THEN
    SELECT s.`ID`, s.`Name`, s.`Address`, s.`Note`, s.`Tel`, s.`IsDefault`, s.`Sign`
    FROM `Store` s JOIN `User_Store` us ON us.`StoreID` = s.`ID`
    WHERE us.`UserID` = p_UserID ORDER BY us.`IsPrimary` DESC, s.`ID`;
  ELSEIF p_Action = 'SP_STORE_ADDNEW' THEN
    INSERT INTO `Store` (`ID`, `Name`, `Address`, `Note`, `Tel`, `IsDefault`, `Sign`)
    VALUES (p_ID, p_Name, p_Address, p_Note, p_Tel, IFNULL(p_IsDefault, 0), p_Sign);
  ELSEIF p_Action = 'SP_STORE_UPDATE' THEN
    UPDATE `Store` SET `Name` = p_Name, `Address` = p_Address, `Note` = p_Note, `Tel` = p_Tel,
      `IsDefault` = IFNULL(p_IsDefault, 0), `Sign` = p_Sign WHERE `ID` = p_ID;
  ELSEIF p_Action = 'SP_STORE_SAVE' THEN
    INSERT INTO `Store` (`ID`, `Name`, `Address`, `Note`, `Tel`, `IsDefault`, `Sign`)
    VALUES (p_ID, p_Name, p_Address, p_Note, p_Tel, IFNULL(p_IsDefault, 0), p_Sign)
    ON DUPLICATE KEY UPDATE `Name` = VALUES(`Name`), `Address` = VALUES(`Address`), `Note` = VALUES(`Note`),
      `Tel` = VALUES(`Tel`), `IsDefault` = VALUES(`IsDefault`), `Sign` = VALUES(`Sign`);
  ELSEIF p_Action = 'SP_STORE_DELETE' THEN
    CALL sp_RefuseDelete(EXISTS(SELECT 1 FROM `User_Store` WHERE `StoreID` = p_ID), 'Store', p_ID, 'a user');
    CALL sp_RefuseDelete(EXISTS(SELECT 1 FROM `Import` WHERE `StoreID` = p_ID)
      OR EXISTS(SELECT 1 FROM `Export` WHERE `StoreID` = p_ID), 'Store', p_ID, 'a voucher');
    DELETE FROM `Customer_Store` WHERE `StoreID` = p_ID;
    DELETE FROM `Vendor_Store` WHERE `StoreID` = p_ID;
    DELETE FROM `Store` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('GetActionStore', p_Action);
  END IF;
END$$

-- UnitBus (@Action): SP_UNIT_<VERB>; LISTBYPRODUCTID: the product's unit and second unit.
CREATE OR REPLACE PROCEDURE `GetActionUnit`(
  p_Action VARCHAR(100), p_Name VARCHAR(255), p_ID VARCHAR(100), p_Note VARCHAR(2000), p_ProductID VARCHAR(100))
BEGIN
  IF p_Action IN ('SP_UNIT_GETLIST', 'SP_UNIT_GETITEMBYKEY') THEN
    SELECT `ID`, `Name`, `Note` FROM `Unit`
    WHERE p_Action = 'SP_UNIT_GETLIST' OR `ID` = p_ID ORDER BY `ID`;
  ELSEIF p_Action = 'SP_UNIT_LISTBYPRODUCTID' THEN
    SELECT u.`ID`, u.`Name`, u.`Note` FROM `Unit` u
    WHERE EXISTS(SELECT 1 FROM `Product` p WHERE p.`ID` = p_ProductID AND u.`ID` IN (p.`UnitID`, p.`UnitID2`))
    ORDER BY u.`ID`;
  ELSEIF p_Action = 'SP_UNIT_ADDNEW' THEN
    INSERT INTO `Unit` (`ID`, `Name`, `Note`) VALUES (p_ID, p_Name, p_Note);
  ELSEIF p_Action = 'SP_UNIT_UPDATE' THEN
    UPDATE `Unit` SET `Name` = p_Name, `Note` = p_Note WHERE `ID` = p_ID;
  ELSEIF p_Action = 'SP_UNIT_SAVE' THEN
    INSERT INTO `Unit` (`ID`, `Name`, `Note`) VALUES (p_ID, p_Name, p_Note)
    ON DUPLICATE KEY UPDATE `Name` = VALUES(`Name`), `Note` = VALUES(`Note`);
  ELSEIF p_Action = 'SP_UNIT_DELETE' THEN
    CALL sp_RefuseDelete(EXISTS(SELECT 1 FROM `Product` WHERE p_ID IN (`UnitID`, `UnitID2`)), 'Unit', p_ID, 'a product');
    DELETE FROM `Unit` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('GetActionUnit', p_Action);
  END IF;
END$$

-- VendorBus (@Action = SqlAction.X = "X"; procedure My.Resources.GetVendorAction).
-- List_Vendor_By_UserID: the vendors of the user's stores (Vendor_Store, User_Store);
-- ListForExportExcel: every vendor, in SM_VendorTemp's column order; VendorTempToVendor lists the
-- sheet's rows that are not added (no ID, or an ID that exists), then adds the others.
-- Deleting a vendor deletes its store rows; one that has purchases is refused.
CREATE OR REPLACE PROCEDURE `GetActionVendor`(
  p_Action VARCHAR(100), p_ID VARCHAR(100), p_Name VARCHAR(255), p_Address VARCHAR(255), p_Tel VARCHAR(255),
  p_Email VARCHAR(255), p_Fax VARCHAR(255), p_TaxCode VARCHAR(255), p_Note VARCHAR(2000),
  p_DebtLimit DECIMAL(18,2), p_UserID VARCHAR(100))
BEGIN
  IF p_Action IN ('GetAll', 'GetByKey', 'searchByID', 'searchByName', 'searchByAddress', 'searchByTel',
                  'searchByTaxCode', 'ListForExportExcel', 'List_Vendor_By_UserID') THEN
    SELECT v.`ID`, v.`Name`, v.`Address`, v.`Tel`, v.`Email`, v.`Fax`, v.`TaxCode`, v.`Note`, v.`DebtLimit`
    FROM `Vendor` v
    WHERE p_Action IN ('GetAll', 'ListForExportExcel')
       OR (p_Action = 'GetByKey' AND v.`ID` = p_ID)
       OR (p_Action = 'searchByID' AND v.`ID` LIKE CONCAT('%', p_ID, '%'))
       OR (p_Action = 'searchByName' AND v.`Name` LIKE CONCAT('%', p_Name, '%'))
       OR (p_Action = 'searchByAddress' AND v.`Address` LIKE CONCAT('%', p_Address, '%'))
       OR (p_Action = 'searchByTel' AND v.`Tel` LIKE CONCAT('%', p_Tel, '%'))
       OR (p_Action = 'searchByTaxCode' AND v.`TaxCode` LIKE CONCAT('%', p_TaxCode, '%'))
       OR (p_Action = 'List_Vendor_By_UserID' AND EXISTS(SELECT 1 FROM `Vendor_Store` vs
             JOIN `User_Store` us ON us.`StoreID` = vs.`StoreID`
             WHERE vs.`VendorID` = v.`ID` AND us.`UserID` = p_UserID))
    ORDER BY v.`ID`;
  ELSEIF p_Action = 'AddNew' OR (p_Action = 'Save' AND NOT EXISTS(SELECT 1 FROM `Vendor` WHERE `ID` = p_ID)) THEN
    INSERT INTO `Vendor` (`ID`, `Name`, `Address`, `Tel`, `Email`, `Fax`, `TaxCode`, `Note`, `DebtLimit`)
    VALUES (p_ID, p_Name, p_Address, p_Tel, p_Email, p_Fax, p_TaxCode, p_Note, p_DebtLimit);
  ELSEIF p_Action IN ('Update', 'Save') THEN
    UPDATE `Vendor` SET `Name` = p_Name, `Address` = p_Address, `Tel` = p_Tel, `Email` = p_Email, `Fax` = p_Fax,
      `TaxCode` = p_TaxCode, `Note` = p_Note, `DebtLimit` = p_DebtLimit WHERE `ID` = p_ID;
  ELSEIF p_Action = 'Delete' THEN
    CALL sp_RefuseDelete(EXISTS(SELECT 1 FROM `Import` WHERE `ObjectID` = p_ID), 'Vendor', p_ID, 'a purchase');
    DELETE FROM `Vendor_Store` WHERE `VendorID` = p_ID;
    DELETE FROM `Vendor` WHERE `ID` = p_ID;
  ELSEIF p_Action = 'DeleteVendorTemp' THEN
    DELETE FROM `SM_VendorTemp`;
  ELSEIF p_Action = 'VendorTempToVendor' THEN
    SELECT t.* FROM `SM_VendorTemp` t
    WHERE IFNULL(t.`ID`, '') = '' OR EXISTS(SELECT 1 FROM `Vendor` v WHERE v.`ID` = t.`ID`);
    INSERT IGNORE INTO `Vendor` SELECT t.* FROM `SM_VendorTemp` t WHERE IFNULL(t.`ID`, '') <> '';
  ELSE
    CALL sp_UnknownAction('GetActionVendor', p_Action);
  END IF;
END$$

-- Vendor_StoreBus (@Action = SqlAction.X = "X"; procedure My.Resources.GetAction); the two
-- columns are the key, so an update, like a save, adds the pair when it is missing.
CREATE OR REPLACE PROCEDURE `GetActionVendor_Store`(
  p_Action VARCHAR(100), p_VendorID VARCHAR(100), p_StoreID VARCHAR(100))
BEGIN
  IF p_Action IN ('GetAll', 'GetByKey', 'List_Vendor_By_VendorID', 'List_Store_By_StoreID') THEN
    SELECT `VendorID`, `StoreID` FROM `Vendor_Store`
    WHERE p_Action = 'GetAll'
       OR (p_Action = 'GetByKey' AND `VendorID` = p_VendorID AND `StoreID` = p_StoreID)
       OR (p_Action = 'List_Vendor_By_VendorID' AND `VendorID` = p_VendorID)
       OR (p_Action = 'List_Store_By_StoreID' AND `StoreID` = p_StoreID)
    ORDER BY `VendorID`, `StoreID`;
  ELSEIF p_Action = 'AddNew' THEN
    INSERT INTO `Vendor_Store` (`VendorID`, `StoreID`) VALUES (p_VendorID, p_StoreID);
  ELSEIF p_Action IN ('Save', 'Update') THEN
    INSERT IGNORE INTO `Vendor_Store` (`VendorID`, `StoreID`) VALUES (p_VendorID, p_StoreID);
  ELSEIF p_Action = 'Delete' THEN
    DELETE FROM `Vendor_Store` WHERE `VendorID` = p_VendorID AND `StoreID` = p_StoreID;
  ELSEIF p_Action = 'Delete_Vendor_Store' THEN
    DELETE FROM `Vendor_Store` WHERE `VendorID` = p_VendorID;
  ELSE
    CALL sp_UnknownAction('GetActionVendor_Store', p_Action);
  END IF;
END$$

-- ProductBus (@Action = the constant's name, e.g. _getListSQL).  _searchByNameSQL gets the name in
-- @ID.  _listForExportExcelSQL gives the columns of SM_ProductTemp, in its order, so that a sheet
-- written by the export reads back through the import; _productTempToProductSQL lists (as Code)
-- the sheet's products that are not added (no ID, an ID that exists, an unknown group), then adds
-- the others with their group's UnitIn/UnitOut.  _updateSalePriceByCategoryIDSQL
-- (frmSalePriceByCategories) sets the group's sale prices, leaving a price given as 0 as it was.
CREATE OR REPLACE PROCEDURE `spProduct`(
  p_Action VARCHAR(100), p_ID VARCHAR(100), p_Name VARCHAR(255), p_BuyPrice DECIMAL(18,4), p_CategoryID VARCHAR(100),
  p_Diameter DECIMAL(18,4), p_Formula VARCHAR(2000), p_Length DECIMAL(18,4), p_MaxQuantity DECIMAL(18,4),
  p_MinQuantity DECIMAL(18,4), p_Name2 VARCHAR(255), p_Note VARCHAR(2000), p_QuantityRate DECIMAL(18,4),
  p_SalePrice DECIMAL(18,4), p_Spec VARCHAR(255), p_Status INT, p_TaxRate DECIMAL(18,4), p_ProfitRate DECIMAL(18,4),
  p_Thick DECIMAL(18,4), p_UnitID VARCHAR(100), p_UnitID2 VARCHAR(100), p_UnitOut VARCHAR(255), p_UnitIn VARCHAR(255),
  p_UpdateTime DATETIME, p_UserID VARCHAR(100), p_Wide DECIMAL(18,4), p_SalePrice2 DECIMAL(18,4),
  p_EditValue1 DECIMAL(18,4), p_EditValue2 DECIMAL(18,4), p_ToDate DATETIME)
BEGIN
  IF p_Action IN ('_getListSQL', '_getItemByKeySQL', '_searchByIDSQL', '_searchByNameSQL',
                  '_listByCategoryIDSQL', '_getListByMaterialSQL') THEN
    SELECT p.* FROM `Product` p
    WHERE p_Action = '_getListSQL'
       OR (p_Action = '_getItemByKeySQL' AND p.`ID` = p_ID)
       OR (p_Action = '_searchByIDSQL' AND p.`ID` LIKE CONCAT('%', p_ID, '%'))
       OR (p_Action = '_searchByNameSQL' AND p.`Name` LIKE CONCAT('%', p_ID, '%'))
       OR (p_Action = '_listByCategoryIDSQL' AND p.`CategoryID` = p_CategoryID)
       OR (p_Action = '_getListByMaterialSQL'
           AND EXISTS(SELECT 1 FROM `Categories` c WHERE c.`ID` = p.`CategoryID` AND c.`IsMaterial` = 1))
    ORDER BY p.`ID`;
  ELSEIF p_Action = '_addNewSQL' OR (p_Action = '_saveSQL' AND NOT EXISTS(SELECT 1 FROM `Product` WHERE `ID` = p_ID)) THEN
    INSERT INTO `Product` (`ID`, `Name`, `Name2`, `UnitID`, `UnitID2`, `Spec`, `BuyPrice`, `SalePrice`, `TaxRate`,
      `ProfitRate`, `MaxQuantity`, `MinQuantity`, `CategoryID`, `Note`, `UnitIn`, `UnitOut`, `QuantityRate`, `Thick`,
      `Wide`, `Length`, `Diameter`, `Formula`, `Status`, `UserID`, `UpdateTime`, `SalePrice2`)
    VALUES (p_ID, p_Name, p_Name2, p_UnitID, p_UnitID2, p_Spec, p_BuyPrice, p_SalePrice, p_TaxRate,
      p_ProfitRate, p_MaxQuantity, p_MinQuantity, p_CategoryID, p_Note, p_UnitIn, p_UnitOut, p_QuantityRate, p_Thick,
      p_Wide, p_Length, p_Diameter, p_Formula, p_Status, p_UserID, IFNULL(p_UpdateTime, NOW()), p_SalePrice2);
  ELSEIF p_Action IN ('_updateSQL', '_saveSQL') THEN
    UPDATE `Product` SET `Name` = p_Name, `Name2` = p_Name2, `UnitID` = p_UnitID, `UnitID2` = p_UnitID2,
      `Spec` = p_Spec, `BuyPrice` = p_BuyPrice, `SalePrice` = p_SalePrice, `TaxRate` = p_TaxRate,
      `ProfitRate` = p_ProfitRate, `MaxQuantity` = p_MaxQuantity, `MinQuantity` = p_MinQuantity,
      `CategoryID` = p_CategoryID, `Note` = p_Note, `UnitIn` = p_UnitIn, `UnitOut` = p_UnitOut,
      `QuantityRate` = p_QuantityRate, `Thick` = p_Thick, `Wide` = p_Wide, `Length` = p_Length,
      `Diameter` = p_Diameter, `Formula` = p_Formula, `Status` = p_Status, `UserID` = p_UserID,
      `UpdateTime` = IFNULL(p_UpdateTime, NOW()), `SalePrice2` = p_SalePrice2
    WHERE `ID` = p_ID;
  ELSEIF p_Action = '_deleteSQL' THEN
    CALL sp_RefuseDelete(EXISTS(SELECT 1 FROM `ImportDetail` WHERE `ProductID` = p_ID)
      OR EXISTS(SELECT 1 FROM `ExportDetail` WHERE `ProductID` = p_ID), 'Product', p_ID, 'a voucher');
    DELETE FROM `ProductSalePrice` WHERE `ProductID` = p_ID;
    DELETE FROM `Product` WHERE `ID` = p_ID;
  ELSEIF p_Action = '_updatePriceByCategoryIDSQL' THEN
    UPDATE `Product` SET `BuyPrice` = p_BuyPrice, `SalePrice` = p_SalePrice WHERE `CategoryID` = p_CategoryID;
  ELSEIF p_Action = '_updateSalePriceByCategoryIDSQL' THEN
    UPDATE `Product` SET `SalePrice` = IF(IFNULL(p_EditValue1, 0) <> 0, p_EditValue1, `SalePrice`),
      `SalePrice2` = IF(IFNULL(p_EditValue2, 0) <> 0, p_EditValue2, `SalePrice2`),
      `UpdateTime` = IFNULL(p_ToDate, NOW())
    WHERE `CategoryID` = p_CategoryID AND (IFNULL(p_EditValue1, 0) <> 0 OR IFNULL(p_EditValue2, 0) <> 0);
  ELSEIF p_Action = '_listForExportExcelSQL' THEN
    SELECT `ID`, `Name`, `Name2`, `CategoryID`, `UnitID`, `UnitID2`, `Spec`, `BuyPrice`, `SalePrice`, `SalePrice2`
    FROM `Product` WHERE IFNULL(p_CategoryID, '') = '' OR `CategoryID` = p_CategoryID ORDER BY `ID`;
  ELSEIF p_Action = '_deleteProductTempSQL' THEN
    DELETE FROM `SM_ProductTemp`;
  ELSEIF p_Action = '_productTempToProductSQL' THEN
    SELECT t.`ID` AS `Code`, t.* FROM `SM_ProductTemp` t
    WHERE IFNULL(t.`ID`, '') = '' OR EXISTS(SELECT 1 FROM `Product` p WHERE p.`ID` = t.`ID`)
       OR NOT EXISTS(SELECT 1 FROM `Categories` c WHERE c.`ID` = t.`CategoryID`);
    INSERT IGNORE INTO `Product` (`ID`, `Name`, `Name2`, `CategoryID`, `UnitID`, `UnitID2`, `Spec`, `BuyPrice`,
      `SalePrice`, `SalePrice2`, `UnitIn`, `UnitOut`, `UserID`, `UpdateTime`)
    SELECT t.`ID`, t.`Name`, t.`Name2`, t.`CategoryID`, t.`UnitID`, t.`UnitID2`, t.`Spec`, t.`BuyPrice`,
      t.`SalePrice`, t.`SalePrice2`, c.`UnitIn`, c.`UnitOut`, p_UserID, NOW()
    FROM `SM_ProductTemp` t JOIN `Categories` c ON c.`ID` = t.`CategoryID`
    WHERE IFNULL(t.`ID`, '') <> '';
  ELSE
    CALL sp_UnknownAction('spProduct', p_Action);
  END IF;
END$$

-- ProductSalePriceBus (@Action = the constant's name): a customer's sale prices from a date on
-- (key Date + ProductID + CustomerID; Date is a day).  GetListDateByCustomerIDSQL: the customer's
-- price dates, newest first; ListTableByCustomerID_DateSQL (@Date1): frmProductSalePrice's grid;
-- _getLastItemByDate_ProductID_CustomerIDSQL: the price in force on @Date; _saveSQL replaces the
-- row; _addNewSQL refuses a row that exists; _tempToProductSalePriceSQL moves the sheet's rows in,
-- replacing the same keys.
CREATE OR REPLACE PROCEDURE `spProductSalePrice`(
  p_Action VARCHAR(100), p_Date DATETIME, p_ProductID VARCHAR(100), p_CustomerID VARCHAR(100),
  p_SalePrice DECIMAL(18,4), p_SalePrice2 DECIMAL(18,4), p_SalePrice3 DECIMAL(18,4), p_Date1 DATETIME)
BEGIN
  DECLARE v_Date DATETIME DEFAULT DATE(p_Date);
  IF p_Action IN ('_getListSQL', '_getItemByKeySQL', '_listByDateSQL', '_listByProductIDSQL') THEN
    SELECT `Date`, `ProductID`, `CustomerID`, `SalePrice`, `SalePrice2`, `SalePrice3` FROM `ProductSalePrice`
    WHERE p_Action = '_getListSQL'
       OR (p_Action = '_getItemByKeySQL' AND `Date` = v_Date AND `ProductID` = p_ProductID
           AND (p_CustomerID IS NULL OR `CustomerID` = p_CustomerID))
       OR (p_Action = '_listByDateSQL' AND `Date` = v_Date)
       OR (p_Action = '_listByProductIDSQL' AND `ProductID` = p_ProductID)
    ORDER BY `Date` DESC, `CustomerID`, `ProductID`;
  ELSEIF p_Action = '_getLastItemByDate_ProductID_CustomerIDSQL' THEN
    SELECT `Date`, `ProductID`, `CustomerID`, `SalePrice`, `SalePrice2`, `SalePrice3` FROM `ProductSalePrice`
    WHERE `ProductID` = p_ProductID AND `CustomerID` = p_CustomerID AND `Date` <= p_Date
    ORDER BY `Date` DESC LIMIT 1;
  ELSEIF p_Action IN ('_getListDateSQL', 'GetListDateByCustomerIDSQL') THEN
    SELECT DISTINCT `Date` FROM `ProductSalePrice`
    WHERE p_Action = '_getListDateSQL' OR `CustomerID` = p_CustomerID ORDER BY `Date` DESC;
  ELSEIF p_Action IN ('ListTableByCustomerID_DateSQL', '_listForExcelSQL') THEN
    SELECT s.`Date`, s.`ProductID`, s.`CustomerID`, s.`SalePrice` AS `salePrice`, s.`SalePrice2` AS `salePrice2`,
           s.`SalePrice3` AS `salePrice3`, p.`Name` AS `ProductName`, p.`UnitID` AS `UnitName`
    FROM `ProductSalePrice` s LEFT JOIN `Product` p ON p.`ID` = s.`ProductID`
    WHERE s.`CustomerID` = p_CustomerID AND s.`Date` = DATE(p_Date1) ORDER BY s.`ProductID`;
  ELSEIF p_Action = '_addNewSQL' THEN
    IF EXISTS(SELECT 1 FROM `ProductSalePrice` WHERE `Date` = v_Date AND `ProductID` = p_ProductID
              AND `CustomerID` <=> p_CustomerID) THEN
      SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'This sale price (day, product, customer) exists already';
    END IF;
    INSERT INTO `ProductSalePrice` (`Date`, `ProductID`, `CustomerID`, `SalePrice`, `SalePrice2`, `SalePrice3`)
    VALUES (v_Date, p_ProductID, p_CustomerID, p_SalePrice, p_SalePrice2, p_SalePrice3);
  ELSEIF p_Action = '_updateSQL' THEN
    UPDATE `ProductSalePrice` SET `SalePrice` = p_SalePrice, `SalePrice2` = p_SalePrice2, `SalePrice3` = p_SalePrice3
    WHERE `Date` = v_Date AND `ProductID` = p_ProductID AND `CustomerID` <=> p_CustomerID;
  ELSEIF p_Action IN ('_saveSQL', '_deleteSQL') THEN
    DELETE FROM `ProductSalePrice` WHERE `Date` = v_Date AND `ProductID` = p_ProductID AND `CustomerID` <=> p_CustomerID;
    IF p_Action = '_saveSQL' THEN
      INSERT INTO `ProductSalePrice` (`Date`, `ProductID`, `CustomerID`, `SalePrice`, `SalePrice2`, `SalePrice3`)
      VALUES (v_Date, p_ProductID, p_CustomerID, p_SalePrice, p_SalePrice2, p_SalePrice3);
    END IF;
  ELSEIF p_Action = '_deleteByCustomerID_DateSQL' THEN
    DELETE FROM `ProductSalePrice` WHERE `CustomerID` = p_CustomerID AND `Date` = v_Date;
  ELSEIF p_Action = '_deleteProductSalePriceTempSQL' THEN
    DELETE FROM `ProductSalePriceTemp`;
  ELSEIF p_Action = '_tempToProductSalePriceSQL' THEN
    DELETE s FROM `ProductSalePrice` s JOIN `ProductSalePriceTemp` t ON s.`Date` = DATE(t.`Date`)
      AND s.`ProductID` = t.`ProductID` AND s.`CustomerID` <=> t.`CustomerID`;
    INSERT INTO `ProductSalePrice` (`Date`, `ProductID`, `CustomerID`, `SalePrice`, `SalePrice2`, `SalePrice3`)
    SELECT DATE(`Date`), `ProductID`, `CustomerID`, `SalePrice`, `SalePrice2`, `SalePrice3` FROM `ProductSalePriceTemp`
    WHERE IFNULL(`ProductID`, '') <> '' AND `Date` IS NOT NULL;
  ELSE
    CALL sp_UnknownAction('spProductSalePrice', p_Action);
  END IF;
END$$

-- ProcessingTypeBus (@Action): ProcessingType_<verb>; the table's columns are the names the
-- entity reads (Ph_ID, Pr_*).  _IsUsing answers 1 when a sale line uses the kind;
-- _ListByProductID: the kinds whose formula names the product; _TempToProcessingType lists the
-- sheet's rows that are not added (no ID, or an ID that exists; ID = Ph_ID), then adds the others.
CREATE OR REPLACE PROCEDURE `spr_ProcessingType`(
  p_Action VARCHAR(100), p_Name VARCHAR(255), p_ID VARCHAR(100), p_Note VARCHAR(2000), p_Rate DECIMAL(18,4),
  p_SalePrice DECIMAL(18,4), p_SalePrice2 DECIMAL(18,4), p_Formula VARCHAR(255), p_ProductID VARCHAR(100))
BEGIN
  IF p_Action IN ('ProcessingType_List', 'ProcessingType_GetByID', 'ProcessingType_SearchByID',
                  'ProcessingType_SearchByName', 'ProcessingType_ListByProductID', 'ProcessingType_ListForExportExcel') THEN
    SELECT `Ph_ID`, `Pr_Name`, `Pr_Note`, `Pr_Rate`, `Pr_SalePrice`, `Pr_SalePrice2`, `Pr_Formula` FROM `ProcessingType`
    WHERE p_Action IN ('ProcessingType_List', 'ProcessingType_ListForExportExcel')
       OR (p_Action = 'ProcessingType_GetByID' AND `Ph_ID` = p_ID)
       OR (p_Action = 'ProcessingType_SearchByID' AND `Ph_ID` LIKE CONCAT('%', p_ID, '%'))
       OR (p_Action = 'ProcessingType_SearchByName' AND `Pr_Name` LIKE CONCAT('%', p_Name, '%'))
       OR (p_Action = 'ProcessingType_ListByProductID' AND `Pr_Formula` LIKE CONCAT('%', p_ProductID, '%'))
    ORDER BY `Ph_ID`;
  ELSEIF p_Action = 'ProcessingType_IsUsing' THEN
    SELECT IF(EXISTS(SELECT 1 FROM `ExportDetail` WHERE `ProcessingTypeID` = p_ID), 1, 0) AS `IsUsing`;
  ELSEIF p_Action = 'ProcessingType_Add' THEN
    INSERT INTO `ProcessingType` (`Ph_ID`, `Pr_Name`, `Pr_Note`, `Pr_Rate`, `Pr_SalePrice`, `Pr_SalePrice2`, `Pr_Formula`)
    VALUES (p_ID, p_Name, p_Note, p_Rate, p_SalePrice, p_SalePrice2, p_Formula);
  ELSEIF p_Action = 'ProcessingType_Update' THEN
    UPDATE `ProcessingType` SET `Pr_Name` = p_Name, `Pr_Note` = p_Note, `Pr_Rate` = p_Rate,
      `Pr_SalePrice` = p_SalePrice, `Pr_SalePrice2` = p_SalePrice2, `Pr_Formula` = p_Formula
    WHERE `Ph_ID` = p_ID;
  ELSEIF p_Action = 'ProcessingType_Save' THEN
    INSERT INTO `ProcessingType` (`Ph_ID`, `Pr_Name`, `Pr_Note`, `Pr_Rate`, `Pr_SalePrice`, `Pr_SalePrice2`, `Pr_Formula`)
    VALUES (p_ID, p_Name, p_Note, p_Rate, p_SalePrice, p_SalePrice2, p_Formula)
    ON DUPLICATE KEY UPDATE `Pr_Name` = VALUES(`Pr_Name`), `Pr_Note` = VALUES(`Pr_Note`), `Pr_Rate` = VALUES(`Pr_Rate`),
      `Pr_SalePrice` = VALUES(`Pr_SalePrice`), `Pr_SalePrice2` = VALUES(`Pr_SalePrice2`), `Pr_Formula` = VALUES(`Pr_Formula`);
  ELSEIF p_Action = 'ProcessingType_Delete' THEN
    CALL sp_RefuseDelete(EXISTS(SELECT 1 FROM `ExportDetail` WHERE `ProcessingTypeID` = p_ID), 'Processing kind', p_ID, 'a sale');
    DELETE FROM `ProcessingType` WHERE `Ph_ID` = p_ID;
  ELSEIF p_Action = 'ProcessingType_DeleteTemp' THEN
    DELETE FROM `ProcessingTypeTemp`;
  ELSEIF p_Action = 'ProcessingType_TempToProcessingType' THEN
    SELECT t.`Ph_ID` AS `ID`, t.* FROM `ProcessingTypeTemp` t
    WHERE IFNULL(t.`Ph_ID`, '') = '' OR EXISTS(SELECT 1 FROM `ProcessingType` p WHERE p.`Ph_ID` = t.`Ph_ID`);
    INSERT IGNORE INTO `ProcessingType` SELECT t.* FROM `ProcessingTypeTemp` t WHERE IFNULL(t.`Ph_ID`, '') <> '';
  ELSE
    CALL sp_UnknownAction('spr_ProcessingType', p_Action);
  END IF;
END$$

-- CloseDateBus (@Action): load, GetItemByKey, insert, update, save, delete, ListForView; a date is
-- a day.  frmCloseDateList adds a date without asking whether it exists: insert refuses it.
CREATE OR REPLACE PROCEDURE `_CloseDate_GetAction`(p_Action VARCHAR(100), p_IsClosed TINYINT(1), p_Date DATETIME)
BEGIN
  DECLARE v_Date DATETIME DEFAULT DATE(p_Date);
  IF p_Action IN ('load', 'ListForView', 'GetItemByKey') THEN
    SELECT `Date`, `IsClosed` FROM `CloseDate`
    WHERE p_Action <> 'GetItemByKey' OR `Date` = v_Date ORDER BY `Date`;
  ELSEIF p_Action = 'insert' THEN
    IF EXISTS(SELECT 1 FROM `CloseDate` WHERE `Date` = v_Date) THEN
      SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'This closing date exists already';
    END IF;
    INSERT INTO `CloseDate` (`Date`, `IsClosed`) VALUES (v_Date, IFNULL(p_IsClosed, 0));
  ELSEIF p_Action = 'update' THEN
    UPDATE `CloseDate` SET `IsClosed` = IFNULL(p_IsClosed, 0) WHERE `Date` = v_Date;
  ELSEIF p_Action = 'save' THEN
    INSERT INTO `CloseDate` (`Date`, `IsClosed`) VALUES (v_Date, IFNULL(p_IsClosed, 0))
    ON DUPLICATE KEY UPDATE `IsClosed` = VALUES(`IsClosed`);
  ELSEIF p_Action = 'delete' THEN
    DELETE FROM `CloseDate` WHERE `Date` = v_Date;
  ELSE
    CALL sp_UnknownAction('_CloseDate_GetAction', p_Action);
  END IF;
END$$

-- CloseBookBus (@Action): load, GetItemByKey, insert, update, save, delete, ListByYear (frmCloseBook:
-- the twelve months of a year).
CREATE OR REPLACE PROCEDURE `_CloseBook_GetAction`(p_Action VARCHAR(100), p_Month INT, p_Year INT, p_Status TINYINT(1))
BEGIN
  IF p_Action IN ('load', 'GetItemByKey', 'ListByYear') THEN
    SELECT `Month`, `Year`, `Status` FROM `CloseBook`
    WHERE p_Action = 'load'
       OR (p_Action = 'GetItemByKey' AND `Month` = p_Month AND `Year` = p_Year)
       OR (p_Action = 'ListByYear' AND `Year` = p_Year)
    ORDER BY `Year`, `Month`;
  ELSEIF p_Action = 'insert' THEN
    INSERT INTO `CloseBook` (`Month`, `Year`, `Status`) VALUES (p_Month, p_Year, IFNULL(p_Status, 0));
  ELSEIF p_Action = 'update' THEN
    UPDATE `CloseBook` SET `Status` = IFNULL(p_Status, 0) WHERE `Month` = p_Month AND `Year` = p_Year;
  ELSEIF p_Action = 'save' THEN
    INSERT INTO `CloseBook` (`Month`, `Year`, `Status`) VALUES (p_Month, p_Year, IFNULL(p_Status, 0))
    ON DUPLICATE KEY UPDATE `Status` = VALUES(`Status`);
  ELSEIF p_Action = 'delete' THEN
    DELETE FROM `CloseBook` WHERE `Month` = p_Month AND `Year` = p_Year;
  ELSE
    CALL sp_UnknownAction('_CloseBook_GetAction', p_Action);
  END IF;
END$$

-- LogoBus (@Action): sp_Logo_<verb>; Value is the picture's bytes.
CREATE OR REPLACE PROCEDURE `LogoProcedure`(p_Action VARCHAR(100), p_ID VARCHAR(100), p_Value LONGBLOB, p_Hide VARCHAR(255))
BEGIN
  IF p_Action IN ('sp_Logo_GetAction', 'sp_Logo_GetByKey') THEN
    SELECT `ID`, `Value`, `Hide` FROM `Logo` WHERE p_Action = 'sp_Logo_GetAction' OR `ID` = p_ID ORDER BY `ID`;
  ELSEIF p_Action = 'sp_Logo_AddNew' THEN
    INSERT INTO `Logo` (`ID`, `Value`, `Hide`) VALUES (p_ID, p_Value, p_Hide);
  ELSEIF p_Action = 'sp_Logo_Update' THEN
    UPDATE `Logo` SET `Value` = p_Value, `Hide` = p_Hide WHERE `ID` = p_ID;
  ELSEIF p_Action = 'sp_Logo_Save' THEN
    INSERT INTO `Logo` (`ID`, `Value`, `Hide`) VALUES (p_ID, p_Value, p_Hide)
    ON DUPLICATE KEY UPDATE `Value` = VALUES(`Value`), `Hide` = VALUES(`Hide`);
  ELSEIF p_Action = 'sp_Logo_Delete' THEN
    DELETE FROM `Logo` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('LogoProcedure', p_Action);
  END IF;
END$$

DELIMITER ;
