-- 010_MSSQL registration screens: the tables and procedures reg1, Reg15, RegEditN,
-- Vital, regedit/editregnew, Search, studedit, AlterReg and schooladd read and write, derived from
-- their callers (column names from the statements and the registrationQ list). registration in the
-- column order saveeapps writes it by position (0-115 as the registrationQ list, then 116-120 the
-- school's teachers and principal that Agent's sp_getstudinfo names).
CREATE TABLE IF NOT EXISTS registration (
  rc varchar(10), testcentre varchar(10), studycentre varchar(10), testdate datetime,
  candidatename varchar(100), fathername varchar(100), dateofbirth datetime, sex bit(1),
  nationality varchar(50), candidatephone varchar(20), candidatemobile varchar(20),
  candidatemailid varchar(100), schoolphone varchar(20), schoolpin varchar(10), schoolname varchar(200),
  schooladdress varchar(200), schoolcity varchar(50), schoolstate varchar(50), schoolcountry varchar(50),
  mailingaddress1 varchar(200), mailingaddress2 varchar(200), mailingcity varchar(50),
  mailingstate varchar(50), mailingcountry varchar(50), mailingpin varchar(10),
  permanentaddress1 varchar(200), permanentaddress2 varchar(200), permanentcity varchar(50),
  permanentstate varchar(50), permanentcountry varchar(50), permanentpin varchar(10),
  localaddress1 varchar(200), localaddress2 varchar(200), localcity varchar(50), localstate varchar(50),
  localcountry varchar(50), localpin varchar(10), category varchar(50), hostel varchar(10),
  previous varchar(50), pregnos varchar(100), enrolled varchar(10), enrollnos varchar(100),
  sources varchar(100), sourcedetails varchar(200), preference1 varchar(50), preference2 varchar(50),
  preference3 varchar(50), fahername varchar(100), mothername varchar(100), fatheracademic varchar(100),
  fatheroccupation varchar(100), fatherdesignation varchar(100), fatherorganization varchar(100),
  fatherofficeaddress1 varchar(200), fatherofficeaddress2 varchar(200),
  fatherofficeaddress3 varchar(200), fatherphone varchar(20), fatheroffphone varchar(20),
  fatheroffphoneextn varchar(20), fathermobile varchar(20), fathermail varchar(100),
  motheracademic varchar(100), motheroccupation varchar(100), motherdesignation varchar(100),
  motherorganization varchar(100), motherofficeaddress1 varchar(200), motherofficeaddress2 varchar(200),
  motherofficeaddress3 varchar(200), motherphone varchar(20), motheroffphone varchar(20),
  motheroffphoneextn varchar(20), mothermobile varchar(20), mothermail varchar(100), tregno varchar(20),
  dateregd datetime, timeregd varchar(10), schoolid int, class varchar(10), regcentre varchar(10),
  alterregcentre varchar(10), testfee decimal(12,2), cautiondeposit decimal(12,2), amount decimal(12,2),
  mode varchar(20), instrumentnumber varchar(50), instrumentdate datetime, billdate datetime,
  accountname varchar(100), regno varchar(20), drawnfrom varchar(100), photo varchar(200),
  filename1 varchar(200), rcdown int, tcdown int, centdown int, roomno varchar(10), seatno varchar(10),
  omrno varchar(20), omrno1 varchar(20), omrno2 varchar(20), sid varchar(20), strate decimal(6,2),
  regby varchar(100), board varchar(100), applicationno varchar(50), cdreturnfavour varchar(100),
  remark varchar(500), live int, percentage varchar(10), field1 varchar(1000), field2 varchar(100),
  field3 varchar(100), field4 varchar(100), field5 varchar(20), field6 varchar(100),
  phyteacher varchar(100), chemteacher varchar(100), mathteacher varchar(100), bioteacher varchar(100),
  principal varchar(100)
);
-- StudentID in the column order studedit, webedit and webedit1 read and write it by position
-- ("select * from studentid": 0 who updated it (webedit1 appends "Internet-" and the user), 1 name,
-- 2 father, 3 birth, 4 sex, 7/8 mobile/mail, 16-21 mailing,
-- 22-27 permanent, 28-33 local address, 35 mother, 36-47 father's and 48-59 mother's details as
-- webedit copies them from fiitonlinetab, 60 school id, 63 the SID, 64 regby, 65-80 percentages
-- and boards, 81-85, then srno, the auto-numbered key the command builders need); the other parts
-- read it by name. studdetailchanged keeps a row's old values.
CREATE TABLE IF NOT EXISTS StudentID (
  updatedby varchar(1000), CandidateName varchar(100), FatherName varchar(100), dateofbirth datetime, sex bit(1),
  nationality varchar(50), CandidatePhone varchar(20), CandidateMobile varchar(20), CandidateMailID varchar(100),
  col9 varchar(100), col10 varchar(100), schoolname varchar(200), schooladdress varchar(200), schoolcity varchar(50),
  col14 varchar(100), col15 varchar(100),
  mailingaddress1 varchar(200), mailingaddress2 varchar(200), mailingcity varchar(50), mailingstate varchar(50),
  mailingcountry varchar(50), mailingpin varchar(10),
  permanentaddress1 varchar(200), permanentaddress2 varchar(200), permanentcity varchar(50), permanentstate varchar(50),
  permanentcountry varchar(50), permanentpin varchar(10),
  localaddress1 varchar(200), localaddress2 varchar(200), localcity varchar(50), localstate varchar(50),
  localcountry varchar(50), localpin varchar(10), col34 varchar(100), mothername varchar(100),
  fatherqualification varchar(100), fatheroccupation varchar(100), fatherdesignation varchar(100),
  fatherorganisation varchar(200), fatheroffaddress1 varchar(200), fatheroffaddress2 varchar(200), fatheroffcity varchar(50),
  FatherPhone varchar(20), fatheroffphone varchar(20), fatherfax varchar(20), FatherMobile varchar(20), FatherMail varchar(100),
  motherqualification varchar(100), motheroccupation varchar(100), motherdesignation varchar(100),
  motherorganisation varchar(200), motheroffaddress1 varchar(200), motheroffaddress2 varchar(200), motheroffcity varchar(50),
  MotherPhone varchar(20), motheroffphone varchar(20), motherfax varchar(20), MotherMobile varchar(20), MotherMail varchar(100),
  schoolid varchar(20), col61 varchar(100), col62 varchar(100), studID varchar(50), regby varchar(100),
  p5 decimal(6,2), p6 decimal(6,2), p7 decimal(6,2), p8 decimal(6,2), p9 decimal(6,2), p10 decimal(6,2), p11 decimal(6,2), p12 decimal(6,2),
  c5 varchar(100), c6 varchar(100), c7 varchar(100), c8 varchar(100), c9 varchar(100), c10 varchar(100), c11 varchar(100), c12 varchar(100),
  pt varchar(100), ct varchar(100), mt varchar(100), bt varchar(100), pr varchar(100), srno int AUTO_INCREMENT,
  PRIMARY KEY (srno)
);
CREATE TABLE IF NOT EXISTS studdetailchanged LIKE StudentID;
ALTER TABLE studdetailchanged MODIFY srno int, DROP INDEX IF EXISTS `PRIMARY`;
ALTER TABLE StudentID ADD COLUMN IF NOT EXISTS dateofbirth datetime;
ALTER TABLE StudentID ADD COLUMN IF NOT EXISTS sex bit(1);
-- schedules in the column order reguniv, regedit and editregnew read it by position and sms's
-- import writes it (4 caution deposit, 5 fee till enddate, 17/19 fees till enddate1/enddate2, 15 the
-- ENM/EXM restriction).
CREATE TABLE IF NOT EXISTS schedules (
  programcode varchar(10), testcentrecode varchar(10), testdate datetime, registrationcentre varchar(10),
  cautiondep decimal(12,2), testfee decimal(12,2), acname varchar(100), sequence int, plancode varchar(20),
  typeoftest varchar(20), remarks varchar(200), limits int, tccount int, stopall int, stopexceptl3 int,
  restrict1 varchar(20), enddate datetime, fee1 decimal(12,2), enddate1 datetime, fee2 decimal(12,2),
  enddate2 datetime, created datetime, samples tinyint(1)
);
-- reguniv's save: the USA-university questions of a registration (usauniv, its uno kept in the
-- registration's field2) and the application forms already used (cform).
CREATE TABLE IF NOT EXISTS usauniv (
  uno int AUTO_INCREMENT, mark5 varchar(10), mark6 varchar(10), mark7 varchar(10), mark8 varchar(10),
  mark9 varchar(10), mark10 varchar(10), mark11 varchar(10), mark12 varchar(10), stream varchar(50),
  sib1_name varchar(100), sib1_class varchar(10), sib2_name varchar(100), sib2_class varchar(10),
  fincome varchar(50), mincome varchar(50), sat_reason_score varchar(10), sat_subj_score varchar(10),
  toefl_score varchar(10), ap_score varchar(10), since_yr varchar(10), other_coaching varchar(100),
  other_rank varchar(50), regno varchar(20),
  fahername varchar(100), fatheracademic varchar(100), fatheroccupation varchar(100),
  fatherdesignation varchar(100), fatherorganization varchar(100), fatherofficeaddress1 varchar(200),
  fatheroffphone varchar(20), fathermobile varchar(20), fathermail varchar(100),
  mohername varchar(100), motheracademic varchar(100), motheroccupation varchar(100),
  motherdesignation varchar(100), motherorganization varchar(100), motherofficeaddress1 varchar(200),
  motheroffphone varchar(20), mothermobile varchar(20), mothermail varchar(100), PRIMARY KEY (uno)
);
CREATE TABLE IF NOT EXISTS cform (applicationno varchar(50));
-- eapps: the online applications; saveeapps marks the one it registered taken (centdown).
CREATE TABLE IF NOT EXISTS eapps (tregno varchar(20), centdown int);
-- The registration wizard's (regedit's) lists: birth day, month and year, categories, newspapers,
-- the schools of a PIN, and the test plans whose details a hall ticket prints.
CREATE TABLE IF NOT EXISTS dobdates (dobdate varchar(2));
CREATE TABLE IF NOT EXISTS dobmonths (monthname varchar(10));
CREATE TABLE IF NOT EXISTS dobyears (dobyear varchar(4));
CREATE TABLE IF NOT EXISTS categories (category varchar(50));
CREATE TABLE IF NOT EXISTS newspapers (paper varchar(100));
CREATE TABLE IF NOT EXISTS schools (id int, schoolname varchar(200), schoolpin int);
CREATE TABLE IF NOT EXISTS testplans (testplancode varchar(20), testplandetails varchar(500));
CREATE TABLE IF NOT EXISTS testcentres (testcentrecode varchar(10), testcentrename varchar(100), shortname varchar(20), controlcentre varchar(10));
CREATE TABLE IF NOT EXISTS programs (programcode varchar(10), programname varchar(100), eligibility varchar(10), shortname varchar(20), pcl varchar(20));
CREATE TABLE IF NOT EXISTS enrollments (enrollmentno varchar(20), sid varchar(20));
-- The older enrollment numbers eApps and the wizard look a previous enrollment up in when enrollments lacks it.
CREATE TABLE IF NOT EXISTS enrollment (enrollmentno varchar(20), SID varchar(20));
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
  SELECT programcode AS ProgramCode, programname AS ProgramName, eligibility AS Eligibility, shortname, pcl AS PCL FROM programs;
CREATE OR REPLACE VIEW testcentresQ AS
  SELECT testcentrename, testcentrecode, controlcentre FROM testcentres;
-- The Axis Bank applications (axis): registration's columns in its order, which axis reads by
-- position (4 name, 5 father, 6 birth, 10 mobile, 11 mail, 74 tregno, 75 dateregd).
CREATE TABLE IF NOT EXISTS aapps LIKE registration;
