Option Strict Off
Option Explicit On

Partial Public Class BrigadniZatezDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class NastaveniDataTable
        Inherits Global.System.Data.TypedTableBase(Of NastaveniRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnParametr1 = New Global.System.Data.DataColumn("Parametr1", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParametr1)
            Me.columnParametr2 = New Global.System.Data.DataColumn("Parametr2", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParametr2)
            Me.columnParametr3 = New Global.System.Data.DataColumn("Parametr3", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParametr3)
            Me.columnParametr4 = New Global.System.Data.DataColumn("Parametr4", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParametr4)
            Me.columnParametr5 = New Global.System.Data.DataColumn("Parametr5", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParametr5)
            Me.columnDruhPovolenky = New Global.System.Data.DataColumn("DruhPovolenky", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDruhPovolenky)
            Me.columnZadne2014 = New Global.System.Data.DataColumn("Zadne2014", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZadne2014)
            Me.columnInvalida2014 = New Global.System.Data.DataColumn("Invalida2014", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvalida2014)
            Me.columnZTP2014 = New Global.System.Data.DataColumn("ZTP2014", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZTP2014)
            Me.columnDuchodce2014 = New Global.System.Data.DataColumn("Duchodce2014", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDuchodce2014)
            Me.columnSponzor2014 = New Global.System.Data.DataColumn("Sponzor2014", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSponzor2014)
            Me.columnFunkcionar2014 = New Global.System.Data.DataColumn("Funkcionar2014", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFunkcionar2014)
            Me.columnDite2014 = New Global.System.Data.DataColumn("Dite2014", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDite2014)
            Me.columnZena2014 = New Global.System.Data.DataColumn("Zena2014", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZena2014)
            Me.columnDorost2014 = New Global.System.Data.DataColumn("Dorost2014", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDorost2014)
            Me.columnOsvobozen2014 = New Global.System.Data.DataColumn("Osvobozen2014", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOsvobozen2014)
            Me.columnZadne2015 = New Global.System.Data.DataColumn("Zadne2015", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZadne2015)
            Me.columnInvalida2015 = New Global.System.Data.DataColumn("Invalida2015", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvalida2015)
            Me.columnZTP2015 = New Global.System.Data.DataColumn("ZTP2015", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZTP2015)
            Me.columnDuchodce2015 = New Global.System.Data.DataColumn("Duchodce2015", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDuchodce2015)
            Me.columnSponzor2015 = New Global.System.Data.DataColumn("Sponzor2015", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSponzor2015)
            Me.columnFunkcionar2015 = New Global.System.Data.DataColumn("Funkcionar2015", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFunkcionar2015)
            Me.columnDite2015 = New Global.System.Data.DataColumn("Dite2015", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDite2015)
            Me.columnZena2015 = New Global.System.Data.DataColumn("Zena2015", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZena2015)
            Me.columnDorost2015 = New Global.System.Data.DataColumn("Dorost2015", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDorost2015)
            Me.columnOsvobozen2015 = New Global.System.Data.DataColumn("Osvobozen2015", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOsvobozen2015)
            Me.columnZadne2016 = New Global.System.Data.DataColumn("Zadne2016", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZadne2016)
            Me.columnInvalida2016 = New Global.System.Data.DataColumn("Invalida2016", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvalida2016)
            Me.columnZTP2016 = New Global.System.Data.DataColumn("ZTP2016", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZTP2016)
            Me.columnDuchodce2016 = New Global.System.Data.DataColumn("Duchodce2016", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDuchodce2016)
            Me.columnSponzor2016 = New Global.System.Data.DataColumn("Sponzor2016", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSponzor2016)
            Me.columnFunkcionar2016 = New Global.System.Data.DataColumn("Funkcionar2016", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFunkcionar2016)
            Me.columnDite2016 = New Global.System.Data.DataColumn("Dite2016", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDite2016)
            Me.columnZena2016 = New Global.System.Data.DataColumn("Zena2016", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZena2016)
            Me.columnDorost2016 = New Global.System.Data.DataColumn("Dorost2016", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDorost2016)
            Me.columnOsvobozen2016 = New Global.System.Data.DataColumn("Osvobozen2016", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOsvobozen2016)
            Me.columnZadne2017 = New Global.System.Data.DataColumn("Zadne2017", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZadne2017)
            Me.columnInvalida2017 = New Global.System.Data.DataColumn("Invalida2017", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvalida2017)
            Me.columnZTP2017 = New Global.System.Data.DataColumn("ZTP2017", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZTP2017)
            Me.columnDuchodce2017 = New Global.System.Data.DataColumn("Duchodce2017", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDuchodce2017)
            Me.columnSponzor2017 = New Global.System.Data.DataColumn("Sponzor2017", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSponzor2017)
            Me.columnFunkcionar2017 = New Global.System.Data.DataColumn("Funkcionar2017", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFunkcionar2017)
            Me.columnDite2017 = New Global.System.Data.DataColumn("Dite2017", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDite2017)
            Me.columnZena2017 = New Global.System.Data.DataColumn("Zena2017", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZena2017)
            Me.columnDorost2017 = New Global.System.Data.DataColumn("Dorost2017", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDorost2017)
            Me.columnOsvobozen2017 = New Global.System.Data.DataColumn("Osvobozen2017", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOsvobozen2017)
            Me.columnZadne2018 = New Global.System.Data.DataColumn("Zadne2018", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZadne2018)
            Me.columnInvalida2018 = New Global.System.Data.DataColumn("Invalida2018", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvalida2018)
            Me.columnZTP2018 = New Global.System.Data.DataColumn("ZTP2018", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZTP2018)
            Me.columnDuchodce2018 = New Global.System.Data.DataColumn("Duchodce2018", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDuchodce2018)
            Me.columnSponzor2018 = New Global.System.Data.DataColumn("Sponzor2018", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSponzor2018)
            Me.columnFunkcionar2018 = New Global.System.Data.DataColumn("Funkcionar2018", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFunkcionar2018)
            Me.columnDite2018 = New Global.System.Data.DataColumn("Dite2018", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDite2018)
            Me.columnZena2018 = New Global.System.Data.DataColumn("Zena2018", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZena2018)
            Me.columnDorost2018 = New Global.System.Data.DataColumn("Dorost2018", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDorost2018)
            Me.columnOsvobozen2018 = New Global.System.Data.DataColumn("Osvobozen2018", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOsvobozen2018)
            Me.columnZadne2019 = New Global.System.Data.DataColumn("Zadne2019", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZadne2019)
            Me.columnInvalida2019 = New Global.System.Data.DataColumn("Invalida2019", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvalida2019)
            Me.columnZTP2019 = New Global.System.Data.DataColumn("ZTP2019", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZTP2019)
            Me.columnDuchodce2019 = New Global.System.Data.DataColumn("Duchodce2019", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDuchodce2019)
            Me.columnSponzor2019 = New Global.System.Data.DataColumn("Sponzor2019", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSponzor2019)
            Me.columnFunkcionar2019 = New Global.System.Data.DataColumn("Funkcionar2019", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFunkcionar2019)
            Me.columnDite2019 = New Global.System.Data.DataColumn("Dite2019", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDite2019)
            Me.columnZena2019 = New Global.System.Data.DataColumn("Zena2019", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZena2019)
            Me.columnDorost2019 = New Global.System.Data.DataColumn("Dorost2019", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDorost2019)
            Me.columnOsvobozen2019 = New Global.System.Data.DataColumn("Osvobozen2019", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOsvobozen2019)
            Me.columnZadne2020 = New Global.System.Data.DataColumn("Zadne2020", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZadne2020)
            Me.columnInvalida2020 = New Global.System.Data.DataColumn("Invalida2020", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvalida2020)
            Me.columnZTP2020 = New Global.System.Data.DataColumn("ZTP2020", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZTP2020)
            Me.columnDuchodce2020 = New Global.System.Data.DataColumn("Duchodce2020", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDuchodce2020)
            Me.columnSponzor2020 = New Global.System.Data.DataColumn("Sponzor2020", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSponzor2020)
            Me.columnFunkcionar2020 = New Global.System.Data.DataColumn("Funkcionar2020", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFunkcionar2020)
            Me.columnDite2020 = New Global.System.Data.DataColumn("Dite2020", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDite2020)
            Me.columnZena2020 = New Global.System.Data.DataColumn("Zena2020", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZena2020)
            Me.columnDorost2020 = New Global.System.Data.DataColumn("Dorost2020", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDorost2020)
            Me.columnOsvobozen2020 = New Global.System.Data.DataColumn("Osvobozen2020", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOsvobozen2020)
            Me.columnZadne2021 = New Global.System.Data.DataColumn("Zadne2021", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZadne2021)
            Me.columnInvalida2021 = New Global.System.Data.DataColumn("Invalida2021", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvalida2021)
            Me.columnZTP2021 = New Global.System.Data.DataColumn("ZTP2021", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZTP2021)
            Me.columnDuchodce2021 = New Global.System.Data.DataColumn("Duchodce2021", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDuchodce2021)
            Me.columnSponzor2021 = New Global.System.Data.DataColumn("Sponzor2021", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSponzor2021)
            Me.columnFunkcionar2021 = New Global.System.Data.DataColumn("Funkcionar2021", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFunkcionar2021)
            Me.columnDite2021 = New Global.System.Data.DataColumn("Dite2021", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDite2021)
            Me.columnZena2021 = New Global.System.Data.DataColumn("Zena2021", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZena2021)
            Me.columnDorost2021 = New Global.System.Data.DataColumn("Dorost2021", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDorost2021)
            Me.columnOsvobozen2021 = New Global.System.Data.DataColumn("Osvobozen2021", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOsvobozen2021)
            Me.columnZadne2022 = New Global.System.Data.DataColumn("Zadne2022", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZadne2022)
            Me.columnInvalida2022 = New Global.System.Data.DataColumn("Invalida2022", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvalida2022)
            Me.columnZTP2022 = New Global.System.Data.DataColumn("ZTP2022", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZTP2022)
            Me.columnDuchodce2022 = New Global.System.Data.DataColumn("Duchodce2022", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDuchodce2022)
            Me.columnSponzor2022 = New Global.System.Data.DataColumn("Sponzor2022", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSponzor2022)
            Me.columnFunkcionar2022 = New Global.System.Data.DataColumn("Funkcionar2022", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFunkcionar2022)
            Me.columnDite2022 = New Global.System.Data.DataColumn("Dite2022", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDite2022)
            Me.columnZena2022 = New Global.System.Data.DataColumn("Zena2022", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZena2022)
            Me.columnDorost2022 = New Global.System.Data.DataColumn("Dorost2022", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDorost2022)
            Me.columnOsvobozen2022 = New Global.System.Data.DataColumn("Osvobozen2022", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOsvobozen2022)
            Me.columnZadne2023 = New Global.System.Data.DataColumn("Zadne2023", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZadne2023)
            Me.columnInvalida2023 = New Global.System.Data.DataColumn("Invalida2023", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvalida2023)
            Me.columnZTP2023 = New Global.System.Data.DataColumn("ZTP2023", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZTP2023)
            Me.columnDuchodce2023 = New Global.System.Data.DataColumn("Duchodce2023", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDuchodce2023)
            Me.columnSponzor2023 = New Global.System.Data.DataColumn("Sponzor2023", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSponzor2023)
            Me.columnFunkcionar2023 = New Global.System.Data.DataColumn("Funkcionar2023", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFunkcionar2023)
            Me.columnDite2023 = New Global.System.Data.DataColumn("Dite2023", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDite2023)
            Me.columnZena2023 = New Global.System.Data.DataColumn("Zena2023", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZena2023)
            Me.columnDorost2023 = New Global.System.Data.DataColumn("Dorost2023", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDorost2023)
            Me.columnOsvobozen2023 = New Global.System.Data.DataColumn("Osvobozen2023", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOsvobozen2023)
            Me.columnZadne2024 = New Global.System.Data.DataColumn("Zadne2024", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZadne2024)
            Me.columnInvalida2024 = New Global.System.Data.DataColumn("Invalida2024", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvalida2024)
            Me.columnZTP2024 = New Global.System.Data.DataColumn("ZTP2024", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZTP2024)
            Me.columnDuchodce2024 = New Global.System.Data.DataColumn("Duchodce2024", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDuchodce2024)
            Me.columnSponzor2024 = New Global.System.Data.DataColumn("Sponzor2024", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSponzor2024)
            Me.columnFunkcionar2024 = New Global.System.Data.DataColumn("Funkcionar2024", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFunkcionar2024)
            Me.columnDite2024 = New Global.System.Data.DataColumn("Dite2024", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDite2024)
            Me.columnZena2024 = New Global.System.Data.DataColumn("Zena2024", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZena2024)
            Me.columnDorost2024 = New Global.System.Data.DataColumn("Dorost2024", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDorost2024)
            Me.columnOsvobozen2024 = New Global.System.Data.DataColumn("Osvobozen2024", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOsvobozen2024)
            Me.columnZadne2025 = New Global.System.Data.DataColumn("Zadne2025", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZadne2025)
            Me.columnInvalida2025 = New Global.System.Data.DataColumn("Invalida2025", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvalida2025)
            Me.columnZTP2025 = New Global.System.Data.DataColumn("ZTP2025", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZTP2025)
            Me.columnDuchodce2025 = New Global.System.Data.DataColumn("Duchodce2025", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDuchodce2025)
            Me.columnSponzor2025 = New Global.System.Data.DataColumn("Sponzor2025", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSponzor2025)
            Me.columnFunkcionar2025 = New Global.System.Data.DataColumn("Funkcionar2025", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFunkcionar2025)
            Me.columnDite2025 = New Global.System.Data.DataColumn("Dite2025", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDite2025)
            Me.columnZena2025 = New Global.System.Data.DataColumn("Zena2025", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZena2025)
            Me.columnDorost2025 = New Global.System.Data.DataColumn("Dorost2025", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDorost2025)
            Me.columnOsvobozen2025 = New Global.System.Data.DataColumn("Osvobozen2025", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOsvobozen2025)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnDruhPovolenky.MaxLength = 12
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewNastaveniRow() As NastaveniRow
            Return CType(Me.NewRow,NastaveniRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New NastaveniRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(NastaveniRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.NastaveniRowChangedEvent) Is Nothing) Then
                RaiseEvent NastaveniRowChanged(Me, New NastaveniRowChangeEvent(CType(e.Row,NastaveniRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.NastaveniRowChangingEvent) Is Nothing) Then
                RaiseEvent NastaveniRowChanging(Me, New NastaveniRowChangeEvent(CType(e.Row,NastaveniRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.NastaveniRowDeletedEvent) Is Nothing) Then
                RaiseEvent NastaveniRowDeleted(Me, New NastaveniRowChangeEvent(CType(e.Row,NastaveniRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.NastaveniRowDeletingEvent) Is Nothing) Then
                RaiseEvent NastaveniRowDeleting(Me, New NastaveniRowChangeEvent(CType(e.Row,NastaveniRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemoveNastaveniRow(ByVal row As NastaveniRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As BrigadniZatezDataSet = New BrigadniZatezDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "NastaveniDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class NastaveniRow
        Inherits Global.System.Data.DataRow
        
        Private tableNastaveni As NastaveniDataTable
        
    End Class
    
End Class
