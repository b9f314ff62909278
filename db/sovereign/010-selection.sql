-- 010_MSSQL: the objects that Goal Setting, Batch Association, Import Data, Online Update
-- Requests (Review), Not Selected (R), Selected Not Joined (Aid) and Test Schedules > Edit read in
-- sovereign. Loaded after 010-registration.sql, 010-review.sql and 010-screens.sql, whose tables the
-- views read.

-- The batches of the enrolled, in the column order of Import Data's sheet (ENO, BATCHCODE, ENDDATE,
-- REASON, SNO, CSTUDY: Batch Association's duplicates keep the row whose fifth column, sno, is the
-- first's); enddate is text, as Batch Association clears the 'NULL' and '' it finds there.
CREATE TABLE IF NOT EXISTS batchassociation (
  eno varchar(20), batchcode varchar(80), enddate varchar(30), reason varchar(200), sno int AUTO_INCREMENT,
  cstudy varchar(10), PRIMARY KEY (sno)
);
-- The open associations of an enrolment that has more than one (Batch Association's View and Delete
-- Duplicates).
CREATE OR REPLACE VIEW batchduplicates AS
  SELECT * FROM batchassociation
  WHERE enddate IS NULL AND eno IN (SELECT eno FROM batchassociation WHERE enddate IS NULL GROUP BY eno HAVING COUNT(*) > 1);
-- The old rows of an association that Online Update Requests (Review) changes, with who and when.
CREATE TABLE IF NOT EXISTS batchmodified (
  eno varchar(20), batchcode varchar(80), enddate varchar(30), reason varchar(200), cstudy varchar(10), sno int,
  modifier varchar(100), mdate datetime
);
-- studentdata's centre and programme, which Batch Association and Import Data check and Online
-- Update Requests (Review) writes.
ALTER TABLE studentdata ADD COLUMN IF NOT EXISTS cstudycentre varchar(10), ADD COLUMN IF NOT EXISTS cprogram varchar(10);
-- An enrolment's student with the contact details copied to the exam server's studentdetailst.
CREATE OR REPLACE VIEW studentdetails AS
  SELECT s.CandidateName AS candidatename, s.FatherName AS fathername, s.CandidatePhone AS candidatephone,
         s.CandidateMobile AS candidatemobile, s.CandidateMailID AS candidatemailid, s.mailingaddress1, s.mailingaddress2,
         s.mailingcity, s.mailingstate, s.mailingcountry, s.mailingpin, s.mothername, s.FatherPhone AS fatherphone,
         s.fatheroffphone, CAST(NULL AS char(10)) AS fatheroffphoneextn, s.FatherMobile AS fathermobile,
         s.FatherMail AS fathermail, s.MotherPhone AS motherphone, s.motheroffphone,
         CAST(NULL AS char(10)) AS motheroffphoneextn, s.MotherMobile AS mothermobile, s.MotherMail AS mothermail,
         s.studID AS studid, e.enrollmentno, e.regno
  FROM enrollments e JOIN StudentID s ON s.studID = e.sid;

-- Goal Setting (Goals): the bench of an enrolment, filled by atb_benchfill11 (an enrolment asked for)
-- or atb_benchfill1 (each of a batch), and atb_benchfill1c (the bench: the best rank index among the
-- enrolments of the same batch); goal_bench_view, the report's rows, with the admission test's
-- subjects, maximum marks, scores and rank index.
CREATE TABLE IF NOT EXISTS atb_bench (enrollmentno varchar(20), regno varchar(25), batchcode varchar(80), bench varchar(20));
DELIMITER //
CREATE OR REPLACE PROCEDURE atb_benchfill1(IN eno varchar(20))
BEGIN
  DELETE FROM atb_bench WHERE atb_bench.enrollmentno = eno;
  INSERT INTO atb_bench (enrollmentno, regno, batchcode)
    SELECT e.enrollmentno, e.regno,
           (SELECT b.batchcode FROM batchassociation b WHERE b.eno = e.enrollmentno AND b.enddate IS NULL ORDER BY b.sno LIMIT 1)
    FROM enrollments e WHERE e.enrollmentno = eno;
END //
CREATE OR REPLACE PROCEDURE atb_benchfill11(IN eno varchar(20))
  CALL atb_benchfill1(eno) //
