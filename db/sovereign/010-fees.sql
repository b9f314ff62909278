-- 010_MSSQL: the tables and procedures of the enrollment and fee screens (Enroll, Controlsview ...),
-- derived from their callers.

-- Admission test results: Enroll reads one by registration number (name, status, hostel, cash,
-- remark, then the three dates until which the result may be enrolled on; 1900-01-01 = none);
-- CrReports marks the joined ones from enrollments.
CREATE TABLE IF NOT EXISTS testresults (regno varchar(25) NOT NULL, candidatename varchar(100));
ALTER TABLE testresults
  ADD COLUMN IF NOT EXISTS status varchar(50), ADD COLUMN IF NOT EXISTS hostel varchar(50),
  ADD COLUMN IF NOT EXISTS cash varchar(50), ADD COLUMN IF NOT EXISTS remark varchar(200),
  ADD COLUMN IF NOT EXISTS validity1 datetime, ADD COLUMN IF NOT EXISTS validity2 datetime,
  ADD COLUMN IF NOT EXISTS validity3 datetime, ADD COLUMN IF NOT EXISTS joined varchar(25);

-- The studying batches of the enrolled (Controlsview: cstudy the study centre, eno the enrollment
-- number whose first four characters are the programme), and the batches of a centre, programme and
-- year; Transfer's finalising reads a batch's 4 commencement, 5 report venue, 6 induction date,
-- 7 induction venue, 9 induction time and 10 report time by position.
CREATE TABLE IF NOT EXISTS adminbatches (
  eno varchar(25) NOT NULL, cstudy varchar(10), batchname varchar(50), centrecode varchar(10), commencedate datetime,
  reportvenue varchar(100), inductiondate datetime, inductionvenue varchar(100), programcode varchar(10),
  inductiontime varchar(20), reporttime varchar(20), years varchar(10), batch varchar(50)
);
ALTER TABLE studycentres ADD COLUMN IF NOT EXISTS shortname varchar(50);

DELIMITER //
CREATE OR REPLACE PROCEDURE sp_readtestresult1(IN regno varchar(50))
BEGIN
  SELECT t.candidatename, t.status, t.hostel, t.cash, t.remark, IFNULL(t.validity1, '1900-01-01'),
         IFNULL(t.validity2, '1900-01-01'), IFNULL(t.validity3, '1900-01-01')
  FROM testresults t WHERE t.regno = regno;
END //

CREATE OR REPLACE PROCEDURE sp_readtestresult(IN regno varchar(50))
BEGIN
  SELECT t.regno, t.status, t.joined FROM testresults t WHERE t.regno = regno;
END //
DELIMITER ;

-- Transfers (transmenuc): the enrollment's details as the transfer screen and additional read them,
-- by position (0 the enrollment number, 3 fee plan, 10/13 programme, 11 centre, 21/22 admission and
-- studying batch, 33 name, 34 father, 48-53 address, 39/40/78/79/90/91 phones); cNN columns are
-- the positions no code reads. EEXPORTQ1 is the transfer report's name for the same rows.
CREATE TABLE IF NOT EXISTS eexportqq (
  enrollmentno varchar(60), c01 varchar(10), c02 varchar(10), feeplancode varchar(60),
  c04 varchar(10), c05 varchar(10), c06 varchar(10), c07 varchar(10), c08 varchar(10),
  c09 varchar(10), programcode varchar(60), cstudycentre varchar(60), c12 varchar(10),
  cprogram varchar(60), c14 varchar(10), c15 varchar(10), c16 varchar(10), c17 varchar(10),
  c18 varchar(10), c19 varchar(10), c20 varchar(10), admissionbatch varchar(60),
  studybatch varchar(60), c23 varchar(10), c24 varchar(10), c25 varchar(10), c26 varchar(10),
  c27 varchar(10), c28 varchar(10), c29 varchar(10), c30 varchar(10), c31 varchar(10),
  c32 varchar(10), candidatename varchar(60), fathername varchar(60), c35 varchar(10),
  c36 varchar(10), c37 varchar(10), c38 varchar(10), candidatephone varchar(60),
  candidatemobile varchar(60), c41 varchar(10), c42 varchar(10), c43 varchar(10), c44 varchar(10),
  c45 varchar(10), c46 varchar(10), c47 varchar(10), mailingaddress1 varchar(60),
  mailingaddress2 varchar(60), mailingcity varchar(60), mailingstate varchar(60), c52 varchar(10),
  mailingpin varchar(60), c54 varchar(10), c55 varchar(10), c56 varchar(10), c57 varchar(10),
  c58 varchar(10), c59 varchar(10), c60 varchar(10), c61 varchar(10), c62 varchar(10),
  c63 varchar(10), c64 varchar(10), c65 varchar(10), c66 varchar(10), c67 varchar(10),
  c68 varchar(10), c69 varchar(10), c70 varchar(10), c71 varchar(10), c72 varchar(10),
  c73 varchar(10), c74 varchar(10), c75 varchar(10), c76 varchar(10), c77 varchar(10),
  fatherphone varchar(60), fathermobile varchar(60), c80 varchar(10), c81 varchar(10),
  c82 varchar(10), c83 varchar(10), c84 varchar(10), c85 varchar(10), c86 varchar(10),
  c87 varchar(10), c88 varchar(10), c89 varchar(10), motherphone varchar(60),
  mothermobile varchar(60)
);
CREATE OR REPLACE VIEW eexportq1 AS SELECT * FROM eexportqq;

