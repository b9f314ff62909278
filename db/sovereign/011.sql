-- 011_AcademicTimeTable: what its start reads in sovereign (Login, Assign, Mainfrm.Centres).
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
ALTER TABLE passpass ADD COLUMN IF NOT EXISTS TimeTable varchar(1) NULL;

CREATE TABLE IF NOT EXISTS `release` (
  softname varchar(50) NOT NULL
);
ALTER TABLE `release` ADD COLUMN IF NOT EXISTS criticalver varchar(20) NULL;
ALTER TABLE `release` ADD COLUMN IF NOT EXISTS noncriticalver varchar(20) NULL;

CREATE TABLE IF NOT EXISTS Security (
  userid varchar(50) NOT NULL,
  Rights varchar(10) NOT NULL
);

CREATE TABLE IF NOT EXISTS studycentres (
  studycentrecode varchar(20) NOT NULL
);

-- 011_AcademicTimeTable: the staff, student and follow-up tables of its screens in sovereign. The dates
-- of StaffDetails are the texts the staff screens write (dd-MMM-yyyy).
CREATE TABLE IF NOT EXISTS StaffDetails (EmpID varchar(50) NOT NULL, ECode varchar(50) UNIQUE, EName varchar(100));
ALTER TABLE StaffDetails
  ADD COLUMN IF NOT EXISTS ShortName varchar(50), ADD COLUMN IF NOT EXISTS Cat varchar(50), ADD COLUMN IF NOT EXISTS Email varchar(100),
  ADD COLUMN IF NOT EXISTS Gender varchar(1), ADD COLUMN IF NOT EXISTS CDept varchar(50), ADD COLUMN IF NOT EXISTS CCentre varchar(50),
  ADD COLUMN IF NOT EXISTS dojC varchar(20), ADD COLUMN IF NOT EXISTS CDesig varchar(100), ADD COLUMN IF NOT EXISTS dobA varchar(20),
  ADD COLUMN IF NOT EXISTS dobP varchar(20), ADD COLUMN IF NOT EXISTS dojF varchar(20), ADD COLUMN IF NOT EXISTS WeekOff varchar(20),
  ADD COLUMN IF NOT EXISTS ShiftSA varchar(10), ADD COLUMN IF NOT EXISTS ContinueF varchar(5), ADD COLUMN IF NOT EXISTS LeftOn varchar(20),
  ADD COLUMN IF NOT EXISTS ProbDueD varchar(20), ADD COLUMN IF NOT EXISTS ProbActD varchar(20), ADD COLUMN IF NOT EXISTS ConDueD varchar(20),
  ADD COLUMN IF NOT EXISTS ConActD varchar(20);
ALTER TABLE StaffDetails
  ADD COLUMN IF NOT EXISTS MAdd varchar(200), ADD COLUMN IF NOT EXISTS MCity varchar(100),
  ADD COLUMN IF NOT EXISTS MState varchar(100), ADD COLUMN IF NOT EXISTS MPin varchar(100),
  ADD COLUMN IF NOT EXISTS MPh varchar(100), ADD COLUMN IF NOT EXISTS MMob varchar(100),
  ADD COLUMN IF NOT EXISTS CAdd varchar(200), ADD COLUMN IF NOT EXISTS CCity varchar(100),
  ADD COLUMN IF NOT EXISTS CState varchar(100), ADD COLUMN IF NOT EXISTS CPin varchar(100),
  ADD COLUMN IF NOT EXISTS CPh varchar(100), ADD COLUMN IF NOT EXISTS CMob varchar(100),
  ADD COLUMN IF NOT EXISTS PAdd varchar(200), ADD COLUMN IF NOT EXISTS PCity varchar(100),
  ADD COLUMN IF NOT EXISTS PState varchar(100), ADD COLUMN IF NOT EXISTS PPin varchar(100),
  ADD COLUMN IF NOT EXISTS PPh varchar(100), ADD COLUMN IF NOT EXISTS PMob varchar(100),
  ADD COLUMN IF NOT EXISTS FaN varchar(100), ADD COLUMN IF NOT EXISTS FaM1 varchar(100),
  ADD COLUMN IF NOT EXISTS FaM2 varchar(100), ADD COLUMN IF NOT EXISTS FaE1 varchar(100),
  ADD COLUMN IF NOT EXISTS FaE2 varchar(100), ADD COLUMN IF NOT EXISTS FaLL1 varchar(100),
  ADD COLUMN IF NOT EXISTS FaLL2 varchar(100), ADD COLUMN IF NOT EXISTS MoN varchar(100),
  ADD COLUMN IF NOT EXISTS MoM1 varchar(100), ADD COLUMN IF NOT EXISTS MoM2 varchar(100),
  ADD COLUMN IF NOT EXISTS MoE1 varchar(100), ADD COLUMN IF NOT EXISTS MoE2 varchar(100),
  ADD COLUMN IF NOT EXISTS MoLL1 varchar(100), ADD COLUMN IF NOT EXISTS MoLL2 varchar(100),
  ADD COLUMN IF NOT EXISTS Mary varchar(100), ADD COLUMN IF NOT EXISTS SpN varchar(100),
  ADD COLUMN IF NOT EXISTS SpM1 varchar(100), ADD COLUMN IF NOT EXISTS SpM2 varchar(100),
  ADD COLUMN IF NOT EXISTS SpE1 varchar(100), ADD COLUMN IF NOT EXISTS SpE2 varchar(100),
  ADD COLUMN IF NOT EXISTS SpLL1 varchar(100), ADD COLUMN IF NOT EXISTS SpLL2 varchar(100),
  ADD COLUMN IF NOT EXISTS ChN1 varchar(100), ADD COLUMN IF NOT EXISTS Ch1LL1 varchar(100),
  ADD COLUMN IF NOT EXISTS Ch1LL2 varchar(100), ADD COLUMN IF NOT EXISTS ChN2 varchar(100),
  ADD COLUMN IF NOT EXISTS Ch2LL1 varchar(100), ADD COLUMN IF NOT EXISTS Ch2LL2 varchar(100),
  ADD COLUMN IF NOT EXISTS ChN3 varchar(100), ADD COLUMN IF NOT EXISTS Ch3LL1 varchar(100),
  ADD COLUMN IF NOT EXISTS Ch3LL2 varchar(100), ADD COLUMN IF NOT EXISTS ChN4 varchar(100),
  ADD COLUMN IF NOT EXISTS Ch4LL1 varchar(100), ADD COLUMN IF NOT EXISTS Ch4LL2 varchar(100);

CREATE TABLE IF NOT EXISTS StudentID (
  studID varchar(50), CandidateName varchar(100), FatherName varchar(100), CandidatePhone varchar(20),
  FatherPhone varchar(20), MotherPhone varchar(20), CandidateMobile varchar(20), FatherMobile varchar(20),
  MotherMobile varchar(20), CandidateMailID varchar(100), FatherMail varchar(100), MotherMail varchar(100)
);
CREATE TABLE IF NOT EXISTS GeneralFollowup (DatOfFollow date, FollowedBy varchar(50), eno varchar(50));
