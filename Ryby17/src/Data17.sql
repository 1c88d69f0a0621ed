-- Schema of Data17.mdb: the SQLite file that stands in for the program's Jet database.
-- The build creates Data17.mdb from this file with sqlite3 (sqlite3 Data17.mdb < Data17.sql)
-- when the file is missing. Declared types give the OleDb stand-in each column's .NET type:
-- INTEGER Long, SMALLINT Integer (16-bit), SINGLE, YESNO Boolean, DATETIME Date, VARCHAR/TEXT
-- String. The INSERTs at the end are the rows a new database holds.

-- Members. IDClena in the other tables is a member's Legitimace (card number).
-- Every data column X has the change stamp CasX.
CREATE TABLE Cleni (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Legitimace INTEGER UNIQUE,
    TitulPred VARCHAR(10) COLLATE NOCASE,
    TitulZa VARCHAR(10) COLLATE NOCASE,
    Jmeno VARCHAR(25) COLLATE NOCASE,
    Prijmeni VARCHAR(25) COLLATE NOCASE,
    DatumNarozeni DATETIME,
    Skupina2014 VARCHAR(20) COLLATE NOCASE,
    Skupina2015 VARCHAR(20) COLLATE NOCASE,
    Skupina2016 VARCHAR(20) COLLATE NOCASE,
    Skupina2017 VARCHAR(20) COLLATE NOCASE,
    Skupina2018 VARCHAR(20) COLLATE NOCASE,
    Skupina2019 VARCHAR(20) COLLATE NOCASE DEFAULT '---',
    Skupina2020 VARCHAR(20) COLLATE NOCASE DEFAULT '---',
    Skupina2021 VARCHAR(20) COLLATE NOCASE,
    Skupina2022 VARCHAR(20) COLLATE NOCASE,
    Skupina2023 VARCHAR(20) COLLATE NOCASE,
    Skupina2024 VARCHAR(20) COLLATE NOCASE,
    Skupina2025 VARCHAR(20) COLLATE NOCASE,
    VekovaSkupina2014 VARCHAR(10) COLLATE NOCASE,
    VekovaSkupina2015 VARCHAR(10) COLLATE NOCASE,
    VekovaSkupina2016 VARCHAR(10) COLLATE NOCASE,
    VekovaSkupina2017 VARCHAR(10) COLLATE NOCASE,
    VekovaSkupina2018 VARCHAR(10) COLLATE NOCASE,
    VekovaSkupina2019 VARCHAR(10) COLLATE NOCASE DEFAULT 'Dospělí',
    VekovaSkupina2020 VARCHAR(10) COLLATE NOCASE DEFAULT 'Dospělí',
    VekovaSkupina2021 VARCHAR(10) COLLATE NOCASE,
    VekovaSkupina2022 VARCHAR(10) COLLATE NOCASE,
    VekovaSkupina2023 VARCHAR(10) COLLATE NOCASE,
    VekovaSkupina2024 VARCHAR(10) COLLATE NOCASE,
    VekovaSkupina2025 VARCHAR(10) COLLATE NOCASE,
    StavClenstvi2014 VARCHAR(10) COLLATE NOCASE,
    StavClenstvi2015 VARCHAR(10) COLLATE NOCASE,
    StavClenstvi2016 VARCHAR(10) COLLATE NOCASE,
    StavClenstvi2017 VARCHAR(10) COLLATE NOCASE,
    StavClenstvi2018 VARCHAR(10) COLLATE NOCASE,
    StavClenstvi2019 VARCHAR(10) COLLATE NOCASE DEFAULT '---',
    StavClenstvi2020 VARCHAR(10) COLLATE NOCASE DEFAULT '---',
    StavClenstvi2021 VARCHAR(10) COLLATE NOCASE,
    StavClenstvi2022 VARCHAR(10) COLLATE NOCASE,
    StavClenstvi2023 VARCHAR(10) COLLATE NOCASE,
    StavClenstvi2024 VARCHAR(10) COLLATE NOCASE,
    StavClenstvi2025 VARCHAR(10) COLLATE NOCASE,
    ClenOdRoku SMALLINT,
    BrigadniVyuziti VARCHAR(50) COLLATE NOCASE,
    BrigadniOmezeni2014 VARCHAR(10) COLLATE NOCASE,
    BrigadniOmezeni2015 VARCHAR(10) COLLATE NOCASE,
    BrigadniOmezeni2016 VARCHAR(10) COLLATE NOCASE,
    BrigadniOmezeni2017 VARCHAR(10) COLLATE NOCASE,
    BrigadniOmezeni2018 VARCHAR(10) COLLATE NOCASE,
    BrigadniOmezeni2019 VARCHAR(10) COLLATE NOCASE DEFAULT 'Žádné',
    BrigadniOmezeni2020 VARCHAR(10) COLLATE NOCASE DEFAULT 'Žádné',
    BrigadniOmezeni2021 VARCHAR(10) COLLATE NOCASE,
    BrigadniOmezeni2022 VARCHAR(10) COLLATE NOCASE,
    BrigadniOmezeni2023 VARCHAR(10) COLLATE NOCASE,
    BrigadniOmezeni2024 VARCHAR(10) COLLATE NOCASE,
    BrigadniOmezeni2025 VARCHAR(10) COLLATE NOCASE,
    Email VARCHAR(30) COLLATE NOCASE,
    Telefon VARCHAR(30) COLLATE NOCASE,
    Ulice VARCHAR(30) COLLATE NOCASE,
    CP VARCHAR(10) COLLATE NOCASE,
    Mesto VARCHAR(30) COLLATE NOCASE,
    PSC INTEGER,
    PlatceBrigad YESNO DEFAULT 0,
    Zena YESNO DEFAULT 0,
    Znacka YESNO DEFAULT 0,
    ListekVydal VARCHAR(50) COLLATE NOCASE,
    ListekPlatnost VARCHAR(10) COLLATE NOCASE,
    ListekCislo VARCHAR(15) COLLATE NOCASE,
    Znamka2014 YESNO DEFAULT 0,
    Znamka2015 YESNO DEFAULT 0,
    Znamka2016 YESNO DEFAULT 0,
    Znamka2017 YESNO DEFAULT 0,
    Znamka2018 YESNO DEFAULT 0,
    Znamka2019 YESNO DEFAULT 0,
    Znamka2020 YESNO DEFAULT 0,
    Znamka2021 YESNO DEFAULT 0,
    Znamka2022 YESNO DEFAULT 0,
    Znamka2023 YESNO DEFAULT 0,
    Znamka2024 YESNO DEFAULT 0,
    Znamka2025 YESNO DEFAULT 0,
    Upozorneni VARCHAR(100) COLLATE NOCASE,
    GDPR YESNO DEFAULT 0,
    GDPRplus YESNO DEFAULT 0,
    CasTitulPred DATETIME,
    CasTitulZa DATETIME,
    CasJmeno DATETIME,
    CasPrijmeni DATETIME,
    CasDatumNarozeni DATETIME,
    CasSkupina2014 DATETIME,
    CasSkupina2015 DATETIME,
    CasSkupina2016 DATETIME,
    CasSkupina2017 DATETIME,
    CasSkupina2018 DATETIME,
    CasSkupina2019 DATETIME,
    CasSkupina2020 DATETIME,
    CasSkupina2021 DATETIME,
    CasSkupina2022 DATETIME,
    CasSkupina2023 DATETIME,
    CasSkupina2024 DATETIME,
    CasSkupina2025 DATETIME,
    CasVekovaSkupina2014 DATETIME,
    CasVekovaSkupina2015 DATETIME,
    CasVekovaSkupina2016 DATETIME,
    CasVekovaSkupina2017 DATETIME,
    CasVekovaSkupina2018 DATETIME,
    CasVekovaSkupina2019 DATETIME,
    CasVekovaSkupina2020 DATETIME,
    CasVekovaSkupina2021 DATETIME,
    CasVekovaSkupina2022 DATETIME,
    CasVekovaSkupina2023 DATETIME,
    CasVekovaSkupina2024 DATETIME,
    CasVekovaSkupina2025 DATETIME,
    CasStavClenstvi2014 DATETIME,
    CasStavClenstvi2015 DATETIME,
    CasStavClenstvi2016 DATETIME,
    CasStavClenstvi2017 DATETIME,
    CasStavClenstvi2018 DATETIME,
    CasStavClenstvi2019 DATETIME,
    CasStavClenstvi2020 DATETIME,
    CasStavClenstvi2021 DATETIME,
    CasStavClenstvi2022 DATETIME,
    CasStavClenstvi2023 DATETIME,
    CasStavClenstvi2024 DATETIME,
    CasStavClenstvi2025 DATETIME,
    CasClenOdRoku DATETIME,
    CasBrigadniVyuziti DATETIME,
    CasBrigadniOmezeni2014 DATETIME,
    CasBrigadniOmezeni2015 DATETIME,
    CasBrigadniOmezeni2016 DATETIME,
    CasBrigadniOmezeni2017 DATETIME,
    CasBrigadniOmezeni2018 DATETIME,
    CasBrigadniOmezeni2019 DATETIME,
    CasBrigadniOmezeni2020 DATETIME,
    CasBrigadniOmezeni2021 DATETIME,
    CasBrigadniOmezeni2022 DATETIME,
    CasBrigadniOmezeni2023 DATETIME,
    CasBrigadniOmezeni2024 DATETIME,
    CasBrigadniOmezeni2025 DATETIME,
    CasEmail DATETIME,
    CasTelefon DATETIME,
    CasUlice DATETIME,
    CasCP DATETIME,
    CasMesto DATETIME,
    CasPSC DATETIME,
    CasPlatceBrigad DATETIME,
    CasZena DATETIME,
    CasZnacka DATETIME,
    CasListekVydal DATETIME,
    CasListekPlatnost DATETIME,
    CasListekCislo DATETIME,
    CasZnamka2014 DATETIME,
    CasZnamka2015 DATETIME,
    CasZnamka2016 DATETIME,
    CasZnamka2017 DATETIME,
    CasZnamka2018 DATETIME,
    CasZnamka2019 DATETIME,
    CasZnamka2020 DATETIME,
    CasZnamka2021 DATETIME,
    CasZnamka2022 DATETIME,
    CasZnamka2023 DATETIME,
    CasZnamka2024 DATETIME,
    CasZnamka2025 DATETIME,
    CasUpozorneni DATETIME,
    CasGDPR DATETIME,
    CasGDPRplus DATETIME
);