-- A transfer request: the old and new centre, programme, fee plan and batch in pairs, who raised
-- it (raisedby, Form1's user), its status (W waiting), who approved it and the reply, valid (1
-- raised, 2 forwarded, 3 approved, 4/5 denied by the centre head / head office, 7 withdrawn) and
-- finalised once Finalise Transfer has moved the enrollment.
CREATE TABLE IF NOT EXISTS ptransfers (
  sno int AUTO_INCREMENT PRIMARY KEY, enrollmentno varchar(25), oldcentre varchar(10),
  newcentre varchar(10), oldprogram varchar(10), newprogram varchar(10), oldfeeplan varchar(20),
  newfeeplan varchar(20), oldbatch varchar(50), newbatch varchar(50), reason varchar(200),
  mode varchar(50), requestedon varchar(20), raisedby varchar(60), status varchar(2),
  approvedby varchar(60), repliedon varchar(20), reply varchar(200), valid varchar(2) DEFAULT '1',
  finalised int DEFAULT 0
);
-- The screen's insert names every column, so the two defaults are kept for the ones it leaves empty.
DELIMITER //
CREATE OR REPLACE TRIGGER ptransfers_defaults BEFORE INSERT ON ptransfers FOR EACH ROW
BEGIN
  SET NEW.valid = IFNULL(NEW.valid, '1'), NEW.finalised = IFNULL(NEW.finalised, 0);
END //
DELIMITER ;

-- Enrollments in the column order the screens read them by position (transmenuc 3 fee plan, 11
-- centre; additional 6 who enrolled, 10 the centre of the enrollment, 11 its study centre; enrollment3
-- 27 the enrollment date; col20-col26 no caller names); the rest by name.
CREATE TABLE IF NOT EXISTS enrollments (
  enrollmentno varchar(20), sid varchar(20), cprogram varchar(10), feeplancode varchar(20), billdate datetime,
  regno varchar(25), enrolledby varchar(100), candidatename varchar(100), admissionbatch varchar(50),
  strength varchar(10), enrollcentre varchar(10), cstudycentre varchar(10), transdate varchar(20), exit1 int,
  commencedate datetime, reporttime varchar(20), reportvenue varchar(100), inductiondate datetime,
  inductiontime varchar(20), inductionvenue varchar(100), col20 varchar(100), col21 varchar(100),
  col22 varchar(100), col23 varchar(100), col24 varchar(100), col25 varchar(100), col26 varchar(100),
  enrollmentdate datetime
);

-- Payments: one table shared with 008, defined in db/sovereign/008.sql in the column order that
-- additional's insert by position needs.

-- Fee plans per centre and programme.
CREATE TABLE IF NOT EXISTS feedetails (feeplancode varchar(20), programcode varchar(10));
ALTER TABLE feedetails
  ADD COLUMN IF NOT EXISTS centres varchar(400), ADD COLUMN IF NOT EXISTS donotshow varchar(2),
  ADD COLUMN IF NOT EXISTS feecategory varchar(100);

