-- Stands in for the phone system's (Asterisk/FreePBX) own databases on the shared MariaDB server:
-- asterisk (users, sip, findmefollow, queues_config, queues_details, dynroute, dynroute_dests, trunks) and
-- asteriskcdrdb.cdr, with only the columns and keys the Selviren code reads and writes, plus one admin
-- extension (100) so a user can log in. Loaded by db/mariadb.sh after db/schema.sql; idempotent.
-- The PBX stand-in's server code may extend these tables.
CREATE DATABASE IF NOT EXISTS asterisk      CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE DATABASE IF NOT EXISTS asteriskcdrdb CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
USE asterisk;
CREATE TABLE IF NOT EXISTS users (
  extension varchar(20) NOT NULL DEFAULT '',
  password  varchar(20) NULL,
  name      varchar(50) NULL,
  voicemail varchar(50) NULL,
  ringtimer int(3) NULL,
  noanswer  varchar(100) NULL,
  recording varchar(50) NULL,
  outboundcid varchar(50) NULL,
  PRIMARY KEY (extension)
) ENGINE=InnoDB;
CREATE TABLE IF NOT EXISTS sip (
  id      varchar(20)  NOT NULL DEFAULT '-1',
  keyword varchar(30)  NOT NULL DEFAULT '',
  data    varchar(255) NOT NULL,
  flags   int(1)       NOT NULL DEFAULT 0,
  PRIMARY KEY (id, keyword)
) ENGINE=InnoDB;
CREATE TABLE IF NOT EXISTS findmefollow (
  grpnum   varchar(20)  NOT NULL,
  strategy varchar(50)  NULL,
  grptime  smallint     NULL,
  grplist  varchar(255) NULL,
  postdest varchar(255) NULL,
  PRIMARY KEY (grpnum)
) ENGINE=InnoDB;
CREATE TABLE IF NOT EXISTS queues_config (
  extension varchar(20) NOT NULL DEFAULT '',
  descr     varchar(35) NULL,
  PRIMARY KEY (extension)
) ENGINE=InnoDB;
CREATE TABLE IF NOT EXISTS queues_details (
  id      varchar(45)  NOT NULL DEFAULT '-1',
  keyword varchar(30)  NOT NULL DEFAULT '',
  data    varchar(150) NOT NULL DEFAULT '',
  flags   int(1)       NOT NULL DEFAULT 0,
  PRIMARY KEY (id, keyword, data)
) ENGINE=InnoDB;
CREATE TABLE IF NOT EXISTS dynroute (
  dynroute_id int(11) NOT NULL AUTO_INCREMENT,
  name varchar(50) NULL,
  PRIMARY KEY (dynroute_id)
) ENGINE=InnoDB;
CREATE TABLE IF NOT EXISTS dynroute_dests (
  dynroute_id int(11)      NOT NULL,
  selection   varchar(255) NOT NULL,
  dest        varchar(255) NULL,
  PRIMARY KEY (dynroute_id, selection)
) ENGINE=InnoDB;
CREATE TABLE IF NOT EXISTS trunks (
  trunkid   int(11)      NOT NULL AUTO_INCREMENT,
  name      varchar(50)  NOT NULL DEFAULT '',
  tech      varchar(20)  NOT NULL,
  channelid varchar(255) NOT NULL DEFAULT '',
  PRIMARY KEY (trunkid)
) ENGINE=InnoDB;
USE asteriskcdrdb;
CREATE TABLE IF NOT EXISTS cdr (
  calldate    datetime     NOT NULL DEFAULT '0000-00-00 00:00:00',
  clid        varchar(80)  NOT NULL DEFAULT '',
  src         varchar(80)  NOT NULL DEFAULT '',
  dst         varchar(80)  NOT NULL DEFAULT '',
  dcontext    varchar(80)  NOT NULL DEFAULT '',
  channel     varchar(80)  NOT NULL DEFAULT '',
  dstchannel  varchar(80)  NOT NULL DEFAULT '',
  lastapp     varchar(80)  NOT NULL DEFAULT '',
  lastdata    varchar(80)  NOT NULL DEFAULT '',
  duration    int(11)      NOT NULL DEFAULT 0,
  billsec     int(11)      NOT NULL DEFAULT 0,
  disposition varchar(45)  NOT NULL DEFAULT '',
  amaflags    int(11)      NOT NULL DEFAULT 0,
  accountcode varchar(20)  NOT NULL DEFAULT '',
  uniqueid    varchar(32)  NOT NULL DEFAULT '',
  userfield   varchar(255) NOT NULL DEFAULT '',
  KEY calldate (calldate), KEY src (src), KEY dst (dst)
) ENGINE=InnoDB;


-- The admin extension 100: its CRM user (Login.vb needs IsAdmin='True'; AdminTabs lists every tab,
-- frmMain.LoadAndClose.vb; the SMS and query limits EditExtension.Bind.vb gives a new extension), its PBX user and
-- both sip rows EditExtension.Bind.vb joins (secret, pickupgroup).
INSERT INTO phonebook.CrmUsers (UserId, Password, IsAdmin, IsEditor, IsPhoneActive, AdminTabs, FormVersion, SmsLimit, TcknSmsLimit, QueryLimit, GsmByTcknLimit)
  VALUES (100, 'CHANGE_ME_ADMIN', 'True', 'True', 'True', '0,1,2,3,4,5,6,7,8,9,10,11', 1, 1000, 1000, 1000, 10)
  ON DUPLICATE KEY UPDATE UserId = UserId;
INSERT INTO asterisk.users (extension, name, recording) VALUES ('100', 'Yonetici', 'out=Always|in=Always')
  ON DUPLICATE KEY UPDATE extension = extension;
INSERT INTO asterisk.sip (id, keyword, data) VALUES ('100', 'secret', 'CHANGE_ME_SIP'), ('100', 'pickupgroup', '1')
  ON DUPLICATE KEY UPDATE id = id;

-- What the code does on the PBX databases with the asistan account (schema.md section 7).
GRANT SELECT, INSERT, UPDATE, DELETE ON asterisk.* TO 'asistan'@'%';
GRANT SELECT ON asteriskcdrdb.* TO 'asistan'@'%';

-- The PBX stand-in (stubs/Pbx) keeps these databases as the PBX does, with its own account, and routes calls
-- out through a trunk and into a queue whose member is the admin extension (campaigns dial queue 400).
CREATE USER IF NOT EXISTS 'asteriskuser'@'%' IDENTIFIED BY 'YOUR_DB_PASSWORD';
GRANT SELECT, INSERT, UPDATE, DELETE ON asterisk.* TO 'asteriskuser'@'%';
GRANT SELECT, INSERT ON asteriskcdrdb.* TO 'asteriskuser'@'%';
INSERT INTO asterisk.trunks (trunkid, name, tech, channelid) VALUES (1, 'Operator', 'sip', 'operator')
  ON DUPLICATE KEY UPDATE trunkid = trunkid;
INSERT INTO asterisk.queues_config (extension, descr) VALUES ('400', 'Arama')
  ON DUPLICATE KEY UPDATE extension = extension;
INSERT INTO asterisk.queues_details (id, keyword, data, flags) VALUES ('400', 'member', 'Local/100@from-queue/n,0', 0)
  ON DUPLICATE KEY UPDATE id = id;
