Imports System.Data.OleDb

''' <summary>
''' GDPR "right to be erased" for the member on the open card (HledanaLegitimace, set by the card
''' when it moves). It explains what the erasure removes and what stays under the card number, then
''' hands over to the card's own delete path (navigator Delete: two confirmations, removal, the
''' reminder about backups, the offer to anonymise permits and extraordinary catches, and the save).
''' Once the card is gone from the database, the member's photo is deleted as well.
''' </summary>
Public Class BytVymazan

    ''' <summary>Tables whose rows belong to a member through IDClena, with their names for the user.</summary>
    Private ReadOnly Tabulky() As String = {"Brigady", "Povolenky", "Platby", "Ulovky", "KarnaOpatreni", "Vyznamenani", "Poznamky", "MimoradneUlovky"}
    Private ReadOnly NazvyTabulek() As String = {"Brigády", "Povolenky", "Platby", "Úlovky (výkazy)", "Kárná opatření", "Vyznamenání", "Poznámky", "Mimořádné úlovky"}

    Private Function Spojeni() As OleDbConnection
        Dim cn As New OleDbConnection
        cn.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
        Return cn
    End Function

    ''' <summary>
    ''' The member of the card as this window opened. HledanaLegitimace follows the card, which moves
    ''' to another member when this one's card is removed (to the one before, when it was the last).
    ''' </summary>
    Private Vymazavany As Long

    ''' <summary>The member's photo, where the card shows it from.</summary>
    Private Function AdresaFotografie() As String
        Return Mid(AdresaDatabaze, 1, Len(AdresaDatabaze) - 10) & "Foto\" & Vymazavany & ".jpg"
    End Function

    Private Function KartaVDatabazi() As DataTable
        Dim da As New OleDbDataAdapter("SELECT TitulPred, Jmeno, Prijmeni, TitulZa, DatumNarozeni FROM Cleni WHERE Legitimace = ?", Spojeni())
        da.SelectCommand.Parameters.AddWithValue("?", Vymazavany)
        Dim dt As New DataTable
        da.Fill(dt)
        Return dt
    End Function

    Private Sub BytVymazan_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' HledanaLegitimace keeps the last saved member when the card shows one not saved yet, so
        ' it must match the number on the card.
        Vymazavany = HledanaLegitimace
        Dim dtClen As DataTable = KartaVDatabazi()
        If KartyClenu.CisloLegitimaceLabel.Text <> HledanaLegitimace.ToString Or dtClen.Rows.Count = 0 Then
            LabelClen.Text = "Aktuální karta člena nemá dokončené založení (uložení), není co vymazat."
            LabelZaznamy.Text = ""
            Button1.Enabled = False
            Exit Sub
        End If

        Dim Clen As DataRow = dtClen.Rows(0)
        LabelClen.Text = HledanaLegitimace & " - " & Trim(Clen("TitulPred").ToString & " " & Clen("Jmeno").ToString & " " & Clen("Prijmeni").ToString)
        If Trim(Clen("TitulZa").ToString) <> "" Then LabelClen.Text = LabelClen.Text & ", " & Clen("TitulZa").ToString
        If Not IsDBNull(Clen("DatumNarozeni")) Then LabelClen.Text = LabelClen.Text & ", nar. " & CDate(Clen("DatumNarozeni")).ToShortDateString

        ' Count of the member's records in each table, shown one per line.
        LabelZaznamy.Text = ""
        For i = 0 To Tabulky.Length - 1
            Dim da As New OleDbDataAdapter("SELECT Count(*) AS Pocet FROM " & Tabulky(i) & " WHERE IDClena = ?", Spojeni())
            da.SelectCommand.Parameters.AddWithValue("?", HledanaLegitimace)
            Dim dt As New DataTable
            da.Fill(dt)
            LabelZaznamy.Text = LabelZaznamy.Text & NazvyTabulek(i) & ": " & dt.Rows(0)("Pocet").ToString & vbCrLf
        Next
        If System.IO.File.Exists(AdresaFotografie()) Then
            LabelZaznamy.Text = LabelZaznamy.Text & "Fotografie: ano"
        Else
            LabelZaznamy.Text = LabelZaznamy.Text & "Fotografie: ne"
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The card's delete path asks its own questions, so this window steps out of the way first.
        Me.Hide()
        KartyClenu.BindingNavigatorDeleteItem.PerformClick()
        ' The card is erased only when the user confirmed both questions and saved the cards; only
        ' then does the photo go too.
        If KartaVDatabazi().Rows.Count = 0 And System.IO.File.Exists(AdresaFotografie()) Then
            Try
                System.IO.File.Delete(AdresaFotografie())
                MsgBox("Fotografie člena byla odstraněna.")
            Catch ex As Exception
                MsgBox("Fotografii člena se nepodařilo odstranit!" & vbCrLf & ex.Message)
            End Try
        End If
        Me.Close()
    End Sub
End Class
