Imports System.Data.OleDb

''' <summary>
''' "Obsluha člena v síti": finds one member by card number (or by surname) and opens KartyClenu
''' over that card alone, so that a shared database is not read whole for each member served at the
''' counter. From the card the user goes on to Obsluha, and "Další v síti" comes back here.
''' </summary>
Public Class FiltrClenaSit

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub FiltrClenaSit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Obsluha člena v síti - " & Letopocet
        Dim spojeni As New OleDbConnection
        spojeni.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
        Dim daPrijmeni As New OleDbDataAdapter("SELECT DISTINCT Prijmeni FROM Cleni WHERE Prijmeni IS NOT NULL ORDER BY Prijmeni", spojeni)
        Dim dtPrijmeni As New DataTable
        daPrijmeni.Fill(dtPrijmeni)
        For i = 0 To dtPrijmeni.Rows.Count - 1
            ComboBoxPrijmeni.Items.Add(dtPrijmeni.Rows(i).Item("Prijmeni"))
        Next
    End Sub

    Private Sub FiltrClenaSit_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The card number box takes the barcode reader's input, which ends with Enter (AcceptButton).
        TextBoxLegitimace.Focus()
    End Sub

    ''' <summary>Number of Cleni rows for which the condition with one "?" holds for Hodnota.</summary>
    Private Function PocetKaret(Podminka As String, Hodnota As Object) As Integer
        Dim spojeni As New OleDbConnection
        spojeni.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0; Data Source = " & AdresaDatabaze
        Dim daKontrola As New OleDbDataAdapter("SELECT ID FROM Cleni WHERE " & Podminka, spojeni)
        daKontrola.SelectCommand.Parameters.AddWithValue("?", Hodnota)
        Dim dtKontrola As New DataTable
        daKontrola.Fill(dtKontrola)
        Return dtKontrola.Rows.Count
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Legitimace As Long
        ' The card number wins when both are filled in.
        If Trim(TextBoxLegitimace.Text) <> "" Then
            If Not Long.TryParse(Trim(TextBoxLegitimace.Text), Legitimace) Then
                MsgBox("Číslo legitimace musí být číslo!")
                TextBoxLegitimace.SelectAll()
                TextBoxLegitimace.Focus()
                Exit Sub
            End If
            If PocetKaret("Legitimace = ?", Legitimace) = 0 Then
                MsgBox("Hledané číslo legitimace nebylo nalezeno!")
                TextBoxLegitimace.Text = ""
                TextBoxLegitimace.Focus()
                Exit Sub
            End If
            SQLKartyClenu = "SELECT * FROM Cleni WHERE Legitimace = " & Legitimace
        ElseIf Trim(ComboBoxPrijmeni.Text) <> "" Then
            If PocetKaret("Prijmeni = ?", Trim(ComboBoxPrijmeni.Text)) = 0 Then
                MsgBox("Hledané příjmení nebylo nalezeno!")
                ComboBoxPrijmeni.Focus()
                Exit Sub
            End If
            ' Members sharing the surname all come onto the card, one per card.
            SQLKartyClenu = "SELECT * FROM Cleni WHERE Prijmeni = '" & Replace(Trim(ComboBoxPrijmeni.Text), "'", "''") & "' ORDER BY Jmeno, DatumNarozeni"
        Else
            MsgBox("Zadejte číslo legitimace nebo příjmení člena!")
            TextBoxLegitimace.Focus()
            Exit Sub
        End If

        Me.Close()
        ZobrazKartyClenu()
    End Sub
End Class