CREATE OR REPLACE PROCEDURE atb_benchfill1c(IN eno varchar(20))
  UPDATE atb_bench a SET a.bench =
    (SELECT MAX(t.rpi) FROM atb_bench o JOIN testresults t ON t.regno = o.regno
     WHERE o.enrollmentno = a.enrollmentno OR (o.batchcode = a.batchcode))
  WHERE a.enrollmentno = eno //
DELIMITER ;
CREATE OR REPLACE VIEW goal_bench_view AS
  SELECT a.enrollmentno, e.candidatename, e.cstudycentre, a.batchcode, a.regno, t.theory AS subjects,
         t.paper AS maxmarks, t.practical AS scores, t.rpi, a.bench
  FROM atb_bench a LEFT JOIN enrollments e ON e.enrollmentno = a.enrollmentno LEFT JOIN testresults t ON t.regno = a.regno;

-- Not Selected (NotSelected: nsq; its R form: nsq1): the test results other than selected (SEL, CS)
-- with their registrations, as snjq lists the selected; their exports (nsqp live, nsqp1 updated last
-- night) and Selected Not Joined's (snjqp1: snjq1's selected not enrolled) pick the fields asked for
-- (all when none) of the test dates (yyyy-mm-dd, comma-separated), control centres (comma-separated),
-- test centres (3-character codes run together) and programmes (4-character codes run together)
-- given, each filter all when null or empty; exportlog keeps who exported what, when.
CREATE OR REPLACE VIEW nsq AS
  SELECT * FROM snjq WHERE IFNULL(status, '') NOT LIKE '%sel%' AND IFNULL(status, '') NOT LIKE '%cs%';
CREATE OR REPLACE VIEW nsq1 AS SELECT * FROM nsq;
CREATE TABLE IF NOT EXISTS exportlog (userid varchar(100), sqlcommand text, edate datetime);
DELIMITER //
CREATE OR REPLACE PROCEDURE exportq(IN src varchar(300), IN testdates text, IN controlcentres text, IN testcentres text,
                                    IN programs text, IN fields text)
BEGIN
  SET @td = IFNULL(testdates, ''), @cc = IFNULL(controlcentres, ''), @tc = IFNULL(testcentres, ''), @pg = IFNULL(programs, '');
  SET @q = CONCAT('SELECT ', IF(IFNULL(fields, '') = '', '*', fields), ' FROM ', src,
    ' AND (? = '''' OR FIND_IN_SET(DATE_FORMAT(testdate, ''%Y-%m-%d''), ?))',
    ' AND (? = '''' OR FIND_IN_SET(regcentre, ?))',
    ' AND (? = '''' OR ? REGEXP CONCAT(''^(.{3})*'', testcentre))',
    ' AND (? = '''' OR ? REGEXP CONCAT(''^(.{4})*'', preference1))',
    ' ORDER BY testdate');
  PREPARE s FROM @q;
  EXECUTE s USING @td, @td, @cc, @cc, @tc, @tc, @pg, @pg;
  DEALLOCATE PREPARE s;
END //
CREATE OR REPLACE PROCEDURE nsqp(IN testdates text, IN controlcentres text, IN testcentres text, IN programs text, IN fields text)
  CALL exportq('nsq WHERE 1 = 1', testdates, controlcentres, testcentres, programs, fields) //
CREATE OR REPLACE PROCEDURE nsqp1(IN testdates text, IN controlcentres text, IN testcentres text, IN programs text, IN fields text)
  CALL exportq('nsq1 WHERE 1 = 1', testdates, controlcentres, testcentres, programs, fields) //
CREATE OR REPLACE PROCEDURE snjqp1(IN testdates text, IN controlcentres text, IN testcentres text, IN programs text, IN fields text)
  CALL exportq('snjq1 WHERE (status LIKE ''%sel%'' OR status LIKE ''%cs%'') AND regnos NOT IN (SELECT regno FROM enrollments WHERE regno IS NOT NULL)',
               testdates, controlcentres, testcentres, programs, fields) //
DELIMITER ;

-- Test Schedules > Edit (Schedule): its Import counts the rooms and seats of a centre and date in
-- the registrations.
CREATE OR REPLACE VIEW registrationq AS SELECT * FROM registration;
