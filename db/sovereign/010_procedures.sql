-- 010_MSSQL: procedures the screens call on the sovereign connection that no other file
-- ships, in their plainest form.
-- Result Viewing Status (rvstatus.gettestdates): the test dates of the range, as dates.
CREATE OR REPLACE PROCEDURE sp_gettestdates(IN td1 varchar(10), IN td2 varchar(10))
  SELECT DISTINCT DATE(testdate) AS testdate FROM schedules WHERE DATE(testdate) BETWEEN td1 AND td2 ORDER BY 1;

-- ST Instruments' acknowledgement (str15_each generateFormAck/1): a programme's name, a company's
-- name (the "For ..." line), and the name of a registration's student (its fee calculation details).
CREATE OR REPLACE PROCEDURE sp_getprogram(IN pc varchar(20))
  SELECT IFNULL(p.programname, p.programcode) FROM programs p WHERE p.programcode = pc;
CREATE OR REPLACE PROCEDURE sp_getcname(IN code varchar(5))
  SELECT c.companyname FROM companies c WHERE c.companycode = code;
CREATE OR REPLACE PROCEDURE sp_getfeecalcdet(IN regno varchar(20))
  SELECT r.candidatename FROM registration r WHERE r.regno = regno;

-- Seating Plan (schedules1): a test date and centre's room plan, one row a room in the screen's
-- board order (1 room no, 2 capacity, 3 room, 4-12 classes 05-13, 13 allocated, 14 remaining,
-- 15 preference, 16 pattern, 17/18 the first answer-sheet numbers), saved as numbered sets.
CREATE TABLE IF NOT EXISTS seatingplan (
  sno int AUTO_INCREMENT PRIMARY KEY, slno int, capacity int, roomname varchar(250),
  class5 int, class6 int, class7 int, class8 int, class9 int, class10 int, class11 int, class12 int, class13 int,
  allocated int, remaining int, pref varchar(100), pattern varchar(100), omr1 varchar(15), omr2 varchar(15),
  testdate date, testcentre varchar(10), setno int
);
-- The live candidates (live 1 or null; flag 1) of the date and centre: date, centre, class, count.
CREATE OR REPLACE PROCEDURE sp_pickstudents(IN testdate varchar(10), IN testcentre varchar(10), IN flag varchar(1))
  SELECT DATE(r.testdate), r.testcentre, r.class, COUNT(*) FROM registration r
  WHERE DATE(r.testdate) = testdate AND r.testcentre = testcentre AND IFNULL(r.live, 1) = flag
  GROUP BY DATE(r.testdate), r.testcentre, r.class ORDER BY r.class;
-- A room preferred for Matric: the live candidates of a matriculation board, by class.
CREATE OR REPLACE PROCEDURE sp_matric(IN testdate varchar(10), IN testcentre varchar(10))
  SELECT r.class, COUNT(*) FROM registration r
  WHERE DATE(r.testdate) = testdate AND r.testcentre = testcentre AND IFNULL(r.live, 1) = 1 AND r.board LIKE '%matric%'
  GROUP BY r.class ORDER BY r.class;
CREATE OR REPLACE PROCEDURE sp_getsetno(IN testdate varchar(10), IN testcentre varchar(10))
  SELECT IFNULL(MAX(p.setno), 0) FROM seatingplan p WHERE p.testdate = testdate AND p.testcentre = testcentre;
CREATE OR REPLACE PROCEDURE sp_insertseatingplan(IN slno int, IN capacity int, IN roomname varchar(250),
  IN class5 int, IN class6 int, IN class7 int, IN class8 int, IN class9 int, IN class10 int, IN class11 int,
  IN class12 int, IN class13 int, IN allocated int, IN remaining int, IN pref varchar(100), IN pattern varchar(100),
  IN testdate varchar(10), IN testcentre varchar(10), IN setno int, IN omr1 varchar(15), IN omr2 varchar(15))
  INSERT INTO seatingplan (slno, capacity, roomname, class5, class6, class7, class8, class9, class10, class11, class12,
    class13, allocated, remaining, pref, pattern, omr1, omr2, testdate, testcentre, setno)
  VALUES (slno, capacity, roomname, class5, class6, class7, class8, class9, class10, class11, class12,
    class13, allocated, remaining, pref, pattern, omr1, omr2, testdate, testcentre, setno);
