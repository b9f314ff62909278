-- 008_MiveZa: the online account of a student id (Home > General > Online A/c Status).
CREATE TABLE IF NOT EXISTS onlineac (sid varchar(20) NOT NULL PRIMARY KEY, username varchar(50), password varchar(50), remark varchar(200));
CREATE OR REPLACE PROCEDURE sp_getonlineac(IN sid varchar(20))
  SELECT a.username, a.password, IFNULL(a.remark, '') AS remark FROM onlineac a WHERE a.sid = sid;
