-- 011_AcademicTimeTable: the report views, import tables and procedure of its report, attendance,
-- staff in/out and PTM screens in TimeTable, derived from the screens' SQL and report formulas.
-- (Loaded after 011.sql, whose tables the views read.)

-- Absentees: the 'A' attendance rows with their class (FollowUpStud; CrystalReport3/14/38).
CREATE OR REPLACE VIEW AbsentView1 AS
  SELECT a.ClassID AS ClassId, t.FacultyID AS FacID, t.TimeStart, t.TimeEnd, a.BatchCode, a.EnrollNo, a.Dates, a.FollowUp
  FROM Attendance a JOIN TimeTable t ON t.ClassID = a.ClassID
  WHERE a.Attendance = 'A';

-- Classes of the time table for which no attendance was entered (CrystalReport27, 35).
CREATE OR REPLACE VIEW AttNotEnt AS
  SELECT t.ClassID, t.BatchCode, t.Dates, t.TimeStart, t.TimeEnd, t.FacultyID, t.Descriptions, t.Venue, t.CentCode
  FROM TimeTable t
  WHERE NOT EXISTS (SELECT 1 FROM Attendance a WHERE a.ClassID = t.ClassID);
CREATE OR REPLACE VIEW AttNotEntFID AS
  SELECT ClassID, BatchCode, Dates, TimeStart, TimeEnd, FacultyID, Descriptions, CentCode FROM AttNotEnt;

-- Batch x faculty cross tab: one cell text FDV (faculty, subject, venue) per class (CrystalReport19).
CREATE OR REPLACE VIEW TTCrossTab2 AS
  SELECT ClassID, BatchCode, CentCode, Dates, TimeStart, TimeEnd, FacultyID,
         CONCAT_WS(' / ', FacultyID, Descriptions, Venue) AS FDV
  FROM TimeTable;

-- Staff in and out with the employee's centre (CrystalReport23).
CREATE OR REPLACE VIEW Attr4 AS
  SELECT s.EmpID, i.Empcode, s.EName, s.CCentre, i.Dates, i.TimeIn, i.TimeOut, i.Venue, i.Type
  FROM InAndOut i JOIN StaffDetailsView s ON s.ECode = i.Empcode;

-- Students of a batch (CrystalReport21).
CREATE OR REPLACE VIEW Atts AS
  SELECT b.batchcode AS BatchCode, b.eno, d.CandidateName, d.cstudycentre
  FROM BatchAssociation b LEFT JOIN StudentData d ON d.EnrollmentNo = b.eno;

-- Faculty PTM schedule published by StudentPTM (CrystalReport20).
CREATE OR REPLACE VIEW FPTM AS
  SELECT ENo, FacID, CentCode, SDat AS MeetDat, EDat FROM SPTM;

-- Biometric punches as the machine's sheet lists them (ImportStaffInAndOut: columns by position,
-- 6 and 7 dates; ImportStaffTTInAndOut by name).
CREATE TABLE IF NOT EXISTS IAO1 (
  SNo varchar(20), TMNo varchar(20), EnNo varchar(50), Name varchar(100), GMNo varchar(20), Mode varchar(20),
  DateTime date, Dates date, Times varchar(20)
);

-- Performance interview sheet, 39 columns by position, the last (38) a date (ImportPerformanceInterviewRep).
CREATE TABLE IF NOT EXISTS PerformIntRep (
  C01 varchar(200), C02 varchar(200), C03 varchar(200), C04 varchar(200), C05 varchar(200), C06 varchar(200),
  C07 varchar(200), C08 varchar(200), C09 varchar(200), C10 varchar(200), C11 varchar(200), C12 varchar(200),
  C13 varchar(200), C14 varchar(200), C15 varchar(200), C16 varchar(200), C17 varchar(200), C18 varchar(200),
  C19 varchar(200), C20 varchar(200), C21 varchar(200), C22 varchar(200), C23 varchar(200), C24 varchar(200),
  C25 varchar(200), C26 varchar(200), C27 varchar(200), C28 varchar(200), C29 varchar(200), C30 varchar(200),
  C31 varchar(200), C32 varchar(200), C33 varchar(200), C34 varchar(200), C35 varchar(200), C36 varchar(200),
  C37 varchar(200), C38 varchar(200), IntDate date
);

-- Staff shift timing of a month: first class start and last class end of each faculty per day (StaffShiftTime).
DROP PROCEDURE IF EXISTS sp_TimeTable_Monthly;
CREATE PROCEDURE sp_TimeTable_Monthly(IN StartDate varchar(20), IN EndDate varchar(20))
  SELECT t.FacultyID, s.EName, t.CentCode, t.Dates, MIN(t.TimeStart) AS ShiftStart, MAX(t.TimeEnd) AS ShiftEnd
  FROM TimeTable t LEFT JOIN StaffDetailsView s ON s.EmpID = t.FacultyID
  WHERE t.Dates >= StartDate AND t.Dates <= EndDate AND t.FacultyID <> ''
  GROUP BY t.FacultyID, s.EName, t.CentCode, t.Dates
  ORDER BY t.Dates, t.FacultyID;

-- The web-meeting schedule gets a key after its eight columns, so that ScheduleOLWMeetEdit's
-- SqlCommandBuilder can write the edited rows back.
ALTER TABLE WebConTT ADD COLUMN IF NOT EXISTS SNo int NOT NULL AUTO_INCREMENT PRIMARY KEY;
