-- Databases, tables and user for the payroll program (MariaDB). Safe to run again.
-- Dates are kept as yyyy-MM-dd text, since the program compares them as text.
CREATE DATABASE IF NOT EXISTS SiteInfo CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS Lon CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS 'v2000'@'localhost' IDENTIFIED BY '<db-password>';
GRANT ALL ON SiteInfo.* TO 'v2000'@'localhost';
GRANT ALL ON Lon.* TO 'v2000'@'localhost';

CREATE TABLE IF NOT EXISTS SiteInfo.ProgramVersionReg (
  Programnamn VARCHAR(50) PRIMARY KEY,
  AktuellVersion VARCHAR(20));
INSERT IGNORE INTO SiteInfo.ProgramVersionReg VALUES ('DradariaMENY', '1');

CREATE TABLE IF NOT EXISTS SiteInfo.MessagesDradaria (
  Mottagare VARCHAR(20), Meddelande VARCHAR(500), DateFrom VARCHAR(10), DateTom VARCHAR(10));

CREATE TABLE IF NOT EXISTS Lon.lonkodreg (
  clientid VARCHAR(20), kkodid VARCHAR(20), kkodnamn VARCHAR(60), kenhet VARCHAR(20),
  kantal DECIMAL(12,2), kapris DECIMAL(12,2), kskattetyp VARCHAR(30), ksemestertyp VARCHAR(30),
  kbetalningstyp VARCHAR(30), bkonto VARCHAR(20), kgruppering VARCHAR(30));

CREATE TABLE IF NOT EXISTS Lon.lonanstreg (
  clientid VARCHAR(20), anstnr VARCHAR(20), namn VARCHAR(60), adress1 VARCHAR(60), adress2 VARCHAR(60),
  postnr VARCHAR(10), ort VARCHAR(40), land VARCHAR(40), Tele VARCHAR(30), gsm VARCHAR(30), epost VARCHAR(60),
  personnr VARCHAR(13), anstdatum VARCHAR(10), anstslut VARCHAR(10), ejaktiv INT, anstform VARCHAR(30),
  ansttyp VARCHAR(30), anststatus VARCHAR(30), bankkonto VARCHAR(30), fack VARCHAR(40), fackkod VARCHAR(20),
  kommunskatt INT, kolumn INT, jamkningstyp VARCHAR(30), jamkningsvarde INT, arbavgift DECIMAL(12,2),
  akumlon DECIMAL(12,2), akumskatt DECIMAL(12,2), senastlon VARCHAR(10), loneperiod VARCHAR(20),
  sparsemdagar VARCHAR(10), sparsemkr VARCHAR(20), semdagar VARCHAR(10), semkr VARCHAR(20),
  fronfron VARCHAR(10), frontom VARCHAR(10), fronorsak VARCHAR(60), annat VARCHAR(200));

CREATE TABLE IF NOT EXISTS Lon.nummerserier (
  clientid VARCHAR(20), serienamn VARCHAR(30), next1 VARCHAR(20), status VARCHAR(10));

CREATE TABLE IF NOT EXISTS Lon.lonarkiv (
  radid VARCHAR(20), utbetdatum VARCHAR(10), clientid VARCHAR(20), anstnr VARCHAR(20),
  kkodid VARCHAR(20), kkodnamn VARCHAR(60), kantal DECIMAL(12,2), kapris DECIMAL(12,2),
  kskattetyp VARCHAR(30), ksemestertyp VARCHAR(30), kbetalningstyp VARCHAR(30), ksumma DECIMAL(12,2));

CREATE TABLE IF NOT EXISTS Lon.grundinfo (
  clientid VARCHAR(20) PRIMARY KEY, firmanamn VARCHAR(60), postadress1 VARCHAR(60),
  postadress2 VARCHAR(60), postadress3 VARCHAR(60), telefon VARCHAR(30));
