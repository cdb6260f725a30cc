-- Stand-in for the accounting system's configuration database: only the table and columns that the program reads,
-- and the user that it connects as (src/App.config). The tests add and remove their own rows.
CREATE DATABASE IF NOT EXISTS CDN;
CREATE TABLE IF NOT EXISTS CDN.Bazy (
  Baz_Nazwa VARCHAR(255) NOT NULL,
  Baz_NazwaBazy VARCHAR(255) NOT NULL,
  Baz_Nieaktywna TINYINT NOT NULL DEFAULT 0
);
CREATE USER IF NOT EXISTS 'jk'@'localhost' IDENTIFIED BY 'jk';
GRANT SELECT, INSERT, DELETE ON CDN.Bazy TO 'jk'@'localhost';
