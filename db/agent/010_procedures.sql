-- 010_MSSQL: procedures the screens call on the Agent connection (newreg.OpenConnection, sms) that no
-- other file ships, in their plainest form; sovereign's tables read by name.
-- Registration Count (Nregcount) and Registration Count (Centre) (Nregcount1): the lists cascade from
-- test dates (schedules) to control centres, test centres and programmes; each list given is "a,b,"
-- (empty: all), @mode the registration dates "from,to". An item starts with its code, a test date
-- item with the date and a hyphen ("05 Mar 2017-Sunday"), as the screens cut them.
CREATE OR REPLACE PROCEDURE sp_gettestdates(IN testdate1 varchar(10), IN testdate2 varchar(10))
  SELECT CONCAT(DATE_FORMAT(s.testdate, '%d %b %Y'), '-', DAYNAME(s.testdate)) AS testdate FROM sovereign.schedules s
  WHERE DATE(s.testdate) BETWEEN testdate1 AND testdate2 GROUP BY DATE(s.testdate) ORDER BY DATE(s.testdate);
CREATE OR REPLACE PROCEDURE sp_getcontrolcentres(IN testdates varchar(1500))
  SELECT DISTINCT CONCAT(t.controlcentre, ' ', IFNULL(a.regcentrename, '')) AS controlcentre
  FROM sovereign.schedules s JOIN sovereign.testcentres t ON t.testcentrecode = s.testcentrecode
  LEFT JOIN sovereign.regaddresses a ON a.regcentrecode = t.controlcentre
  WHERE FIND_IN_SET(DATE(s.testdate), testdates) ORDER BY 1;
CREATE OR REPLACE PROCEDURE sp_gettestcentres(IN testdates varchar(1500), IN controlcentres varchar(1500))
  SELECT DISTINCT CONCAT(t.testcentrecode, ' ', IFNULL(t.testcentrename, '')) AS testcentre
  FROM sovereign.schedules s JOIN sovereign.testcentres t ON t.testcentrecode = s.testcentrecode
  WHERE FIND_IN_SET(DATE(s.testdate), testdates) AND FIND_IN_SET(t.controlcentre, controlcentres) ORDER BY 1;
-- (sovereign's sp_getprograms is the Enrollment Screen's, on its own connection.)
CREATE OR REPLACE PROCEDURE sp_getprograms(IN testdates varchar(1500), IN testcentres varchar(1500))
  SELECT DISTINCT CONCAT(s.programcode, ' ', IFNULL(p.programname, '')) AS program
  FROM sovereign.schedules s LEFT JOIN sovereign.programs p ON p.programcode = s.programcode
  WHERE FIND_IN_SET(DATE(s.testdate), testdates) AND FIND_IN_SET(s.testcentrecode, testcentres) ORDER BY 1;
CREATE OR REPLACE PROCEDURE sp_getregcentres(IN testdates varchar(1500))
  SELECT DISTINCT CONCAT(r.regcentre, ' ', IFNULL(a.regcentrename, '')) AS regcentre
  FROM sovereign.registration r LEFT JOIN sovereign.regaddresses a ON a.regcentrecode = r.regcentre
  WHERE FIND_IN_SET(DATE(r.testdate), testdates) ORDER BY 1;
-- The live registrations (live 1 or null) of the test dates, control centres, test centres and
-- programmes, registered between the two dates: their count, and the registrations.
CREATE OR REPLACE PROCEDURE regcount(IN controlcentre varchar(1500), IN testcentrecode varchar(1500),
  IN programcode varchar(1500), IN testdate varchar(1500), IN mode varchar(50))
  SELECT COUNT(*) FROM sovereign.registration r JOIN sovereign.testcentres t ON t.testcentrecode = r.testcentre
  WHERE (r.live = 1 OR r.live IS NULL) AND FIND_IN_SET(DATE(r.testdate), testdate)
    AND (IFNULL(controlcentre, '') = '' OR FIND_IN_SET(t.controlcentre, controlcentre))
    AND (IFNULL(testcentrecode, '') = '' OR FIND_IN_SET(r.testcentre, testcentrecode))
    AND (IFNULL(programcode, '') = '' OR FIND_IN_SET(r.preference1, programcode))
    AND DATE(r.dateregd) BETWEEN SUBSTRING_INDEX(mode, ',', 1) AND SUBSTRING_INDEX(mode, ',', -1);
