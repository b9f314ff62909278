-- 011_AcademicTimeTable: what its start reads in TimeTable (Mainfrm_Load: the TSE right).
CREATE TABLE IF NOT EXISTS Security (
  UserId varchar(50) NOT NULL,
  Rights varchar(10) NOT NULL
);

-- 011_AcademicTimeTable: the screens' tables in TimeTable (columns as the code reads and writes them).
CREATE TABLE IF NOT EXISTS TimeTable (
  ClassID int NOT NULL AUTO_INCREMENT PRIMARY KEY, BatchCode varchar(50), TimeStart varchar(10), TimeEnd varchar(10),
  Dates date, FacultyID varchar(50), Descriptions varchar(200), Venue varchar(50), RearrangedTo varchar(50),
  Reason varchar(200), IfCancelled varchar(5), Phase varchar(50), CentCode varchar(20)
);
CREATE TABLE IF NOT EXISTS TimeTableReArr (
  ClassID int, BatchCode varchar(50), TimeStart varchar(10), TimeEnd varchar(10), Dates date, FacultyID varchar(50),
  Descriptions varchar(200), Venue varchar(50), RearrangedTo varchar(50), Reason varchar(200), IfCancelled varchar(5),
  Phase varchar(50), CentCode varchar(20), LogBy varchar(50), AccessTime datetime
);
CREATE TABLE IF NOT EXISTS TimeTableF (
  ClassID int, BatchCode varchar(50), TimeStart varchar(10), TimeEnd varchar(10), Dates date, FacultyID varchar(50),
  Descriptions varchar(200), Venue varchar(50), CentCode varchar(20)
);
CREATE TABLE IF NOT EXISTS ClassStartLate (
  ClassID int, TimeStart varchar(10), TimeEnd varchar(10), ActualTS varchar(10), ActualTE varchar(10),
  LateStartBy varchar(30), LateEndBy varchar(30)
);
CREATE TABLE IF NOT EXISTS BatchDetails (
  BatchCode varchar(50) NOT NULL, CentCode varchar(20), EndDat date NULL, CPFID varchar(50), CCFID varchar(50),
  CMFID varchar(50), CBFID varchar(50), CSFID varchar(50), CEFID varchar(50)
);
CREATE TABLE IF NOT EXISTS BatchAssociation (
  eno varchar(50), batchcode varchar(50), enddate date NULL, reason varchar(200), cstudy varchar(20)
);
CREATE TABLE IF NOT EXISTS Attendance (
  ClassID int, EnrollNo varchar(50), Attendance varchar(1), BatchCode varchar(50), Dates date, FollowUp varchar(200),
  FollowedBy varchar(50), FollowedOn date NULL
);
CREATE TABLE IF NOT EXISTS AbsentReason (Reason varchar(200));
CREATE TABLE IF NOT EXISTS StudentData (
  StudID varchar(50), CandidateName varchar(100), BlackListed varchar(5), EnrollmentNo varchar(50),
  cstudycentre varchar(20), spass varchar(50) NULL, ppass varchar(50) NULL
);
CREATE TABLE IF NOT EXISTS StaffDetailsView (
  EmpID varchar(50), ECode varchar(50) UNIQUE, EName varchar(100), Cat varchar(50), CCentre varchar(50), CDept varchar(50)
);
CREATE TABLE IF NOT EXISTS Staff (LoginID varchar(50) PRIMARY KEY, Pass varchar(50));
CREATE TABLE IF NOT EXISTS Venue (Venue varchar(50), CentCode varchar(20));
CREATE TABLE IF NOT EXISTS PhaseTab (
  SNo int NOT NULL AUTO_INCREMENT PRIMARY KEY, Phase varchar(50), Batchcode varchar(50), CentCode varchar(20)
);
CREATE TABLE IF NOT EXISTS LeaveApps (
  ENo varchar(50), DatF date, TimeF varchar(10), DatT date, TimeT varchar(10), ApplyBy varchar(50), OnGrOf varchar(200),
  ApproveBy varchar(50), ApprName varchar(100), CentCode varchar(20)
);
CREATE TABLE IF NOT EXISTS calendaractivity (
  sno int NOT NULL AUTO_INCREMENT PRIMARY KEY, BatchCode varchar(50), Activity varchar(200), StartDate date,
  EndDate date, centcode varchar(20), remarks varchar(200)
);
-- StaffWHLeave: columns in the order StaffWkOffEntry's grid and ttblack read them (5 IsFulDay, 10 the key);
-- WkStartOn is the week's Monday as the screen writes it (dd-MMM-yyyy).
CREATE TABLE IF NOT EXISTS StaffWHLeave (
  Dates date, EmpID varchar(50), OffType varchar(50), TimeF varchar(10), TimeT varchar(10), IsFulDay varchar(5),
  Reason varchar(200), WkStartOn varchar(20), CentCode varchar(20), Category varchar(50),
  SNo int NOT NULL AUTO_INCREMENT PRIMARY KEY
);
CREATE TABLE IF NOT EXISTS InAndOut (
  Empcode varchar(50), Venue varchar(50), Dates date, TimeIn varchar(10), TimeOut varchar(10), Centcode varchar(20),
  Type varchar(20)
);
CREATE TABLE IF NOT EXISTS Circular (
  CentCode varchar(20), BatchCode varchar(50), Circular text, DOC datetime, Subject varchar(200), filepath varchar(300),
  logby varchar(50)
);
CREATE TABLE IF NOT EXISTS StaffCircular (
  StaffID varchar(50), Circular text, DOC datetime, Subject varchar(200), filepath varchar(300), logby varchar(50),
  EmpType varchar(50), FID varchar(50), Type varchar(20), cencode varchar(20)
);
CREATE TABLE IF NOT EXISTS SFeedBack (
  fbid int NOT NULL AUTO_INCREMENT PRIMARY KEY, eno varchar(50), sname varchar(100), batchcode varchar(50),
  centcode varchar(20), subject varchar(200), dates datetime, email varchar(100), fbmsg text, Mob varchar(20),
  actionMsg text, actionby varchar(50), actionOn datetime NULL, ToNationalAO varchar(1)
);
CREATE TABLE IF NOT EXISTS fbthread (
  thread_date datetime, eno varchar(50), FBID int, ThreadMessage text, ThreadFrom varchar(50), ReplyBy varchar(50),
  Designation varchar(100)
);
CREATE TABLE IF NOT EXISTS SPTM (ENo varchar(50), FacID varchar(50), CentCode varchar(20), SDat date, EDat date);
CREATE TABLE IF NOT EXISTS WebConTT (
  SchedDat date, TS varchar(20), Class varchar(20), DurHr varchar(10), DatOfLog datetime, Logby varchar(50),
  MeetType varchar(50), Details varchar(500)
);
CREATE TABLE IF NOT EXISTS PerformIntRepT (
  Enrollment varchar(50), Subject varchar(100), Descriptions text, ImgFileName varchar(200), Folder int, DatOfImport datetime
);
CREATE TABLE IF NOT EXISTS LoginTimeTable (
  UserID varchar(50), Pass varchar(50), eName varchar(100), Dept varchar(50), Centre varchar(50)
);
CREATE TABLE IF NOT EXISTS ECampaignCallBack (EMailID varchar(100), AccessTime datetime, CallBackMsg text);
CREATE TABLE IF NOT EXISTS ECampaignStudentDetails (
  SName varchar(100), FName varchar(100), SPhone varchar(20), FPhone varchar(20), MPhone varchar(20), SMob varchar(20),
  FMob varchar(20), MMob varchar(20), EMailID varchar(100), PageVisitedOn datetime, Subject_Message text
);
CREATE TABLE IF NOT EXISTS BatchwiseRep (
  eno varchar(50), sname varchar(100), batchcode varchar(50), TotClsSch int, TotClsP int, AttPer decimal(6,2),
  Mon varchar(20), SDat date, EDat date
);
CREATE TABLE IF NOT EXISTS BatchwiseRepIrr LIKE BatchwiseRep;
CREATE TABLE IF NOT EXISTS BatchwiseRepDrp LIKE BatchwiseRep;
CREATE TABLE IF NOT EXISTS FollowUpRep2 (FollowedBy varchar(50), TotFollowup int, Followedon date, TotEnos int);
CREATE TABLE IF NOT EXISTS FollowUpCons (
  Dates date, Batches varchar(50), TotStud int, TotP int, TotA int, FolComp int, FolPen int, TotL int
);
