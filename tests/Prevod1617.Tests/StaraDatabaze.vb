''' <summary>
''' An old-format database (version 16) as the converter reads it: one table per year 2014–2020 for
''' brigades, guard inspections, payments, permits and catches, and the single tables, each with a row.
''' </summary>
Friend Module StaraDatabaze

    ''' <summary>
    ''' There are twenty-six fish names, the last being the total Celkem. Ulovky gets a KS INTEGER
    ''' and a KG SINGLE column for each name, 52 columns after its five fixed ones.
    ''' </summary>
    Friend ReadOnly Ryby As String() = {"Kapr", "Lin", "Cejn", "Tloust", "Okoun", "Parma", "Ostroretka", "Podoustev", "Stika", "Candat", "Sumec", "Uhor",
        "PObecny", "PDuhovy", "Lipan", "Siven", "Bolen", "Manena", "Hlavatka", "Amur", "Tolstolobik", "Karas", "Mnik", "Jesen", "Ostatni", "Celkem"}

    ''' <summary>
    ''' Builds one column of a kind for each year. Rocne("Skupina", "TEXT") gives "Skupina2014 TEXT,
    ''' Skupina2015 TEXT, …, Skupina2020 TEXT", seven columns, since Enumerable.Range(2014, 7)
    ''' yields 2014 through 2020.
    ''' </summary>
    Private Function Rocne(jmeno As String, typ As String) As String
        Return String.Join(", ", Enumerable.Range(2014, 7).Select(Function(r) jmeno & r & " " & typ))
    End Function

    ''' <summary>
    ''' These tables exist once per year. Vytvor appends each year 2014–2020 to the key, so five
    ''' keys make 35 tables, such as Brigady2014, all with the same columns. The types are Jet names
    ''' (SINGLE, DATETIME, YESNO); SQLite accepts any declared type name and only derives an
    ''' affinity from it.
    ''' </summary>
    Private ReadOnly RocniTabulky As New Dictionary(Of String, String) From {
        {"Brigady", "IDClena INTEGER, Hodiny SINGLE, Datum DATETIME, FormaPlneni TEXT, Misto TEXT, Prace TEXT, Kontroloval TEXT"},
        {"KontrolyRS", "IDClena INTEGER, CisloRS INTEGER, Datum DATETIME, Revir INTEGER"},
        {"Platby", "IDClena INTEGER, TextPopis TEXT, CastkaPrijem SINGLE, CastkaVydej SINGLE, Datum DATETIME, PlatilPrevzal TEXT, Hotovost YESNO, Doklad TEXT, Pokladni TEXT"},
        {"Povolenky", "IDClena INTEGER, Drzitel TEXT, Kupon TEXT, Legitimace INTEGER, Adresa TEXT, DatumNarozeni DATETIME, Vraceno YESNO, ListekCislo TEXT, " &
                      "ListekVydal TEXT, ListekPlatnost TEXT, PovolenkuVydal TEXT, ZMO TEXT, PlatnostOd DATETIME, PlatnostDo DATETIME, DatumVydani DATETIME, Host YESNO"},
        {"Ulovky", "IDClena INTEGER, Kupon TEXT, Revir INTEGER, Podrevir SMALLINT, Dochazky SMALLINT, " &
                   String.Join(", ", Ryby.Select(Function(r) r & "KS INTEGER, " & r & "KG SINGLE"))}}

    ''' <summary>
    ''' These tables exist once, keyed by name with their column list, and Vytvor puts an ID column
    ''' before each list. Nastaveni takes ten categories times seven years from Rocne, 70 SMALLINT
    ''' columns, and the print layouts take X and Y pairs from Souradnice. The accented
    ''' MernáJednotka and Místo are kept as the old database names them.
    ''' </summary>
    Private ReadOnly Tabulky As New Dictionary(Of String, String) From {
        {"Cleni", "Legitimace INTEGER, TitulPred TEXT, TitulZa TEXT, Jmeno TEXT, Prijmeni TEXT, DatumNarozeni DATETIME, " & Rocne("Skupina", "TEXT") & ", " &
                  Rocne("VekovaSkupina", "TEXT") & ", " & Rocne("StavClenstvi", "TEXT") & ", ClenOdRoku SMALLINT, BrigadniVyuziti TEXT, " & Rocne("BrigadniOmezeni", "TEXT") &
                  ", Email TEXT, Telefon TEXT, Ulice TEXT, CP TEXT, Mesto TEXT, PSC INTEGER, PlatceBrigad YESNO, Zena YESNO, Znacka YESNO, ListekVydal TEXT, " &
                  "ListekPlatnost TEXT, ListekCislo TEXT, " & Rocne("Znamka", "YESNO") & ", Upozorneni TEXT, GDPR YESNO, GDPRPlus YESNO"},
        {"CiselnikKontroloval", "Kontroloval TEXT"}, {"CiselnikMajetekMista", "Misto TEXT"}, {"CiselnikMajetekOsoby", "Osoba TEXT"},
        {"CiselnikMajetekSkupiny", "Skupina TEXT"}, {"CiselnikMistoPrace", "MistoPrace TEXT"}, {"CiselnikPrace", "Prace TEXT"},
        {"CiselnikPlatby", "TextPopis TEXT, Castka SINGLE, Pohyb TEXT, PlatnostRok SMALLINT"}, {"CiselnikPovolenkuVydal", "PovolenkuVydal TEXT"},
        {"CiselnikRS", "CisloRS INTEGER, JmenoRS TEXT, Pusobnost TEXT, PlatiOd SMALLINT, PlatiDo SMALLINT, Poznamka TEXT"},
        {"CiselnikSkupinyClenu", "SkupinaClenu TEXT"}, {"CiselnikUrady", "Urad TEXT"},
        {"KarnaOpatreni", "IDClena INTEGER, Organ TEXT, Opatreni TEXT, Odklad TEXT, Datum DATETIME, Duvod TEXT, PlatiDo DATETIME"},
        {"Majetek", "Nazev TEXT, InventarniCislo TEXT, Skupina TEXT, DatumPorizeni DATETIME, Kusu SINGLE, MernáJednotka TEXT, CenaZaJednotku SINGLE, Misto TEXT, Osoba TEXT"},
        {"MimoradneUlovky", "IDClena INTEGER, Ryba TEXT, Hmotnost SINGLE, Delka SINGLE, Lovec TEXT, Revir INTEGER, Datum DATETIME"},
        {"Nastaveni", String.Join(", ", {"Zadne", "Invalida", "ZTP", "Duchodce", "Sponzor", "Funkcionar", "Dite", "Zena", "Dorost", "Osvobozen"}.Select(Function(s) Rocne(s, "SMALLINT"))) &
                      ", DruhPovolenky TEXT, Parametr1 YESNO, Parametr2 YESNO, Parametr3 YESNO, Parametr4 YESNO, Parametr5 YESNO"},
        {"Posta", "CJNase TEXT, CJVase TEXT, Adresa1 TEXT, Adresa2 TEXT, Adresa3 TEXT, Adresa4 TEXT, PSC TEXT, Osoba TEXT, Obsah TEXT, Predano TEXT, TerminVyrizeni DATETIME, " &
                  "ArchivCislo TEXT, RokSkartace SMALLINT, Dorucena YESNO, Odeslana YESNO, ZpusobDoruceni TEXT, Doruceno DATETIME, Vyrizeno YESNO, Postovne SINGLE"},
        {"Poznamky", "IDClena INTEGER, Datum DATETIME, Poznamka TEXT"},
        {"Prestupky", "IDClena INTEGER, Osoba TEXT, Datum DATETIME, Hodina TEXT, Místo TEXT, Popis TEXT, SetreniNaMiste TEXT, DatumProjednani DATETIME, ReseneiPoProjednani TEXT"},
        {"TiskNalepkyLegitimaceCRS", "PosunX INTEGER, PosunY INTEGER"},
        {"TiskPovolenkyCRS", Souradnice("PlatnostOd", "PlatnostDo", "Drzitel", "DatumNarozeni", "Adresa", "ClenMO", "Vydal", "VydalDne")},
        {"TiskPovolenkyMRS", Souradnice("CisloPovolenky", "PlatnostOd", "PlatnostDo", "Drzitel", "Adresa1", "Adresa2", "ClenMO", "Listek", "Vydal", "VydalDne")},
        {"TiskPrukazuCRS", Souradnice("CisloLegitimace", "ClenOdRoku", "DatumNarozeni", "Prijmeni", "Jmeno", "UliceCP", "MestoPSC", "ClenMO", "DatumVydani")},
        {"TiskPrukazuMRS", Souradnice("CisloMO", "CisloLegitimace", "DatumNarozeni", "Jmeno", "Adresa", "ClenOdRoku", "ClenMO")},
        {"Uzivatele", "Uzivatel TEXT, PopisUzivatele TEXT, Heslo INTEGER, P1 YESNO, P2 YESNO, P3 YESNO, P4 YESNO, P5 YESNO"},
        {"Vyznamenani", "IDClena INTEGER, Vyznamenani TEXT, Datum DATETIME, Duvod TEXT"},
        {"Zarybneni", "Rok SMALLINT, Revir INTEGER, Podrevir SMALLINT, Ryba TEXT, Vek TEXT, RybaKS INTEGER, RybaKG SINGLE, RybaCena SINGLE, Datum DATETIME"},
        {"ZarybnovaciPlan", "Rok SMALLINT, Revir INTEGER, Podrevir SMALLINT, Ryba TEXT, Vek TEXT, RybaKS INTEGER"},
        {"ZpetnaAdresa", "Adresa TEXT"}}

    ''' <summary>
    ''' Souradnice("Drzitel", "Adresa") gives "DrzitelX INTEGER, DrzitelY INTEGER, AdresaX INTEGER,
    ''' AdresaY INTEGER", an X and a Y column for each printed item.
    ''' </summary>
    Private Function Souradnice(ParamArray polozky() As String) As String
        Return String.Join(", ", polozky.Select(Function(p) p & "X INTEGER, " & p & "Y INTEGER"))
    End Function

    ''' <summary>The old database with one row in each table (the brigade of 2017 twice).</summary>
    Friend Function Vytvor(slozka As String) As String
        ' The file carries the old database's name, Data15.mdb, but holds SQLite, which this
        ' program's OleDbConnection opens from the Data Source path.
        Dim cesta = IO.Path.Combine(slozka, "Data15.mdb")
        ' All statements are collected into one script and executed together at the end.
        Dim sql As New Text.StringBuilder()
        For Each tabulka In RocniTabulky
            For rok = 2014 To 2020
                ' ID INTEGER PRIMARY KEY AUTOINCREMENT makes ID the SQLite rowid, so in an empty
                ' table the first row gets 1 and the next gets 2. The tests name the extra 2017
                ' brigade by that ID 2.
                sql.AppendLine("CREATE TABLE " & tabulka.Key & rok & " (ID INTEGER PRIMARY KEY AUTOINCREMENT, " & tabulka.Value & ");")
            Next
        Next
        For Each tabulka In Tabulky
            ' The single tables get the same ID column, numbered the same way.
            sql.AppendLine("CREATE TABLE " & tabulka.Key & " (ID INTEGER PRIMARY KEY AUTOINCREMENT, " & tabulka.Value & ");")
        Next
        ' Every yearly table gets one row per year. Dates are written as 'yyyy-MM-dd HH:mm:ss'
        ' text and YESNO values as 1 or 0.
        For rok = 2014 To 2020
            sql.AppendLine($"INSERT INTO Brigady{rok} (IDClena, Hodiny, Datum, FormaPlneni, Misto, Prace, Kontroloval) VALUES (101, 2.5, '{rok}-04-11 00:00:00', 'práce', 'Rybník Lhota', 'Sečení', 'Novák');")
            sql.AppendLine($"INSERT INTO KontrolyRS{rok} (IDClena, CisloRS, Datum, Revir) VALUES (101, 55, '{rok}-05-02 00:00:00', 471001);")
            ' Pokladni is NULL in every year, and the conversion test expects it to arrive as
            ' '---'. Doklad is the year followed by '001', e.g. '2014001'.
            sql.AppendLine($"INSERT INTO Platby{rok} (IDClena, TextPopis, CastkaPrijem, CastkaVydej, Datum, PlatilPrevzal, Hotovost, Doklad, Pokladni) VALUES (101, 'Členský příspěvek', 600, 0, '{rok}-01-15 00:00:00', 'Jan Dvořák', 1, '{rok}001', NULL);")
            ' The coupon joins '0110', the year less 2000 and '00001', so 2016 gives
            ' '01101600001'. The same coupon goes into that year's Ulovky row.
            sql.AppendLine($"INSERT INTO Povolenky{rok} (IDClena, Drzitel, Kupon, Legitimace, Adresa, DatumNarozeni, Vraceno, ListekCislo, ListekVydal, ListekPlatnost, PovolenkuVydal, ZMO, PlatnostOd, PlatnostDo, DatumVydani, Host) " &
                           $"VALUES (101, 'Jan Dvořák', '0110{rok - 2000}00001', 101, 'Lipová 5, Opava', '1970-06-01 00:00:00', 0, 'A123', 'MěÚ Opava', 'trvale', 'Marie Nová', 'MO Opava', '{rok}-01-01 00:00:00', '{rok}-12-31 00:00:00', '{rok}-01-15 00:00:00', 0);")
            ' Of the fish columns only Kapr, Manena and Celkem get values, and the rest stay NULL.
            ' ManenaKS 3 is what the test reads back for 2016.
            sql.AppendLine($"INSERT INTO Ulovky{rok} (IDClena, Kupon, Revir, Podrevir, Dochazky, KaprKS, KaprKG, ManenaKS, ManenaKG, CelkemKS, CelkemKG) VALUES (101, '0110{rok - 2000}00001', 471001, 1, 12, 2, 4.5, 3, 1.5, 5, 6);")
        Next
        ' A second 2017 brigade, for member 102 with no hours, gets ID 2. The tests expect the
        ' converter to refuse and log this row while the first one is copied.
        sql.AppendLine("INSERT INTO Brigady2017 (IDClena, Hodiny, Datum, FormaPlneni, Misto, Prace, Kontroloval) VALUES (102, NULL, '2017-06-01 00:00:00', 'práce', 'Rybník Lhota', 'Sečení', 'Novák');")
        ' Of the yearly member columns only those for 2020 are filled, and every column not named
        ' stays NULL.
        sql.AppendLine("INSERT INTO Cleni (Legitimace, Jmeno, Prijmeni, DatumNarozeni, Skupina2020, VekovaSkupina2020, StavClenstvi2020, ClenOdRoku, BrigadniOmezeni2020, Ulice, CP, Mesto, PSC, Znamka2020, GDPR, GDPRPlus) " &
                       "VALUES (101, 'Jan', 'Dvořák', '1970-06-01 00:00:00', 'Dospělí', 'Dospělí', 'Člen', 1990, 'Žádné', 'Lipová', '5', 'Opava', 74601, 1, 1, 0);")
        ' Each entry is the tail of an INSERT: table, columns and values. Uzivatele gets pokladni
        ' before admin, so admin has ID 2 here. Nastaveni sets Zadne2019 and Zadne2020 to 10 and
        ' 12. Of the print layouts only the Drzitel or Jmeno coordinates are filled.
        For Each ciselnik In {"CiselnikKontroloval (Kontroloval) VALUES ('Novák')", "CiselnikMajetekMista (Misto) VALUES ('Sklad')", "CiselnikMajetekOsoby (Osoba) VALUES ('Hospodář')",
                              "CiselnikMajetekSkupiny (Skupina) VALUES ('Čluny')", "CiselnikMistoPrace (MistoPrace) VALUES ('Rybník Lhota')", "CiselnikPrace (Prace) VALUES ('Sečení')",
                              "CiselnikPlatby (TextPopis, Castka, Pohyb, PlatnostRok) VALUES ('Členský příspěvek', 600, 'Příjem', 2020)", "CiselnikPovolenkuVydal (PovolenkuVydal) VALUES ('Marie Nová')",
                              "CiselnikRS (CisloRS, JmenoRS, Pusobnost, PlatiOd, PlatiDo, Poznamka) VALUES (55, 'Karel Stráž', 'místní', 2014, 2025, '')",
                              "CiselnikSkupinyClenu (SkupinaClenu) VALUES ('Dospělí')", "CiselnikUrady (Urad) VALUES ('MěÚ Opava')",
                              "KarnaOpatreni (IDClena, Organ, Opatreni, Odklad, Datum, Duvod, PlatiDo) VALUES (101, 'Výbor', 'Důtka', 'bez odkladu', '2018-03-01 00:00:00', 'Lov mimo revír', NULL)",
                              "Majetek (Nazev, InventarniCislo, Skupina, DatumPorizeni, Kusu, MernáJednotka, CenaZaJednotku, Misto, Osoba) VALUES ('Loďka', 'M-1', 'Čluny', '2015-05-05 00:00:00', 1, 'ks', 12000, 'Sklad', 'Hospodář')",
                              "MimoradneUlovky (IDClena, Ryba, Hmotnost, Delka, Lovec, Revir, Datum) VALUES (101, 'Kapr', 12.5, 90, 'Jan Dvořák', 471001, '2019-07-07 00:00:00')",
                              "Nastaveni (Zadne2019, Zadne2020, DruhPovolenky, Parametr1) VALUES (10, 12, 'ČRS', 1)",
                              "Posta (CJNase, Adresa1, PSC, Osoba, Obsah, Dorucena, Odeslana, ZpusobDoruceni, Doruceno, Vyrizeno, Postovne, RokSkartace) VALUES ('1/2019', 'ČRS Praha', '11000', 'Jednatel', 'Pozvánka', 1, 0, 'Obyčejně', '2019-02-02 00:00:00', 0, 0, 2024)",
                              "Poznamky (IDClena, Datum, Poznamka) VALUES (101, '2019-01-01 00:00:00', 'Poznámka')",
                              "Prestupky (IDClena, Osoba, Datum, Hodina, Místo, Popis, SetreniNaMiste, DatumProjednani, ReseneiPoProjednani) VALUES (101, 'Jan Dvořák', '2019-08-08 00:00:00', '10:30', 'U jezu', 'Bez povolenky', 'Zápis', NULL, 'Pokuta')",
                              "TiskNalepkyLegitimaceCRS (PosunX, PosunY) VALUES (5, 7)", "TiskPovolenkyCRS (DrzitelX, DrzitelY) VALUES (1200, 800)",
                              "TiskPovolenkyMRS (DrzitelX, DrzitelY) VALUES (1300, 900)", "TiskPrukazuCRS (JmenoX, JmenoY) VALUES (1400, 1000)", "TiskPrukazuMRS (JmenoX, JmenoY) VALUES (1500, 1100)",
                              "Uzivatele (Uzivatel, PopisUzivatele, Heslo, P1, P2, P3, P4, P5) VALUES ('pokladni', 'Pokladní', 4321, 0, 1, 0, 0, 0)",
                              "Uzivatele (Uzivatel, PopisUzivatele, Heslo, P1, P2, P3, P4, P5) VALUES ('admin', 'Správce', 1234, 1, 1, 0, 0, 0)",
                              "Vyznamenani (IDClena, Vyznamenani, Datum, Duvod) VALUES (101, 'Čestné uznání', '2018-04-04 00:00:00', 'Brigády')",
                              "Zarybneni (Rok, Revir, Podrevir, Ryba, Vek, RybaKS, RybaKG, RybaCena, Datum) VALUES (2019, 471001, 1, 'Kapr', 'K2', 500, 150, 9000, '2019-10-10 00:00:00')",
                              "ZarybnovaciPlan (Rok, Revir, Podrevir, Ryba, Vek, RybaKS) VALUES (2020, 471001, 1, 'Kapr', 'K2', 600)",
                              "ZpetnaAdresa (Adresa) VALUES ('MO Opava, Lipová 1')"}
            ' The prefix and the closing ';' turn each entry into a complete statement of the
            ' script.
            sql.AppendLine("INSERT INTO " & ciselnik & ";")
        Next
        ' Tests hand the returned path to Najdi zdroj, and OleDbConnection.Open here throws
        ' FileNotFoundException when no file exists at the path. The conversion therefore depends
        ' on the file being there once Databaze.Proved has run the script.
        Databaze.Proved(cesta, sql.ToString())
        Return cesta
    End Function

End Module
