-- 010_MSSQL online side: Result Viewing Status (rvstatus) and webedit2's student view,
-- derived from their callers.
-- The result pages' visitor log: one row each time a candidate opened the test result.
CREATE TABLE IF NOT EXISTS visitorlog (regno varchar(20), viewedon datetime, ipaddress varchar(50));

-- rvstatus: the test dates of the range (cltestdate, parsed back as dates).
CREATE OR REPLACE PROCEDURE sp_gettestdate2(IN td1 varchar(10), IN td2 varchar(10))
  SELECT DISTINCT DATE(testdate) AS testdate FROM schedules WHERE DATE(testdate) BETWEEN td1 AND td2 ORDER BY 1;

-- rvstatus: the control centres with tests in the range that the user (empcode) holds in passpass
-- ("*" or "%": all); each item starts with the two-character code the screen cuts off.
CREATE OR REPLACE PROCEDURE sp_gettestdates1(IN td1 varchar(10), IN td2 varchar(10), IN user varchar(50))
  SELECT DISTINCT CONCAT(t.controlcentre, ' ', IFNULL(a.regcentrename, '')) AS controlcentre
  FROM schedules s JOIN testcentres t ON t.testcentrecode = s.testcentrecode
  LEFT JOIN regaddresses a ON a.regcentrecode = t.controlcentre
  WHERE DATE(s.testdate) BETWEEN td1 AND td2
    AND EXISTS (SELECT 1 FROM passpass p WHERE p.empcode = user
                AND (p.centres LIKE '%*%' OR p.centres LIKE '%\%%' OR FIND_IN_SET(t.controlcentre, REPLACE(p.centres, ' ', ''))))
  ORDER BY 1;

-- rvstatus: the registrations of a test date in the control centres ("11,57,") and whether each
-- candidate viewed the result.
CREATE OR REPLACE PROCEDURE sp_getvisitorlog(IN controlcentre varchar(2000), IN testdate varchar(10))
  SELECT r.regno, r.candidatename, t.controlcentre, r.testcentre, COUNT(v.regno) AS views,
         MIN(v.viewedon) AS firstviewed, MAX(v.viewedon) AS lastviewed
  FROM registration r JOIN testcentres t ON t.testcentrecode = r.testcentre
  LEFT JOIN visitorlog v ON v.regno = r.regno
  WHERE DATE(r.testdate) = testdate AND FIND_IN_SET(t.controlcentre, controlcentre)
  GROUP BY r.regno, r.candidatename, t.controlcentre, r.testcentre
  ORDER BY t.controlcentre, r.regno;
