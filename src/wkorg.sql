-- Template of the Organizer database (wkorg.mdb) at schema version 6, for the SQLite file that
-- stands in for the Jet database (stubs/Jet). The build runs it through sqlite3.
-- Declared types give the .NET types Mono.Data.Sqlite returns: GUID -> Guid (16-byte blob in
-- Guid.ToByteArray order), BIT -> Boolean (Yes/No, never Null, True stored as -1 as in Jet),
-- DATETIME -> DateTime (text 'yyyy-MM-dd HH:mm:ss'), INT -> Int32, SMALLINT -> Int16,
-- TINYINT -> Byte. Text compares and sorts without regard to case, as in Jet.

PRAGMA page_size = 4096;
BEGIN;

CREATE TABLE Daten (int_lfdNr SMALLINT PRIMARY KEY, txt_Text VARCHAR(255) COLLATE NOCASE, lon_Zahl INT);

CREATE TABLE AufTerm (ID GUID PRIMARY KEY, txt_Prio VARCHAR(1) COLLATE NOCASE, byt_SortArt TINYINT,
  dat_Datum DATETIME, dat_ab DATETIME, dat_bis DATETIME, dat_Start DATETIME, dat_Ende DATETIME,
  txt_Text VARCHAR(50) COLLATE NOCASE, txt_Memo MEMO COLLATE NOCASE,
  jn__erledigt BIT NOT NULL DEFAULT 0, ID__Projekt GUID, ID__Adresse GUID,
  jn__Termin BIT NOT NULL DEFAULT 0, jn__Aufgabe BIT NOT NULL DEFAULT 0, ID__WH GUID,
  byt_Art TINYINT, byt_Farbe TINYINT, ID__Link GUID, txt_jetzt VARCHAR(3) COLLATE NOCASE);
CREATE INDEX AufTerm_dat_Datum ON AufTerm (dat_Datum);

CREATE TABLE TerminWH (ID GUID PRIMARY KEY, txt_Text VARCHAR(50) COLLATE NOCASE, txt_Memo MEMO COLLATE NOCASE,
  dat_StartWH DATETIME, dat_EndeWH DATETIME, dat_ab DATETIME, dat_bis DATETIME, ID__Adresse GUID,
  jn__verschiebenAT BIT NOT NULL DEFAULT 0, txt_intervall VARCHAR(5) COLLATE NOCASE, id__projekt GUID,
  byt_Farbe TINYINT, ID__Link GUID);

CREATE TABLE Adressen (ID GUID PRIMARY KEY, txt_Anrede VARCHAR(50) COLLATE NOCASE,
  txt_Titel VARCHAR(30) COLLATE NOCASE, txt_Name VARCHAR(50) COLLATE NOCASE,
  txt_Vorname VARCHAR(50) COLLATE NOCASE, txt_Beruf VARCHAR(50) COLLATE NOCASE,
  txt_Zusatz VARCHAR(50) COLLATE NOCASE, txt_Strasse VARCHAR(50) COLLATE NOCASE,
  txt_PLZ VARCHAR(5) COLLATE NOCASE, txt_Ort VARCHAR(50) COLLATE NOCASE, txt_Land VARCHAR(50) COLLATE NOCASE,
  txt_Telefon VARCHAR(50) COLLATE NOCASE, txt_Telefon2 VARCHAR(50) COLLATE NOCASE,
  txt_Handy VARCHAR(50) COLLATE NOCASE, txt_Telefax VARCHAR(50) COLLATE NOCASE,
  txt_eMail VARCHAR(50) COLLATE NOCASE, txt_URL VARCHAR(50) COLLATE NOCASE, mem_Memo MEMO COLLATE NOCASE,
  dat_GebDat DATETIME, ID__Partner GUID, byt_Gruppe TINYINT,
  jn__Erinnerung BIT NOT NULL DEFAULT 0, jn__gef BIT NOT NULL DEFAULT 0);

CREATE TABLE Projekte (ID GUID PRIMARY KEY, txt_Projekt VARCHAR(50) COLLATE NOCASE,
  txt_ProjektL MEMO COLLATE NOCASE, dat_Start DATETIME, dat_Ende DATETIME,
  txt_Zielsetzung MEMO COLLATE NOCASE, ID__idProjektUeber GUID, jn__erledigt BIT NOT NULL DEFAULT 0);

