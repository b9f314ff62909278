-- 006_ExamPapers: what its login and screens read and write in sovereign.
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

CREATE TABLE IF NOT EXISTS studycentres (
  studycentrecode varchar(20) NOT NULL
);

-- One row per paper to be set; ID is the allotment code.
CREATE TABLE IF NOT EXISTS Papers (
  ID int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  Lot varchar(50), Class varchar(20), PROGRAMTYPE varchar(50), PaperType varchar(50), TESTNo int,
  Subject varchar(50), Author varchar(50), DatofAllot datetime, DueDOS datetime, ActDOS datetime,
  Validator varchar(50), DatOfAllotV datetime, DueDOSV datetime, ActDOSV datetime, CentCode varchar(20),
  DOInsert datetime, ScheduleDatOfExam datetime, DescripAuthor varchar(500), DescripValidator varchar(500),
  PhasePlanLot varchar(50)
);

-- Work tables of ExampaperInsert: the latest test of each lot, and the lots queued for insert.
CREATE TABLE IF NOT EXISTS PaperTemp1 (CentCode varchar(20), BatLot varchar(50), TestNo int);
CREATE TABLE IF NOT EXISTS PaperTemp2 (CentCode varchar(20), BatLot varchar(50), TestNo int);

CREATE TABLE IF NOT EXISTS batchlotdetailt (
  batchlot varchar(50), centrecode varchar(20), PhasePlanLot varchar(50)
);
