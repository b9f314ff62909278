-- 010_MSSQL online side, database TimeTable (m1's CN8): webedit2's queue of batch-change
-- requests the web site fills, read by position (0 enrolment number, 1 name, 2 batch, 3 study
-- centre, 4 programme, 5 mail, 6 mobile, 7 land line); status is null while the request waits.
CREATE TABLE IF NOT EXISTS newstuddata (
  eno varchar(20), candidatename varchar(100), batchcode varchar(50), cstudy varchar(20), programcode varchar(20),
  candidatemailid varchar(100), candidatemobile varchar(20), landline varchar(20), status varchar(200)
);
CREATE TABLE IF NOT EXISTS batchassociationchanged (
  eno varchar(50), batchcode varchar(50), enddate date NULL, reason varchar(200), cstudy varchar(20), changed varchar(200)
);
