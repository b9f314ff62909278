-- 011_AcademicTimeTable: web-conference registrations and the meeting schedule (MeetingRegView, MeetingFollowup).
CREATE TABLE IF NOT EXISTS webconference (
  refno int NOT NULL AUTO_INCREMENT PRIMARY KEY, nameofstudent varchar(100), class varchar(20), nameofschool varchar(200),
  schooladdress varchar(300), fathername varchar(100), mailingadd1 varchar(300), city varchar(50), pin varchar(10),
  state1 varchar(50), mobile varchar(20), contactno varchar(20), email varchar(100), dateconf date, TimeConf varchar(20),
  TypeConf varchar(50), Seats int, confirm varchar(5), Remarks varchar(300)
);
CREATE TABLE IF NOT EXISTS WebConTT (
  SchedDat date, TS varchar(20), Class varchar(20), DurHr varchar(10), DatOfLog datetime, Logby varchar(50),
  MeetType varchar(50), Details varchar(500)
);
