-- 005_Examinations: what its login, centre and batch lists and student screens read from exam15
-- (fmodule.cs_sovereign / CN1A, DBClass.Sovereign.getSovereignEData). The table-valued functions
-- are procedures of the same name, called by the SQL Server stand-in for `select * from fn_x(...)`.
-- A centre list is '*' (every centre) or centre codes separated by commas.
CREATE TABLE IF NOT EXISTS examusers (
  userid VARCHAR(30) NOT NULL PRIMARY KEY,
  password VARCHAR(50) NOT NULL,
  uname VARCHAR(100),
  centres VARCHAR(400)
);
CREATE TABLE IF NOT EXISTS centres (
  centrecode VARCHAR(10) NOT NULL PRIMARY KEY,
  centrename VARCHAR(100)
);
-- The release of the program in use: Login compares it with the version the launcher passes.
CREATE TABLE IF NOT EXISTS examrelease (
  releasecode VARCHAR(20) NOT NULL PRIMARY KEY
);
CREATE TABLE IF NOT EXISTS batches (
  centrecode VARCHAR(10) NOT NULL,
  class VARCHAR(20) NOT NULL,
  batchcode VARCHAR(30) NOT NULL,
  PRIMARY KEY (centrecode, batchcode)
);
CREATE TABLE IF NOT EXISTS students (
  enrollmentno VARCHAR(30) NOT NULL PRIMARY KEY,
  name VARCHAR(100),
  centrecode VARCHAR(10),
  class VARCHAR(20),
  batchcode VARCHAR(30),
  photo VARCHAR(10)
);

CREATE OR REPLACE PROCEDURE spLogin(IN `user` VARCHAR(30), IN pass VARCHAR(50))
  SELECT u.uname FROM examusers u WHERE u.userid = `user` AND u.password = pass;

CREATE OR REPLACE PROCEDURE spexam_centres(IN `user` VARCHAR(30))
  SELECT u.centres FROM examusers u WHERE u.userid = `user` AND IFNULL(u.centres, '') <> '';

CREATE OR REPLACE PROCEDURE sp_scentre(IN sc VARCHAR(10))
  SELECT c.centrename FROM centres c WHERE c.centrecode = sc;

CREATE OR REPLACE PROCEDURE sp_checkrelease()
  SELECT r.releasecode FROM examrelease r;

CREATE OR REPLACE PROCEDURE fn_applicablecentresall()
  SELECT CONCAT(c.centrecode, ' - ', c.centrename) AS applicablecentre FROM centres c;

CREATE OR REPLACE PROCEDURE fn_applicablecentres(IN centres VARCHAR(400))
  SELECT CONCAT(c.centrecode, ' - ', c.centrename) AS applicablecentre FROM centres c
  WHERE FIND_IN_SET(c.centrecode, REPLACE(centres, ' ', '')) > 0;

CREATE OR REPLACE PROCEDURE ES_getcentres(IN centres VARCHAR(400))
  SELECT CONCAT(c.centrecode, ' - ', c.centrename) AS centre FROM centres c
  WHERE centres = '*' OR FIND_IN_SET(c.centrecode, REPLACE(centres, ' ', '')) > 0
  ORDER BY c.centrecode;

-- @centres is the picked list item ("CC - name"): its code is the text before the first '-'.
CREATE OR REPLACE PROCEDURE ES_getbatches(IN centres VARCHAR(400))
  SELECT b.batchcode FROM batches b
  WHERE b.centrecode = TRIM(SUBSTRING_INDEX(centres, '-', 1)) ORDER BY b.batchcode;

CREATE OR REPLACE PROCEDURE ES_getclassbatch(IN centre VARCHAR(10), IN class VARCHAR(20))
  SELECT b.batchcode FROM batches b
  WHERE b.centrecode = TRIM(centre) AND b.class = class ORDER BY b.batchcode;

-- @batches: batch codes separated by commas, or NULL for every batch of the centre.
CREATE OR REPLACE PROCEDURE ES_getstudentdetail(IN batches VARCHAR(4000), IN centre VARCHAR(10),
                                                IN class VARCHAR(20), IN eno VARCHAR(30))
  SELECT s.enrollmentno, s.name, s.centrecode, s.class, s.batchcode FROM students s
  WHERE s.centrecode = TRIM(centre) AND (class IS NULL OR s.class = class)
    AND (batches IS NULL OR FIND_IN_SET(s.batchcode, batches) > 0)
    AND (eno IS NULL OR s.enrollmentno = eno)
  ORDER BY s.enrollmentno;