CREATE TABLE Notiz (ID GUID PRIMARY KEY, dat_Datum DATETIME, txt_Stichwort VARCHAR(100) COLLATE NOCASE,
  txt_Text MEMO COLLATE NOCASE, id__atp GUID, jn__gef BIT NOT NULL DEFAULT 0);

CREATE TABLE Links (ID GUID PRIMARY KEY, byt_Art TINYINT, txt_Text VARCHAR(50) COLLATE NOCASE,
  ID__Projekt GUID, txt_UrlPfad VARCHAR(255) COLLATE NOCASE, dat_Anlage DATETIME);

CREATE TABLE ZuoProjPers (ID__Person GUID, ID__Projekt GUID, txt_Rolle VARCHAR(50) COLLATE NOCASE);

CREATE TABLE Jahrestage (ID GUID PRIMARY KEY, txt_Name VARCHAR(50) COLLATE NOCASE, dat_Datum DATETIME,
  ID__Adresse GUID, txt_Art VARCHAR(50) COLLATE NOCASE);

CREATE TABLE Feiertage (ID GUID PRIMARY KEY, byt_BerechnungsArt TINYINT, dat_TagImJahr DATETIME,
  int_TageNachOstern SMALLINT, txt_Feiertag VARCHAR(50) COLLATE NOCASE,
  jn__aktiv BIT NOT NULL DEFAULT 0, jn__arbeitsfrei BIT NOT NULL DEFAULT 0,
  jn__unloeschbar BIT NOT NULL DEFAULT 0, byt_Land TINYINT, dat_gueltigAb DATETIME, dat_gueltigBis DATETIME,
  jn__geaendert BIT NOT NULL DEFAULT 0, jn__geloescht BIT NOT NULL DEFAULT 0);

CREATE TABLE BuLaFT (ID__Feiertag GUID, ID__Bundesland GUID, PRIMARY KEY (ID__Feiertag, ID__Bundesland));

CREATE TABLE Bundeslaender (ID GUID PRIMARY KEY, txt_Bundesland VARCHAR(50) COLLATE NOCASE, int_Land SMALLINT);

CREATE TABLE Kalenderliste (dat_Datum DATETIME PRIMARY KEY, txt_Feiertag VARCHAR(50) COLLATE NOCASE,
  jn__ArbeitsfreierFT BIT NOT NULL DEFAULT 0, jn__Urlaub BIT NOT NULL DEFAULT 0,
  jn__Ferien BIT NOT NULL DEFAULT 0, ID__Feiertag GUID, ID__Urlaub GUID);

CREATE TABLE Ferien (ID GUID PRIMARY KEY, txt_BuLa VARCHAR(50) COLLATE NOCASE, int_Jahr SMALLINT,
  txt_Bezeichnung VARCHAR(50) COLLATE NOCASE, dat_Erster DATETIME, dat_Letzter DATETIME,
  txt_Bemerkung VARCHAR(255) COLLATE NOCASE);

CREATE TABLE Urlaub (ID GUID PRIMARY KEY, int_Jahr SMALLINT, dat_Erster DATETIME, dat_Letzter DATETIME,
  int_TagefuerJahrA SMALLINT);

CREATE TABLE Listen (txt_Kategorie VARCHAR(50) COLLATE NOCASE, txt_Text VARCHAR(50) COLLATE NOCASE,
  lon_IdentNr INT PRIMARY KEY, byt_Nr TINYINT);

-- Settings: 17 schema version, 19 backup folder, 21 Bundesland (Null: the first start asks),
-- 22 free weekdays from Sunday, 23 the five address groups, 27 trial binding (0 = not yet).
INSERT INTO Daten (int_lfdNr, txt_Text, lon_Zahl) VALUES
  (17, NULL, 6),
  (19, NULL, NULL),
  (21, NULL, NULL),
  (22, 'TFFFFFT', NULL),
  (23, 'Privat|Firma|Verein|Familie|Sonstige', NULL),
  (27, NULL, 0),
  (30, 'ReorgSaveIntervall', 25),
  (31, 'AnzAufrufe', 1),
  (32, 'DBSichern', 0);

