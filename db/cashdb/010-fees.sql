-- 010_MSSQL: CashMIS's report over the cash entries of solrenor_com.axisbcash between two dates for
-- the centres picked ("01,02"): filter A the adjustments, B the bank account's own entries, C all.
DELIMITER //
CREATE OR REPLACE PROCEDURE readaxisbc(IN crdate1 varchar(10), IN crdate2 varchar(10), IN filter varchar(5),
  IN pickups varchar(4000))
  SELECT a.tran_id, a.tran_type, a.tran_date, a.crtran_amt, a.Fremarks, a.cocode, a.mappedcentrecode, a.insertdt,
    a.insertby, a.isfinalised
  FROM solrenor_com.axisbcash a
  WHERE STR_TO_DATE(a.tran_date, '%d-%m-%Y') BETWEEN crdate1 AND crdate2
    AND FIND_IN_SET(a.mappedcentrecode, pickups) > 0
    AND (filter = 'C' OR (filter = 'A' AND a.tran_type = 'A') OR (filter = 'B' AND a.tran_type <> 'A'))
  ORDER BY STR_TO_DATE(a.tran_date, '%d-%m-%Y'), a.tran_id //
DELIMITER ;
