Imports Ryby17

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The start and the end of the program: update check, licence, connecting, login, the working year, exit.</summary>
Public Class StartTests
    Inherits TestProgramu

    <Fact>
    Public Sub Start_BezLicenceBeziJakoDemoAHlasiNeuspesnouAktualizaci()
        Using obsluha = Pripoj()
            Assert.StartsWith("Nepodařilo se zjistit, zda na internetu existuje novější verze programu.", obsluha.Zpravy(0))
            Assert.Equal("Demoverzi lze testovat pouze v rámci roku 2019!", obsluha.Zpravy(1))
        End Using
        Assert.Equal(2019, MaxLetopocet)
        Assert.Equal(10, LicencePocetClenuMO)
        Assert.True(Formulare.Hlavni.Visible)
        Assert.Equal("Držitel licence: Demoverze, číslo MO: 0", Formulare.Hlavni.lblLicence.Text)
        Assert.Equal(Databaze, Formulare.Hlavni.lblDatabaze.Text)
    End Sub

    <Fact>
    Public Sub Hlavni_PracovniRokDrziMezeDemoverze()
        Pripoj().Dispose()
        Dim hlavni = Formulare.Hlavni
        Assert.Equal("2019", hlavni.lblLetopocet.Text)
        hlavni.Button2.PerformClick()
        Assert.Equal(2019, Letopocet)
        Assert.False(hlavni.Button2.Visible)
        hlavni.Button1.PerformClick()
        Assert.Equal(2019, Letopocet)
        Assert.False(hlavni.Button1.Visible)
        Assert.True(hlavni.Button2.Visible)
    End Sub

End Class
