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

CREATE OR REPLACE PROCEDURE fn_template(IN templatecode VARCHAR(20))
  SELECT t.group1, t.sectionname, t.partname, t.parttype, t.fromqn, t.toqn FROM templates t
  WHERE t.templatecode = templatecode ORDER BY t.group1;

CREATE OR REPLACE PROCEDURE EE_getclass()
  SELECT DISTINCT c.class FROM conceptmaster c ORDER BY c.class;

CREATE OR REPLACE PROCEDURE EE_getlevels(IN class VARCHAR(20))
  SELECT DISTINCT c.level FROM conceptmaster c WHERE c.class = class ORDER BY c.level;

CREATE OR REPLACE PROCEDURE EE_getsubjects(IN class VARCHAR(20), IN level VARCHAR(20))
  SELECT DISTINCT c.subject FROM conceptmaster c WHERE c.class = class AND c.level = level ORDER BY c.subject;

-- Enter Correct Answers (correctanswers.xaml): a question paper's sections come from its paper's
-- template; the key holds one row a question, created empty, then filled answer by answer.
CREATE TABLE IF NOT EXISTS papercodes (
  paper_id VARCHAR(30) NOT NULL PRIMARY KEY,
  qpcode VARCHAR(20) NOT NULL,
  templatecode VARCHAR(20)
);
CREATE TABLE IF NOT EXISTS correctanswers (
  qpcode VARCHAR(20) NOT NULL,
  qno INT NOT NULL,
  cans VARCHAR(20) NOT NULL DEFAULT '',
  PRIMARY KEY (qpcode, qno)
);

CREATE OR REPLACE PROCEDURE fn_correctview1(IN qpcode VARCHAR(20))
  SELECT t.group1, t.sectionname, t.fromqn, t.toqn FROM papercodes p
  JOIN templates t ON t.templatecode = p.templatecode
  WHERE p.qpcode = qpcode ORDER BY t.group1;

CREATE OR REPLACE PROCEDURE insert_correctanswer(IN qpcode VARCHAR(20))
  INSERT INTO correctanswers (qpcode, qno)
  WITH RECURSIVE q (n) AS (SELECT 1 UNION ALL SELECT n + 1 FROM q
    WHERE n < (SELECT MAX(t.toqn) FROM papercodes p JOIN templates t ON t.templatecode = p.templatecode WHERE p.qpcode = qpcode))
  SELECT qpcode, n FROM q;

CREATE OR REPLACE PROCEDURE fn_correctview(IN qpcode VARCHAR(20), IN cstart INT, IN cend INT)
  SELECT c.qpcode AS Qpcode, c.qno AS Qno, c.cans FROM correctanswers c
  WHERE c.qpcode = qpcode AND c.qno BETWEEN cstart AND cend;

CREATE OR REPLACE PROCEDURE update_correctanswer(IN qpcode VARCHAR(20), IN qno INT, IN val VARCHAR(20))
  UPDATE correctanswers c SET c.cans = val WHERE c.qpcode = qpcode AND c.qno = qno;
