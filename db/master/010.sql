-- 010_MSSQL: the one-time passwords of its login (otpscreen). send_otp / send_otp1 make the day's
-- code of a user ("username-sname") valid until the end of the day; the program reads it back and
-- mails it itself (send_otp1); the SMS of send_otp has no gateway here, its code stays in the table.
CREATE TABLE IF NOT EXISTS sovereignotps (
  username varchar(100) NOT NULL,
  otp varchar(10) NOT NULL,
  validtill datetime NOT NULL
);

DELIMITER //
CREATE OR REPLACE PROCEDURE send_otp(IN mobileno varchar(100), IN name varchar(100))
BEGIN
  DELETE FROM sovereignotps WHERE username = REPLACE(name, ' ', '') AND validtill < CURDATE();
  INSERT INTO sovereignotps (username, otp, validtill)
    SELECT REPLACE(name, ' ', ''), LPAD(FLOOR(RAND() * 1000000), 6, '0'), CONCAT(CURDATE(), ' 23:59:59')
    FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM sovereignotps WHERE username = REPLACE(name, ' ', '') AND DATE(validtill) = CURDATE());
  SELECT otp FROM sovereignotps WHERE username = REPLACE(name, ' ', '') AND DATE(validtill) = CURDATE();
END //

CREATE OR REPLACE PROCEDURE send_otp1(IN mobileno varchar(100), IN name varchar(100))
BEGIN
  CALL send_otp(mobileno, name);
END //
DELIMITER ;
