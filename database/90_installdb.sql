-- 90_installdb.sql: the procedures InstallDB calls (its own names, beside the main program's
-- _Config_GetAction, ControlText_Update_Insert_Select and spd_Global), on the same tables.
-- A parameter @X of the client is p_X here; unsent ones arrive NULL.

DELIMITER $$

-- ConfigBus (action @Action): ListData (@lang is sent by GetListTable and not needed: the rows
-- are the same in either language), GetItemByKey, AddNew, Update, Delete, Save.
CREATE OR REPLACE PROCEDURE `spConfig`(
  p_Action VARCHAR(100), p_Name VARCHAR(100), p_Value VARCHAR(2000), p_UserID VARCHAR(100),
  p_UpdateTime DATETIME, p_lang VARCHAR(10))
BEGIN
  IF p_Action IN ('ListData', 'GetItemByKey') THEN
    SELECT `Name`, `Value`, `Description`, `UserID`, `UpdateTime` FROM `Config`
    WHERE p_Action = 'ListData' OR `Name` = p_Name ORDER BY `Name`;
  ELSEIF p_Action = 'AddNew' THEN
    INSERT INTO `Config` (`Name`, `Value`, `UserID`, `UpdateTime`)
    VALUES (p_Name, p_Value, p_UserID, IFNULL(p_UpdateTime, NOW()));
  ELSEIF p_Action = 'Update' THEN
    UPDATE `Config` SET `Value` = p_Value, `UserID` = p_UserID, `UpdateTime` = IFNULL(p_UpdateTime, NOW())
    WHERE `Name` = p_Name;
  ELSEIF p_Action = 'Save' THEN
    INSERT INTO `Config` (`Name`, `Value`, `UserID`, `UpdateTime`)
    VALUES (p_Name, p_Value, p_UserID, IFNULL(p_UpdateTime, NOW()))
    ON DUPLICATE KEY UPDATE `Value` = VALUES(`Value`), `UserID` = VALUES(`UserID`), `UpdateTime` = VALUES(`UpdateTime`);
  ELSEIF p_Action = 'Delete' THEN
    DELETE FROM `Config` WHERE `Name` = p_Name;
  ELSE
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'spConfig: unknown action';
  END IF;
END$$

-- ControlTextBus (action @Action): getList, GetItemByKey, AddNew, Update, Delete, Save.
CREATE OR REPLACE PROCEDURE `spControlText`(
  p_Action VARCHAR(100), p_EnText VARCHAR(1000), p_File1 VARCHAR(255), p_File2 VARCHAR(255),
  p_Name VARCHAR(100), p_VnText VARCHAR(1000))
BEGIN
  IF p_Action IN ('getList', 'GetItemByKey') THEN
    SELECT `Name`, `VnText`, `EnText`, `File1`, `File2` FROM `ControlText`
    WHERE p_Action = 'getList' OR `Name` = p_Name ORDER BY `Name`;
  ELSEIF p_Action = 'AddNew' THEN
    INSERT INTO `ControlText` (`Name`, `VnText`, `EnText`, `File1`, `File2`)
    VALUES (p_Name, p_VnText, p_EnText, p_File1, p_File2);
  ELSEIF p_Action = 'Update' THEN
    UPDATE `ControlText` SET `VnText` = p_VnText, `EnText` = p_EnText, `File1` = p_File1, `File2` = p_File2
    WHERE `Name` = p_Name;
  ELSEIF p_Action = 'Save' THEN
    INSERT INTO `ControlText` (`Name`, `VnText`, `EnText`, `File1`, `File2`)
    VALUES (p_Name, p_VnText, p_EnText, p_File1, p_File2)
    ON DUPLICATE KEY UPDATE `VnText` = VALUES(`VnText`), `EnText` = VALUES(`EnText`),
      `File1` = VALUES(`File1`), `File2` = VALUES(`File2`);
  ELSEIF p_Action = 'Delete' THEN
    DELETE FROM `ControlText` WHERE `Name` = p_Name;
  ELSE
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'spControlText: unknown action';
  END IF;
END$$

-- GlobalBus.InsertUser (frmInstallDB): the user who then logs in to the program (spCheckUser),
-- @passWord being EncryptMD5(password, "Elbeza") as frmLogin sends it.  Installing again with
-- the same user name sets his password.  Like the login "author", he gets every menu item with
-- every right (15), and the default store as his own.
CREATE OR REPLACE PROCEDURE `spGlobal`(p_Action VARCHAR(100), p_userID VARCHAR(100), p_passWord VARCHAR(255))
BEGIN
  IF p_Action = 'InsertUser' THEN
    INSERT INTO `Users` (`userID`, `userName`, `passWord`) VALUES (p_userID, p_userID, p_passWord)
    ON DUPLICATE KEY UPDATE `passWord` = VALUES(`passWord`);
    INSERT IGNORE INTO `PARENT_Language` (`CODE`, `AD`, `Status`, `RightValue`)
    SELECT p_userID, `AD`, 0, 15 FROM `PARENT_Code`;
    INSERT IGNORE INTO `User_Store` (`UserID`, `StoreID`, `IsPrimary`)
    SELECT p_userID, `ID`, 1 FROM `Store` WHERE `IsDefault` = 1 ORDER BY `ID` LIMIT 1;
  ELSE
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'spGlobal: unknown action';
  END IF;
END$$

DELIMITER ;
