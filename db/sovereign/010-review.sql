-- 010_MSSQL Enquiry: eexportq, the enrolments the enquiry desk searches by the mail ids
-- and mobiles of the student and parents (read by name, shown in fstring's order), and enquiry,
-- the centre's enquiries: the enquirer's details, the outcome (status, refno: the enrolment or
-- registration found) and who saved it.
CREATE TABLE IF NOT EXISTS eexportq (
  enrollmentno varchar(20), enrollmentdate datetime, candidatename varchar(100), fathername varchar(100),
  candidatemobile varchar(20), candidatemailid varchar(100), mailingaddress1 varchar(200), mailingaddress2 varchar(200),
  mailingcity varchar(50), mailingpin varchar(10), regno varchar(20), sid varchar(20), cprogram varchar(20),
  testdate datetime, fathermobile varchar(20), mothermobile varchar(20), fathermail varchar(100), mothermail varchar(100)
);
CREATE TABLE IF NOT EXISTS enquiry (
  enqno int AUTO_INCREMENT, centre varchar(10), enqdate datetime, name varchar(100), mobile varchar(20),
  emailid varchar(100), address1 varchar(200), address2 varchar(200), city varchar(50), pin varchar(10),
  othercontact varchar(100), importer varchar(100), overseas int, status varchar(50), refno varchar(20),
  regby varchar(100), PRIMARY KEY (enqno)
);
-- studentdata: an enrolment's student id and names, as Edit Student's Save updates them, webedit's
-- record navigation finds an enrolment's student by them and webedit1's insnow writes them.
CREATE TABLE IF NOT EXISTS studentdata (
  studid varchar(20), enrollmentno varchar(20), candidatename varchar(100), fathername varchar(100)
);