CREATE TABLE Brigady (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    IDClena INTEGER,
    Rok SMALLINT,
    Hodiny SINGLE,
    Datum DATETIME,
    FormaPlneni VARCHAR(10) COLLATE NOCASE,
    Misto VARCHAR(20) COLLATE NOCASE,
    Prace VARCHAR(20) COLLATE NOCASE,
    Kontroloval VARCHAR(20) COLLATE NOCASE
);

CREATE TABLE Povolenky (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    IDClena INTEGER,
    Rok SMALLINT,
    Drzitel VARCHAR(80) COLLATE NOCASE,
    Kupon VARCHAR(12) COLLATE NOCASE,
    Legitimace INTEGER,
    Adresa VARCHAR(100) COLLATE NOCASE,
    DatumNarozeni DATETIME,
    Vraceno YESNO DEFAULT 0,
    ListekCislo VARCHAR(15) COLLATE NOCASE,
    ListekVydal VARCHAR(50) COLLATE NOCASE,
    ListekPlatnost VARCHAR(10) COLLATE NOCASE,
    PovolenkuVydal VARCHAR(35) COLLATE NOCASE,
    ZMO VARCHAR(50) COLLATE NOCASE,
    PlatnostOd DATETIME,
    PlatnostDo DATETIME,
    DatumVydani DATETIME,
    Host YESNO DEFAULT 0
);

