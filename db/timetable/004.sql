-- 004_Project1 (exam evaluation): the web timetable database's graphical data, filled by Publish on Web >
-- Graphical Data > Fully from academics' webtest and webconcept2 (copied by position: the same layout).
CREATE TABLE IF NOT EXISTS webtest (
  eno varchar(20) NOT NULL, batchcode varchar(20) NOT NULL, qpcode varchar(20) NOT NULL, testdate datetime NULL,
  score double NULL, outof double NULL, avg1 double NULL, high double NULL, PRIMARY KEY (eno, batchcode, qpcode)
);
CREATE TABLE IF NOT EXISTS webconcept2 (
  enrollmentno varchar(20) NOT NULL, qpcode2 varchar(20) NOT NULL, subject varchar(50) NOT NULL, qno int NOT NULL,
  conceptcode varchar(50) NULL, marks double NULL, maxmarks double NULL, PRIMARY KEY (enrollmentno, qpcode2, subject, qno)
);
