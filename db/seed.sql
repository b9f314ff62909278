-- 011_AcademicTimeTable
-- user ttadmin/tt2012 with all of the part's rights; the launcher's versions of 'Academics' are 3 and 7:
-- ./start.sh 011 ttadmin tt2012 3 7
INSERT INTO sovereign.passpass (username, Password, centres, Active, TimeTable) VALUES ('ttadmin', 'tt2012', '*', '1', '1');
INSERT INTO sovereign.`release` (softname, criticalver, noncriticalver) VALUES ('Academics', '3', '7');
INSERT INTO sovereign.studycentres (studycentrecode) VALUES ('SC01'), ('SC02');
INSERT INTO sovereign.Security (userid, Rights) VALUES ('ttadmin', 'TTM'), ('ttadmin', 'TCM'), ('ttadmin', 'TFB'), ('ttadmin', 'TEF'),
  ('ttadmin', 'TFM'), ('ttadmin', 'TSM'), ('ttadmin', 'TST'), ('ttadmin', 'TED');
INSERT INTO timetable.Security (UserId, Rights) VALUES ('ttadmin', 'TSE');
-- the user's own staff row: replies and mails are signed with its name and designation
INSERT INTO sovereign.StaffDetails (EmpID, ECode, EName, CDesig) VALUES ('ttadmin', 'ttadmin', 'Timetable Administrator', 'Academic Coordinator');
-- and in the timetable's staff (its centres): follow-ups are signed with its name
INSERT INTO timetable.StaffDetailsView (EmpID, ECode, EName, CCentre) VALUES ('ttadmin', 'ttadmin', 'Timetable Administrator', 'SC01,SC02');
-- end 011_AcademicTimeTable
-- 008_MiveZa and 003_Enrollment
-- user 14031/home123 (all of Home's rights, every centre); the installation's centre is 11
-- (HKLM\Software\Sovereign\Centre); the version the login checks ('Admissions' 121215):
-- ./start.sh 008 14031 home123 ; ./start.sh 003 14031 home123
INSERT INTO sovereign.passpass (username, Password, centres, Active, actype, splr, spls)
  VALUES ('14031', 'home123', '*', '1', 'L3', 'XED,XAO,XID,BAX,FUP', 'A1');
INSERT INTO sovereign.softversion (softname, version) VALUES ('Admissions', '121215');
-- end 008_MiveZa and 003_Enrollment
-- 006_ExamPapers
-- user epadmin/ep2012 (every centre); 004 starts it with the user and password: ./start.sh 006 epadmin ep2012
INSERT INTO sovereign.passpass (username, Password, centres, Active) VALUES ('epadmin', 'ep2012', '*', '1');
-- end 006_ExamPapers
-- 007_hallticket and 009_otslib
-- one registration with its online account and centres, to print a hall ticket (008 Print Hallticket,
-- 010 RegEditN) or a slip for: 2017041234567890009
INSERT INTO agent.registrations (regno, ackno, cname, taddress, mailid, tsid, pname, rcname, strno, dateregd, regtime,
  regmode, regby, feepart, taxpart, testfee, taxstatus, tcsname, mode, tcshortname, tcname, sscentre, cc, ccname, tdate,
  testplan, testtype, samplelink, hmessage, fcd, bcd, company)
  VALUES ('2017041234567890009', 'INV-1009', 'SAMPLE STUDENT', '1 Main Road, New Delhi', 'student@example.org', 'S1009',
  'Two-year classroom programme', 'New Delhi Centre', '07AAAAA0000A1Z5', '2018-01-20', '10:30', 'Online', 'web', 1000, 180,
  1180, 'CGST+SGST', 'Delhi', 'Net banking', 'DEL-1', 'New Delhi Test Centre', 'New Delhi Study Centre', 'C01',
  'New Delhi Control Centre', '2018-02-11', 'Paper 1 and 2', 'Scholarship', 'www.example.org/samples', '', '1001200900',
  '1001200901', 'FL');
INSERT INTO agent.onlineaccounts (regno, username, password, profilestatus) VALUES ('2017041234567890009', 'student9', 'pw1009', 'Complete');
INSERT INTO agent.testcentres (tccode, testcentrefull) VALUES ('DEL', 'New Delhi Test Centre');
INSERT INTO agent.controlcentres (cc, ccentrefull) VALUES ('C01', 'New Delhi Control Centre');
-- its row in Home's lookups (008 Print Hallticket checks the ticket's state and mail status there)
INSERT INTO sovereign.students (regno, sid, name, emailstat, htstate) VALUES ('2017041234567890009', 'S1009', 'SAMPLE STUDENT', 'Yes', 'Exists');
-- end 007_hallticket and 009_otslib
-- 010_MSSQL
-- user 13983/reg2010 (the user name is the employee code, as the code reads a user name: regby's first
-- five characters are looked up as empcode and userid; every centre, all of the part's rights: SMS
-- Credit Mgmt. (sms) is open to the employee codes 13983 and 14031 alone; candidatemailid (column 6) holds the
-- address Fee Collection Approval mails the raiser at); the installation's centre
-- is 11 (HKLM\Software\Sovereign\Centre, as start.sh writes it); the login asks a one-time code
-- (by mail to admin010@example.org, through the SMTP stand-in, or read from master.sovereignotps):
-- ./start.sh 010
INSERT INTO sovereign.passpass (username, Password, centres, Active, actype, empcode, sname, admissions, candidatemobile, candidatemailid)
  VALUES ('13983', 'reg2010', '*', '1', 'L3', '13983', 'ADMIN', '1', '9000000001', 'admin010@example.org');
