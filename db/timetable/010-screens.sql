-- 010_MSSQL: objects the built screens call on the TimeTable connection that no other file ships.
-- Faculty Performance Analysis (facperformance): the faculty of a centre who teach the subject
-- chosen (batchfaculty, db/timetable/005.sql); the faculty ticked is sent on as @fid.
CREATE OR REPLACE PROCEDURE ET_getfac(IN cent varchar(10), IN dep varchar(50))
  SELECT DISTINCT staffid FROM batchfaculty WHERE centrecode = cent AND subject = dep ORDER BY staffid;
