-- 005_Examinations: examinations (fmodule.CN1, the screens' SQLOLEDB strings) holds the same exam
-- data as eexaminations, which the code reaches on another server: here its tables are views of
-- eexaminations' and its procedures hand on to eexaminations' (centre lists to exam15's).
CREATE OR REPLACE VIEW response AS SELECT * FROM eexaminations.response;
CREATE OR REPLACE VIEW response_temp AS SELECT * FROM eexaminations.response_temp;
CREATE OR REPLACE VIEW exam_master AS SELECT * FROM eexaminations.exam_master;
CREATE OR REPLACE VIEW marks AS SELECT * FROM eexaminations.marks;
CREATE OR REPLACE VIEW batchassociation AS SELECT * FROM eexaminations.batchassociation;
CREATE OR REPLACE VIEW studentdetailst AS SELECT * FROM eexaminations.studentdetailst;
CREATE OR REPLACE VIEW performancetab61 AS SELECT * FROM eexaminations.performancetab61;
CREATE OR REPLACE VIEW testexampapersv AS SELECT * FROM eexaminations.testexampapersv;
CREATE OR REPLACE PROCEDURE fn_applicablecentresall()
  CALL exam15.fn_applicablecentresall();
CREATE OR REPLACE PROCEDURE fn_applicablecentres(IN `centres` varchar(400))
  CALL exam15.fn_applicablecentres(`centres`);
CREATE OR REPLACE PROCEDURE fn_bcodes(IN `centres` varchar(400))
  CALL eexaminations.fn_bcodes(`centres`);
CREATE OR REPLACE PROCEDURE fn_blot(IN `centre` varchar(10), IN `qpcode` varchar(20))
  CALL eexaminations.fn_blot(`centre`, `qpcode`);
CREATE OR REPLACE PROCEDURE fn_blot_bcode(IN `centre` varchar(10), IN `blot` varchar(50), IN `bcode` varchar(50))
  CALL eexaminations.fn_blot_bcode(`centre`, `blot`, `bcode`);
CREATE OR REPLACE PROCEDURE fn_subj_obj(IN `qpcode` varchar(20))
  CALL eexaminations.fn_subj_obj(`qpcode`);
CREATE OR REPLACE PROCEDURE fetch_batchcode1(IN `centrecode` varchar(10), IN `qpcode` varchar(20))
  CALL eexaminations.fetch_batchcode1(`centrecode`, `qpcode`);
CREATE OR REPLACE PROCEDURE fn_subjective1(IN `qpcode` varchar(20), IN `centrecode` varchar(10), IN `batchcode` varchar(30))
  CALL eexaminations.fn_subjective1(`qpcode`, `centrecode`, `batchcode`);
CREATE OR REPLACE PROCEDURE fn_subjective2(IN `qpcode` varchar(20), IN `centrecode` varchar(10), IN `batchcode` varchar(30))
  CALL eexaminations.fn_subjective2(`qpcode`, `centrecode`, `batchcode`);
CREATE OR REPLACE PROCEDURE fn_subjective3(IN `qpcode` varchar(20), IN `centrecode` varchar(10), IN `batchcode` varchar(30))
  CALL eexaminations.fn_subjective3(`qpcode`, `centrecode`, `batchcode`);
CREATE OR REPLACE PROCEDURE fn_subjective4(IN `qpcode` varchar(20), IN `centrecode` varchar(10), IN `batchcode` varchar(30))
  CALL eexaminations.fn_subjective4(`qpcode`, `centrecode`, `batchcode`);
CREATE OR REPLACE PROCEDURE fn_subjective5(IN `qpcode` varchar(20), IN `centrecode` varchar(10), IN `batchcode` varchar(30))
  CALL eexaminations.fn_subjective5(`qpcode`, `centrecode`, `batchcode`);
CREATE OR REPLACE PROCEDURE fn_subjective_subjects(IN `qpcode` varchar(20))
  CALL eexaminations.fn_subjective_subjects(`qpcode`);
CREATE OR REPLACE PROCEDURE fn_subjects()
  CALL eexaminations.fn_subjects();
