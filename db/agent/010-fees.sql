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