-- The last set saved for the date and centre.
CREATE OR REPLACE PROCEDURE sp_getseatingplan(IN testdate varchar(10), IN testcentre varchar(10))
  SELECT p.* FROM seatingplan p WHERE p.testdate = testdate AND p.testcentre = testcentre
    AND p.setno = (SELECT MAX(q.setno) FROM seatingplan q WHERE q.testdate = testdate AND q.testcentre = testcentre)
  ORDER BY p.slno;
-- Finalise: the last set's rooms, in room order, take each class's live candidates by regno, as
-- many as the room's count of the class; each candidate gets the room and the room's next seat.
DELIMITER //
CREATE OR REPLACE PROCEDURE sp_plan1(IN testdate varchar(10), IN testcentre varchar(10))
BEGIN
  CREATE OR REPLACE TEMPORARY TABLE plan1 AS
    SELECT x.*, SUM(x.n) OVER (PARTITION BY x.class ORDER BY x.slno) - x.n AS k0,
           SUM(x.n) OVER (PARTITION BY x.slno ORDER BY x.class) - x.n AS s0
    FROM (SELECT p.slno, p.roomname, LPAD(c.seq, 2, '0') AS class,
                 CAST(IFNULL(ELT(c.seq - 4, p.class5, p.class6, p.class7, p.class8, p.class9, p.class10, p.class11,
                                 p.class12, p.class13), 0) AS signed) AS n
          FROM seatingplan p JOIN seq_5_to_13 c
          WHERE p.testdate = testdate AND p.testcentre = testcentre
            AND p.setno = (SELECT MAX(q.setno) FROM seatingplan q WHERE q.testdate = testdate AND q.testcentre = testcentre)) x;
  CREATE OR REPLACE TEMPORARY TABLE cand1 AS
    SELECT r.regno, r.class, ROW_NUMBER() OVER (PARTITION BY r.class ORDER BY r.regno) AS k FROM registration r
    WHERE DATE(r.testdate) = testdate AND r.testcentre = testcentre AND IFNULL(r.live, 1) = 1;
  UPDATE registration r SET r.roomno = NULL, r.seatno = NULL WHERE DATE(r.testdate) = testdate AND r.testcentre = testcentre;
  UPDATE registration r JOIN cand1 c ON c.regno = r.regno JOIN plan1 p ON p.class = c.class AND c.k > p.k0 AND c.k <= p.k0 + p.n
    SET r.roomno = p.roomname, r.seatno = p.s0 + c.k - p.k0;
  DROP TEMPORARY TABLE plan1, cand1;
END //
DELIMITER ;

-- Control Tables' fee plans (controltables, TABLENO 3): an uploaded sheet's rows are staged in
-- feedetails1 (cleared first, one insert a row) and copied into feedetails when every row went in.
CREATE TABLE IF NOT EXISTS feedetails1 LIKE feedetails;
CREATE OR REPLACE PROCEDURE sp_clearfeedetails1()
  DELETE FROM feedetails1;
DELIMITER //
CREATE OR REPLACE PROCEDURE sp_insertfeedetails(IN centres varchar(500), IN testdate varchar(10), IN feeplancode varchar(500),
  IN validity varchar(10), IN programcode varchar(500), IN feehead varchar(500), IN amount bigint, IN strate decimal(10,2),
  IN insdate varchar(100), IN mode varchar(100), IN feecategory varchar(500), IN company varchar(500),
  IN chequefavour varchar(500), IN payableat varchar(500), IN refundable varchar(500), IN tobecollected varchar(100))
BEGIN
  INSERT INTO feedetails1 (centres, testdate, feeplancode, validity, programcode, feehead, amount, strate, insdate, mode,
    feecategory, company, chequefavour, payableat, refundable, tobecollected)
  VALUES (centres, testdate, feeplancode, validity, programcode, feehead, amount, strate, insdate, mode,
    feecategory, company, chequefavour, payableat, refundable, tobecollected);
  SELECT 'Inserted';
END //
DELIMITER ;
CREATE OR REPLACE PROCEDURE sp_copyfeedetails1()
  INSERT INTO feedetails (centres, testdate, feeplancode, validity, programcode, feehead, amount, strate, insdate, mode,
    feecategory, company, chequefavour, payableat, donotshow, refundable, tobecollected)
  SELECT centres, testdate, feeplancode, validity, programcode, feehead, amount, strate, insdate, mode,
    feecategory, company, chequefavour, payableat, donotshow, refundable, tobecollected FROM feedetails1;