CREATE TABLE Platby (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    IDClena INTEGER,
    Rok SMALLINT,
    TextPopis VARCHAR(30) COLLATE NOCASE,
    CastkaPrijem SINGLE DEFAULT 0,
    CastkaVydej SINGLE DEFAULT 0,
    Datum DATETIME,
    PlatilPrevzal VARCHAR(50) COLLATE NOCASE,
    Hotovost YESNO DEFAULT 0,
    Doklad VARCHAR(10) COLLATE NOCASE,
    Pokladni VARCHAR(35) COLLATE NOCASE
);

-- Catch returns: <fish>KS pieces and <fish>KG kilograms for each fish of Module1.NazvyRyb.
CREATE TABLE Ulovky (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Rok SMALLINT,
    IDClena INTEGER,
    Kupon VARCHAR(12) COLLATE NOCASE,
    Revir INTEGER,
    Podrevir SMALLINT,
    Dochazky SMALLINT,
    KaprKS INTEGER,
    LinKS INTEGER,
    CejnKS INTEGER,
    TloustKS INTEGER,
    OkounKS INTEGER,
    ParmaKS INTEGER,
    OstroretkaKS INTEGER,
    PodoustevKS INTEGER,
    StikaKS INTEGER,
    CandatKS INTEGER,
    SumecKS INTEGER,
    UhorKS INTEGER,
    PObecnyKS INTEGER,
    PDuhovyKS INTEGER,
    LipanKS INTEGER,
    SivenKS INTEGER,
    BolenKS INTEGER,
    MarenaKS INTEGER,
    HlavatkaKS INTEGER,
    AmurKS INTEGER,
    TolstolobikKS INTEGER,
    KarasKS INTEGER,
    MnikKS INTEGER,
    JesenKS INTEGER,
    OstatniKS INTEGER,
    CelkemKS INTEGER,
    KaprKG SINGLE,
    LinKG SINGLE,
    CejnKG SINGLE,
    TloustKG SINGLE,
    OkounKG SINGLE,
    ParmaKG SINGLE,
    OstroretkaKG SINGLE,
    PodoustevKG SINGLE,
    StikaKG SINGLE,
    CandatKG SINGLE,
    SumecKG SINGLE,
    UhorKG SINGLE,
    PObecnyKG SINGLE,
    PDuhovyKG SINGLE,
    LipanKG SINGLE,
    SivenKG SINGLE,
    BolenKG SINGLE,
    MarenaKG SINGLE,
    HlavatkaKG SINGLE,
    AmurKG SINGLE,
    TolstolobikKG SINGLE,
    KarasKG SINGLE,
    MnikKG SINGLE,
    JesenKG SINGLE,
    OstatniKG SINGLE,
    CelkemKG SINGLE
);

