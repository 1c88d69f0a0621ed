Option Strict Off
Option Explicit On

Partial Public Class KartyClenuDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CleniDataTable
        Inherits Global.System.Data.TypedTableBase(Of CleniRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnLegitimace As Global.System.Data.DataColumn
        
        Private columnTitulPred As Global.System.Data.DataColumn
        
        Private columnTitulZa As Global.System.Data.DataColumn
        
        Private columnJmeno As Global.System.Data.DataColumn
        
        Private columnPrijmeni As Global.System.Data.DataColumn
        
        Private columnDatumNarozeni As Global.System.Data.DataColumn
        
        Private columnSkupina2019 As Global.System.Data.DataColumn
        
        Private columnSkupina2020 As Global.System.Data.DataColumn
        
        Private columnVekovaSkupina2019 As Global.System.Data.DataColumn
        
        Private columnVekovaSkupina2020 As Global.System.Data.DataColumn
        
        Private columnStavClenstvi2019 As Global.System.Data.DataColumn
        
        Private columnStavClenstvi2020 As Global.System.Data.DataColumn
        
        Private columnBrigadniVyuziti As Global.System.Data.DataColumn
        
        Private columnBrigadniOmezeni2019 As Global.System.Data.DataColumn
        
        Private columnBrigadniOmezeni2020 As Global.System.Data.DataColumn
        
        Private columnEmail As Global.System.Data.DataColumn
        
        Private columnTelefon As Global.System.Data.DataColumn
        
        Private columnMesto As Global.System.Data.DataColumn
        
        Private columnPlatceBrigad As Global.System.Data.DataColumn
        
        Private columnZena As Global.System.Data.DataColumn
        
        Private columnZnacka As Global.System.Data.DataColumn
        
        Private columnListekVydal As Global.System.Data.DataColumn
        
        Private columnListekCislo As Global.System.Data.DataColumn
        
        Private columnListekPlatnost As Global.System.Data.DataColumn
        
        Private columnZnamka2019 As Global.System.Data.DataColumn
        
        Private columnZnamka2020 As Global.System.Data.DataColumn
        
        Private columnUlice As Global.System.Data.DataColumn
        
        Private columnCP As Global.System.Data.DataColumn
        
        Private columnClenOdRoku As Global.System.Data.DataColumn
        
        Private columnPSC As Global.System.Data.DataColumn
        
        Private columnUpozorneni As Global.System.Data.DataColumn
        
        Private columnCasTitulPred As Global.System.Data.DataColumn
        
        Private columnCasTitulZa As Global.System.Data.DataColumn
        
        Private columnCasJmeno As Global.System.Data.DataColumn
        
        Private columnCasPrijmeni As Global.System.Data.DataColumn
        
        Private columnCasDatumNarozeni As Global.System.Data.DataColumn
        
        Private columnCasSkupina2019 As Global.System.Data.DataColumn
        
        Private columnCasSkupina2020 As Global.System.Data.DataColumn
        
        Private columnCasVekovaSkupina2019 As Global.System.Data.DataColumn
        
        Private columnCasVekovaSkupina2020 As Global.System.Data.DataColumn
        
        Private columnCasStavClenstvi2019 As Global.System.Data.DataColumn
        
        Private columnCasStavClenstvi2020 As Global.System.Data.DataColumn
        
        Private columnCasClenOdRoku As Global.System.Data.DataColumn
        
        Private columnCasBrigadniVyuziti As Global.System.Data.DataColumn
        
        Private columnCasBrigadniOmezeni2019 As Global.System.Data.DataColumn
        
        Private columnCasBrigadniOmezeni2020 As Global.System.Data.DataColumn
        
        Private columnCasEmail As Global.System.Data.DataColumn
        
        Private columnCasTelefon As Global.System.Data.DataColumn
        
        Private columnCasUlice As Global.System.Data.DataColumn
        
        Private columnCasCP As Global.System.Data.DataColumn
        
        Private columnCasMesto As Global.System.Data.DataColumn
        
        Private columnCasPSC As Global.System.Data.DataColumn
        
        Private columnCasPlatceBrigad As Global.System.Data.DataColumn
        
        Private columnCasZena As Global.System.Data.DataColumn
        
        Private columnCasZnacka As Global.System.Data.DataColumn
        
        Private columnCasListekVydal As Global.System.Data.DataColumn
        
        Private columnCasListekCislo As Global.System.Data.DataColumn
        
        Private columnCasListekPlatnost As Global.System.Data.DataColumn
        
        Private columnCasZnamka2019 As Global.System.Data.DataColumn
        
        Private columnCasZnamka2020 As Global.System.Data.DataColumn
        
        Private columnCasUpozorneni As Global.System.Data.DataColumn
        
        Private columnGDPR As Global.System.Data.DataColumn
        
        Private columnGDPRplus As Global.System.Data.DataColumn
        
        Private columnCasGDPR As Global.System.Data.DataColumn
        
        Private columnCasGDPRplus As Global.System.Data.DataColumn
        
        Private columnSkupina2021 As Global.System.Data.DataColumn
        
        Private columnSkupina2022 As Global.System.Data.DataColumn
        
        Private columnSkupina2023 As Global.System.Data.DataColumn
        
        Private columnSkupina2024 As Global.System.Data.DataColumn
        
        Private columnSkupina2025 As Global.System.Data.DataColumn
        
        Private columnVekovaSkupina2021 As Global.System.Data.DataColumn
        
        Private columnVekovaSkupina2022 As Global.System.Data.DataColumn
        
        Private columnVekovaSkupina2023 As Global.System.Data.DataColumn
        
        Private columnVekovaSkupina2024 As Global.System.Data.DataColumn
        
        Private columnVekovaSkupina2025 As Global.System.Data.DataColumn
        
        Private columnStavClenstvi2021 As Global.System.Data.DataColumn
        
        Private columnStavClenstvi2022 As Global.System.Data.DataColumn
        
        Private columnStavClenstvi2023 As Global.System.Data.DataColumn
        
        Private columnStavClenstvi2024 As Global.System.Data.DataColumn
        
        Private columnStavClenstvi2025 As Global.System.Data.DataColumn
        
        Private columnBrigadniOmezeni2021 As Global.System.Data.DataColumn
        
        Private columnBrigadniOmezeni2022 As Global.System.Data.DataColumn
        
        Private columnBrigadniOmezeni2023 As Global.System.Data.DataColumn
        
        Private columnBrigadniOmezeni2024 As Global.System.Data.DataColumn
        
        Private columnBrigadniOmezeni2025 As Global.System.Data.DataColumn
        
        Private columnZnamka2021 As Global.System.Data.DataColumn
        
        Private columnZnamka2022 As Global.System.Data.DataColumn
        
        Private columnZnamka2023 As Global.System.Data.DataColumn
        
        Private columnZnamka2024 As Global.System.Data.DataColumn
        
        Private columnZnamka2025 As Global.System.Data.DataColumn
        
        Private columnCasSkupina2021 As Global.System.Data.DataColumn
        
        Private columnCasSkupina2022 As Global.System.Data.DataColumn
        
        Private columnCasSkupina2023 As Global.System.Data.DataColumn
        
        Private columnCasSkupina2024 As Global.System.Data.DataColumn
        
        Private columnCasSkupina2025 As Global.System.Data.DataColumn
        
        Private columnCasVekovaSkupina2021 As Global.System.Data.DataColumn
        
        Private columnCasVekovaSkupina2022 As Global.System.Data.DataColumn
        
        Private columnCasVekovaSkupina2023 As Global.System.Data.DataColumn
        
        Private columnCasVekovaSkupina2024 As Global.System.Data.DataColumn
        
        Private columnCasVekovaSkupina2025 As Global.System.Data.DataColumn
        
        Private columnCasStavClenstvi2021 As Global.System.Data.DataColumn
        
        Private columnCasStavClenstvi2022 As Global.System.Data.DataColumn
        
        Private columnCasStavClenstvi2023 As Global.System.Data.DataColumn
        
        Private columnCasStavClenstvi2024 As Global.System.Data.DataColumn
        
        Private columnCasStavClenstvi2025 As Global.System.Data.DataColumn
        
        Private columnCasBrigadniOmezeni2021 As Global.System.Data.DataColumn
        
        Private columnCasBrigadniOmezeni2022 As Global.System.Data.DataColumn
        
        Private columnCasBrigadniOmezeni2023 As Global.System.Data.DataColumn
        
        Private columnCasBrigadniOmezeni2024 As Global.System.Data.DataColumn
        
        Private columnCasBrigadniOmezeni2025 As Global.System.Data.DataColumn
        
        Private columnCasZnamka2021 As Global.System.Data.DataColumn
        
        Private columnCasZnamka2022 As Global.System.Data.DataColumn
        
        Private columnCasZnamka2023 As Global.System.Data.DataColumn
        
        Private columnCasZnamka2024 As Global.System.Data.DataColumn
        
        Private columnCasZnamka2025 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnLegitimace = MyBase.Columns("Legitimace")
            Me.columnTitulPred = MyBase.Columns("TitulPred")
            Me.columnTitulZa = MyBase.Columns("TitulZa")
            Me.columnJmeno = MyBase.Columns("Jmeno")
            Me.columnPrijmeni = MyBase.Columns("Prijmeni")
            Me.columnDatumNarozeni = MyBase.Columns("DatumNarozeni")
            Me.columnSkupina2019 = MyBase.Columns("Skupina2019")
            Me.columnSkupina2020 = MyBase.Columns("Skupina2020")
            Me.columnVekovaSkupina2019 = MyBase.Columns("VekovaSkupina2019")
            Me.columnVekovaSkupina2020 = MyBase.Columns("VekovaSkupina2020")
            Me.columnStavClenstvi2019 = MyBase.Columns("StavClenstvi2019")
            Me.columnStavClenstvi2020 = MyBase.Columns("StavClenstvi2020")
            Me.columnBrigadniVyuziti = MyBase.Columns("BrigadniVyuziti")
            Me.columnBrigadniOmezeni2019 = MyBase.Columns("BrigadniOmezeni2019")
            Me.columnBrigadniOmezeni2020 = MyBase.Columns("BrigadniOmezeni2020")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnTelefon = MyBase.Columns("Telefon")
            Me.columnMesto = MyBase.Columns("Mesto")
            Me.columnPlatceBrigad = MyBase.Columns("PlatceBrigad")
            Me.columnZena = MyBase.Columns("Zena")
            Me.columnZnacka = MyBase.Columns("Znacka")
            Me.columnListekVydal = MyBase.Columns("ListekVydal")
            Me.columnListekCislo = MyBase.Columns("ListekCislo")
            Me.columnListekPlatnost = MyBase.Columns("ListekPlatnost")
            Me.columnZnamka2019 = MyBase.Columns("Znamka2019")
            Me.columnZnamka2020 = MyBase.Columns("Znamka2020")
            Me.columnUlice = MyBase.Columns("Ulice")
            Me.columnCP = MyBase.Columns("CP")
            Me.columnClenOdRoku = MyBase.Columns("ClenOdRoku")
            Me.columnPSC = MyBase.Columns("PSC")
            Me.columnUpozorneni = MyBase.Columns("Upozorneni")
            Me.columnCasTitulPred = MyBase.Columns("CasTitulPred")
            Me.columnCasTitulZa = MyBase.Columns("CasTitulZa")
            Me.columnCasJmeno = MyBase.Columns("CasJmeno")
            Me.columnCasPrijmeni = MyBase.Columns("CasPrijmeni")
            Me.columnCasDatumNarozeni = MyBase.Columns("CasDatumNarozeni")
            Me.columnCasSkupina2019 = MyBase.Columns("CasSkupina2019")
            Me.columnCasSkupina2020 = MyBase.Columns("CasSkupina2020")
            Me.columnCasVekovaSkupina2019 = MyBase.Columns("CasVekovaSkupina2019")
            Me.columnCasVekovaSkupina2020 = MyBase.Columns("CasVekovaSkupina2020")
            Me.columnCasStavClenstvi2019 = MyBase.Columns("CasStavClenstvi2019")
            Me.columnCasStavClenstvi2020 = MyBase.Columns("CasStavClenstvi2020")
            Me.columnCasClenOdRoku = MyBase.Columns("CasClenOdRoku")
            Me.columnCasBrigadniVyuziti = MyBase.Columns("CasBrigadniVyuziti")
            Me.columnCasBrigadniOmezeni2019 = MyBase.Columns("CasBrigadniOmezeni2019")
            Me.columnCasBrigadniOmezeni2020 = MyBase.Columns("CasBrigadniOmezeni2020")
            Me.columnCasEmail = MyBase.Columns("CasEmail")
            Me.columnCasTelefon = MyBase.Columns("CasTelefon")
            Me.columnCasUlice = MyBase.Columns("CasUlice")
            Me.columnCasCP = MyBase.Columns("CasCP")
            Me.columnCasMesto = MyBase.Columns("CasMesto")
            Me.columnCasPSC = MyBase.Columns("CasPSC")
            Me.columnCasPlatceBrigad = MyBase.Columns("CasPlatceBrigad")
            Me.columnCasZena = MyBase.Columns("CasZena")
            Me.columnCasZnacka = MyBase.Columns("CasZnacka")
            Me.columnCasListekVydal = MyBase.Columns("CasListekVydal")
            Me.columnCasListekCislo = MyBase.Columns("CasListekCislo")
            Me.columnCasListekPlatnost = MyBase.Columns("CasListekPlatnost")
            Me.columnCasZnamka2019 = MyBase.Columns("CasZnamka2019")
            Me.columnCasZnamka2020 = MyBase.Columns("CasZnamka2020")
            Me.columnCasUpozorneni = MyBase.Columns("CasUpozorneni")
            Me.columnGDPR = MyBase.Columns("GDPR")
            Me.columnGDPRplus = MyBase.Columns("GDPRplus")
            Me.columnCasGDPR = MyBase.Columns("CasGDPR")
            Me.columnCasGDPRplus = MyBase.Columns("CasGDPRplus")
            Me.columnSkupina2021 = MyBase.Columns("Skupina2021")
            Me.columnSkupina2022 = MyBase.Columns("Skupina2022")
            Me.columnSkupina2023 = MyBase.Columns("Skupina2023")
            Me.columnSkupina2024 = MyBase.Columns("Skupina2024")
            Me.columnSkupina2025 = MyBase.Columns("Skupina2025")
            Me.columnVekovaSkupina2021 = MyBase.Columns("VekovaSkupina2021")
            Me.columnVekovaSkupina2022 = MyBase.Columns("VekovaSkupina2022")
            Me.columnVekovaSkupina2023 = MyBase.Columns("VekovaSkupina2023")
            Me.columnVekovaSkupina2024 = MyBase.Columns("VekovaSkupina2024")
            Me.columnVekovaSkupina2025 = MyBase.Columns("VekovaSkupina2025")
            Me.columnStavClenstvi2021 = MyBase.Columns("StavClenstvi2021")
            Me.columnStavClenstvi2022 = MyBase.Columns("StavClenstvi2022")
            Me.columnStavClenstvi2023 = MyBase.Columns("StavClenstvi2023")
            Me.columnStavClenstvi2024 = MyBase.Columns("StavClenstvi2024")
            Me.columnStavClenstvi2025 = MyBase.Columns("StavClenstvi2025")
            Me.columnBrigadniOmezeni2021 = MyBase.Columns("BrigadniOmezeni2021")
            Me.columnBrigadniOmezeni2022 = MyBase.Columns("BrigadniOmezeni2022")
            Me.columnBrigadniOmezeni2023 = MyBase.Columns("BrigadniOmezeni2023")
            Me.columnBrigadniOmezeni2024 = MyBase.Columns("BrigadniOmezeni2024")
            Me.columnBrigadniOmezeni2025 = MyBase.Columns("BrigadniOmezeni2025")
            Me.columnZnamka2021 = MyBase.Columns("Znamka2021")
            Me.columnZnamka2022 = MyBase.Columns("Znamka2022")
            Me.columnZnamka2023 = MyBase.Columns("Znamka2023")
            Me.columnZnamka2024 = MyBase.Columns("Znamka2024")
            Me.columnZnamka2025 = MyBase.Columns("Znamka2025")
            Me.columnCasSkupina2021 = MyBase.Columns("CasSkupina2021")
            Me.columnCasSkupina2022 = MyBase.Columns("CasSkupina2022")
            Me.columnCasSkupina2023 = MyBase.Columns("CasSkupina2023")
            Me.columnCasSkupina2024 = MyBase.Columns("CasSkupina2024")
            Me.columnCasSkupina2025 = MyBase.Columns("CasSkupina2025")
            Me.columnCasVekovaSkupina2021 = MyBase.Columns("CasVekovaSkupina2021")
            Me.columnCasVekovaSkupina2022 = MyBase.Columns("CasVekovaSkupina2022")
            Me.columnCasVekovaSkupina2023 = MyBase.Columns("CasVekovaSkupina2023")
            Me.columnCasVekovaSkupina2024 = MyBase.Columns("CasVekovaSkupina2024")
            Me.columnCasVekovaSkupina2025 = MyBase.Columns("CasVekovaSkupina2025")
            Me.columnCasStavClenstvi2021 = MyBase.Columns("CasStavClenstvi2021")
            Me.columnCasStavClenstvi2022 = MyBase.Columns("CasStavClenstvi2022")
            Me.columnCasStavClenstvi2023 = MyBase.Columns("CasStavClenstvi2023")
            Me.columnCasStavClenstvi2024 = MyBase.Columns("CasStavClenstvi2024")
            Me.columnCasStavClenstvi2025 = MyBase.Columns("CasStavClenstvi2025")
            Me.columnCasBrigadniOmezeni2021 = MyBase.Columns("CasBrigadniOmezeni2021")
            Me.columnCasBrigadniOmezeni2022 = MyBase.Columns("CasBrigadniOmezeni2022")
            Me.columnCasBrigadniOmezeni2023 = MyBase.Columns("CasBrigadniOmezeni2023")
            Me.columnCasBrigadniOmezeni2024 = MyBase.Columns("CasBrigadniOmezeni2024")
            Me.columnCasBrigadniOmezeni2025 = MyBase.Columns("CasBrigadniOmezeni2025")
            Me.columnCasZnamka2021 = MyBase.Columns("CasZnamka2021")
            Me.columnCasZnamka2022 = MyBase.Columns("CasZnamka2022")
            Me.columnCasZnamka2023 = MyBase.Columns("CasZnamka2023")
            Me.columnCasZnamka2024 = MyBase.Columns("CasZnamka2024")
            Me.columnCasZnamka2025 = MyBase.Columns("CasZnamka2025")
        End Sub
        
    End Class
    
End Class
