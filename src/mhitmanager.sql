-- ITManager template database (mhitmanager.mh), SQLite dialect.
-- Build: sqlite3 mhitmanager.mh < mhitmanager.sql

PRAGMA foreign_keys = OFF;
BEGIN TRANSACTION;

-- ---------------------------------------------------------------------------
-- System tables
-- ---------------------------------------------------------------------------

CREATE TABLE tConfig (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    fArt TEXT,
    fWert TEXT
);

CREATE TABLE tConnections (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    computer TEXT,
    anwender TEXT,
    fdatum DATETIME
);

CREATE TABLE tStamm (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    fldArt TEXT,
    fldWert TEXT,
    fldWert1 TEXT
);

CREATE TABLE tsFields (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    fModul INTEGER,
    fField TEXT,
    fAlias TEXT,
    fTyp TEXT,
    fSort INTEGER DEFAULT 0,
    fSort1 INTEGER DEFAULT 0,
    fIndividual YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    fIndividualNr INTEGER DEFAULT 0
);

-- ---------------------------------------------------------------------------
-- Module tables
-- ---------------------------------------------------------------------------

CREATE TABLE tHardware (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    fInventar TEXT,
    fNetbiosname TEXT,
    fIPAdress TEXT,
    fOS TEXT,
    fSP TEXT,
    fProdukt TEXT,
    fHersteller TEXT,
    fSeriennummer TEXT,
    fAnwender TEXT,
    fAbteilung TEXT,
    fStandort TEXT,
    fLieferant TEXT,
    fKaufdatum DATETIME,
    fBereich TEXT,
    fArchiv YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    fMemo TEXT DEFAULT '',
    fComputer TEXT,
    fUser TEXT,
    fDate DATETIME,
    fComputer1 TEXT,
    fUser1 TEXT,
    fDate1 DATETIME
);

CREATE TABLE tSoftware (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    fProdukt TEXT,
    fVersion TEXT,
    fHersteller TEXT,
    fLizenzart TEXT,
    fLizenzschluessel TEXT,
    fAnzahl INTEGER DEFAULT 0,
    fVerfuegbar INTEGER DEFAULT 0,
    fLieferant TEXT,
    fKaufdatum DATETIME,
    fBereich TEXT,
    fArchiv YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    fMemo TEXT DEFAULT '',
    fComputer TEXT,
    fUser TEXT,
    fDate DATETIME,
    fComputer1 TEXT,
    fUser1 TEXT,
    fDate1 DATETIME
);

CREATE TABLE tHardwareSoftware (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    fHardwareID INTEGER,
    fSoftwareID INTEGER,
    fAnzahl INTEGER DEFAULT 0
);

CREATE TABLE tRevision (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    fPID INTEGER,
    fRevision TEXT,
    fDatum DATETIME,
    fBereich TEXT,
    fArchiv YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    fMemo TEXT DEFAULT '',
    fComputer TEXT,
    fUser TEXT,
    fDate DATETIME,
    fComputer1 TEXT,
    fUser1 TEXT,
    fDate1 DATETIME
);

CREATE TABLE tDokumentation (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    fSubject TEXT,
    fBereich TEXT,
    fArchiv YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    fMemo TEXT DEFAULT '',
    fComputer TEXT,
    fUser TEXT,
    fDate DATETIME,
    fComputer1 TEXT,
    fUser1 TEXT,
    fDate1 DATETIME
);

CREATE TABLE tProjekte (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    fSubject TEXT,
    fVerantwortlich TEXT,
    fStart DATETIME,
    fEnde DATETIME,
    fBereich TEXT,
    fArchiv YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    fMemo TEXT DEFAULT '',
    fComputer TEXT,
    fUser TEXT,
    fDate DATETIME,
    fComputer1 TEXT,
    fUser1 TEXT,
    fDate1 DATETIME
);

CREATE TABLE tTickets (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    fSubject TEXT,
    fStatus TEXT,
    fAnforderung TEXT,
    fNetbiosname TEXT,
    fSoftware TEXT,
    fBearbeiter TEXT,
    fDateA TEXT,
    fEnde DATETIME,
    fBereich TEXT,
    fArchiv YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    fMemo TEXT DEFAULT '',
    fComputer TEXT,
    fUser TEXT,
    fDate DATETIME,
    fComputer1 TEXT,
    fUser1 TEXT,
    fDate1 DATETIME
);

