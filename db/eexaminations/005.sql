-- 005_Examinations: the tables and procedures of the exam database eexaminations (fmodule.CN3,
-- DBClass.Sovereign.getExamData) that the template, concept-code and answer-key jobs call. The
-- table-valued functions are procedures of the same name, called by the SQL Server stand-in for
-- `select * from fn_x(...)`.
CREATE TABLE IF NOT EXISTS templates (
  templatecode VARCHAR(20) NOT NULL,
  group1 INT NOT NULL,
  sectionname VARCHAR(50),
  partname VARCHAR(50),
  parttype VARCHAR(20),
  fromqn INT,
  toqn INT,
  PRIMARY KEY (templatecode, group1)
);
CREATE TABLE IF NOT EXISTS conceptmaster (
  class VARCHAR(20) NOT NULL,
  level VARCHAR(20) NOT NULL,
  subject VARCHAR(50) NOT NULL,
  conceptcode VARCHAR(30) NOT NULL PRIMARY KEY,
  concept VARCHAR(200)
);

CREATE OR REPLACE PROCEDURE EE_gettemplate()
  SELECT DISTINCT t.templatecode FROM templates t ORDER BY t.templatecode;

CREATE OR REPLACE PROCEDURE EE_gettemplate1(IN templatecode VARCHAR(20))
  SELECT t.group1, t.sectionname, t.partname, t.parttype, t.fromqn, t.toqn FROM templates t
  WHERE t.templatecode = templatecode ORDER BY t.group1;

-- testschedules asks for fn_template('%'): the code is matched with LIKE.
CREATE OR REPLACE PROCEDURE fn_template(IN templatecode VARCHAR(20))
  SELECT t.group1, t.sectionname, t.partname, t.parttype, t.fromqn, t.toqn, t.templatecode FROM templates t
  WHERE t.templatecode LIKE templatecode ORDER BY t.templatecode, t.group1;

CREATE OR REPLACE PROCEDURE EE_getclass()
  SELECT DISTINCT c.class FROM conceptmaster c ORDER BY c.class;

CREATE OR REPLACE PROCEDURE EE_getlevels(IN class VARCHAR(20))
  SELECT DISTINCT c.level FROM conceptmaster c WHERE c.class = class ORDER BY c.level;

CREATE OR REPLACE PROCEDURE EE_getsubjects(IN class VARCHAR(20), IN level VARCHAR(20))
  SELECT DISTINCT c.subject FROM conceptmaster c WHERE c.class = class AND c.level = level ORDER BY c.subject;

-- A question paper: spexam_createqp opens an exam of the creating centre and gives it the paper
-- code, the centre and a running number ('XXyyyy', 6 characters); its sets are 'XXyyyy.N'
-- (8 characters), each with its own marking scheme, answer key and concept codes. The paper row
-- keeps the column order Edit Schedule reads by position.
CREATE TABLE IF NOT EXISTS examtable (
  exam_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  qpcode VARCHAR(20),
  centrecode VARCHAR(10),
  examcreator VARCHAR(100),
  examcreatedon DATETIME DEFAULT CURRENT_TIMESTAMP,
  finalised VARCHAR(100)
);
CREATE TABLE IF NOT EXISTS papercodes (
  paper_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  class VARCHAR(20), testtype VARCHAR(50), papertype VARCHAR(50), originallot VARCHAR(50),
  phase VARCHAR(50), shared VARCHAR(200), maxmarks INT, remarkp VARCHAR(200), templatecode VARCHAR(20),
  subject1 VARCHAR(50), subject2 VARCHAR(50), subject3 VARCHAR(50), subject4 VARCHAR(50),
  subject5 VARCHAR(50), subject6 VARCHAR(50),
  paper_creator VARCHAR(100), paper_createdon DATETIME DEFAULT CURRENT_TIMESTAMP, paper_edit_flag VARCHAR(100),
  qpcode VARCHAR(20) NOT NULL,
  exam_id INT
);
CREATE TABLE IF NOT EXISTS testschedules (
  schedule_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  testdate DATE, teststart DATETIME, testend DATETIME,
  batchlot VARCHAR(50), venue VARCHAR(100), examincharge VARCHAR(100), remarkt VARCHAR(200),
  schedule_creator VARCHAR(100), schedule_createdon DATETIME DEFAULT CURRENT_TIMESTAMP, schedule_edit_flag VARCHAR(100),
  qpcode VARCHAR(20),
  exam_id INT,
  centrecode VARCHAR(10)
);
-- The batches of a centre's batch lot (a schedule names the lot).
CREATE TABLE IF NOT EXISTS batchlots (
  centrecode VARCHAR(10) NOT NULL,
  batchlot VARCHAR(50) NOT NULL,
  batchcode VARCHAR(30) NOT NULL,
  PRIMARY KEY (centrecode, batchlot, batchcode)
);
-- Students by batch (eno, centre of study), as the exam screens and evaluation read them.
CREATE TABLE IF NOT EXISTS batchassociation (
  eno VARCHAR(30) NOT NULL PRIMARY KEY,
  name VARCHAR(100),
  cstudy VARCHAR(10),
  batchcode VARCHAR(30),
  currentclass VARCHAR(20)
);
CREATE TABLE IF NOT EXISTS studentdetailst (
  enrollmentno VARCHAR(30) NOT NULL PRIMARY KEY,
  name VARCHAR(100),
  cstudy VARCHAR(10),
  class VARCHAR(20),
  batchcode VARCHAR(30)
);
CREATE OR REPLACE VIEW testexampapersv AS
  SELECT e.exam_id, p.paper_id, s.schedule_id, e.qpcode, s.centrecode, s.schedule_creator, s.testdate,
         s.teststart, s.testend, s.batchlot, s.venue, p.class, p.testtype, p.papertype, p.shared, p.templatecode
  FROM examtable e JOIN papercodes p ON p.exam_id = e.exam_id JOIN testschedules s ON s.exam_id = e.exam_id;
CREATE OR REPLACE VIEW testexampapersv2 AS SELECT * FROM testexampapersv;

DELIMITER //
CREATE OR REPLACE PROCEDURE spexam_createqp(IN centrecode VARCHAR(10), IN examcreator VARCHAR(100))
BEGIN
  DECLARE n INT;
  SELECT COUNT(*) + 1 INTO n FROM examtable e WHERE e.centrecode = centrecode;
  INSERT INTO examtable (qpcode, centrecode, examcreator) VALUES (CONCAT(centrecode, LPAD(n, 4, '0')), centrecode, examcreator);
  SELECT e.qpcode, e.exam_id FROM examtable e WHERE e.exam_id = LAST_INSERT_ID();
END//
DELIMITER ;

DELIMITER //
CREATE OR REPLACE PROCEDURE spexam_createpaperid(IN class VARCHAR(20), IN testtype VARCHAR(50), IN papertype VARCHAR(50),
  IN originallot VARCHAR(50), IN phase VARCHAR(50), IN shared VARCHAR(200), IN maxmarks VARCHAR(10), IN remarkp VARCHAR(200),
  IN templatecode VARCHAR(20), IN subject1 VARCHAR(50), IN subject2 VARCHAR(50), IN subject3 VARCHAR(50), IN subject4 VARCHAR(50),
  IN subject5 VARCHAR(50), IN subject6 VARCHAR(50), IN paper_creator VARCHAR(100), IN qpcode VARCHAR(20), IN examid VARCHAR(10))
BEGIN
  INSERT INTO papercodes (class, testtype, papertype, originallot, phase, shared, maxmarks, remarkp, templatecode,
    subject1, subject2, subject3, subject4, subject5, subject6, paper_creator, qpcode, exam_id)
  VALUES (class, testtype, papertype, originallot, phase, shared, NULLIF(maxmarks, ''), remarkp, templatecode,
    NULLIF(subject1, ''), NULLIF(subject2, ''), NULLIF(subject3, ''), NULLIF(subject4, ''), NULLIF(subject5, ''), NULLIF(subject6, ''),
    paper_creator, qpcode, examid);
  SELECT LAST_INSERT_ID() AS paper_id;
END//
DELIMITER ;

-- The schedule of the creating centre; times come as 'HH:mm' on the test date.
DELIMITER //
CREATE OR REPLACE PROCEDURE spexam_createscheduleid(IN testdate VARCHAR(20), IN teststart VARCHAR(20), IN testend VARCHAR(20),
  IN batchlot VARCHAR(50), IN venue VARCHAR(100), IN examincharge VARCHAR(100), IN remarkt VARCHAR(200),
  IN schedule_creator VARCHAR(100), IN examid VARCHAR(10), IN qpcode VARCHAR(20))
BEGIN
  INSERT INTO testschedules (testdate, teststart, testend, batchlot, venue, examincharge, remarkt, schedule_creator, qpcode, exam_id, centrecode)
  SELECT testdate, CONCAT(testdate, ' ', teststart), CONCAT(testdate, ' ', testend), batchlot, venue, examincharge, remarkt,
         schedule_creator, qpcode, examid, e.centrecode FROM examtable e WHERE e.exam_id = examid;
  SELECT LAST_INSERT_ID() AS schedule_id;
END//
DELIMITER ;

-- The exam's schedule, copied for another centre.
CREATE OR REPLACE PROCEDURE spexam_copyid(IN centrecode VARCHAR(10), IN examid VARCHAR(10))
  INSERT INTO testschedules (testdate, teststart, testend, batchlot, venue, examincharge, remarkt, schedule_creator, qpcode, exam_id, centrecode)
  SELECT s.testdate, s.teststart, s.testend, s.batchlot, s.venue, s.examincharge, s.remarkt, s.schedule_creator, s.qpcode, s.exam_id, centrecode
  FROM testschedules s WHERE s.exam_id = examid ORDER BY s.schedule_id LIMIT 1;

-- '0' for a schedule the centre may use, then 1, 2, 3 for its marking scheme, answer key and
-- concept codes; '' when the paper is not there or not shared with the centre.
CREATE OR REPLACE PROCEDURE qpcode_status(IN userid VARCHAR(100), IN shared VARCHAR(10), IN qpcode VARCHAR(20))
  SELECT IF(COUNT(*) = 0, '', CONCAT('0',
    IF(EXISTS (SELECT 1 FROM markingscheme m WHERE m.qpcode LIKE CONCAT(qpcode, '%')), '1', ''),
    IF(EXISTS (SELECT 1 FROM correctanswers c WHERE c.qpcode LIKE CONCAT(qpcode, '%') AND c.cans <> ''), '2', ''),
    IF(EXISTS (SELECT 1 FROM conceptcodes c WHERE c.qpcode LIKE CONCAT(qpcode, '%') AND IFNULL(c.cons, '') <> ''), '3', '')))
  FROM testexampapersv v WHERE v.qpcode = qpcode AND (v.centrecode = shared OR v.shared = '*' OR v.shared LIKE CONCAT('%', shared, '%'));

CREATE OR REPLACE PROCEDURE copy_schedule(IN testdate VARCHAR(20), IN teststart VARCHAR(20), IN testend VARCHAR(20),
  IN batchlot VARCHAR(50), IN venue VARCHAR(100), IN examincharge VARCHAR(100), IN remarkt VARCHAR(200),
  IN schedule_creator VARCHAR(100), IN qpcode VARCHAR(20), IN centrecode VARCHAR(10))
  INSERT INTO testschedules (testdate, teststart, testend, batchlot, venue, examincharge, remarkt, schedule_creator, qpcode, exam_id, centrecode)
  SELECT testdate, CONCAT(DATE(testdate), ' ', TIME(teststart)), CONCAT(DATE(testdate), ' ', TIME(testend)), batchlot, venue, examincharge,
         remarkt, schedule_creator, qpcode, e.exam_id, centrecode FROM examtable e WHERE e.qpcode = qpcode;

CREATE OR REPLACE PROCEDURE update_papercodes(IN paper_id VARCHAR(10), IN class VARCHAR(20), IN testtype VARCHAR(50),
  IN papertype VARCHAR(50), IN originallot VARCHAR(50), IN phase VARCHAR(50), IN shared VARCHAR(200), IN maxmarks INT,
  IN remarkp VARCHAR(200), IN templatecode VARCHAR(20), IN subject1 VARCHAR(50), IN subject2 VARCHAR(50), IN subject3 VARCHAR(50),
  IN subject4 VARCHAR(50), IN subject5 VARCHAR(50), IN subject6 VARCHAR(50), IN paper_edit_flag VARCHAR(100), IN qpcode VARCHAR(20))
  UPDATE papercodes p SET p.class = class, p.testtype = testtype, p.papertype = papertype, p.originallot = originallot,
    p.phase = phase, p.shared = shared, p.maxmarks = maxmarks, p.remarkp = remarkp, p.templatecode = templatecode,
    p.subject1 = subject1, p.subject2 = subject2, p.subject3 = subject3, p.subject4 = subject4, p.subject5 = subject5,
    p.subject6 = subject6, p.paper_edit_flag = paper_edit_flag
  WHERE p.paper_id = paper_id AND p.qpcode = qpcode;

CREATE OR REPLACE PROCEDURE update_schedules(IN schedule_id VARCHAR(10), IN testdate VARCHAR(20), IN teststart VARCHAR(20),
  IN testend VARCHAR(20), IN batchlot VARCHAR(50), IN venue VARCHAR(100), IN examincharge VARCHAR(100), IN remarkt VARCHAR(200),
  IN schedule_edit_flag VARCHAR(100))
  UPDATE testschedules s SET s.testdate = testdate, s.teststart = teststart, s.testend = testend, s.batchlot = batchlot,
    s.venue = venue, s.examincharge = examincharge, s.remarkt = remarkt, s.schedule_edit_flag = schedule_edit_flag
  WHERE s.schedule_id = schedule_id;

CREATE OR REPLACE PROCEDURE fn_subjects()
  SELECT DISTINCT c.subject AS subjectname FROM conceptmaster c ORDER BY c.subject;