CREATE TABLE KontrolyRS (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    IDClena INTEGER DEFAULT 0,
    Rok SMALLINT,
    CisloRS INTEGER,
    Datum DATETIME,
    Revir INTEGER
);

CREATE TABLE KarnaOpatreni (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    IDClena INTEGER,
    Organ VARCHAR(30) COLLATE NOCASE,
    Opatreni VARCHAR(50) COLLATE NOCASE,
    Odklad VARCHAR(50) COLLATE NOCASE,
    Datum DATETIME,
    Duvod TEXT COLLATE NOCASE,
    PlatiDo DATETIME
);

CREATE TABLE Vyznamenani (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    IDClena INTEGER,
    Vyznamenani VARCHAR(50) COLLATE NOCASE,
    Datum DATETIME,
    Duvod TEXT COLLATE NOCASE
);

CREATE TABLE Poznamky (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    IDClena INTEGER,
    Datum DATETIME,
    Poznamka TEXT COLLATE NOCASE
);

CREATE TABLE MimoradneUlovky (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    IDClena INTEGER DEFAULT 0,
    Ryba VARCHAR(30) COLLATE NOCASE,
    Hmotnost SINGLE,
    Delka SINGLE,
    Lovec VARCHAR(40) COLLATE NOCASE,
    Revir INTEGER,
    Datum DATETIME
);

CREATE TABLE Prestupky (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    IDClena INTEGER,
    Osoba TEXT COLLATE NOCASE,
    Datum DATETIME,
    Hodina VARCHAR(10) COLLATE NOCASE,
    Misto VARCHAR(50) COLLATE NOCASE,
    Popis TEXT COLLATE NOCASE,
    SetreniNaMiste TEXT COLLATE NOCASE,
    DatumProjednani DATETIME,
    ReseniPoProjednani TEXT COLLATE NOCASE
);

-- Mail book. Predano is only copied by the converter; its type is unknown, so it is text.
CREATE TABLE Posta (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    CJNase VARCHAR(30) COLLATE NOCASE,
    CJVase VARCHAR(30) COLLATE NOCASE,
    Adresa1 VARCHAR(25) COLLATE NOCASE,
    Adresa2 VARCHAR(25) COLLATE NOCASE,
    Adresa3 VARCHAR(25) COLLATE NOCASE,
    Adresa4 VARCHAR(25) COLLATE NOCASE,
    PSC VARCHAR(6) COLLATE NOCASE,
    Osoba VARCHAR(30) COLLATE NOCASE,
    Obsah TEXT COLLATE NOCASE,
    Predano VARCHAR(50) COLLATE NOCASE,
    TerminVyrizeni DATETIME,
    ArchivCislo VARCHAR(40) COLLATE NOCASE,
    RokSkartace SMALLINT,
    Dorucena YESNO DEFAULT 0,
    Odeslana YESNO DEFAULT 0,
    ZpusobDoruceni VARCHAR(20) COLLATE NOCASE,
    Doruceno DATETIME,
    Vyrizeno YESNO DEFAULT 0,
    Postovne SINGLE DEFAULT 0
);

CREATE TABLE Majetek (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Nazev VARCHAR(20) COLLATE NOCASE,
    InventarniCislo VARCHAR(30) COLLATE NOCASE,
    Skupina VARCHAR(20) COLLATE NOCASE,
    DatumPorizeni DATETIME,
    Kusu SINGLE,
    MernaJednotka VARCHAR(10) COLLATE NOCASE,
    CenaZaJednotku SINGLE,
    Misto VARCHAR(20) COLLATE NOCASE,
    Osoba VARCHAR(20) COLLATE NOCASE
);