-- Axis Bank application forms (axis): the nine columns of the bank's sheet in its order, then who
-- imported it and when, and when the form was registered and couriered (aapps, the applications, in
-- 010-registration.sql).
CREATE TABLE IF NOT EXISTS axisbank (
  brid varchar(20), trantype varchar(20), tranid varchar(30), trandate datetime,
  amount decimal(12,2), formnumber varchar(30), formname varchar(100), payinslipnumber varchar(30),
  scstflag varchar(5), enteredby varchar(60), inserton datetime, registeredon datetime,
  courier varchar(60)
);

-- Fee dues and collection (enrollment3). feedues holds an enrollment's dues; the screen copies them
-- into feeduesN, defaultclub groups them into instalments in feeduesM (clubid, one per due date,
-- category, favour, mode, tax and refundable; rstatus 1 the shown ones), saveduesM writes the grid
-- back; insertpay stores each instrument, the bill then numbers the receipts (receiptschedule) and
-- the instruments (insidschedule).
CREATE TABLE IF NOT EXISTS feedues (eno varchar(25), scholtype varchar(500), feehead varchar(15), amt decimal(12,2),
  st decimal(6,2), duedate varchar(20), mode varchar(15), feecategory varchar(100), scholper decimal(6,2),
  favour varchar(200), refundable varchar(15), duestatus varchar(20));
CREATE TABLE IF NOT EXISTS feeduesn (eno varchar(25), scholtype varchar(500), feehead varchar(15), amt decimal(12,2),
  st decimal(6,2), duedate varchar(20), mode varchar(15), feecategory varchar(100), scholper decimal(6,2),
  favour varchar(200), refundable varchar(15), duestatus varchar(20), clubid int, splitid varchar(20),
  rstatus int DEFAULT 1);
CREATE TABLE IF NOT EXISTS feeduesm (eno varchar(25), feecategory varchar(100), favour varchar(200), duedate varchar(20),
  mode varchar(15), amt decimal(12,2), st decimal(6,2), refundable varchar(15), clubid int, splitid varchar(20),
  rstatus int DEFAULT 1);
CREATE TABLE IF NOT EXISTS insidschedule (centrecode varchar(10), accategory varchar(100), insdate date, insidseq int);
CREATE TABLE IF NOT EXISTS receiptschedule (centrecode varchar(10), accategory varchar(100), fyend varchar(10), receiptseq int);
CREATE TABLE IF NOT EXISTS backdates (enrollmentno varchar(25), enrollmentdate datetime, remark varchar(200), finalised datetime);
CREATE TABLE IF NOT EXISTS pending_enrs (regno varchar(25), enrolmentno varchar(25), status1 int, resolvedon varchar(20));
-- Ledger accounts: accname the favour of a due, accnicname its ledger, centres '*' or a list, acccat.
CREATE TABLE IF NOT EXISTS accounts (accname varchar(200), accnicname varchar(100), centres varchar(400), acccat varchar(100));
ALTER TABLE feedetails ADD COLUMN IF NOT EXISTS tobecollected varchar(20);
CREATE TABLE IF NOT EXISTS paymentfor (heads varchar(100));

-- Fee approval requests (feeapprove raises, feeapprove1 decides): read by position, 0 sno ...
-- 7 raisedon, 10 approvalstatus (0 open, 1 approved, 2 denied); open while approvedon is null.
CREATE TABLE IF NOT EXISTS fee_approval (sno int AUTO_INCREMENT PRIMARY KEY, eno varchar(25), centrecode varchar(10),
  programcode varchar(10), feeplancode varchar(20), raiserremark varchar(500), raisedby varchar(60), raisedon datetime,
  approvedby varchar(60), approverremark varchar(500), approvalstatus int DEFAULT 0, approvedon datetime);

-- Enroll: the centres a selected result may join, their programmes and the fee waivers, from the
-- scholarships the result holds (schols: regno, centre, programme, waiver head, valid till).
CREATE TABLE IF NOT EXISTS resultscholarships (regno varchar(25), centre varchar(10), programcode varchar(10),
  waiverhead varchar(100), validtill date);

-- Service tax 2015: the difference of tax an enrollment owes (st15demand) and its collection
-- (st15collections); companies hold the favour and category of a centre's collection.
CREATE TABLE IF NOT EXISTS st15demand (eno varchar(25), cstudy varchar(10), candidatename varchar(100),
  totins int, amount int, lastdate date, batch varchar(50));
