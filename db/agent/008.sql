-- 008_MiveZa: hall-ticket admin items of Home on 007's registrations and online accounts.
DELIMITER //
CREATE OR REPLACE PROCEDURE sp_ToUpdateHallticketUserNameAndPass(IN RegNo varchar(20))
BEGIN
  IF EXISTS (SELECT 1 FROM registrations r WHERE r.regno = RegNo) THEN
    INSERT INTO onlineaccounts (regno, username, password) VALUES (RegNo, RegNo, RIGHT(RegNo, 6))
      ON DUPLICATE KEY UPDATE username = VALUES(username), password = VALUES(password);
    SELECT 'Success';
  ELSE
    SELECT 'Registration not found';
  END IF;
END//
CREATE OR REPLACE PROCEDURE gst_fillhalltickets_missing(IN rno varchar(20))
BEGIN
  IF NOT EXISTS (SELECT 1 FROM registrations r WHERE r.regno = rno) THEN
    SELECT CONCAT(rno, ' not registered');
  ELSEIF EXISTS (SELECT 1 FROM emailhalltickets e WHERE e.regno = rno) THEN
    SELECT CONCAT(rno, ' already queued');
  ELSE
    INSERT INTO emailhalltickets (regno) VALUES (rno);
    SELECT CONCAT(rno, ' queued for hall ticket');
  END IF;
END//
DELIMITER ;
