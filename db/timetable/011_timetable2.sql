-- 011_AcademicTimeTable: ttblack reads the staff's holidays, leave and weekly offs (StaffWHLeave,
-- written by StaffWkOffEntry in TimeTable) on the central server (Academics).
CREATE OR REPLACE VIEW academics.staffwhleave AS SELECT * FROM timetable.StaffWHLeave;