-- A paper's subjects, one a row.
CREATE OR REPLACE PROCEDURE fn_subjects2(IN papercode VARCHAR(20))
  SELECT x.subject FROM (
    SELECT 1 AS n, p.subject1 AS subject FROM papercodes p WHERE p.qpcode = papercode UNION ALL
    SELECT 2, p.subject2 FROM papercodes p WHERE p.qpcode = papercode UNION ALL
    SELECT 3, p.subject3 FROM papercodes p WHERE p.qpcode = papercode UNION ALL
    SELECT 4, p.subject4 FROM papercodes p WHERE p.qpcode = papercode UNION ALL
    SELECT 5, p.subject5 FROM papercodes p WHERE p.qpcode = papercode UNION ALL
    SELECT 6, p.subject6 FROM papercodes p WHERE p.qpcode = papercode) x ORDER BY x.n;

-- The sections of a paper's template, in order.
CREATE OR REPLACE PROCEDURE fn_papercodesc(IN papercode VARCHAR(20))
  SELECT t.group1 AS position, t.sectionname, t.partname, t.parttype, t.fromqn AS startqno, t.toqn AS endqno
  FROM papercodes p JOIN templates t ON t.templatecode = p.templatecode WHERE p.qpcode = papercode;

-- 'Objective' or 'Subjective': the paper type.
CREATE OR REPLACE PROCEDURE fn_subj_obj(IN qpcode VARCHAR(20))
  SELECT p.papertype FROM papercodes p WHERE p.qpcode = LEFT(qpcode, 6);

-- A set's marking scheme: question ranges (numbered through the set) with the marks of a right
-- and a wrong answer; group1 is 'subject-section:part::type'. A matrix pattern such as
-- '6,1,1,1,1' is scored by its first value.
CREATE TABLE IF NOT EXISTS markingscheme (
  mid INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  qpcode VARCHAR(20) NOT NULL,
  fromqn INT NOT NULL,
  toqn INT NOT NULL,
  correctmarks VARCHAR(30),
  wrongmarks VARCHAR(30),
  group1 VARCHAR(200),
  markingcreator VARCHAR(100),
  markingcreatedon DATETIME,
  marking_edit_flag VARCHAR(100)
);
CREATE OR REPLACE VIEW markingscheme_maxmarksv AS
  SELECT m.qpcode, SUBSTRING_INDEX(m.group1, '-', 1) AS subject,
         SUM((m.toqn - m.fromqn + 1) * CAST(SUBSTRING_INDEX(m.correctmarks, ',', 1) AS DECIMAL(8,2))) AS maxmarks
  FROM markingscheme m GROUP BY m.qpcode, SUBSTRING_INDEX(m.group1, '-', 1);

CREATE OR REPLACE PROCEDURE fn_markingscheme1(IN qpcode VARCHAR(20))
  SELECT m.mid, m.qpcode, m.fromqn, m.toqn, m.correctmarks, m.wrongmarks, m.group1 FROM markingscheme m
  WHERE m.qpcode = qpcode ORDER BY m.fromqn;

DELIMITER //
CREATE OR REPLACE PROCEDURE insert_marking(IN qpcode VARCHAR(20), IN correctmarks VARCHAR(30), IN wrongmarks VARCHAR(30),
  IN group1 VARCHAR(200), IN markingcreator VARCHAR(100), IN markingcreatedon VARCHAR(30), IN fromqn VARCHAR(10), IN toqn VARCHAR(10))
BEGIN
  INSERT INTO markingscheme (qpcode, fromqn, toqn, correctmarks, wrongmarks, group1, markingcreator, markingcreatedon)
  VALUES (qpcode, fromqn, toqn, correctmarks, wrongmarks, group1, markingcreator, markingcreatedon);
  SELECT LAST_INSERT_ID();
END//
DELIMITER ;

-- The creator of a set's marking scheme is the user in front of ' - ' in markingcreator.
CREATE OR REPLACE PROCEDURE EE_editmarkingscheme(IN qpc VARCHAR(20), IN `user` VARCHAR(100))
  SELECT m.mid, m.qpcode, m.fromqn, m.toqn, m.correctmarks, m.wrongmarks, m.group1 FROM markingscheme m
  WHERE m.qpcode = qpc ORDER BY m.fromqn;

DELIMITER //
CREATE OR REPLACE PROCEDURE EE_updatemarking(IN mid VARCHAR(10), IN qpcode VARCHAR(20), IN fromqn VARCHAR(10), IN toqn VARCHAR(10),
  IN correctmarks VARCHAR(30), IN wrongmarks VARCHAR(30), IN group1 VARCHAR(200), IN marking_edit_flag VARCHAR(100))
BEGIN
  UPDATE markingscheme m SET m.fromqn = fromqn, m.toqn = toqn, m.correctmarks = correctmarks, m.wrongmarks = wrongmarks,
    m.group1 = group1, m.marking_edit_flag = marking_edit_flag WHERE m.mid = mid AND m.qpcode = qpcode;
  SELECT IF(ROW_COUNT() > 0, 'Updated', 'Error: no such marking row') AS result;
END//
DELIMITER ;

DELIMITER //
CREATE OR REPLACE PROCEDURE EE_deletems(IN qpc VARCHAR(20))
BEGIN
  DELETE FROM markingscheme WHERE qpcode = qpc;
  SELECT CONCAT(ROW_COUNT(), ' rows deleted') AS result;
END//
DELIMITER ;

-- Answer key (Enter / Edit Correct Answers): one row a question of the set's marking scheme,
-- created empty, then filled answer by answer; its sections are the marking scheme's ranges.
CREATE TABLE IF NOT EXISTS correctanswers (
  qpcode VARCHAR(20) NOT NULL,
  qno INT NOT NULL,
  cans VARCHAR(20) NOT NULL DEFAULT '',
  PRIMARY KEY (qpcode, qno)
);
CREATE OR REPLACE VIEW correctview AS SELECT c.qpcode, c.qno, c.cans FROM correctanswers c;
CREATE TABLE IF NOT EXISTS seq (n INT NOT NULL PRIMARY KEY);
INSERT IGNORE INTO seq (n) WITH RECURSIVE q (n) AS (SELECT 1 UNION ALL SELECT n + 1 FROM q WHERE n < 300) SELECT n FROM q;

CREATE OR REPLACE PROCEDURE fn_correctview1(IN qpcode VARCHAR(20))
  SELECT m.group1, m.fromqn, m.toqn FROM markingscheme m WHERE m.qpcode = qpcode ORDER BY m.fromqn;

CREATE OR REPLACE PROCEDURE EE_gettempcorrect(IN qpc VARCHAR(20))
  SELECT m.group1, m.fromqn, m.toqn FROM markingscheme m WHERE m.qpcode = qpc ORDER BY m.fromqn;

CREATE OR REPLACE PROCEDURE insert_correctanswer(IN qpcode VARCHAR(20))
  INSERT IGNORE INTO correctanswers (qpcode, qno)
  SELECT qpcode, s.n FROM seq s WHERE s.n <= (SELECT MAX(m.toqn) FROM markingscheme m WHERE m.qpcode = qpcode);

CREATE OR REPLACE PROCEDURE fn_correctview(IN qpcode VARCHAR(20), IN cstart INT, IN cend INT)
  SELECT c.qpcode AS Qpcode, c.qno AS Qno, c.cans FROM correctanswers c
  WHERE c.qpcode = qpcode AND c.qno BETWEEN cstart AND cend;

CREATE OR REPLACE PROCEDURE update_correctanswer(IN qpcode VARCHAR(20), IN qno INT, IN val VARCHAR(20))
  UPDATE correctanswers c SET c.cans = val WHERE c.qpcode = qpcode AND c.qno = qno;

-- Only the creator of the marking scheme may edit its key: others get a row saying so.
DELIMITER //
CREATE OR REPLACE PROCEDURE EE_editcorrectanswer(IN qpc VARCHAR(20), IN `user` VARCHAR(100))
  IF EXISTS (SELECT 1 FROM markingscheme m WHERE m.qpcode = qpc AND TRIM(SUBSTRING_INDEX(m.markingcreator, '-', 1)) <> TRIM(`user`)) THEN
    SELECT 'Only the creator of this qpcode can edit it.' AS qno, '' AS cans;
  ELSE
    SELECT c.qno, c.cans FROM correctanswers c
    WHERE c.qpcode = qpc AND c.qno BETWEEN (SELECT MIN(m.fromqn) FROM markingscheme m WHERE m.qpcode = qpc)
      AND (SELECT m.toqn FROM markingscheme m WHERE m.qpcode = qpc ORDER BY m.fromqn LIMIT 1) ORDER BY c.qno;
  END IF//
DELIMITER ;

CREATE OR REPLACE PROCEDURE EE_editcorrectanswer1(IN qpc VARCHAR(20), IN f INT, IN t INT)
  SELECT c.qno, c.cans FROM correctanswers c WHERE c.qpcode = qpc AND c.qno BETWEEN f AND t ORDER BY c.qno;

DELIMITER //
CREATE OR REPLACE PROCEDURE EE_updateCA(IN qpcode VARCHAR(20), IN qno INT, IN val VARCHAR(20))
BEGIN
  UPDATE correctanswers c SET c.cans = val WHERE c.qpcode = qpcode AND c.qno = qno;
  SELECT IF(EXISTS (SELECT 1 FROM correctanswers c WHERE c.qpcode = qpcode AND c.qno = qno), 'Updated', 'Error: no such question') AS result;
END//
DELIMITER ;

-- Concept codes of a set's questions (Enter / Edit Concepts); a code names a row of conceptmaster.
CREATE TABLE IF NOT EXISTS conceptcodes (
  qpcode VARCHAR(20) NOT NULL,
  qno INT NOT NULL,
  cons VARCHAR(30) NOT NULL DEFAULT '',
  PRIMARY KEY (qpcode, qno)
);
CREATE OR REPLACE VIEW conceptview AS SELECT c.qpcode, c.qno, c.cons FROM conceptcodes c;

CREATE OR REPLACE PROCEDURE insert_concept(IN qpcode VARCHAR(20))
  INSERT IGNORE INTO conceptcodes (qpcode, qno)
  SELECT qpcode, s.n FROM seq s WHERE s.n <= (SELECT MAX(m.toqn) FROM markingscheme m WHERE m.qpcode = qpcode);

CREATE OR REPLACE PROCEDURE fn_conceptview(IN qpcode VARCHAR(20), IN cstart INT, IN cend INT)
  SELECT c.qpcode AS Qpcode, c.qno AS Qno, c.cons FROM conceptcodes c
  WHERE c.qpcode = qpcode AND c.qno BETWEEN cstart AND cend;

-- 1 when the concept code is in conceptmaster.
CREATE OR REPLACE PROCEDURE fn_concepts(IN code VARCHAR(30))
  SELECT IF(EXISTS (SELECT 1 FROM conceptmaster c WHERE c.conceptcode = code), 1, 0) AS found;

CREATE OR REPLACE PROCEDURE update_concept(IN qpcode VARCHAR(20), IN qno VARCHAR(10), IN val VARCHAR(30))
  UPDATE conceptcodes c SET c.cons = val WHERE c.qpcode = qpcode AND c.qno = qno;

CREATE OR REPLACE PROCEDURE fn_conceptcodes(IN qpcode VARCHAR(20))
  SELECT c.qpcode, c.qno, c.cons FROM conceptcodes c WHERE c.qpcode LIKE CONCAT(qpcode, '%') AND c.cons <> '';

DELIMITER //
CREATE OR REPLACE PROCEDURE EE_editconcept(IN qpc VARCHAR(20), IN `user` VARCHAR(100))
  IF EXISTS (SELECT 1 FROM markingscheme m WHERE m.qpcode = qpc AND TRIM(SUBSTRING_INDEX(m.markingcreator, '-', 1)) <> TRIM(`user`)) THEN
    SELECT 'Only the creator of this qpcode can edit it.' AS qno, '' AS cons;
  ELSE
    SELECT c.qno, c.cons FROM conceptcodes c
    WHERE c.qpcode = qpc AND c.qno BETWEEN (SELECT MIN(m.fromqn) FROM markingscheme m WHERE m.qpcode = qpc)
      AND (SELECT m.toqn FROM markingscheme m WHERE m.qpcode = qpc ORDER BY m.fromqn LIMIT 1) ORDER BY c.qno;
  END IF//
DELIMITER ;

CREATE OR REPLACE PROCEDURE EE_editconcept1(IN qpc VARCHAR(20), IN f INT, IN t INT)
  SELECT c.qno, c.cons FROM conceptcodes c WHERE c.qpcode = qpc AND c.qno BETWEEN f AND t ORDER BY c.qno;

DELIMITER //
CREATE OR REPLACE PROCEDURE EE_updateCO(IN qpcode VARCHAR(20), IN qno INT, IN val VARCHAR(30))
BEGIN
  UPDATE conceptcodes c SET c.cons = val WHERE c.qpcode = qpcode AND c.qno = qno;
  SELECT IF(EXISTS (SELECT 1 FROM conceptcodes c WHERE c.qpcode = qpcode AND c.qno = qno), 'Updated', 'Error: no such question') AS result;
END//
DELIMITER ;

-- Whether a set has its marking scheme, key and concept codes (0 = none).
CREATE OR REPLACE PROCEDURE fn_qp_MS(IN qpcode VARCHAR(20))
  SELECT COUNT(*) FROM markingscheme m WHERE m.qpcode = qpcode;
CREATE OR REPLACE PROCEDURE fn_qp_CA(IN qpcode VARCHAR(20))
  SELECT COUNT(*) FROM correctanswers c WHERE c.qpcode = qpcode AND c.cans <> '';
CREATE OR REPLACE PROCEDURE fn_qp_CO(IN qpcode VARCHAR(20))
  SELECT COUNT(*) FROM conceptcodes c WHERE c.qpcode = qpcode AND c.cons <> '';

-- RPI (rpientry): the lowest and highest mark band of a set's subject.
CREATE TABLE IF NOT EXISTS rpi (
  sno INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  qpcode VARCHAR(20) NOT NULL,
  subject VARCHAR(50),
  maxmarks DECIMAL(8,2),
  `min` DECIMAL(8,2),
  `max` DECIMAL(8,2)
);
CREATE OR REPLACE PROCEDURE spexam_createrpi(IN qpcode VARCHAR(20))
  INSERT INTO rpi (qpcode, subject, maxmarks)
  SELECT v.qpcode, v.subject, v.maxmarks FROM markingscheme_maxmarksv v
  WHERE v.qpcode LIKE CONCAT(qpcode, '%') AND NOT EXISTS (SELECT 1 FROM rpi r WHERE r.qpcode = v.qpcode AND r.subject = v.subject);
