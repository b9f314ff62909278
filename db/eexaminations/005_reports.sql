-- 005_Examinations: the views the Crystal reports of the batch and mark-statement screens read
-- (their .rpt layouts are not in the checkout, so each view holds the columns the screens'
-- selection formulas name, plus the marks they report), over the evaluation tables of 005.sql.
-- BatchReport (report `batch`): students, joined on studentid to their marks by set.
CREATE OR REPLACE VIEW studnamev AS
  SELECT b.eno AS studentid, b.name, b.cstudy, b.batchcode, b.currentclass AS class FROM batchassociation b;
CREATE OR REPLACE VIEW batch_repv1 AS
  SELECT p.studentid, p.qplink AS qpcode, p.subject, p.marks, p.maxmarks, p.ranks, p.final_flag FROM performancetab61 p;
-- BatchReportM (pq1) and Horizontal (ptable), both through Hreport: a set's marks by student and
-- subject, with the student's centre and batch.
CREATE OR REPLACE VIEW pq1 AS
  SELECT p.studentid, b.name, p.qplink AS qpcode, p.centre, p.batchlot AS batchcode, p.subject, p.marks, p.maxmarks, p.ranks
  FROM performancetab61 p LEFT JOIN batchassociation b ON b.eno = p.studentid;
CREATE OR REPLACE VIEW ptable AS
  SELECT p.studentid, b.name, p.qpcode, p.qplink, p.centre AS centrecode, p.batchlot AS batchcode, p.subject, p.marks, p.maxmarks, p.ranks
  FROM performancetab61 p LEFT JOIN batchassociation b ON b.eno = p.studentid;
