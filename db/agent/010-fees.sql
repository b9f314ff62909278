-- 010_MSSQL: NEFT receipts of the institute's collection accounts (NEFTcontrol), derived from the
-- caller: the accounts ("acno name"), and each credit with its validation, confirmation and
-- payment status (S successful, U unsuccessful, none yet unattempted).
CREATE TABLE IF NOT EXISTS neftaccounts (acno varchar(30), acname varchar(100));
CREATE TABLE IF NOT EXISTS nefttransactions (slno int AUTO_INCREMENT PRIMARY KEY, acno varchar(30), regno varchar(50),
  remitter varchar(100), amount decimal(12,2), txndate date, utr varchar(50), validated int DEFAULT 0,
  confirmed int DEFAULT 0, paymentstatus varchar(2));

DELIMITER //
CREATE OR REPLACE PROCEDURE sp_getNEFTaccount()
  SELECT CONCAT(a.acno, ' ', IFNULL(a.acname, '')) FROM neftaccounts a ORDER BY a.acno //
-- option: 1 every credit of the accounts, 2 validated, 3 confirmed, 4 successful, 5 unsuccessful,
-- 6 unattempted; acs the account numbers, each followed by a comma.
CREATE OR REPLACE PROCEDURE sp_getNEFTdata(IN date1 varchar(10), IN date2 varchar(10), IN option varchar(10),
  IN acs varchar(200))
  SELECT t.slno, t.acno, t.regno, t.remitter, t.amount, t.txndate, t.utr, t.validated, t.confirmed, t.paymentstatus
  FROM nefttransactions t
  WHERE t.txndate BETWEEN date1 AND date2 AND FIND_IN_SET(t.acno, acs) > 0
    AND (option = '1' OR (option = '2' AND t.validated = 1) OR (option = '3' AND t.confirmed = 1)
      OR (option = '4' AND t.paymentstatus = 'S') OR (option = '5' AND t.paymentstatus = 'U')
      OR (option = '6' AND IFNULL(t.paymentstatus, '') = ''))
  ORDER BY t.txndate, t.slno //
DELIMITER ;

-- enrollment3's NEFT and wallet instruments, derived from the callers. A credit is for the fees or
-- for the books (entryfor Course, Foundation, Consultancy or Books); paymentstatus S once an
-- instrument of a collection (insid) or an enrollment (usedby) has taken it.
ALTER TABLE nefttransactions ADD COLUMN IF NOT EXISTS entryfor varchar(20),
  ADD COLUMN IF NOT EXISTS insid varchar(500), ADD COLUMN IF NOT EXISTS usedby varchar(25);
-- Prepaid wallets: the balance (whole rupees) a wallet code holds, whose it is (shown as the
-- instrument's bank) and the dates it may be used within.
CREATE TABLE IF NOT EXISTS wallets (wcode bigint PRIMARY KEY, balance bigint, walletname varchar(100),
  validfrom date, validtill date);

DELIMITER //
-- The registration number of an enrollment ('' for none: the caller reads the first cell).
CREATE OR REPLACE PROCEDURE sp_NEFTgetregno(IN eno varchar(50))
  SELECT IFNULL((SELECT e.regno FROM sovereign.enrollments e WHERE e.enrollmentno = eno LIMIT 1), '') //
-- The open credits of a registration (flag R) for the books (fav Books) or the fees (any other):
-- slno, utr, amount, date; 'Invalid Account number' when no credit names the registration.
CREATE OR REPLACE PROCEDURE sp_checkNEFTdisplay5(IN regno varchar(50), IN flag varchar(1), IN fav varchar(50))
BEGIN
  IF NOT EXISTS (SELECT 1 FROM nefttransactions t WHERE t.regno = regno) THEN
    SELECT 'Invalid Account number';
  ELSE
    SELECT t.slno, t.utr, t.amount, t.txndate FROM nefttransactions t
    WHERE t.regno = regno AND IFNULL(t.paymentstatus, '') <> 'S'
      AND (fav = 'Books') = (IFNULL(t.entryfor, '') = 'Books')
    ORDER BY t.txndate, t.slno;
  END IF;
END //
-- The open credits into an account number the user gives: acno, amount, date, utr.
CREATE OR REPLACE PROCEDURE sp_checkNEFTmahindra(IN applid varchar(50))
  SELECT t.acno, t.amount, t.txndate, t.utr FROM nefttransactions t
  WHERE t.acno = applid AND IFNULL(t.paymentstatus, '') <> 'S' ORDER BY t.txndate, t.slno //
-- Those credits taken by the enrollment once its bill is raised.
CREATE OR REPLACE PROCEDURE sp_checkNEFTmahindraU(IN applid varchar(50), IN eno varchar(50))
  UPDATE nefttransactions t SET t.paymentstatus = 'S', t.usedby = eno
  WHERE t.acno = applid AND IFNULL(t.paymentstatus, '') <> 'S' //
-- An instrument takes the registration's open credit of its purpose whose amount is 0 to 5 tens
-- above it (the screen's matching rule): Success, or Error when none is open.
CREATE OR REPLACE PROCEDURE sp_updateNEFTAcno(IN regno varchar(50), IN fav varchar(500), IN amt bigint,
  IN insid varchar(500))
BEGIN
  UPDATE nefttransactions t SET t.paymentstatus = 'S', t.insid = insid
  WHERE t.regno = regno AND IFNULL(t.paymentstatus, '') <> 'S'
    AND (fav = 'Books') = (IFNULL(t.entryfor, '') = 'Books')
    AND FLOOR(t.amount / 10) - FLOOR(amt / 10) BETWEEN 0 AND 5
  ORDER BY t.txndate, t.slno LIMIT 1;
  SELECT IF(ROW_COUNT() > 0, 'Success', 'Error: no open NEFT credit matches');
END //
-- A wallet's balance and name when it may be used on tdate and holds amt; no row otherwise.
CREATE OR REPLACE PROCEDURE sp_getwallet(IN wcode bigint, IN amt bigint, IN trantype varchar(50),
  IN user varchar(50), IN rno varchar(50), IN tdate varchar(10))
  SELECT w.balance, w.walletname FROM wallets w
  WHERE w.wcode = wcode AND w.balance >= amt AND tdate BETWEEN w.validfrom AND w.validtill //
-- The balance left once the collection has used the wallet.
CREATE OR REPLACE PROCEDURE sp_updatewallet(IN wcode varchar(50), IN amt bigint)
BEGIN
  SELECT IF(EXISTS (SELECT 1 FROM wallets w WHERE w.wcode = wcode), 'Updated', 'Error');
  UPDATE wallets w SET w.balance = amt WHERE w.wcode = wcode;
END //
DELIMITER ;
