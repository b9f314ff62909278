-- 010_MSSQL schooladd: the school register (CLEAN_SCHOOLS) and the lists its screen offers.
CREATE TABLE IF NOT EXISTS clean_schools (
  id int, schoolname varchar(200), schooladdress varchar(200), schoolcity varchar(50), schoolstate varchar(50),
  schoolcountry varchar(50), schoolpin varchar(10), phone varchar(50), email varchar(100), board varchar(100),
  principalname varchar(100), `show` int, newentry varchar(10)
);
CREATE TABLE IF NOT EXISTS schoolzones (poname varchar(100), district varchar(100), state varchar(50), pincode varchar(10));
CREATE TABLE IF NOT EXISTS schzonenames (zonecode varchar(10), zonename varchar(100));
CREATE TABLE IF NOT EXISTS states (statename varchar(50));
-- Vital: the zone of a school PIN (schoolzones' zone, named in schzonenames), as schooladd reads it.
ALTER TABLE schoolzones ADD COLUMN IF NOT EXISTS zonecode varchar(10);
