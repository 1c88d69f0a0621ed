Option Strict Off
Option Explicit On

Namespace KartyClenuDataSetTableAdapters

    '''<summary>
    '''Reads table Cleni into KartyClenuDataSet.Cleni and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class CleniTableAdapter
        Inherits TableAdapterZaklad(Of KartyClenuDataSet.CleniDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, Legitimace, TitulPred, TitulZa, Jmeno, Prijmeni, DatumNarozeni, Skupina2019, Skupina2020, VekovaSkupina2019, VekovaSkupina2020, StavClenstvi2019, StavClenstvi2020, BrigadniVyuziti, BrigadniOmezeni2019, BrigadniOmezeni2020, Email, Telefon, Mesto, PlatceBrigad, Zena, Znacka, ListekVydal, ListekCislo, ListekPlatnost, Znamka2019, Znamka2020, Ulice, CP, ClenOdRoku, PSC, Upozorneni, CasTitulPred, CasTitulZa, CasJmeno, CasPrijmeni, CasDatumNarozeni, CasSkupina2019, CasSkupina2020, CasVekovaSkupina2019, CasVekovaSkupina2020, CasStavClenstvi2019, CasStavClenstvi2020, CasClenOdRoku, CasBrigadniVyuziti, CasBrigadniOmezeni2019, CasBrigadniOmezeni2020, CasEmail, CasTelefon, CasUlice, CasCP, CasMesto, CasPSC, CasPlatceBrigad, CasZena, CasZnacka, CasListekVydal, CasListekCislo, CasListekPlatnost, CasZnamka2019, CasZnamka2020, CasUpozorneni, GDPR, GDPRplus, CasGDPR, CasGDPRplus, Skupina2021, Skupina2022, Skupina2023, Skupina2024, Skupina2025, VekovaSkupina2021, VekovaSkupina2022, VekovaSkupina2023, VekovaSkupina2024, VekovaSkupina2025, StavClenstvi2021, StavClenstvi2022, StavClenstvi2023, StavClenstvi2024, StavClenstvi2025, BrigadniOmezeni2021, BrigadniOmezeni2022, BrigadniOmezeni2023, BrigadniOmezeni2024, BrigadniOmezeni2025, Znamka2021, Znamka2022, Znamka2023, Znamka2024, Znamka2025, CasSkupina2021, CasSkupina2022, CasSkupina2023, CasSkupina2024, CasSkupina2025, CasVekovaSkupina2021, CasVekovaSkupina2022, CasVekovaSkupina2023, CasVekovaSkupina2024, CasVekovaSkupina2025, CasStavClenstvi2021, CasStavClenstvi2022, CasStavClenstvi2023, CasStavClenstvi2024, CasStavClenstvi2025, CasBrigadniOmezeni2021, CasBrigadniOmezeni2022, CasBrigadniOmezeni2023, CasBrigadniOmezeni2024, CasBrigadniOmezeni2025, CasZnamka2021, CasZnamka2022, CasZnamka2023, CasZnamka2024, CasZnamka2025 FROM Cleni")
        End Sub
    End Class

    '''<summary>
    '''Reads table KarnaOpatreni into KartyClenuDataSet.KarnaOpatreni and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class KarnaOpatreniTableAdapter
        Inherits TableAdapterZaklad(Of KartyClenuDataSet.KarnaOpatreniDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, IDClena, Organ, Opatreni, Odklad, Datum, Duvod, PlatiDo FROM KarnaOpatreni")
        End Sub
    End Class

    '''<summary>
    '''Reads table Vyznamenani into KartyClenuDataSet.Vyznamenani and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class VyznamenaniTableAdapter
        Inherits TableAdapterZaklad(Of KartyClenuDataSet.VyznamenaniDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, IDClena, Vyznamenani, Datum, Duvod FROM Vyznamenani")
        End Sub
    End Class

    '''<summary>
    '''Reads table Poznamky into KartyClenuDataSet.Poznamky and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class PoznamkyTableAdapter
        Inherits TableAdapterZaklad(Of KartyClenuDataSet.PoznamkyDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, IDClena, Datum, Poznamka FROM Poznamky")
        End Sub
    End Class

    '''<summary>
    '''Reads table MimoradneUlovky into KartyClenuDataSet.MimoradneUlovky and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class MimoradneUlovkyTableAdapter
        Inherits TableAdapterZaklad(Of KartyClenuDataSet.MimoradneUlovkyDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, IDClena, Ryba, Hmotnost, Delka, Lovec, Revir, Datum FROM MimoradneUlovky")
        End Sub
    End Class

    '''<summary>
    '''Reads table Ulovky into KartyClenuDataSet.Ulovky and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class UlovkyTableAdapter
        Inherits TableAdapterZaklad(Of KartyClenuDataSet.UlovkyDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, Rok, IDClena, Kupon, Revir, Podrevir, Dochazky, KaprKS, LinKS, CejnKS, TloustKS, OkounKS, ParmaKS, OstroretkaKS, PodoustevKS, StikaKS, CandatKS, SumecKS, UhorKS, PObecnyKS, PDuhovyKS, LipanKS, SivenKS, BolenKS, MarenaKS, HlavatkaKS, AmurKS, TolstolobikKS, KarasKS, MnikKS, JesenKS, OstatniKS, CelkemKS, KaprKG, LinKG, CejnKG, TloustKG, OkounKG, ParmaKG, OstroretkaKG, PodoustevKG, StikaKG, CandatKG, SumecKG, UhorKG, PObecnyKG, PDuhovyKG, LipanKG, SivenKG, BolenKG, MarenaKG, HlavatkaKG, AmurKG, TolstolobikKG, KarasKG, MnikKG, JesenKG, OstatniKG, CelkemKG FROM Ulovky")
        End Sub
    End Class

    '''<summary>
    '''Reads table Brigady into KartyClenuDataSet.Brigady and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class BrigadyTableAdapter
        Inherits TableAdapterZaklad(Of KartyClenuDataSet.BrigadyDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, IDClena, Rok, Hodiny, Datum, FormaPlneni, Misto, Prace, Kontroloval FROM Brigady")
        End Sub
    End Class

    '''<summary>
    '''Reads table Povolenky into KartyClenuDataSet.Povolenky and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class PovolenkyTableAdapter
        Inherits TableAdapterZaklad(Of KartyClenuDataSet.PovolenkyDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, IDClena, Rok, Drzitel, Kupon, Legitimace, Adresa, DatumNarozeni, Vraceno, ListekCislo, ListekVydal, ListekPlatnost, PovolenkuVydal, ZMO, PlatnostOd, PlatnostDo, DatumVydani, Host FROM Povolenky")
        End Sub
    End Class

    '''<summary>
    '''Reads table Platby into KartyClenuDataSet.Platby and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class PlatbyTableAdapter
        Inherits TableAdapterZaklad(Of KartyClenuDataSet.PlatbyDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, IDClena, Rok, TextPopis, CastkaPrijem, CastkaVydej, Datum, PlatilPrevzal, Hotovost, Doklad, Pokladni FROM Platby")
        End Sub
    End Class

    '''<summary>
    '''The adapters of KartyClenuDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property CleniTableAdapter() As CleniTableAdapter

        Public Property KarnaOpatreniTableAdapter() As KarnaOpatreniTableAdapter

        Public Property VyznamenaniTableAdapter() As VyznamenaniTableAdapter

        Public Property PoznamkyTableAdapter() As PoznamkyTableAdapter

        Public Property MimoradneUlovkyTableAdapter() As MimoradneUlovkyTableAdapter

        Public Property UlovkyTableAdapter() As UlovkyTableAdapter

        Public Property BrigadyTableAdapter() As BrigadyTableAdapter

        Public Property PovolenkyTableAdapter() As PovolenkyTableAdapter

        Public Property PlatbyTableAdapter() As PlatbyTableAdapter
    End Class

End Namespace
