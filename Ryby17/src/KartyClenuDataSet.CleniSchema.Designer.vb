Option Strict Off
Option Explicit On

Partial Public Class KartyClenuDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CleniDataTable
        Inherits Global.System.Data.TypedTableBase(Of CleniRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnLegitimace = New Global.System.Data.DataColumn("Legitimace", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLegitimace)
            Me.columnTitulPred = New Global.System.Data.DataColumn("TitulPred", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTitulPred)
            Me.columnTitulZa = New Global.System.Data.DataColumn("TitulZa", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTitulZa)
            Me.columnJmeno = New Global.System.Data.DataColumn("Jmeno", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJmeno)
            Me.columnPrijmeni = New Global.System.Data.DataColumn("Prijmeni", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrijmeni)
            Me.columnDatumNarozeni = New Global.System.Data.DataColumn("DatumNarozeni", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatumNarozeni)
            Me.columnSkupina2019 = New Global.System.Data.DataColumn("Skupina2019", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSkupina2019)
            Me.columnSkupina2020 = New Global.System.Data.DataColumn("Skupina2020", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSkupina2020)
            Me.columnVekovaSkupina2019 = New Global.System.Data.DataColumn("VekovaSkupina2019", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVekovaSkupina2019)
            Me.columnVekovaSkupina2020 = New Global.System.Data.DataColumn("VekovaSkupina2020", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVekovaSkupina2020)
            Me.columnStavClenstvi2019 = New Global.System.Data.DataColumn("StavClenstvi2019", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStavClenstvi2019)
            Me.columnStavClenstvi2020 = New Global.System.Data.DataColumn("StavClenstvi2020", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStavClenstvi2020)
            Me.columnBrigadniVyuziti = New Global.System.Data.DataColumn("BrigadniVyuziti", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBrigadniVyuziti)
            Me.columnBrigadniOmezeni2019 = New Global.System.Data.DataColumn("BrigadniOmezeni2019", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBrigadniOmezeni2019)
            Me.columnBrigadniOmezeni2020 = New Global.System.Data.DataColumn("BrigadniOmezeni2020", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBrigadniOmezeni2020)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnTelefon = New Global.System.Data.DataColumn("Telefon", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTelefon)
            Me.columnMesto = New Global.System.Data.DataColumn("Mesto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMesto)
            Me.columnPlatceBrigad = New Global.System.Data.DataColumn("PlatceBrigad", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlatceBrigad)
            Me.columnZena = New Global.System.Data.DataColumn("Zena", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZena)
            Me.columnZnacka = New Global.System.Data.DataColumn("Znacka", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZnacka)
            Me.columnListekVydal = New Global.System.Data.DataColumn("ListekVydal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnListekVydal)
            Me.columnListekCislo = New Global.System.Data.DataColumn("ListekCislo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnListekCislo)
            Me.columnListekPlatnost = New Global.System.Data.DataColumn("ListekPlatnost", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnListekPlatnost)
            Me.columnZnamka2019 = New Global.System.Data.DataColumn("Znamka2019", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZnamka2019)
            Me.columnZnamka2020 = New Global.System.Data.DataColumn("Znamka2020", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZnamka2020)
            Me.columnUlice = New Global.System.Data.DataColumn("Ulice", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUlice)
            Me.columnCP = New Global.System.Data.DataColumn("CP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCP)
            Me.columnClenOdRoku = New Global.System.Data.DataColumn("ClenOdRoku", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClenOdRoku)
            Me.columnPSC = New Global.System.Data.DataColumn("PSC", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPSC)
            Me.columnUpozorneni = New Global.System.Data.DataColumn("Upozorneni", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpozorneni)
            Me.columnCasTitulPred = New Global.System.Data.DataColumn("CasTitulPred", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasTitulPred)
            Me.columnCasTitulZa = New Global.System.Data.DataColumn("CasTitulZa", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasTitulZa)
            Me.columnCasJmeno = New Global.System.Data.DataColumn("CasJmeno", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasJmeno)
            Me.columnCasPrijmeni = New Global.System.Data.DataColumn("CasPrijmeni", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasPrijmeni)
            Me.columnCasDatumNarozeni = New Global.System.Data.DataColumn("CasDatumNarozeni", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasDatumNarozeni)
            Me.columnCasSkupina2019 = New Global.System.Data.DataColumn("CasSkupina2019", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasSkupina2019)
            Me.columnCasSkupina2020 = New Global.System.Data.DataColumn("CasSkupina2020", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasSkupina2020)
            Me.columnCasVekovaSkupina2019 = New Global.System.Data.DataColumn("CasVekovaSkupina2019", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasVekovaSkupina2019)
            Me.columnCasVekovaSkupina2020 = New Global.System.Data.DataColumn("CasVekovaSkupina2020", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasVekovaSkupina2020)
            Me.columnCasStavClenstvi2019 = New Global.System.Data.DataColumn("CasStavClenstvi2019", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasStavClenstvi2019)
            Me.columnCasStavClenstvi2020 = New Global.System.Data.DataColumn("CasStavClenstvi2020", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasStavClenstvi2020)
            Me.columnCasClenOdRoku = New Global.System.Data.DataColumn("CasClenOdRoku", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasClenOdRoku)
            Me.columnCasBrigadniVyuziti = New Global.System.Data.DataColumn("CasBrigadniVyuziti", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasBrigadniVyuziti)
            Me.columnCasBrigadniOmezeni2019 = New Global.System.Data.DataColumn("CasBrigadniOmezeni2019", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasBrigadniOmezeni2019)
            Me.columnCasBrigadniOmezeni2020 = New Global.System.Data.DataColumn("CasBrigadniOmezeni2020", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasBrigadniOmezeni2020)
            Me.columnCasEmail = New Global.System.Data.DataColumn("CasEmail", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasEmail)
            Me.columnCasTelefon = New Global.System.Data.DataColumn("CasTelefon", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasTelefon)
            Me.columnCasUlice = New Global.System.Data.DataColumn("CasUlice", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasUlice)
            Me.columnCasCP = New Global.System.Data.DataColumn("CasCP", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasCP)
            Me.columnCasMesto = New Global.System.Data.DataColumn("CasMesto", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasMesto)
            Me.columnCasPSC = New Global.System.Data.DataColumn("CasPSC", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasPSC)
            Me.columnCasPlatceBrigad = New Global.System.Data.DataColumn("CasPlatceBrigad", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasPlatceBrigad)
            Me.columnCasZena = New Global.System.Data.DataColumn("CasZena", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasZena)
            Me.columnCasZnacka = New Global.System.Data.DataColumn("CasZnacka", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasZnacka)
            Me.columnCasListekVydal = New Global.System.Data.DataColumn("CasListekVydal", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasListekVydal)
            Me.columnCasListekCislo = New Global.System.Data.DataColumn("CasListekCislo", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasListekCislo)
            Me.columnCasListekPlatnost = New Global.System.Data.DataColumn("CasListekPlatnost", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasListekPlatnost)
            Me.columnCasZnamka2019 = New Global.System.Data.DataColumn("CasZnamka2019", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasZnamka2019)
            Me.columnCasZnamka2020 = New Global.System.Data.DataColumn("CasZnamka2020", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasZnamka2020)
            Me.columnCasUpozorneni = New Global.System.Data.DataColumn("CasUpozorneni", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasUpozorneni)
            Me.columnGDPR = New Global.System.Data.DataColumn("GDPR", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGDPR)
            Me.columnGDPRplus = New Global.System.Data.DataColumn("GDPRplus", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGDPRplus)
            Me.columnCasGDPR = New Global.System.Data.DataColumn("CasGDPR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasGDPR)
            Me.columnCasGDPRplus = New Global.System.Data.DataColumn("CasGDPRplus", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasGDPRplus)
            Me.columnSkupina2021 = New Global.System.Data.DataColumn("Skupina2021", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSkupina2021)
            Me.columnSkupina2022 = New Global.System.Data.DataColumn("Skupina2022", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSkupina2022)
            Me.columnSkupina2023 = New Global.System.Data.DataColumn("Skupina2023", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSkupina2023)
            Me.columnSkupina2024 = New Global.System.Data.DataColumn("Skupina2024", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSkupina2024)
            Me.columnSkupina2025 = New Global.System.Data.DataColumn("Skupina2025", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSkupina2025)
            Me.columnVekovaSkupina2021 = New Global.System.Data.DataColumn("VekovaSkupina2021", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVekovaSkupina2021)
            Me.columnVekovaSkupina2022 = New Global.System.Data.DataColumn("VekovaSkupina2022", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVekovaSkupina2022)
            Me.columnVekovaSkupina2023 = New Global.System.Data.DataColumn("VekovaSkupina2023", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVekovaSkupina2023)
            Me.columnVekovaSkupina2024 = New Global.System.Data.DataColumn("VekovaSkupina2024", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVekovaSkupina2024)
            Me.columnVekovaSkupina2025 = New Global.System.Data.DataColumn("VekovaSkupina2025", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVekovaSkupina2025)
            Me.columnStavClenstvi2021 = New Global.System.Data.DataColumn("StavClenstvi2021", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStavClenstvi2021)
            Me.columnStavClenstvi2022 = New Global.System.Data.DataColumn("StavClenstvi2022", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStavClenstvi2022)
            Me.columnStavClenstvi2023 = New Global.System.Data.DataColumn("StavClenstvi2023", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStavClenstvi2023)
            Me.columnStavClenstvi2024 = New Global.System.Data.DataColumn("StavClenstvi2024", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStavClenstvi2024)
            Me.columnStavClenstvi2025 = New Global.System.Data.DataColumn("StavClenstvi2025", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStavClenstvi2025)
            Me.columnBrigadniOmezeni2021 = New Global.System.Data.DataColumn("BrigadniOmezeni2021", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBrigadniOmezeni2021)
            Me.columnBrigadniOmezeni2022 = New Global.System.Data.DataColumn("BrigadniOmezeni2022", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBrigadniOmezeni2022)
            Me.columnBrigadniOmezeni2023 = New Global.System.Data.DataColumn("BrigadniOmezeni2023", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBrigadniOmezeni2023)
            Me.columnBrigadniOmezeni2024 = New Global.System.Data.DataColumn("BrigadniOmezeni2024", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBrigadniOmezeni2024)
            Me.columnBrigadniOmezeni2025 = New Global.System.Data.DataColumn("BrigadniOmezeni2025", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBrigadniOmezeni2025)
            Me.columnZnamka2021 = New Global.System.Data.DataColumn("Znamka2021", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZnamka2021)
            Me.columnZnamka2022 = New Global.System.Data.DataColumn("Znamka2022", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZnamka2022)
            Me.columnZnamka2023 = New Global.System.Data.DataColumn("Znamka2023", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZnamka2023)
            Me.columnZnamka2024 = New Global.System.Data.DataColumn("Znamka2024", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZnamka2024)
            Me.columnZnamka2025 = New Global.System.Data.DataColumn("Znamka2025", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZnamka2025)
            Me.columnCasSkupina2021 = New Global.System.Data.DataColumn("CasSkupina2021", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasSkupina2021)
            Me.columnCasSkupina2022 = New Global.System.Data.DataColumn("CasSkupina2022", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasSkupina2022)
            Me.columnCasSkupina2023 = New Global.System.Data.DataColumn("CasSkupina2023", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasSkupina2023)
            Me.columnCasSkupina2024 = New Global.System.Data.DataColumn("CasSkupina2024", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasSkupina2024)
            Me.columnCasSkupina2025 = New Global.System.Data.DataColumn("CasSkupina2025", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasSkupina2025)
            Me.columnCasVekovaSkupina2021 = New Global.System.Data.DataColumn("CasVekovaSkupina2021", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasVekovaSkupina2021)
            Me.columnCasVekovaSkupina2022 = New Global.System.Data.DataColumn("CasVekovaSkupina2022", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasVekovaSkupina2022)
            Me.columnCasVekovaSkupina2023 = New Global.System.Data.DataColumn("CasVekovaSkupina2023", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasVekovaSkupina2023)
            Me.columnCasVekovaSkupina2024 = New Global.System.Data.DataColumn("CasVekovaSkupina2024", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasVekovaSkupina2024)
            Me.columnCasVekovaSkupina2025 = New Global.System.Data.DataColumn("CasVekovaSkupina2025", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasVekovaSkupina2025)
            Me.columnCasStavClenstvi2021 = New Global.System.Data.DataColumn("CasStavClenstvi2021", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasStavClenstvi2021)
            Me.columnCasStavClenstvi2022 = New Global.System.Data.DataColumn("CasStavClenstvi2022", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasStavClenstvi2022)
            Me.columnCasStavClenstvi2023 = New Global.System.Data.DataColumn("CasStavClenstvi2023", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasStavClenstvi2023)
            Me.columnCasStavClenstvi2024 = New Global.System.Data.DataColumn("CasStavClenstvi2024", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasStavClenstvi2024)
            Me.columnCasStavClenstvi2025 = New Global.System.Data.DataColumn("CasStavClenstvi2025", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasStavClenstvi2025)
            Me.columnCasBrigadniOmezeni2021 = New Global.System.Data.DataColumn("CasBrigadniOmezeni2021", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasBrigadniOmezeni2021)
            Me.columnCasBrigadniOmezeni2022 = New Global.System.Data.DataColumn("CasBrigadniOmezeni2022", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasBrigadniOmezeni2022)
            Me.columnCasBrigadniOmezeni2023 = New Global.System.Data.DataColumn("CasBrigadniOmezeni2023", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasBrigadniOmezeni2023)
            Me.columnCasBrigadniOmezeni2024 = New Global.System.Data.DataColumn("CasBrigadniOmezeni2024", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasBrigadniOmezeni2024)
            Me.columnCasBrigadniOmezeni2025 = New Global.System.Data.DataColumn("CasBrigadniOmezeni2025", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasBrigadniOmezeni2025)
            Me.columnCasZnamka2021 = New Global.System.Data.DataColumn("CasZnamka2021", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasZnamka2021)
            Me.columnCasZnamka2022 = New Global.System.Data.DataColumn("CasZnamka2022", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasZnamka2022)
            Me.columnCasZnamka2023 = New Global.System.Data.DataColumn("CasZnamka2023", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasZnamka2023)
            Me.columnCasZnamka2024 = New Global.System.Data.DataColumn("CasZnamka2024", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasZnamka2024)
            Me.columnCasZnamka2025 = New Global.System.Data.DataColumn("CasZnamka2025", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCasZnamka2025)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint2", New Global.System.Data.DataColumn() {Me.columnLegitimace}, false))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnLegitimace.Unique = true
            Me.columnTitulPred.MaxLength = 10
            Me.columnTitulZa.MaxLength = 10
            Me.columnJmeno.MaxLength = 25
            Me.columnPrijmeni.MaxLength = 25
            Me.columnSkupina2019.DefaultValue = CType("---",String)
            Me.columnSkupina2019.MaxLength = 20
            Me.columnSkupina2020.DefaultValue = CType("---",String)
            Me.columnSkupina2020.MaxLength = 20
            Me.columnVekovaSkupina2019.DefaultValue = CType("Dospělí",String)
            Me.columnVekovaSkupina2019.MaxLength = 10
            Me.columnVekovaSkupina2020.DefaultValue = CType("Dospělí",String)
            Me.columnVekovaSkupina2020.MaxLength = 10
            Me.columnStavClenstvi2019.DefaultValue = CType("---",String)
            Me.columnStavClenstvi2019.MaxLength = 10
            Me.columnStavClenstvi2020.DefaultValue = CType("---",String)
            Me.columnStavClenstvi2020.MaxLength = 10
            Me.columnBrigadniVyuziti.MaxLength = 50
            Me.columnBrigadniOmezeni2019.DefaultValue = CType("Žádné",String)
            Me.columnBrigadniOmezeni2019.MaxLength = 10
            Me.columnBrigadniOmezeni2020.DefaultValue = CType("Žádné",String)
            Me.columnBrigadniOmezeni2020.MaxLength = 10
            Me.columnEmail.MaxLength = 30
            Me.columnTelefon.MaxLength = 30
            Me.columnMesto.MaxLength = 30
            Me.columnPlatceBrigad.DefaultValue = false
            Me.columnZena.DefaultValue = false
            Me.columnZnacka.DefaultValue = false
            Me.columnListekVydal.MaxLength = 50
            Me.columnListekCislo.MaxLength = 15
            Me.columnListekPlatnost.MaxLength = 10
            Me.columnZnamka2019.DefaultValue = false
            Me.columnZnamka2020.DefaultValue = false
            Me.columnUlice.MaxLength = 30
            Me.columnCP.MaxLength = 10
            Me.columnUpozorneni.MaxLength = 100
            Me.columnGDPR.DefaultValue = false
            Me.columnGDPRplus.DefaultValue = false
            Me.columnSkupina2021.MaxLength = 20
            Me.columnSkupina2022.MaxLength = 20
            Me.columnSkupina2023.MaxLength = 20
            Me.columnSkupina2024.MaxLength = 20
            Me.columnSkupina2025.MaxLength = 20
            Me.columnVekovaSkupina2021.MaxLength = 10
            Me.columnVekovaSkupina2022.MaxLength = 10
            Me.columnVekovaSkupina2023.MaxLength = 10
            Me.columnVekovaSkupina2024.MaxLength = 10
            Me.columnVekovaSkupina2025.MaxLength = 10
            Me.columnStavClenstvi2021.MaxLength = 10
            Me.columnStavClenstvi2022.MaxLength = 10
            Me.columnStavClenstvi2023.MaxLength = 10
            Me.columnStavClenstvi2024.MaxLength = 10
            Me.columnStavClenstvi2025.MaxLength = 10
            Me.columnBrigadniOmezeni2021.MaxLength = 10
            Me.columnBrigadniOmezeni2022.MaxLength = 10
            Me.columnBrigadniOmezeni2023.MaxLength = 10
            Me.columnBrigadniOmezeni2024.MaxLength = 10
            Me.columnBrigadniOmezeni2025.MaxLength = 10
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewCleniRow() As CleniRow
            Return CType(Me.NewRow,CleniRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CleniRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CleniRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CleniRowChanged(Me, New CleniRowChangeEvent(CType(e.Row,CleniRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CleniRowChanging(Me, New CleniRowChangeEvent(CType(e.Row,CleniRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CleniRowDeleted(Me, New CleniRowChangeEvent(CType(e.Row,CleniRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CleniRowDeleting(Me, New CleniRowChangeEvent(CType(e.Row,CleniRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemoveCleniRow(ByVal row As CleniRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
