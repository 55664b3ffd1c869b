-- Schema of Database.mdb: every table and column the program reads or writes (Dati0001 is made
-- by the program itself). Dates are kept as the text the program writes. The build makes a
-- fresh demo database from it: Licenza -1, installed the day it is made.
CREATE TABLE Table19 (ID INTEGER PRIMARY KEY, CODICE TEXT, note1 TEXT, CampoA1 TEXT, CampoA2 TEXT, CampoA10 TEXT);
CREATE TABLE Operazioni (ID INTEGER PRIMARY KEY, Data TEXT, Ora TEXT, Testo TEXT, Utente TEXT);
CREATE TABLE DatiSoftware (ID INTEGER PRIMARY KEY, Licenza INTEGER, DataInstall TEXT, CodiceHD TEXT, Sblocco TEXT);
CREATE TABLE TABNumeroV (ID INTEGER PRIMARY KEY, NumeroV INTEGER);
CREATE TABLE AggiornamentiV (ID INTEGER PRIMARY KEY, Numero INTEGER);
CREATE TABLE DatiFatture (ID INTEGER PRIMARY KEY, Comune TEXT, Indirizzo TEXT, CAP TEXT, Telefono TEXT, Provincia TEXT,
  Fax TEXT, Email TEXT, PartitaIVA TEXT, CodiceFiscale TEXT, Logo TEXT);
CREATE TABLE Licenze (ID INTEGER PRIMARY KEY, Data TEXT, NumeroLicenza TEXT, Nome TEXT, Cognome TEXT, Ditta TEXT,
  Indirizzo TEXT, Comune TEXT, Tipologia TEXT, Protocollo TEXT, DataDisattivazione TEXT,
  Note1 TEXT, Note2 TEXT, Note3 TEXT, Note4 TEXT);
CREATE TABLE Zone (ID INTEGER PRIMARY KEY, Nome TEXT);
CREATE TABLE TipoEsercizio (ID INTEGER PRIMARY KEY, Nome TEXT);
INSERT INTO DatiSoftware (ID, Licenza, DataInstall) VALUES (0, -1, strftime('%m/%d/%Y', 'now', 'localtime'));
INSERT INTO AggiornamentiV (ID, Numero) VALUES (1, 0);
