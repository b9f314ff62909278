-- 010_MSSQL: objects the built screens call that no other file ships, in their plainest form.
-- SMS credits of a centre (sendsched sums them and spends one a message; sms adds a transfer).
CREATE TABLE IF NOT EXISTS smscredits (
  sno int AUTO_INCREMENT PRIMARY KEY, centrecode varchar(10), credits int, creditby varchar(60), remark varchar(200),
  createdon datetime DEFAULT CURRENT_TIMESTAMP
);

-- Test Result Export (Testexport, testexport1): the results of a test date with the status chosen (SEL, NS, NA).
CREATE OR REPLACE PROCEDURE sp_getresultdata(IN testdate varchar(10), IN status varchar(10))
  SELECT r.regno, t.candidatename, r.testdate, r.testcentre, t.status, t.remark, t.joined
  FROM testresults t JOIN registration r ON r.regno = t.regno
  WHERE CAST(r.testdate AS date) = testdate AND t.status = status ORDER BY r.regno;

-- Selected Not Joined / Not Selected (snjexport, NotSelected: XED) and their Aid forms (sNJexportR,
-- NotSelectedR: AID): the registration centres ("code shortname") of the user's right ('*' all, or a list).
CREATE OR REPLACE PROCEDURE f_xedcontrol(IN p_userid varchar(50))
  SELECT CONCAT(a.regcentrecode, ' ', a.shortname) AS centre FROM regaddresses a JOIN Security s
    ON s.userid = p_userid AND s.Rights = 'XED' AND (s.applicablecent = '*' OR FIND_IN_SET(a.regcentrecode, s.applicablecent))
  ORDER BY a.shortname;
CREATE OR REPLACE PROCEDURE f_aidcontrol(IN p_userid varchar(50))
  SELECT CONCAT(a.regcentrecode, ' ', a.shortname) AS centre FROM regaddresses a JOIN Security s
    ON s.userid = p_userid AND s.Rights = 'AID' AND (s.applicablecent = '*' OR FIND_IN_SET(a.regcentrecode, s.applicablecent))
  ORDER BY a.shortname;

-- Reports > Transfers (transrep): the transfer requests raised between two dates, of the centres listed (all when none).
CREATE OR REPLACE PROCEDURE sp_transfers(IN date1 varchar(10), IN date2 varchar(10), IN centres varchar(1500))
  SELECT enrollmentno, oldcentre, newcentre, oldprogram, newprogram, oldfeeplan, newfeeplan, oldbatch, newbatch, reason,
         mode, requestedon, raisedby, status, approvedby, repliedon, reply, valid, finalised
  FROM ptransfers p
  WHERE LEFT(p.requestedon, 10) BETWEEN date1 AND date2
    AND (IFNULL(centres, '') = '' OR FIND_IN_SET(p.oldcentre, centres) OR FIND_IN_SET(p.newcentre, centres))
  ORDER BY p.requestedon;

-- Fee Details > Control Tables (controltables): the columns its test-date list, Show and Edit read.
ALTER TABLE feedetails
  ADD COLUMN IF NOT EXISTS testdate datetime, ADD COLUMN IF NOT EXISTS validity datetime,
  ADD COLUMN IF NOT EXISTS feehead varchar(15), ADD COLUMN IF NOT EXISTS amount decimal(15,2),
  ADD COLUMN IF NOT EXISTS strate decimal(15,2), ADD COLUMN IF NOT EXISTS insdate datetime,
  ADD COLUMN IF NOT EXISTS mode varchar(15), ADD COLUMN IF NOT EXISTS company varchar(200),
  ADD COLUMN IF NOT EXISTS chequefavour varchar(500), ADD COLUMN IF NOT EXISTS payableat varchar(100),
  ADD COLUMN IF NOT EXISTS refundable varchar(15), ADD COLUMN IF NOT EXISTS sno int NOT NULL AUTO_INCREMENT UNIQUE KEY;

-- Selected Not Joined (snjexport: snjq) and its Aid form (sNJexportR: snjq1): the test results with
-- their registrations; Proceed lists the columns as the fields to export, the export filters on
-- status (SEL, CS), regnos, regcentre and testdate.
CREATE OR REPLACE VIEW snjq AS
  SELECT t.regno AS regnos, t.candidatename, r.fathername, r.candidatemobile, r.candidatemailid,
         r.regcentre, r.testcentre, r.testdate, r.preference1, t.status, t.joined
  FROM testresults t JOIN registration r ON r.regno = t.regno;
CREATE OR REPLACE VIEW snjq1 AS SELECT * FROM snjq;

-- Reports > Cash Flow (CrReports 51): the financial years of its list ("2014-15": the report's FY
-- is 20 and the last two characters).
CREATE TABLE IF NOT EXISTS fycombo (financialyear varchar(10));

-- Registration Screen (Quick): the parents' occupations its Details of Parent page lists (also
-- entered as the screen closes, when Mono selects each page it takes down).
CREATE TABLE IF NOT EXISTS occupations (occupation varchar(100));
