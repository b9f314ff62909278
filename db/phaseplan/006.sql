-- 006_ExamPapers: the phase plan of each lot (phases, subjects, chapters) and its concepts, in PhasePlan.
CREATE TABLE IF NOT EXISTS PhasePlan (
  PhasePlanLot varchar(50), Phase varchar(50), Class varchar(20), Subject varchar(50),
  midphasetopic varchar(1), chapter varchar(200), chaptercode varchar(50)
);

CREATE TABLE IF NOT EXISTS Concepts (
  Class varchar(20), Level varchar(20), Subject varchar(50), Chapter varchar(200), Topics varchar(500),
  ConceptCodes varchar(100)
);