INSERT INTO sovereign.Security (userid, Rights, applicablecent, activated) VALUES ('13983', 'UCD', '*', '1'), ('13983', 'AORU', '*', '1'),
  ('13983', 'RNO', '*', '1'), ('13983', 'XTA', '*', '1'), ('13983', 'XED', '*', '1'), ('13983', 'AID', '*', '1'),
  ('13983', 'BAX', '*', '1');
-- the rights of the control screens (Controlsview): centres in applicablecent, programmes in applicablemenu
INSERT INTO sovereign.Security (userid, Rights, applicablecent, applicablemenu, activated) VALUES ('13983', 'AOR', '*', '*', '1');
-- an enrollment to try the fee screens on (Additional Payment compares its columns 6, 10 and 11 by position:
-- who enrolled, the centre of the enrollment and its study centre)
INSERT INTO sovereign.enrollments (enrollmentno, sid, cprogram, feeplancode, enrollmentdate, billdate, regno, candidatename, admissionbatch,
  strength, enrollcentre, transdate, cstudycentre, inductionvenue, exit1, enrolledby, commencedate)
  VALUES ('JE16111800001', '1', 'JE16', 'FP1', '2018-04-02', '2018-04-02', '2018041011102180001', 'ASHA RANI', 'B1', '1',
  '11', '2018-04-02', '11', 'New Delhi Study Centre', 0, '13983-ADMIN', '2018-04-16');
INSERT INTO sovereign.eexportqq (enrollmentno, feeplancode, programcode, cstudycentre, cprogram, admissionbatch, studybatch, candidatename)
  VALUES ('JE16111800001', 'FP1', 'JE16', '11', 'JE16', 'B1', 'B1', 'ASHA RANI');
