-- 011_AcademicTimeTable: MeetingRegView reads webconference with `select *` and sums column 19 as the
-- seats, narrowing columns 1, 7, 8, 11 and 16: the order of MeetingFollowup's column list
-- (nameofstudent .. TypeConf), the registration time, refno, confirm, Remarks, then Seats.
-- (Loaded after 011.sql, which creates the table.)
ALTER TABLE webconference ADD COLUMN IF NOT EXISTS RegOn datetime NULL;
ALTER TABLE webconference
  MODIFY COLUMN nameofstudent varchar(100) FIRST,
  MODIFY COLUMN class varchar(20) AFTER nameofstudent,
  MODIFY COLUMN nameofschool varchar(200) AFTER class,
  MODIFY COLUMN schooladdress varchar(300) AFTER nameofschool,
  MODIFY COLUMN fathername varchar(100) AFTER schooladdress,
  MODIFY COLUMN mailingadd1 varchar(300) AFTER fathername,
  MODIFY COLUMN city varchar(50) AFTER mailingadd1,
  MODIFY COLUMN pin varchar(10) AFTER city,
  MODIFY COLUMN state1 varchar(50) AFTER pin,
  MODIFY COLUMN mobile varchar(20) AFTER state1,
  MODIFY COLUMN contactno varchar(20) AFTER mobile,
  MODIFY COLUMN email varchar(100) AFTER contactno,
  MODIFY COLUMN dateconf date AFTER email,
  MODIFY COLUMN TimeConf varchar(20) AFTER dateconf,
  MODIFY COLUMN TypeConf varchar(50) AFTER TimeConf,
  MODIFY COLUMN RegOn datetime NULL AFTER TypeConf,
  MODIFY COLUMN refno int NOT NULL AUTO_INCREMENT AFTER RegOn,
  MODIFY COLUMN confirm varchar(5) AFTER refno,
  MODIFY COLUMN Remarks varchar(300) AFTER confirm,
  MODIFY COLUMN Seats int AFTER Remarks;
