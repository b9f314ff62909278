-- 010_MSSQL checkOnline (Online Payment Status): the web site's online payments, searched
-- by date range and, where given, the payment reference, the candidate's name or the receipt number.
CREATE TABLE IF NOT EXISTS onlinepayments (
  fref varchar(100), cname varchar(100), receiptno varchar(50), regno varchar(20), amount decimal(12,2),
  paidon datetime, status varchar(50)
);
CREATE OR REPLACE PROCEDURE sp_getonlinepaymentstatus(IN date1 varchar(10), IN date2 varchar(10), IN fref varchar(100),
  IN cname varchar(100), IN receiptno varchar(50))
  SELECT p.fref, p.cname, p.receiptno, p.regno, p.amount, p.paidon, p.status FROM onlinepayments p
  WHERE DATE(p.paidon) BETWEEN date1 AND date2 AND (fref IS NULL OR p.fref = fref)
    AND (cname IS NULL OR p.cname LIKE CONCAT('%', cname, '%')) AND (receiptno IS NULL OR p.receiptno = receiptno)
  ORDER BY p.paidon;
