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