CREATE OR REPLACE PROCEDURE fn_rpitable(IN qpcode VARCHAR(20), IN subject VARCHAR(50))
  SELECT r.sno, r.qpcode, r.subject, r.`min`, r.`max`, r.maxmarks FROM rpi r
  WHERE r.qpcode LIKE CONCAT(qpcode, '%') AND r.subject LIKE CONCAT('%', subject, '%');
CREATE OR REPLACE PROCEDURE update_rpi(IN sno VARCHAR(10), IN `min` VARCHAR(10), IN `max` VARCHAR(10))
  UPDATE rpi r SET r.`min` = NULLIF(`min`, ''), r.`max` = NULLIF(`max`, '') WHERE r.sno = sno;

-- Responses: the answer sheet's 237 columns in the sheet's order (StudentID .. ans225), then the
-- centre, 'Yes' (omr), the batch, the uploader, the upload time, and the evaluation and final
-- flags, in the positions export1 fills by index.
CREATE TABLE IF NOT EXISTS response (
  studentid VARCHAR(30), qpcode VARCHAR(20), name VARCHAR(100), dob VARCHAR(20), omrno VARCHAR(30),
  class VARCHAR(20), sitting VARCHAR(20), subject VARCHAR(50), qpset VARCHAR(10), cantevaluate VARCHAR(10),
  remarks VARCHAR(50), passrecord VARCHAR(10),
  ans1 VARCHAR(10) CHARACTER SET ascii, ans2 VARCHAR(10) CHARACTER SET ascii, ans3 VARCHAR(10) CHARACTER SET ascii, ans4 VARCHAR(10) CHARACTER SET ascii, ans5 VARCHAR(10) CHARACTER SET ascii, ans6 VARCHAR(10) CHARACTER SET ascii,
  ans7 VARCHAR(10) CHARACTER SET ascii, ans8 VARCHAR(10) CHARACTER SET ascii, ans9 VARCHAR(10) CHARACTER SET ascii, ans10 VARCHAR(10) CHARACTER SET ascii, ans11 VARCHAR(10) CHARACTER SET ascii, ans12 VARCHAR(10) CHARACTER SET ascii,
  ans13 VARCHAR(10) CHARACTER SET ascii, ans14 VARCHAR(10) CHARACTER SET ascii, ans15 VARCHAR(10) CHARACTER SET ascii, ans16 VARCHAR(10) CHARACTER SET ascii, ans17 VARCHAR(10) CHARACTER SET ascii, ans18 VARCHAR(10) CHARACTER SET ascii,
  ans19 VARCHAR(10) CHARACTER SET ascii, ans20 VARCHAR(10) CHARACTER SET ascii, ans21 VARCHAR(10) CHARACTER SET ascii, ans22 VARCHAR(10) CHARACTER SET ascii, ans23 VARCHAR(10) CHARACTER SET ascii, ans24 VARCHAR(10) CHARACTER SET ascii,
  ans25 VARCHAR(10) CHARACTER SET ascii, ans26 VARCHAR(10) CHARACTER SET ascii, ans27 VARCHAR(10) CHARACTER SET ascii, ans28 VARCHAR(10) CHARACTER SET ascii, ans29 VARCHAR(10) CHARACTER SET ascii, ans30 VARCHAR(10) CHARACTER SET ascii,
  ans31 VARCHAR(10) CHARACTER SET ascii, ans32 VARCHAR(10) CHARACTER SET ascii, ans33 VARCHAR(10) CHARACTER SET ascii, ans34 VARCHAR(10) CHARACTER SET ascii, ans35 VARCHAR(10) CHARACTER SET ascii, ans36 VARCHAR(10) CHARACTER SET ascii,
  ans37 VARCHAR(10) CHARACTER SET ascii, ans38 VARCHAR(10) CHARACTER SET ascii, ans39 VARCHAR(10) CHARACTER SET ascii, ans40 VARCHAR(10) CHARACTER SET ascii, ans41 VARCHAR(10) CHARACTER SET ascii, ans42 VARCHAR(10) CHARACTER SET ascii,
  ans43 VARCHAR(10) CHARACTER SET ascii, ans44 VARCHAR(10) CHARACTER SET ascii, ans45 VARCHAR(10) CHARACTER SET ascii, ans46 VARCHAR(10) CHARACTER SET ascii, ans47 VARCHAR(10) CHARACTER SET ascii, ans48 VARCHAR(10) CHARACTER SET ascii,
  ans49 VARCHAR(10) CHARACTER SET ascii, ans50 VARCHAR(10) CHARACTER SET ascii, ans51 VARCHAR(10) CHARACTER SET ascii, ans52 VARCHAR(10) CHARACTER SET ascii, ans53 VARCHAR(10) CHARACTER SET ascii, ans54 VARCHAR(10) CHARACTER SET ascii,
  ans55 VARCHAR(10) CHARACTER SET ascii, ans56 VARCHAR(10) CHARACTER SET ascii, ans57 VARCHAR(10) CHARACTER SET ascii, ans58 VARCHAR(10) CHARACTER SET ascii, ans59 VARCHAR(10) CHARACTER SET ascii, ans60 VARCHAR(10) CHARACTER SET ascii,
  ans61 VARCHAR(10) CHARACTER SET ascii, ans62 VARCHAR(10) CHARACTER SET ascii, ans63 VARCHAR(10) CHARACTER SET ascii, ans64 VARCHAR(10) CHARACTER SET ascii, ans65 VARCHAR(10) CHARACTER SET ascii, ans66 VARCHAR(10) CHARACTER SET ascii,
  ans67 VARCHAR(10) CHARACTER SET ascii, ans68 VARCHAR(10) CHARACTER SET ascii, ans69 VARCHAR(10) CHARACTER SET ascii, ans70 VARCHAR(10) CHARACTER SET ascii, ans71 VARCHAR(10) CHARACTER SET ascii, ans72 VARCHAR(10) CHARACTER SET ascii,
  ans73 VARCHAR(10) CHARACTER SET ascii, ans74 VARCHAR(10) CHARACTER SET ascii, ans75 VARCHAR(10) CHARACTER SET ascii, ans76 VARCHAR(10) CHARACTER SET ascii, ans77 VARCHAR(10) CHARACTER SET ascii, ans78 VARCHAR(10) CHARACTER SET ascii,
  ans79 VARCHAR(10) CHARACTER SET ascii, ans80 VARCHAR(10) CHARACTER SET ascii, ans81 VARCHAR(10) CHARACTER SET ascii, ans82 VARCHAR(10) CHARACTER SET ascii, ans83 VARCHAR(10) CHARACTER SET ascii, ans84 VARCHAR(10) CHARACTER SET ascii,
  ans85 VARCHAR(10) CHARACTER SET ascii, ans86 VARCHAR(10) CHARACTER SET ascii, ans87 VARCHAR(10) CHARACTER SET ascii, ans88 VARCHAR(10) CHARACTER SET ascii, ans89 VARCHAR(10) CHARACTER SET ascii, ans90 VARCHAR(10) CHARACTER SET ascii,
  ans91 VARCHAR(10) CHARACTER SET ascii, ans92 VARCHAR(10) CHARACTER SET ascii, ans93 VARCHAR(10) CHARACTER SET ascii, ans94 VARCHAR(10) CHARACTER SET ascii, ans95 VARCHAR(10) CHARACTER SET ascii, ans96 VARCHAR(10) CHARACTER SET ascii,
  ans97 VARCHAR(10) CHARACTER SET ascii, ans98 VARCHAR(10) CHARACTER SET ascii, ans99 VARCHAR(10) CHARACTER SET ascii, ans100 VARCHAR(10) CHARACTER SET ascii, ans101 VARCHAR(10) CHARACTER SET ascii, ans102 VARCHAR(10) CHARACTER SET ascii,
  ans103 VARCHAR(10) CHARACTER SET ascii, ans104 VARCHAR(10) CHARACTER SET ascii, ans105 VARCHAR(10) CHARACTER SET ascii, ans106 VARCHAR(10) CHARACTER SET ascii, ans107 VARCHAR(10) CHARACTER SET ascii, ans108 VARCHAR(10) CHARACTER SET ascii,
  ans109 VARCHAR(10) CHARACTER SET ascii, ans110 VARCHAR(10) CHARACTER SET ascii, ans111 VARCHAR(10) CHARACTER SET ascii, ans112 VARCHAR(10) CHARACTER SET ascii, ans113 VARCHAR(10) CHARACTER SET ascii, ans114 VARCHAR(10) CHARACTER SET ascii,
  ans115 VARCHAR(10) CHARACTER SET ascii, ans116 VARCHAR(10) CHARACTER SET ascii, ans117 VARCHAR(10) CHARACTER SET ascii, ans118 VARCHAR(10) CHARACTER SET ascii, ans119 VARCHAR(10) CHARACTER SET ascii, ans120 VARCHAR(10) CHARACTER SET ascii,
  ans121 VARCHAR(10) CHARACTER SET ascii, ans122 VARCHAR(10) CHARACTER SET ascii, ans123 VARCHAR(10) CHARACTER SET ascii, ans124 VARCHAR(10) CHARACTER SET ascii, ans125 VARCHAR(10) CHARACTER SET ascii, ans126 VARCHAR(10) CHARACTER SET ascii,
  ans127 VARCHAR(10) CHARACTER SET ascii, ans128 VARCHAR(10) CHARACTER SET ascii, ans129 VARCHAR(10) CHARACTER SET ascii, ans130 VARCHAR(10) CHARACTER SET ascii, ans131 VARCHAR(10) CHARACTER SET ascii, ans132 VARCHAR(10) CHARACTER SET ascii,
  ans133 VARCHAR(10) CHARACTER SET ascii, ans134 VARCHAR(10) CHARACTER SET ascii, ans135 VARCHAR(10) CHARACTER SET ascii, ans136 VARCHAR(10) CHARACTER SET ascii, ans137 VARCHAR(10) CHARACTER SET ascii, ans138 VARCHAR(10) CHARACTER SET ascii,
  ans139 VARCHAR(10) CHARACTER SET ascii, ans140 VARCHAR(10) CHARACTER SET ascii, ans141 VARCHAR(10) CHARACTER SET ascii, ans142 VARCHAR(10) CHARACTER SET ascii, ans143 VARCHAR(10) CHARACTER SET ascii, ans144 VARCHAR(10) CHARACTER SET ascii,
  ans145 VARCHAR(10) CHARACTER SET ascii, ans146 VARCHAR(10) CHARACTER SET ascii, ans147 VARCHAR(10) CHARACTER SET ascii, ans148 VARCHAR(10) CHARACTER SET ascii, ans149 VARCHAR(10) CHARACTER SET ascii, ans150 VARCHAR(10) CHARACTER SET ascii,
  ans151 VARCHAR(10) CHARACTER SET ascii, ans152 VARCHAR(10) CHARACTER SET ascii, ans153 VARCHAR(10) CHARACTER SET ascii, ans154 VARCHAR(10) CHARACTER SET ascii, ans155 VARCHAR(10) CHARACTER SET ascii, ans156 VARCHAR(10) CHARACTER SET ascii,
  ans157 VARCHAR(10) CHARACTER SET ascii, ans158 VARCHAR(10) CHARACTER SET ascii, ans159 VARCHAR(10) CHARACTER SET ascii, ans160 VARCHAR(10) CHARACTER SET ascii, ans161 VARCHAR(10) CHARACTER SET ascii, ans162 VARCHAR(10) CHARACTER SET ascii,
  ans163 VARCHAR(10) CHARACTER SET ascii, ans164 VARCHAR(10) CHARACTER SET ascii, ans165 VARCHAR(10) CHARACTER SET ascii, ans166 VARCHAR(10) CHARACTER SET ascii, ans167 VARCHAR(10) CHARACTER SET ascii, ans168 VARCHAR(10) CHARACTER SET ascii,
  ans169 VARCHAR(10) CHARACTER SET ascii, ans170 VARCHAR(10) CHARACTER SET ascii, ans171 VARCHAR(10) CHARACTER SET ascii, ans172 VARCHAR(10) CHARACTER SET ascii, ans173 VARCHAR(10) CHARACTER SET ascii, ans174 VARCHAR(10) CHARACTER SET ascii,
  ans175 VARCHAR(10) CHARACTER SET ascii, ans176 VARCHAR(10) CHARACTER SET ascii, ans177 VARCHAR(10) CHARACTER SET ascii, ans178 VARCHAR(10) CHARACTER SET ascii, ans179 VARCHAR(10) CHARACTER SET ascii, ans180 VARCHAR(10) CHARACTER SET ascii,
  ans181 VARCHAR(10) CHARACTER SET ascii, ans182 VARCHAR(10) CHARACTER SET ascii, ans183 VARCHAR(10) CHARACTER SET ascii, ans184 VARCHAR(10) CHARACTER SET ascii, ans185 VARCHAR(10) CHARACTER SET ascii, ans186 VARCHAR(10) CHARACTER SET ascii,
  ans187 VARCHAR(10) CHARACTER SET ascii, ans188 VARCHAR(10) CHARACTER SET ascii, ans189 VARCHAR(10) CHARACTER SET ascii, ans190 VARCHAR(10) CHARACTER SET ascii, ans191 VARCHAR(10) CHARACTER SET ascii, ans192 VARCHAR(10) CHARACTER SET ascii,
  ans193 VARCHAR(10) CHARACTER SET ascii, ans194 VARCHAR(10) CHARACTER SET ascii, ans195 VARCHAR(10) CHARACTER SET ascii, ans196 VARCHAR(10) CHARACTER SET ascii, ans197 VARCHAR(10) CHARACTER SET ascii, ans198 VARCHAR(10) CHARACTER SET ascii,
  ans199 VARCHAR(10) CHARACTER SET ascii, ans200 VARCHAR(10) CHARACTER SET ascii, ans201 VARCHAR(10) CHARACTER SET ascii, ans202 VARCHAR(10) CHARACTER SET ascii, ans203 VARCHAR(10) CHARACTER SET ascii, ans204 VARCHAR(10) CHARACTER SET ascii,
  ans205 VARCHAR(10) CHARACTER SET ascii, ans206 VARCHAR(10) CHARACTER SET ascii, ans207 VARCHAR(10) CHARACTER SET ascii, ans208 VARCHAR(10) CHARACTER SET ascii, ans209 VARCHAR(10) CHARACTER SET ascii, ans210 VARCHAR(10) CHARACTER SET ascii,
  ans211 VARCHAR(10) CHARACTER SET ascii, ans212 VARCHAR(10) CHARACTER SET ascii, ans213 VARCHAR(10) CHARACTER SET ascii, ans214 VARCHAR(10) CHARACTER SET ascii, ans215 VARCHAR(10) CHARACTER SET ascii, ans216 VARCHAR(10) CHARACTER SET ascii,
  ans217 VARCHAR(10) CHARACTER SET ascii, ans218 VARCHAR(10) CHARACTER SET ascii, ans219 VARCHAR(10) CHARACTER SET ascii, ans220 VARCHAR(10) CHARACTER SET ascii, ans221 VARCHAR(10) CHARACTER SET ascii, ans222 VARCHAR(10) CHARACTER SET ascii,
  ans223 VARCHAR(10) CHARACTER SET ascii, ans224 VARCHAR(10) CHARACTER SET ascii, ans225 VARCHAR(10) CHARACTER SET ascii,
  centrecode VARCHAR(10), omr VARCHAR(10), batchcode VARCHAR(30),
  response_creator VARCHAR(100), response_createdon VARCHAR(30),
  final_flag VARCHAR(10), evaluate_flag VARCHAR(10),
  KEY (studentid, qpcode)
);
-- Bulk Import: the sheet rows of one upload (response_temp and exam_master on examinations).
CREATE TABLE IF NOT EXISTS response_temp (
  studentid VARCHAR(30), qpcode VARCHAR(20), name VARCHAR(100), dob VARCHAR(20), omrno VARCHAR(30),
  class VARCHAR(20), sitting VARCHAR(20), subject VARCHAR(50), qpset VARCHAR(10), cantevaluate VARCHAR(10),
  remarks VARCHAR(50), passrecord VARCHAR(10),
  ans1 VARCHAR(10) CHARACTER SET ascii, ans2 VARCHAR(10) CHARACTER SET ascii, ans3 VARCHAR(10) CHARACTER SET ascii, ans4 VARCHAR(10) CHARACTER SET ascii, ans5 VARCHAR(10) CHARACTER SET ascii, ans6 VARCHAR(10) CHARACTER SET ascii,
  ans7 VARCHAR(10) CHARACTER SET ascii, ans8 VARCHAR(10) CHARACTER SET ascii, ans9 VARCHAR(10) CHARACTER SET ascii, ans10 VARCHAR(10) CHARACTER SET ascii, ans11 VARCHAR(10) CHARACTER SET ascii, ans12 VARCHAR(10) CHARACTER SET ascii,
  ans13 VARCHAR(10) CHARACTER SET ascii, ans14 VARCHAR(10) CHARACTER SET ascii, ans15 VARCHAR(10) CHARACTER SET ascii, ans16 VARCHAR(10) CHARACTER SET ascii, ans17 VARCHAR(10) CHARACTER SET ascii, ans18 VARCHAR(10) CHARACTER SET ascii,
  ans19 VARCHAR(10) CHARACTER SET ascii, ans20 VARCHAR(10) CHARACTER SET ascii, ans21 VARCHAR(10) CHARACTER SET ascii, ans22 VARCHAR(10) CHARACTER SET ascii, ans23 VARCHAR(10) CHARACTER SET ascii, ans24 VARCHAR(10) CHARACTER SET ascii,
  ans25 VARCHAR(10) CHARACTER SET ascii, ans26 VARCHAR(10) CHARACTER SET ascii, ans27 VARCHAR(10) CHARACTER SET ascii, ans28 VARCHAR(10) CHARACTER SET ascii, ans29 VARCHAR(10) CHARACTER SET ascii, ans30 VARCHAR(10) CHARACTER SET ascii,
  ans31 VARCHAR(10) CHARACTER SET ascii, ans32 VARCHAR(10) CHARACTER SET ascii, ans33 VARCHAR(10) CHARACTER SET ascii, ans34 VARCHAR(10) CHARACTER SET ascii, ans35 VARCHAR(10) CHARACTER SET ascii, ans36 VARCHAR(10) CHARACTER SET ascii,
  ans37 VARCHAR(10) CHARACTER SET ascii, ans38 VARCHAR(10) CHARACTER SET ascii, ans39 VARCHAR(10) CHARACTER SET ascii, ans40 VARCHAR(10) CHARACTER SET ascii, ans41 VARCHAR(10) CHARACTER SET ascii, ans42 VARCHAR(10) CHARACTER SET ascii,
  ans43 VARCHAR(10) CHARACTER SET ascii, ans44 VARCHAR(10) CHARACTER SET ascii, ans45 VARCHAR(10) CHARACTER SET ascii, ans46 VARCHAR(10) CHARACTER SET ascii, ans47 VARCHAR(10) CHARACTER SET ascii, ans48 VARCHAR(10) CHARACTER SET ascii,
  ans49 VARCHAR(10) CHARACTER SET ascii, ans50 VARCHAR(10) CHARACTER SET ascii, ans51 VARCHAR(10) CHARACTER SET ascii, ans52 VARCHAR(10) CHARACTER SET ascii, ans53 VARCHAR(10) CHARACTER SET ascii, ans54 VARCHAR(10) CHARACTER SET ascii,
  ans55 VARCHAR(10) CHARACTER SET ascii, ans56 VARCHAR(10) CHARACTER SET ascii, ans57 VARCHAR(10) CHARACTER SET ascii, ans58 VARCHAR(10) CHARACTER SET ascii, ans59 VARCHAR(10) CHARACTER SET ascii, ans60 VARCHAR(10) CHARACTER SET ascii,
  ans61 VARCHAR(10) CHARACTER SET ascii, ans62 VARCHAR(10) CHARACTER SET ascii, ans63 VARCHAR(10) CHARACTER SET ascii, ans64 VARCHAR(10) CHARACTER SET ascii, ans65 VARCHAR(10) CHARACTER SET ascii, ans66 VARCHAR(10) CHARACTER SET ascii,
  ans67 VARCHAR(10) CHARACTER SET ascii, ans68 VARCHAR(10) CHARACTER SET ascii, ans69 VARCHAR(10) CHARACTER SET ascii, ans70 VARCHAR(10) CHARACTER SET ascii, ans71 VARCHAR(10) CHARACTER SET ascii, ans72 VARCHAR(10) CHARACTER SET ascii,
  ans73 VARCHAR(10) CHARACTER SET ascii, ans74 VARCHAR(10) CHARACTER SET ascii, ans75 VARCHAR(10) CHARACTER SET ascii, ans76 VARCHAR(10) CHARACTER SET ascii, ans77 VARCHAR(10) CHARACTER SET ascii, ans78 VARCHAR(10) CHARACTER SET ascii,
  ans79 VARCHAR(10) CHARACTER SET ascii, ans80 VARCHAR(10) CHARACTER SET ascii, ans81 VARCHAR(10) CHARACTER SET ascii, ans82 VARCHAR(10) CHARACTER SET ascii, ans83 VARCHAR(10) CHARACTER SET ascii, ans84 VARCHAR(10) CHARACTER SET ascii,
  ans85 VARCHAR(10) CHARACTER SET ascii, ans86 VARCHAR(10) CHARACTER SET ascii, ans87 VARCHAR(10) CHARACTER SET ascii, ans88 VARCHAR(10) CHARACTER SET ascii, ans89 VARCHAR(10) CHARACTER SET ascii, ans90 VARCHAR(10) CHARACTER SET ascii,
  ans91 VARCHAR(10) CHARACTER SET ascii, ans92 VARCHAR(10) CHARACTER SET ascii, ans93 VARCHAR(10) CHARACTER SET ascii, ans94 VARCHAR(10) CHARACTER SET ascii, ans95 VARCHAR(10) CHARACTER SET ascii, ans96 VARCHAR(10) CHARACTER SET ascii,
  ans97 VARCHAR(10) CHARACTER SET ascii, ans98 VARCHAR(10) CHARACTER SET ascii, ans99 VARCHAR(10) CHARACTER SET ascii, ans100 VARCHAR(10) CHARACTER SET ascii, ans101 VARCHAR(10) CHARACTER SET ascii, ans102 VARCHAR(10) CHARACTER SET ascii,
  ans103 VARCHAR(10) CHARACTER SET ascii, ans104 VARCHAR(10) CHARACTER SET ascii, ans105 VARCHAR(10) CHARACTER SET ascii, ans106 VARCHAR(10) CHARACTER SET ascii, ans107 VARCHAR(10) CHARACTER SET ascii, ans108 VARCHAR(10) CHARACTER SET ascii,
  ans109 VARCHAR(10) CHARACTER SET ascii, ans110 VARCHAR(10) CHARACTER SET ascii, ans111 VARCHAR(10) CHARACTER SET ascii, ans112 VARCHAR(10) CHARACTER SET ascii, ans113 VARCHAR(10) CHARACTER SET ascii, ans114 VARCHAR(10) CHARACTER SET ascii,
  ans115 VARCHAR(10) CHARACTER SET ascii, ans116 VARCHAR(10) CHARACTER SET ascii, ans117 VARCHAR(10) CHARACTER SET ascii, ans118 VARCHAR(10) CHARACTER SET ascii, ans119 VARCHAR(10) CHARACTER SET ascii, ans120 VARCHAR(10) CHARACTER SET ascii,
  ans121 VARCHAR(10) CHARACTER SET ascii, ans122 VARCHAR(10) CHARACTER SET ascii, ans123 VARCHAR(10) CHARACTER SET ascii, ans124 VARCHAR(10) CHARACTER SET ascii, ans125 VARCHAR(10) CHARACTER SET ascii, ans126 VARCHAR(10) CHARACTER SET ascii,
  ans127 VARCHAR(10) CHARACTER SET ascii, ans128 VARCHAR(10) CHARACTER SET ascii, ans129 VARCHAR(10) CHARACTER SET ascii, ans130 VARCHAR(10) CHARACTER SET ascii, ans131 VARCHAR(10) CHARACTER SET ascii, ans132 VARCHAR(10) CHARACTER SET ascii,
  ans133 VARCHAR(10) CHARACTER SET ascii, ans134 VARCHAR(10) CHARACTER SET ascii, ans135 VARCHAR(10) CHARACTER SET ascii, ans136 VARCHAR(10) CHARACTER SET ascii, ans137 VARCHAR(10) CHARACTER SET ascii, ans138 VARCHAR(10) CHARACTER SET ascii,
  ans139 VARCHAR(10) CHARACTER SET ascii, ans140 VARCHAR(10) CHARACTER SET ascii, ans141 VARCHAR(10) CHARACTER SET ascii, ans142 VARCHAR(10) CHARACTER SET ascii, ans143 VARCHAR(10) CHARACTER SET ascii, ans144 VARCHAR(10) CHARACTER SET ascii,
  ans145 VARCHAR(10) CHARACTER SET ascii, ans146 VARCHAR(10) CHARACTER SET ascii, ans147 VARCHAR(10) CHARACTER SET ascii, ans148 VARCHAR(10) CHARACTER SET ascii, ans149 VARCHAR(10) CHARACTER SET ascii, ans150 VARCHAR(10) CHARACTER SET ascii,
  ans151 VARCHAR(10) CHARACTER SET ascii, ans152 VARCHAR(10) CHARACTER SET ascii, ans153 VARCHAR(10) CHARACTER SET ascii, ans154 VARCHAR(10) CHARACTER SET ascii, ans155 VARCHAR(10) CHARACTER SET ascii, ans156 VARCHAR(10) CHARACTER SET ascii,
  ans157 VARCHAR(10) CHARACTER SET ascii, ans158 VARCHAR(10) CHARACTER SET ascii, ans159 VARCHAR(10) CHARACTER SET ascii, ans160 VARCHAR(10) CHARACTER SET ascii, ans161 VARCHAR(10) CHARACTER SET ascii, ans162 VARCHAR(10) CHARACTER SET ascii,
  ans163 VARCHAR(10) CHARACTER SET ascii, ans164 VARCHAR(10) CHARACTER SET ascii, ans165 VARCHAR(10) CHARACTER SET ascii, ans166 VARCHAR(10) CHARACTER SET ascii, ans167 VARCHAR(10) CHARACTER SET ascii, ans168 VARCHAR(10) CHARACTER SET ascii,
  ans169 VARCHAR(10) CHARACTER SET ascii, ans170 VARCHAR(10) CHARACTER SET ascii, ans171 VARCHAR(10) CHARACTER SET ascii, ans172 VARCHAR(10) CHARACTER SET ascii, ans173 VARCHAR(10) CHARACTER SET ascii, ans174 VARCHAR(10) CHARACTER SET ascii,
  ans175 VARCHAR(10) CHARACTER SET ascii, ans176 VARCHAR(10) CHARACTER SET ascii, ans177 VARCHAR(10) CHARACTER SET ascii, ans178 VARCHAR(10) CHARACTER SET ascii, ans179 VARCHAR(10) CHARACTER SET ascii, ans180 VARCHAR(10) CHARACTER SET ascii,
  ans181 VARCHAR(10) CHARACTER SET ascii, ans182 VARCHAR(10) CHARACTER SET ascii, ans183 VARCHAR(10) CHARACTER SET ascii, ans184 VARCHAR(10) CHARACTER SET ascii, ans185 VARCHAR(10) CHARACTER SET ascii, ans186 VARCHAR(10) CHARACTER SET ascii,
  ans187 VARCHAR(10) CHARACTER SET ascii, ans188 VARCHAR(10) CHARACTER SET ascii, ans189 VARCHAR(10) CHARACTER SET ascii, ans190 VARCHAR(10) CHARACTER SET ascii, ans191 VARCHAR(10) CHARACTER SET ascii, ans192 VARCHAR(10) CHARACTER SET ascii,
  ans193 VARCHAR(10) CHARACTER SET ascii, ans194 VARCHAR(10) CHARACTER SET ascii, ans195 VARCHAR(10) CHARACTER SET ascii, ans196 VARCHAR(10) CHARACTER SET ascii, ans197 VARCHAR(10) CHARACTER SET ascii, ans198 VARCHAR(10) CHARACTER SET ascii,
  ans199 VARCHAR(10) CHARACTER SET ascii, ans200 VARCHAR(10) CHARACTER SET ascii, ans201 VARCHAR(10) CHARACTER SET ascii, ans202 VARCHAR(10) CHARACTER SET ascii, ans203 VARCHAR(10) CHARACTER SET ascii, ans204 VARCHAR(10) CHARACTER SET ascii,
  ans205 VARCHAR(10) CHARACTER SET ascii, ans206 VARCHAR(10) CHARACTER SET ascii, ans207 VARCHAR(10) CHARACTER SET ascii, ans208 VARCHAR(10) CHARACTER SET ascii, ans209 VARCHAR(10) CHARACTER SET ascii, ans210 VARCHAR(10) CHARACTER SET ascii,
  ans211 VARCHAR(10) CHARACTER SET ascii, ans212 VARCHAR(10) CHARACTER SET ascii, ans213 VARCHAR(10) CHARACTER SET ascii, ans214 VARCHAR(10) CHARACTER SET ascii, ans215 VARCHAR(10) CHARACTER SET ascii, ans216 VARCHAR(10) CHARACTER SET ascii,
  ans217 VARCHAR(10) CHARACTER SET ascii, ans218 VARCHAR(10) CHARACTER SET ascii, ans219 VARCHAR(10) CHARACTER SET ascii, ans220 VARCHAR(10) CHARACTER SET ascii, ans221 VARCHAR(10) CHARACTER SET ascii, ans222 VARCHAR(10) CHARACTER SET ascii,
  ans223 VARCHAR(10) CHARACTER SET ascii, ans224 VARCHAR(10) CHARACTER SET ascii, ans225 VARCHAR(10) CHARACTER SET ascii,
  centrecode VARCHAR(10), response_creator VARCHAR(100), response_createdon VARCHAR(30), statusflag VARCHAR(50)
);
CREATE TABLE IF NOT EXISTS exam_master (studentid VARCHAR(30), qpcode VARCHAR(20));
-- What evaluation found wrong in an upload (EE_showError lists them).
CREATE TABLE IF NOT EXISTS uploaderrors (
  usr VARCHAR(100), studentid VARCHAR(30), qpcode VARCHAR(20), error VARCHAR(100)
);
-- Evaluation, per question and per student and subject.
CREATE TABLE IF NOT EXISTS newreport2 (
  studentid VARCHAR(30) NOT NULL, qpcode VARCHAR(20) NOT NULL, qno INT NOT NULL, subject VARCHAR(50),
  ans VARCHAR(10), cans VARCHAR(20), mark DECIMAL(8,2), concept VARCHAR(30),
  PRIMARY KEY (studentid, qpcode, qno)
);
CREATE TABLE IF NOT EXISTS performancetab61 (
  qpcode VARCHAR(20) NOT NULL, qplink VARCHAR(20) NOT NULL, studentid VARCHAR(30) NOT NULL, subject VARCHAR(50) NOT NULL,
  centre VARCHAR(10), batchlot VARCHAR(30), marks DECIMAL(8,2), maxmarks DECIMAL(8,2), ranks INT,
  final_flag VARCHAR(10), evaluatedon DATETIME DEFAULT CURRENT_TIMESTAMP,
  PRIMARY KEY (qplink, studentid, subject)
);
CREATE OR REPLACE VIEW testreport AS
  SELECT p.studentid, p.qplink AS qpcode, p.centre, p.batchlot, p.subject, p.marks, p.maxmarks, p.ranks, p.final_flag FROM performancetab61 p;
