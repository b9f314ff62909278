-- 010_MSSQL cleanschool/editschool: the school-name cleanup of one test date, derived
-- from the callers. A registration names its school by schoolid, an id of the school register
-- (schoolregister.clean_schools, which schooladd fills).

-- sp_cleanschool: the schools of the date's registrations at the listed centres ("AAA,BBB,"),
-- id, name, address, city, pin, board and how many registrations name each.
CREATE OR REPLACE PROCEDURE sp_cleanschool(IN testdate varchar(10), IN testcentre varchar(2500))
  SELECT s.id, s.schoolname, s.schooladdress, s.schoolcity, s.schoolpin, s.board, COUNT(*) AS registrations
  FROM registration r JOIN schoolregister.clean_schools s ON s.id = r.schoolid
  WHERE r.testdate = CAST(testdate AS date) AND FIND_IN_SET(r.testcentre, testcentre) > 0
  GROUP BY s.id, s.schoolname, s.schooladdress, s.schoolcity, s.schoolpin, s.board
  ORDER BY s.schoolname, s.id;

-- sp_updateschool: merges a school into another for the date: its registrations name newsid.
CREATE OR REPLACE PROCEDURE sp_updateschool(IN testdate varchar(10), IN oldsid bigint, IN newsid bigint)
  UPDATE registration r SET r.schoolid = newsid WHERE r.schoolid = oldsid AND r.testdate = CAST(testdate AS date);

-- sp_updtschool: editschool's save of one school's name, address, city, pin and board.
CREATE OR REPLACE PROCEDURE sp_updtschool(IN schid bigint, IN schname varchar(500), IN schadd varchar(500),
    IN schcity varchar(100), IN schpin varchar(10), IN schboard varchar(100))
  UPDATE schoolregister.clean_schools s
  SET s.schoolname = schname, s.schooladdress = schadd, s.schoolcity = schcity, s.schoolpin = schpin, s.board = schboard
  WHERE s.id = schid;
