-- 010_MSSQL: Axis Bank Transactions (Axisb), derived from its callers: the pickup locations of the
-- bank's collection (scode "centre code", piccode the location's code, the study centre it serves),
-- the kinds of data (dataflag) and the transactions of solrenor_com.axisbtxn.
CREATE TABLE IF NOT EXISTS pickupview (scode varchar(20), piccode varchar(20), studycentrecode varchar(10));

DELIMITER //
-- The dataflags of the transactions between two dates at the pickups ("P1,P2"), each as a char(10)
-- ("NULL" for those not yet processed): Axisb joins the checked ones and hands them to readaxisbtxn.
CREATE OR REPLACE PROCEDURE f_readdataflag(IN dt1 varchar(10), IN dt2 varchar(10), IN p varchar(4000))
  SELECT DISTINCT RPAD(IFNULL(a.dataflag, 'NULL'), 10, ' ') AS dataflag FROM solrenor_com.axisbtxn a
  WHERE a.txndate BETWEEN dt1 AND dt2 AND FIND_IN_SET(a.pickuplocation, p) > 0 //
-- The transactions between two dates at the pickups ('' all), of the dataflags joined in one text
-- ('' all, NULL the unprocessed), and with the enrollment, instrument id or slip given ('' all).
CREATE OR REPLACE PROCEDURE readaxisbtxn(IN crdate1 varchar(10), IN crdate2 varchar(10), IN dataflag varchar(4000),
  IN filter varchar(100), IN pickups varchar(4000))
  SELECT a.* FROM solrenor_com.axisbtxn a
  WHERE a.txndate BETWEEN crdate1 AND crdate2
    AND (pickups = '' OR FIND_IN_SET(a.pickuplocation, pickups) > 0)
    AND (dataflag = '' OR INSTR(dataflag, IFNULL(a.dataflag, 'NULL')) > 0)
    AND (filter = '' OR filter IN (a.enrollmentno, a.mappedinstrumentid, a.insadditionalinformation1))
  ORDER BY a.txndate, a.axisbtxnid //
DELIMITER ;
