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

-- Transfers (transmenuc): the enrollment's details as the transfer screen and additional read them,
-- by position (0 the enrollment number, 3 fee plan, 10/13 programme, 11 centre, 21/22 admission and
-- studying batch, 33 name, 34 father, 48-53 address, 39/40/78/79/90/91 phones); cNN columns are
-- the positions no code reads. EEXPORTQ1 is the transfer report's name for the same rows.
CREATE TABLE IF NOT EXISTS eexportqq (
  enrollmentno varchar(60), c01 varchar(10), c02 varchar(10), feeplancode varchar(60),
  c04 varchar(10), c05 varchar(10), c06 varchar(10), c07 varchar(10), c08 varchar(10),
  c09 varchar(10), programcode varchar(60), cstudycentre varchar(60), c12 varchar(10),
  cprogram varchar(60), c14 varchar(10), c15 varchar(10), c16 varchar(10), c17 varchar(10),
  c18 varchar(10), c19 varchar(10), c20 varchar(10), admissionbatch varchar(60),
  studybatch varchar(60), c23 varchar(10), c24 varchar(10), c25 varchar(10), c26 varchar(10),
  c27 varchar(10), c28 varchar(10), c29 varchar(10), c30 varchar(10), c31 varchar(10),
  c32 varchar(10), candidatename varchar(60), fathername varchar(60), c35 varchar(10),
  c36 varchar(10), c37 varchar(10), c38 varchar(10), candidatephone varchar(60),
  candidatemobile varchar(60), c41 varchar(10), c42 varchar(10), c43 varchar(10), c44 varchar(10),
  c45 varchar(10), c46 varchar(10), c47 varchar(10), mailingaddress1 varchar(60),
  mailingaddress2 varchar(60), mailingcity varchar(60), mailingstate varchar(60), c52 varchar(10),
  mailingpin varchar(60), c54 varchar(10), c55 varchar(10), c56 varchar(10), c57 varchar(10),
  c58 varchar(10), c59 varchar(10), c60 varchar(10), c61 varchar(10), c62 varchar(10),
  c63 varchar(10), c64 varchar(10), c65 varchar(10), c66 varchar(10), c67 varchar(10),
  c68 varchar(10), c69 varchar(10), c70 varchar(10), c71 varchar(10), c72 varchar(10),
  c73 varchar(10), c74 varchar(10), c75 varchar(10), c76 varchar(10), c77 varchar(10),
  fatherphone varchar(60), fathermobile varchar(60), c80 varchar(10), c81 varchar(10),
  c82 varchar(10), c83 varchar(10), c84 varchar(10), c85 varchar(10), c86 varchar(10),
  c87 varchar(10), c88 varchar(10), c89 varchar(10), motherphone varchar(60),
  mothermobile varchar(60)
);
CREATE OR REPLACE VIEW eexportq1 AS SELECT * FROM eexportqq;

-- A transfer request: the old and new centre, programme, fee plan and batch in pairs, who raised
-- it (raisedby, Form1's user), its status (W waiting), who approved it and the reply, valid (1
-- raised, 2 forwarded, 3 approved, 4/5 denied by the centre head / head office, 7 withdrawn) and
-- finalised once Finalise Transfer has moved the enrollment.
CREATE TABLE IF NOT EXISTS ptransfers (
  sno int AUTO_INCREMENT PRIMARY KEY, enrollmentno varchar(25), oldcentre varchar(10),
  newcentre varchar(10), oldprogram varchar(10), newprogram varchar(10), oldfeeplan varchar(20),
  newfeeplan varchar(20), oldbatch varchar(50), newbatch varchar(50), reason varchar(200),
  mode varchar(20), requestedon varchar(20), raisedby varchar(60), status varchar(2),
  approvedby varchar(60), repliedon varchar(20), reply varchar(200), valid varchar(2) DEFAULT '1',
  finalised int DEFAULT 0
);
-- The screen's insert names every column, so the two defaults are kept for the ones it leaves empty.
DELIMITER //
CREATE OR REPLACE TRIGGER ptransfers_defaults BEFORE INSERT ON ptransfers FOR EACH ROW
BEGIN
  SET NEW.valid = IFNULL(NEW.valid, '1'), NEW.finalised = IFNULL(NEW.finalised, 0);
END //
DELIMITER ;

-- Enrollments: the columns transmenuc reads by position (3 fee plan, 11 centre) and writes by name.
CREATE TABLE IF NOT EXISTS enrollments (enrollmentno varchar(20), sid varchar(20));
ALTER TABLE enrollments
  ADD COLUMN IF NOT EXISTS cprogram varchar(10), ADD COLUMN IF NOT EXISTS feeplancode varchar(20),
  ADD COLUMN IF NOT EXISTS enrollmentdate datetime, ADD COLUMN IF NOT EXISTS billdate datetime,
  ADD COLUMN IF NOT EXISTS regno varchar(25), ADD COLUMN IF NOT EXISTS candidatename varchar(100),
  ADD COLUMN IF NOT EXISTS batch varchar(50), ADD COLUMN IF NOT EXISTS strength varchar(10),
  ADD COLUMN IF NOT EXISTS transdate varchar(20), ADD COLUMN IF NOT EXISTS cstudycentre varchar(10),
  ADD COLUMN IF NOT EXISTS inductionvenue varchar(100);

-- Payments as the fee screens read them (receipt number, amount, admin charges, account category).
CREATE TABLE IF NOT EXISTS payments (insid int AUTO_INCREMENT PRIMARY KEY, eno varchar(25));
ALTER TABLE payments
  ADD COLUMN IF NOT EXISTS enrollmentno varchar(25), ADD COLUMN IF NOT EXISTS receiptno varchar(50),
  ADD COLUMN IF NOT EXISTS insamount decimal(12,2), ADD COLUMN IF NOT EXISTS adminc decimal(12,2),
  ADD COLUMN IF NOT EXISTS currentcode varchar(20), ADD COLUMN IF NOT EXISTS replaced varchar(25),
  ADD COLUMN IF NOT EXISTS accountcat varchar(100), ADD COLUMN IF NOT EXISTS collectedon datetime,
  ADD COLUMN IF NOT EXISTS insdated datetime, ADD COLUMN IF NOT EXISTS changedby varchar(60);

-- Fee plans per centre and programme, and the batches of a centre, programme and year.
CREATE TABLE IF NOT EXISTS feedetails (feeplancode varchar(20), programcode varchar(10));
ALTER TABLE feedetails
  ADD COLUMN IF NOT EXISTS centres varchar(400), ADD COLUMN IF NOT EXISTS donotshow varchar(2),
  ADD COLUMN IF NOT EXISTS feecategory varchar(100);
ALTER TABLE adminbatches
  ADD COLUMN IF NOT EXISTS batchname varchar(50), ADD COLUMN IF NOT EXISTS centrecode varchar(10),
  ADD COLUMN IF NOT EXISTS programcode varchar(10), ADD COLUMN IF NOT EXISTS years varchar(10);

-- Axis Bank application forms (axis): the nine columns of the bank's sheet in its order, then who
-- imported it and when, and when the form was registered and couriered; aapps the applications.
CREATE TABLE IF NOT EXISTS axisbank (
  brid varchar(20), trantype varchar(20), tranid varchar(30), trandate datetime,
  amount decimal(12,2), formnumber varchar(30), formname varchar(100), payinslipnumber varchar(30),
  scstflag varchar(5), enteredby varchar(60), enteredon datetime, registeredon datetime,
  courier varchar(60)
);
CREATE TABLE IF NOT EXISTS aapps (tregno varchar(25));