CREATE OR REPLACE VIEW cpi_eval_v2 AS
  SELECT n.studentid, n.qpcode AS qplink, n.subject, r.centrecode, r.batchcode, n.qno, n.mark, n.concept
  FROM newreport2 n JOIN response r ON r.studentid = n.studentid AND r.qpcode = n.qpcode;

-- Evaluates the responses of a set (qp, a prefix) or of an uploader (usr); again = 1 evaluates
-- those already evaluated as well. A blank answer scores 0, a right one the correct marks and a
-- wrong one the wrong marks of its range; absentees are left out.
DELIMITER //
CREATE OR REPLACE PROCEDURE ee_evaluate(IN qp VARCHAR(20), IN usr VARCHAR(100), IN again INT)
BEGIN
  DROP TEMPORARY TABLE IF EXISTS ev;
  CREATE TEMPORARY TABLE ev AS SELECT r.studentid, r.qpcode FROM response r
    WHERE (qp IS NULL OR r.qpcode LIKE CONCAT(qp, '%')) AND (usr IS NULL OR r.response_creator = usr)
      AND (again = 1 OR r.evaluate_flag IS NULL) AND IFNULL(r.remarks, '') <> 'ABSENT';
  UPDATE response r JOIN ev ON ev.studentid = r.studentid AND ev.qpcode = r.qpcode
    JOIN batchassociation b ON b.eno = r.studentid SET r.batchcode = b.batchcode WHERE r.batchcode IS NULL;
  DELETE n FROM newreport2 n JOIN ev ON ev.studentid = n.studentid AND ev.qpcode = n.qpcode;
  INSERT INTO newreport2 (studentid, qpcode, qno, subject, ans, cans, mark, concept)
  SELECT x.studentid, x.qpcode, x.qno, x.subject, x.ans, x.cans,
         CASE WHEN IFNULL(x.ans, '') = '' THEN 0 WHEN x.ans = x.cans THEN x.cm ELSE x.wm END, x.concept
  FROM (SELECT r.studentid, r.qpcode, s.n AS qno, SUBSTRING_INDEX(m.group1, '-', 1) AS subject,
               ELT(s.n, r.ans1, r.ans2, r.ans3, r.ans4, r.ans5, r.ans6, r.ans7, r.ans8, r.ans9, r.ans10, r.ans11, r.ans12, r.ans13, r.ans14, r.ans15, r.ans16, r.ans17, r.ans18, r.ans19, r.ans20, r.ans21, r.ans22, r.ans23, r.ans24, r.ans25, r.ans26, r.ans27, r.ans28, r.ans29, r.ans30, r.ans31, r.ans32, r.ans33, r.ans34, r.ans35, r.ans36, r.ans37, r.ans38, r.ans39, r.ans40, r.ans41, r.ans42, r.ans43, r.ans44, r.ans45, r.ans46, r.ans47, r.ans48, r.ans49, r.ans50, r.ans51, r.ans52, r.ans53, r.ans54, r.ans55, r.ans56, r.ans57, r.ans58, r.ans59, r.ans60, r.ans61, r.ans62, r.ans63, r.ans64, r.ans65, r.ans66, r.ans67, r.ans68, r.ans69, r.ans70, r.ans71, r.ans72, r.ans73, r.ans74, r.ans75, r.ans76, r.ans77, r.ans78, r.ans79, r.ans80, r.ans81, r.ans82, r.ans83, r.ans84, r.ans85, r.ans86, r.ans87, r.ans88, r.ans89, r.ans90, r.ans91, r.ans92, r.ans93, r.ans94, r.ans95, r.ans96, r.ans97, r.ans98, r.ans99, r.ans100, r.ans101, r.ans102, r.ans103, r.ans104, r.ans105, r.ans106, r.ans107, r.ans108, r.ans109, r.ans110, r.ans111, r.ans112, r.ans113, r.ans114, r.ans115, r.ans116, r.ans117, r.ans118, r.ans119, r.ans120, r.ans121, r.ans122, r.ans123, r.ans124, r.ans125, r.ans126, r.ans127, r.ans128, r.ans129, r.ans130, r.ans131, r.ans132, r.ans133, r.ans134, r.ans135, r.ans136, r.ans137, r.ans138, r.ans139, r.ans140, r.ans141, r.ans142, r.ans143, r.ans144, r.ans145, r.ans146, r.ans147, r.ans148, r.ans149, r.ans150, r.ans151, r.ans152, r.ans153, r.ans154, r.ans155, r.ans156, r.ans157, r.ans158, r.ans159, r.ans160, r.ans161, r.ans162, r.ans163, r.ans164, r.ans165, r.ans166, r.ans167, r.ans168, r.ans169, r.ans170, r.ans171, r.ans172, r.ans173, r.ans174, r.ans175, r.ans176, r.ans177, r.ans178, r.ans179, r.ans180, r.ans181, r.ans182, r.ans183, r.ans184, r.ans185, r.ans186, r.ans187, r.ans188, r.ans189, r.ans190, r.ans191, r.ans192, r.ans193, r.ans194, r.ans195, r.ans196, r.ans197, r.ans198, r.ans199, r.ans200, r.ans201, r.ans202, r.ans203, r.ans204, r.ans205, r.ans206, r.ans207, r.ans208, r.ans209, r.ans210, r.ans211, r.ans212, r.ans213, r.ans214, r.ans215, r.ans216, r.ans217, r.ans218, r.ans219, r.ans220, r.ans221, r.ans222, r.ans223, r.ans224, r.ans225) AS ans, c.cans,
               CAST(SUBSTRING_INDEX(m.correctmarks, ',', 1) AS DECIMAL(8,2)) AS cm,
               CAST(SUBSTRING_INDEX(m.wrongmarks, ',', 1) AS DECIMAL(8,2)) AS wm, co.cons AS concept
        FROM response r JOIN ev ON ev.studentid = r.studentid AND ev.qpcode = r.qpcode
        JOIN markingscheme m ON m.qpcode = r.qpcode JOIN seq s ON s.n BETWEEN m.fromqn AND m.toqn
        LEFT JOIN correctanswers c ON c.qpcode = r.qpcode AND c.qno = s.n
        LEFT JOIN conceptcodes co ON co.qpcode = r.qpcode AND co.qno = s.n) x;
  DELETE p FROM performancetab61 p JOIN ev ON ev.studentid = p.studentid AND ev.qpcode = p.qplink;
  INSERT INTO performancetab61 (qpcode, qplink, studentid, subject, centre, batchlot, marks, maxmarks)
  SELECT LEFT(n.qpcode, 6), n.qpcode, n.studentid, n.subject, r.centrecode, r.batchcode, SUM(n.mark), v.maxmarks
  FROM newreport2 n JOIN ev ON ev.studentid = n.studentid AND ev.qpcode = n.qpcode
  JOIN response r ON r.studentid = n.studentid AND r.qpcode = n.qpcode
  LEFT JOIN markingscheme_maxmarksv v ON v.qpcode = n.qpcode AND v.subject = n.subject
  GROUP BY n.qpcode, n.studentid, n.subject, r.centrecode, r.batchcode, v.maxmarks;
  UPDATE response r JOIN ev ON ev.studentid = r.studentid AND ev.qpcode = r.qpcode SET r.evaluate_flag = 'Y';
