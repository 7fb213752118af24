-- idGen database, in the SQL that SQLite (the OleDb stand-in in stubs/) runs.
-- Make it with: sqlite3 idGen.db < idGen.sql
-- Column types follow the typed getters that read them.

CREATE TABLE tblCardSetting (
  CardID VARCHAR(20) PRIMARY KEY,
  Width INT, Height INT, GapHor INT, GapVer INT, NoOfCardHor INT, NoOfCardVer INT);

CREATE TABLE tblCardBG (CardID VARCHAR(20) PRIMARY KEY, Picture BLOB);

CREATE TABLE P_VeiwLayoutSetting (
  CardID VARCHAR(20), FieldSeqNo TINYINT, FieldName VARCHAR(50),
  LeftPosition SMALLINT, TopPositon SMALLINT, Width SMALLINT, Height SMALLINT,
  Alignment VARCHAR(10), FontName VARCHAR(50), FontSize DOUBLE,
  IsBold VARCHAR(1), IsItalic VARCHAR(1), IsUnderline VARCHAR(1),
  FontColourR TINYINT, FontColourG TINYINT, FontColourB TINYINT, Rotation DOUBLE,
  PRIMARY KEY (CardID, FieldSeqNo));

CREATE TABLE tblMemberType (MemberType VARCHAR(20) PRIMARY KEY, IDPrefix VARCHAR(20));

CREATE TABLE tblMembers (
  MemberType VARCHAR(20), MemberID BIGINT,
  Fld1 VARCHAR(100) DEFAULT '',
  Fld2 VARCHAR(100) DEFAULT '',
  Fld3 VARCHAR(100) DEFAULT '',
  Fld4 VARCHAR(100) DEFAULT '',
  Fld5 VARCHAR(100) DEFAULT '',
  Fld6 VARCHAR(100) DEFAULT '',
  Fld7 VARCHAR(100) DEFAULT '',
  Fld8 VARCHAR(100) DEFAULT '',
  Fld9 VARCHAR(100) DEFAULT '',
  Fld10 VARCHAR(100) DEFAULT '',
  Fld11 VARCHAR(100) DEFAULT '',
  Fld12 VARCHAR(100) DEFAULT '',
  Fld13 VARCHAR(100) DEFAULT '',
  Fld14 VARCHAR(100) DEFAULT '',
  Fld15 VARCHAR(100) DEFAULT '',
  Fld16 VARCHAR(100) DEFAULT '',
  Fld17 VARCHAR(100) DEFAULT '',
  Fld18 VARCHAR(100) DEFAULT '',
  Fld19 VARCHAR(100) DEFAULT '',
  Fld20 VARCHAR(100) DEFAULT '',
  PRIMARY KEY (MemberType, MemberID));

CREATE TABLE tblMembersPhoto (MemberType VARCHAR(20), MemberID BIGINT, Picture BLOB, PRIMARY KEY (MemberType, MemberID));

CREATE TABLE P_EnvironmentSetup (FieldDetail VARCHAR(50) PRIMARY KEY, FieldValue VARCHAR(100));

CREATE TABLE IntactPageSetupEnvironment (
  SetupFor VARCHAR(50) PRIMARY KEY, PaperWidth SMALLINT, PaperHeight SMALLINT, PaperKind SMALLINT,
  Landscape TINYINT, MargineLeft DOUBLE, MargineRight DOUBLE, MargineTop DOUBLE, MargineButtom DOUBLE);

-- UserType "A" is an administrator, any other an operator.
CREATE TABLE tblUsers (UserID VARCHAR(20) PRIMARY KEY, UserName VARCHAR(50), Password VARCHAR(20), UserType VARCHAR(1));

-- Rights of a user on a service (101 to 108), each "Y" or "N".
CREATE TABLE tblUserRights (
  UserID VARCHAR(20), ServiceCode INT,
  IsAddNew VARCHAR(1), IsModify VARCHAR(1), IsDelete VARCHAR(1), IsDisplay VARCHAR(1), IsPrint VARCHAR(1),
  PRIMARY KEY (UserID, ServiceCode));

-- Trans_LT and Admin_Lock_Date are kept in Encrypt_v1's encoding.
INSERT INTO P_EnvironmentSetup VALUES ('Trans_LT', char(5,108,106,108,112,8));
INSERT INTO P_EnvironmentSetup VALUES ('Cur_Date', '2026-12-15');
INSERT INTO P_EnvironmentSetup VALUES ('Admin_Lock_Date', char(7,121,119,121,125,116,119,120,116,119,120,1));

INSERT INTO tblUsers VALUES ('ADMIN', 'Administrator', 'admin', 'A');