INSERT INTO Listen (txt_Kategorie, txt_Text, lon_IdentNr, byt_Nr) VALUES
  ('Anrede', 'Herr', 1, 1),
  ('Anrede', 'Frau', 2, 2),
  ('Anrede', 'Familie', 3, 3),
  ('Anrede', 'Firma', 4, 4);

-- One row per day, 2001-01-01 to 2100-12-31.
WITH RECURSIVE Tage(d) AS (SELECT '2001-01-01' UNION ALL SELECT date(d, '+1 day') FROM Tage WHERE d < '2100-12-31')
INSERT INTO Kalenderliste (dat_Datum) SELECT d || ' 00:00:00' FROM Tage;

-- The German states (int_Land 1) and their public holidays. Calculation types: 1 fixed day
-- (month and day of dat_TagImJahr), 2 days after Easter Sunday, 3 computed by name.
CREATE TEMP TABLE Land (kz TEXT, ID GUID, txt_Bundesland TEXT);
INSERT INTO Land VALUES
  ('BW', X'D2951F88C82570E75FEEA4E415969332', 'Baden-Württemberg'),
  ('BY', X'B516250F6DBB4D909EB5BEDDBA5EFB90', 'Bayern'),
  ('BE', X'F4DC97591F78E33FAB70AFB1382D91B5', 'Berlin'),
  ('BB', X'9D12E28D05010A4645EA33423CDE1020', 'Brandenburg'),
  ('HB', X'E72178C63B91D3D46D2C26BE86AC30FB', 'Bremen'),
  ('HH', X'BB1AFB913339DAAA3A7463B48D9DE0BD', 'Hamburg'),
  ('HE', X'C266B68C70124B7637B1102728359C9E', 'Hessen'),
  ('MV', X'3B718288C716F28C5E6539EC54EB4793', 'Mecklenburg-Vorpommern'),
  ('NI', X'164AD58BB13A7CAE1EF42AD3A86D739A', 'Niedersachsen'),
  ('NW', X'616A8F96F901B73567C09B8A3D7B6D00', 'Nordrhein-Westfalen'),
  ('RP', X'8508EF2FE409C429035D4941799FB890', 'Rheinland-Pfalz'),
  ('SL', X'652D3CF83C69F75F122D358B9527F952', 'Saarland'),
  ('SN', X'57AF123A3FA639FBD96F8EBFD8BE0058', 'Sachsen'),
  ('ST', X'6D51F1B4F1C11D4B646D031F9228286C', 'Sachsen-Anhalt'),
  ('SH', X'13F6D2F30C713705D465016A8C5B7AE3', 'Schleswig-Holstein'),
  ('TH', X'1C8DCD44C0D884931C63E50DFC5C1F9F', 'Thüringen');
INSERT INTO Bundeslaender (ID, txt_Bundesland, int_Land) SELECT ID, txt_Bundesland, 1 FROM Land;