CREATE OR REPLACE PROCEDURE ES_getphoto(IN batches VARCHAR(4000), IN centre VARCHAR(10))
  SELECT s.enrollmentno, s.name, s.batchcode, s.photo FROM students s
  WHERE s.centrecode = TRIM(centre) AND (batches IS NULL OR FIND_IN_SET(s.batchcode, batches) > 0)
  ORDER BY s.enrollmentno;

-- k (sbatch.xaml): the students of a centre and class, and the batch of one enrollment number.
CREATE OR REPLACE PROCEDURE ES_getsbatch(IN centre VARCHAR(10), IN class VARCHAR(20))
  SELECT s.enrollmentno, s.name, s.batchcode FROM students s
  WHERE s.centrecode = TRIM(centre) AND s.class = class ORDER BY s.enrollmentno;

CREATE OR REPLACE PROCEDURE ES_getsbatch1(IN eno VARCHAR(30))
  SELECT s.enrollmentno, s.name, s.centrecode, s.class, s.batchcode FROM students s WHERE s.enrollmentno = eno;

-- View Challenges: students' challenges to a set's key, by subject and question, accepted or
-- denied with a remark.
CREATE TABLE IF NOT EXISTS challenges (
  qpcode VARCHAR(20) NOT NULL, studentid VARCHAR(30) NOT NULL, subject VARCHAR(50) NOT NULL, qno INT NOT NULL,
  challenge VARCHAR(500), remarks VARCHAR(500), status TINYINT(1),
  PRIMARY KEY (qpcode, studentid, subject, qno)
);
CREATE OR REPLACE PROCEDURE ES_getchallengesub(IN qpcode VARCHAR(20))
  SELECT DISTINCT c.subject FROM challenges c WHERE c.qpcode = qpcode ORDER BY c.subject;
CREATE OR REPLACE PROCEDURE ES_getchallengesubqno(IN qpcode VARCHAR(20), IN subject VARCHAR(50))
  SELECT DISTINCT c.qno FROM challenges c WHERE c.qpcode = qpcode AND c.subject = subject ORDER BY c.qno;
CREATE OR REPLACE PROCEDURE ES_challengeupdate(IN qpcode VARCHAR(20), IN sub VARCHAR(50), IN qno INT, IN rem VARCHAR(500), IN status TINYINT)
  UPDATE challenges c SET c.remarks = rem, c.status = status WHERE c.qpcode = qpcode AND c.subject = sub AND c.qno = qno;

-- Send Report: a set's result reports for a centre (or one student), queued for the mail job.
CREATE TABLE IF NOT EXISTS reportmails (
  qpcode VARCHAR(20), centrecode VARCHAR(10), studentid VARCHAR(30), queuedon DATETIME DEFAULT CURRENT_TIMESTAMP
);
DELIMITER //
CREATE OR REPLACE PROCEDURE EE_sendReport(IN qpc VARCHAR(20), IN centre VARCHAR(10), IN eno VARCHAR(30))
BEGIN
  INSERT INTO reportmails (qpcode, centrecode, studentid)
  SELECT DISTINCT p.qplink, p.centre, p.studentid FROM eexaminations.performancetab61 p
  WHERE p.qplink = qpc AND p.centre = centre AND (eno IS NULL OR p.studentid = eno);
  SELECT CONCAT(ROW_COUNT(), ' reports queued') AS result;
END//
DELIMITER ;

-- Faculty Batchwise: the centre's batches that wrote tests between two dates, and their faculty.
CREATE OR REPLACE PROCEDURE sp_getbatch(IN centre VARCHAR(10), IN date1 VARCHAR(20), IN date2 VARCHAR(20))
  SELECT DISTINCT p.batchlot AS batchcode FROM eexaminations.performancetab61 p
  JOIN eexaminations.testschedules s ON s.qpcode = p.qpcode AND s.centrecode = p.centre
  WHERE p.centre = TRIM(centre) AND s.testdate BETWEEN date1 AND date2 ORDER BY 1;
CREATE OR REPLACE PROCEDURE sp_getfaculty(IN batch VARCHAR(30), IN centre VARCHAR(10), IN date1 VARCHAR(20), IN date2 VARCHAR(20))
  SELECT f.staffid, f.staffname, f.subject FROM timetable.batchfaculty f
  WHERE f.centrecode = TRIM(centre) AND f.batchcode = batch ORDER BY f.staffname;
