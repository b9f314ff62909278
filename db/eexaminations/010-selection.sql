-- 010_MSSQL: Batch Association and Import Data copy an enrolment's contact details from
-- sovereign's studentdetails into the exam server's studentdetailst (examinations' view of this
-- table, loaded after it); Import Data's closing of an association deletes them by eno, the
-- enrolment number.
ALTER TABLE studentdetailst
  ADD COLUMN IF NOT EXISTS candidatename varchar(100), ADD COLUMN IF NOT EXISTS fathername varchar(100),
  ADD COLUMN IF NOT EXISTS candidatephone varchar(20), ADD COLUMN IF NOT EXISTS candidatemobile varchar(20),
  ADD COLUMN IF NOT EXISTS candidatemailid varchar(100), ADD COLUMN IF NOT EXISTS mailingaddress1 varchar(200),
  ADD COLUMN IF NOT EXISTS mailingaddress2 varchar(200), ADD COLUMN IF NOT EXISTS mailingcity varchar(50),
  ADD COLUMN IF NOT EXISTS mailingstate varchar(50), ADD COLUMN IF NOT EXISTS mailingcountry varchar(50),
  ADD COLUMN IF NOT EXISTS mailingpin varchar(10), ADD COLUMN IF NOT EXISTS mothername varchar(100),
  ADD COLUMN IF NOT EXISTS fatherphone varchar(20), ADD COLUMN IF NOT EXISTS fatheroffphone varchar(20),
  ADD COLUMN IF NOT EXISTS fatheroffphoneextn varchar(10), ADD COLUMN IF NOT EXISTS fathermobile varchar(20),
  ADD COLUMN IF NOT EXISTS fathermail varchar(100), ADD COLUMN IF NOT EXISTS motherphone varchar(20),
  ADD COLUMN IF NOT EXISTS motheroffphone varchar(20), ADD COLUMN IF NOT EXISTS motheroffphoneextn varchar(10),
  ADD COLUMN IF NOT EXISTS mothermobile varchar(20), ADD COLUMN IF NOT EXISTS mothermail varchar(100),
  ADD COLUMN IF NOT EXISTS studid varchar(20), ADD COLUMN IF NOT EXISTS regno varchar(20),
  ADD COLUMN IF NOT EXISTS eno varchar(30) AS (enrollmentno) VIRTUAL;
