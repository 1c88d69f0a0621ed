-- Schema of VzorSumareCRS.mdb: the SQLite file that stands in for the template of the export for
-- the ČRS Council statistics. Data › Vytvořit export dat pro Radu ČRS (ExportCRSPraha) copies it
-- from the database's folder to <MO>-<rok>.mdb and fills it. The build creates it beside the exe
-- from this file with sqlite3, like Data17.mdb. Declared types as in Data17.sql: INTEGER Long,
-- SMALLINT Integer (16-bit), DOUBLE, DATETIME Date, VARCHAR/TEXT String.

-- The club: one row, written anew by each export.
CREATE TABLE IdentifikaceMO (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Kód INTEGER,
    Nazev VARCHAR(80) COLLATE NOCASE,
    Cislo INTEGER,
    Svaz SMALLINT
);

-- One row per permit of the year; the sumar rows of its catches point to id_prehled.
CREATE TABLE prehled (
    id_prehled INTEGER PRIMARY KEY AUTOINCREMENT,
    Rok SMALLINT,
    id_mo INTEGER,
    kod_povol VARCHAR(5) COLLATE NOCASE,
    pov_svaz VARCHAR(10) COLLATE NOCASE,
    cis_znamky INTEGER,
    jmeno VARCHAR(20) COLLATE NOCASE,
    prijmeni VARCHAR(20) COLLATE NOCASE,
    bez_ulovku SMALLINT,
    logo VARCHAR(10) COLLATE NOCASE,
    kupon VARCHAR(12) COLLATE NOCASE
);

-- Catch rows (per permit, ground and species; attendance on the species 0 row) and guard
-- inspection rows (id_prehled 0, coupon of zeros, the guard's number in id_straz).
CREATE TABLE sumar (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    id_prehled INTEGER,
    cis_reviru VARCHAR(10) COLLATE NOCASE,
    cis_podrev SMALLINT,
    index_ryby SMALLINT,
    ks INTEGER,
    kg DOUBLE,
    doch INTEGER,
    dat_straz VARCHAR(20) COLLATE NOCASE,
    id_straz VARCHAR(10) COLLATE NOCASE,
    kupon VARCHAR(12) COLLATE NOCASE
);