CREATE TABLE IF NOT EXISTS st15collections (sno int AUTO_INCREMENT PRIMARY KEY, eno varchar(25), study varchar(10),
  mode varchar(10), insno varchar(15), insdated date, insbank varchar(150), insamt int, ccode varchar(10),
  cat varchar(50), fav varchar(100), enteredby varchar(60), enteredon datetime);
CREATE TABLE IF NOT EXISTS st15companies (centrecode varchar(10), cat varchar(50), fav varchar(100));

DELIMITER //
-- Groups the working dues (feeduesN) into instalments: one clubid per due date, category, favour,
-- mode, tax and refundable; returns the enrollment's centre.
CREATE OR REPLACE PROCEDURE defaultclub(IN eno varchar(25))
BEGIN
  DELETE FROM feeduesm WHERE feeduesm.eno = eno;
  UPDATE feeduesn n JOIN (SELECT DISTINCT duedate, feecategory, favour, mode, st, refundable,
      DENSE_RANK() OVER (ORDER BY duedate, feecategory, favour, mode, st, refundable) AS c
      FROM feeduesn WHERE feeduesn.eno = eno) g
    ON n.duedate <=> g.duedate AND n.feecategory <=> g.feecategory AND n.favour <=> g.favour AND n.mode <=> g.mode
      AND n.st <=> g.st AND n.refundable <=> g.refundable
    SET n.clubid = g.c, n.rstatus = 1 WHERE n.eno = eno;
  INSERT INTO feeduesm (eno, feecategory, favour, duedate, mode, amt, st, refundable, clubid, splitid, rstatus)
    SELECT n.eno, n.feecategory, n.favour, n.duedate, n.mode, SUM(n.amt), n.st, n.refundable, n.clubid, NULL, 1
    FROM feeduesn n WHERE n.eno = eno GROUP BY n.eno, n.feecategory, n.favour, n.duedate, n.mode, n.st, n.refundable, n.clubid;
  SELECT e.cstudycentre FROM enrollments e WHERE e.enrollmentno = eno LIMIT 1;
END //
-- The same for the rows added while the older ones are hidden (rstatus 0): their clubs follow
-- the highest one.
CREATE OR REPLACE PROCEDURE defaultclub1(IN eno varchar(25))
BEGIN
  DECLARE top int;
  SELECT IFNULL(MAX(clubid), 0) INTO top FROM feeduesm WHERE feeduesm.eno = eno;
  DELETE FROM feeduesm WHERE feeduesm.eno = eno AND rstatus = 1;
  UPDATE feeduesn n JOIN (SELECT DISTINCT duedate, feecategory, favour, mode, st, refundable,
      DENSE_RANK() OVER (ORDER BY duedate, feecategory, favour, mode, st, refundable) AS c
      FROM feeduesn WHERE feeduesn.eno = eno AND IFNULL(rstatus, 1) = 1) g
    ON n.duedate <=> g.duedate AND n.feecategory <=> g.feecategory AND n.favour <=> g.favour AND n.mode <=> g.mode
      AND n.st <=> g.st AND n.refundable <=> g.refundable
    SET n.clubid = top + g.c, n.rstatus = 1 WHERE n.eno = eno AND IFNULL(n.rstatus, 1) = 1;
  INSERT INTO feeduesm (eno, feecategory, favour, duedate, mode, amt, st, refundable, clubid, splitid, rstatus)
    SELECT n.eno, n.feecategory, n.favour, n.duedate, n.mode, SUM(n.amt), n.st, n.refundable, n.clubid, NULL, 1
    FROM feeduesn n WHERE n.eno = eno AND n.rstatus = 1
    GROUP BY n.eno, n.feecategory, n.favour, n.duedate, n.mode, n.st, n.refundable, n.clubid;
  SELECT e.cstudycentre FROM enrollments e WHERE e.enrollmentno = eno LIMIT 1;
END //
CREATE OR REPLACE PROCEDURE saveduesM(IN eno varchar(25), IN clubid varchar(20), IN feecategory varchar(100),
  IN favour varchar(200), IN duedate varchar(20), IN mode varchar(15), IN amt varchar(20), IN st varchar(10),
  IN refundable varchar(15), IN splitid varchar(20))
BEGIN
  INSERT INTO feeduesm (eno, feecategory, favour, duedate, mode, amt, st, refundable, clubid, splitid, rstatus)
    VALUES (eno, feecategory, favour, duedate, mode, amt, st, refundable, clubid, splitid, 1);
  SELECT 0;