CREATE TEMP TABLE FT (ID GUID, art TINYINT, tag TEXT, ostern SMALLINT, txt_Feiertag TEXT, frei BIT, ab TEXT, laender TEXT);
INSERT INTO FT VALUES
  (X'5B97820039EE0DE668D3E31D892322B5', 1, '2001-01-01 00:00:00', NULL, 'Neujahr', -1, NULL, '*'),
  (X'281E4A1A9AEA61F1505C649FDFCB042C', 1, '2001-01-06 00:00:00', NULL, 'Heilige Drei Könige', -1, NULL, 'BW BY ST'),
  (X'E4C6A6D3EE57B732362F762E4D6A5FAE', 1, '2001-03-08 00:00:00', NULL, 'Internationaler Frauentag', -1, '2019-01-01 00:00:00', 'BE'),
  (X'27C8F5C63D768FAA5A7B143BB6AAD05E', 1, '2001-03-08 00:00:00', NULL, 'Internationaler Frauentag', -1, '2023-01-01 00:00:00', 'MV'),
  (X'2A109A4D06BD27EB8E648BADED4C33FC', 2, NULL, -2, 'Karfreitag', -1, NULL, '*'),
  (X'C501293D8D1E74179344E4CB38956816', 2, NULL, 0, 'Ostersonntag', -1, NULL, 'BB'),
  (X'9CB7F259EBEA26509AF7EAB00C312938', 2, NULL, 1, 'Ostermontag', -1, NULL, '*'),
  (X'95D3A40B9AA6AD7E8BA40729D14621C3', 1, '2001-05-01 00:00:00', NULL, 'Tag der Arbeit', -1, NULL, '*'),
  (X'5049FA1C4B07D3E7CB84388FD1C83871', 2, NULL, 39, 'Christi Himmelfahrt', -1, NULL, '*'),
  (X'C88C393D0B5D614FD952C23F282F3056', 2, NULL, 49, 'Pfingstsonntag', -1, NULL, 'BB'),
  (X'60CD47F4D442A73EF87378C76EB81707', 2, NULL, 50, 'Pfingstmontag', -1, NULL, '*'),
  (X'CD422BAB22C43BB4315725DA444BD2EE', 2, NULL, 60, 'Fronleichnam', -1, NULL, 'BW BY HE NW RP SL'),
  (X'896216DE06AB32AD1F7D5C30F132495D', 1, '2001-08-15 00:00:00', NULL, 'Mariä Himmelfahrt', -1, NULL, 'BY SL'),
  (X'AB7BA02A6DB8169B03A13E58F5B42DE8', 1, '2001-09-20 00:00:00', NULL, 'Weltkindertag', -1, '2019-01-01 00:00:00', 'TH'),
  (X'6B6795176A32E89E79E524EB1604C608', 1, '2001-10-03 00:00:00', NULL, 'Tag der Deutschen Einheit', -1, NULL, '*'),
  (X'34D5FFEC3713AF68E264ED1E23465103', 1, '2001-10-31 00:00:00', NULL, 'Reformationstag', -1, NULL, 'BB MV SN ST TH'),
  (X'A92D7A3AB8A9010097E7BD5FB5D6F3EB', 1, '2001-10-31 00:00:00', NULL, 'Reformationstag', -1, '2018-01-01 00:00:00', 'HB HH NI SH'),
  (X'FAE4A4510B56C9926E4AC8C6660EE367', 1, '2001-11-01 00:00:00', NULL, 'Allerheiligen', -1, NULL, 'BW BY NW RP SL'),
  (X'A26F27B2D11950ED1E53EA08D46027F9', 3, NULL, NULL, 'Buß- und Bettag', -1, NULL, 'SN'),
  (X'A1442FA38AECD3D0C7CD8AF2BB226A36', 1, '2001-12-25 00:00:00', NULL, '1. Weihnachtstag', -1, NULL, '*'),
  (X'1FE4CCCEAB8DD8EEA2B6245B6CA7E16F', 1, '2001-12-26 00:00:00', NULL, '2. Weihnachtstag', -1, NULL, '*'),
  (X'DBB7ACBA5545E841DC25180D2479B011', 3, NULL, NULL, 'Muttertag', 0, NULL, '*'),
  (X'E52E18E00DB362F312448E6EC7CECB12', 3, NULL, NULL, '1. Advent', 0, NULL, '*'),
  (X'2687BBD3039318462FFE4390889991F9', 3, NULL, NULL, '2. Advent', 0, NULL, '*'),
  (X'9A83C71AC6A68D72FC893E942EDD0606', 3, NULL, NULL, '3. Advent', 0, NULL, '*'),
  (X'50DB948D95FEB76F72896EB14BDBDDAF', 3, NULL, NULL, '4. Advent', 0, NULL, '*');
INSERT INTO Feiertage (ID, byt_BerechnungsArt, dat_TagImJahr, int_TageNachOstern, txt_Feiertag, jn__aktiv,
  jn__arbeitsfrei, jn__unloeschbar, byt_Land, dat_gueltigAb, dat_gueltigBis, jn__geaendert, jn__geloescht)
  SELECT ID, art, tag, ostern, txt_Feiertag, -1, frei, frei, 1, ab, NULL, 0, 0 FROM FT;
INSERT INTO BuLaFT (ID__Feiertag, ID__Bundesland)
  SELECT FT.ID, Land.ID FROM FT, Land WHERE FT.laender = '*' OR instr(' ' || FT.laender || ' ', ' ' || Land.kz || ' ') > 0;

COMMIT;
VACUUM;