CREATE TABLE Zarybneni (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Rok SMALLINT,
    Revir INTEGER,
    Podrevir SMALLINT,
    Ryba VARCHAR(30) COLLATE NOCASE,
    Vek VARCHAR(10) COLLATE NOCASE,
    RybaKS INTEGER,
    RybaKG SINGLE,
    RybaCena SINGLE,
    Datum DATETIME
);

CREATE TABLE ZarybnovaciPlan (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Rok SMALLINT,
    Revir INTEGER,
    Podrevir SMALLINT,
    Ryba VARCHAR(30) COLLATE NOCASE,
    Vek VARCHAR(10) COLLATE NOCASE,
    RybaKS INTEGER
);

CREATE TABLE CiselnikKontroloval (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Kontroloval VARCHAR(20) COLLATE NOCASE
);

CREATE TABLE CiselnikMajetekMista (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Misto VARCHAR(20) COLLATE NOCASE
);

CREATE TABLE CiselnikMajetekOsoby (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Osoba VARCHAR(20) COLLATE NOCASE
);

CREATE TABLE CiselnikMajetekSkupiny (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Skupina VARCHAR(20) COLLATE NOCASE
);

CREATE TABLE CiselnikMistoPrace (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    MistoPrace VARCHAR(20) COLLATE NOCASE
);

CREATE TABLE CiselnikPrace (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Prace VARCHAR(20) COLLATE NOCASE
);

CREATE TABLE CiselnikPlatby (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    TextPopis VARCHAR(30) COLLATE NOCASE,
    Castka SINGLE,
    Pohyb VARCHAR(10) COLLATE NOCASE,
    PlatnostRok SMALLINT
);

CREATE TABLE CiselnikPovolenkuVydal (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    PovolenkuVydal VARCHAR(35) COLLATE NOCASE
);

CREATE TABLE CiselnikRS (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    CisloRS INTEGER,
    JmenoRS VARCHAR(50) COLLATE NOCASE,
    Pusobnost VARCHAR(10) COLLATE NOCASE,
    PlatiOd SMALLINT,
    PlatiDo SMALLINT,
    Poznamka TEXT COLLATE NOCASE
);

CREATE TABLE CiselnikSkupinyClenu (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    SkupinaClenu VARCHAR(20) COLLATE NOCASE
);

CREATE TABLE CiselnikUrady (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Urad VARCHAR(40) COLLATE NOCASE
);

-- Fishing grounds. Ships empty; rows come from another database through
-- Data > Nahrát/Doplnit vybraná data.
CREATE TABLE CiselnikReviru (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Cislo INTEGER,
    Nazev VARCHAR(100) COLLATE NOCASE,
    Hospodar VARCHAR(50) COLLATE NOCASE,
    PodrevirCislo SMALLINT,
    PodrevirNazev VARCHAR(100) COLLATE NOCASE
);

-- The fish of Module1.NazvyRyb; KodRyby is the enum's number.
CREATE TABLE CiselnikRybUlovky (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    KodRyby INTEGER,
    Ryba VARCHAR(30) COLLATE NOCASE
);