CREATE TABLE tAccess (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    fSubject TEXT,
    fAnwender TEXT,
    fZugriffsdatum DATETIME,
    fBereich TEXT,
    fArchiv YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    fMemo TEXT DEFAULT '',
    fComputer TEXT,
    fUser TEXT,
    fDate DATETIME,
    fComputer1 TEXT,
    fUser1 TEXT,
    fDate1 DATETIME
);

CREATE TABLE tPass (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    fSubject TEXT,
    fPass TEXT,
    fBereich TEXT,
    fArchiv YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    fMemo TEXT DEFAULT '',
    fComputer TEXT,
    fUser TEXT,
    fDate DATETIME,
    fComputer1 TEXT,
    fUser1 TEXT,
    fDate1 DATETIME
);

CREATE TABLE tUsers (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    fNTUser TEXT,
    fFullname TEXT,
    fDescr TEXT,
    fPhone TEXT,
    fEmail TEXT,
    fBereich TEXT,
    fArchiv YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    fMemo TEXT DEFAULT '',
    fComputer TEXT,
    fUser TEXT,
    fDate DATETIME,
    fComputer1 TEXT,
    fUser1 TEXT,
    fDate1 DATETIME
);

CREATE TABLE tAbteilungen (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    fAbteilung TEXT,
    fBereich TEXT,
    fArchiv YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    fMemo TEXT DEFAULT '',
    fComputer TEXT,
    fUser TEXT,
    fDate DATETIME,
    fComputer1 TEXT,
    fUser1 TEXT,
    fDate1 DATETIME
);

CREATE TABLE tRemote (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    fName TEXT,
    fModul TEXT,
    fExe TEXT,
    fArg TEXT,
    fBereich TEXT,
    fArchiv YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    fMemo TEXT DEFAULT '',
    fComputer TEXT,
    fUser TEXT,
    fDate DATETIME,
    fComputer1 TEXT,
    fUser1 TEXT,
    fDate1 DATETIME
);

CREATE TABLE tLieferant (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    fName TEXT,
    fAnsprechpartner TEXT,
    fStrasse TEXT,
    fOrt TEXT,
    fPhone TEXT,
    fEmail TEXT,
    fWeb TEXT,
    fBereich TEXT,
    fArchiv YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    fMemo TEXT DEFAULT '',
    fComputer TEXT,
    fUser TEXT,
    fDate DATETIME,
    fComputer1 TEXT,
    fUser1 TEXT,
    fDate1 DATETIME
);

-- ---------------------------------------------------------------------------
-- Seed data
-- ---------------------------------------------------------------------------

-- tConfig: database version; Company and Count are modSys.encrypt("LOCKED")
-- and modSys.encrypt("0").
INSERT INTO tConfig (fArt, fWert) VALUES ('Database', '2.0.0.0');
INSERT INTO tConfig (fArt, fWert) VALUES ('Company', 'ekRnUQgM7qRYMnyfzXCuS/9N/4jualFYxpXpYxKSp4I=');
INSERT INTO tConfig (fArt, fWert) VALUES ('Count', 'mgBA9vcN4ZzPXNCft3mE+Nb6JupUK6Tj+KYrE3eRPlQ=');

