-- 010_MSSQL Schedule (Test Schedules, Edit): cntlsheet, the room plan of a centre and test date in
-- the column order the screen reads back by position (3 room, 4 capacity, 5-14 classes 04 to 13),
-- and testdatehelp3, the programmes scheduled at a centre on a date (from schedules).
CREATE TABLE IF NOT EXISTS cntlsheet (
  sno int, testdate datetime, testcentre varchar(100), room varchar(20), capacity varchar(10),
  c04 varchar(10), c05 varchar(10), c06 varchar(10), c07 varchar(10), c08 varchar(10), c09 varchar(10),
  c10 varchar(10), c11 varchar(10), c12 varchar(10), c13 varchar(10), session varchar(10), omr varchar(20),
  tccode varchar(10)
);
CREATE OR REPLACE VIEW testdatehelp3 AS
  SELECT s.programcode AS Programcode, s.testdate, t.testcentrename
  FROM schedules s JOIN testcentres t ON t.testcentrecode = s.testcentrecode;
