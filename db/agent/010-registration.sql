-- 010_MSSQL registration screens (issue 15): the hall-ticket mail queue RegEditN fills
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