-- Program settings and work-duty hours per member category and year; exactly one row.
CREATE TABLE Nastaveni (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Parametr1 YESNO DEFAULT 0,
    Parametr2 YESNO DEFAULT 0,
    Parametr3 YESNO DEFAULT 0,
    Parametr4 YESNO DEFAULT 0,
    Parametr5 YESNO DEFAULT 0,
    DruhPovolenky VARCHAR(12) COLLATE NOCASE,
    Zadne2014 SMALLINT,
    Invalida2014 SMALLINT,
    ZTP2014 SMALLINT,
    Duchodce2014 SMALLINT,
    Sponzor2014 SMALLINT,
    Funkcionar2014 SMALLINT,
    Dite2014 SMALLINT,
    Zena2014 SMALLINT,
    Dorost2014 SMALLINT,
    Osvobozen2014 SMALLINT,
    Zadne2015 SMALLINT,
    Invalida2015 SMALLINT,
    ZTP2015 SMALLINT,
    Duchodce2015 SMALLINT,
    Sponzor2015 SMALLINT,
    Funkcionar2015 SMALLINT,
    Dite2015 SMALLINT,
    Zena2015 SMALLINT,
    Dorost2015 SMALLINT,
    Osvobozen2015 SMALLINT,
    Zadne2016 SMALLINT,
    Invalida2016 SMALLINT,
    ZTP2016 SMALLINT,
    Duchodce2016 SMALLINT,
    Sponzor2016 SMALLINT,
    Funkcionar2016 SMALLINT,
    Dite2016 SMALLINT,
    Zena2016 SMALLINT,
    Dorost2016 SMALLINT,
    Osvobozen2016 SMALLINT,
    Zadne2017 SMALLINT,
    Invalida2017 SMALLINT,
    ZTP2017 SMALLINT,
    Duchodce2017 SMALLINT,
    Sponzor2017 SMALLINT,
    Funkcionar2017 SMALLINT,
    Dite2017 SMALLINT,
    Zena2017 SMALLINT,
    Dorost2017 SMALLINT,
    Osvobozen2017 SMALLINT,
    Zadne2018 SMALLINT,
    Invalida2018 SMALLINT,
    ZTP2018 SMALLINT,
    Duchodce2018 SMALLINT,
    Sponzor2018 SMALLINT,
    Funkcionar2018 SMALLINT,
    Dite2018 SMALLINT,
    Zena2018 SMALLINT,
    Dorost2018 SMALLINT,
    Osvobozen2018 SMALLINT,
    Zadne2019 SMALLINT,
    Invalida2019 SMALLINT,
    ZTP2019 SMALLINT,
    Duchodce2019 SMALLINT,
    Sponzor2019 SMALLINT,
    Funkcionar2019 SMALLINT,
    Dite2019 SMALLINT,
    Zena2019 SMALLINT,
    Dorost2019 SMALLINT,
    Osvobozen2019 SMALLINT,
    Zadne2020 SMALLINT,
    Invalida2020 SMALLINT,
    ZTP2020 SMALLINT,
    Duchodce2020 SMALLINT,
    Sponzor2020 SMALLINT,
    Funkcionar2020 SMALLINT,
    Dite2020 SMALLINT,
    Zena2020 SMALLINT,
    Dorost2020 SMALLINT,
    Osvobozen2020 SMALLINT,
    Zadne2021 SMALLINT,
    Invalida2021 SMALLINT,
    ZTP2021 SMALLINT,
    Duchodce2021 SMALLINT,
    Sponzor2021 SMALLINT,
    Funkcionar2021 SMALLINT,
    Dite2021 SMALLINT,
    Zena2021 SMALLINT,
    Dorost2021 SMALLINT,
    Osvobozen2021 SMALLINT,
    Zadne2022 SMALLINT,
    Invalida2022 SMALLINT,
    ZTP2022 SMALLINT,
    Duchodce2022 SMALLINT,
    Sponzor2022 SMALLINT,
    Funkcionar2022 SMALLINT,
    Dite2022 SMALLINT,
    Zena2022 SMALLINT,
    Dorost2022 SMALLINT,
    Osvobozen2022 SMALLINT,
    Zadne2023 SMALLINT,
    Invalida2023 SMALLINT,
    ZTP2023 SMALLINT,
    Duchodce2023 SMALLINT,
    Sponzor2023 SMALLINT,
    Funkcionar2023 SMALLINT,
    Dite2023 SMALLINT,
    Zena2023 SMALLINT,
    Dorost2023 SMALLINT,
    Osvobozen2023 SMALLINT,
    Zadne2024 SMALLINT,
    Invalida2024 SMALLINT,
    ZTP2024 SMALLINT,
    Duchodce2024 SMALLINT,
    Sponzor2024 SMALLINT,
    Funkcionar2024 SMALLINT,
    Dite2024 SMALLINT,
    Zena2024 SMALLINT,
    Dorost2024 SMALLINT,
    Osvobozen2024 SMALLINT,
    Zadne2025 SMALLINT,
    Invalida2025 SMALLINT,
    ZTP2025 SMALLINT,
    Duchodce2025 SMALLINT,
    Sponzor2025 SMALLINT,
    Funkcionar2025 SMALLINT,
    Dite2025 SMALLINT,
    Zena2025 SMALLINT,
    Dorost2025 SMALLINT,
    Osvobozen2025 SMALLINT
);

-- Users. Heslo 0 = no password set yet; P1 = administrator rights;
-- P2 on the admin row = the program asks for a password at start.
CREATE TABLE Uzivatele (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Uzivatel VARCHAR(10) COLLATE NOCASE,
    PopisUzivatele VARCHAR(50) COLLATE NOCASE,
    Heslo INTEGER DEFAULT 0,
    P1 YESNO DEFAULT 0,
    P2 YESNO DEFAULT 0,
    P3 YESNO DEFAULT 0,
    P4 YESNO DEFAULT 0,
    P5 YESNO DEFAULT 0
);