END//
DELIMITER ;

-- The result code the evaluating screens read: E5/E6 when a set has no marking scheme or key,
-- W1 when it has no concept codes, else the number of responses evaluated.
DELIMITER //
CREATE OR REPLACE PROCEDURE ee_evalresult(IN qp VARCHAR(20), IN usr VARCHAR(100), IN again INT)
BEGIN
  DECLARE code VARCHAR(20) DEFAULT NULL;
  SELECT CASE WHEN SUM(NOT EXISTS (SELECT 1 FROM markingscheme m WHERE m.qpcode = q.qpcode)) > 0 THEN 'E5'
              WHEN SUM(NOT EXISTS (SELECT 1 FROM correctanswers c WHERE c.qpcode = q.qpcode AND c.cans <> '')) > 0 THEN 'E6'
              WHEN SUM(NOT EXISTS (SELECT 1 FROM conceptcodes c WHERE c.qpcode = q.qpcode AND c.cons <> '')) > 0 THEN 'W1' END
    INTO code
  FROM (SELECT DISTINCT r.qpcode FROM response r WHERE (qp IS NULL OR r.qpcode LIKE CONCAT(qp, '%'))
        AND (usr IS NULL OR r.response_creator = usr) AND (again = 1 OR r.evaluate_flag IS NULL)) q;
  IF code IS NULL OR code = 'W1' THEN
    CALL ee_evaluate(qp, usr, again);
  END IF;
  SELECT IFNULL(code, (SELECT COUNT(*) FROM ev)) AS result;
END//
DELIMITER ;

CREATE OR REPLACE PROCEDURE spevaluationuser(IN userid VARCHAR(100))
  CALL ee_evaluate(NULL, userid, 0);

CREATE OR REPLACE PROCEDURE EE_reevaluate(IN qpr VARCHAR(20), IN `user` VARCHAR(100), IN qpc VARCHAR(20))
  CALL ee_evalresult(IFNULL(qpr, qpc), NULL, 1);
CREATE OR REPLACE PROCEDURE EE_reevaluate08(IN qpr VARCHAR(20), IN `user` VARCHAR(100))
  CALL ee_evalresult(qpr, NULL, 1);
-- ...P: re-evaluate and publish the set's results ('P1').
DELIMITER //
CREATE OR REPLACE PROCEDURE EE_reevaluateP(IN qpr VARCHAR(20), IN `user` VARCHAR(100))
BEGIN
  CALL ee_evaluate(qpr, NULL, 1);
  INSERT INTO publishedqp (qpcode, centrecode, publisher) SELECT DISTINCT r.qpcode, r.centrecode, `user` FROM response r WHERE r.qpcode LIKE CONCAT(qpr, '%');
  SELECT 'P1' AS result;
END//
DELIMITER ;
CREATE OR REPLACE PROCEDURE EE_reevaluate08P(IN qpr VARCHAR(20), IN `user` VARCHAR(100))
  CALL EE_reevaluateP(qpr, `user`);

-- Bulk Import: eexam15.responset holds the uploaded sheets, the uploader's key in usr.
CREATE OR REPLACE PROCEDURE EE_uploadcheck(IN `user` VARCHAR(100))
  SELECT COUNT(*) AS pending FROM eexam15.responset t WHERE t.usr = TRIM(SUBSTRING_INDEX(`user`, '-', 1));

CREATE OR REPLACE PROCEDURE EE_showError(IN `user` VARCHAR(100))
  SELECT e.studentid, e.qpcode, e.error FROM uploaderrors e WHERE e.usr = TRIM(SUBSTRING_INDEX(`user`, '-', 1));

