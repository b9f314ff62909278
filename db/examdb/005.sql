-- 005_Examinations: examdb (ExamDB: Create Marking Scheme, Copy Schedule, View Photos' photo) is
-- eexaminations under the name of another server: views and procedures that hand on to it.
CREATE OR REPLACE VIEW testexampapersv AS SELECT * FROM eexaminations.testexampapersv;
CREATE OR REPLACE PROCEDURE fn_markingscheme1(IN `qpcode` varchar(20))
  CALL eexaminations.fn_markingscheme1(`qpcode`);
CREATE OR REPLACE PROCEDURE fn_subjects2(IN `papercode` varchar(20))
  CALL eexaminations.fn_subjects2(`papercode`);
CREATE OR REPLACE PROCEDURE fn_papercodesc(IN `papercode` varchar(20))
  CALL eexaminations.fn_papercodesc(`papercode`);
CREATE OR REPLACE PROCEDURE uspgetimage(IN `enrollmentno` varchar(30))
  CALL eexaminations.uspgetimage(`enrollmentno`);
