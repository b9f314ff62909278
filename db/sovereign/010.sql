-- 010_MSSQL: the tables of its login path (LoginForm1, otpscreen, Address, changepass, the rights checks).
-- One layout in every part's file: Fee Collection's mails read the name at position 1 and the
-- address at 6 (feeapprove.vb, feeapprove1.vb); the other callers read columns by name.
CREATE TABLE IF NOT EXISTS passpass (
  username varchar(50) NOT NULL,
  sname varchar(100) NULL,
  Password varchar(50) NULL,
  centres varchar(4000) NULL,
  Active varchar(1) NULL,
  actype varchar(10) NULL,
  candidatemailid varchar(100) NULL
);
ALTER TABLE passpass ADD COLUMN IF NOT EXISTS centres varchar(4000) NULL;
ALTER TABLE passpass ADD COLUMN IF NOT EXISTS Active varchar(1) NULL;
ALTER TABLE passpass ADD COLUMN IF NOT EXISTS actype varchar(10) NULL;
ALTER TABLE passpass ADD COLUMN IF NOT EXISTS empcode varchar(10) NULL;
ALTER TABLE passpass ADD COLUMN IF NOT EXISTS sname varchar(100) NULL;
ALTER TABLE passpass ADD COLUMN IF NOT EXISTS admissions varchar(1) NULL;
ALTER TABLE passpass ADD COLUMN IF NOT EXISTS candidatemobile varchar(20) NULL;
ALTER TABLE passpass ADD COLUMN IF NOT EXISTS candidatemailid varchar(100) NULL;
ALTER TABLE passpass ADD COLUMN IF NOT EXISTS lastpass varchar(20) NULL;

-- Rights: userid is the user's empcode (the first five characters of Form1.regby).
CREATE TABLE IF NOT EXISTS Security (
  userid varchar(50) NOT NULL,
  Rights varchar(10) NOT NULL
);
ALTER TABLE Security ADD COLUMN IF NOT EXISTS applicablecent varchar(4000) NULL;
ALTER TABLE Security ADD COLUMN IF NOT EXISTS applicablemenu varchar(4000) NULL;
ALTER TABLE Security ADD COLUMN IF NOT EXISTS activated varchar(1) NULL;

-- Registration centres (Address lists name, code) and their service-tax numbers (stregnos).
CREATE TABLE IF NOT EXISTS regaddresses (
  regcentrename varchar(100) NULL,
  regcentrecode varchar(10) NOT NULL
);
ALTER TABLE regaddresses ADD COLUMN IF NOT EXISTS shortname varchar(50) NULL;

CREATE TABLE IF NOT EXISTS stregnos (
  strno varchar(50) NULL,
  regcode varchar(10) NOT NULL
);