-- its fee plan (Transfer's plans, Additional Payment's account categories) and the centre's admission batches of
-- the programme (Transfer lists those of the latest year; finalising a change reads the new batch's dates and venues)
INSERT INTO sovereign.feedetails (feeplancode, programcode, centres, feecategory) VALUES ('FP1', 'JE16', '11', 'Course Fee');
INSERT INTO sovereign.adminbatches (eno, batchname, centrecode, commencedate, reportvenue, inductiondate, inductionvenue, programcode,
  inductiontime, reporttime, years)
  VALUES ('', 'B1', '11', '2018-04-16', 'New Delhi Study Centre', '2018-04-14', 'New Delhi Study Centre', 'JE16', '10:00', '09:30', '2018'),
  ('', 'B2', '11', '2018-05-14', 'New Delhi Study Centre', '2018-05-12', 'New Delhi Study Centre', 'JE16', '10:00', '09:30', '2018');
INSERT INTO sovereign.regaddresses (regcentrename, regcentrecode, shortname) VALUES ('New Delhi Registration Centre', '11', 'DEL');
INSERT INTO sovereign.stregnos (strno, regcode) VALUES ('07AAAAA0000A1Z5', '11');
-- the centre's test centre and the lists the registration screens pick from; the school register's first row
-- (also the registration screen's school list); the test centre's schedules a week ago and in a week (the
-- result exports list the past test dates, Insert Message the coming ones)
INSERT INTO sovereign.testcentres (testcentrecode, testcentrename, shortname, controlcentre) VALUES ('101', 'New Delhi Test Centre', 'DELHI', '11');
INSERT INTO sovereign.schools (id, schoolname, schoolpin) VALUES (1, 'Model School', 110001);
INSERT INTO sovereign.schedules (programcode, testcentrecode, testdate, registrationcentre, testfee, sequence)
  VALUES ('JE16', '101', CURDATE() - INTERVAL 7 DAY, '11', 500, 0), ('JE16', '101', CURDATE() + INTERVAL 7 DAY, '11', 500, 0);
INSERT INTO sovereign.states (statename) VALUES ('Delhi');
INSERT INTO schoolregister.states (statename) VALUES ('Delhi');
INSERT INTO schoolregister.clean_schools (id, schoolname, schoolcity, schoolstate, schoolpin, board) VALUES (1, 'Model School', 'New Delhi', 'Delhi', '110001', 'Cbse');
-- the birth day, month and year lists of the registration screens (Quick, regedit)
INSERT INTO sovereign.dobdates (dobdate) SELECT lpad(seq, 2, '0') FROM sovereign.seq_1_to_31;
INSERT INTO sovereign.dobmonths (monthname) VALUES ('Jan'), ('Feb'), ('Mar'), ('Apr'), ('May'), ('Jun'), ('Jul'), ('Aug'), ('Sep'), ('Oct'), ('Nov'), ('Dec');
INSERT INTO sovereign.dobyears (dobyear) SELECT seq FROM sovereign.seq_1990_to_2025;
-- the fee heads Fee Details > Fee Heads lists (those enrollment3 names); a schedule SMS Credit Mgmt.'s View ESchedule finds
INSERT INTO sovereign.feeheads (feeheadcode, feeheadname) VALUES ('TF', 'Tuition Fee'), ('BS', 'Books and Study Materials');
INSERT INTO sovereign.eschedule (centrecode, programcode, years, opentill) VALUES ('11', 'JE16', '2018', '2018-04-30');
-- 010 reports (db/sovereign/010-reports.sql): the study centre and programme of the seeded enrollment
INSERT INTO sovereign.studycentres (studycentrecode, shortname, studycentrename) VALUES ('11', 'DEL', 'New Delhi Study Centre');
INSERT INTO sovereign.programs (programcode, programname, shortname, pcl) VALUES ('JE16', 'JE16', 'JE16', 'JEE 2Y');
-- Fee Details > Fee Plans (controltables): Edit and Upload are open to the EFD right, centres in applicablecent, programmes in applicablemenu
INSERT INTO sovereign.Security (userid, Rights, applicablecent, applicablemenu, activated) VALUES ('13983', 'EFD', '*', '*', '1');
-- the placeholder photo (a blank 1x1 PNG) the ST acknowledgement prints for a student with none
INSERT INTO solrenor_com.userpersonaldetails (username, photo) VALUES ('dummy', X'89504E470D0A1A0A0000000D4948445200000001000000010802000000907753DE0000000C49444154789C63F8FFFF3F0005FE02FE0DEF46B80000000049454E44AE426082');
-- end 010_MSSQL
-- 004_Project1
-- the central security row of user epadmin (controlling centre C01): Form1_Load lets the user in;
-- the launcher passes user and password, which the Exam Papers item hands on to 006:
-- ./start.sh 004 epadmin ep2012
INSERT INTO academics.security (userid, rights, applicablecent, applicablemenu, activated) VALUES ('epadmin', 'R,W,X', 'C01', '*', '1');
-- the installation's centre (11), which Publish on Web > Performance Data writes as the centre of the web rows
INSERT INTO academics.foot (centre) VALUES ('11');
-- end 004_Project1
-- 005_Examinations
-- user 14031/exam2012 (every centre), centres 08 and 11, the release the launcher passes as its
-- third argument (290717): Examinations.exe 14031 exam2012 290717 211111 (WPF: not run under Mono)
INSERT INTO exam15.examusers (userid, password, uname, centres) VALUES ('14031', 'exam2012', 'Exam Admin', '*');
INSERT INTO exam15.centres (centrecode, centrename) VALUES ('08', 'Corporate'), ('11', 'Centre 11');
INSERT INTO exam15.examrelease (releasecode) VALUES ('290717');
-- end 005_Examinations
