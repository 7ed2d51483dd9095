-- Selviren phonebook database (MariaDB 10.11): the tables the VB SQL and the EF model (Model) use,
-- plus CrmSettings.AdminTabs (read by EditExtension.Bind.vb, absent from the EF model), and the seed a first
-- start needs. Column shapes follow Model/src/Data/Migrations/PhonebookContextModelSnapshot.cs.
-- Nothing runs EF migrations (InitialCreate has no Up/Down), so this file is the schema. Idempotent.
-- The server must run with lower_case_table_names=1 (the VB code and the EF model spell table names in other
-- letter cases) and sql_mode=NO_ENGINE_SUBSTITUTION (the code relies on non-strict casts and truncation);
-- db/mariadb.sh starts it so. The PBX's own databases (asterisk, asteriskcdrdb) and the admin extension
-- belong to the PBX stand-in: stubs/pbx-db/db.sql.
CREATE DATABASE IF NOT EXISTS phonebook CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
USE phonebook;

CREATE TABLE IF NOT EXISTS `crmsettings` (
  `RecId` int(11) NOT NULL AUTO_INCREMENT,
  `ApiKey` varchar(45) NULL DEFAULT 'API_KEY_PLACEHOLDER',
  `ByPassDays` varchar(5) NULL DEFAULT '',
  `CompanyName` varchar(100) NULL DEFAULT 'Anonim',
  `CrmApplicationPath` varchar(100) NULL DEFAULT '',
  `CrmIncomingBusyEvent` varchar(5) NULL DEFAULT 'False',
  `CrmIncomingCanceledEvent` varchar(5) NULL DEFAULT 'False',
  `CrmIncomingEndEvent` varchar(5) NULL DEFAULT 'False',
  `CrmIncomingErrorEvent` varchar(5) NULL DEFAULT 'False',
  `CrmIncomingRingingEvent` varchar(5) NULL DEFAULT 'False',
  `CrmIncomingStartEvent` varchar(5) NULL DEFAULT 'True',
  `CrmOutgoingBusyEvent` varchar(5) NULL DEFAULT 'False',
  `CrmOutgoingCanceledEvent` varchar(5) NULL DEFAULT 'False',
  `CrmOutgoingEndEvent` varchar(5) NULL DEFAULT 'False',
  `CrmOutgoingErrorEvent` varchar(5) NULL DEFAULT 'False',
  `CrmOutgoingRingingEvent` varchar(5) NULL DEFAULT 'False',
  `CrmOutgoingStartEvent` varchar(5) NULL DEFAULT 'True',
  `ForceNotes` varchar(5) NULL DEFAULT 'False',
  `FormVersion` int(11) NULL DEFAULT '1',
  `GsmByTcPassword` varchar(20) NULL,
  `GsmByTcUserName` varchar(20) NULL,
  `PromiseAgent` varchar(5) NULL DEFAULT 'False',
  `ShowFiles` int(11) NULL DEFAULT '0',
  `SmsEncoding` varchar(2) NULL DEFAULT 'TR',
  `SmsHeader` varchar(11) NULL DEFAULT '',
  `SmsHeader2` varchar(11) NULL DEFAULT '',
  `SmsHeader3` varchar(45) NULL DEFAULT '',
  `SmsPassword` varchar(20) NULL DEFAULT '',
  `SmsUserName` varchar(20) NULL DEFAULT '',
  `TcknAveaCid` varchar(45) NULL,
  `TcknAveaHeader` varchar(11) NULL,
  `TcknAveaJid` varchar(45) NULL,
  `TcknProviderId` int(11) NULL DEFAULT '0',
  `TcknSmsPassword` varchar(20) NULL,
  `TcknSmsUserName` varchar(20) NULL,
  `TcknTurkcellCid` varchar(45) NULL,
  `TcknTurkcellHeader` varchar(11) NULL,
  `TcknTurkcellJid` varchar(45) NULL,
  `TcknVodafoneCid` varchar(45) NULL,
  `TcknVodafoneHeader` varchar(11) NULL,
  `TcknVodafoneJid` varchar(45) NULL,
  `Version` varchar(10) NULL DEFAULT '2.5.9',
  `118Password` varchar(20) NULL,
  `118UserName` varchar(20) NULL,
  `AdminTabs` varchar(50) NULL DEFAULT '',
  PRIMARY KEY (`RecId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `CrmUsers` (
  `UserId` int(11) NOT NULL,
  `AdminTabs` varchar(50) NULL DEFAULT '',
  `AutoFilter` varchar(5) NULL DEFAULT 'False',
  `CanSpy` varchar(5) NULL DEFAULT '',
  `CrmApplicationPath` varchar(100) NULL DEFAULT '',
  `CrmIncomingBusyEvent` varchar(5) NULL DEFAULT 'False',
  `CrmIncomingCanceledEvent` varchar(5) NULL DEFAULT 'False',
  `CrmIncomingEndEvent` varchar(5) NULL DEFAULT 'False',
  `CrmIncomingErrorEvent` varchar(5) NULL DEFAULT 'False',
  `CrmIncomingRingingEvent` varchar(5) NULL DEFAULT 'False',
  `CrmIncomingStartEvent` varchar(5) NULL DEFAULT 'True',
  `CrmOutgoingBusyEvent` varchar(5) NULL DEFAULT 'False',
  `CrmOutgoingCanceledEvent` varchar(5) NULL DEFAULT 'False',
  `CrmOutgoingEndEvent` varchar(5) NULL DEFAULT 'False',
  `CrmOutgoingErrorEvent` varchar(5) NULL DEFAULT 'False',
  `CrmOutgoingRingingEvent` varchar(5) NULL DEFAULT 'False',
  `CrmOutgoingStartEvent` varchar(5) NULL DEFAULT 'True',
  `ForceNotes` varchar(5) NULL DEFAULT 'False',
  `FormVersion` int(11) NULL DEFAULT '1',
  `GsmByTcknCount` int(11) NULL DEFAULT '0',
  `GsmByTcknLimit` int(11) NULL DEFAULT '10',
  `IsAdmin` varchar(5) NULL DEFAULT 'False',
  `IsEditor` varchar(5) NULL DEFAULT 'False',
  `IsPhoneActive` varchar(5) NULL DEFAULT 'True',
  `Password` varchar(20) NULL,
  `PromiseAgent` varchar(5) NULL DEFAULT 'False',
  `QueryCount` int(11) NULL DEFAULT '0',
  `QueryLimit` int(11) NULL DEFAULT -1,
  `ShowFiles` int(11) NULL DEFAULT '0',
  `ShowOnList` varchar(5) NULL DEFAULT 'True',
  `SmsCount` int(11) NULL DEFAULT '0',
  `SmsLimit` int(11) NULL DEFAULT -1,
  `TcknSmsCount` int(11) NULL DEFAULT '0',
  `TcknSmsLimit` int(11) NULL DEFAULT -1,
  `UserTCKN` varchar(11) NULL,
  PRIMARY KEY (`UserId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `crmusersstatus` (
  `LogDate` datetime NOT NULL,
  `UserId` int(11) NOT NULL,
  `Active` int(11) NULL DEFAULT '0',
  `Dnd0` int(11) NULL DEFAULT '0',
  `Dnd1` int(11) NULL DEFAULT '0',
  `Dnd2` int(11) NULL DEFAULT '0',
  `Dnd3` int(11) NULL DEFAULT '0',
  `Dnd4` int(11) NULL DEFAULT '0',
  `EndTime` time NULL,
  `FirstCall` time NULL,
  `LastCall` time NULL,
  `Missed` int(11) NULL DEFAULT '0',
  `OnPhone` int(11) NULL DEFAULT '0',
  `Query118` int(11) NULL DEFAULT '0',
  `QueryByTckn` int(11) NULL DEFAULT '0',
  `Rejected` int(11) NULL DEFAULT '0',
  `SentSms` int(11) NULL DEFAULT '0',
  `StartTime` time NULL,
  `TcknSentSms` int(11) NULL DEFAULT '0',
  `Working` int(11) NULL DEFAULT '0',
  PRIMARY KEY (`LogDate`, `UserId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `Customers` (
  `RecId` int(11) NOT NULL AUTO_INCREMENT,
  `Agent` int(11) NULL DEFAULT '100',
  `AracAktif` int(11) NULL DEFAULT '0',
  `BagKurAktif` int(11) NULL DEFAULT '0',
  `Barkod` varchar(45) NULL,
  `BirthDate` datetime NULL,
  `CallCount` int(11) NULL DEFAULT '0',
  `City` varchar(40) NULL,
  `CreatedDate` timestamp NULL DEFAULT current_timestamp(),
  `EgmHtml` mediumtext NULL,
  `EgmMahHtml` mediumtext NULL,
  `EkAlan1` varchar(45) NULL,
  `EkAlan2` varchar(45) NULL,
  `EkAlan3` varchar(45) NULL,
  `EmekliAktif` int(11) NULL DEFAULT '0',
  `EsasNo` varchar(15) NULL,
  `FatherName` varchar(50) NULL,
  `FileAccount` varchar(25) NULL,
  `FileCloseDate` datetime NULL,
  `FileCompany` varchar(5) NULL DEFAULT 'Kişi',
  `FileDate` datetime NULL,
  `FileNo` varchar(25) NULL,
  `FileStatus` varchar(15) NULL,
  `FileStatus2` varchar(45) NULL,
  `FileType` varchar(10) NULL,
  `GroupId` int(11) NULL DEFAULT '1',
  `IcraDairesi` varchar(25) NULL,
  `KamuSgkAktif` int(11) NULL DEFAULT '0',
  `LastCallDate` datetime NULL,
  `LastCallExt` varchar(10) NULL,
  `LastGsmByTcQueryDate` datetime NULL,
  `LastQueryDate` datetime NULL,
  `LastTcknSmsDate` datetime NULL,
  `LastUpdate` timestamp NULL,
  `MerNisHtml` mediumtext NULL,
  `MessageCount` int(11) NULL DEFAULT '0',
  `MotherName` varchar(50) NULL,
  `Name0` varchar(100) NULL,
  `Name3` varchar(100) NULL,
  `Name4` varchar(100) NULL,
  `Name5` varchar(100) NULL,
  `NextCallDate` datetime NULL,
  `Note` mediumtext NULL,
  `Note2` mediumtext NULL,
  `Phone0` varchar(15) NULL,
  `Phone0Checked` int(11) NULL,
  `Phone1` varchar(15) NULL,
  `Phone2` varchar(15) NULL,
  `Phone3` varchar(15) NULL,
  `Phone4` varchar(15) NULL,
  `Phone5` varchar(15) NULL,
  `PromiseAgent` int(11) NULL,
  `PromiseDate` datetime NULL,
  `PromiseValue` int(11) NULL,
  `RotatedDate` datetime NULL,
  `SafahatHtml` mediumtext NULL,
  `SentSms` int(11) NULL DEFAULT '0',
  `SgkAktif` int(11) NULL DEFAULT '0',
  `SgkHtml` mediumtext NULL,
  `Ssk` int(11) NULL DEFAULT '0',
  `TcNo` varchar(15) NULL,
  `TebligatDurumu` varchar(45) NULL,
  `TebligatTarihi` datetime NULL,
  `Total` int(11) NULL,
  `UyapCheckResult` varchar(15) NULL,
  `UyapChecked` int(11) NULL DEFAULT '0',
  `UyapCheckedDate` datetime NULL,
  PRIMARY KEY (`RecId`),
  KEY `IX_Customers_GroupId` (`GroupId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `customernotes` (
  `RecId` int(11) NOT NULL AUTO_INCREMENT,
  `Agent` varchar(20) NULL,
  `AgentNumber` int(11) NULL DEFAULT '0',
  `AmsgId` varchar(40) NULL,
  `CampaingId` int(11) NULL DEFAULT '0',
  `CdrId` varchar(32) NULL,
  `CreatedDate` timestamp NULL DEFAULT current_timestamp(),
  `CustomerId` int(11) NOT NULL,
  `FileAccount` varchar(15) NULL,
  `IsPhoneCall` int(11) NULL DEFAULT '0',
  `JobId` varchar(10) NULL,
  `Note` mediumtext NULL,
  `NoteType` int(11) NULL DEFAULT '2',
  `Phone` varchar(15) NULL DEFAULT '0',
  `PromiseDate` datetime NULL,
  `PromisePayed` int(11) NULL DEFAULT '0',
  `PromiseValue` varchar(15) NULL,
  `RefId` varchar(45) NULL,
  `Status` varchar(20) NULL,
  `Status2` varchar(20) NULL,
  `TmsgId` varchar(40) NULL,
  `TProviderId` int(11) NULL DEFAULT '0',
  `VmsgId` varchar(40) NULL,
  PRIMARY KEY (`RecId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `customerpromises` (
  `RecId` int(11) NOT NULL AUTO_INCREMENT,
  `Agent` varchar(20) NULL,
  `AgentNumber` int(11) NULL DEFAULT '0',
  `CampaingId` int(11) NULL DEFAULT '0',
  `CreatedDate` timestamp NULL DEFAULT current_timestamp(),
  `CustomerId` int(11) NOT NULL,
  `IsPayed` int(11) NULL DEFAULT '0',
  `PayedValue` int(11) NULL DEFAULT '0',
  `PromiseDate` datetime NULL,
  `PromiseValue` int(11) NULL,
  PRIMARY KEY (`RecId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `customers118` (
  `RecId` int(11) NOT NULL AUTO_INCREMENT,
  `Address` varchar(255) NULL,
  `Agent` varchar(15) NULL,
  `AgentNumber` int(11) NULL,
  `City` varchar(40) NULL,
  `CreatedDate` timestamp NULL DEFAULT current_timestamp(),
  `CustomerId` int(11) NOT NULL,
  `Name` varchar(100) NULL,
  `Operator` varchar(10) NULL,
  `Phone` varchar(15) NULL,
  `State` varchar(40) NULL,
  `Status` int(11) NULL,
  PRIMARY KEY (`RecId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `customersgsmbytc` (
  `RecId` int(11) NOT NULL AUTO_INCREMENT,
  `Agent` varchar(15) NULL,
  `AgentNumber` int(11) NULL,
  `CreatedDate` timestamp NULL DEFAULT current_timestamp(),
  `CustomerId` int(11) NOT NULL,
  `Operator` varchar(10) NULL,
  `Phone` varchar(15) NULL,
  `Status` int(11) NULL,
  PRIMARY KEY (`RecId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `Groups` (
  `GroupId` int(11) NOT NULL AUTO_INCREMENT,
  `GroupName` varchar(45) NULL,
  PRIMARY KEY (`GroupId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `log` (
  `LogId` bigint(20) NOT NULL AUTO_INCREMENT,
  `LogComputer` varchar(45) NULL,
  `LogDate` timestamp NOT NULL DEFAULT current_timestamp(),
  `LogDetails` mediumtext NULL,
  `LogTitle` varchar(45) NULL,
  `LogUser` int(11) NULL,
  PRIMARY KEY (`LogId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `mcampains` (
  `MCampainId` int(11) NOT NULL AUTO_INCREMENT,
  `CallOwnList` int(11) NULL DEFAULT '0',
  `CampainName` varchar(45) NULL,
  `Details` mediumtext NULL,
  `DialedCount` int(11) NULL DEFAULT '0',
  `EndDate` datetime NULL,
  `EndHour` int(11) NULL DEFAULT '1800',
  `MaxChannel` int(11) NULL DEFAULT '1',
  `MaxRetry` int(11) NULL DEFAULT '1',
  `Queue` int(11) NULL,
  `QueueName` varchar(45) NULL,
  `RecordCount` int(11) NULL DEFAULT '0',
  `StartDate` datetime NULL,
  `StartHour` int(11) NULL DEFAULT '900',
  `Status` int(11) NULL DEFAULT '1',
  `Trunk` varchar(50) NULL,
  `UserId` int(11) NULL DEFAULT '0',
  PRIMARY KEY (`MCampainId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `mcampainitems` (
  `MCampainItemId` int(11) NOT NULL AUTO_INCREMENT,
  `Agent` int(11) NULL,
  `CallCount0` int(11) NULL DEFAULT '0',
  `CallCount1` int(11) NULL DEFAULT '0',
  `CallCount2` int(11) NULL DEFAULT '0',
  `CallDate` datetime NULL,
  `CustomerId` int(11) NULL,
  `Duration` int(11) NULL,
  `FileNo` varchar(15) NULL,
  `GroupName` varchar(45) NULL,
  `MCampainId` int(11) NULL,
  `Name0` varchar(120) NULL,
  `Phone0` varchar(15) NULL,
  `Phone1` varchar(15) NULL,
  `Phone2` varchar(15) NULL,
  `Result` varchar(15) NULL,
  `Total` varchar(15) NULL,
  PRIMARY KEY (`MCampainItemId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `OCampains` (
  `OCampainId` int(11) NOT NULL AUTO_INCREMENT,
  `Api` tinyint(1) NOT NULL DEFAULT 0,
  `CallAgentsFirst` int(11) NULL DEFAULT '0',
  `CallOwnList` int(11) NULL DEFAULT '0',
  `CallParents` int(11) NULL DEFAULT '0',
  `CampainName` varchar(45) NULL,
  `Details` mediumtext NULL,
  `DialedCount` int(11) NULL DEFAULT '0',
  `EndDate` datetime NULL,
  `EndHour` int(11) NULL DEFAULT '1800',
  `MaxChannel` int(11) NULL DEFAULT '1',
  `MaxRetry` int(11) NULL DEFAULT '1',
  `Queue` int(11) NULL,
  `QueueName` varchar(45) NULL,
  `QueueType` varchar(10) NULL,
  `RecordCount` int(11) NULL DEFAULT '0',
  `StartDate` datetime NULL,
  `StartHour` int(11) NULL DEFAULT '900',
  `Status` int(11) NULL DEFAULT '1',
  `TransferToAgent` int(11) NULL DEFAULT '0',
  `Trunk` varchar(50) NULL,
  `UserId` int(11) NULL DEFAULT '0',
  PRIMARY KEY (`OCampainId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `ocampainitems` (
  `OCampainItemId` int(11) NOT NULL AUTO_INCREMENT,
  `Agent` int(11) NULL,
  `CallCount0` int(11) NULL DEFAULT '0',
  `CallCount1` int(11) NULL DEFAULT '0',
  `CallCount2` int(11) NULL DEFAULT '0',
  `CallCount3` int(11) NULL DEFAULT '0',
  `CallCount4` int(11) NULL DEFAULT '0',
  `CallCount5` int(11) NULL DEFAULT '0',
  `CallDate` datetime NULL,
  `CustomerId` int(11) NULL,
  `Duration` int(11) NULL,
  `FileNo` varchar(15) NULL,
  `GroupName` varchar(45) NULL,
  `Name0` varchar(120) NULL,
  `Name3` varchar(100) NULL,
  `Name4` varchar(100) NULL,
  `Name5` varchar(100) NULL,
  `OCampainId` int(11) NULL,
  `Phone0` varchar(15) NULL,
  `Phone1` varchar(15) NULL,
  `Phone2` varchar(15) NULL,
  `Phone3` varchar(15) NULL,
  `Phone4` varchar(15) NULL,
  `Phone5` varchar(15) NULL,
  `Result` varchar(15) NULL,
  `Total` varchar(15) NULL,
  PRIMARY KEY (`OCampainItemId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `smsmessages` (
  `RecId` int(11) NOT NULL AUTO_INCREMENT,
  `fixed` varchar(10) NULL,
  `header` varchar(11) NULL,
  `message` varchar(480) NULL,
  `name` varchar(45) NULL,
  PRIMARY KEY (`RecId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `StatusMessages` (
  `RecId` int(11) NOT NULL AUTO_INCREMENT,
  `StatusName` varchar(45) NULL,
  PRIMARY KEY (`RecId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `tcknsmsmessages` (
  `RecId` int(11) NOT NULL AUTO_INCREMENT,
  `fixed` varchar(10) NULL,
  `message` varchar(480) NULL,
  `name` varchar(45) NULL,
  PRIMARY KEY (`RecId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
-- Seed: the one settings row every screen reads (WHERE RecId=1) and the default customer group
-- (Customers.GroupId defaults to 1; EditCustomer needs a group to save).
INSERT INTO crmsettings (RecId, CompanyName) VALUES (1, 'Anonim') ON DUPLICATE KEY UPDATE RecId = RecId;
INSERT INTO `Groups` (GroupId, GroupName) VALUES (1, 'Genel') ON DUPLICATE KEY UPDATE GroupId = GroupId;

-- Accounts: every connection string uses user asistan (ImportCustomer.Akbank.vb uses appuser) with one password.
CREATE USER IF NOT EXISTS 'asistan'@'%' IDENTIFIED BY 'YOUR_DB_PASSWORD';
ALTER USER 'asistan'@'%' IDENTIFIED BY 'YOUR_DB_PASSWORD';
GRANT ALL PRIVILEGES ON phonebook.* TO 'asistan'@'%';
CREATE USER IF NOT EXISTS 'appuser'@'%' IDENTIFIED BY 'YOUR_DB_PASSWORD';
ALTER USER 'appuser'@'%' IDENTIFIED BY 'YOUR_DB_PASSWORD';
GRANT SELECT, INSERT, UPDATE, DELETE ON phonebook.* TO 'appuser'@'%';
