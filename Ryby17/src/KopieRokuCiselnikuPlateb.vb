Imports System.Data.OleDb

''' <summary>
''' Copies the payment price list (CiselnikPlatby) of one year into another, usually last year's
''' list into the new working year. Items already in the target year are kept: when the target year
''' has rows, only the items whose text it lacks are added, and only after the user agrees.
''' </summary>
Public Class KopieRokuCiselnikuPlateb

    Private Sub KopieRokuCiselnikuPlateb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With DropDownList style, setting Text selects the matching year item.
        ComboBoxZRoku.Text = CStr(Letopocet - 1)
        ComboBoxDoRoku.Text = CStr(Letopocet)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim ZRoku As Integer = CInt(ComboBoxZRoku.Text)
        Dim DoRoku As Integer = CInt(ComboBoxDoRoku.Text)

        If ZRoku = DoRoku Then
            MsgBox("Rok, ze kterého se číselník plateb kopíruje, musí být jiný než rok, do kterého se kopíruje!")
            Exit Sub
        End If

        Dim Spojeni As New OleDbConnection
        Spojeni.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;" & "Data Source = " & AdresaDatabaze

        Dim AdapterZdroj As New OleDbDataAdapter("SELECT TextPopis, Castka, Pohyb FROM CiselnikPlatby WHERE PlatnostRok = ? ORDER BY TextPopis", Spojeni)
        AdapterZdroj.SelectCommand.Parameters.AddWithValue("PlatnostRok", ZRoku)
        Dim TabulkaZdroj As New DataTable
        AdapterZdroj.Fill(TabulkaZdroj)
        If TabulkaZdroj.Rows.Count = 0 Then
            MsgBox("Číselník plateb pro rok " & ZRoku & " je prázdný, není co kopírovat!")
            Exit Sub
        End If

        ' The target year's rows give the schema for the new rows and the texts already present.
        Dim AdapterCil As New OleDbDataAdapter("SELECT * FROM CiselnikPlatby WHERE PlatnostRok = ?", Spojeni)
        AdapterCil.SelectCommand.Parameters.AddWithValue("PlatnostRok", DoRoku)
        Dim DataSetCil As New DataSet
        AdapterCil.Fill(DataSetCil, "CiselnikPlatby")
        Dim PrikazyCil As New OleDbCommandBuilder(AdapterCil)
        Dim TabulkaCil As DataTable = DataSetCil.Tables("CiselnikPlatby")

        If TabulkaCil.Rows.Count > 0 Then
            If MsgBox("Číselník plateb pro rok " & DoRoku & " již obsahuje " & TabulkaCil.Rows.Count & " položek!" & vbCr &
                      "Mám do něj doplnit pouze ty položky z roku " & ZRoku & ", které v něm chybějí?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        Dim Pocet As Integer = 0
        For Each Zdroj As DataRow In TabulkaZdroj.Rows
            ' An item counts as present when the target year has the same text; its amount is then
            ' left as it is.
            Dim TextPolozky As String = Zdroj.Item("TextPopis").ToString
            If TabulkaCil.Select("TextPopis = '" & Replace(TextPolozky, "'", "''") & "'").Length = 0 Then
                Dim NovyRadek As DataRow = TabulkaCil.NewRow
                NovyRadek.Item("TextPopis") = Zdroj.Item("TextPopis")
                NovyRadek.Item("Castka") = Zdroj.Item("Castka")
                NovyRadek.Item("Pohyb") = Zdroj.Item("Pohyb")
                NovyRadek.Item("PlatnostRok") = DoRoku
                TabulkaCil.Rows.Add(NovyRadek)
                Pocet += 1
            End If
        Next

        Try
            AdapterCil.Update(DataSetCil, "CiselnikPlatby")
        Catch ex As Exception
            MsgBox("Nepodařilo se zkopírovat číselník plateb!" & vbCr & ex.ToString)
            Exit Sub
        End Try
        MsgBox("Do číselníku plateb pro rok " & DoRoku & " bylo zkopírováno " & Pocet & " položek.")

        ' The price list reads its rows only when it opens, so it is opened again (its own closing
        ' offers to save changes made there first).
        Me.Close()
        CiselnikPlateb.Close()
        CiselnikPlateb.Show()
    End Sub

End Class
