-- 011_AcademicTimeTable: the master tables of the time-table screens (controltable1, checktable1,
-- ttc1, ttblack, local), each a base table `<name>t` with plain column names and an updatable
-- view `<name>v` with the spaced names the screens use. Columns in the order the screens fill
-- new rows by position. The same schema stands in CampusData (local) and Academics (central).
CREATE TABLE IF NOT EXISTS programs (programcode varchar(20) PRIMARY KEY, programname varchar(100), category varchar(30), eligibility varchar(20));
CREATE OR REPLACE VIEW programsv AS SELECT programcode, programname, category, eligibility FROM programs;

CREATE TABLE IF NOT EXISTS studycentrest (studycentrecode varchar(20) PRIMARY KEY, studycentrename varchar(100));
CREATE OR REPLACE VIEW studycentresv AS SELECT studycentrecode AS `study centre code`, studycentrename AS `study centre name` FROM studycentrest;

CREATE TABLE IF NOT EXISTS subjectst (nameofthesubject varchar(100), subjectcode varchar(20) PRIMARY KEY);
CREATE OR REPLACE VIEW subjectsv AS SELECT nameofthesubject AS `name of the subject`, subjectcode AS `subject code` FROM subjectst;

CREATE TABLE IF NOT EXISTS topicst (class varchar(10), level varchar(20), subjectcode varchar(20), topiclot varchar(30),
  topicdescription varchar(255), conceptcode varchar(30) PRIMARY KEY, linkprevious varchar(30));
CREATE OR REPLACE VIEW topicsv AS SELECT class AS `class`, level AS `level`, subjectcode AS `subject code`, topiclot AS `topic lot`,
  topicdescription AS `topic description`, conceptcode AS `concept code`, linkprevious AS `link previous` FROM topicst;

CREATE TABLE IF NOT EXISTS phasenamest (phasename varchar(50) PRIMARY KEY, phasesequence int);
CREATE OR REPLACE VIEW phasenamesv AS SELECT phasename AS `phase name`, phasesequence AS `phase sequence` FROM phasenamest;

CREATE TABLE IF NOT EXISTS phaseplancodet (id int AUTO_INCREMENT PRIMARY KEY, class varchar(10), phasename varchar(50), topiclot varchar(30),
  phaseplanlot varchar(30), subjectcode varchar(20), noofhours varchar(10), phaseplancode varchar(30), programcode varchar(20));
CREATE OR REPLACE VIEW phaseplancodev AS SELECT class AS `class`, phasename AS `phase name`, topiclot AS `topic lot`, phaseplanlot AS `phase plan lot`,
  subjectcode AS `subject code`, noofhours AS `no of hours`, phaseplancode AS `phase plan code`, programcode AS `program code`, id FROM phaseplancodet;

CREATE TABLE IF NOT EXISTS batchlotdetailt (studycentrecode varchar(20), programcode varchar(20), startdate date, batchlot varchar(30),
  slotlot varchar(30), avghrsinaday varchar(10), avgdaysinaweek varchar(10), phaseplanlot varchar(30), PRIMARY KEY (studycentrecode, batchlot));
CREATE OR REPLACE VIEW batchlotdetailv AS SELECT studycentrecode AS `study centre code`, programcode AS `program code`, startdate AS `start date`,
  batchlot AS `batch lot`, slotlot AS `slot lot`, avghrsinaday AS `avg hrs in a day`, avgdaysinaweek AS `avg days in a week`,
  phaseplanlot AS `phase plan lot` FROM batchlotdetailt;

CREATE TABLE IF NOT EXISTS slott (studycentrecode varchar(20), daycode varchar(10), starttime varchar(10), endtime varchar(10), slotcode varchar(20),
  PRIMARY KEY (studycentrecode, slotcode));
CREATE OR REPLACE VIEW slotv AS SELECT studycentrecode AS `study centre code`, daycode AS `day code`, starttime AS `start time`, endtime AS `end time`,
  slotcode AS `slot code` FROM slott;
CREATE TABLE IF NOT EXISTS slotlott (studycentrecode varchar(20), slotlot varchar(30), slotcode varchar(20), PRIMARY KEY (studycentrecode, slotlot, slotcode));
CREATE OR REPLACE VIEW slotlotv AS SELECT studycentrecode AS `study centre code`, slotlot AS `slot lot`, slotcode AS `slot code` FROM slotlott;
CREATE OR REPLACE VIEW slotsv AS SELECT l.studycentrecode AS `study centre code`, l.slotlot AS `slot lot`, s.daycode AS `day code`, l.slotcode AS `slot code`,
  s.starttime AS `start time`, s.endtime AS `end time` FROM slotlott l LEFT JOIN slott s ON s.studycentrecode = l.studycentrecode AND s.slotcode = l.slotcode;

