-- 011_AcademicTimeTable: what ttblack (the weekly time-table grid) reads and writes on the local
-- server; loads after 011-timetable.sql, whose tables calview reads.
-- timestemp: the week as ttblack's Save writes it, columns by position (1 batch, 2-3 slot, 4 date,
-- 5 faculty, 6 remark, 7 venue, 8 the slot's flags, 10 cancelled, 11 activity, 12 centre, 13 the
-- week's first day).
CREATE TABLE IF NOT EXISTS timestemp (
  ClassID int NULL, BatchCode varchar(50), TimeStart varchar(10), TimeEnd varchar(10), Dates date,
  FacultyID varchar(50), Descriptions varchar(200), Venue varchar(50), Flags varchar(20), Reason varchar(200),
  IfCancelled varchar(5), Phase varchar(100), CentCode varchar(20), WeekStart date
);
-- timestemp1: the same rows as the Excel export reads them: per date and slot (slotlot), field 3
-- the faculty, 6 the remark, 7 the venue, 8 the flags.
CREATE OR REPLACE VIEW timestemp1 AS SELECT CentCode AS centcode, Dates AS dates, CONCAT(TimeStart, '-', TimeEnd) AS slotlot,
  FacultyID AS facultyid, BatchCode AS batchcode, Phase AS phase, Descriptions AS descriptions, Venue AS venue, Flags AS flags
  FROM timestemp;
-- calview: the calendar (batch controls) of each batch's lot; field 4 is the current phase.
CREATE OR REPLACE VIEW calview AS SELECT c.studycentrecode AS `study centre code`, b.batchcode AS `batch code`,
  c.startdateplanned AS `start date(p)`, c.enddateplanned AS `end date (p)`, c.phaseplanlot AS `phase plan lot`,
  b.venue AS `venue`, c.activity AS `activity`
  FROM batchcontrolst c JOIN batchdetails0 b ON b.centrecode = c.studycentrecode AND b.batchlot = c.batchlot;