END //
-- One instrument of a collection; 0 back when saved (savehpay sends some names with a trailing space,
-- which the SQL Server stand-in drops as SQL Server does).
CREATE OR REPLACE PROCEDURE insertpay(IN paymentsid varchar(40), IN instrumentid varchar(40),
  IN enrollmentno varchar(25), IN receiptno varchar(100), IN mode varchar(15), IN instrumentno varchar(30),
  IN insdated varchar(20), IN drawnfrom varchar(200), IN insamount varchar(20), IN insdue varchar(20),
  IN instax varchar(20), IN clearingtype varchar(20), IN accountcat varchar(100), IN accountname varchar(100),
  IN status varchar(30), IN gremark varchar(500), IN enteredby varchar(100), IN parentcode varchar(10),
  IN currentcode varchar(10), IN enteredon varchar(20), IN adminc varchar(20), IN adminst varchar(20),
  IN collectedon varchar(20), IN insertnow varchar(5), IN updatenow varchar(5), IN splitid varchar(20))
BEGIN
  INSERT INTO payments (instrumentid, enrollmentno, receiptno, mode, instrumentno, insdated, drawnfrom, insamount, insdue,
      instax, clearingtype, accountcat, accountname, status, gremark, paymentsid, parentcode, enteredby, enteredon, adminc,
      currentcode, adminst, insertnow, updatenow, splitid, collectedon)
    VALUES (instrumentid, enrollmentno, receiptno, mode, instrumentno, insdated, drawnfrom, insamount, insdue,
      instax, clearingtype, accountcat, accountname, status, gremark, paymentsid, parentcode, enteredby,
      enteredon, adminc, currentcode, adminst, insertnow, updatenow, splitid, IFNULL(collectedon, NOW()));
  SELECT 0;
END //
-- Numbers the enrollment's instruments that have no payment id yet (eno:n, after the highest).
CREATE OR REPLACE PROCEDURE sp_updatepaymentsid(IN eno varchar(25))
BEGIN
  SET @n = (SELECT IFNULL(MAX(CAST(SUBSTRING_INDEX(p.paymentsid, ':', -1) AS int)) + 1, 0) FROM payments p
            WHERE p.enrollmentno = eno AND IFNULL(p.paymentsid, '') <> '');
  UPDATE payments p SET p.paymentsid = CONCAT(eno, ':', (@n := @n + 1) - 1)
    WHERE p.enrollmentno = eno AND IFNULL(p.paymentsid, '') = '' ORDER BY p.sno;
END //

CREATE OR REPLACE PROCEDURE feeapprovalreq(IN eno varchar(25), IN centrecode varchar(10), IN programcode varchar(10),
  IN feeplancode varchar(20), IN raiserremark varchar(500), IN raisedby varchar(60))
  INSERT INTO fee_approval (eno, centrecode, programcode, feeplancode, raiserremark, raisedby, raisedon)
    VALUES (eno, centrecode, programcode, feeplancode, raiserremark, raisedby, NOW()) //
CREATE OR REPLACE PROCEDURE feeapprovalupdt(IN sno varchar(20), IN status varchar(5), IN appby varchar(60),
  IN appremark varchar(500))
  UPDATE fee_approval f SET f.approvalstatus = status, f.approvedby = appby, f.approverremark = appremark,
    f.approvedon = NOW() WHERE f.sno = sno //

-- Enroll: centres (code, "code name") of the result's scholarships valid till the date, the
-- centre's programmes ("code name"), and the waivers of the programme.
CREATE OR REPLACE PROCEDURE sp_getscholcentre(IN regno varchar(50), IN dcentre varchar(10), IN validtill varchar(10))
  SELECT DISTINCT s.centre, CONCAT(s.centre, ' ', IFNULL(c.shortname, '')) FROM resultscholarships s
  LEFT JOIN studycentres c ON c.studycentrecode = s.centre
  WHERE s.regno = regno AND s.validtill = validtill ORDER BY s.centre //
CREATE OR REPLACE PROCEDURE sp_getprograms(IN regno varchar(50), IN validtill varchar(10), IN centre varchar(10))
  SELECT DISTINCT CONCAT(s.programcode, ' ', IFNULL(p.programname, '')) FROM resultscholarships s
  LEFT JOIN programs p ON p.programcode = s.programcode
  WHERE s.regno = regno AND s.validtill = validtill AND s.centre = centre //
