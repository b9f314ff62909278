-- 010_MSSQL registration side: what searcheno and TCRegNew read, derived from their callers.
-- enosearch: an enrollment with its student's contact details (searcheno searches and lists these columns).
ALTER TABLE StudentID ADD COLUMN IF NOT EXISTS mothername varchar(100);
ALTER TABLE StudentID ADD COLUMN IF NOT EXISTS fatheroffphone varchar(20);
ALTER TABLE StudentID ADD COLUMN IF NOT EXISTS motheroffphone varchar(20);
ALTER TABLE enrollments ADD COLUMN IF NOT EXISTS cstudycentre varchar(10), ADD COLUMN IF NOT EXISTS cprogram varchar(10);
CREATE OR REPLACE VIEW enosearch AS
  SELECT s.candidatename, s.fathername, s.mothername, s.mailingaddress1, s.mailingaddress2, s.mailingcity,
         s.mailingpin, s.candidatemobile, s.candidatemailid, e.enrollmentno, e.cstudycentre, e.cprogram,
         s.candidatephone, s.fatherphone, s.fatheroffphone, s.fathermobile, s.motherphone, s.motheroffphone,
         s.mothermobile, s.fathermail
  FROM enrollments e JOIN StudentID s ON s.studID = e.sid;
-- classes: the classes the registration screen (Quick) lists.
CREATE TABLE IF NOT EXISTS classes (class varchar(10));
-- progclass: a programme's class (TCRegNew reads its third column, two characters).
CREATE TABLE IF NOT EXISTS progclass (programcode varchar(10), programname varchar(100), class varchar(10));
-- schedules: the account, test plan and kind of test the registration screen (Quick) shows for a schedule.
ALTER TABLE schedules ADD COLUMN IF NOT EXISTS acname varchar(100), ADD COLUMN IF NOT EXISTS plancode varchar(20),
  ADD COLUMN IF NOT EXISTS typeoftest varchar(20);