-- Log of logins (written when password login is on).
CREATE TABLE Pripojeni (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Uzivatel VARCHAR(10) COLLATE NOCASE,
    Datum DATETIME,
    Pripojen VARCHAR(1) COLLATE NOCASE
);

CREATE TABLE TiskNalepkyLegitimaceCRS (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    PosunX INTEGER,
    PosunY INTEGER
);

CREATE TABLE TiskPovolenkyCRS (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    PlatnostOdX INTEGER,
    PlatnostOdY INTEGER,
    PlatnostDoX INTEGER,
    PlatnostDoY INTEGER,
    DrzitelX INTEGER,
    DrzitelY INTEGER,
    DatumNarozeniX INTEGER,
    DatumNarozeniY INTEGER,
    AdresaX INTEGER,
    AdresaY INTEGER,
    ClenMOX INTEGER,
    ClenMOY INTEGER,
    VydalX INTEGER,
    VydalY INTEGER,
    VydalDneX INTEGER,
    VydalDneY INTEGER
);

CREATE TABLE TiskPovolenkyMRS (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    CisloPovolenkyX INTEGER,
    CisloPovolenkyY INTEGER,
    PlatnostOdX INTEGER,
    PlatnostOdY INTEGER,
    PlatnostDoX INTEGER,
    PlatnostDoY INTEGER,
    DrzitelX INTEGER,
    DrzitelY INTEGER,
    Adresa1X INTEGER,
    Adresa1Y INTEGER,
    Adresa2X INTEGER,
    Adresa2Y INTEGER,
    ClenMOX INTEGER,
    ClenMOY INTEGER,
    ListekX INTEGER,
    ListekY INTEGER,
    VydalX INTEGER,
    VydalY INTEGER,
    VydalDneX INTEGER,
    VydalDneY INTEGER
);

CREATE TABLE TiskPrukazuCRS (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    CisloLegitimaceX INTEGER,
    CisloLegitimaceY INTEGER,
    ClenOdRokuX INTEGER,
    ClenOdRokuY INTEGER,
    DatumNarozeniX INTEGER,
    DatumNarozeniY INTEGER,
    PrijmeniX INTEGER,
    PrijmeniY INTEGER,
    JmenoX INTEGER,
    JmenoY INTEGER,
    UliceCPX INTEGER,
    UliceCPY INTEGER,
    MestoPSCX INTEGER,
    MestoPSCY INTEGER,
    ClenMOX INTEGER,
    ClenMOY INTEGER,
    DatumVydaniX INTEGER,
    DatumVydaniY INTEGER
);

CREATE TABLE TiskPrukazuMRS (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    CisloMOX INTEGER,
    CisloMOY INTEGER,
    CisloLegitimaceX INTEGER,
    CisloLegitimaceY INTEGER,
    DatumNarozeniX INTEGER,
    DatumNarozeniY INTEGER,
    JmenoX INTEGER,
    JmenoY INTEGER,
    AdresaX INTEGER,
    AdresaY INTEGER,
    ClenOdRokuX INTEGER,
    ClenOdRokuY INTEGER,
    ClenMOX INTEGER,
    ClenMOY INTEGER
);

-- Return address printed on envelopes; exactly one row.
CREATE TABLE ZpetnaAdresa (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Adresa TEXT COLLATE NOCASE
);

