-- 006_ExamPapers: the web copy of the papers (written by PaperSync, column order as it inserts),
-- the syllabus of each paper and the answer-sheet bundles, in TimeTable.
CREATE TABLE IF NOT EXISTS Papers (
  Lot varchar(50), Class varchar(20), PROGRAMTYPE varchar(50), PaperType varchar(50), TESTNo int,
  Subject varchar(50), Author varchar(50), DatofAllot datetime, DueDOS datetime, ActDOS datetime,
  Validator varchar(50), DatOfAllotV datetime, DueDOSV datetime, ActDOSV datetime, CentCode varchar(20),
  DOInsert datetime, ID int NOT NULL PRIMARY KEY, ScheduleDatOfExam datetime, DescripAuthor varchar(500),
  DescripValidator varchar(500), PhasePlanLot varchar(50), LogBy varchar(50), SyncTime datetime
);

CREATE TABLE IF NOT EXISTS Syllabus (
  AllotmentID varchar(20), Class varchar(20), LEVEL varchar(20), SUBJECT varchar(50), CHAPTER varchar(200),
  TOPICS varchar(500), ConceptCodes varchar(100)
);

CREATE TABLE IF NOT EXISTS CopyCollections (
  AllotID int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  FID varchar(50), Programcode varchar(50), PaperType varchar(50), TestNo int, BatchCode varchar(50),
  AllotedOn datetime, DueDate datetime, ActualDateOfSumission datetime, NoofCopies int, Remarks varchar(500),
  TestID varchar(50)
);
