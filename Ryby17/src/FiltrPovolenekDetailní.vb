Imports System.Data.OleDb

''' <summary>
''' Detailed filter of the issued permits of Letopocet, opened from PovolenkyVydane ("Filtr -
''' detailní"): narrows the records by the data of the permit itself (beginning of the coupon
''' number, part of the holder's name, card number, issuer, member or guest permit, return of the
''' catch report). Builds SQLPovolenky and opens PovolenkyVydane again in record mode
''' (CisloSestavy = 0). Criteria left empty do not restrict.
''' </summary>
Public Class FiltrPovolenekDetailní

    Private Sub FiltrPovolenekDetailní_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Detailní filtr vydaných povolenek za rok " & Letopocet

        Dim Spoj As New OleDbConnection
        Spoj.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;" & "Data Source = " & AdresaDatabaze
        Dim PovolenkuVydal As New OleDbDataAdapter("SELECT PovolenkuVydal FROM CiselnikPovolenkuVydal", Spoj)
        Dim PovolenkyVydalSet As New DataTable
        PovolenkuVydal.Fill(PovolenkyVydalSet)

        ' "všichni" stands first and means no restriction by the issuer.
        ComboBoxVydal.Items.Clear()
        ComboBoxVydal.Items.Add("všichni")
        For i As Integer = 0 To PovolenkyVydalSet.Rows.Count - 1
            ComboBoxVydal.Items.Add(PovolenkyVydalSet.Rows(i)("PovolenkuVydal"))
        Next
        ComboBoxVydal.SelectedIndex = 0
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Legitimace As Long
        If Trim(TextBoxLegitimace.Text) <> "" Then
            Try
                Legitimace = CLng(TextBoxLegitimace.Text)
            Catch ex As Exception
                MsgBox("Číslo legitimace musí být číslo!")
                TextBoxLegitimace.Focus()
                Exit Sub
            End Try
        End If

        SQLPovolenky = "SELECT * FROM Povolenky WHERE Rok = " & Letopocet

        ' Free text is put into the SQL with its apostrophes doubled, as the other filters do.
        If Trim(TextBoxKupon.Text) <> "" Then
            ' InStr(...) = 1: the coupon starts with the digits typed, e.g. "611" for the MRS
            ' celorepublikové MP permits.
            SQLPovolenky = SQLPovolenky & " AND InStr(1, Kupon, '" & Replace(Trim(TextBoxKupon.Text), "'", "''") & "') = 1"
        End If
        If Trim(TextBoxDrzitel.Text) <> "" Then
            SQLPovolenky = SQLPovolenky & " AND InStr(1, Drzitel, '" & Replace(Trim(TextBoxDrzitel.Text), "'", "''") & "') > 0"
        End If
        If Trim(TextBoxLegitimace.Text) <> "" Then
            SQLPovolenky = SQLPovolenky & " AND Legitimace = " & Legitimace
        End If
        If ComboBoxVydal.SelectedIndex > 0 Then
            SQLPovolenky = SQLPovolenky & " AND PovolenkuVydal = '" & Replace(ComboBoxVydal.Text, "'", "''") & "'"
        End If

        If RadioButtonHost2.Checked Then
            SQLPovolenky = SQLPovolenky & " AND Host = False"
        End If
        If RadioButtonHost3.Checked Then
            SQLPovolenky = SQLPovolenky & " AND Host = True"
        End If

        If RadioButtonVracene2.Checked Then
            SQLPovolenky = SQLPovolenky & " AND Vraceno = True"
        End If
        If RadioButtonVracene3.Checked Then
            SQLPovolenky = SQLPovolenky & " AND Vraceno = False"
        End If

        If RadioButtonRadit1.Checked Then
            SQLPovolenky = SQLPovolenky & " ORDER BY Kupon"
        End If
        If RadioButtonRadit2.Checked Then
            SQLPovolenky = SQLPovolenky & " ORDER BY Drzitel, Kupon"
        End If
        If RadioButtonRadit3.Checked Then
            SQLPovolenky = SQLPovolenky & " ORDER BY DatumVydani, Kupon"
        End If

        CisloSestavy = 0
        Me.Close()
        PovolenkyVydane.Show()
    End Sub

End Class
