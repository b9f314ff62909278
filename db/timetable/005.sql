-- 005_Examinations: the faculty of a batch (faculty.xaml, DBClass.Sovereign.getTimeTDataP).
CREATE TABLE IF NOT EXISTS batchfaculty (
  centrecode VARCHAR(10) NOT NULL,
  batchcode VARCHAR(30) NOT NULL,
  staffid VARCHAR(20) NOT NULL,
  staffname VARCHAR(100),
  subject VARCHAR(50),
  PRIMARY KEY (centrecode, batchcode, staffid)
);

CREATE OR REPLACE PROCEDURE ET_getbatch(IN batch VARCHAR(30), IN centre VARCHAR(10))
  SELECT f.staffid, f.staffname, f.subject FROM batchfaculty f
  WHERE f.centrecode = TRIM(centre) AND f.batchcode = batch ORDER BY f.subject;
