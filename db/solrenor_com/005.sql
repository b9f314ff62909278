-- 005_Examinations: the view View Challenges' Crystal report (viewchallenges, pointed at
-- solrenor_com) reads: the students' challenges to a set's key (exam15.challenges, by subject and
-- question within the subject), with the student's centre of study and, through the question map
-- ee_createqnomap writes before the report is shown, the paper's question number and key answer.
CREATE OR REPLACE VIEW challengeanswersv AS
  SELECT c.qpcode AS qplink, s.centrecode AS cstudy, c.studentid, s.name, c.subject, c.qno, m.qno AS paperqno,
         k.cans, c.challenge, c.remarks, c.status
  FROM exam15.challenges c
  LEFT JOIN exam15.students s ON s.enrollmentno = c.studentid
  LEFT JOIN eexaminations.qnomap m ON m.qpcode = c.qpcode AND m.subject = c.subject AND m.subjectqno = c.qno
  LEFT JOIN eexaminations.correctanswers k ON k.qpcode = m.qpcode AND k.qno = m.qno;
