-- Schema of ExportBRIROZA.mdb: the SQLite file that stands in for the template of the export to
-- ÚS Ostrava. ÚS Ostrava › Export dat do ÚS Ostrava (ExportBRIROZA) copies it from the database's
-- folder to <MO>-<rok>.mdb and fills it. The build creates it beside the exe from this file with
-- sqlite3, like Data17.mdb. Declared types as in Data17.sql: INTEGER Long, SMALLINT Integer
-- (16-bit), DOUBLE, DATETIME Date, VARCHAR/TEXT String.

-- Member counts by age group: the one row the export overwrites.
CREATE TABLE Clenove (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Deti INTEGER DEFAULT 0,
    Dorost INTEGER DEFAULT 0,
    Dospeli INTEGER DEFAULT 0,
    Duchodci INTEGER DEFAULT 0,
    Rok SMALLINT,
    Datum DATETIME
);

-- Guard inspections, written as text.
CREATE TABLE KontrolyRS (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    CisloRS VARCHAR(10) COLLATE NOCASE,
    DatumKontroly VARCHAR(20) COLLATE NOCASE,
    RevirKontroly VARCHAR(10) COLLATE NOCASE
);

-- Catches: per coupon and ground a row of attendance (Ryba 0), then a row per caught species
-- (Ryba = the NazvyRyb number).
CREATE TABLE Ulovky (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    MO_Porizeni INTEGER,
    Rok SMALLINT,
    Revir INTEGER,
    Podrevir SMALLINT,
    Kupon_Povolenky VARCHAR(12) COLLATE NOCASE,
    Ryba SMALLINT,
    Ryba_KS INTEGER,
    Ryba_KG DOUBLE,
    Dochazky INTEGER
);

-- The club, the year and the check code of the export: one row.
CREATE TABLE Identifikace (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    CisloMO INTEGER,
    RokExportu SMALLINT,
    DatumExportu DATETIME,
    Kod INTEGER
);

-- Rows the template holds.
INSERT INTO Clenove (Deti, Dorost, Dospeli, Duchodci) VALUES (0, 0, 0, 0);