-- tsFields: standard list and search columns per module (fIndividual = 0).
-- frmMain.loadList puts ID first itself, adds fInventar (0), fVerfuegbar (1),
-- fEnde as Ende (4), fBereich as Kategorie (6) and fEmail/fPhone (7).
INSERT INTO tsFields (fModul, fField, fAlias, fTyp, fSort, fSort1, fIndividual, fIndividualNr) VALUES
    (0, 'fNetbiosname', 'Hostname', 'text', 1, 0, 0, 0),
    (0, 'fBereich', 'Gerät', 'text', 2, 0, 0, 0),
    (0, 'fAnwender', 'Anwender', 'text', 3, 0, 0, 0),
    (0, 'fAbteilung', 'Abteilung', 'text', 4, 0, 0, 0),
    (0, 'fProdukt', 'Produkt', 'text', 5, 0, 0, 0),
    (0, 'fIPAdress', 'IP-Adresse', 'text', 6, 0, 0, 0),
    (0, 'fOS', 'Betriebssystem', 'text', 7, 0, 0, 0),

    (1, 'fProdukt', 'Produkt', 'text', 1, 0, 0, 0),
    (1, 'fVersion', 'Version', 'text', 2, 0, 0, 0),
    (1, 'fHersteller', 'Hersteller', 'text', 3, 0, 0, 0),
    (1, 'fBereich', 'Kategorie', 'text', 4, 0, 0, 0),
    (1, 'fAnzahl', 'Anzahl', 'zahl', 5, 0, 0, 0),

    (2, 'fSubject', 'Betreff', 'text', 1, 0, 0, 0),
    (2, 'fBereich', 'Kategorie', 'text', 2, 0, 0, 0),

    (3, 'fSubject', 'Projekt', 'text', 1, 0, 0, 0),
    (3, 'fBereich', 'Kategorie', 'text', 2, 0, 0, 0),
    (3, 'fVerantwortlich', 'Verantwortlich', 'text', 3, 0, 0, 0),
    (3, 'fEnde', 'Ende', 'date', 4, 0, 0, 0),

    (4, 'fSubject', 'Betreff', 'text', 1, 0, 0, 0),
    (4, 'fStatus', 'Status', 'text', 2, 0, 0, 0),
    (4, 'fAnforderung', 'Anforderer', 'text', 3, 0, 0, 0),
    (4, 'fNetbiosname', 'Computer', 'text', 4, 0, 0, 0),
    (4, 'fBearbeiter', 'Bearbeiter', 'text', 5, 0, 0, 0),
    (4, 'fBereich', 'Kategorie', 'text', 6, 0, 0, 0),
    (4, 'fDateA', 'Datum', 'text', 7, 0, 0, 0),

    (5, 'fSubject', 'Betreff', 'text', 1, 0, 0, 0),
    (5, 'fAnwender', 'Anwender', 'text', 2, 0, 0, 0),
    (5, 'fBereich', 'Zugriffsart', 'text', 3, 0, 0, 0),
    (5, 'fZugriffsdatum', 'Zugriffsdatum', 'date', 4, 0, 0, 0),

    (6, 'fSubject', 'Betreff', 'text', 1, 0, 0, 0),

    (7, 'fNTUser', 'Windowsuser', 'text', 1, 0, 0, 0),
    (7, 'fFullname', 'Name', 'text', 2, 0, 0, 0),
    (7, 'fBereich', 'Abteilung', 'text', 3, 0, 0, 0),
    (7, 'fDescr', 'Beschreibung', 'text', 4, 0, 0, 0),

    (8, 'fAbteilung', 'Abteilung', 'text', 1, 0, 0, 0),

    (10, 'fName', 'Name', 'text', 1, 0, 0, 0),
    (10, 'fModul', 'Modul', 'text', 2, 0, 0, 0),
    (10, 'fExe', 'Programm', 'text', 3, 0, 0, 0),

    (11, 'fName', 'Lieferant', 'text', 1, 0, 0, 0),
    (11, 'fBereich', 'Kategorie', 'text', 2, 0, 0, 0),
    (11, 'fAnsprechpartner', 'Ansprechpartner', 'text', 3, 0, 0, 0),
    (11, 'fEmail', 'E-Mail', 'text', 4, 0, 0, 0),
    (11, 'fPhone', 'Telefon', 'text', 5, 0, 0, 0);

-- tStamm: operating systems ('OS') and device types ('Geraet'), the same
-- values frmSuche.loadList adds when those lists are opened.
INSERT INTO tStamm (fldArt, fldWert) VALUES
    ('OS', 'Android'),
    ('OS', 'Apple iOS'),
    ('OS', 'Palm OS'),
    ('OS', 'NetBSD'),
    ('OS', 'Symbian OS'),
    ('OS', 'Windows CE/PocketPC'),
    ('OS', 'AmigaOS'),
    ('OS', 'Novell Netware'),
    ('OS', 'FreeDOS'),
    ('OS', 'PTS DOS'),
    ('OS', 'Apple Mac OS X'),
    ('OS', 'Linux'),
    ('OS', 'Unix'),
    ('OS', 'DOS'),
    ('OS', 'Windows 3.x'),
    ('OS', 'Windows 95'),
    ('OS', 'Windows 98'),
    ('OS', 'Windows ME'),
    ('OS', 'Windows NT'),
    ('OS', 'Windows 2000'),
    ('OS', 'Windows XP'),
    ('OS', 'Windows Server 2000'),
    ('OS', 'Windows Vista'),
    ('OS', 'Windows Server 2003'),
    ('OS', 'Windows Server 2008'),
    ('OS', 'Windows 7'),
    ('Geraet', 'PC'),
    ('Geraet', 'Server'),
    ('Geraet', 'Mac'),
    ('Geraet', 'Telefon'),
    ('Geraet', 'VoIP'),
    ('Geraet', 'Zubehör'),
    ('Geraet', 'Router'),
    ('Geraet', 'Hub'),
    ('Geraet', 'Switch');

COMMIT;
