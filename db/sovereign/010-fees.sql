-- 010_MSSQL: the tables and procedures of the enrollment and fee screens (Enroll, Controlsview ...),
-- derived from their callers.

-- Admission test results: Enroll reads one by registration number (name, status, hostel, cash,
-- remark, then the three dates until which the result may be enrolled on; 1900-01-01 = none);
-- CrReports marks the joined ones from enrollments.
CREATE TABLE IF NOT EXISTS testresults (regno varchar(25) NOT NULL, candidatename varchar(100));
ALTER TABLE testresults
  ADD COLUMN IF NOT EXISTS status varchar(50), ADD COLUMN IF NOT EXISTS hostel varchar(50),
  ADD COLUMN IF NOT EXISTS cash varchar(50), ADD COLUMN IF NOT EXISTS remark varchar(200),
  ADD COLUMN IF NOT EXISTS validity1 datetime, ADD COLUMN IF NOT EXISTS validity2 datetime,
  ADD COLUMN IF NOT EXISTS validity3 datetime, ADD COLUMN IF NOT EXISTS joined varchar(25);

-- The studying batches of the enrolled (Controlsview: cstudy the study centre, eno the enrollment
-- number whose first four characters are the programme).
CREATE TABLE IF NOT EXISTS adminbatches (eno varchar(25) NOT NULL, cstudy varchar(10));
ALTER TABLE adminbatches ADD COLUMN IF NOT EXISTS batch varchar(50);
ALTER TABLE studycentres ADD COLUMN IF NOT EXISTS shortname varchar(50);

DELIMITER //
CREATE OR REPLACE PROCEDURE sp_readtestresult1(IN regno varchar(50))
BEGIN
  SELECT t.candidatename, t.status, t.hostel, t.cash, t.remark, IFNULL(t.validity1, '1900-01-01'),
         IFNULL(t.validity2, '1900-01-01'), IFNULL(t.validity3, '1900-01-01')
  FROM testresults t WHERE t.regno = regno;
END //

CREATE OR REPLACE PROCEDURE sp_readtestresult(IN regno varchar(50))
BEGIN
  SELECT t.regno, t.status, t.joined FROM testresults t WHERE t.regno = regno;
END //
DELIMITER ;