-- Checks the user's uploaded rows (E1 duplicates, E2 set code not 'XXyyyy.N', E3 no such paper,
-- E4 unknown student, E5/E6 no marking scheme or key), then moves them into response and evaluates.
DELIMITER //
CREATE OR REPLACE PROCEDURE EE_responsecheck(IN `user` VARCHAR(100))
BEGIN
  DECLARE u VARCHAR(100) DEFAULT TRIM(SUBSTRING_INDEX(`user`, '-', 1));
  DECLARE code VARCHAR(10) DEFAULT NULL;
  DELETE FROM uploaderrors WHERE usr = u;
  INSERT INTO uploaderrors SELECT u, t.studentid, t.qpcode, 'E1 duplicate' FROM eexam15.responset t
    WHERE t.usr = u GROUP BY t.studentid, t.qpcode HAVING COUNT(*) > 1;
  INSERT INTO uploaderrors SELECT u, t.studentid, t.qpcode, 'E2 qpcode format' FROM eexam15.responset t
    WHERE t.usr = u AND t.qpcode NOT LIKE '______._';
  INSERT INTO uploaderrors SELECT u, t.studentid, t.qpcode, 'E3 invalid qpcode' FROM eexam15.responset t
    WHERE t.usr = u AND NOT EXISTS (SELECT 1 FROM papercodes p WHERE p.qpcode = LEFT(t.qpcode, 6));
  INSERT INTO uploaderrors SELECT u, t.studentid, t.qpcode, 'E4 studentid' FROM eexam15.responset t
    WHERE t.usr = u AND NOT EXISTS (SELECT 1 FROM batchassociation b WHERE b.eno = t.studentid);
  INSERT INTO uploaderrors SELECT DISTINCT u, NULL, t.qpcode, 'E5 marking scheme' FROM eexam15.responset t
    WHERE t.usr = u AND NOT EXISTS (SELECT 1 FROM markingscheme m WHERE m.qpcode = t.qpcode);
  INSERT INTO uploaderrors SELECT DISTINCT u, NULL, t.qpcode, 'E6 correct answers' FROM eexam15.responset t
    WHERE t.usr = u AND NOT EXISTS (SELECT 1 FROM correctanswers c WHERE c.qpcode = t.qpcode AND c.cans <> '');
  SELECT LEFT(MIN(e.error), 2) INTO code FROM uploaderrors e WHERE e.usr = u;
  IF code IS NOT NULL THEN
    SELECT code AS result;
  ELSE
    DELETE r FROM response r JOIN eexam15.responset t ON t.studentid = r.studentid AND t.qpcode = r.qpcode WHERE t.usr = u;
    INSERT INTO response (studentid, qpcode, name, dob, omrno, class, sitting, subject, qpset, cantevaluate, remarks, passrecord,
      ans1, ans2, ans3, ans4, ans5, ans6, ans7, ans8, ans9, ans10, ans11, ans12, ans13, ans14, ans15, ans16, ans17, ans18, ans19, ans20, ans21, ans22, ans23, ans24, ans25, ans26, ans27, ans28, ans29, ans30, ans31, ans32, ans33, ans34, ans35, ans36, ans37, ans38, ans39, ans40, ans41, ans42, ans43, ans44, ans45, ans46, ans47, ans48, ans49, ans50, ans51, ans52, ans53, ans54, ans55, ans56, ans57, ans58, ans59, ans60, ans61, ans62, ans63, ans64, ans65, ans66, ans67, ans68, ans69, ans70, ans71, ans72, ans73, ans74, ans75, ans76, ans77, ans78, ans79, ans80, ans81, ans82, ans83, ans84, ans85, ans86, ans87, ans88, ans89, ans90, ans91, ans92, ans93, ans94, ans95, ans96, ans97, ans98, ans99, ans100, ans101, ans102, ans103, ans104, ans105, ans106, ans107, ans108, ans109, ans110, ans111, ans112, ans113, ans114, ans115, ans116, ans117, ans118, ans119, ans120, ans121, ans122, ans123, ans124, ans125, ans126, ans127, ans128, ans129, ans130, ans131, ans132, ans133, ans134, ans135, ans136, ans137, ans138, ans139, ans140, ans141, ans142, ans143, ans144, ans145, ans146, ans147, ans148, ans149, ans150, ans151, ans152, ans153, ans154, ans155, ans156, ans157, ans158, ans159, ans160, ans161, ans162, ans163, ans164, ans165, ans166, ans167, ans168, ans169, ans170, ans171, ans172, ans173, ans174, ans175, ans176, ans177, ans178, ans179, ans180, ans181, ans182, ans183, ans184, ans185, ans186, ans187, ans188, ans189, ans190, ans191, ans192, ans193, ans194, ans195, ans196, ans197, ans198, ans199, ans200, ans201, ans202, ans203, ans204, ans205, ans206, ans207, ans208, ans209, ans210, ans211, ans212, ans213, ans214, ans215, ans216, ans217, ans218, ans219, ans220, ans221, ans222, ans223, ans224, ans225, centrecode, omr, response_creator, response_createdon)
    SELECT studentid, qpcode, name, dob, omrno, class, sitting, subject, qpset, cantevaluate, remarks, 0,
      ans1, ans2, ans3, ans4, ans5, ans6, ans7, ans8, ans9, ans10, ans11, ans12, ans13, ans14, ans15, ans16, ans17, ans18, ans19, ans20, ans21, ans22, ans23, ans24, ans25, ans26, ans27, ans28, ans29, ans30, ans31, ans32, ans33, ans34, ans35, ans36, ans37, ans38, ans39, ans40, ans41, ans42, ans43, ans44, ans45, ans46, ans47, ans48, ans49, ans50, ans51, ans52, ans53, ans54, ans55, ans56, ans57, ans58, ans59, ans60, ans61, ans62, ans63, ans64, ans65, ans66, ans67, ans68, ans69, ans70, ans71, ans72, ans73, ans74, ans75, ans76, ans77, ans78, ans79, ans80, ans81, ans82, ans83, ans84, ans85, ans86, ans87, ans88, ans89, ans90, ans91, ans92, ans93, ans94, ans95, ans96, ans97, ans98, ans99, ans100, ans101, ans102, ans103, ans104, ans105, ans106, ans107, ans108, ans109, ans110, ans111, ans112, ans113, ans114, ans115, ans116, ans117, ans118, ans119, ans120, ans121, ans122, ans123, ans124, ans125, ans126, ans127, ans128, ans129, ans130, ans131, ans132, ans133, ans134, ans135, ans136, ans137, ans138, ans139, ans140, ans141, ans142, ans143, ans144, ans145, ans146, ans147, ans148, ans149, ans150, ans151, ans152, ans153, ans154, ans155, ans156, ans157, ans158, ans159, ans160, ans161, ans162, ans163, ans164, ans165, ans166, ans167, ans168, ans169, ans170, ans171, ans172, ans173, ans174, ans175, ans176, ans177, ans178, ans179, ans180, ans181, ans182, ans183, ans184, ans185, ans186, ans187, ans188, ans189, ans190, ans191, ans192, ans193, ans194, ans195, ans196, ans197, ans198, ans199, ans200, ans201, ans202, ans203, ans204, ans205, ans206, ans207, ans208, ans209, ans210, ans211, ans212, ans213, ans214, ans215, ans216, ans217, ans218, ans219, ans220, ans221, ans222, ans223, ans224, ans225, centrecode, 'Yes', `user`, DATE_FORMAT(NOW(), '%Y-%m-%d %H:%i')
    FROM eexam15.responset t WHERE t.usr = u;
    DELETE FROM eexam15.responset WHERE usr = u;
    CALL ee_evalresult(NULL, `user`, 0);
  END IF;
END//
DELIMITER ;
DELIMITER //
CREATE OR REPLACE PROCEDURE EE_responsecheckP(IN `user` VARCHAR(100))
BEGIN
  CALL EE_responsecheck(`user`);
  INSERT INTO publishedqp (qpcode, centrecode, publisher) SELECT DISTINCT r.qpcode, r.centrecode, `user` FROM response r
    WHERE r.response_creator = `user` AND r.evaluate_flag = 'Y';
  SELECT 'publishqp' AS result;
END//
DELIMITER ;

-- response_temp rows whose student or set is unknown get a statusflag (Bulk Import lists them).
CREATE OR REPLACE PROCEDURE check_temp1()
  UPDATE response_temp t SET t.statusflag = CASE
    WHEN NOT EXISTS (SELECT 1 FROM batchassociation b WHERE b.eno = t.studentid) THEN 'Invalid studentid'
    WHEN NOT EXISTS (SELECT 1 FROM papercodes p WHERE p.qpcode = LEFT(t.qpcode, 6)) THEN 'Invalid qpcode' END;

-- Responses already on the server for a student's set.
CREATE OR REPLACE FUNCTION checkrec(studentid VARCHAR(30), qpcode VARCHAR(20), centre VARCHAR(10)) RETURNS INT
  RETURN (SELECT COUNT(*) FROM response r WHERE r.studentid = studentid AND r.qpcode = qpcode);
CREATE OR REPLACE FUNCTION checkrec2(studentid VARCHAR(30), qpcode VARCHAR(20), centre VARCHAR(10)) RETURNS INT
  RETURN (SELECT COUNT(*) FROM response r WHERE r.studentid = studentid AND r.qpcode = qpcode AND r.centrecode = centre);

-- Responses of the user not yet evaluated or finalised (export1 deletes them before a new import).
CREATE OR REPLACE PROCEDURE previous_pending(IN markingcreator VARCHAR(100))
  SELECT COUNT(*) FROM response r WHERE (r.final_flag IS NULL OR r.evaluate_flag IS NULL) AND r.response_creator = markingcreator;

CREATE OR REPLACE PROCEDURE EE_getresponse(IN centres VARCHAR(400), IN qpc VARCHAR(20), IN eno VARCHAR(30), IN `user` VARCHAR(100))
  SELECT r.* FROM response r
  WHERE (IFNULL(centres, '') = '' OR FIND_IN_SET(r.centrecode, centres) > 0)
    AND (qpc IS NULL OR r.qpcode LIKE CONCAT(qpc, '%')) AND (eno IS NULL OR r.studentid = eno);

CREATE OR REPLACE PROCEDURE fn_enobatch(IN eno VARCHAR(30), IN centre VARCHAR(10))
  SELECT b.batchcode FROM batchassociation b WHERE b.eno = eno AND b.cstudy = centre;

