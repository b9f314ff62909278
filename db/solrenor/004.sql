-- 004_Project1 (exam evaluation): the web server's performance table, filled from academics' WEBPQ
-- (Publish on Web > Performance Data), its columns in WEBPQ's order.
CREATE TABLE IF NOT EXISTS performancetab61 (
  Qpcode varchar(20) NOT NULL, studentid varchar(20) NOT NULL, name varchar(100) NULL, batchcode varchar(20) NULL,
  subject varchar(50) NOT NULL, testdate datetime NULL, score double NULL, outof double NULL, avg1 double NULL,
  high double NULL, rpi varchar(20) NULL, remarks varchar(255) NULL, pm double NULL, nm double NULL, zm double NULL,
  centre varchar(20) NULL, PRIMARY KEY (Qpcode, studentid, subject)
);