CREATE OR REPLACE PROCEDURE sp_getwaiverheads(IN regno varchar(50), IN validtill varchar(10), IN centre varchar(10),
  IN program varchar(10))
  SELECT s.waiverhead FROM resultscholarships s
  WHERE s.regno = regno AND s.validtill = validtill AND s.centre = centre AND s.programcode = program //

-- Service tax 2015 (st15collection: str15_1, str15_2, str15_each).
CREATE OR REPLACE PROCEDURE st2015_getfull(IN eno varchar(25))
  SELECT d.eno, d.cstudy, d.candidatename, d.totins,
    d.amount - IFNULL((SELECT SUM(c.insamt) FROM st15collections c WHERE c.eno = d.eno), 0)
  FROM st15demand d WHERE d.eno = eno //
CREATE OR REPLACE PROCEDURE st2015_getcompany(IN eno varchar(25))
  SELECT d.cstudy, c.cat, c.fav FROM st15demand d JOIN st15companies c ON c.centrecode = d.cstudy WHERE d.eno = eno //
CREATE OR REPLACE PROCEDURE st2015_getbank(IN cat varchar(25))
  SELECT DISTINCT b.bankname FROM banks b ORDER BY b.bankname //
CREATE OR REPLACE PROCEDURE st2015_checkdate(IN eno varchar(25))
  SELECT d.lastdate FROM st15demand d WHERE d.eno = eno AND d.lastdate IS NOT NULL //
CREATE OR REPLACE PROCEDURE st2015_insertfull(IN eno varchar(25), IN study varchar(5), IN mode varchar(10),
  IN insno varchar(15), IN insdated varchar(10), IN insbank varchar(150), IN insamt int, IN ccode varchar(10),
  IN cat varchar(50), IN fav varchar(100), IN user varchar(50))
BEGIN
  INSERT INTO st15collections (eno, study, mode, insno, insdated, insbank, insamt, ccode, cat, fav, enteredby, enteredon)
    VALUES (eno, study, mode, insno, insdated, insbank, insamt, ccode, cat, fav, user, NOW());
  SELECT LAST_INSERT_ID();
