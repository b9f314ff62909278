-- 010_MSSQL: what the transfer, scholarship, student and fee screens name that db/ lacked.
-- Transfer (transmenuc): the dues of a transfer request in feedues' column order (ptransfer2 writes
-- pfeedues by position); pfeedues1 the dues Finalise copies into feedues (trem set: one already
-- met). Cancel Request deletes the enrollment's rows of both.
CREATE TABLE IF NOT EXISTS pfeedues (eno varchar(25), scholtype varchar(500), feehead varchar(15), amt decimal(12,2),
  st decimal(6,2), duedate varchar(20), mode varchar(15), feecategory varchar(100), scholper decimal(6,2),
  favour varchar(200), refundable varchar(15), duestatus varchar(20));
CREATE TABLE IF NOT EXISTS pfeedues1 (eno varchar(25), scholtype varchar(500), feehead varchar(15), amt decimal(12,2),
  st decimal(6,2), duedate varchar(20), mode varchar(15), feecategory varchar(100), scholper decimal(6,2),
  favour varchar(200), refundable varchar(15), duestatus varchar(20), trem varchar(200));
-- scholadd: the fee heads it lists for help (feeheadcode as pscholadd names it), as Fee Details > Fee Heads does.
CREATE TABLE IF NOT EXISTS feeheads (feeheadcode varchar(15), feeheadname varchar(100));
-- Its scholarships, inserted by position and read so by schols: type, code, description, fee heads,
-- per/net, values, programme (the code's first 4 characters), centre, date.
CREATE TABLE IF NOT EXISTS otherschols (scholtype varchar(100), scholcode varchar(20), scholdesc varchar(200),
  feeheads varchar(200), pernet varchar(10), scholvalues varchar(200), programcode varchar(10), centre varchar(10), addedon datetime);
-- SMS Credit Mgmt.'s View ESchedule and Save: a programme's schedule at a centre and year, open till.
CREATE TABLE IF NOT EXISTS eschedule (centrecode varchar(10), programcode varchar(10), years varchar(10), opentill datetime);
-- Edit Student's Save stamps the old row it keeps with '/user/date' in rc (after column 85, the
-- last that studedit and webedit read by position; both tables alike for `select *`).
ALTER TABLE StudentID ADD COLUMN IF NOT EXISTS rc varchar(100);
ALTER TABLE studdetailchanged ADD COLUMN IF NOT EXISTS rc varchar(100);
DELIMITER //
-- Fee Dues and Collection (enrollment3): whether the fee plan's dues are to be collected in full
-- ('YES', 'OPTIONAL', 'APPROVAL'; no row for none), a table-valued function read as its rows.
CREATE OR REPLACE PROCEDURE fn_tobecollected1(IN code varchar(20))
  SELECT DISTINCT f.tobecollected FROM feedetails f WHERE f.feeplancode = code AND IFNULL(f.tobecollected, '') <> '' //
-- Its Excess to Admin: the excess of the ticked instrument becomes a due of the enrollment (and of
-- the dues on screen, feeduesN); 0 back.
CREATE OR REPLACE PROCEDURE insertduesm(IN eno varchar(25), IN scholtype varchar(500), IN feehead varchar(15),
  IN amt decimal(12,2), IN st decimal(6,2), IN duedate varchar(20), IN mode varchar(15), IN feecategory varchar(100),
  IN favour varchar(200), IN refundable varchar(15))
BEGIN
  INSERT INTO feedues (eno, scholtype, feehead, amt, st, duedate, mode, feecategory, favour, refundable)
    VALUES (eno, scholtype, feehead, amt, st, duedate, mode, feecategory, favour, refundable);
  INSERT INTO feeduesn (eno, scholtype, feehead, amt, st, duedate, mode, feecategory, favour, refundable)
    VALUES (eno, scholtype, feehead, amt, st, duedate, mode, feecategory, favour, refundable);
  SELECT 0;
END //
DELIMITER ;
