-- 010_MSSQL registration screens (issue 15): the hall-ticket mail queue RegEditN fills
-- (emailhalltickets of 007) and the student look-ups of reg1.
ALTER TABLE emailhalltickets ADD COLUMN IF NOT EXISTS strno varchar(50);
ALTER TABLE emailhalltickets ADD COLUMN IF NOT EXISTS wac varchar(100);
ALTER TABLE emailhalltickets ADD COLUMN IF NOT EXISTS sendto varchar(500);
ALTER TABLE emailhalltickets ADD COLUMN IF NOT EXISTS type varchar(10);

-- sp_insertemails: queues a hall ticket to be mailed; sp_editemails: changes where a queued one goes.
CREATE OR REPLACE PROCEDURE sp_insertemails(IN regno varchar(20), IN strno varchar(50), IN wac varchar(100), IN sendto varchar(500), IN type varchar(10))
  INSERT INTO emailhalltickets (regno, strno, wac, sendto, type) VALUES (regno, strno, wac, sendto, type);
CREATE OR REPLACE PROCEDURE sp_editemails(IN p_regno varchar(20), IN p_sendto varchar(500))
  UPDATE emailhalltickets SET sendto = p_sendto WHERE regno = p_regno;
