-- 010_MSSQL: the cash entries of the Axis Bank cash account (CashMIS lists them, cashMIS1 adds an
-- adjustment: tran_type 'A', tran_date as the screen writes it, dd-MM-yyyy), derived from the callers.
CREATE TABLE IF NOT EXISTS axisbcash (tran_id varchar(30), tran_type varchar(5), tran_date varchar(10),
  crtran_amt decimal(12,2), Fremarks varchar(500), cocode varchar(20), mappedcentrecode varchar(10),
  insertdt datetime, insertby varchar(100), isfinalised int DEFAULT 0);

DELIMITER //
-- The next adjustment's transaction id.
CREATE OR REPLACE PROCEDURE readtransid()
  SELECT CONCAT('ADJ', LPAD(COUNT(*) + 1, 6, '0')) FROM axisbcash WHERE tran_type = 'A' //
DELIMITER ;

-- Axis Bank Transactions (Axisb lists, EditTxn edits): the bank's statement, one row a transaction,
-- in the order Axisb reads it by position (37 the instrument number the bank read, 67 the one in
-- Sovereign's payment, 69 the remarks of the automatic matching, 71 'Manual' where it needs a hand,
-- 72 the id EditTxn works on); cNN are the positions no code reads. txntype Col a collection, RTN a
-- return (rtn its code); insadditionalinformation1 holds the deposit slip's sequence; dataflag
-- RecoMatch / RTNMatch once matched to mappedinstrumentid.
CREATE TABLE IF NOT EXISTS axisbtxn (
  corpcode varchar(20), pickuplocation varchar(20), txntype varchar(10), txndate date, realdate varchar(20),
  rtndate varchar(20), rtn varchar(10), instrumentamount varchar(20), insadditionalinformation1 varchar(100),
  enrollmentno varchar(25), c10 varchar(10), c11 varchar(10), c12 varchar(10), c13 varchar(10),
  c14 varchar(10), c15 varchar(10), c16 varchar(10), c17 varchar(10), c18 varchar(10), c19 varchar(10),
  c20 varchar(10), c21 varchar(10), c22 varchar(10), c23 varchar(10), c24 varchar(10), c25 varchar(10),
  c26 varchar(10), c27 varchar(10), c28 varchar(10), c29 varchar(10), c30 varchar(10), c31 varchar(10),
  c32 varchar(10), c33 varchar(10), c34 varchar(10), c35 varchar(10), c36 varchar(10), instno varchar(30),
  c38 varchar(10), c39 varchar(10), c40 varchar(10), c41 varchar(10), c42 varchar(10), c43 varchar(10),
  c44 varchar(10), c45 varchar(10), c46 varchar(10), c47 varchar(10), c48 varchar(10), c49 varchar(10),
  c50 varchar(10), c51 varchar(10), c52 varchar(10), c53 varchar(10), c54 varchar(10), c55 varchar(10),
  c56 varchar(10), c57 varchar(10), c58 varchar(10), c59 varchar(10), c60 varchar(10), c61 varchar(10),
  c62 varchar(10), c63 varchar(10), c64 varchar(10), c65 varchar(10), processdatetimestamp varchar(20),
  sovinstrumentno varchar(30), mappedinstrumentid varchar(40), autoremarks varchar(500),
  dataflag varchar(20), remarktype varchar(20), axisbtxnid int AUTO_INCREMENT PRIMARY KEY
);
-- Return reasons: represent 0 where the instrument is not presented again.
CREATE TABLE IF NOT EXISTS rtncodes (rtncode varchar(10), represent int DEFAULT 0);

DELIMITER //
-- The digits of a text ('SLIP-0042' gives '0042'), none: NULL.
CREATE OR REPLACE FUNCTION udf_GetNumeric(s varchar(500)) RETURNS varchar(500) DETERMINISTIC
  RETURN NULLIF(REGEXP_REPLACE(IFNULL(s, ''), '[^0-9]', ''), '') //
-- Forcible match (EditTxn): the transaction goes to the payment of its deposit slip whose amount is
-- within 10 of it, whatever instrument number either holds; the message back is shown.
CREATE OR REPLACE PROCEDURE AxisbTxn_Forceible(IN AxisbTxnId varchar(50))
BEGIN
  UPDATE axisbtxn a
    JOIN sovereign.dbsdepositslip d ON CAST(udf_GetNumeric(a.insadditionalinformation1) AS int) = CAST(d.dbssequence AS int)
    JOIN sovereign.payments p ON p.instrumentid = d.instrumentid
      AND ABS(p.insamount - ABS(CAST(a.instrumentamount AS decimal(12, 2)))) <= 10
    SET a.mappedinstrumentid = p.instrumentid, a.dataflag = IF(a.txntype = 'RTN', 'RTNMatch', 'RecoMatch'),
      a.autoremarks = 'Matched forcibly', a.processdatetimestamp = DATE_FORMAT(NOW(), '%d %b %Y %H:%i')
    WHERE a.axisbtxnid = AxisbTxnId;
  SELECT IF(ROW_COUNT() > 0, 'Matched forcibly.', 'No payment of this deposit slip matches the amount.');
END //
DELIMITER ;

-- The online accounts of students (usermaster: the account of a SID) and their photos
-- (userpersonaldetails; username 'dummy' holds the placeholder): str15_each's acknowledgement.
CREATE TABLE IF NOT EXISTS usermaster (username varchar(100), sid varchar(20));
CREATE TABLE IF NOT EXISTS userpersonaldetails (username varchar(100), photo longblob);
