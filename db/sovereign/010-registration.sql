-- 010_MSSQL registration screens (issue 15): the tables and procedures reg1, Reg15, RegEditN,
-- Vital, regedit/editregnew, Search, studedit, AlterReg and schooladd read and write, derived from
-- their callers (column names from the statements and the registrationQ list).
CREATE TABLE IF NOT EXISTS registration (
  rc varchar(10), testcentre varchar(10), studycentre varchar(10), testdate datetime,
  candidatename varchar(100), fathername varchar(100), dateofbirth datetime, sex varchar(10),
  nationality varchar(50), candidatephone varchar(20), candidatemobile varchar(20), candidatemailid varchar(100),
  schoolname varchar(200), schooladdress varchar(200), schoolcity varchar(50), schoolstate varchar(50), schoolpin varchar(10),
  mailingaddress1 varchar(200), mailingaddress2 varchar(200), mailingcity varchar(50), mailingstate varchar(50), mailingpin varchar(10),
  mailingcountry varchar(50),
  permanentaddress1 varchar(200), permanentaddress2 varchar(200), permanentcity varchar(50), permanentstate varchar(50), permanentpin varchar(10),
  localaddress1 varchar(200), localaddress2 varchar(200), localcity varchar(50), localstate varchar(50), localpin varchar(10),
  category varchar(50), hostel varchar(10), previous varchar(50), pregnos varchar(100), enrolled varchar(10), enrollnos varchar(100),
  sources varchar(100), sourcedetails varchar(200), preference1 varchar(50), preference2 varchar(50), preference3 varchar(50),
  mothername varchar(100), fatherphone varchar(20), fathermobile varchar(20), fathermail varchar(100), fatheroffphone varchar(20),
  motherphone varchar(20), mothermobile varchar(20), mothermail varchar(100), motheroffphone varchar(20),
  tregno varchar(20), dateregd datetime, timeregd varchar(10), schoolid int, class varchar(10), regcentre varchar(10),
  alterregcentre varchar(10), testfee decimal(12,2), cautiondeposit decimal(12,2), amount decimal(12,2), mode varchar(20),
  instrumentnumber varchar(50), instrumentdate datetime, billdate datetime, accountname varchar(100), regno varchar(20),
  drawnfrom varchar(100), photo varchar(200), filename1 varchar(200), rcdown int, tcdown int, centdown int,
  roomno varchar(10), seatno varchar(10), omrno varchar(20), omrno1 varchar(20), omrno2 varchar(20), sid varchar(20),
  strate decimal(6,2), regby varchar(100), board varchar(100), applicationno varchar(50), cdreturnfavour varchar(100),
  remark varchar(500), live int, percentage varchar(10), field1 varchar(1000), field2 varchar(100), field3 varchar(100),
  field4 varchar(100), field5 varchar(20), field6 varchar(100)
);
CREATE TABLE IF NOT EXISTS StudentID (
  studID varchar(50), CandidateName varchar(100), FatherName varchar(100), CandidatePhone varchar(20),
  FatherPhone varchar(20), MotherPhone varchar(20), CandidateMobile varchar(20), FatherMobile varchar(20),
  MotherMobile varchar(20), CandidateMailID varchar(100), FatherMail varchar(100), MotherMail varchar(100),
  dateofbirth datetime, sex varchar(10)
);
ALTER TABLE StudentID ADD COLUMN IF NOT EXISTS dateofbirth datetime;
ALTER TABLE StudentID ADD COLUMN IF NOT EXISTS sex varchar(10);
CREATE TABLE IF NOT EXISTS schedules (
  programcode varchar(10), testcentrecode varchar(10), testdate datetime, sequence int, testfee decimal(12,2),
  cautiondep decimal(12,2), restrict1 varchar(20), stopall int, stopexceptl3 int, remarks varchar(200)
);
CREATE TABLE IF NOT EXISTS testcentres (testcentrecode varchar(10), testcentrename varchar(100), controlcentre varchar(10));
CREATE TABLE IF NOT EXISTS programs (programcode varchar(10), programname varchar(100), eligibility varchar(10), shortname varchar(20));
CREATE TABLE IF NOT EXISTS enrollments (enrollmentno varchar(20), sid varchar(20));
CREATE TABLE IF NOT EXISTS states (statename varchar(50));
CREATE TABLE IF NOT EXISTS banks (bankname varchar(100));
CREATE TABLE IF NOT EXISTS boards (board varchar(100));

-- sp_pickmax: the highest reference number (field5) given at a registration centre, for the next one.
CREATE OR REPLACE PROCEDURE sp_pickmax(IN centrecode varchar(10), IN machineid varchar(50))
  SELECT IFNULL(MAX(CAST(field5 AS DECIMAL(20,0))), 0) FROM registration WHERE LEFT(field5, LENGTH(centrecode)) = centrecode;
ALTER TABLE StudentID ADD COLUMN IF NOT EXISTS mailingaddress1 varchar(200);
ALTER TABLE StudentID ADD COLUMN IF NOT EXISTS mailingaddress2 varchar(200);
ALTER TABLE StudentID ADD COLUMN IF NOT EXISTS mailingcity varchar(50);
ALTER TABLE StudentID ADD COLUMN IF NOT EXISTS mailingstate varchar(50);
ALTER TABLE StudentID ADD COLUMN IF NOT EXISTS mailingpin varchar(10);

-- AlterReg's look-ups (table-valued functions on SQL Server; the stand-in reads a procedure of the
-- same name as the function's rows): a registration's or an enrolment's SID, a SID's details.
CREATE OR REPLACE PROCEDURE fn_reg(IN rno varchar(20))
  SELECT r.regno, r.sid FROM registration r WHERE r.regno = rno;
CREATE OR REPLACE PROCEDURE fn_eno(IN eno varchar(20))
  SELECT e.enrollmentno, e.enrollmentno AS eno, e.sid FROM enrollments e WHERE e.enrollmentno = eno;
CREATE OR REPLACE PROCEDURE fn_sid(IN p_sid varchar(20))
  SELECT s.studid, s.candidatename, s.fathername, s.dateofbirth, s.sex, s.candidatemobile, s.candidatemailid,
         s.mailingaddress1, s.mailingaddress2, s.mailingcity, s.mailingstate, s.mailingpin
  FROM StudentID s WHERE s.studid = p_sid;

-- The pickers of the application form (programs: code, name, the class it is for in column 2;
-- testcents: the test centre's code in column 1), through the typed DataSets' programsQ and testcentresQ.
CREATE OR REPLACE VIEW programsQ AS
  SELECT programcode AS ProgramCode, programname AS ProgramName, eligibility AS Eligibility, shortname, NULL AS PCL FROM programs;
CREATE OR REPLACE VIEW testcentresQ AS
  SELECT testcentrename, testcentrecode, controlcentre FROM testcentres;