-- Rows a new database holds.
INSERT INTO Nastaveni (
    Parametr1, Parametr2, Parametr3, Parametr4, Parametr5, Zadne2014, Invalida2014, ZTP2014,
    Duchodce2014, Sponzor2014, Funkcionar2014, Dite2014, Zena2014, Dorost2014, Osvobozen2014,
    Zadne2015, Invalida2015, ZTP2015, Duchodce2015, Sponzor2015, Funkcionar2015, Dite2015, Zena2015,
    Dorost2015, Osvobozen2015, Zadne2016, Invalida2016, ZTP2016, Duchodce2016, Sponzor2016,
    Funkcionar2016, Dite2016, Zena2016, Dorost2016, Osvobozen2016, Zadne2017, Invalida2017, ZTP2017,
    Duchodce2017, Sponzor2017, Funkcionar2017, Dite2017, Zena2017, Dorost2017, Osvobozen2017,
    Zadne2018, Invalida2018, ZTP2018, Duchodce2018, Sponzor2018, Funkcionar2018, Dite2018, Zena2018,
    Dorost2018, Osvobozen2018, Zadne2019, Invalida2019, ZTP2019, Duchodce2019, Sponzor2019,
    Funkcionar2019, Dite2019, Zena2019, Dorost2019, Osvobozen2019, Zadne2020, Invalida2020, ZTP2020,
    Duchodce2020, Sponzor2020, Funkcionar2020, Dite2020, Zena2020, Dorost2020, Osvobozen2020,
    Zadne2021, Invalida2021, ZTP2021, Duchodce2021, Sponzor2021, Funkcionar2021, Dite2021, Zena2021,
    Dorost2021, Osvobozen2021, Zadne2022, Invalida2022, ZTP2022, Duchodce2022, Sponzor2022,
    Funkcionar2022, Dite2022, Zena2022, Dorost2022, Osvobozen2022, Zadne2023, Invalida2023, ZTP2023,
    Duchodce2023, Sponzor2023, Funkcionar2023, Dite2023, Zena2023, Dorost2023, Osvobozen2023,
    Zadne2024, Invalida2024, ZTP2024, Duchodce2024, Sponzor2024, Funkcionar2024, Dite2024, Zena2024,
    Dorost2024, Osvobozen2024, Zadne2025, Invalida2025, ZTP2025, Duchodce2025, Sponzor2025,
    Funkcionar2025, Dite2025, Zena2025, Dorost2025, Osvobozen2025)
VALUES (
    0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0,
    0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0,
    0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0,
    0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0);
INSERT INTO Uzivatele (Uzivatel, PopisUzivatele, Heslo, P1, P2, P3, P4, P5)
VALUES ('admin', 'Správce', 0, 1, 0, 0, 0, 0);
INSERT INTO TiskNalepkyLegitimaceCRS (PosunX, PosunY) VALUES (0, 0);
INSERT INTO TiskPovolenkyCRS (
    PlatnostOdX, PlatnostOdY, PlatnostDoX, PlatnostDoY, DrzitelX, DrzitelY, DatumNarozeniX,
    DatumNarozeniY, AdresaX, AdresaY, ClenMOX, ClenMOY, VydalX, VydalY, VydalDneX, VydalDneY)
VALUES (
    0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0);
INSERT INTO TiskPovolenkyMRS (
    CisloPovolenkyX, CisloPovolenkyY, PlatnostOdX, PlatnostOdY, PlatnostDoX, PlatnostDoY, DrzitelX,
    DrzitelY, Adresa1X, Adresa1Y, Adresa2X, Adresa2Y, ClenMOX, ClenMOY, ListekX, ListekY, VydalX,
    VydalY, VydalDneX, VydalDneY)
VALUES (
    0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0);
INSERT INTO TiskPrukazuCRS (
    CisloLegitimaceX, CisloLegitimaceY, ClenOdRokuX, ClenOdRokuY, DatumNarozeniX, DatumNarozeniY,
    PrijmeniX, PrijmeniY, JmenoX, JmenoY, UliceCPX, UliceCPY, MestoPSCX, MestoPSCY, ClenMOX,
    ClenMOY, DatumVydaniX, DatumVydaniY)
VALUES (
    0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0);
-- The positions the converter falls back to when the old database lacks them.
INSERT INTO TiskPrukazuMRS (
    CisloMOX, CisloMOY, CisloLegitimaceX, CisloLegitimaceY, DatumNarozeniX, DatumNarozeniY, JmenoX,
    JmenoY, AdresaX, AdresaY, ClenOdRokuX, ClenOdRokuY, ClenMOX, ClenMOY)
VALUES (
    7100, 850, 7600, 850, 6600, 1900, 3100, 2350, 3000, 2800, 4200, 3300, 6100, 3300);
INSERT INTO ZpetnaAdresa (Adresa) VALUES ('');
INSERT INTO CiselnikRybUlovky (KodRyby, Ryba) VALUES
    (1, 'Kapr'),
    (2, 'Lin'),
    (3, 'Cejn'),
    (4, 'Tloust'),
    (5, 'Okoun'),
    (6, 'Parma'),
    (7, 'Ostroretka'),
    (8, 'Podoustev'),
    (9, 'Stika'),
    (10, 'Candat'),
    (11, 'Sumec'),
    (12, 'Uhor'),
    (13, 'PObecny'),
    (14, 'PDuhovy'),
    (15, 'Lipan'),
    (16, 'Siven'),
    (17, 'Bolen'),
    (18, 'Marena'),
    (19, 'Hlavatka'),
    (20, 'Amur'),
    (21, 'Tolstolobik'),
    (22, 'Karas'),
    (23, 'Mnik'),
    (24, 'Jesen'),
    (25, 'Ostatni');
