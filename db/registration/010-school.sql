-- 010_MSSQL cleanschool: the database `registration` whose test centres the screen
-- lists by three-part name (registration.dbo.testcentres: code, short name, control centre).
CREATE TABLE IF NOT EXISTS testcentres (
  testcentrecode varchar(10), testcentrename varchar(100), shortname varchar(20), controlcentre varchar(10)
);
