-- 010_MSSQL registration screens: the hall-ticket mail queue RegEditN fills
-- (emailhalltickets of 007) and the student look-ups of reg1.
ALTER TABLE emailhalltickets ADD COLUMN IF NOT EXISTS strno varchar(50);
ALTER TABLE emailhalltickets ADD COLUMN IF NOT EXISTS wac varchar(100);
ALTER TABLE emailhalltickets ADD COLUMN IF NOT EXISTS sendto varchar(500);
ALTER TABLE emailhalltickets ADD COLUMN IF NOT EXISTS type varchar(10);

-- sp_insertemails: queues a hall ticket to be mailed; sp_editemails: changes where a queued one goes.
CREATE OR REPLACE PROCEDURE sp_insertemails(IN regno varchar(20), IN strno varchar(50), IN wac varchar(100), IN sendto varchar(500), IN type varchar(10))
  INSERT INTO emailhalltickets (regno, strno, wac, sendto, type) VALUES (regno, strno, wac, sendto, type);
CREATE OR REPLACE PROCEDURE sp_editemails(IN regno varchar(20), IN sendto varchar(500))
  UPDATE emailhalltickets e SET e.sendto = sendto WHERE e.regno = regno;

-- reg1's look-ups of a candidate: by SID (name), by registration or enrolment number (name ...
-- SID in column 3), by mobile (the candidates of that number, for selectstudent).
CREATE OR REPLACE PROCEDURE sp_getsid(IN sid varchar(13))
  SELECT s.candidatename FROM sovereign.StudentID s WHERE s.studid = sid;
CREATE OR REPLACE PROCEDURE sp_getregno(IN regno varchar(19))
  SELECT r.candidatename, r.fathername, r.dateofbirth, r.sid FROM sovereign.registration r WHERE r.regno = regno;
CREATE OR REPLACE PROCEDURE sp_geteno(IN eno varchar(20))
  SELECT s.candidatename, s.fathername, s.dateofbirth, e.sid
  FROM sovereign.enrollments e JOIN sovereign.StudentID s ON s.studid = e.sid WHERE e.enrollmentno = eno;
CREATE OR REPLACE PROCEDURE sp_getmobile(IN mob varchar(15))
  SELECT s.studid, s.candidatename, s.fathername, s.dateofbirth, s.candidatemobile FROM sovereign.StudentID s WHERE s.candidatemobile = mob;
CREATE OR REPLACE PROCEDURE sp_getmobile1(IN mob varchar(15))
  SELECT r.regno, r.candidatename, r.fathername, r.sid, r.candidatemobile FROM sovereign.registration r WHERE r.candidatemobile = mob;

