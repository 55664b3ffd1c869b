-- Stands in for the vendor's MySQL licence server (ControlloOnLine, Supervisor).
-- A licence server that always refuses: Permessi reads every PC as not unlocked, date lapsed.
CREATE DATABASE IF NOT EXISTS YOUR_DATABASE;
CREATE USER IF NOT EXISTS 'YOUR_USER'@'%' IDENTIFIED BY 'YOUR_PASSWORD';
CREATE USER IF NOT EXISTS 'YOUR_USER'@'localhost' IDENTIFIED BY 'YOUR_PASSWORD';
GRANT ALL ON YOUR_DATABASE.* TO 'YOUR_USER'@'%';
GRANT ALL ON YOUR_DATABASE.* TO 'YOUR_USER'@'localhost';
USE YOUR_DATABASE;
CREATE TABLE IF NOT EXISTS Utenze (ID int AUTO_INCREMENT PRIMARY KEY, Numero varchar(255),
  Prodotto varchar(255), Data date, DEMO varchar(255), Vers varchar(255));
CREATE TABLE IF NOT EXISTS Controllo (ID int AUTO_INCREMENT PRIMARY KEY, Postazione varchar(255),
  Total int DEFAULT 0, Anag int DEFAULT 0, Merc int DEFAULT 0, Ordi int DEFAULT 0,
  Fatt int DEFAULT 0, Scad int DEFAULT 0, MAcc int DEFAULT 0, iNet int DEFAULT 0);
CREATE OR REPLACE VIEW Permessi AS SELECT Numero AS Identificativo,
  DATE_SUB(CURDATE(), INTERVAL 1 DAY) AS Data, 'NO' AS Sbloccato FROM Utenze;
