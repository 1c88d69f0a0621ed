Imports Mono.Data.Sqlite

''' <summary>SQLite files for the tests: a new Data17.mdb from Data17.sql, and reads and writes by plain SQL.</summary>
Friend Module Databaze

    ''' <summary>A new empty folder for one test.</summary>
    Friend Function NovaSlozka() As String
        Dim cesta = IO.Path.Combine(IO.Path.GetTempPath(), "Ryby17Testy", Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(cesta)
        Return cesta
    End Function

    ''' <summary>A database as a new installation holds it, made from Data17.sql.</summary>
    Friend Function NovaData17(slozka As String) As String
        Dim cesta = IO.Path.Combine(slozka, "Data17.mdb")
        Proved(cesta, IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data17.sql")))
        Return cesta
    End Function

    ''' <summary>Runs SQL statements; "?" take the values in order.</summary>
    Friend Sub Proved(soubor As String, sql As String, ParamArray hodnoty() As Object)
        Using spojeni As New SqliteConnection("Data Source=" & soubor)
            spojeni.Open()
            Using prikaz = spojeni.CreateCommand()
                prikaz.CommandText = sql
                For Each v In hodnoty
                    prikaz.Parameters.Add(New SqliteParameter() With {.Value = v})
                Next
                prikaz.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The rows of a query, each as an array of its values.</summary>
    Friend Function Radky(soubor As String, sql As String, ParamArray hodnoty() As Object) As List(Of Object())
        Dim vysledek As New List(Of Object())
        Using spojeni As New SqliteConnection("Data Source=" & soubor)
            spojeni.Open()
            Using prikaz = spojeni.CreateCommand()
                prikaz.CommandText = sql
                For Each v In hodnoty
                    prikaz.Parameters.Add(New SqliteParameter() With {.Value = v})
                Next
                Using ctenar = prikaz.ExecuteReader()
                    While ctenar.Read()
                        Dim radek(ctenar.FieldCount - 1) As Object
                        For i = 0 To ctenar.FieldCount - 1
                            radek(i) = ctenar.GetValue(i)
                        Next
                        vysledek.Add(radek)
                    End While
                End Using
            End Using
        End Using
        Return vysledek
    End Function

    ''' <summary>The first value of a query.</summary>
    Friend Function Hodnota(soubor As String, sql As String, ParamArray hodnoty() As Object) As Object
        Return Radky(soubor, sql, hodnoty)(0)(0)
    End Function

End Module
