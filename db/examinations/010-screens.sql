-- 010_MSSQL: objects the built screens call on the examinations connection that no other file ships.
-- Faculty Performance Analysis (facperformance, through SC_TE's cs_sovereign, the examinations
-- connection): sovereign's study centres ("code shortname") of the list given, all when none.
CREATE OR REPLACE PROCEDURE ES_getcentres(IN centres varchar(4000))
  SELECT CONCAT(studycentrecode, ' ', IFNULL(shortname, '')) AS centre FROM sovereign.studycentres s
  WHERE IFNULL(centres, '') IN ('', '*') OR FIND_IN_SET(s.studycentrecode, centres) ORDER BY s.studycentrecode;

