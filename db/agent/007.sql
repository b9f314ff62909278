-- 007_hallticket: what hallticket.hallclass reads from the Agent database.
-- One row per registration for a test; f_hallticket (a table-valued function on SQL Server)
-- is a procedure here, called by the SQL Server stand-in for `select * from f_hallticket (@regno)`.
CREATE TABLE IF NOT EXISTS registrations (
  regno VARCHAR(20) NOT NULL PRIMARY KEY
);
ALTER TABLE registrations
  ADD COLUMN IF NOT EXISTS ackno VARCHAR(30),
  ADD COLUMN IF NOT EXISTS cname VARCHAR(100),
  ADD COLUMN IF NOT EXISTS taddress VARCHAR(400),
  ADD COLUMN IF NOT EXISTS mailid VARCHAR(100),
  ADD COLUMN IF NOT EXISTS tsid VARCHAR(20),
  ADD COLUMN IF NOT EXISTS pname VARCHAR(200),
  ADD COLUMN IF NOT EXISTS rcname VARCHAR(100),
  ADD COLUMN IF NOT EXISTS strno VARCHAR(30),
  ADD COLUMN IF NOT EXISTS dateregd DATETIME,
  ADD COLUMN IF NOT EXISTS feepart DECIMAL(12,2),
  ADD COLUMN IF NOT EXISTS taxpart DECIMAL(12,2),
  ADD COLUMN IF NOT EXISTS testfee DECIMAL(12,2),
  ADD COLUMN IF NOT EXISTS taxstatus VARCHAR(30),
  ADD COLUMN IF NOT EXISTS tcsname VARCHAR(100),
  ADD COLUMN IF NOT EXISTS mode VARCHAR(50),
  ADD COLUMN IF NOT EXISTS tcname VARCHAR(100),
  ADD COLUMN IF NOT EXISTS sscentre VARCHAR(100),
  ADD COLUMN IF NOT EXISTS tdate VARCHAR(30),
  ADD COLUMN IF NOT EXISTS testplan VARCHAR(200),
  ADD COLUMN IF NOT EXISTS testtype VARCHAR(50),
  ADD COLUMN IF NOT EXISTS ccname VARCHAR(100),
  ADD COLUMN IF NOT EXISTS samplelink VARCHAR(200),
  ADD COLUMN IF NOT EXISTS hmessage VARCHAR(400),
  ADD COLUMN IF NOT EXISTS fcd VARCHAR(30),
  ADD COLUMN IF NOT EXISTS bcd VARCHAR(30),
  ADD COLUMN IF NOT EXISTS company VARCHAR(10);

-- The online account of a registration (user name, password, profile status).
CREATE TABLE IF NOT EXISTS onlineaccounts (
  regno VARCHAR(20) NOT NULL PRIMARY KEY,
  username VARCHAR(50),
  password VARCHAR(50),
  profilestatus VARCHAR(50)
);

-- Registrations whose hall tickets are to be printed (and mailed).
CREATE TABLE IF NOT EXISTS emailhalltickets (
  regno VARCHAR(20) NOT NULL
);

CREATE OR REPLACE PROCEDURE f_hallticket(IN regno VARCHAR(20))
  SELECT r.regno, r.rcname, r.strno, r.dateregd, r.ackno, r.cname, r.taddress, r.feepart, r.taxpart,
         r.testfee, r.taxstatus, r.tcsname, r.mode, r.tsid, r.mailid, r.pname, r.tcname, r.sscentre,
         r.tdate, r.testplan, r.testtype, r.ccname, r.samplelink, r.hmessage, r.fcd, r.bcd, r.company
  FROM registrations r WHERE r.regno = regno;

CREATE OR REPLACE PROCEDURE sp_getonlineac1(IN regno VARCHAR(20))
  SELECT a.username, a.password, a.profilestatus FROM onlineaccounts a WHERE a.regno = regno;

CREATE OR REPLACE PROCEDURE sp_getemails1()
  SELECT e.regno FROM emailhalltickets e;
