-- 01_tables.sql: every table the program reads or writes (MariaDB, InnoDB, utf8mb4).
-- Loaded by /setup.sh into an empty database, in file-name order with the other database/*.sql.
--
-- Column names are the names the code reads: the entity DataRow constructors (EntityTier) and the
-- SQL in SMcomponents.  Where an entity reads its column through a constant that the code
-- lacks, the column is named after the entity property.  Where an entity reads an odd name, that
-- name is the column (Payment: Ph_ID, Den_tieger, Foryo_Amount ...; ProcessingType: Ph_ID, Pr_*;
-- InnerExport: iID, vSign, dDate ...; Quotation: QuoteID; Import: Num, ObjectID, VendorName,
-- Address, TaxCode), so a procedure maps its @-parameters onto them.  One exception: ImportEntity
-- reads a column literally called "[Date]"; the column is `Date` and a SELECT for the entity
-- returns it as `Date` AS `[Date]`.
-- Types: strings VARCHAR, amounts DECIMAL(18,2), quantities/prices/rates DECIMAL(18,4), dates
-- DATETIME, flags TINYINT(1) (read by the client as Boolean), counters/status INT, images LONGBLOB.
-- Voucher tables keep Status and RootID (the versions of one voucher share its RootID) with
-- UpdateTime and UserID; detail tables hold their voucher's ID in an indexed column (no foreign
-- key constraints: the forms save master and details in their own order).
-- Table names are the entity names, except Orders (ORDER is reserved), Users and Rights (RIGHT is
-- reserved).  MariaDB on Linux compares table names case-sensitively: write them as here.
--
-- Menu and rights: one row per menu item, whichever code reads it.
--   PARENT_Code is the menu.  SMcomponents' DynamicMenu and ToolBar read it with their own SQL
--   (AD, Item_Number, Function, TEXT, Image, ImageButton and the text column whose name the
--   caller passes: frmMain passes "prompt", DynamicMenu's defaults are Text_EN and Text_ES).
--   MenuProcedure reads and writes the same rows under MenuEntity's names:
--     ItemID = AD, ParentID = Item_Number (top level: '0' in the table, '' for MenuEntity, which
--     frmManagerMenu and frmManagerUserRight use for the root), FormID = FormID, Prompt = prompt,
--     Prompt2 = Prompt2, Picture = Image, Command = Function, Type = ImageButton ('1' = on the
--     toolbar), OrderDisplay = TEXT, ActionValue = ActionValue (rights the item offers),
--     Limit = Limit.  Text_EN and Text_ES are generated from prompt / Prompt2, so an edit through
--     the menu tool shows in every text column.
--   PARENT_Language is the user's access and rights per item: CODE = user, AD = item.
--   DynamicMenu and ToolBar show a non-"sa" user the items that have a PARENT_Language row for
--   him; proc_AuthoritiesAction reads and writes the same rows as UserID = CODE, ItemID = AD,
--   Status, RightValue (bit mask 1 add, 2 delete, 4 edit, 8 print; 15 = all).
--   Rights lists the four rights (spd_Right: ItemID, ItemName, Value).

SET NAMES utf8mb4;
SET FOREIGN_KEY_CHECKS = 0;

CREATE TABLE `PARENT_Code` (
  `AD` VARCHAR(50) NOT NULL,
  `Item_Number` VARCHAR(50) NOT NULL DEFAULT '0',
  `FormID` VARCHAR(100),
  `prompt` VARCHAR(255) NOT NULL DEFAULT '',
  `Prompt2` VARCHAR(255),
  `Text_EN` VARCHAR(255) AS (`prompt`) VIRTUAL,
  `Text_ES` VARCHAR(255) AS (IFNULL(NULLIF(`Prompt2`, ''), `prompt`)) VIRTUAL,
  `Image` VARCHAR(255) NOT NULL DEFAULT '',
  `Function` VARCHAR(100) NOT NULL DEFAULT '',
  `ImageButton` VARCHAR(50) NOT NULL DEFAULT '0',
  `TEXT` INT NOT NULL DEFAULT 0,
  `ActionValue` INT NOT NULL DEFAULT 15,
  `Limit` TINYINT(1) NOT NULL DEFAULT 0,
  PRIMARY KEY (`AD`),
  KEY (`Item_Number`, `TEXT`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `PARENT_Language` (
  `CODE` VARCHAR(100) NOT NULL,
  `AD` VARCHAR(50) NOT NULL,
  `Status` TINYINT(1) NOT NULL DEFAULT 0,
  `RightValue` INT NOT NULL DEFAULT 0,
  PRIMARY KEY (`CODE`, `AD`),
  KEY (`AD`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- PARENT_Code under MenuEntity's column names (read by MenuProcedure).
CREATE VIEW `vw_Menu` AS
SELECT `AD` AS `ItemID`, IF(`Item_Number` = '0', '', `Item_Number`) AS `ParentID`, `FormID`,
       `prompt` AS `Prompt`, `Prompt2`, `Image` AS `Picture`, `Function` AS `Command`,
       `ImageButton` AS `Type`, `TEXT` AS `OrderDisplay`, `ActionValue`, `Limit`
FROM `PARENT_Code`;

CREATE TABLE `Rights` (
  `ItemID` VARCHAR(20) NOT NULL,
  `ItemName` VARCHAR(100),
  `Value` INT NOT NULL,
  PRIMARY KEY (`ItemID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Passwords are stored as the program's Utility.EncryptMD5(password, "Elbeza") text.
CREATE TABLE `Users` (
  `userID` VARCHAR(100) NOT NULL,
  `userName` VARCHAR(255),
  `passWord` VARCHAR(255),
  `IsEditCode` TINYINT(1) DEFAULT 0,
  `isHidePrice` TINYINT(1) DEFAULT 0,
  PRIMARY KEY (`userID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Settings.  frmConfig shows Explain (= Description), Value and Target.  The company details
-- that Rpt_CompanyInfo returns are Config rows too (Ten_Cong_Ty, Dia_Chi, ...), so frmConfig
-- edits them and frmMain's Ten_Cong_Ty is the same company name.
CREATE TABLE `Config` (
  `Name` VARCHAR(100) NOT NULL,
  `Value` VARCHAR(2000),
  `Description` VARCHAR(2000),
  `Target` VARCHAR(255),
  `UserID` VARCHAR(100),
  `UpdateTime` DATETIME,
  PRIMARY KEY (`Name`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Texts and icon files per control Name (unique without regard to case: the program keys them
-- by Name.ToUpper).
CREATE TABLE `ControlText` (
  `Name` VARCHAR(100) NOT NULL,
  `VnText` VARCHAR(1000),
  `EnText` VARCHAR(1000),
  `File1` VARCHAR(255),
  `File2` VARCHAR(255),
  PRIMARY KEY (`Name`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Years for which the program has been opened (spd_Global insertHistoryUpdate, at every start).
CREATE TABLE `HistoryUpdate` (
  `Year` INT NOT NULL,
  `UpdateTime` DATETIME,
  PRIMARY KEY (`Year`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `AddCash` (
  `ID` VARCHAR(100) NOT NULL,
  `Number` VARCHAR(100),
  `Date` DATETIME,
  `Description` VARCHAR(2000),
  `Amount` DECIMAL(18,2),
  `Doccument` VARCHAR(255),
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  `Status` INT,
  `RootID` VARCHAR(100),
  `StoreID` VARCHAR(100),
  PRIMARY KEY (`ID`),
  KEY (`RootID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `AddCashInBank` (
  `ID` VARCHAR(100) NOT NULL,
  `Number` VARCHAR(100),
  `Date` DATETIME,
  `Description` VARCHAR(2000),
  `Amount` DECIMAL(18,2),
  `Doccument` VARCHAR(255),
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  `Status` INT,
  `RootID` VARCHAR(100),
  `StoreID` VARCHAR(100),
  `BankID` VARCHAR(100),
  `BankName` VARCHAR(255),
  PRIMARY KEY (`ID`),
  KEY (`RootID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `AddDebitCustomer` (
  `ID` VARCHAR(100) NOT NULL,
  `Number` VARCHAR(100),
  `Date` DATETIME,
  `CustomerID` VARCHAR(100),
  `ObjectName` VARCHAR(255),
  `ObjectAddress` VARCHAR(255),
  `Description` VARCHAR(2000),
  `Amount` DECIMAL(18,2),
  `Doccument` VARCHAR(255),
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  `Status` INT,
  `RootID` VARCHAR(100),
  `StoreID` VARCHAR(100),
  PRIMARY KEY (`ID`),
  KEY (`RootID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `AddDebitEmployee` (
  `ID` VARCHAR(100) NOT NULL,
  `number` VARCHAR(100),
  `date` DATETIME,
  `objectID` VARCHAR(100),
  `objectName` VARCHAR(255),
  `objectAddress` VARCHAR(255),
  `description` VARCHAR(2000),
  `amount` DECIMAL(18,2),
  `doccument` VARCHAR(255),
  `updateTime` DATETIME,
  `userID` VARCHAR(100),
  `status` INT,
  `rootID` VARCHAR(100),
  `storeID` VARCHAR(100),
  PRIMARY KEY (`ID`),
  KEY (`rootID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `AddDebitVendor` (
  `ID` VARCHAR(100) NOT NULL,
  `number` VARCHAR(100),
  `date` DATETIME,
  `vendorID` VARCHAR(100),
  `objectName` VARCHAR(255),
  `objectAddress` VARCHAR(255),
  `description` VARCHAR(2000),
  `amount` DECIMAL(18,2),
  `doccument` VARCHAR(255),
  `updateTime` DATETIME,
  `userID` VARCHAR(100),
  `status` INT,
  `rootID` VARCHAR(100),
  `storeID` VARCHAR(100),
  `expenseID` VARCHAR(100),
  `addCol` VARCHAR(255),
  PRIMARY KEY (`ID`),
  KEY (`rootID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `AdjustInventory` (
  `ID` VARCHAR(100) NOT NULL,
  `Sign` VARCHAR(100),
  `Number` VARCHAR(100),
  `Date` DATETIME,
  `Description` VARCHAR(2000),
  `StoreID` VARCHAR(100),
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  `Status` INT,
  `RootID` VARCHAR(100),
  PRIMARY KEY (`ID`),
  KEY (`RootID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `AdjustInventoryDetail` (
  `AdjustInventoryID` VARCHAR(100),
  `ProductID` VARCHAR(100),
  `Code` VARCHAR(100),
  `Description` VARCHAR(2000),
  `UnitID` VARCHAR(100),
  `UnitID2` VARCHAR(100),
  `Quantity` DECIMAL(18,4),
  `Quantity2` DECIMAL(18,4),
  `UnitPrice` DECIMAL(18,4),
  `Amount` DECIMAL(18,2),
  `Note` VARCHAR(2000),
  KEY (`AdjustInventoryID`, `ProductID`, `Code`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Area` (
  `ID` VARCHAR(100) NOT NULL,
  `Name` VARCHAR(255),
  `Note` VARCHAR(2000),
  PRIMARY KEY (`ID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Bank` (
  `ID` VARCHAR(100) NOT NULL,
  `Name` VARCHAR(255),
  `Address` VARCHAR(255),
  `Tel` VARCHAR(255),
  `Email` VARCHAR(255),
  `Fax` VARCHAR(255),
  `TaxCode` VARCHAR(255),
  `Note` VARCHAR(2000),
  PRIMARY KEY (`ID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Branch` (
  `ID` VARCHAR(100) NOT NULL,
  `Name` VARCHAR(255),
  `Sign` VARCHAR(100),
  PRIMARY KEY (`ID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Categories` (
  `ID` VARCHAR(100) NOT NULL,
  `Name` VARCHAR(255),
  `Origin` VARCHAR(255),
  `Note` VARCHAR(2000),
  `UnitID` VARCHAR(100),
  `UnitID2` VARCHAR(100),
  `UnitIn` VARCHAR(255),
  `UnitOut` VARCHAR(255),
  `Number` VARCHAR(100),
  `IsExportBySpec` TINYINT(1) DEFAULT 0,
  `UnitIDSpec` VARCHAR(255),
  `IsService` TINYINT(1) DEFAULT 0,
  `IsMaterial` TINYINT(1) DEFAULT 0,
  `IsCode` TINYINT(1) DEFAULT 0,
  `UnitIDlength` VARCHAR(255),
  `UnitIDwidth` VARCHAR(255),
  PRIMARY KEY (`ID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `CloseBook` (
  `Month` INT NOT NULL,
  `Year` INT NOT NULL,
  `Status` TINYINT(1) DEFAULT 0,
  PRIMARY KEY (`Month`, `Year`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `CloseDate` (
  `Date` DATETIME NOT NULL,
  `IsClosed` TINYINT(1) DEFAULT 0,
  PRIMARY KEY (`Date`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Contractor` (
  `ID` VARCHAR(100) NOT NULL,
  `Name` VARCHAR(255),
  `Address` VARCHAR(255),
  `Tel` VARCHAR(255),
  `Email` VARCHAR(255),
  `Fax` VARCHAR(255),
  `TaxCode` VARCHAR(255),
  `Note` VARCHAR(2000),
  PRIMARY KEY (`ID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Customer` (
  `ID` VARCHAR(100) NOT NULL,
  `Name` VARCHAR(255),
  `Address` VARCHAR(255),
  `Tel` VARCHAR(255),
  `Email` VARCHAR(255),
  `Fax` VARCHAR(255),
  `TaxCode` VARCHAR(255),
  `Note` VARCHAR(2000),
  `AreaID` VARCHAR(100),
  `DebtLimit` DECIMAL(18,2),
  `NoPrintDebt` TINYINT(1) DEFAULT 0,
  `Contact` VARCHAR(255),
  `ContactPhone` VARCHAR(255),
  `ContactEmail` VARCHAR(255),
  `ContractorID` VARCHAR(100),
  PRIMARY KEY (`ID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Customer_Store` (
  `CustomerID` VARCHAR(100) NOT NULL,
  `StoreID` VARCHAR(100) NOT NULL,
  PRIMARY KEY (`CustomerID`, `StoreID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Employee` (
  `ID` VARCHAR(100) NOT NULL,
  `Name` VARCHAR(255),
  `Address` VARCHAR(255),
  `Tel` VARCHAR(255),
  `Email` VARCHAR(255),
  `Fax` VARCHAR(255),
  `TaxCode` VARCHAR(255),
  `Note` VARCHAR(2000),
  PRIMARY KEY (`ID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Expense` (
  `ID` VARCHAR(100) NOT NULL,
  `Name` VARCHAR(255),
  `Note` VARCHAR(2000),
  PRIMARY KEY (`ID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Export` (
  `ID` VARCHAR(100) NOT NULL,
  `ExportTypeID` VARCHAR(100),
  `OrderID` VARCHAR(100),
  `Number` VARCHAR(100),
  `Date` DATETIME,
  `DueDate` DATETIME,
  `DueDayQuantity` INT,
  `CustomerID` VARCHAR(100),
  `CustomerName` VARCHAR(255),
  `CustomerAddress` VARCHAR(255),
  `CustomerTaxCode` VARCHAR(255),
  `Receiver` VARCHAR(255),
  `Description` VARCHAR(2000),
  `Doccument` VARCHAR(255),
  `ImportID` VARCHAR(100),
  `EmployeeID` VARCHAR(100),
  `Debt` TINYINT(1) DEFAULT 0,
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  `Status` INT,
  `RootID` VARCHAR(100),
  `Extras` DECIMAL(18,2),
  `ReceivedAmount` DECIMAL(18,2),
  `StoreID` VARCHAR(100),
  `Sign` VARCHAR(100),
  `customerTel` VARCHAR(255),
  `deliveryAddress` VARCHAR(255),
  `DiscountAmount` DECIMAL(18,2),
  `DiscountRate` DECIMAL(18,4),
  `isSaleKg` TINYINT(1) DEFAULT 0,
  PRIMARY KEY (`ID`),
  KEY (`RootID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ExportDetail` (
  `ID` VARCHAR(100) NOT NULL,
  `ExportID` VARCHAR(100),
  `StoreID` VARCHAR(100),
  `ProductID` VARCHAR(100),
  `Code` VARCHAR(100),
  `Description` VARCHAR(2000),
  `Note` VARCHAR(2000),
  `UnitID` VARCHAR(100),
  `UnitID2` VARCHAR(100),
  `Quantity` DECIMAL(18,4),
  `Quantity2` DECIMAL(18,4),
  `UnitPrice` DECIMAL(18,4),
  `UnitPrice2` DECIMAL(18,4),
  `Amount` DECIMAL(18,2),
  `Amount2` DECIMAL(18,2),
  `TaxRate` DECIMAL(18,4),
  `TaxAmount` DECIMAL(18,2),
  `TaxAmount2` DECIMAL(18,2),
  `UnitCostPrice` DECIMAL(18,4),
  `CostAmount` DECIMAL(18,2),
  `UnitCostPrice2` DECIMAL(18,4),
  `CostAmount2` DECIMAL(18,2),
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  `Spec` VARCHAR(255),
  `ProcessingTypeID` VARCHAR(100),
  `ProcessingRate` DECIMAL(18,4),
  `QuantityForAmount` DECIMAL(18,2),
  PRIMARY KEY (`ID`),
  KEY (`ExportID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ExportDetail2` (
  `ID` VARCHAR(100) NOT NULL,
  `exportDetailID` VARCHAR(100),
  `Note` VARCHAR(2000),
  `Qty1` DECIMAL(18,4),
  `Qty2` DECIMAL(18,4),
  `Qty3` DECIMAL(18,4),
  `Description` VARCHAR(2000),
  PRIMARY KEY (`ID`),
  KEY (`exportDetailID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ExportType` (
  `ID` INT NOT NULL AUTO_INCREMENT,
  `Name` VARCHAR(255),
  `Note` VARCHAR(2000),
  PRIMARY KEY (`ID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ExportVendor` (
  `ID` VARCHAR(100) NOT NULL,
  `Sign` VARCHAR(100),
  `Number` VARCHAR(100),
  `Date` DATETIME,
  `ObjectID` VARCHAR(100),
  `ObjectName` VARCHAR(255),
  `ObjectAddress` VARCHAR(255),
  `ObjectTaxCode` VARCHAR(255),
  `Deliverer` VARCHAR(255),
  `ImportID` VARCHAR(100),
  `Description` VARCHAR(2000),
  `Doccument` VARCHAR(255),
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  `Status` INT,
  `RootID` VARCHAR(100),
  `StoreID` VARCHAR(100),
  PRIMARY KEY (`ID`),
  KEY (`RootID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ExportVendorDetail` (
  `ID` VARCHAR(100) NOT NULL,
  `ExportVendorID` VARCHAR(100),
  `StoreID` VARCHAR(100),
  `ProductID` VARCHAR(100),
  `Code` VARCHAR(100),
  `UnitID` VARCHAR(100),
  `UnitID2` VARCHAR(100),
  `Description` VARCHAR(2000),
  `Note` VARCHAR(2000),
  `Quantity` DECIMAL(18,4),
  `Quantity2` DECIMAL(18,4),
  `UnitPrice` DECIMAL(18,4),
  `Amount` DECIMAL(18,2),
  `TaxRate` DECIMAL(18,4),
  `TaxAmount` DECIMAL(18,2),
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  `QtyInven` DECIMAL(18,4),
  PRIMARY KEY (`ID`),
  KEY (`ExportVendorID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ImExportDirect` (
  `ID` VARCHAR(100) NOT NULL,
  `Sign` VARCHAR(100),
  `Number` VARCHAR(100),
  `Date` DATETIME,
  `DueDate` DATETIME,
  `DueDayQuantity` INT,
  `VendorID` VARCHAR(100),
  `Deliverer` VARCHAR(255),
  `Description` VARCHAR(2000),
  `Doccument` VARCHAR(255),
  `ExportID` VARCHAR(100),
  `PurchaseCost` DECIMAL(18,2),
  `ApportionTypeID` INT,
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  `Status` INT,
  `RootID` VARCHAR(100),
  `DiscountAmount` DECIMAL(18,2),
  `OrderVendorID` VARCHAR(100),
  `CustomerID` VARCHAR(100),
  `CustomerName` VARCHAR(255),
  `CustomerAddress` VARCHAR(255),
  `CustomerTaxCode` VARCHAR(255),
  `Receiver` VARCHAR(255),
  `EmployeeID` VARCHAR(100),
  `ReceivedAmount` DECIMAL(18,2),
  `DriverID` VARCHAR(100),
  `DriverTel` VARCHAR(255),
  `NumberPlate` VARCHAR(255),
  `TelContact` VARCHAR(255),
  `IsCompareInvoice` TINYINT(1) DEFAULT 0,
  `DiscountAmountVendor` DECIMAL(18,2),
  PRIMARY KEY (`ID`),
  KEY (`RootID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ImExportDirectDetail` (
  `ID` VARCHAR(100) NOT NULL,
  `ImExportDirectID` VARCHAR(100),
  `StoreID` VARCHAR(100),
  `ProductID` VARCHAR(100),
  `Description` VARCHAR(2000),
  `Note` VARCHAR(2000),
  `UnitID` VARCHAR(100),
  `UnitID2` VARCHAR(100),
  `Quantity` DECIMAL(18,4),
  `Quantity2` DECIMAL(18,4),
  `UnitPrice` DECIMAL(18,4),
  `UnitPrice2` DECIMAL(18,4),
  `Amount` DECIMAL(18,2),
  `Amount2` DECIMAL(18,2),
  `UnitCostPrice` DECIMAL(18,4),
  `UnitCostPrice2` DECIMAL(18,4),
  `CostAmount` DECIMAL(18,2),
  `CostAmount2` DECIMAL(18,2),
  `TaxRate` DECIMAL(18,4),
  `TaxAmount` DECIMAL(18,2),
  `TaxAmount2` DECIMAL(18,2),
  `AddCostAmount` DECIMAL(18,2),
  `ImportTaxAmount` DECIMAL(18,2),
  `AddCostAmount2` DECIMAL(18,2),
  `ImportTaxAmount2` DECIMAL(18,2),
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  `Spec` VARCHAR(255),
  `QuantityOut` DECIMAL(18,4),
  PRIMARY KEY (`ID`),
  KEY (`ImExportDirectID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Import` (
  `ID` VARCHAR(100) NOT NULL,
  `ImportTypeID` VARCHAR(100),
  `Num` VARCHAR(100),
  `Date` DATETIME,
  `DueDate` DATETIME,
  `DueDayQuantity` INT,
  `ObjectID` VARCHAR(100),
  `Deliverer` VARCHAR(255),
  `Description` VARCHAR(2000),
  `Doccument` VARCHAR(255),
  `ExportID` VARCHAR(100),
  `PurchaseCost` DECIMAL(18,2),
  `ApportionTypeID` INT,
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  `Status` INT,
  `RootID` VARCHAR(100),
  `StoreID` VARCHAR(100),
  `Sign` VARCHAR(100),
  `OrderVendorID` VARCHAR(100),
  `VendorName` VARCHAR(255),
  `Address` VARCHAR(255),
  `TaxCode` VARCHAR(255),
  PRIMARY KEY (`ID`),
  KEY (`RootID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ImportDetail` (
  `ID` VARCHAR(100) NOT NULL,
  `ImportID` VARCHAR(100),
  `StoreID` VARCHAR(100),
  `ProductID` VARCHAR(100),
  `Code` VARCHAR(100),
  `Description` VARCHAR(2000),
  `Note` VARCHAR(2000),
  `UnitID` VARCHAR(100),
  `UnitID2` VARCHAR(100),
  `Quantity` DECIMAL(18,4),
  `Quantity2` DECIMAL(18,4),
  `UnitPrice` DECIMAL(18,4),
  `UnitPrice2` DECIMAL(18,4),
  `Amount` DECIMAL(18,2),
  `Amount2` DECIMAL(18,2),
  `TaxRate` DECIMAL(18,4),
  `TaxAmount` DECIMAL(18,2),
  `TaxAmount2` DECIMAL(18,2),
  `AddCostAmount` DECIMAL(18,2),
  `ImportTaxAmount` DECIMAL(18,2),
  `AddCostAmount2` DECIMAL(18,2),
  `ImportTaxAmount2` DECIMAL(18,2),
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  `Spec` VARCHAR(255),
  PRIMARY KEY (`ID`),
  KEY (`ImportID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ImportType` (
  `ID` INT NOT NULL AUTO_INCREMENT,
  `Name` VARCHAR(255),
  `Note` VARCHAR(2000),
  PRIMARY KEY (`ID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Income` (
  `ID` VARCHAR(100) NOT NULL,
  `Name` VARCHAR(255),
  `Note` VARCHAR(2000),
  PRIMARY KEY (`ID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `IncomeVoucher` (
  `ID` VARCHAR(100) NOT NULL,
  `Amount` DECIMAL(18,2),
  `Date` DATETIME,
  `Description` VARCHAR(2000),
  `Doccument` VARCHAR(255),
  `Number` VARCHAR(100),
  `RootID` VARCHAR(100),
  `Status` INT,
  `ObjectID` VARCHAR(100),
  `ObjectName` VARCHAR(255),
  `ObjectAddress` VARCHAR(255),
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  `IncomeID` VARCHAR(100),
  `IncomeName` VARCHAR(255),
  `StoreID` VARCHAR(100),
  PRIMARY KEY (`ID`),
  KEY (`RootID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `InnerExport` (
  `iID` VARCHAR(100) NOT NULL,
  `iInnerExportTypeID` VARCHAR(100),
  `vSign` VARCHAR(100),
  `iOrderID` VARCHAR(100),
  `vNumber` VARCHAR(100),
  `dDate` DATETIME,
  `dDueDate` DATETIME,
  `iDueDayQuantity` INT,
  `iCustomerID` VARCHAR(100),
  `vCustomerName` VARCHAR(255),
  `vCustomerAddress` VARCHAR(255),
  `vCustomerTaxCode` VARCHAR(255),
  `vReceiver` VARCHAR(255),
  `nvDescription` VARCHAR(2000),
  `vDoccument` VARCHAR(255),
  `iImportID` VARCHAR(100),
  `iEmployeeID` VARCHAR(100),
  `bDebt` TINYINT(1) DEFAULT 0,
  `dUpdateTime` DATETIME,
  `iUserID` VARCHAR(100),
  `iStatus` INT,
  `vRootID` VARCHAR(100),
  `iExtras` DECIMAL(18,2),
  `iReceivedAmount` DECIMAL(18,2),
  `vStoreID` VARCHAR(100),
  `dImportDate` DATETIME,
  PRIMARY KEY (`iID`),
  KEY (`vRootID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `InnerExportDetail` (
  `ID` VARCHAR(100) NOT NULL,
  `InnerExportID` VARCHAR(100),
  `StoreID` VARCHAR(100),
  `ProductID` VARCHAR(100),
  `Description` VARCHAR(2000),
  `Code` VARCHAR(100),
  `Note` VARCHAR(2000),
  `UnitID` VARCHAR(100),
  `UnitID2` VARCHAR(100),
  `Quantity` DECIMAL(18,4),
  `Quantity2` DECIMAL(18,4),
  `UnitPrice` DECIMAL(18,4),
  `UnitPrice2` DECIMAL(18,4),
  `Amount` DECIMAL(18,2),
  `Amount2` DECIMAL(18,2),
  `TaxRate` DECIMAL(18,4),
  `TaxAmount` DECIMAL(18,2),
  `TaxAmount2` DECIMAL(18,2),
  `UnitCostPrice` DECIMAL(18,4),
  `CostAmount` DECIMAL(18,2),
  `UnitCostPrice2` DECIMAL(18,4),
  `CostAmount2` DECIMAL(18,2),
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  `Spec` VARCHAR(255),
  `FinishedProductID` VARCHAR(100),
  `FinishedProductName` VARCHAR(255),
  `QtyFinishedProduct` DECIMAL(18,4),
  -- How the line's product came (M bought, D made) and what it cost, read by frmInnerExport2's show.
  `ProductStatus` VARCHAR(10),
  `ImportStatus` VARCHAR(10),
  `TotalQuantity` DECIMAL(18,4),
  `PriceBuy` DECIMAL(18,2),
  PRIMARY KEY (`ID`),
  KEY (`InnerExportID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `InnerExportImportDetail` (
  `ID` VARCHAR(100) NOT NULL,
  `InnerExportID` VARCHAR(100),
  `storeID` VARCHAR(100),
  `productID` VARCHAR(100),
  `Code` VARCHAR(100),
  `productIDParent` VARCHAR(255),
  `description` VARCHAR(2000),
  `note` VARCHAR(2000),
  `unitID` VARCHAR(100),
  `unitID2` VARCHAR(100),
  `quantity` DECIMAL(18,4),
  `quantity2` DECIMAL(18,4),
  `unitPrice` DECIMAL(18,4),
  `unitPrice2` DECIMAL(18,4),
  `amount` DECIMAL(18,2),
  `amount2` DECIMAL(18,2),
  `taxRate` DECIMAL(18,4),
  `taxAmount` DECIMAL(18,2),
  `taxAmount2` DECIMAL(18,2),
  `addCostAmount` DECIMAL(18,2),
  `importTaxAmount` DECIMAL(18,2),
  `addCostAmount2` DECIMAL(18,2),
  `importTaxAmount2` DECIMAL(18,2),
  `updateTime` DATETIME,
  `userID` VARCHAR(100),
  `Spec` VARCHAR(255),
  PRIMARY KEY (`ID`),
  KEY (`InnerExportID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Inventories` (
  `StoreID` VARCHAR(100),
  `ProductID` VARCHAR(100),
  `Year` INT,
  `Code` VARCHAR(100),
  `OpenQty` DECIMAL(18,4),
  `OpenQty2` DECIMAL(18,4),
  `OpenAmt` DECIMAL(18,2),
  `Qty01` DECIMAL(18,4),
  `Qty02` DECIMAL(18,4),
  `Qty03` DECIMAL(18,4),
  `Qty04` DECIMAL(18,4),
  `Qty05` DECIMAL(18,4),
  `Qty06` DECIMAL(18,4),
  `Qty07` DECIMAL(18,4),
  `Qty08` DECIMAL(18,4),
  `Qty09` DECIMAL(18,4),
  `Qty10` DECIMAL(18,4),
  `Qty11` DECIMAL(18,4),
  `Qty12` DECIMAL(18,4),
  `Qty201` DECIMAL(18,4),
  `Qty202` DECIMAL(18,4),
  `Qty203` DECIMAL(18,4),
  `Qty204` DECIMAL(18,4),
  `Qty205` DECIMAL(18,4),
  `Qty206` DECIMAL(18,4),
  `Qty207` DECIMAL(18,4),
  `Qty208` DECIMAL(18,4),
  `Qty209` DECIMAL(18,4),
  `Qty210` DECIMAL(18,4),
  `Qty211` DECIMAL(18,4),
  `Qty212` DECIMAL(18,4),
  `Amt01` DECIMAL(18,2),
  `Amt02` DECIMAL(18,2),
  `Amt03` DECIMAL(18,2),
  `Amt04` DECIMAL(18,2),
  `Amt05` DECIMAL(18,2),
  `Amt06` DECIMAL(18,2),
  `Amt07` DECIMAL(18,2),
  `Amt08` DECIMAL(18,2),
  `Amt09` DECIMAL(18,2),
  `Amt10` DECIMAL(18,2),
  `Amt11` DECIMAL(18,2),
  `Amt12` DECIMAL(18,2),
  `Status` INT,
  KEY (`StoreID`, `ProductID`, `Year`, `Code`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Logo` (
  `ID` VARCHAR(100) NOT NULL,
  `Value` LONGBLOB,
  `Hide` VARCHAR(255),
  PRIMARY KEY (`ID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Orders` (
  `ID` VARCHAR(100) NOT NULL,
  `Sign` VARCHAR(100),
  `Number` VARCHAR(100),
  `Date` DATETIME,
  `CustomerID` VARCHAR(100),
  `CustomerName` VARCHAR(255),
  `CustomerAddress` VARCHAR(255),
  `QuotationID` VARCHAR(100),
  `paymentTerm` VARCHAR(2000),
  `BeginDateOfPayment` DATETIME,
  `NumberDateOfPayment` INT,
  `Deposit` DECIMAL(18,2),
  `Receiver` VARCHAR(255),
  `ReceivedDate` DATETIME,
  `OrderStatus` INT,
  `DeliveryStatus` INT,
  `Tel` VARCHAR(255),
  `Fax` VARCHAR(255),
  `Note` VARCHAR(2000),
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  `Status` INT,
  `RootID` VARCHAR(100),
  `Extras` DECIMAL(18,2),
  `DeliveryDate` DATETIME,
  `EmployeeID` VARCHAR(100),
  `StoreID` VARCHAR(100),
  PRIMARY KEY (`ID`),
  KEY (`RootID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `OrderDetail` (
  `ID` VARCHAR(100) NOT NULL,
  `OrderID` VARCHAR(100),
  `ProductID` VARCHAR(100),
  `Description` VARCHAR(2000),
  `Note` VARCHAR(2000),
  `UnitID` VARCHAR(100),
  `UnitID2` VARCHAR(100),
  `Quantity` DECIMAL(18,4),
  `Quantity2` DECIMAL(18,4),
  `UnitPrice` DECIMAL(18,4),
  `Amount` DECIMAL(18,2),
  `TaxRate` DECIMAL(18,4),
  `TaxAmount` DECIMAL(18,2),
  `Spec` VARCHAR(255),
  `UnitPriceNoneVAT` DECIMAL(18,4),
  `AmountNoneVAT` DECIMAL(18,2),
  `QuantityRate` DECIMAL(18,4),
  PRIMARY KEY (`ID`),
  KEY (`OrderID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `OrderDetail2` (
  `ID` VARCHAR(100) NOT NULL,
  `OrderDetailID` VARCHAR(100),
  `Note` VARCHAR(2000),
  `Qty1` DECIMAL(18,4),
  `Qty2` DECIMAL(18,4),
  `Qty3` DECIMAL(18,4),
  `Description` VARCHAR(2000),
  PRIMARY KEY (`ID`),
  KEY (`OrderDetailID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `OrderVendor` (
  `ID` VARCHAR(100) NOT NULL,
  `Sign` VARCHAR(100),
  `Number` VARCHAR(100),
  `Date` DATETIME,
  `VendorID` VARCHAR(100),
  `VendorName` VARCHAR(255),
  `VendorAddress` VARCHAR(255),
  `QuotationID` VARCHAR(100),
  `paymentTerm` VARCHAR(2000),
  `BeginDateOfPayment` DATETIME,
  `NumberDateOfPayment` INT,
  `Deposit` DECIMAL(18,2),
  `Receiver` VARCHAR(255),
  `ReceivedDate` DATETIME,
  `OrderVendorStatus` INT,
  `DeliveryStatus` INT,
  `Tel` VARCHAR(255),
  `Fax` VARCHAR(255),
  `Note` VARCHAR(2000),
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  `Status` INT,
  `RootID` VARCHAR(100),
  `Extras` DECIMAL(18,2),
  `DeliveryDate` DATETIME,
  `StoreID` VARCHAR(100),
  `DeliveryAddress` VARCHAR(255),
  `DeliveryTime` VARCHAR(255),
  `ReceiverIDAddress` VARCHAR(255),
  `ReceiverIDDate` VARCHAR(255),
  `ReceiverIDNumber` VARCHAR(255),
  `ReceiverTel` VARCHAR(255),
  `NoteOther` VARCHAR(2000),
  PRIMARY KEY (`ID`),
  KEY (`RootID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `OrderVendorDetail` (
  `ID` VARCHAR(100) NOT NULL,
  `OrderVendorID` VARCHAR(100),
  `ProductID` VARCHAR(100),
  `Description` VARCHAR(2000),
  `Note` VARCHAR(2000),
  `UnitID` VARCHAR(100),
  `UnitID2` VARCHAR(100),
  `Quantity` DECIMAL(18,4),
  `Quantity2` DECIMAL(18,4),
  `UnitPrice` DECIMAL(18,4),
  `Amount` DECIMAL(18,2),
  `TaxRate` DECIMAL(18,4),
  `TaxAmount` DECIMAL(18,2),
  `Spec` VARCHAR(255),
  PRIMARY KEY (`ID`),
  KEY (`OrderVendorID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `PayableBalance` (
  `VendorID` VARCHAR(100),
  `Year` INT,
  `StoreID` VARCHAR(100),
  `OpenDebit` DECIMAL(18,2),
  `OpenCredit` DECIMAL(18,2),
  `Debit01` DECIMAL(18,2),
  `Debit02` DECIMAL(18,2),
  `Debit03` DECIMAL(18,2),
  `Debit04` DECIMAL(18,2),
  `Debit05` DECIMAL(18,2),
  `Debit06` DECIMAL(18,2),
  `Debit07` DECIMAL(18,2),
  `Debit08` DECIMAL(18,2),
  `Debit09` DECIMAL(18,2),
  `Debit10` DECIMAL(18,2),
  `Debit11` DECIMAL(18,2),
  `Debit12` DECIMAL(18,2),
  `Credit01` DECIMAL(18,2),
  `Credit02` DECIMAL(18,2),
  `Credit03` DECIMAL(18,2),
  `Credit04` DECIMAL(18,2),
  `Credit05` DECIMAL(18,2),
  `Credit06` DECIMAL(18,2),
  `Credit07` DECIMAL(18,2),
  `Credit08` DECIMAL(18,2),
  `Credit09` DECIMAL(18,2),
  `Credit10` DECIMAL(18,2),
  `Credit11` DECIMAL(18,2),
  `Credit12` DECIMAL(18,2),
  KEY (`VendorID`, `Year`, `StoreID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Payment` (
  `Ph_ID` VARCHAR(100) NOT NULL,
  `Ph_Number` VARCHAR(100),
  `Ph_Date` DATETIME,
  `Ph_VendorID` VARCHAR(100),
  `Den_tieger` VARCHAR(255),
  `Ph_ObjectAddress` VARCHAR(255),
  `Ph_Description` VARCHAR(2000),
  `Foryo_Amount` DECIMAL(18,2),
  `Ph_Doccument` VARCHAR(255),
  `Ph_IsExpense` TINYINT(1) DEFAULT 0,
  `Ph_ExpenseID` VARCHAR(100),
  `Ph_Date_Update` DATETIME,
  `User_ID` VARCHAR(100),
  `Ph_Status` INT,
  `MainID` VARCHAR(100),
  `Ph_Pay_ID` INT,
  `Ph_Store_ID` VARCHAR(100),
  `AddName` VARCHAR(255),
  PRIMARY KEY (`Ph_ID`),
  KEY (`MainID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Payment_impdt` (
  `PaymentID` VARCHAR(100) NOT NULL,
  `ImportDetailID` VARCHAR(100) NOT NULL,
  `Amount` DECIMAL(18,2),
  `Amount2` DECIMAL(18,2),
  `ApportionType` INT,
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  `PaymentType` INT,
  PRIMARY KEY (`PaymentID`, `ImportDetailID`),
  KEY (`ImportDetailID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `PaymentBank` (
  `ID` VARCHAR(100) NOT NULL,
  `Number` VARCHAR(100),
  `Date` DATETIME,
  `StoreID` VARCHAR(100),
  `BankID` VARCHAR(100),
  `BankName` VARCHAR(255),
  `ObjectID` VARCHAR(100),
  `ObjectName` VARCHAR(255),
  `ObjectAddress` VARCHAR(255),
  `Description` VARCHAR(2000),
  `Amount` DECIMAL(18,2),
  `Doccument` VARCHAR(255),
  `IsExpense` TINYINT(1) DEFAULT 0,
  `ExpenseID` VARCHAR(100),
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  `Status` INT,
  `RootID` VARCHAR(100),
  `PaymentBankType` VARCHAR(255),
  `addCol` VARCHAR(255),
  PRIMARY KEY (`ID`),
  KEY (`RootID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ProcessingType` (
  `Ph_ID` VARCHAR(100) NOT NULL,
  `Pr_Name` VARCHAR(255),
  `Pr_Note` VARCHAR(2000),
  `Pr_Rate` DECIMAL(18,4),
  `Pr_SalePrice` DECIMAL(18,4),
  `Pr_SalePrice2` DECIMAL(18,4),
  `Pr_Formula` VARCHAR(255),
  PRIMARY KEY (`Ph_ID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Product` (
  `ID` VARCHAR(100) NOT NULL,
  `Name` VARCHAR(255),
  `Name2` VARCHAR(255),
  `UnitID` VARCHAR(100),
  `UnitID2` VARCHAR(100),
  `Spec` VARCHAR(255),
  `BuyPrice` DECIMAL(18,4),
  `SalePrice` DECIMAL(18,4),
  `TaxRate` DECIMAL(18,4),
  `ProfitRate` DECIMAL(18,4),
  `MaxQuantity` DECIMAL(18,4),
  `MinQuantity` DECIMAL(18,4),
  `CategoryID` VARCHAR(100),
  `Note` VARCHAR(2000),
  `UnitIn` VARCHAR(255),
  `UnitOut` VARCHAR(255),
  `QuantityRate` DECIMAL(18,4),
  `Thick` DECIMAL(18,4),
  `Wide` DECIMAL(18,4),
  `Length` DECIMAL(18,4),
  `Diameter` DECIMAL(18,4),
  `Formula` VARCHAR(2000),
  `Status` INT,
  `UserID` VARCHAR(100),
  `UpdateTime` DATETIME,
  `SalePrice2` DECIMAL(18,4),
  PRIMARY KEY (`ID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ProductSalePrice` (
  `Date` DATETIME,
  `ProductID` VARCHAR(100),
  `CustomerID` VARCHAR(100),
  `SalePrice` DECIMAL(18,4),
  `SalePrice2` DECIMAL(18,4),
  `SalePrice3` DECIMAL(18,4),
  KEY (`ProductID`, `Date`),
  KEY (`CustomerID`, `Date`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Quotation` (
  `QuoteID` VARCHAR(100) NOT NULL,
  `Sign` VARCHAR(100),
  `Number` VARCHAR(100),
  `Date` DATETIME,
  `EndDate` DATETIME,
  `CustomerID` VARCHAR(100),
  `CustomerName` VARCHAR(255),
  `CustomerAddress` VARCHAR(255),
  `paymentTerm` VARCHAR(2000),
  `DeliveryTerm` VARCHAR(2000),
  `Discount` DECIMAL(18,4),
  `ProfitRate` DECIMAL(18,4),
  `PriceEffect` DECIMAL(18,4),
  `Contact` VARCHAR(255),
  `Tel` VARCHAR(255),
  `Fax` VARCHAR(255),
  `Note` VARCHAR(2000),
  `updateTime` DATETIME,
  `UserID` VARCHAR(100),
  `Status` INT,
  `RootID` VARCHAR(100),
  `Email` VARCHAR(255),
  `Chat` VARCHAR(2000),
  `Tolerance` VARCHAR(255),
  `contactMobile` VARCHAR(255),
  `offered` VARCHAR(255),
  `offeredMobile` VARCHAR(255),
  `offeredEmail` VARCHAR(255),
  `StoreID` VARCHAR(100),
  PRIMARY KEY (`QuoteID`),
  KEY (`RootID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `QuotationDetail` (
  `ID` VARCHAR(100) NOT NULL,
  `QuotationID` VARCHAR(100),
  `ProductID` VARCHAR(100),
  `Description` VARCHAR(2000),
  `Note` VARCHAR(2000),
  `UnitID` VARCHAR(100),
  `Quantity` DECIMAL(18,4),
  `UnitPrice` DECIMAL(18,4),
  `ImportPrice` DECIMAL(18,4),
  `Amount` DECIMAL(18,2),
  `ProfitRate` DECIMAL(18,4),
  `TaxRate` DECIMAL(18,4),
  `TaxAmount` DECIMAL(18,2),
  `UnitPriceNoneVAT` DECIMAL(18,4),
  `AmountNoneVAT` DECIMAL(18,2),
  `UnitID2` VARCHAR(100),
  `QuantityRate` DECIMAL(18,4),
  `Quantity2` DECIMAL(18,4),
  PRIMARY KEY (`ID`),
  KEY (`QuotationID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `QuotationDetail2` (
  `ID` VARCHAR(100) NOT NULL,
  `QuotationDetailID` VARCHAR(100),
  `Note` VARCHAR(2000),
  `Qty1` DECIMAL(18,4),
  `Qty2` DECIMAL(18,4),
  PRIMARY KEY (`ID`),
  KEY (`QuotationDetailID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Receipt` (
  `ID` VARCHAR(100) NOT NULL,
  `Number` VARCHAR(100),
  `Date` DATETIME,
  `CustomerID` VARCHAR(100),
  `ObjectName` VARCHAR(255),
  `ObjectAddress` VARCHAR(255),
  `Description` VARCHAR(2000),
  `Amount` DECIMAL(18,2),
  `Doccument` VARCHAR(255),
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  `Status` INT,
  `RootID` VARCHAR(100),
  `StoreID` VARCHAR(100),
  `ExportID` VARCHAR(100),
  `ReceiptType` VARCHAR(255),
  `IncomeID` VARCHAR(100),
  PRIMARY KEY (`ID`),
  KEY (`RootID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ReceiptBank` (
  `ID` VARCHAR(100) NOT NULL,
  `Number` VARCHAR(100),
  `StoreID` VARCHAR(100),
  `BankID` VARCHAR(100),
  `BankName` VARCHAR(255),
  `ObjectID` VARCHAR(100),
  `ObjectName` VARCHAR(255),
  `ObjectAddress` VARCHAR(255),
  `Description` VARCHAR(2000),
  `Amount` DECIMAL(18,2),
  `Doccument` VARCHAR(255),
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  `Status` INT,
  `RootID` VARCHAR(100),
  `ReceiptBankType` INT,
  `IncomeID` VARCHAR(100),
  `ExportID` VARCHAR(100),
  `Date` DATETIME,
  PRIMARY KEY (`ID`),
  KEY (`RootID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `ReceivableBalance` (
  `CustomerID` VARCHAR(100),
  `Year` INT,
  `StoreID` VARCHAR(100),
  `OpenDebit` DECIMAL(18,2),
  `OpenCredit` DECIMAL(18,2),
  `Debit01` DECIMAL(18,2),
  `Debit02` DECIMAL(18,2),
  `Debit03` DECIMAL(18,2),
  `Debit04` DECIMAL(18,2),
  `Debit05` DECIMAL(18,2),
  `Debit06` DECIMAL(18,2),
  `Debit07` DECIMAL(18,2),
  `Debit08` DECIMAL(18,2),
  `Debit09` DECIMAL(18,2),
  `Debit10` DECIMAL(18,2),
  `Debit11` DECIMAL(18,2),
  `Debit12` DECIMAL(18,2),
  `Credit01` DECIMAL(18,2),
  `Credit02` DECIMAL(18,2),
  `Credit03` DECIMAL(18,2),
  `Credit04` DECIMAL(18,2),
  `Credit05` DECIMAL(18,2),
  `Credit06` DECIMAL(18,2),
  `Credit07` DECIMAL(18,2),
  `Credit08` DECIMAL(18,2),
  `Credit09` DECIMAL(18,2),
  `Credit10` DECIMAL(18,2),
  `Credit11` DECIMAL(18,2),
  `Credit12` DECIMAL(18,2),
  KEY (`CustomerID`, `Year`, `StoreID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `SaleReturn` (
  `ID` VARCHAR(100) NOT NULL,
  `sign` VARCHAR(100),
  `number` VARCHAR(100),
  `date` DATETIME,
  `objectID` VARCHAR(100),
  `objectName` VARCHAR(255),
  `objectAddress` VARCHAR(255),
  `objectTaxCode` VARCHAR(255),
  `deliverer` VARCHAR(255),
  `exportID` VARCHAR(100),
  `description` VARCHAR(2000),
  `doccument` VARCHAR(255),
  `updateTime` DATETIME,
  `userID` VARCHAR(100),
  `status` INT,
  `rootID` VARCHAR(100),
  `storeID` VARCHAR(100),
  `isDebit` TINYINT(1) DEFAULT 0,
  PRIMARY KEY (`ID`),
  KEY (`rootID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `SaleReturnDetail` (
  `ID` VARCHAR(100) NOT NULL,
  `SaleReturnID` VARCHAR(100),
  `StoreID` VARCHAR(100),
  `ProductID` VARCHAR(100),
  `Code` VARCHAR(100),
  `UnitID` VARCHAR(100),
  `UnitID2` VARCHAR(100),
  `Description` VARCHAR(2000),
  `Note` VARCHAR(2000),
  `Quantity` DECIMAL(18,4),
  `Quantity2` DECIMAL(18,4),
  `UnitPrice` DECIMAL(18,4),
  `UnitCostPrice` DECIMAL(18,4),
  `Amount` DECIMAL(18,2),
  `TaxRate` DECIMAL(18,4),
  `TaxAmount` DECIMAL(18,2),
  `CostAmount` DECIMAL(18,2),
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  `QtyInven` DECIMAL(18,4),
  PRIMARY KEY (`ID`),
  KEY (`SaleReturnID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `StockTransfer` (
  `ID` VARCHAR(100) NOT NULL,
  `Sign` VARCHAR(100),
  `Number` VARCHAR(100),
  `Date` DATETIME,
  `ObjectID` VARCHAR(100),
  `ObjectName` VARCHAR(255),
  `ObjectAddress` VARCHAR(255),
  `Description` VARCHAR(2000),
  `Doccument` VARCHAR(255),
  `Receiver` VARCHAR(255),
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  `Status` INT,
  `RootID` VARCHAR(100),
  PRIMARY KEY (`ID`),
  KEY (`RootID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `StockTransferDetail` (
  `ID` VARCHAR(100) NOT NULL,
  `StockTransferID` VARCHAR(100),
  `ImportStore` VARCHAR(255),
  `ExportStore` VARCHAR(255),
  `ProductID` VARCHAR(100),
  `Code` VARCHAR(100),
  `Description` VARCHAR(2000),
  `UnitID` VARCHAR(100),
  `UnitID2` VARCHAR(100),
  `Quantity` DECIMAL(18,4),
  `Quantity2` DECIMAL(18,4),
  `UnitPrice` DECIMAL(18,4),
  `Amount` DECIMAL(18,2),
  `UpdateTime` DATETIME,
  `UserID` VARCHAR(100),
  PRIMARY KEY (`ID`),
  KEY (`StockTransferID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Store` (
  `ID` VARCHAR(100) NOT NULL,
  `Name` VARCHAR(255),
  `Address` VARCHAR(255),
  `Note` VARCHAR(2000),
  `Tel` VARCHAR(255),
  `IsDefault` TINYINT(1) DEFAULT 0,
  `Sign` VARCHAR(100),
  PRIMARY KEY (`ID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Unit` (
  `ID` VARCHAR(100) NOT NULL,
  `Name` VARCHAR(255),
  `Note` VARCHAR(2000),
  PRIMARY KEY (`ID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `User_Store` (
  `UserID` VARCHAR(100) NOT NULL,
  `StoreID` VARCHAR(100) NOT NULL,
  `IsPrimary` TINYINT(1) DEFAULT 0,
  PRIMARY KEY (`UserID`, `StoreID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Vendor` (
  `ID` VARCHAR(100) NOT NULL,
  `Name` VARCHAR(255),
  `Address` VARCHAR(255),
  `Tel` VARCHAR(255),
  `Email` VARCHAR(255),
  `Fax` VARCHAR(255),
  `TaxCode` VARCHAR(255),
  `Note` VARCHAR(2000),
  `DebtLimit` DECIMAL(18,2),
  PRIMARY KEY (`ID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `Vendor_Store` (
  `VendorID` VARCHAR(100) NOT NULL,
  `StoreID` VARCHAR(100) NOT NULL,
  PRIMARY KEY (`VendorID`, `StoreID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Staging tables filled from Excel sheets by SqlBulkCopy (column i of the sheet -> column i of
-- the table), then moved by the *TempTo* actions.  Same columns as the table they feed, no keys.
-- SM_ProductTemp, SM_VendorTemp and CustomerTemp are the names the forms use; the names of the
-- others are hidden strings in the forms, so they are named after their actions.
-- SM_ProductTemp holds the ten columns frmProductList reads from its sheet (spProduct's
-- _listForExportExcelSQL writes them in this order).
CREATE TABLE `SM_ProductTemp` AS SELECT `ID`, `Name`, `Name2`, `CategoryID`, `UnitID`, `UnitID2`, `Spec`,
  `BuyPrice`, `SalePrice`, `SalePrice2` FROM `Product` WHERE 1 = 0;
CREATE TABLE `SM_VendorTemp` AS SELECT * FROM `Vendor` WHERE 1 = 0;
CREATE TABLE `CustomerTemp` AS SELECT * FROM `Customer` WHERE 1 = 0;
CREATE TABLE `InventoriesTemp` AS SELECT * FROM `Inventories` WHERE 1 = 0;
CREATE TABLE `ProductSalePriceTemp` AS SELECT * FROM `ProductSalePrice` WHERE 1 = 0;
CREATE TABLE `ProcessingTypeTemp` AS SELECT * FROM `ProcessingType` WHERE 1 = 0;
CREATE TABLE `AdjustInventoryDetailTemp` AS SELECT * FROM `AdjustInventoryDetail` WHERE 1 = 0;

SET FOREIGN_KEY_CHECKS = 1;
