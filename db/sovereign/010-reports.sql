-- 010_MSSQL: the report views the report screens read, in their plainest form. The
-- Crystal stand-in joins the tables a selection formula names on the columns they share, so each
-- view gives its centre and programme as studycentrecode/regcentrecode and programcode.

-- Reports > Enrollment Count (CrReports 8): enrollments a year (eyear, compared as text), centre
-- and programme.
CREATE OR REPLACE VIEW ecount2 AS
  SELECT CAST(YEAR(enrollmentdate) AS char(4)) AS eyear, cstudycentre AS studycentrecode, cprogram AS programcode,
         COUNT(*) AS enrollmentcount
  FROM enrollments GROUP BY YEAR(enrollmentdate), cstudycentre, cprogram;

-- Reports > Registration Count (CrReports 9): registrations a test date, registration centre,
-- programme and live flag.
CREATE OR REPLACE VIEW regcount2 AS
  SELECT testdate, regcentre AS regcentrecode, preference1 AS programcode, live, COUNT(*) AS registrationcount
  FROM registration GROUP BY testdate, regcentre, preference1, live;

-- Reports > Selected / Not Joined (CrReports 2): the test results with their registrations, the
-- enrollment number in joined once enrolled (the screen's refresh fills it).
CREATE OR REPLACE VIEW join7 AS
  SELECT t.regno, t.candidatename, t.status, t.joined, r.testdate, r.studycentre AS studycentrecode,
         r.preference1 AS programcode, r.regcentre, r.testcentre, r.candidatemobile, r.candidatemailid
  FROM testresults t JOIN registration r ON r.regno = t.regno;

-- Reports > Cash Flow (CrReports 51): the payments by their instrument's date, centre, financial
-- year (FY 2015 runs April 2014 to March 2015) and month; cashflowrt the totals a centre and month.
CREATE OR REPLACE VIEW cashflowr1v AS
  SELECT sno, enrollmentno, receiptno, mode, instrumentno, insdated, insamount, accountcat, status,
         currentcode AS studycentrecode, YEAR(insdated) + (MONTH(insdated) >= 4) AS FY, MONTH(insdated) AS months
  FROM payments;
CREATE OR REPLACE VIEW cashflowrt AS
  SELECT studycentrecode, FY, months, SUM(insamount) AS monthtotal FROM cashflowr1v GROUP BY studycentrecode, FY, months;

-- Reports > Centre Enrollments, Centre x Programme (CrReports 52, 53): each enrollment with its
-- centre's and programme's names; student is the enrollment number.
CREATE OR REPLACE VIEW enrollmentregisterv5 AS
  SELECT s.studycentrename AS centrename, p.programname AS pgmname, e.enrollmentno AS student, e.candidatename,
         e.enrollmentdate, e.admissionbatch AS batch, e.regno
  FROM enrollments e LEFT JOIN studycentres s ON s.studycentrecode = e.cstudycentre
  LEFT JOIN programs p ON p.programcode = e.cprogram;

-- Offline Registration Entry (Vital) PRINT/SHOW: the hall ticket of a registration.
CREATE OR REPLACE VIEW offlinehallview AS
  SELECT r.regno, r.candidatename, r.fathername, r.dateofbirth, r.preference1 AS programcode, p.programname,
         r.testcentre, c.testcentrename, r.testdate, r.studycentre, r.regcentre, r.mailingaddress1, r.mailingaddress2,
         r.mailingcity, r.mailingstate, r.mailingpin, r.candidatemobile, r.candidatemailid, r.amount, r.mode, r.sid, r.dateregd
  FROM registration r LEFT JOIN programs p ON p.programcode = r.preference1
  LEFT JOIN testcentres c ON c.testcentrecode = r.testcentre;

-- Axis Bank Applications (axis): the bank's rows (axisbank) with the application of their form
-- number (aapps.tregno), searched by date and exported.
CREATE OR REPLACE VIEW axisboth AS
  SELECT b.brid, b.trantype, b.tranid, b.trandate AS transdate, b.amount, b.formnumber, b.formname, b.payinslipnumber,
         b.scstflag, b.enteredby, b.inserton, b.registeredon, b.courier, a.tregno, a.regno, a.candidatename,
         a.fathername, a.candidatemobile, a.dateregd, a.centdown, a.pregnos, a.enrollnos
  FROM axisbank b JOIN aapps a ON a.tregno = b.formnumber;
