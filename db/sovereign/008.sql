-- 008_MiveZa (and 003_Enrollment's login): what Sovereign Home reads and writes in the Sovereign
-- database, derived from the callers. Procedure parameters carry the callers' names without the @.

-- Users: the login's rights (splr), centres, account type and the approval rights (spls).
-- One layout in every part's file: Fee Collection's mails read the name at position 1 and the
-- address at 6 (feeapprove.vb, feeapprove1.vb); the other callers read columns by name.
CREATE TABLE IF NOT EXISTS passpass (
  username varchar(50) NOT NULL,
  sname varchar(100) NULL,
  Password varchar(50) NULL,
  centres varchar(4000) NULL,
  Active varchar(1) NULL,
  actype varchar(10) NULL,
  candidatemailid varchar(100) NULL
);
ALTER TABLE passpass ADD COLUMN IF NOT EXISTS centres varchar(4000) NULL;
ALTER TABLE passpass ADD COLUMN IF NOT EXISTS Active varchar(1) NULL;
ALTER TABLE passpass ADD COLUMN IF NOT EXISTS actype varchar(10) NULL;
ALTER TABLE passpass ADD COLUMN IF NOT EXISTS splr varchar(500) NULL;
ALTER TABLE passpass ADD COLUMN IF NOT EXISTS spls varchar(500) NULL;

CREATE TABLE IF NOT EXISTS softversion (softname varchar(50) NOT NULL PRIMARY KEY, version varchar(20));

-- One row per registration/enrollment: what the lookups of Home read.
CREATE TABLE IF NOT EXISTS students (
  regno varchar(20) NOT NULL PRIMARY KEY, eno varchar(25), sid varchar(20), name varchar(100),
  centre varchar(10), program varchar(25), study varchar(100), feeacno varchar(50), zfeeacno varchar(50),
  onlineuser varchar(50), batch varchar(100), emailstat varchar(10), htstate varchar(50));

-- Fee plans and the fee calculator's sheet.
CREATE TABLE IF NOT EXISTS feeplan (plancode varchar(100) NOT NULL, centrecode varchar(10), programcode varchar(10),
  validfrom date, validtill date);
CREATE TABLE IF NOT EXISTS feeplandet (plancode varchar(100) NOT NULL, feehead varchar(15), amount bigint,
  stax decimal(15,2), insdated varchar(10), mode varchar(15), category varchar(100), favour varchar(200), tabcode varchar(100));
CREATE TABLE IF NOT EXISTS feecalc (centrecode varchar(10), programcode varchar(10), testdate date, plancode varchar(100),
  feehead varchar(15), feedues bigint, stax decimal(15,2), insdated varchar(10), mode varchar(15), category varchar(100),
  favour varchar(200), scholarship varchar(500), scholvalue bigint);
CREATE TABLE IF NOT EXISTS feecalct (regno varchar(25), sc varchar(10), prog varchar(10), fpcode varchar(500), uname varchar(10),
  batch varchar(500), frmdate varchar(10), reason varchar(500), say varchar(10), taboption varchar(50));
CREATE TABLE IF NOT EXISTS TestResultsNew (regno varchar(20), testname varchar(100), marks int, result varchar(50));
CREATE TABLE IF NOT EXISTS scholarships (centre varchar(10), program varchar(25), feehead varchar(15), percent decimal(5,2),
  validtill date);
CREATE TABLE IF NOT EXISTS tabexception (centre varchar(10), say varchar(10), program varchar(10));

-- Dues, payments, instruments and wallets of enrollments.
CREATE TABLE IF NOT EXISTS dues (regno varchar(25), scholtype varchar(500), feehead varchar(15), amount bigint,
  strate decimal(15,2), insdate varchar(50), mode varchar(15), feecategory varchar(500), scholper decimal(15,2),
  favour varchar(1000), refundable varchar(15), clubid int, splitid int);
-- payments is one table shared with 010 (its fee screens read it by name, and 010's additional writes
-- a new row by position, so the columns stand in that order: 0 instrument id ... 29 collected on);
-- sno is the row's own key, fav and copied are 008's.
CREATE TABLE IF NOT EXISTS payments (
  instrumentid varchar(40), enrollmentno varchar(25), receiptno varchar(100), mode varchar(15),
  instrumentno varchar(30), insdated datetime, drawnfrom varchar(200), insamount decimal(12,2),
  insdue decimal(12,2), instax decimal(12,2), clearingtype varchar(20), accountcat varchar(100),
  accountname varchar(100), status varchar(30), gremark varchar(500), paymentsid varchar(40),
  parentcode varchar(10), enteredby varchar(100), enteredon varchar(20), payfor varchar(200),
  adminc decimal(12,2), programcode varchar(10), currentcode varchar(10), adminst decimal(12,2),
  insertnow int, updatenow int, splitid varchar(20), replaced varchar(25), changedby varchar(60),
  collectedon datetime);
ALTER TABLE payments ADD COLUMN IF NOT EXISTS sno int AUTO_INCREMENT UNIQUE KEY,
  ADD COLUMN IF NOT EXISTS fav varchar(200), ADD COLUMN IF NOT EXISTS copied int DEFAULT 0;
CREATE TABLE IF NOT EXISTS wallet (id int AUTO_INCREMENT PRIMARY KEY, user varchar(25), who varchar(500), mode varchar(15),
  insno varchar(20), insdate varchar(10), drawn varchar(100), amt int, vtill varchar(10), usedfor varchar(100),
  centre varchar(10), acc varchar(50), splfee int, refno varchar(50) UNIQUE);
CREATE TABLE IF NOT EXISTS bank (bankname varchar(100));
CREATE TABLE IF NOT EXISTS additionalfee (company varchar(100), category varchar(100), feehead varchar(15));
CREATE TABLE IF NOT EXISTS neft (slno bigint, regno varchar(50), amt bigint, usedfor varchar(200));
-- Logos uploaded from Home's Admin menu, keyed by the file's name.
CREATE TABLE IF NOT EXISTS images (enrollmentno varchar(30) NOT NULL PRIMARY KEY, image_data longblob);

-- Collections of the MIS-Finance reports (mode Cash/Wallet/Card/NEFT/Tab) and the export tables.
CREATE TABLE IF NOT EXISTS collections (centre varchar(10), paydate date, mode varchar(20), amount bigint,
  regno varchar(20), insno varchar(30), status varchar(30));
CREATE TABLE IF NOT EXISTS transfers (eno varchar(25), fromcentre varchar(10), tocentre varchar(10), tdate date,
  amount bigint, kind varchar(20));

CREATE OR REPLACE VIEW t_ecountv AS
  SELECT s.centre, s.program, COUNT(s.eno) AS enrollments FROM students s WHERE s.eno IS NOT NULL GROUP BY s.centre, s.program;
CREATE OR REPLACE VIEW batchtv AS
  SELECT s.centre, s.batch, COUNT(*) AS strength FROM students s WHERE s.eno IS NOT NULL GROUP BY s.centre, s.batch;
CREATE OR REPLACE VIEW strfollowv AS
  SELECT d.regno, d.feehead, d.amount, d.insdate FROM dues d WHERE d.feehead = 'STR';
CREATE OR REPLACE VIEW transfersdatav AS SELECT * FROM transfers WHERE kind = 'transfer';
CREATE OR REPLACE VIEW pfeedues1datav AS SELECT * FROM transfers WHERE kind = 'upgrade';
CREATE OR REPLACE VIEW tpaymentsv AS SELECT * FROM transfers WHERE kind = 'payment';

DELIMITER //
CREATE OR REPLACE PROCEDURE sp_login(IN userid varchar(50), IN pass varchar(50), IN centre varchar(10))
BEGIN
  IF EXISTS (SELECT 1 FROM passpass p WHERE p.username = userid AND p.Password = pass AND p.Active = '1'
             AND (p.centres = '*' OR INSTR(p.centres, centre) > 0)) THEN
    SELECT '1' AS ok, p.splr, p.centres, p.actype FROM passpass p WHERE p.username = userid LIMIT 1;
  ELSE
    SELECT '0' AS ok;
  END IF;
END//
CREATE OR REPLACE PROCEDURE ES_checkver(IN softname varchar(50))
  SELECT v.version FROM softversion v WHERE v.softname = softname//
CREATE OR REPLACE PROCEDURE sp_Egetspls(IN userid varchar(20))
  SELECT IFNULL(p.spls, '') FROM passpass p WHERE p.username = userid//

CREATE OR REPLACE PROCEDURE sp_Check_HallticketAvailability(IN regno varchar(20))
  SELECT s.htstate FROM students s WHERE s.regno = regno//
CREATE OR REPLACE PROCEDURE sp_getemailstat(IN regno varchar(20))
  SELECT s.emailstat FROM students s WHERE s.regno = regno//
-- An enrollment as Home's Edit (0 eno, 1 regno, 6 centre, 7 program) and 010's acknowledgement
-- (str15_each: 2 sid, 3 fee plan, 5 enrolled by, 8 admission batch, 9 induction, 10 commencement,
-- 12 enrollment date, 13 name, 14 father, 15 mother, 16 mailing address, 17 birth date, 18 sex,
-- 19 mobile, 20 email; 4 and 11 no caller reads) read it: Home's students row or 010's
-- enrollments row, with the student's details (StudentID) and the mother of the registration.
CREATE OR REPLACE PROCEDURE sp_getenoreport(IN eno varchar(25))
  SELECT k.eno, COALESCE(s.regno, e.regno) AS regno, COALESCE(s.sid, e.sid) AS sid, e.feeplancode, s.study,
    e.enrolledby, COALESCE(s.centre, e.cstudycentre) AS centre, COALESCE(s.program, e.cprogram) AS program,
    COALESCE(e.admissionbatch, s.batch) AS admissionbatch, e.inductionvenue,
    DATE_FORMAT(e.commencedate, '%d-%b-%Y') AS commencement, s.batch, e.enrollmentdate,
    COALESCE(s.name, e.candidatename, d.candidatename) AS name, d.fathername,
    (SELECT r.mothername FROM registration r WHERE r.regno = COALESCE(s.regno, e.regno) LIMIT 1) AS mothername,
    CONCAT_WS(', ', d.mailingaddress1, d.mailingaddress2, d.mailingcity, d.mailingstate, d.mailingpin) AS address,
    d.dateofbirth, d.sex, d.candidatemobile, d.candidatemailid
  FROM (SELECT eno AS eno) k LEFT JOIN students s ON s.eno = k.eno LEFT JOIN enrollments e ON e.enrollmentno = k.eno
    LEFT JOIN StudentID d ON d.studID = COALESCE(s.sid, e.sid)
  WHERE s.eno IS NOT NULL OR e.enrollmentno IS NOT NULL LIMIT 1//
CREATE OR REPLACE PROCEDURE sp_getpnr(IN regno varchar(20))
  SELECT s.study, s.program, s.name FROM students s WHERE s.regno = regno//
CREATE OR REPLACE PROCEDURE sp_findsource1(IN searchtext varchar(250))
  SELECT s.sid FROM students s WHERE searchtext IN (s.eno, s.regno, s.sid)//
CREATE OR REPLACE PROCEDURE sp_getdirectdetails(IN regno varchar(20))
  SELECT s.regno, s.name, s.feeacno, s.zfeeacno, s.onlineuser FROM students s WHERE s.regno = regno//
CREATE OR REPLACE PROCEDURE sp_AcNotoEno(IN AcNo varchar(100))
  SELECT s.eno, s.regno, s.name, s.centre, s.program FROM students s WHERE AcNo IN (s.feeacno, s.zfeeacno)//
CREATE OR REPLACE PROCEDURE sp_fpeerror(IN regno varchar(20))
  SELECT s.regno FROM students s WHERE s.regno = regno//

-- Exports: the fill procedures refresh the rows their views show; the export procedures return them.
CREATE OR REPLACE PROCEDURE sp_getecount(IN centres varchar(200))
  SELECT COUNT(*) FROM t_ecountv v WHERE centres = '*' OR INSTR(centres, v.centre) > 0//
CREATE OR REPLACE PROCEDURE sp_getbatchstrength(IN centres varchar(200))
  SELECT COUNT(*) FROM batchtv v WHERE centres = '*' OR INSTR(centres, v.centre) > 0//
CREATE OR REPLACE PROCEDURE sp_strfollow(IN centre varchar(200))
  SELECT COUNT(*) FROM strfollowv//
CREATE OR REPLACE PROCEDURE sp_gettrans(IN startdate varchar(10), IN enddate varchar(10))
  SELECT COUNT(*) FROM transfers t WHERE t.tdate BETWEEN startdate AND enddate//
CREATE OR REPLACE PROCEDURE sp_getupgdue(IN startdate varchar(10), IN enddate varchar(10))
  SELECT COUNT(*) FROM transfers t WHERE t.tdate BETWEEN startdate AND enddate//
CREATE OR REPLACE PROCEDURE sp_gettranspay(IN startdate varchar(10), IN enddate varchar(10))
  SELECT COUNT(*) FROM transfers t WHERE t.tdate BETWEEN startdate AND enddate//
-- The server's export job: its shell steps are results with one column xp_cmdshell, which the SQL
-- Server stand-in carries out as xp_cmdshell, returning their output (the old archive goes, the
-- view's rows become the sheet, packed under the .rar name and put on the FTP area): five results.
CREATE OR REPLACE PROCEDURE sp_exportasrar(IN dbname varchar(100), IN viewname varchar(100), IN filename varchar(500), IN rarname varchar(100))
BEGIN
  SELECT CONCAT('del ', rarname) AS xp_cmdshell;
  SET @q = CONCAT('SELECT * FROM `', REPLACE(dbname, '`', ''), '`.`', REPLACE(viewname, '`', ''), '`');
  PREPARE st FROM @q; EXECUTE st; DEALLOCATE PREPARE st;
  SELECT CONCAT('bcp ', filename) AS xp_cmdshell;
  SELECT CONCAT('rar ', rarname) AS xp_cmdshell;
  SELECT CONCAT('ftp ', rarname) AS xp_cmdshell;
END//
CREATE OR REPLACE PROCEDURE sp_exportasrare(IN dbname varchar(100), IN viewname varchar(100), IN filename varchar(500), IN rarname varchar(100))
  CALL sp_exportasrar(dbname, viewname, filename, rarname)//
CREATE OR REPLACE PROCEDURE sp_exportconfirmationdata(IN dbname varchar(100), IN viewname varchar(100), IN filename varchar(500), IN rarname varchar(100))
  CALL sp_exportasrar(dbname, viewname, filename, rarname)//
-- Pre-result analysis of a test date ('' = all; the regno holds it as ddMMyy at 10-15): per centre
-- and program the registrations and those with a result, exported as preresult.xls.
CREATE OR REPLACE PROCEDURE sp_fillpreresult3(IN testdate varchar(10))
BEGIN
  DROP TEMPORARY TABLE IF EXISTS preresult;
  CREATE TEMPORARY TABLE preresult AS
    SELECT STR_TO_DATE(SUBSTRING(s.regno, 10, 6), '%d%m%y') AS tdate, s.centre, s.program,
      COUNT(DISTINCT s.regno) AS registered, COUNT(DISTINCT r.regno) AS results
    FROM students s LEFT JOIN TestResultsNew r ON r.regno = s.regno
    WHERE LENGTH(s.regno) = 19 AND (testdate = '' OR SUBSTRING(s.regno, 10, 6) = DATE_FORMAT(testdate, '%d%m%y'))
    GROUP BY 1, s.centre, s.program;
  CALL spf_export('preresult', 'preresult.xls', 'preresult.rar');
END//

-- Fee calculator.
CREATE OR REPLACE PROCEDURE sp_getfeeplans(IN centre varchar(10), IN program varchar(10), IN testdate varchar(10))
  SELECT f.plancode FROM feeplan f WHERE f.centrecode = centre AND f.programcode = program
    AND testdate BETWEEN f.validfrom AND f.validtill//
CREATE OR REPLACE PROCEDURE sp_feecalcsheet(IN centre varchar(10), IN program varchar(10), IN testdate varchar(10), IN feeplan varchar(500))
  SELECT c.feehead, c.feedues, c.stax, c.insdated, c.mode, c.category, c.favour, c.scholarship, c.scholvalue
  FROM feecalc c WHERE c.centrecode = centre AND c.programcode = program AND c.testdate = testdate AND c.plancode = feeplan//
CREATE OR REPLACE PROCEDURE sp_createfeecal(IN centre varchar(10), IN program varchar(10), IN testdate varchar(10), IN feeplan varchar(500))
BEGIN
  DELETE FROM feecalc WHERE centrecode = centre AND programcode = program AND feecalc.testdate = testdate AND plancode = feeplan;
  INSERT INTO feecalc SELECT centre, program, testdate, feeplan, d.feehead, d.amount, ROUND(d.amount * d.stax / 100),
    d.insdated, d.mode, d.category, d.favour, '', 0 FROM feeplandet d WHERE d.plancode = feeplan;
  CALL sp_feecalcsheet(centre, program, testdate, feeplan);
END//
CREATE OR REPLACE PROCEDURE sp_applyschol(IN centre varchar(10), IN program varchar(10), IN testdate varchar(10), IN feeplan varchar(500),
  IN scholname varchar(500), IN fh varchar(10), IN sp varchar(10), IN code varchar(10))
BEGIN
  UPDATE feecalc c JOIN feeplandet d ON d.plancode = c.plancode AND d.feehead = c.feehead
    SET c.scholarship = scholname, c.scholvalue = IF(code = 'P', ROUND(d.amount * sp / 100), sp),
        c.feedues = d.amount - IF(code = 'P', ROUND(d.amount * sp / 100), sp),
        c.stax = ROUND((d.amount - IF(code = 'P', ROUND(d.amount * sp / 100), sp)) * d.stax / 100)
    WHERE c.centrecode = centre AND c.programcode = program AND c.testdate = testdate AND c.plancode = feeplan AND c.feehead = fh;
  CALL sp_feecalcsheet(centre, program, testdate, feeplan);
END//

-- Fee sheet of an enrollment (fcalc1): Favour, Category, Insdate, Mode, Feehead, Fee, stax, Refundable, tobe, scholtype, scholper.
CREATE OR REPLACE PROCEDURE sp_feecalc1(IN fpcode varchar(1000))
  SELECT d.favour, d.category, d.insdated, d.mode, d.feehead, d.amount, d.stax, NULL, NULL, NULL, NULL
  FROM feeplandet d WHERE d.plancode = fpcode AND IFNULL(d.tabcode, '') = ''//
CREATE OR REPLACE PROCEDURE sp_feecalctab(IN fpcode varchar(1000), IN tabcode varchar(100))
  SELECT d.favour, d.category, d.insdated, d.mode, d.feehead, d.amount, d.stax, NULL, NULL, NULL, NULL
  FROM feeplandet d WHERE d.plancode = fpcode AND IFNULL(d.tabcode, '') IN ('', tabcode)//
CREATE OR REPLACE PROCEDURE sp_feecalctab1(IN fpcode varchar(1000), IN tabcode varchar(100))
  CALL sp_feecalctab(fpcode, tabcode)//
CREATE OR REPLACE PROCEDURE defaultclub2(IN eno varchar(50))
  SELECT d.favour, d.feecategory, d.insdate, d.mode, d.feehead, d.amount, d.strate, d.refundable, NULL, d.scholtype, d.scholper
  FROM dues d WHERE d.regno = eno//
CREATE OR REPLACE PROCEDURE sp_getschols3(IN regno varchar(25), IN dcentre varchar(10), IN program varchar(25), IN validtill varchar(10))
  SELECT s.centre, s.program, s.validtill, s.feehead, s.percent FROM scholarships s
  WHERE s.centre = dcentre AND s.program = program AND s.validtill >= validtill//
CREATE OR REPLACE PROCEDURE sp_tabexception(IN centre varchar(10), IN say varchar(10), IN program varchar(10))
  SELECT IF(EXISTS (SELECT 1 FROM tabexception t WHERE t.centre = centre AND t.say = say AND t.program = program), 'Yes', 'No')//
CREATE OR REPLACE PROCEDURE sp_checktabN2(IN regno varchar(25), IN centre varchar(20), IN say int)
  SELECT IFNULL((SELECT CONCAT('TAB Payment found @', c.insno) FROM collections c WHERE c.regno = regno AND c.mode = 'Tab' LIMIT 1),
    'TAB Payment not found')//
CREATE OR REPLACE PROCEDURE sp_insertfeecalctt(IN regno varchar(25), IN sc varchar(10), IN prog varchar(10), IN fpcode varchar(500),
  IN uname varchar(10), IN batch varchar(500), IN frmdate varchar(10), IN reason varchar(500), IN say varchar(10), IN taboption varchar(50))
BEGIN
  INSERT INTO feecalct VALUES (regno, sc, prog, fpcode, uname, batch, frmdate, reason, say, taboption);
  SELECT 'Saved';
END//
CREATE OR REPLACE PROCEDURE sp_collection2(IN eno varchar(25))
BEGIN
  DELETE FROM dues WHERE dues.regno = eno;
  SELECT 'Cleared';
END//
CREATE OR REPLACE PROCEDURE sp_insertduesR(IN regno varchar(25), IN scholtype varchar(500), IN feehead varchar(15), IN amount bigint,
  IN strate decimal(15,2), IN insdate varchar(50), IN mode varchar(15), IN feecategory varchar(500), IN scholper decimal(15,2),
  IN favour varchar(1000), IN refundable varchar(15))
BEGIN
  INSERT INTO dues (regno, scholtype, feehead, amount, strate, insdate, mode, feecategory, scholper, favour, refundable)
    VALUES (regno, scholtype, feehead, amount, strate, insdate, mode, feecategory, scholper, favour, refundable);
  SELECT 'Saved';
END//

-- Additional fee of an enrollment.
CREATE OR REPLACE PROCEDURE sp_getadditional()
  SELECT a.company, a.category, a.feehead FROM additionalfee a//
CREATE OR REPLACE PROCEDURE sp_getbank()
  SELECT b.bankname FROM bank b ORDER BY b.bankname//
CREATE OR REPLACE PROCEDURE sp_insertduesRe(IN regno varchar(25), IN scholtype varchar(500), IN feehead varchar(15), IN amount bigint,
  IN strate decimal(15,2), IN insdate varchar(50), IN mode varchar(15), IN feecategory varchar(500), IN scholper decimal(15,2),
  IN favour varchar(1000), IN refundable varchar(15), IN clubid int, IN splitid int)
BEGIN
  INSERT INTO dues VALUES (regno, scholtype, feehead, amount, strate, insdate, mode, feecategory, scholper, favour, refundable, clubid, splitid);
  SELECT 'Saved';
END//
CREATE OR REPLACE PROCEDURE sp_insertpaymentsn(IN eno varchar(25), IN mode varchar(10), IN insno varchar(10), IN dated varchar(50),
  IN drawnfrom varchar(200), IN insamount bigint, IN insdue bigint, IN instax decimal(10,2), IN cat varchar(200), IN grem varchar(200),
  IN eby varchar(100), IN ccode varchar(10), IN enteron varchar(10), IN payid int, IN splitid int, IN fav varchar(200))
BEGIN
  INSERT INTO payments (enrollmentno, mode, instrumentno, insdated, drawnfrom, insamount, insdue, instax, accountcat, gremark,
    enteredby, currentcode, enteredon, fav)
    VALUES (eno, mode, insno, dated, drawnfrom, insamount, insdue, instax, cat, grem, eby, ccode, enteron, fav);
  SELECT 'Saved';
END//
CREATE OR REPLACE PROCEDURE NEFT_update_usedforremark(IN regno varchar(50), IN amt bigint, IN slno bigint)
BEGIN
  UPDATE neft n SET n.usedfor = CONCAT('Additional ', regno) WHERE n.slno = slno;
  SELECT 'Updated', n.slno, n.regno, n.amt FROM neft n WHERE n.slno = slno;
END//
-- Home's Logo Upload.
CREATE OR REPLACE PROCEDURE uspInsertImage(IN image_data longblob, IN enrollmentno varchar(30))
  REPLACE INTO images (enrollmentno, image_data) VALUES (enrollmentno, image_data)//
-- A row back means failure (the caller stops); nothing back means done. The instrument ids are the
-- payments' own keys (sno) after the centre.
CREATE OR REPLACE PROCEDURE sp_generateinsidA(IN regno varchar(25))
  UPDATE payments p SET p.instrumentid = CONCAT(IFNULL(p.currentcode, ''), '/AD/', p.sno)
  WHERE p.enrollmentno = regno AND p.instrumentid IS NULL//
CREATE OR REPLACE PROCEDURE sp_generatereceiptidA(IN regno varchar(25))
  UPDATE payments p SET p.receiptno = CONCAT('R', p.sno) WHERE p.enrollmentno = regno AND p.receiptno IS NULL//
CREATE OR REPLACE PROCEDURE sp_copypaymentsA(IN regno varchar(25))
BEGIN
  UPDATE payments p SET p.copied = 1 WHERE p.enrollmentno = regno;
  SELECT CONCAT(ROW_COUNT(), ' payment(s) copied');
END//
CREATE OR REPLACE PROCEDURE sp_getinstrumentids(IN eno varchar(1000))
  SELECT p.instrumentid, p.receiptno, p.mode, p.instrumentno, p.insdated, p.insamount FROM payments p WHERE p.enrollmentno = eno//
CREATE OR REPLACE PROCEDURE sp_insertwallet(IN user varchar(25), IN who varchar(500), IN mode varchar(15), IN insno varchar(20),
  IN insdate varchar(10), IN drawn varchar(100), IN amt int, IN vtill varchar(10), IN usedfor varchar(100), IN centre varchar(10),
  IN acc varchar(50), IN splfee int, IN refno varchar(50))
BEGIN
  IF EXISTS (SELECT 1 FROM wallet w WHERE w.refno = refno) THEN
    SELECT 'Wallet Not Created';
  ELSE
    INSERT INTO wallet (user, who, mode, insno, insdate, drawn, amt, vtill, usedfor, centre, acc, splfee, refno)
      VALUES (user, who, mode, insno, insdate, drawn, amt, vtill, usedfor, centre, acc, splfee, refno);
    SELECT CONCAT('W', LAST_INSERT_ID());
  END IF;
END//

-- MIS-Finance: collections per centre, bound grids, and the export procedures (sixth result: row count).
CREATE OR REPLACE PROCEDURE spf_regcollection(IN mode varchar(20), IN startdate varchar(10), IN enddate varchar(10))
  SELECT c.centre, SUM(c.amount) AS amount FROM collections c WHERE c.mode = mode AND c.paydate BETWEEN startdate AND enddate
  GROUP BY c.centre ORDER BY c.centre//
CREATE OR REPLACE PROCEDURE spf_regCashcollection(IN startdate varchar(10), IN enddate varchar(10))
  CALL spf_regcollection('Cash', startdate, enddate)//
CREATE OR REPLACE PROCEDURE spf_regInscollection(IN startdate varchar(10), IN enddate varchar(10))
  CALL spf_regcollection('Wallet', startdate, enddate)//
CREATE OR REPLACE PROCEDURE spf_regCardcollection(IN startdate varchar(10), IN enddate varchar(10))
  CALL spf_regcollection('Card', startdate, enddate)//
CREATE OR REPLACE PROCEDURE spf_regNEFTcollection(IN startdate varchar(10), IN enddate varchar(10))
  CALL spf_regcollection('NEFT', startdate, enddate)//
CREATE OR REPLACE PROCEDURE spf_ZaldedorSales(IN startdate varchar(10), IN enddate varchar(10))
  SELECT c.centre, c.paydate, c.regno, c.insno, c.status, c.mode, '', '', '', '', '', '', c.amount FROM collections c
  WHERE c.mode = 'Tab' AND c.paydate BETWEEN startdate AND enddate//
CREATE OR REPLACE PROCEDURE spf_tabCollection(IN startdate varchar(10), IN enddate varchar(10))
  SELECT c.centre, c.paydate, c.regno, c.insno, c.status, c.mode, '', '', '', '', '', '', '', c.amount FROM collections c
  WHERE c.mode = 'Tab' AND c.paydate BETWEEN startdate AND enddate//
CREATE OR REPLACE PROCEDURE spf_neftmodifydetails(IN startdate varchar(10), IN enddate varchar(10))
  SELECT c.centre, c.paydate, c.regno, c.insno, c.amount, c.status FROM collections c
  WHERE c.mode = 'NEFT' AND c.paydate BETWEEN startdate AND enddate//
-- Export reports: the rows are copied into a session table, exported by the server's job (five
-- results), then the number of rows copied (the sixth). flag 'Ins' dates a PDC by its instrument
-- date, otherwise by its collection.
CREATE OR REPLACE PROCEDURE spf_export(IN tname varchar(100), IN xls varchar(100), IN rar varchar(100))
BEGIN
  CALL sp_exportasrar('Sovereign', tname, CONCAT('F:\\sovereignFTP\\', xls), rar);
  SET @q = CONCAT('SELECT COUNT(*) AS copied FROM `', tname, '`');
  PREPARE st FROM @q; EXECUTE st; DEALLOCATE PREPARE st;
END//
CREATE OR REPLACE PROCEDURE spf_PDCStatus(IN startdate varchar(10), IN enddate varchar(10), IN flag varchar(10))
BEGIN
  DROP TEMPORARY TABLE IF EXISTS pdcstatusc;
  CREATE TEMPORARY TABLE pdcstatusc AS
    SELECT p.currentcode AS centre, p.enrollmentno, p.instrumentid, p.instrumentno, p.insdated, p.drawnfrom, p.insamount, p.status
    FROM payments p WHERE p.mode = 'PDC' AND DATE(IF(flag = 'Ins', p.insdated, p.collectedon)) BETWEEN startdate AND enddate;
  CALL spf_export('pdcstatusc', 'Pdcstatusc.xls', 'Pdcstatusc.rar');
END//
CREATE OR REPLACE PROCEDURE spf_PDCStatusRet(IN startdate varchar(10), IN enddate varchar(10), IN flag varchar(10))
BEGIN
  DROP TEMPORARY TABLE IF EXISTS pdcstatusr;
  CREATE TEMPORARY TABLE pdcstatusr AS
    SELECT p.currentcode AS centre, p.enrollmentno, p.instrumentid, p.instrumentno, p.insdated, p.drawnfrom, p.insamount, p.status
    FROM payments p WHERE p.mode = 'PDC' AND p.status = 'Returned'
      AND DATE(IF(flag = 'Ins', p.insdated, p.collectedon)) BETWEEN startdate AND enddate;
  CALL spf_export('pdcstatusr', 'Pdcstatusr.xls', 'Pdcstatusr.rar');
END//
CREATE OR REPLACE PROCEDURE spf_PDCStatusRR(IN startdate varchar(10), IN enddate varchar(10), IN flag varchar(10))
BEGIN
  DROP TEMPORARY TABLE IF EXISTS pdcstatusrr;
  CREATE TEMPORARY TABLE pdcstatusrr AS
    SELECT p.currentcode AS centre, p.enrollmentno, p.instrumentid, p.instrumentno, p.insdated, p.insamount,
      r.instrumentid AS newinstrumentid, r.instrumentno AS newinstrumentno, r.insdated AS newinsdated, r.status AS newstatus
    FROM payments p LEFT JOIN payments r ON r.instrumentid = p.replaced
    WHERE p.mode = 'PDC' AND p.status = 'Returned' AND IFNULL(p.replaced, '') <> ''
      AND DATE(IF(flag = 'Ins', p.insdated, p.collectedon)) BETWEEN startdate AND enddate;
  CALL spf_export('pdcstatusrr', 'Pdcstatusrr.xls', 'Pdcstatusrr.rar');
END//
-- Registration collections offline (cash, wallet, NEFT) and by card (OTATc).
CREATE OR REPLACE PROCEDURE spf_offlineRcol(IN startdate varchar(10), IN enddate varchar(10), IN flag varchar(10))
BEGIN
  DROP TEMPORARY TABLE IF EXISTS offlinercol;
  CREATE TEMPORARY TABLE offlinercol AS
    SELECT c.centre, c.paydate, c.regno, c.mode, c.insno, c.amount, c.status FROM collections c
    WHERE c.mode IN ('Cash', 'Wallet', 'NEFT') AND c.paydate BETWEEN startdate AND enddate;
  CALL spf_export('offlinercol', 'offlinercol.xls', 'offlinercol.rar');
END//
CREATE OR REPLACE PROCEDURE spf_onlineRcol(IN startdate varchar(10), IN enddate varchar(10), IN flag varchar(10))
BEGIN
  DROP TEMPORARY TABLE IF EXISTS onlinercol;
  CREATE TEMPORARY TABLE onlinercol AS
    SELECT c.centre, c.paydate, c.regno, c.mode, c.insno, c.amount, c.status FROM collections c
    WHERE c.mode = 'Card' AND c.paydate BETWEEN startdate AND enddate;
  CALL spf_export('onlinercol', 'onlinercol.xls', 'onlinercol.rar');
END//
ALTER TABLE students ADD COLUMN IF NOT EXISTS enrdate date//
CREATE OR REPLACE PROCEDURE spf_enrreport(IN startdate varchar(10), IN enddate varchar(10), IN flag varchar(10))
BEGIN
  DROP TEMPORARY TABLE IF EXISTS enrollmentr;
  CREATE TEMPORARY TABLE enrollmentr AS
    SELECT s.eno, s.regno, s.name, s.centre, s.program, s.batch, s.enrdate FROM students s
    WHERE s.eno IS NOT NULL AND s.enrdate BETWEEN startdate AND enddate;
  CALL spf_export('enrollmentr', 'enrollmentr.xls', 'enrollmentr.rar');
END//
-- Transfers from centre to centre (transCC) and the transfer payments (transPP).
CREATE OR REPLACE PROCEDURE spf_transcc(IN startdate varchar(10), IN enddate varchar(10), IN flag varchar(10))
BEGIN
  DROP TEMPORARY TABLE IF EXISTS transcc;
  CREATE TEMPORARY TABLE transcc AS
    SELECT t.eno, t.fromcentre, t.tocentre, t.tdate, t.amount FROM transfers t
    WHERE t.kind = 'transfer' AND t.tdate BETWEEN startdate AND enddate;
  CALL spf_export('transcc', 'transcc.xls', 'transcc.rar');
END//
CREATE OR REPLACE PROCEDURE spf_transpp(IN startdate varchar(10), IN enddate varchar(10), IN flag varchar(10))
BEGIN
  DROP TEMPORARY TABLE IF EXISTS transpp;
  CREATE TEMPORARY TABLE transpp AS
    SELECT t.eno, t.fromcentre, t.tocentre, t.tdate, t.amount FROM transfers t
    WHERE t.kind = 'payment' AND t.tdate BETWEEN startdate AND enddate;
  CALL spf_export('transpp', 'transpp.xls', 'transpp.rar');
END//
-- Bank reconciliation: the instruments collected in the range with their clearing and status.
CREATE OR REPLACE PROCEDURE spf_BankRC(IN startdate varchar(10), IN enddate varchar(10))
BEGIN
  DROP TEMPORARY TABLE IF EXISTS bankrc;
  CREATE TEMPORARY TABLE bankrc AS
    SELECT p.currentcode AS centre, p.enrollmentno, p.receiptno, p.mode, p.instrumentno, p.insdated, p.drawnfrom,
      p.insamount, p.clearingtype, p.status, p.collectedon
    FROM payments p WHERE DATE(p.collectedon) BETWEEN startdate AND enddate;
  CALL spf_export('bankrc', 'bankRC.xls', 'bankrc.rar');
END//
DELIMITER ;
