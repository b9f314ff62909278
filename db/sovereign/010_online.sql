-- 010_MSSQL online side: a view over tables of 010-registration.sql, so loaded after it.
-- webedit2's current details of an enrolment (studbatch by position: 2 name, 4 programme,
-- 5 mail, 6 mobile, 7 land line).
CREATE OR REPLACE VIEW studbatch AS
  SELECT e.enrollmentno, e.sid, s.candidatename, e.cstudycentre, e.cprogram, s.candidatemailid,
         s.candidatemobile, s.candidatephone
  FROM enrollments e LEFT JOIN StudentID s ON s.studid = e.sid;
