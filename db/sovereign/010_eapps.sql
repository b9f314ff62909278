-- 010_MSSQL eApps and eApps Entry: an online application is a row of eapps (010-registration.sql)
-- whose details are kept in cTableMirror in registration's column order under its number (regno),
-- as editregnew's saveeditreg reads and writes it by position.
CREATE TABLE IF NOT EXISTS ctablemirror LIKE registration;