-- The batches of centres ('08', '08,11' or quoted codes).
CREATE OR REPLACE PROCEDURE fn_bcodes(IN centres VARCHAR(400))
  SELECT DISTINCT b.batchcode FROM batchassociation b
  WHERE FIND_IN_SET(b.cstudy, REPLACE(REPLACE(centres, '''', ''), ' ', '')) > 0 ORDER BY b.batchcode;

CREATE OR REPLACE PROCEDURE fn_blot(IN centre VARCHAR(10), IN qpcode VARCHAR(20))
  SELECT s.batchlot FROM testschedules s WHERE s.centrecode = centre AND s.qpcode = LEFT(qpcode, 6);

CREATE OR REPLACE PROCEDURE fn_blot_bcode(IN centre VARCHAR(10), IN blot VARCHAR(50), IN bcode VARCHAR(50))
  SELECT l.batchlot, l.batchcode FROM batchlots l WHERE l.centrecode = centre AND l.batchlot = IFNULL(blot, bcode) ORDER BY l.batchcode;

-- Publishing and the web test (export1 after evaluation).
CREATE TABLE IF NOT EXISTS publishedqp (
  qpcode VARCHAR(20), centrecode VARCHAR(10), batchcode VARCHAR(30), publisher VARCHAR(100), publishedon DATETIME DEFAULT CURRENT_TIMESTAMP
);
CREATE TABLE IF NOT EXISTS webtest (
  qpcode VARCHAR(20), centrecode VARCHAR(10), response_creator VARCHAR(100), createdon DATETIME DEFAULT CURRENT_TIMESTAMP
);
CREATE TABLE IF NOT EXISTS sendmailrequest (
  centrecode VARCHAR(10), userid VARCHAR(100), batchcode VARCHAR(30), qpcode VARCHAR(20), studentid VARCHAR(30), pstatus VARCHAR(20),
  requestedon DATETIME DEFAULT CURRENT_TIMESTAMP
);
CREATE OR REPLACE PROCEDURE spexam_publish1(IN bcodes VARCHAR(4000), IN qpcodes VARCHAR(400))
  INSERT INTO publishedqp (qpcode, centrecode, batchcode)
  SELECT DISTINCT r.qpcode, r.centrecode, r.batchcode FROM response r
  WHERE FIND_IN_SET(r.qpcode, REPLACE(qpcodes, '''', '')) > 0 AND FIND_IN_SET(r.batchcode, REPLACE(bcodes, '''', '')) > 0;
CREATE OR REPLACE PROCEDURE publish_qp(IN centrecode VARCHAR(10), IN qpcode VARCHAR(20), IN response_creator VARCHAR(100))
  INSERT INTO publishedqp (qpcode, centrecode, publisher) VALUES (qpcode, centrecode, response_creator);
CREATE OR REPLACE PROCEDURE insert_webtest(IN centrecode VARCHAR(10), IN qpcode VARCHAR(20), IN response_creator VARCHAR(100))
  INSERT INTO webtest (qpcode, centrecode, response_creator) VALUES (qpcode, centrecode, response_creator);
CREATE OR REPLACE PROCEDURE insert_sendmailrequest(IN centrecode VARCHAR(10), IN userid VARCHAR(100), IN batchcode VARCHAR(30),
  IN qpcode VARCHAR(20), IN studentid VARCHAR(30), IN pstatus VARCHAR(20))
  INSERT INTO sendmailrequest (centrecode, userid, batchcode, qpcode, studentid, pstatus) VALUES (centrecode, userid, batchcode, qpcode, studentid, pstatus);

-- Absentees: the scheduled batches' students with no response get an 'ABSENT' response.
CREATE OR REPLACE PROCEDURE mark_absentee2(IN centrecode VARCHAR(10), IN qpcode VARCHAR(20), IN response_creator VARCHAR(100))
  INSERT INTO response (studentid, qpcode, remarks, centrecode, batchcode, response_creator, response_createdon, evaluate_flag)
  SELECT b.eno, qpcode, 'ABSENT', centrecode, b.batchcode, response_creator, DATE_FORMAT(NOW(), '%Y-%m-%d %H:%i'), 'Y'
  FROM batchassociation b JOIN batchlots l ON l.batchcode = b.batchcode AND l.centrecode = centrecode
  JOIN testschedules s ON s.batchlot = l.batchlot AND s.centrecode = centrecode AND s.qpcode = LEFT(qpcode, 6)
  WHERE b.cstudy = centrecode AND NOT EXISTS (SELECT 1 FROM response r WHERE r.studentid = b.eno AND r.qpcode LIKE CONCAT(LEFT(qpcode, 6), '%'));

-- Finalise: a paper's evaluated results become final (the five procedures split the centres
-- 00-18, 19-40, 41-60, 61-72 and above), and the exam records who finalised it.
DELIMITER //
CREATE OR REPLACE PROCEDURE ee_finalise(IN creator VARCHAR(100), IN qpcode VARCHAR(20), IN lo VARCHAR(10), IN hi VARCHAR(10))
BEGIN
  UPDATE response r SET r.final_flag = 'Y'
    WHERE r.qpcode LIKE CONCAT(LEFT(qpcode, 6), '%') AND r.evaluate_flag = 'Y' AND r.centrecode BETWEEN lo AND hi;
  UPDATE performancetab61 p SET p.final_flag = 'Y' WHERE p.qpcode = LEFT(qpcode, 6) AND p.centre BETWEEN lo AND hi;
  UPDATE examtable e SET e.finalised = creator WHERE e.qpcode = LEFT(qpcode, 6);
END//
DELIMITER ;
CREATE OR REPLACE PROCEDURE finaliseQP1(IN creator VARCHAR(100), IN qpcode VARCHAR(20)) CALL ee_finalise(creator, qpcode, '00', '18');
CREATE OR REPLACE PROCEDURE finaliseQP2(IN creator VARCHAR(100), IN qpcode VARCHAR(20)) CALL ee_finalise(creator, qpcode, '19', '40');
CREATE OR REPLACE PROCEDURE finaliseQP3(IN creator VARCHAR(100), IN qpcode VARCHAR(20)) CALL ee_finalise(creator, qpcode, '41', '60');
CREATE OR REPLACE PROCEDURE finaliseQP4(IN creator VARCHAR(100), IN qpcode VARCHAR(20)) CALL ee_finalise(creator, qpcode, '61', '72');
CREATE OR REPLACE PROCEDURE finaliseQP5(IN creator VARCHAR(100), IN qpcode VARCHAR(20)) CALL ee_finalise(creator, qpcode, '73', 'ZZ');
CREATE OR REPLACE PROCEDURE finalise3(IN centrecode VARCHAR(10), IN qpcode VARCHAR(20))
  CALL ee_finalise(NULL, qpcode, centrecode, centrecode);

CREATE OR REPLACE PROCEDURE fn_finalised1(IN qpcode VARCHAR(20), IN centre VARCHAR(10))
  SELECT DISTINCT p.studentid FROM performancetab61 p WHERE p.qpcode = LEFT(qpcode, 6) AND p.centre = centre AND p.final_flag = 'Y';

CREATE OR REPLACE VIEW estatusv3 AS
  SELECT r.qpcode, r.centrecode, COUNT(*) AS `uploaded count`, COUNT(DISTINCT r.centrecode) AS `centres Participating`,
         SUM(r.evaluate_flag = 'Y') AS evaluated, SUM(r.final_flag = 'Y') AS finalised
  FROM response r GROUP BY r.qpcode, r.centrecode;

-- Subjective marks: one row a student and subject of a paper, marks of questions 1-30 and
-- remarks (1 present, 0 absent); subject_evaluation turns a row into evaluation results.
CREATE TABLE IF NOT EXISTS marks (
  slno BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  qpcode VARCHAR(20), studentid VARCHAR(30), centrecode VARCHAR(10), batchcode VARCHAR(30), subject VARCHAR(50),
  mark1 DECIMAL(6,2), mark2 DECIMAL(6,2), mark3 DECIMAL(6,2), mark4 DECIMAL(6,2), mark5 DECIMAL(6,2), mark6 DECIMAL(6,2), mark7 DECIMAL(6,2), mark8 DECIMAL(6,2), mark9 DECIMAL(6,2), mark10 DECIMAL(6,2), mark11 DECIMAL(6,2), mark12 DECIMAL(6,2), mark13 DECIMAL(6,2), mark14 DECIMAL(6,2), mark15 DECIMAL(6,2), mark16 DECIMAL(6,2), mark17 DECIMAL(6,2), mark18 DECIMAL(6,2), mark19 DECIMAL(6,2), mark20 DECIMAL(6,2), mark21 DECIMAL(6,2), mark22 DECIMAL(6,2), mark23 DECIMAL(6,2), mark24 DECIMAL(6,2), mark25 DECIMAL(6,2), mark26 DECIMAL(6,2), mark27 DECIMAL(6,2), mark28 DECIMAL(6,2), mark29 DECIMAL(6,2), mark30 DECIMAL(6,2),
  remarks DECIMAL(6,2), evaluated VARCHAR(10)
);
CREATE OR REPLACE VIEW subjectv AS SELECT DISTINCT m.qpcode, m.subject FROM marks m;

CREATE OR REPLACE PROCEDURE fn_subjective_subjects(IN qpcode VARCHAR(20))
  CALL fn_subjects2(LEFT(qpcode, 6));

-- The batches of a centre whose batch lot is scheduled for the paper.
CREATE OR REPLACE PROCEDURE fetch_batchcode1(IN centrecode VARCHAR(10), IN qpcode VARCHAR(20))
  SELECT DISTINCT l.batchcode FROM testschedules s JOIN batchlots l ON l.centrecode = s.centrecode AND l.batchlot = s.batchlot
  WHERE s.centrecode = centrecode AND s.qpcode = LEFT(qpcode, 6) ORDER BY l.batchcode;

CREATE OR REPLACE PROCEDURE sp_subjective(IN centrecode VARCHAR(10), IN batchcode VARCHAR(30), IN qpcode VARCHAR(20))
  INSERT INTO marks (qpcode, studentid, centrecode, batchcode, subject, remarks)
  SELECT LEFT(qpcode, 6), b.eno, b.cstudy, b.batchcode, s.subject, 1
  FROM batchassociation b JOIN (SELECT p.subject1 AS subject FROM papercodes p WHERE p.qpcode = LEFT(qpcode, 6)
    UNION SELECT p.subject2 FROM papercodes p WHERE p.qpcode = LEFT(qpcode, 6) UNION SELECT p.subject3 FROM papercodes p WHERE p.qpcode = LEFT(qpcode, 6)
    UNION SELECT p.subject4 FROM papercodes p WHERE p.qpcode = LEFT(qpcode, 6) UNION SELECT p.subject5 FROM papercodes p WHERE p.qpcode = LEFT(qpcode, 6)) s
    ON s.subject IS NOT NULL
  WHERE b.cstudy = centrecode AND b.batchcode = batchcode
    AND NOT EXISTS (SELECT 1 FROM marks m WHERE m.qpcode = LEFT(qpcode, 6) AND m.studentid = b.eno AND m.subject = s.subject);

-- fn_subjective1..5: the marks rows of the paper's 1st..5th subject (slno in column 34).
CREATE OR REPLACE PROCEDURE ee_subjective(IN qpcode VARCHAR(20), IN centrecode VARCHAR(10), IN batchcode VARCHAR(30), IN k INT)
  SELECT m.studentid, m.subject, m.mark1 AS `1`, m.mark2 AS `2`, m.mark3 AS `3`, m.mark4 AS `4`, m.mark5 AS `5`, m.mark6 AS `6`, m.mark7 AS `7`, m.mark8 AS `8`, m.mark9 AS `9`, m.mark10 AS `10`, m.mark11 AS `11`, m.mark12 AS `12`, m.mark13 AS `13`, m.mark14 AS `14`, m.mark15 AS `15`, m.mark16 AS `16`, m.mark17 AS `17`, m.mark18 AS `18`, m.mark19 AS `19`, m.mark20 AS `20`, m.mark21 AS `21`, m.mark22 AS `22`, m.mark23 AS `23`, m.mark24 AS `24`, m.mark25 AS `25`, m.mark26 AS `26`, m.mark27 AS `27`, m.mark28 AS `28`, m.mark29 AS `29`, m.mark30 AS `30`, m.remarks, m.qpcode, m.slno FROM marks m
  JOIN papercodes p ON p.qpcode = m.qpcode
  WHERE m.qpcode = LEFT(qpcode, 6) AND m.centrecode = centrecode AND m.batchcode = batchcode
    AND m.subject = ELT(k, p.subject1, p.subject2, p.subject3, p.subject4, p.subject5) ORDER BY m.studentid;
CREATE OR REPLACE PROCEDURE fn_subjective1(IN qpcode VARCHAR(20), IN centrecode VARCHAR(10), IN batchcode VARCHAR(30)) CALL ee_subjective(qpcode, centrecode, batchcode, 1);
CREATE OR REPLACE PROCEDURE fn_subjective2(IN qpcode VARCHAR(20), IN centrecode VARCHAR(10), IN batchcode VARCHAR(30)) CALL ee_subjective(qpcode, centrecode, batchcode, 2);
CREATE OR REPLACE PROCEDURE fn_subjective3(IN qpcode VARCHAR(20), IN centrecode VARCHAR(10), IN batchcode VARCHAR(30)) CALL ee_subjective(qpcode, centrecode, batchcode, 3);
CREATE OR REPLACE PROCEDURE fn_subjective4(IN qpcode VARCHAR(20), IN centrecode VARCHAR(10), IN batchcode VARCHAR(30)) CALL ee_subjective(qpcode, centrecode, batchcode, 4);
CREATE OR REPLACE PROCEDURE fn_subjective5(IN qpcode VARCHAR(20), IN centrecode VARCHAR(10), IN batchcode VARCHAR(30)) CALL ee_subjective(qpcode, centrecode, batchcode, 5);

-- @qno is the question (the grid's column header), '99' the remarks.
DELIMITER //
CREATE OR REPLACE PROCEDURE update_subjective(IN qno VARCHAR(10), IN slno BIGINT, IN val DECIMAL(6,2))
BEGIN
  IF qno = '99' THEN
    UPDATE marks m SET m.remarks = val WHERE m.slno = slno;
  ELSEIF CAST(qno AS UNSIGNED) BETWEEN 1 AND 30 THEN
    SET @s = CONCAT('UPDATE marks SET mark', CAST(qno AS UNSIGNED), ' = ? WHERE slno = ?');
    SET @v = val, @k = slno;
    PREPARE st FROM @s;
    EXECUTE st USING @v, @k;
    DEALLOCATE PREPARE st;
  END IF;
END//
DELIMITER ;

-- A marks row into the evaluation: its questions into newreport2, its total into performancetab61.
DELIMITER //
CREATE OR REPLACE PROCEDURE subject_evaluation(IN slno VARCHAR(20), IN concode VARCHAR(10))
BEGIN
  DELETE n FROM newreport2 n JOIN marks m ON m.studentid = n.studentid AND m.qpcode = n.qpcode AND m.subject = n.subject WHERE m.slno = slno;
  INSERT INTO newreport2 (studentid, qpcode, qno, subject, mark)
  SELECT m.studentid, m.qpcode, s.n, m.subject, ELT(s.n, m.mark1, m.mark2, m.mark3, m.mark4, m.mark5, m.mark6, m.mark7, m.mark8, m.mark9, m.mark10, m.mark11, m.mark12, m.mark13, m.mark14, m.mark15, m.mark16, m.mark17, m.mark18, m.mark19, m.mark20, m.mark21, m.mark22, m.mark23, m.mark24, m.mark25, m.mark26, m.mark27, m.mark28, m.mark29, m.mark30) FROM marks m JOIN seq s ON s.n <= 30
  WHERE m.slno = slno AND ELT(s.n, m.mark1, m.mark2, m.mark3, m.mark4, m.mark5, m.mark6, m.mark7, m.mark8, m.mark9, m.mark10, m.mark11, m.mark12, m.mark13, m.mark14, m.mark15, m.mark16, m.mark17, m.mark18, m.mark19, m.mark20, m.mark21, m.mark22, m.mark23, m.mark24, m.mark25, m.mark26, m.mark27, m.mark28, m.mark29, m.mark30) IS NOT NULL;
  DELETE p FROM performancetab61 p JOIN marks m ON m.studentid = p.studentid AND m.qpcode = p.qplink AND m.subject = p.subject WHERE m.slno = slno;
  INSERT INTO performancetab61 (qpcode, qplink, studentid, subject, centre, batchlot, marks)
  SELECT m.qpcode, m.qpcode, m.studentid, m.subject, m.centrecode, m.batchcode,
         IF(m.remarks = 0, NULL, IFNULL(m.mark1, 0) + IFNULL(m.mark2, 0) + IFNULL(m.mark3, 0) + IFNULL(m.mark4, 0) + IFNULL(m.mark5, 0) + IFNULL(m.mark6, 0) + IFNULL(m.mark7, 0) + IFNULL(m.mark8, 0) + IFNULL(m.mark9, 0) + IFNULL(m.mark10, 0) + IFNULL(m.mark11, 0) + IFNULL(m.mark12, 0) + IFNULL(m.mark13, 0) + IFNULL(m.mark14, 0) + IFNULL(m.mark15, 0) + IFNULL(m.mark16, 0) + IFNULL(m.mark17, 0) + IFNULL(m.mark18, 0) + IFNULL(m.mark19, 0) + IFNULL(m.mark20, 0) + IFNULL(m.mark21, 0) + IFNULL(m.mark22, 0) + IFNULL(m.mark23, 0) + IFNULL(m.mark24, 0) + IFNULL(m.mark25, 0) + IFNULL(m.mark26, 0) + IFNULL(m.mark27, 0) + IFNULL(m.mark28, 0) + IFNULL(m.mark29, 0) + IFNULL(m.mark30, 0))
  FROM marks m WHERE m.slno = slno;
  UPDATE marks m SET m.evaluated = 'Y' WHERE m.slno = slno;
END//
DELIMITER ;

DELIMITER //
CREATE OR REPLACE PROCEDURE ee_evalsub(IN centrecode VARCHAR(10), IN qpcode VARCHAR(20))
BEGIN
  DECLARE done INT DEFAULT 0;
  DECLARE k BIGINT;
  DECLARE c CURSOR FOR SELECT m.slno FROM marks m WHERE m.centrecode = centrecode AND m.qpcode = LEFT(qpcode, 6);
  DECLARE CONTINUE HANDLER FOR NOT FOUND SET done = 1;
  OPEN c;
  l: LOOP
    FETCH c INTO k;
    IF done THEN LEAVE l; END IF;
    CALL subject_evaluation(k, NULL);
  END LOOP;
  CLOSE c;
  SELECT COUNT(*) AS evaluated FROM marks m WHERE m.centrecode = centrecode AND m.qpcode = LEFT(qpcode, 6);
END//
DELIMITER ;

-- Reports: results of tests scheduled between two dates.
CREATE OR REPLACE PROCEDURE sp_createperf(IN centre VARCHAR(10), IN eno VARCHAR(30), IN date1 VARCHAR(20), IN date2 VARCHAR(20))
  SELECT p.studentid, p.qplink AS qpcode, s.testdate, p.subject, p.marks, p.maxmarks, p.ranks FROM performancetab61 p
  JOIN testschedules s ON s.qpcode = p.qpcode AND s.centrecode = p.centre
  WHERE p.centre = centre AND p.studentid = eno AND s.testdate BETWEEN date1 AND date2 ORDER BY s.testdate, p.subject;
CREATE OR REPLACE PROCEDURE sp_createperformacereport(IN centre VARCHAR(10), IN batch VARCHAR(30), IN date1 VARCHAR(20), IN date2 VARCHAR(20))
  SELECT p.studentid, p.qplink AS qpcode, s.testdate, p.subject, p.marks, p.maxmarks, p.ranks FROM performancetab61 p
  JOIN testschedules s ON s.qpcode = p.qpcode AND s.centrecode = p.centre
  WHERE p.centre = centre AND p.batchlot = batch AND s.testdate BETWEEN date1 AND date2 ORDER BY p.studentid, s.testdate;
-- A faculty member's subjects in a batch: the batch's average per test.
CREATE OR REPLACE PROCEDURE sp_facperformance(IN batch VARCHAR(30), IN centre VARCHAR(10), IN date1 VARCHAR(20), IN date2 VARCHAR(20), IN facid VARCHAR(20))
  SELECT p.qplink AS qpcode, s.testdate, p.subject, COUNT(*) AS students, AVG(p.marks) AS average, MAX(p.maxmarks) AS maxmarks
  FROM performancetab61 p JOIN testschedules s ON s.qpcode = p.qpcode AND s.centrecode = p.centre
  JOIN timetable.batchfaculty f ON f.centrecode = p.centre AND f.batchcode = p.batchlot AND f.subject = p.subject
  WHERE p.centre = centre AND p.batchlot = batch AND f.staffid = facid AND s.testdate BETWEEN date1 AND date2
  GROUP BY p.qplink, s.testdate, p.subject ORDER BY s.testdate;
-- Studentwise faculty report: the rows cpi_eval_v2 gives the report.
CREATE OR REPLACE PROCEDURE sp_fillstrikerateqp1(IN studentid VARCHAR(30))
  SELECT v.* FROM cpi_eval_v2 v WHERE v.studentid LIKE CONCAT(studentid, '%');
CREATE OR REPLACE PROCEDURE sp_fillstrikeratereport(IN qpc VARCHAR(20))
  SELECT v.* FROM cpi_eval_v2 v WHERE v.qplink LIKE CONCAT(qpc, '%');

-- Sets of a centre's tests scheduled between two dates (challenges, Send Report).
CREATE OR REPLACE PROCEDURE EE_getqps(IN centre VARCHAR(100), IN `start` VARCHAR(20), IN `end` VARCHAR(20))
  SELECT DISTINCT p.qplink FROM performancetab61 p JOIN testschedules s ON s.qpcode = p.qpcode AND s.centrecode = p.centre
  WHERE p.centre = TRIM(SUBSTRING_INDEX(centre, '-', 1)) AND s.testdate BETWEEN `start` AND `end` ORDER BY p.qplink;
-- Ranks within a paper's sets by total.
DELIMITER //
CREATE OR REPLACE PROCEDURE ee_rank(IN qpc VARCHAR(20))
BEGIN
  UPDATE performancetab61 p JOIN (SELECT t.studentid, RANK() OVER (ORDER BY t.total DESC) AS rk
    FROM (SELECT studentid, SUM(marks) AS total FROM performancetab61 WHERE qplink LIKE CONCAT(qpc, '%') GROUP BY studentid) t) r
    ON r.studentid = p.studentid SET p.ranks = r.rk WHERE p.qplink LIKE CONCAT(qpc, '%');
  SELECT 'Ranked' AS result;
END//
DELIMITER ;
-- Question numbers of a paper's sets within their subject (the challenge report reads them).
CREATE TABLE IF NOT EXISTS qnomap (
  qpcode VARCHAR(20) NOT NULL, qno INT NOT NULL, subject VARCHAR(50), subjectqno INT, PRIMARY KEY (qpcode, qno)
);
DELIMITER //
CREATE OR REPLACE PROCEDURE ee_createqnomap(IN qpc VARCHAR(20))
BEGIN
  DELETE FROM qnomap WHERE qpcode LIKE CONCAT(qpc, '%');
  INSERT INTO qnomap (qpcode, qno, subject, subjectqno)
  SELECT m.qpcode, s.n, SUBSTRING_INDEX(m.group1, '-', 1),
         ROW_NUMBER() OVER (PARTITION BY m.qpcode, SUBSTRING_INDEX(m.group1, '-', 1) ORDER BY s.n)
  FROM markingscheme m JOIN seq s ON s.n BETWEEN m.fromqn AND m.toqn WHERE m.qpcode LIKE CONCAT(qpc, '%');
  SELECT IF(ROW_COUNT() > 0, 'Created', 'Error: no marking scheme') AS result;
END//
DELIMITER ;

-- Students: Update Student copies a centre's (batch's, student's) students from exam15.
DELIMITER //
CREATE OR REPLACE PROCEDURE sync_studentdata(IN cstudy VARCHAR(20), IN batchcode VARCHAR(30), IN eno VARCHAR(30))
BEGIN
  DECLARE c VARCHAR(20) DEFAULT REPLACE(cstudy, '''', '');
  REPLACE INTO batchassociation (eno, name, cstudy, batchcode, currentclass)
    SELECT s.enrollmentno, s.name, s.centrecode, s.batchcode, s.class FROM exam15.students s
    WHERE s.centrecode = c AND (IFNULL(batchcode, '') = '' OR s.batchcode = batchcode) AND (IFNULL(eno, '') = '' OR s.enrollmentno = eno);
  REPLACE INTO studentdetailst (enrollmentno, name, cstudy, class, batchcode)
    SELECT s.enrollmentno, s.name, s.centrecode, s.class, s.batchcode FROM exam15.students s
    WHERE s.centrecode = c AND (IFNULL(batchcode, '') = '' OR s.batchcode = batchcode) AND (IFNULL(eno, '') = '' OR s.enrollmentno = eno);
END//
DELIMITER ;

-- Photos (Upload Photos, scan upload, View Photos).
CREATE TABLE IF NOT EXISTS images (enrollmentno VARCHAR(30) NOT NULL PRIMARY KEY, image_data LONGBLOB);
CREATE TABLE IF NOT EXISTS scanimages (filename VARCHAR(200) NOT NULL PRIMARY KEY, scan_image LONGBLOB);
CREATE OR REPLACE PROCEDURE uspInsertImage(IN image_data LONGBLOB, IN enrollmentno VARCHAR(30))
  REPLACE INTO images (enrollmentno, image_data) VALUES (enrollmentno, image_data);
CREATE OR REPLACE PROCEDURE uspInsertScanImage(IN scan_image LONGBLOB, IN filename VARCHAR(200))
  REPLACE INTO scanimages (filename, scan_image) VALUES (filename, scan_image);
CREATE OR REPLACE PROCEDURE uspgetimage(IN enrollmentno VARCHAR(30))
  SELECT i.image_data FROM images i WHERE i.enrollmentno = enrollmentno;
CREATE OR REPLACE PROCEDURE fn_imagecheck(IN centres VARCHAR(400), IN batches VARCHAR(4000))
  SELECT s.enrollmentno, s.name, s.batchcode, IF(i.enrollmentno IS NULL, 'No', 'Yes') AS photo FROM studentdetailst s
  LEFT JOIN images i ON i.enrollmentno = s.enrollmentno
  WHERE s.cstudy = TRIM(centres) AND (IFNULL(batches, '') = '' OR FIND_IN_SET(s.batchcode, REPLACE(REPLACE(batches, '''', ''), ' ', '')) > 0);

-- Export Response (exportresponse.xaml): evaluation of the user's responses and their results.
CREATE OR REPLACE PROCEDURE exam_passlogic(IN batchcode VARCHAR(30), IN centrecode VARCHAR(10), IN qpcode VARCHAR(20), IN userid VARCHAR(100))
  CALL ee_evaluate(qpcode, userid, 0);
CREATE OR REPLACE PROCEDURE fn_passlogicresult(IN centre VARCHAR(10), IN userid VARCHAR(100), IN qpcode VARCHAR(20))
  SELECT p.studentid, p.qplink AS qpcode, p.subject, p.marks, p.maxmarks FROM performancetab61 p
  WHERE p.centre = centre AND p.qplink LIKE CONCAT(qpcode, '%') ORDER BY p.studentid, p.subject;

-- Faculty Mails: the batches that wrote a paper, their faculty's, centre heads' and the national
-- head's links (the national head is the centre head of '*'), and the mails, queued in mailqueue.
CREATE TABLE IF NOT EXISTS qpbatch (
  qpcode VARCHAR(20) NOT NULL, centrecode VARCHAR(10) NOT NULL, batchcode VARCHAR(30) NOT NULL, PRIMARY KEY (qpcode, centrecode, batchcode)
);
CREATE TABLE IF NOT EXISTS facultyemails (staffid VARCHAR(20) NOT NULL PRIMARY KEY, email VARCHAR(200));
CREATE TABLE IF NOT EXISTS centreheads (centrecode VARCHAR(10) NOT NULL, emailid VARCHAR(200) NOT NULL, PRIMARY KEY (centrecode, emailid));
CREATE TABLE IF NOT EXISTS cpif_urllink (qpcode VARCHAR(20), centrecode VARCHAR(10), batchcode VARCHAR(30), urllink VARCHAR(1000),
  UNIQUE KEY (qpcode, centrecode, batchcode));
CREATE TABLE IF NOT EXISTS cpih_urllink (qpcode VARCHAR(20), centrecode VARCHAR(10), batchcode VARCHAR(30), urllink VARCHAR(1000), emailid VARCHAR(200),
  UNIQUE KEY (qpcode, centrecode, emailid));
CREATE TABLE IF NOT EXISTS cpin_urllink (qpcode VARCHAR(20), centrecode VARCHAR(10), urllink VARCHAR(1000), UNIQUE KEY (qpcode, centrecode));
CREATE TABLE IF NOT EXISTS mailqueue (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, toaddr VARCHAR(200), subject VARCHAR(200), body VARCHAR(2000), queuedon DATETIME DEFAULT CURRENT_TIMESTAMP
);
-- The view reads timetable's faculty of a batch (db/timetable/005.sql), loaded after this file.
CREATE DATABASE IF NOT EXISTS timetable;
CREATE TABLE IF NOT EXISTS timetable.batchfaculty (
  centrecode VARCHAR(10) NOT NULL,
  batchcode VARCHAR(30) NOT NULL,
  staffid VARCHAR(20) NOT NULL,
  staffname VARCHAR(100),
  subject VARCHAR(50),
  PRIMARY KEY (centrecode, batchcode, staffid)
);
CREATE OR REPLACE VIEW facultymailv1N AS
  SELECT e.email, q.qpcode, q.centrecode, q.batchcode FROM qpbatch q
  JOIN timetable.batchfaculty f ON f.centrecode = q.centrecode AND f.batchcode = q.batchcode JOIN facultyemails e ON e.staffid = f.staffid;
CREATE OR REPLACE VIEW chmailsv AS SELECT h.emailid, h.centrecode FROM centreheads h;
CREATE OR REPLACE PROCEDURE fillqpbatch(IN qpcodein VARCHAR(20))
  INSERT IGNORE INTO qpbatch (qpcode, centrecode, batchcode)
  SELECT DISTINCT p.qpcode, p.centre, p.batchlot FROM performancetab61 p WHERE p.qpcode = LEFT(qpcodein, 6) AND p.batchlot IS NOT NULL;
CREATE OR REPLACE PROCEDURE Pmailfaculty1(IN qpcode VARCHAR(20), IN centre VARCHAR(10), IN batchcode VARCHAR(30))
  INSERT INTO mailqueue (toaddr, subject, body)
  SELECT v.email, CONCAT('Result of ', qpcode, ' - batch ', batchcode), u.urllink FROM cpif_urllink u
  JOIN facultymailv1N v ON v.qpcode = u.qpcode AND v.centrecode = u.centrecode AND v.batchcode = u.batchcode
  WHERE u.qpcode = qpcode AND u.centrecode = centre AND u.batchcode = batchcode;
CREATE OR REPLACE PROCEDURE Pmailchead1(IN qpcode VARCHAR(20), IN centre VARCHAR(10))
  INSERT INTO mailqueue (toaddr, subject, body)
  SELECT u.emailid, CONCAT('Result of ', qpcode, ' - centre ', centre), u.urllink FROM cpih_urllink u
  WHERE u.qpcode = qpcode AND u.centrecode = centre;
CREATE OR REPLACE PROCEDURE PmailNhead(IN qpcode VARCHAR(20))
  INSERT INTO mailqueue (toaddr, subject, body)
  SELECT h.emailid, CONCAT('Result of ', qpcode, ' - centre ', u.centrecode), u.urllink FROM cpin_urllink u
  JOIN centreheads h ON h.centrecode = '*' WHERE u.qpcode = qpcode;