END //
-- The instruments an enrollment has paid with (str15_each lists them; its acknowledgement reads them).
-- The acknowledgement reads them by position per company (cn: the company whose name is the
-- favour of the instrument's ledger, accounts.accnicname): 0 S.No, 1 mode, 2 dated, 3 instrument
-- number, 4 bank, 5 amount, 6 the reference (receipt number); each company's rows end in its total
-- row (4 'Total', 5 the sum).
CREATE OR REPLACE PROCEDURE sp_getpayreport(IN eno varchar(25))
  WITH x AS (SELECT p.*, (SELECT c.companycode FROM accounts a JOIN companies c ON c.companyname = a.accname
      WHERE a.accnicname = p.accountname LIMIT 1) AS cn FROM payments p WHERE p.enrollmentno = eno)
  SELECT sno, mode, dated, insno, bank, amount, ref, cn FROM (
    SELECT ROW_NUMBER() OVER (PARTITION BY x.cn ORDER BY x.insdated, x.sno) AS sno, x.mode,
      DATE_FORMAT(x.insdated, '%d-%m-%Y') AS dated, x.instrumentno AS insno, x.drawnfrom AS bank,
      x.insamount AS amount, x.receiptno AS ref, x.cn, 0 AS t, x.insdated AS d FROM x
    UNION ALL
    SELECT NULL, NULL, NULL, NULL, 'Total', SUM(x.insamount), NULL, x.cn, 1, NULL FROM x GROUP BY x.cn) r
  ORDER BY cn, t, d, sno //
-- The dues of an enrollment per company (cn: the company named in the due's favour), as the
-- acknowledgement prints them in feehead1 order: 0 the particulars (each fee head, Total, the tax
-- at each rate, Grand Total), 1 the amount.
CREATE OR REPLACE PROCEDURE sp_getduesreport(IN eno varchar(25))
  WITH x AS (SELECT c.companycode AS cn, f.feehead, f.amt, f.st, ROUND(f.amt * f.st / 100) AS tax
      FROM feedues f JOIN companies c ON c.companyname = f.favour WHERE f.eno = eno)
  SELECT x.feehead AS particulars, SUM(x.amt) AS amount, x.cn, CONCAT('1', x.feehead) AS feehead1 FROM x GROUP BY x.cn, x.feehead
  UNION ALL
  SELECT 'Total', SUM(x.amt), x.cn, '2' FROM x GROUP BY x.cn
  UNION ALL
  SELECT CONCAT('Service Tax @ ', CAST(x.st AS double), '%'), SUM(x.tax), x.cn, CONCAT('3', LPAD(x.st, 8, '0')) FROM x
    WHERE x.st > 0 GROUP BY x.cn, x.st
  UNION ALL
  SELECT 'Grand Total', SUM(x.amt + x.tax), x.cn, '4' FROM x GROUP BY x.cn
  ORDER BY 3, 4 //
-- The names of a study centre, a programme and the printing (registration) centre.
CREATE OR REPLACE PROCEDURE sp_getscnamef(IN sc varchar(20))
  SELECT IFNULL(c.studycentrename, c.shortname) AS name FROM studycentres c WHERE c.studycentrecode = sc //
CREATE OR REPLACE PROCEDURE sp_getpcnamef(IN pc varchar(20))
  SELECT p.programname FROM programs p WHERE p.programcode = pc //
CREATE OR REPLACE PROCEDURE sp_getscname(IN sc varchar(20))
  SELECT r.regcentrename FROM regaddresses r WHERE r.regcentrecode = sc //
-- Old instruments and the service tax collections of an enrollment (the acknowledgements' tables).
-- In the order of their headings: 1 Slno, Mode, Inst. Dated, Due, Old. Tax, New Tax (14% for the
-- 12.36% paid), Difference; 2 Slno, Mode, Inst. Dated, insamount, Drawn from, Instrument No., Receipt (sno).
CREATE OR REPLACE PROCEDURE st2015_getoldpay1(IN eno varchar(25))
  SELECT ROW_NUMBER() OVER (ORDER BY p.insdated), p.mode, DATE_FORMAT(p.insdated, '%d-%m-%Y'), p.insdue, p.instax,
    ROUND(p.instax * 14 / 12.36, 2), ROUND(p.instax * 14 / 12.36 - p.instax, 2)
  FROM payments p WHERE p.enrollmentno = eno ORDER BY p.insdated //
CREATE OR REPLACE PROCEDURE st2015_getoldpay2(IN eno varchar(25))
  SELECT ROW_NUMBER() OVER (ORDER BY c.sno), c.mode, DATE_FORMAT(c.insdated, '%d-%m-%Y'), c.insamt, c.insbank, c.insno, c.sno
  FROM st15collections c WHERE c.eno = eno ORDER BY c.sno //
DELIMITER ;

-- Deposit slips: the sequence of the slip each instrument was deposited with (EditTxn matches the
-- bank's transactions to payments through it).
CREATE TABLE IF NOT EXISTS dbsdepositslip (instrumentid varchar(40), dbssequence varchar(20));

-- Service Tax Revision 2015 circulars (str15_demand): the companies (code, name, address, logo) a
-- centre collects for (studycentres.companycode), and the lookups of the circular.
CREATE TABLE IF NOT EXISTS companies (companycode varchar(10), companyname varchar(200), address varchar(500),
  logo longblob);
ALTER TABLE studycentres ADD COLUMN IF NOT EXISTS companycode varchar(10);
ALTER TABLE studycentres ADD COLUMN IF NOT EXISTS studycentrename varchar(100);

DELIMITER //
-- The centres ("code-name") with service tax demands that the user (empcode) may see.
CREATE OR REPLACE PROCEDURE st2015_getstudy(IN user varchar(50))
  SELECT DISTINCT CONCAT(d.cstudy, '-', IFNULL(c.shortname, '')) FROM st15demand d
  LEFT JOIN studycentres c ON c.studycentrecode = d.cstudy
  WHERE EXISTS (SELECT 1 FROM passpass p WHERE p.empcode = user AND p.active = 1
    AND (p.centres = '*' OR INSTR(p.centres, d.cstudy) > 0))
  ORDER BY 1 //
-- The batches of the centres given ("16,17,") and the enrollments of the batches given ("B1,B2,").
CREATE OR REPLACE PROCEDURE st2015_getbatch(IN study varchar(2000))
  SELECT DISTINCT d.batch FROM st15demand d WHERE FIND_IN_SET(d.cstudy, study) > 0 ORDER BY d.batch //
CREATE OR REPLACE PROCEDURE st2015_getstud(IN batch varchar(5000))
  SELECT d.eno FROM st15demand d WHERE FIND_IN_SET(d.batch, batch) > 0 ORDER BY d.eno //
-- A centre's name and the company it collects for.
CREATE OR REPLACE PROCEDURE sp_getstudy(IN sc varchar(20))
  SELECT IFNULL(c.shortname, ''), IFNULL(c.companycode, '') FROM studycentres c WHERE c.studycentrecode = sc //
-- A company's name and address (the circular's footer); its address alone (the acknowledgement's).
CREATE OR REPLACE PROCEDURE sp_getcompanyaddress1(IN ccode varchar(20))
  SELECT c.companyname, c.address FROM companies c WHERE c.companycode = ccode //
CREATE OR REPLACE PROCEDURE sp_getcompanyaddress(IN ccode varchar(20))
  SELECT c.address FROM companies c WHERE c.companycode = ccode //
-- An enrollment as the circular and acknowledgements read it: 0 name, 1 father, 2 father's mobile,
-- 3 mobile, 4 fee plan, 5 study centre, 6 programme, 7 studying batch.
CREATE OR REPLACE PROCEDURE sp_checkenr9e(IN regno varchar(25))
  SELECT e.candidatename, e.fathername, e.fathermobile, e.candidatemobile, e.feeplancode, e.cstudycentre,
    e.programcode, e.studybatch
  FROM eexportqq e WHERE e.enrollmentno = regno LIMIT 1 //
-- The payee of the enrollment's service tax (its centre's company favour).
CREATE OR REPLACE PROCEDURE st2015_getoldpay4(IN eno varchar(25))
  SELECT c.fav FROM st15demand d JOIN st15companies c ON c.centrecode = d.cstudy WHERE d.eno = eno LIMIT 1 //
-- The taxed instalments due after 31 May 2015: slno, due date, fee, the 12.36% tax already in the
-- instrument and the 1.64% more now due.
CREATE OR REPLACE PROCEDURE st2015_getoldpay3(IN eno varchar(25))
  SELECT ROW_NUMBER() OVER (ORDER BY f.duedate), DATE_FORMAT(f.duedate, '%d-%m-%Y'), SUM(f.amt),
    ROUND(SUM(f.amt) * 12.36 / 100, 2), ROUND(SUM(f.amt) * 1.64 / 100, 2)
  FROM feedues f WHERE f.eno = eno AND f.duedate > '2015-05-31' AND f.st > 0
  GROUP BY f.duedate ORDER BY f.duedate //
DELIMITER ;

-- Bank statement linking (Insupdate): the bank's statement lines (slno the key; remarks 'Count n'
-- the number of matching payments; sovereignupdate 'Done' and paymentlink once linked), the
-- payments they are linked to (creditlink/debitlink the statement slno; rplgroup set when
-- replaced), and each account's invoice counter (companyname the invoice prefix).
CREATE TABLE IF NOT EXISTS dbsstatement (slno int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Instrument no` varchar(50), remarks varchar(100), `instrument date` datetime,
  `credit amount` decimal(18,2), `debit amount` decimal(18,2), `pickup location name` varchar(100),
  `drawee bank` varchar(100), `student name` varchar(100), `enrollment number` varchar(25),
  `deposit date` datetime, `deposit slip no` varchar(50), `value date` datetime,
  sovereignupdate varchar(20), paymentlink varchar(50));
CREATE TABLE IF NOT EXISTS paymentsdummyv (instrumentid varchar(50) NOT NULL PRIMARY KEY,
  instrumentno varchar(50), insdated datetime, insamount decimal(18,2), currentcode varchar(20),
  parentcode varchar(20), drawnfrom varchar(100), enrollmentno varchar(25), depositedon datetime,
  collectedon datetime, slipno varchar(50), mode varchar(20), accountname varchar(100),
  accountcat varchar(100), status varchar(20), enteredby varchar(50), rplgroup varchar(50),
  debitlink varchar(50), creditlink varchar(50), returnremark varchar(200), invoicenumber varchar(50),
  invoicedate datetime, updatenow int);
ALTER TABLE accounts ADD COLUMN IF NOT EXISTS companyname varchar(100), ADD COLUMN IF NOT EXISTS invoice int;