-- Reg15 (the registration form of reg1): the candidate a SID names, in four parts (name, birth,
-- sex, class and the year it was told; contacts and addresses; school; parents' occupations),
-- read off the SID's latest registration.
CREATE OR REPLACE PROCEDURE sp_getstudinfo1(IN studid varchar(20))
  SELECT s.candidatename, s.fathername, s.dateofbirth,
         CASE WHEN s.sex = 1 THEN 1 ELSE 0 END AS sex,
         (SELECT r.class FROM sovereign.registration r WHERE r.sid = s.studid ORDER BY r.dateregd DESC LIMIT 1) AS class,
         (SELECT year(r.dateregd) - (month(r.dateregd) < 4) FROM sovereign.registration r WHERE r.sid = s.studid ORDER BY r.dateregd DESC LIMIT 1) AS classyear
  FROM sovereign.StudentID s WHERE s.studid = studid;
CREATE OR REPLACE PROCEDURE sp_getstudinfo2(IN studid varchar(20))
  SELECT s.candidatemobile, s.fathermobile, s.mothermobile, s.candidatephone, s.candidatemailid, s.fathermail, s.mothermail,
         r.mailingaddress1, r.mailingaddress2, r.mailingcity, r.mailingstate, r.mailingpin,
         r.permanentaddress1, r.permanentaddress2, r.permanentcity, r.permanentstate, r.permanentpin
  FROM sovereign.StudentID s
  LEFT JOIN sovereign.registration r ON r.regno = (SELECT x.regno FROM sovereign.registration x WHERE x.sid = s.studid ORDER BY x.dateregd DESC LIMIT 1)
  WHERE s.studid = studid;
CREATE OR REPLACE PROCEDURE sp_getstudinfo3(IN studid varchar(20))
  SELECT r.schoolid, NULL AS principal, NULL AS physics, NULL AS chemistry, NULL AS maths, NULL AS biology
  FROM sovereign.registration r WHERE r.sid = studid AND r.schoolid IS NOT NULL ORDER BY r.dateregd DESC LIMIT 1;
CREATE OR REPLACE PROCEDURE sp_getstudinfo4(IN studid varchar(20))
  SELECT NULL AS fac, NULL AS foc, NULL AS fdes, NULL AS fcn, NULL AS foa1, NULL AS foa2, NULL AS foph,
         NULL AS mac, NULL AS moc, NULL AS mdes, NULL AS mcn, NULL AS moa1, NULL AS moa2, NULL AS moph
  FROM sovereign.StudentID s WHERE s.studid = studid AND 1 = 0;

-- Reg15's schedule check (the schedule of a programme, test centre and date) and its test fee.
ALTER TABLE testschedules ADD COLUMN IF NOT EXISTS programcode varchar(10);
ALTER TABLE testschedules ADD COLUMN IF NOT EXISTS testcentrecode varchar(10);
ALTER TABLE testschedules ADD COLUMN IF NOT EXISTS testdate date;
ALTER TABLE testschedules ADD COLUMN IF NOT EXISTS testfee decimal(12,2);
CREATE OR REPLACE PROCEDURE sp_getscheduleyn(IN programcode varchar(10), IN testcentrecode varchar(10), IN testdate varchar(10))
  SELECT t.scheduleid FROM testschedules t
  WHERE t.programcode = programcode AND t.testcentrecode = testcentrecode AND t.testdate = testdate;
CREATE OR REPLACE PROCEDURE sp_gettestfee(IN scheduleid bigint, IN sflag varchar(10))
  SELECT t.testfee FROM testschedules t WHERE t.scheduleid = scheduleid;

-- Reg15's Print Hallticket: the registration (sovereign) filled into the registrations its slip
-- reads (f_ehallcfoil, 009.sql), and the name of its registration centre.
CREATE OR REPLACE PROCEDURE sp_fillregistration(IN rno varchar(20))
  REPLACE INTO registrations (regno, applicationno, cname, taddress, mailid, tsid, pname, dateregd, regtime, regby,
                              feepart, taxpart, testfee, mode, tcshortname, cc, tdate, testtype)
  SELECT r.regno, r.applicationno, r.candidatename,
         concat_ws(', ', r.mailingaddress1, r.mailingaddress2, r.mailingcity, r.mailingstate, r.mailingpin),
         r.candidatemailid, r.sid, coalesce(p.programname, r.preference1), r.dateregd, r.timeregd, r.regby,
         r.testfee, coalesce(r.amount, r.testfee) - r.testfee, coalesce(r.amount, r.testfee), r.mode,
         r.testcentre, r.regcentre, date_format(r.testdate, '%d-%m-%Y'), 'NORMAL'
  FROM sovereign.registration r LEFT JOIN sovereign.programs p ON p.programcode = r.preference1
  WHERE r.regno = rno;
CREATE OR REPLACE PROCEDURE sp_getregname(IN regcode bigint)
  SELECT coalesce(a.regcentrename, r.regcentre) FROM sovereign.registration r
  LEFT JOIN sovereign.regaddresses a ON a.regcentrecode = r.regcentre
  WHERE r.regno = CAST(regcode AS char);

-- Reg15's Email Hallticket: the uploaded hall ticket queued to be mailed to the receivers; no
-- row back means no error.
CREATE OR REPLACE PROCEDURE sp_hallticketmsg(IN regno varchar(20), IN stregno varchar(20), IN wac varchar(50), IN receivers varchar(500))
  INSERT INTO emailhalltickets (regno, strno, wac, sendto, type) VALUES (regno, stregno, wac, receivers, 'R');

-- Edit Registration's Save (RegEditN's saver) writes its changes to the registration here as well
-- as in sovereign: the registration's row by regno, with the columns the saver sets.
CREATE TABLE IF NOT EXISTS registration (
  regno varchar(20), studycentre varchar(10), candidatename varchar(100), fathername varchar(100),
  dateofbirth datetime, sex varchar(10), candidatemobile varchar(20), candidatemailid varchar(100),
  schoolphone varchar(20), schoolpin varchar(10), schoolname varchar(200), schooladdress varchar(200),
  schoolcity varchar(50), schoolstate varchar(50), mailingaddress1 varchar(200),
  mailingaddress2 varchar(200), mailingcity varchar(50), mailingstate varchar(50),
  mailingcountry varchar(50), mailingpin varchar(10), permanentaddress1 varchar(200),
  permanentaddress2 varchar(200), permanentcity varchar(50), permanentstate varchar(50),
  permanentpin varchar(10), localaddress1 varchar(200), localaddress2 varchar(200), localcity varchar(50),
  localstate varchar(50), localpin varchar(10), previous varchar(50), pregnos varchar(100),
  enrolled varchar(10), enrollnos varchar(100), preference1 varchar(50), fahername varchar(100),
  mothername varchar(100), fatheracademic varchar(100), fatheroccupation varchar(100),
  fatherdesignation varchar(100), fatherorganization varchar(100), fatherofficeaddress1 varchar(200),
  fatherofficeaddress2 varchar(200), fatherofficeaddress3 varchar(200), fatherphone varchar(20),
  fatheroffphone varchar(20), fatheroffphoneextn varchar(20), fathermobile varchar(20),
  fathermail varchar(100), motheracademic varchar(100), motheroccupation varchar(100),
  motherdesignation varchar(100), motherorganization varchar(100), motherofficeaddress1 varchar(200),
  motherofficeaddress2 varchar(200), motherofficeaddress3 varchar(200), motherphone varchar(20),
  motheroffphone varchar(20), motheroffphoneextn varchar(20), mothermobile varchar(20),
  mothermail varchar(100), schoolid int, class varchar(10), testfee decimal(12,2),
  cautiondeposit decimal(12,2), amount decimal(12,2), mode varchar(20), instrumentnumber varchar(50),
  instrumentdate datetime, billdate datetime, accountname varchar(100), drawnfrom varchar(100),
  strate decimal(6,2), board varchar(100), applicationno varchar(50), remark varchar(500),
  percentage varchar(10), field1 varchar(1000), field2 varchar(100), field5 varchar(20),
  phyteacher varchar(100), chemteacher varchar(100), mathteacher varchar(100), bioteacher varchar(100),
  principal varchar(100)
);
