-- 05_start.sql: the routines the start runs (frmFlash, frmLogin, frmMain) and the admin tables
-- they share: login, config, control texts and icons, company info, users, user stores,
-- employees, menu, rights, the import reminder (spd_Global, with the start's
-- actions, is in 30_cash.sql).
-- Conventions (as every database/*.sql): a parameter @X of the client is p_X here; every parameter
-- any caller sends is declared (unsent ones arrive NULL); a read returns exactly one result set
-- with every column its entity reads; a write returns nothing; an action the procedure does not
-- know raises an error naming it (sp_UnknownAction).

DELIMITER $$

-- Raises the error of an action a procedure does not know (so a caller's misspelt action shows).
CREATE OR REPLACE PROCEDURE `sp_UnknownAction`(p_Procedure VARCHAR(100), p_Action VARCHAR(200))
BEGIN
  DECLARE v_msg VARCHAR(400) DEFAULT CONCAT(p_Procedure, ': unknown action "', IFNULL(p_Action, '(none)'), '"');
  SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = v_msg;
END$$

-- frmLogin: BaseData.CallStoreProcedure("spCheckUser", @cUser, @cPass) reads the RETURN value;
-- 0 refuses the login.  @cPass is the program's EncryptMD5 text of the password, compared
-- exactly (the user name is compared without regard to case).
CREATE OR REPLACE FUNCTION `spCheckUser`(p_cUser VARCHAR(255), p_cPass VARCHAR(255)) RETURNS INT
READS SQL DATA
BEGIN
  RETURN (SELECT COUNT(*) FROM `Users`
          WHERE `userID` = p_cUser AND BINARY `passWord` = BINARY p_cPass);
END$$

-- ConfigBus (action @Action): load, GetItemByKey, insert, update, delete, save.
CREATE OR REPLACE PROCEDURE `_Config_GetAction`(
  p_Action VARCHAR(100), p_Name VARCHAR(100), p_Value VARCHAR(2000), p_Description VARCHAR(2000),
  p_UserID VARCHAR(100), p_UpdateTime DATETIME)
BEGIN
  IF p_Action IN ('load', 'GetItemByKey') THEN
    SELECT `Name`, `Value`, `Description`, `UserID`, `UpdateTime`, `Description` AS `Explain`, `Target`
    FROM `Config` WHERE p_Action = 'load' OR `Name` = p_Name ORDER BY `Name`;
  ELSEIF p_Action = 'insert' THEN
    INSERT INTO `Config` (`Name`, `Value`, `Description`, `UserID`, `UpdateTime`)
    VALUES (p_Name, p_Value, p_Description, p_UserID, IFNULL(p_UpdateTime, NOW()));
  ELSEIF p_Action = 'update' THEN
    UPDATE `Config` SET `Value` = p_Value, `Description` = p_Description, `UserID` = p_UserID,
      `UpdateTime` = IFNULL(p_UpdateTime, NOW()) WHERE `Name` = p_Name;
  ELSEIF p_Action = 'save' THEN
    INSERT INTO `Config` (`Name`, `Value`, `Description`, `UserID`, `UpdateTime`)
    VALUES (p_Name, p_Value, p_Description, p_UserID, IFNULL(p_UpdateTime, NOW()))
    ON DUPLICATE KEY UPDATE `Value` = VALUES(`Value`), `Description` = VALUES(`Description`),
      `UserID` = VALUES(`UserID`), `UpdateTime` = VALUES(`UpdateTime`);
  ELSEIF p_Action = 'delete' THEN
    DELETE FROM `Config` WHERE `Name` = p_Name;
  ELSE
    CALL sp_UnknownAction('_Config_GetAction', p_Action);
  END IF;
END$$

-- ControlTextBus (action @ActionMode): the texts (mInitHasControlText) and icon files
-- (mInitHasIcon) of the controls, keyed by control Name.
CREATE OR REPLACE PROCEDURE `ControlText_Update_Insert_Select`(
  p_ActionMode VARCHAR(100), p_EnText VARCHAR(1000), p_File1 VARCHAR(255), p_File2 VARCHAR(255),
  p_Name VARCHAR(100), p_VnText VARCHAR(1000))
BEGIN
  IF p_ActionMode IN ('ControlTexts_GetAction', 'ControlTexts_GetItemsByKey') THEN
    SELECT `Name`, `VnText`, `EnText`, `File1`, `File2` FROM `ControlText`
    WHERE p_ActionMode = 'ControlTexts_GetAction' OR `Name` = p_Name ORDER BY `Name`;
  ELSEIF p_ActionMode = 'ControlTexts_Insert_Action' THEN
    INSERT INTO `ControlText` (`Name`, `VnText`, `EnText`, `File1`, `File2`)
    VALUES (p_Name, p_VnText, p_EnText, p_File1, p_File2);
  ELSEIF p_ActionMode = 'ControlTexts_UpadtePartial_Action' THEN
    -- "partial": the fields the caller leaves out keep their values.
    UPDATE `ControlText` SET `VnText` = IFNULL(p_VnText, `VnText`), `EnText` = IFNULL(p_EnText, `EnText`),
      `File1` = IFNULL(p_File1, `File1`), `File2` = IFNULL(p_File2, `File2`) WHERE `Name` = p_Name;
  ELSEIF p_ActionMode = 'ControlTexts_Save_Action' THEN
    INSERT INTO `ControlText` (`Name`, `VnText`, `EnText`, `File1`, `File2`)
    VALUES (p_Name, p_VnText, p_EnText, p_File1, p_File2)
    ON DUPLICATE KEY UPDATE `VnText` = VALUES(`VnText`), `EnText` = VALUES(`EnText`),
      `File1` = VALUES(`File1`), `File2` = VALUES(`File2`);
  ELSEIF p_ActionMode = 'ControlTexts_Delete_Action' THEN
    DELETE FROM `ControlText` WHERE `Name` = p_Name;
  ELSE
    CALL sp_UnknownAction('ControlText_Update_Insert_Select', p_ActionMode);
  END IF;
END$$

-- ReportBus.TableRpt_CompanyInfo: one row, the columns of the typed DataSets' spRpt_CompanyInfo
-- in their order (frmFlash reads items 0, 8, 9 and 16 by position), from the Config rows of the
-- same names.
CREATE OR REPLACE PROCEDURE `Rpt_CompanyInfo`(p_Ngay_In DATETIME, p_Tu_Ngay DATETIME, p_Den_Ngay DATETIME)
BEGIN
  SELECT MAX(IF(`Name` = 'Ten_Cong_Ty', `Value`, NULL)) AS `Ten_cong_ty`,
         MAX(IF(`Name` = 'Ten_Don_Vi_Chu_Quan', `Value`, NULL)) AS `Ten_don_vi_chu_quan`,
         MAX(IF(`Name` = 'Ten_Giam_Doc', `Value`, NULL)) AS `Ten_giam_doc`,
         MAX(IF(`Name` = 'Ten_Ke_Toan_Truong', `Value`, NULL)) AS `Ten_ke_toan_truong`,
         MAX(IF(`Name` = 'Ten_Lap_Bieu', `Value`, NULL)) AS `Ten_lap_bieu`,
         MAX(IF(`Name` = 'Quan_Huyen', `Value`, NULL)) AS `Quan_huyen`,
         MAX(IF(`Name` = 'Tinh_Thanh', `Value`, NULL)) AS `Tinh_thanh`,
         MAX(IF(`Name` = 'Ten_Co_Quan_Thue', `Value`, NULL)) AS `Ten_co_quan_thue`,
         MAX(IF(`Name` = 'Dia_Chi', `Value`, NULL)) AS `Dia_chi`,
         MAX(IF(`Name` = 'Dien_Thoai', `Value`, NULL)) AS `Dien_thoai`,
         MAX(IF(`Name` = 'Email', `Value`, NULL)) AS `Email`,
         MAX(IF(`Name` = 'Fax', `Value`, NULL)) AS `Fax`,
         MAX(IF(`Name` = 'WebSite', `Value`, NULL)) AS `WebSite`,
         MAX(IF(`Name` = 'Ten_Thu_Quy', `Value`, NULL)) AS `Ten_thu_quy`,
         MAX(IF(`Name` = 'Ten_Thu_Kho', `Value`, NULL)) AS `Ten_thu_kho`,
         MAX(IF(`Name` = 'Logo', `Value`, NULL)) AS `Logo`,
         MAX(IF(`Name` = 'Ma_So_Thue', `Value`, NULL)) AS `Ma_so_thue`,
         p_Ngay_In AS `Ngay_in`, p_Tu_Ngay AS `Tu_ngay`, p_Den_Ngay AS `Den_ngay`,
         MAX(IF(`Name` = 'Nganh_Nghe_Kinh_Doanh', `Value`, NULL)) AS `Nganh_Nghe_Kinh_Doanh`,
         MAX(IF(`Name` = 'So_Tai_Khoan', `Value`, NULL)) AS `So_Tai_Khoan`
  FROM `Config`;
END$$

-- UserBus (action @Action = SqlAction.X = "X"): AddNew, Update, Save, Delete, GetAll, and ""
-- (ListDataByKey, ListDataByUserID, ListDataByUserIDPassWord, GetItemByKey: the user by
-- @userID, and by @passWord too when it is sent).  @isHidePrice comes as text ("True"/"False").
CREATE OR REPLACE PROCEDURE `GetActionUser`(
  p_Action VARCHAR(100), p_userID VARCHAR(100), p_userName VARCHAR(255), p_passWord VARCHAR(255),
  p_IsEditCode TINYINT(1), p_isHidePrice VARCHAR(10))
BEGIN
  DECLARE v_hide TINYINT(1) DEFAULT IF(p_isHidePrice IN ('True', '1', '-1'), 1, 0);
  IF IFNULL(p_Action, '') IN ('', 'GetAll') THEN
    SELECT `userID`, `userName`, `passWord`, `IsEditCode`, `isHidePrice` FROM `Users`
    WHERE p_Action = 'GetAll'
       OR (`userID` = p_userID AND (p_passWord IS NULL OR BINARY `passWord` = BINARY p_passWord))
    ORDER BY `userID`;
  ELSEIF p_Action = 'AddNew' THEN
    INSERT INTO `Users` (`userID`, `userName`, `passWord`, `IsEditCode`, `isHidePrice`)
    VALUES (p_userID, p_userName, p_passWord, IFNULL(p_IsEditCode, 0), v_hide);
  ELSEIF p_Action = 'Update' THEN
    UPDATE `Users` SET `userName` = p_userName, `passWord` = p_passWord,
      `IsEditCode` = IFNULL(p_IsEditCode, 0), `isHidePrice` = v_hide WHERE `userID` = p_userID;
  ELSEIF p_Action = 'Save' THEN
    INSERT INTO `Users` (`userID`, `userName`, `passWord`, `IsEditCode`, `isHidePrice`)
    VALUES (p_userID, p_userName, p_passWord, IFNULL(p_IsEditCode, 0), v_hide)
    ON DUPLICATE KEY UPDATE `userName` = VALUES(`userName`), `passWord` = VALUES(`passWord`),
      `IsEditCode` = VALUES(`IsEditCode`), `isHidePrice` = VALUES(`isHidePrice`);
  ELSEIF p_Action = 'Delete' THEN
    DELETE FROM `Users` WHERE `userID` = p_userID;
  ELSE
    CALL sp_UnknownAction('GetActionUser', p_Action);
  END IF;
END$$

-- User_StoreBus (action @Action, SP_USER_STORE_<VERB> like AreaBus's names): the stores of a
-- user; IsPrimary marks the store the user works in (frmLogin: GetItemByUser_Primary(user, True)).
CREATE OR REPLACE PROCEDURE `GetActionUser_Store`(
  p_Action VARCHAR(100), p_userID VARCHAR(100), p_StoreID VARCHAR(100), p_IsPrimary TINYINT(1))
BEGIN
  IF p_Action IN ('SP_USER_STORE_GETLIST', 'SP_USER_STORE_GETITEMBYKEY', 'SP_USER_STORE_LISTBYUSERID',
                  'SP_USER_STORE_GETITEMBYUSER_PRIMARY') THEN
    SELECT us.`UserID`, us.`StoreID`, us.`IsPrimary`, s.`Name` AS `StoreName`
    FROM `User_Store` us LEFT JOIN `Store` s ON s.`ID` = us.`StoreID`
    WHERE p_Action = 'SP_USER_STORE_GETLIST'
       OR (p_Action = 'SP_USER_STORE_GETITEMBYKEY' AND us.`UserID` = p_userID AND us.`StoreID` = p_StoreID)
       OR (p_Action = 'SP_USER_STORE_LISTBYUSERID' AND us.`UserID` = p_userID)
       OR (p_Action = 'SP_USER_STORE_GETITEMBYUSER_PRIMARY' AND us.`UserID` = p_userID
           AND us.`IsPrimary` = IFNULL(p_IsPrimary, 1))
    ORDER BY us.`UserID`, us.`IsPrimary` DESC, us.`StoreID`;
  ELSEIF p_Action IN ('SP_USER_STORE_ADDNEW', 'SP_USER_STORE_SAVE') THEN
    INSERT INTO `User_Store` (`UserID`, `StoreID`, `IsPrimary`)
    VALUES (p_userID, IFNULL(p_StoreID, ''), IFNULL(p_IsPrimary, 0))
    ON DUPLICATE KEY UPDATE `IsPrimary` = VALUES(`IsPrimary`);
  ELSEIF p_Action = 'SP_USER_STORE_UPDATE' THEN
    UPDATE `User_Store` SET `IsPrimary` = IFNULL(p_IsPrimary, 0)
    WHERE `UserID` = p_userID AND `StoreID` = p_StoreID;
  ELSEIF p_Action = 'SP_USER_STORE_DELETE' THEN
    DELETE FROM `User_Store` WHERE `UserID` = p_userID AND `StoreID` = p_StoreID;
  ELSEIF p_Action = 'SP_USER_STORE_DELETEBYUSERID' THEN
    DELETE FROM `User_Store` WHERE `UserID` = p_userID;
  ELSE
    CALL sp_UnknownAction('GetActionUser_Store', p_Action);
  END IF;
END$$

-- EmployeeBus (action @ActionMode = SqlMapping.X = "X").  frmLogin creates the employee row of a
-- user that has none (ID = user ID in upper case) through SAVE_DATA.
CREATE OR REPLACE PROCEDURE `Employee_Update_Insert_Select`(
  p_ActionMode VARCHAR(100), p_ID VARCHAR(100), p_Name VARCHAR(255), p_Address VARCHAR(255),
  p_Tel VARCHAR(255), p_Email VARCHAR(255), p_Fax VARCHAR(255), p_TaxCode VARCHAR(255), p_Note VARCHAR(2000))
BEGIN
  IF p_ActionMode IN ('GET_LIST', 'EMPLOYEE_GET_BY_KEY', 'SEARCH_BY_ID', 'SEARCH_BY_NAME',
                      'SEARCH_BY_ADDRESS', 'SEARCH_BY_TEL', 'SEARCH_BY_TAXCODE') THEN
    SELECT `ID`, `Name`, `Address`, `Tel`, `Email`, `Fax`, `TaxCode`, `Note` FROM `Employee`
    WHERE p_ActionMode = 'GET_LIST'
       OR (p_ActionMode = 'EMPLOYEE_GET_BY_KEY' AND `ID` = p_ID)
       OR (p_ActionMode = 'SEARCH_BY_ID' AND `ID` LIKE CONCAT('%', p_ID, '%'))
       OR (p_ActionMode = 'SEARCH_BY_NAME' AND `Name` LIKE CONCAT('%', p_Name, '%'))
       OR (p_ActionMode = 'SEARCH_BY_ADDRESS' AND `Address` LIKE CONCAT('%', p_Address, '%'))
       OR (p_ActionMode = 'SEARCH_BY_TEL' AND `Tel` LIKE CONCAT('%', p_Tel, '%'))
       OR (p_ActionMode = 'SEARCH_BY_TAXCODE' AND `TaxCode` LIKE CONCAT('%', p_TaxCode, '%'))
    ORDER BY `ID`;
  ELSEIF p_ActionMode = 'ADD_NEW' THEN
    INSERT INTO `Employee` (`ID`, `Name`, `Address`, `Tel`, `Email`, `Fax`, `TaxCode`, `Note`)
    VALUES (p_ID, p_Name, p_Address, p_Tel, p_Email, p_Fax, p_TaxCode, p_Note);
  ELSEIF p_ActionMode = 'UPDATE_DATA' THEN
    UPDATE `Employee` SET `Name` = p_Name, `Address` = p_Address, `Tel` = p_Tel, `Email` = p_Email,
      `Fax` = p_Fax, `TaxCode` = p_TaxCode, `Note` = p_Note WHERE `ID` = p_ID;
  ELSEIF p_ActionMode = 'SAVE_DATA' THEN
    INSERT INTO `Employee` (`ID`, `Name`, `Address`, `Tel`, `Email`, `Fax`, `TaxCode`, `Note`)
    VALUES (p_ID, p_Name, p_Address, p_Tel, p_Email, p_Fax, p_TaxCode, p_Note)
    ON DUPLICATE KEY UPDATE `Name` = VALUES(`Name`), `Address` = VALUES(`Address`), `Tel` = VALUES(`Tel`),
      `Email` = VALUES(`Email`), `Fax` = VALUES(`Fax`), `TaxCode` = VALUES(`TaxCode`), `Note` = VALUES(`Note`);
  ELSEIF p_ActionMode = 'DELETE_DATA' THEN
    DELETE FROM `Employee` WHERE `ID` = p_ID;
  ELSE
    CALL sp_UnknownAction('Employee_Update_Insert_Select', p_ActionMode);
  END IF;
END$$

-- AuthoritiesBus: a user's rights per menu item, kept in PARENT_Language (see 01_tables.sql).
-- AuthoritiesDataAccess.Search sends no action: it lists the rows of @userID / @itemID.
CREATE OR REPLACE PROCEDURE `proc_AuthoritiesAction`(
  p_Action VARCHAR(100), p_userID VARCHAR(100), p_itemID VARCHAR(50), p_status TINYINT(1), p_rightValue INT)
BEGIN
  IF p_Action IS NULL OR p_Action IN ('SP_AUTHORITIES_GETLIST', 'SP_AUTHORITIES_GETITEMBYKEY',
                                      'SP_AUTHORITIES_LISTBYUSERID') THEN
    SELECT `CODE` AS `UserID`, `AD` AS `ItemID`, `Status`, `RightValue` FROM `PARENT_Language`
    WHERE p_Action = 'SP_AUTHORITIES_GETLIST'
       OR (p_Action = 'SP_AUTHORITIES_GETITEMBYKEY' AND `CODE` = p_userID AND `AD` = p_itemID)
       OR (p_Action = 'SP_AUTHORITIES_LISTBYUSERID' AND `CODE` = p_userID)
       OR (p_Action IS NULL AND (IFNULL(p_userID, '') = '' OR `CODE` = p_userID)
           AND (IFNULL(p_itemID, '') = '' OR `AD` = p_itemID))
    ORDER BY `CODE`, `AD`;
  ELSEIF p_Action IN ('SP_AUTHORITIES_ADDNEW', 'SP_AUTHORITIES_SAVE') THEN
    INSERT INTO `PARENT_Language` (`CODE`, `AD`, `Status`, `RightValue`)
    VALUES (p_userID, p_itemID, IFNULL(p_status, 0), IFNULL(p_rightValue, 0))
    ON DUPLICATE KEY UPDATE `Status` = VALUES(`Status`), `RightValue` = VALUES(`RightValue`);
  ELSEIF p_Action = 'SP_AUTHORITIES_UPDATE' THEN
    UPDATE `PARENT_Language` SET `Status` = IFNULL(p_status, 0), `RightValue` = IFNULL(p_rightValue, 0)
    WHERE `CODE` = p_userID AND `AD` = p_itemID;
  ELSEIF p_Action = 'SP_AUTHORITIES_DELETE' THEN
    DELETE FROM `PARENT_Language` WHERE `CODE` = p_userID AND `AD` = p_itemID;
  ELSEIF p_Action = 'SP_AUTHORITIES_DELETELISTBYUSERID' THEN
    DELETE FROM `PARENT_Language` WHERE `CODE` = p_userID;
  ELSE
    CALL sp_UnknownAction('proc_AuthoritiesAction', p_Action);
  END IF;
END$$

-- The parent code of a menu item as PARENT_Code stores it: MenuEntity's root ('' or NULL) is '0'.
CREATE OR REPLACE FUNCTION `fn_MenuParent`(p VARCHAR(50)) RETURNS VARCHAR(50) DETERMINISTIC
  RETURN IF(IFNULL(p, '') IN ('', '0'), '0', p)$$

-- MenuBus: the menu items (PARENT_Code, read through vw_Menu under MenuEntity's names).
CREATE OR REPLACE PROCEDURE `MenuProcedure`(
  p_Action VARCHAR(100), p_itemID VARCHAR(50), p_parentID VARCHAR(50), p_formID VARCHAR(100),
  p_prompt VARCHAR(255), p_prompt2 VARCHAR(255), p_picture VARCHAR(255), p_command VARCHAR(100),
  p_type VARCHAR(50), p_orderDisplay INT, p_actionValue INT, p_Limit TINYINT(1),
  p_oldOrder INT, p_newOrder INT, p_newItemID VARCHAR(50), p_newParentID VARCHAR(50), p_userID VARCHAR(100))
BEGIN
  DECLARE v_parent VARCHAR(50) DEFAULT fn_MenuParent(p_parentID);
  IF p_Action IN ('sp_sysmenu_GetByOnPropertiesAll', 'sp_sysmenu_getAll', 'sp_sysmenu_getAll_limit',
                  'sp_sysmenu_GetBykey', 'sp_sysmenu_GetByEach_WH') THEN
    SELECT * FROM `vw_Menu`
    WHERE p_Action = 'sp_sysmenu_getAll'
       OR (p_Action = 'sp_sysmenu_getAll_limit' AND `Limit` = 1)
       OR (p_Action = 'sp_sysmenu_GetByOnPropertiesAll' AND fn_MenuParent(`ParentID`) = v_parent)
       OR (p_Action = 'sp_sysmenu_GetBykey' AND `ItemID` = p_itemID)
       OR (p_Action = 'sp_sysmenu_GetByEach_WH' AND `Command` = p_command)
    ORDER BY `ParentID`, `OrderDisplay`, `ItemID`;
  ELSEIF p_Action = 'sp_sysmenu_GetByParentIDAndUserID' THEN
    SELECT m.* FROM `vw_Menu` m JOIN `PARENT_Language` l ON l.`AD` = m.`ItemID`
    WHERE fn_MenuParent(m.`ParentID`) = v_parent AND l.`CODE` = p_userID
    ORDER BY m.`OrderDisplay`, m.`ItemID`;
  ELSEIF p_Action = 'sp_sysmenu_GetItemIDByParentID' THEN
    -- no row when the parent has no child yet (MenuBus then makes parent & "01")
    SELECT MAX(`AD`) AS `ItemID` FROM `PARENT_Code` WHERE `Item_Number` = v_parent HAVING MAX(`AD`) IS NOT NULL;
  ELSEIF p_Action = 'sp_sysmenu_GetMaxOrderDisplayByParentID' THEN
    SELECT MAX(`TEXT`) AS `OrderDisplay` FROM `PARENT_Code` WHERE `Item_Number` = v_parent HAVING MAX(`TEXT`) IS NOT NULL;
  ELSEIF p_Action = 'sp_sysmenu_AddNew' THEN
    INSERT INTO `PARENT_Code` (`AD`, `Item_Number`, `FormID`, `prompt`, `Prompt2`, `Image`, `Function`,
                               `ImageButton`, `TEXT`, `ActionValue`, `Limit`)
    VALUES (p_itemID, v_parent, p_formID, IFNULL(p_prompt, ''), p_prompt2, IFNULL(p_picture, ''),
            IFNULL(p_command, ''), IFNULL(p_type, '0'), IFNULL(p_orderDisplay, 0), IFNULL(p_actionValue, 0),
            IFNULL(p_Limit, 0));
  ELSEIF p_Action = 'sp_sysmenu_Update' THEN
    UPDATE `PARENT_Code` SET `Item_Number` = v_parent, `FormID` = p_formID, `prompt` = IFNULL(p_prompt, ''),
      `Prompt2` = p_prompt2, `Image` = IFNULL(p_picture, ''), `Function` = IFNULL(p_command, ''),
      `ImageButton` = IFNULL(p_type, '0'), `TEXT` = IFNULL(p_orderDisplay, 0),
      `ActionValue` = IFNULL(p_actionValue, 0), `Limit` = IFNULL(p_Limit, 0)
    WHERE `AD` = p_itemID;
  ELSEIF p_Action = 'sp_sysmenu_Delete' THEN
    DELETE FROM `PARENT_Language` WHERE `AD` = p_itemID;
    DELETE FROM `PARENT_Code` WHERE `AD` = p_itemID;
  ELSEIF p_Action = 'sp_sysmenu_UpdateOrderDisplayForInsert' THEN
    UPDATE `PARENT_Code` SET `TEXT` = `TEXT` + 1
    WHERE `Item_Number` = v_parent AND `TEXT` >= p_orderDisplay AND `AD` <> IFNULL(p_itemID, '');
  ELSEIF p_Action = 'sp_sysmenu_UpdateOrderDisplayForRemove' THEN
    UPDATE `PARENT_Code` SET `TEXT` = `TEXT` - 1
    WHERE `Item_Number` = v_parent AND `TEXT` > p_orderDisplay AND `AD` <> IFNULL(p_itemID, '');
  ELSEIF p_Action = 'sp_sysmenu_UpdateOrderDisplayForIncrease' THEN
    -- the item moves down from oldOrder to newOrder: the siblings between move up one place
    UPDATE `PARENT_Code` SET `TEXT` = `TEXT` - 1
    WHERE `Item_Number` = v_parent AND `TEXT` > p_oldOrder AND `TEXT` <= p_newOrder AND `AD` <> IFNULL(p_itemID, '');
  ELSEIF p_Action = 'sp_sysmenu_UpdateOrderDisplayForDecrease' THEN
    UPDATE `PARENT_Code` SET `TEXT` = `TEXT` + 1
    WHERE `Item_Number` = v_parent AND `TEXT` >= p_newOrder AND `TEXT` < p_oldOrder AND `AD` <> IFNULL(p_itemID, '');
  ELSEIF p_Action = 'sp_sysmenu_UpdateByDrapDrop' THEN
    -- moves item @itemID to code @newItemID under @newParentID
    UPDATE `PARENT_Language` SET `AD` = p_newItemID WHERE `AD` = p_itemID;
    UPDATE `PARENT_Code` SET `AD` = p_newItemID, `Item_Number` = fn_MenuParent(p_newParentID) WHERE `AD` = p_itemID;
  ELSE
    CALL sp_UnknownAction('MenuProcedure', p_Action);
  END IF;
END$$

-- RightBus.ListData (read through a data reader by frmManagerMenu: ItemID, ItemName, Value).
CREATE OR REPLACE PROCEDURE `spd_Right`(p_Action VARCHAR(100))
BEGIN
  IF p_Action = 'sp_Right_GetAll' THEN
    SELECT `ItemID`, `ItemName`, `Value` FROM `Rights` ORDER BY `Value`;
  ELSE
    CALL sp_UnknownAction('spd_Right', p_Action);
  END IF;
END$$

-- ReportBus.TableRpt_RemindImport_View (frmMain, at every start, today to today): the products
-- whose stock is under their minimum quantity.  Stock = the Inventories rows of the year of
-- @To_Date: the quantity of that month when it is filled in, else the opening quantity.
-- ImportQty = what brings the stock up to the product's maximum (or its minimum).
CREATE OR REPLACE PROCEDURE `rptRemindImport_View`(p_From_Date DATETIME, p_To_Date DATETIME)
BEGIN
  DECLARE v_month INT DEFAULT MONTH(IFNULL(p_To_Date, NOW()));
  SELECT t.`ProductID`, t.`Description`, t.`Unit`, t.`CloseQty`, t.`MinQuantity`,
         GREATEST(t.`Target` - t.`CloseQty`, 0) AS `ImportQty`
  FROM (SELECT p.`ID` AS `ProductID`, p.`Name` AS `Description`, IFNULL(u.`Name`, p.`UnitID`) AS `Unit`,
               p.`MinQuantity`, GREATEST(IFNULL(p.`MaxQuantity`, 0), p.`MinQuantity`) AS `Target`,
               IFNULL((SELECT SUM(COALESCE(CASE v_month WHEN 1 THEN i.`Qty01` WHEN 2 THEN i.`Qty02`
                         WHEN 3 THEN i.`Qty03` WHEN 4 THEN i.`Qty04` WHEN 5 THEN i.`Qty05` WHEN 6 THEN i.`Qty06`
                         WHEN 7 THEN i.`Qty07` WHEN 8 THEN i.`Qty08` WHEN 9 THEN i.`Qty09` WHEN 10 THEN i.`Qty10`
                         WHEN 11 THEN i.`Qty11` ELSE i.`Qty12` END, i.`OpenQty`, 0))
                       FROM `Inventories` i
                       WHERE i.`ProductID` = p.`ID` AND i.`Year` = YEAR(IFNULL(p_To_Date, NOW()))), 0) AS `CloseQty`
        FROM `Product` p LEFT JOIN `Unit` u ON u.`ID` = p.`UnitID`
        WHERE p.`MinQuantity` > 0) t
  WHERE t.`CloseQty` < t.`MinQuantity`
  ORDER BY t.`ProductID`;
END$$

DELIMITER ;
