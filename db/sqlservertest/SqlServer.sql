-- Objects the SQL Server stand-in's tests (tests/SqlServer.Tests) use.
CREATE TABLE IF NOT EXISTS t (
  id INT AUTO_INCREMENT PRIMARY KEY,
  name VARCHAR(50),
  code VARCHAR(10),
  amount DECIMAL(10,2),
  active TINYINT(1),
  testdate DATETIME
);
DELETE FROM t;
INSERT INTO t (name, code, amount, active, testdate) VALUES
  ('alpha', 'A1', 10.50, 1, '2015-12-31 10:20:30'),
  ('beta', 'B2', 20.00, 0, '2016-01-15 00:00:00'),
  ('gamma', 'C3', 30.25, 1, '2016-02-01 08:00:00');
DELIMITER //
CREATE OR REPLACE PROCEDURE sp_getcode(IN name VARCHAR(50), OUT code VARCHAR(10))
BEGIN
  SELECT t.code INTO code FROM t WHERE t.name = name LIMIT 1;
  SELECT t.name, t.amount FROM t WHERE t.name = name;
END //
CREATE OR REPLACE PROCEDURE f_codes(IN prefix VARCHAR(10))
  SELECT name, code, amount FROM t WHERE code LIKE CONCAT(prefix, '%') //
DELIMITER ;
