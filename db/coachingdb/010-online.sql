-- 010_MSSQL online side, database coachingdb (m1's CN13/CN14).
-- rno1/regupr: the registration numbers students hold for outside examinations, per exam name.
CREATE TABLE IF NOT EXISTS regnoupdate (sid varchar(20), candidatename varchar(100), examname varchar(100), regno varchar(50));

-- webedit: the queue of "update contact details" requests the web site fills, one row a request
-- (rownum1) of a registration or enrolment number (rno). webedit reads it by position: 1 name,
-- 2 date of birth, 3 sex, 6 mobile, 7 mail, 8-13 mailing, 14-19 permanent, 20-25 local address,
-- 26/27 father's/mother's name, then the parents' details in pairs (28/29 .. 50/51; 48/49 mobile,
-- 50/51 mail); status is null while the request waits. webedit1 reads on: 53 the study centre,
-- 57-61 the teachers and principal, 62 rownum1, 63 the batch and 64 the programme (55/56 unread).
CREATE TABLE IF NOT EXISTS fiitonlinetab (
  rno varchar(20), candidatename varchar(100), dateofbirth varchar(20), sex varchar(1), nationality varchar(50),
  candidatephone varchar(20), candidatemobile varchar(20), candidatemailid varchar(100),
  mailingaddress1 varchar(200), mailingaddress2 varchar(200), mailingcity varchar(50), mailingstate varchar(50),
  mailingcountry varchar(50), mailingpin varchar(10),
  permanentaddress1 varchar(200), permanentaddress2 varchar(200), permanentcity varchar(50), permanentstate varchar(50),
  permanentcountry varchar(50), permanentpin varchar(10),
  localaddress1 varchar(200), localaddress2 varchar(200), localcity varchar(50), localstate varchar(50),
  localcountry varchar(50), localpin varchar(10),
  fathername varchar(100), mothername varchar(100),
  fatherqualification varchar(100), motherqualification varchar(100), fatheroccupation varchar(100), motheroccupation varchar(100),
  fatherdesignation varchar(100), motherdesignation varchar(100), fatherorganisation varchar(200), motherorganisation varchar(200),
  fatheroffaddress1 varchar(200), motheroffaddress1 varchar(200), fatheroffaddress2 varchar(200), motheroffaddress2 varchar(200),
  fatheroffcity varchar(50), motheroffcity varchar(50), fatherphone varchar(20), motherphone varchar(20),
  fatheroffphone varchar(20), motheroffphone varchar(20), fatherfax varchar(20), motherfax varchar(20),
  fathermobile varchar(20), mothermobile varchar(20), fathermail varchar(100), mothermail varchar(100),
  enrolno varchar(20), centrecode varchar(10), status varchar(200), col55 varchar(100), col56 varchar(100),
  phyteacher varchar(100), chemteacher varchar(100), mathteacher varchar(100), bioteacher varchar(100),
  principal varchar(100), rownum1 int, batchcode varchar(20), programcode varchar(10)
);