CREATE OR REPLACE PROCEDURE regcount_details(IN controlcentre varchar(1500), IN testcentrecode varchar(1500),
  IN programcode varchar(1500), IN testdate varchar(1500), IN mode varchar(50))
  SELECT r.regno, r.candidatename, DATE(r.testdate) AS testdate, t.controlcentre, r.testcentre,
         r.preference1 AS programcode, r.regcentre, r.dateregd, r.candidatemobile
  FROM sovereign.registration r JOIN sovereign.testcentres t ON t.testcentrecode = r.testcentre
  WHERE (r.live = 1 OR r.live IS NULL) AND FIND_IN_SET(DATE(r.testdate), testdate)
    AND (IFNULL(controlcentre, '') = '' OR FIND_IN_SET(t.controlcentre, controlcentre))
    AND (IFNULL(testcentrecode, '') = '' OR FIND_IN_SET(r.testcentre, testcentrecode))
    AND (IFNULL(programcode, '') = '' OR FIND_IN_SET(r.preference1, programcode))
    AND DATE(r.dateregd) BETWEEN SUBSTRING_INDEX(mode, ',', 1) AND SUBSTRING_INDEX(mode, ',', -1)
  ORDER BY r.testdate, r.regno;
-- Nregcount1: the same by the registration centre (the installation's, or all when none).
CREATE OR REPLACE PROCEDURE regcountr(IN controlcentre varchar(1500), IN testdate varchar(1500), IN mode varchar(50))
  SELECT COUNT(*) FROM sovereign.registration r
  WHERE (r.live = 1 OR r.live IS NULL) AND FIND_IN_SET(DATE(r.testdate), testdate)
    AND (IFNULL(controlcentre, '') = '' OR FIND_IN_SET(r.regcentre, controlcentre))
    AND DATE(r.dateregd) BETWEEN SUBSTRING_INDEX(mode, ',', 1) AND SUBSTRING_INDEX(mode, ',', -1);
CREATE OR REPLACE PROCEDURE regcount_detailsr(IN controlcentre varchar(1500), IN testdate varchar(1500), IN mode varchar(50))
  SELECT r.regno, r.candidatename, DATE(r.testdate) AS testdate, r.regcentre, r.testcentre,
         r.preference1 AS programcode, r.dateregd, r.candidatemobile
  FROM sovereign.registration r
  WHERE (r.live = 1 OR r.live IS NULL) AND FIND_IN_SET(DATE(r.testdate), testdate)
    AND (IFNULL(controlcentre, '') = '' OR FIND_IN_SET(r.regcentre, controlcentre))
    AND DATE(r.dateregd) BETWEEN SUBSTRING_INDEX(mode, ',', 1) AND SUBSTRING_INDEX(mode, ',', -1)
  ORDER BY r.testdate, r.regno;

-- Registration (reg16): the school register's cities (the city box's suggestions) and the schools
-- of a city (all when none), the school-name box's suggestions.
CREATE OR REPLACE PROCEDURE sp_getschoolcity()
  SELECT DISTINCT c.schoolcity FROM schoolregister.clean_schools c WHERE IFNULL(c.schoolcity, '') <> '' ORDER BY 1;
CREATE OR REPLACE PROCEDURE sp_getschoolname(IN scity varchar(200))
  SELECT c.schoolname FROM schoolregister.clean_schools c
  WHERE IFNULL(scity, '') = '' OR c.schoolcity = scity ORDER BY c.schoolname;

-- SMS Credit Mgmt. (sms Button1): a registration cancelled in Agent's copy as in sovereign's (live 0).
ALTER TABLE registration ADD COLUMN IF NOT EXISTS live int;
CREATE OR REPLACE PROCEDURE sp_cancelreg(IN regno varchar(50))
  UPDATE registration r SET r.live = 0 WHERE r.regno = regno;
