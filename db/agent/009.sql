-- 009_otslib: what otslib.Otsfunctions reads from the Agent database (the slip of an online
-- registration). The f_ functions (table-valued on SQL Server) are procedures here, called by the
-- SQL Server stand-in for `select * from f_x (@p)`. Registrations are the table of 007.sql.
CREATE TABLE IF NOT EXISTS registrations (
  regno VARCHAR(20) NOT NULL PRIMARY KEY
);
ALTER TABLE registrations
  ADD COLUMN IF NOT EXISTS ackno VARCHAR(30),
  ADD COLUMN IF NOT EXISTS applicationno VARCHAR(30),
  ADD COLUMN IF NOT EXISTS cname VARCHAR(100),
  ADD COLUMN IF NOT EXISTS taddress VARCHAR(400),
  ADD COLUMN IF NOT EXISTS mailid VARCHAR(100),
  ADD COLUMN IF NOT EXISTS tsid VARCHAR(20),
  ADD COLUMN IF NOT EXISTS pname VARCHAR(200),
  ADD COLUMN IF NOT EXISTS dateregd DATETIME,
  ADD COLUMN IF NOT EXISTS regtime VARCHAR(10),
  ADD COLUMN IF NOT EXISTS regmode VARCHAR(30),
  ADD COLUMN IF NOT EXISTS regby VARCHAR(50),
  ADD COLUMN IF NOT EXISTS feepart DECIMAL(12,2),
  ADD COLUMN IF NOT EXISTS taxpart DECIMAL(12,2),
  ADD COLUMN IF NOT EXISTS testfee DECIMAL(12,2),
  ADD COLUMN IF NOT EXISTS mode VARCHAR(50),
  ADD COLUMN IF NOT EXISTS tcshortname VARCHAR(30),
  ADD COLUMN IF NOT EXISTS cc VARCHAR(10),
  ADD COLUMN IF NOT EXISTS tdate VARCHAR(30),
  ADD COLUMN IF NOT EXISTS testplan VARCHAR(200),
  ADD COLUMN IF NOT EXISTS testtype VARCHAR(50),
  ADD COLUMN IF NOT EXISTS hmessage VARCHAR(400);

-- Test centres (first three letters of tcshortname) and controlling centres, with full names.
CREATE TABLE IF NOT EXISTS testcentres (
  tccode VARCHAR(10) NOT NULL PRIMARY KEY,
  testcentrefull VARCHAR(100)
);
CREATE TABLE IF NOT EXISTS controlcentres (
  cc VARCHAR(10) NOT NULL PRIMARY KEY,
  ccentrefull VARCHAR(100)
);
-- Test schedules: samplestatus 0 = no sample papers to download.
CREATE TABLE IF NOT EXISTS testschedules (
  scheduleid BIGINT NOT NULL PRIMARY KEY,
  samplestatus INT NOT NULL DEFAULT 0
);

-- A registration by its number, or by its reference number (ackno).
CREATE OR REPLACE PROCEDURE f_ehallcfoil(IN regno VARCHAR(30))
  SELECT r.cname, r.ackno, r.regno, r.feepart, r.taxpart, r.tdate, r.tcshortname, r.testfee, r.mode,
         r.dateregd, r.regmode, r.regby, r.tsid AS sid, r.applicationno, r.pname, r.taddress AS address,
         r.mailid, r.testplan, r.testtype, r.cc, r.hmessage AS message
  FROM registrations r WHERE r.regno = regno OR r.ackno = regno;

CREATE OR REPLACE PROCEDURE f_regid2regno(IN regno VARCHAR(30))
  SELECT r.regno FROM registrations r WHERE r.ackno = regno;

CREATE OR REPLACE PROCEDURE f_getrtime(IN rno VARCHAR(30))
  SELECT r.regtime FROM registrations r WHERE r.regno = rno OR r.ackno = rno;

CREATE OR REPLACE PROCEDURE f_gettcname(IN tcc VARCHAR(10))
  SELECT t.testcentrefull FROM testcentres t WHERE t.tccode = tcc;

CREATE OR REPLACE PROCEDURE f_getccname(IN cc VARCHAR(10))
  SELECT c.ccentrefull FROM controlcentres c WHERE c.cc = cc;

CREATE OR REPLACE PROCEDURE sp_getsamplestatus(IN schedule BIGINT)
  SELECT s.samplestatus FROM testschedules s WHERE s.scheduleid = schedule;