CREATE TABLE IF NOT EXISTS batchdetails0 (centrecode varchar(20), batchlot varchar(30), batchcode varchar(30), venue varchar(50), startdate date,
  endedon date, remark varchar(255), PRIMARY KEY (centrecode, batchcode));
CREATE OR REPLACE VIEW batchdetailsv AS SELECT centrecode AS `study centre code`, batchlot AS `batch lot`, batchcode AS `batch code`, venue AS `venue`,
  startdate AS `start date`, endedon AS `ended on`, remark AS `remark` FROM batchdetails0;

CREATE TABLE IF NOT EXISTS venuest (studycentrecode varchar(20), venue varchar(50), PRIMARY KEY (studycentrecode, venue));
CREATE OR REPLACE VIEW venuesv AS SELECT studycentrecode AS `study centre code`, venue AS `venue` FROM venuest;

CREATE TABLE IF NOT EXISTS staffdetailst (employeecode varchar(20), employeeid varchar(20) PRIMARY KEY, employeename varchar(100),
  employeecategory varchar(30), reportingcentre varchar(20), departmentbelongsto varchar(30), classestakenat varchar(50), studycentrecode varchar(20));
CREATE OR REPLACE VIEW staffdetailsv AS SELECT employeecode AS `employee code`, employeeid AS `employee id`, employeename AS `employee name`,
  employeecategory AS `employee category`, reportingcentre AS `reporting centre`, departmentbelongsto AS `department belongs to`,
  classestakenat AS `classes taken at`, studycentrecode AS `study centre code` FROM staffdetailst;

CREATE TABLE IF NOT EXISTS facultybatchassociationt (id int AUTO_INCREMENT PRIMARY KEY, centrecode varchar(20), batchcode varchar(30),
  subjectcode varchar(20), employeecode varchar(20), allottedon date, endedon date, noofchanges varchar(10), classestakenat varchar(50));
CREATE OR REPLACE VIEW facultybatchassociationv AS SELECT id, centrecode AS `study centre code`, batchcode AS `batch code`, subjectcode AS `subject code`,
  employeecode AS `employee code`, allottedon AS `allotted on`, endedon AS `ended on`, noofchanges AS `no of changes`,
  classestakenat AS `classes taken at` FROM facultybatchassociationt;

CREATE TABLE IF NOT EXISTS activitiest (studycentrecode varchar(20), activitycode varchar(20), activity varchar(100), PRIMARY KEY (studycentrecode, activitycode));
CREATE OR REPLACE VIEW activitiesv AS SELECT studycentrecode AS `study centre code`, activitycode AS `activity code`, activity AS `activity` FROM activitiest;

CREATE TABLE IF NOT EXISTS batchcontrolst (id int AUTO_INCREMENT PRIMARY KEY, studycentrecode varchar(20), batchlot varchar(30), activity varchar(100),
  startdateplanned date, startdateactual date, enddateplanned date, enddateactual date, remark varchar(255), ispublic varchar(5), phaseplanlot varchar(30));
CREATE OR REPLACE VIEW batchcontrolsv AS SELECT studycentrecode AS `study centre code`, batchlot AS `batch lot`, activity AS `activity`,
  startdateplanned AS `start date planned`, startdateactual AS `start date actual`, enddateplanned AS `end date planned`,
  enddateactual AS `end date actual`, remark AS `remark`, ispublic AS `is public`, phaseplanlot AS `phase plan lot`, id FROM batchcontrolst;

-- Upload to Central: the tables offered, for sccode 1.
CREATE TABLE IF NOT EXISTS localtocentral (tablename varchar(50), sccode int);
INSERT INTO localtocentral (tablename, sccode)
SELECT t, 1 FROM (SELECT 'Programs' t UNION ALL SELECT 'Studycentres' UNION ALL SELECT 'Subjects' UNION ALL SELECT 'Topics'
  UNION ALL SELECT 'Phasenames' UNION ALL SELECT 'Phaseplancode' UNION ALL SELECT 'Batchlotdetail' UNION ALL SELECT 'Slot'
  UNION ALL SELECT 'Slotlot' UNION ALL SELECT 'batchdetails' UNION ALL SELECT 'Venues' UNION ALL SELECT 'Staffdetails'
  UNION ALL SELECT 'Facultybatchassociation' UNION ALL SELECT 'Activities' UNION ALL SELECT 'Batchcontrols') n
WHERE NOT EXISTS (SELECT 1 FROM localtocentral);
