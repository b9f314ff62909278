-- 010_MSSQL: procedures the screens call on the TimeTable connection that no other file ships.
-- Faculty Performance Analysis (facperformance Proceed): each batch of the centre where the faculty
-- teaches the subject (batchfaculty), with the classes the faculty held in it between the dates
-- (TimeTable, cancelled ones left out: Yes, Y, 1) and their students' attendance (P, A).
CREATE OR REPLACE PROCEDURE ET_getfacperformance(IN cent varchar(10), IN fid varchar(50), IN `start` varchar(10),
  IN `end` varchar(10), IN sub varchar(50))
  SELECT f.batchcode, f.staffname, f.subject, COUNT(DISTINCT t.ClassID) AS classes,
         IFNULL(SUM(a.Attendance = 'P'), 0) AS present, IFNULL(SUM(a.Attendance = 'A'), 0) AS absent,
         ROUND(100 * SUM(a.Attendance = 'P') / NULLIF(COUNT(a.Attendance), 0), 2) AS attendancepercent
  FROM batchfaculty f
  LEFT JOIN TimeTable t ON t.BatchCode = f.batchcode AND t.FacultyID = f.staffid AND t.Dates BETWEEN `start` AND `end`
    AND IFNULL(t.IfCancelled, '') NOT IN ('Yes', 'Y', '1')
  LEFT JOIN Attendance a ON a.ClassID = t.ClassID
  WHERE f.centrecode = cent AND f.staffid = fid AND f.subject = sub
  GROUP BY f.batchcode, f.staffname, f.subject ORDER BY f.batchcode;
