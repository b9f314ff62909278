-- 004_Project1 (exam evaluation): the admission test results that Import Admission Test Result reads
-- through the linked server, by position: (0) regno, into the remarks; (2) theory, the comma list of
-- subjects; (4) practical, the scores and (3) paper, the maximum marks, in the same order; (13) rpi;
-- rows chosen by joined (the batch) and studycentres (the centres, as a list). 010 reads the same
-- table by name, its columns (1, 5-12) kept in its order.
CREATE TABLE IF NOT EXISTS testresults (
  regno varchar(25) NOT NULL, candidatename varchar(100), theory varchar(255), paper varchar(255),
  practical varchar(255), status varchar(50), hostel varchar(50), cash varchar(50), remark varchar(200),
  validity1 datetime, validity2 datetime, validity3 datetime, joined varchar(25), rpi varchar(20),
  studycentres varchar(255)
);
ALTER TABLE testresults
  ADD COLUMN IF NOT EXISTS theory varchar(255) AFTER candidatename,
  ADD COLUMN IF NOT EXISTS paper varchar(255) AFTER theory,
  ADD COLUMN IF NOT EXISTS practical varchar(255) AFTER paper,
  ADD COLUMN IF NOT EXISTS rpi varchar(20) AFTER joined,
  ADD COLUMN IF NOT EXISTS studycentres varchar(255) AFTER rpi;
