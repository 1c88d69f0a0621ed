''' <summary>
''' A data-entry form with ten rows, each taking a date, a district number and a member number, that
''' looks up each number's name in an Access database through OleDb and saves the filled rows to the
''' KontrolyRS table. Each row's TextChanged handlers check the typed text and write the resolved
''' value into a matching label. The label names are built from the text box name's row suffix. The
''' lookups share state: a handler sets CisloRevirku or CisloRS, calls NactiRevir or NactiRS, then
''' reads Revirek or JmenoRS. Saving checks the labels, not the boxes, and sets the shared
''' CisloChyby to 0 only on success, which both save buttons test.
''' </summary>
Public Class HromadnyZaznamKontrolRS

    ''' <summary>
    ''' Testik is only a target for CInt, so a failed conversion marks the date text as non-numeric.
    ''' </summary>
    Private Testik As Integer
    Private CisloRevirku, CisloRS As Long
    Private Revirek, JmenoRS As String

    Private Sub HromadnyZaznamKontrolRS_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' IDClenaUlovky shown here is later copied from this label into every saved row.
        LabelKupon.Text = CisloKuponuPovolenky
        LabelIDClena.Text = IDClenaUlovky

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        ' Once this form is closed, KuponPovolenky is shown again only when KlavesaUlovky is "4".
        Me.Close()
        If KlavesaUlovky = "4" Then
            KuponPovolenky.Show()
        End If

    End Sub

    Private Sub TextBoxDatum_TextChanged(sender As Object, e As EventArgs) Handles TextBoxDatum1.TextChanged, TextBoxDatum10.TextChanged, TextBoxDatum2.TextChanged, TextBoxDatum3.TextChanged, TextBoxDatum4.TextChanged, TextBoxDatum5.TextChanged, TextBoxDatum6.TextChanged, TextBoxDatum7.TextChanged, TextBoxDatum8.TextChanged, TextBoxDatum9.TextChanged

        Dim BoxText As TextBox = sender
        ' "TextBoxDatum" is 12 characters, so Substring(12) gives the row suffix; TextBoxDatum10
        ' pairs with LabelDatum10.
        Dim Lbl As Label = Controls.Find("LabelDatum" & BoxText.Name.Substring(12), True).SingleOrDefault

        Try
            ' Clearing the box on bad input raises TextChanged again with empty text, which blanks
            ' the label.
            Testik = CInt(BoxText.Text)
        Catch ex As Exception
            BoxText.Clear()
            Lbl.Text = ""
        End Try

        ' Four digits are read as two pairs. For "1503", the pairs 15 and 3 are joined with dots
        ' and the year Letopocet, then passed to CDate. A pair CDate rejects makes it throw, and
        ' the row is cleared.
        If Len(Trim(BoxText.Text)) = 4 Then
            Try
                Lbl.Text = CDate(CStr(CInt(Mid(BoxText.Text, 1, 2))) & "." & CStr(CInt(Mid(BoxText.Text, 3, 2))) & "." & CStr(Letopocet))
                ' A valid date moves the focus to the same row's district box.
                Controls.Find("TextBoxRevir" & BoxText.Name.Substring(12), True).SingleOrDefault.Focus()
            Catch ex As Exception
                BoxText.Clear()
                Lbl.Text = ""
            End Try
        Else
            Lbl.Text = ""
        End If

    End Sub

    Private Sub NactiRevir()

        Dim connection As New OleDb.OleDbConnection
        Dim stConnectionString As String
        Dim stSQL As String
        Dim sup As OleDb.OleDbDataAdapter
        Dim dt As DataTable

        stConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        stConnectionString = stConnectionString + "Data Source = " & AdresaDatabaze
        connection.ConnectionString = stConnectionString

        ' The number comes from CisloRevirku, which the caller must set first; the result goes
        ' back through Revirek.
        stSQL = "SELECT Nazev FROM CiselnikReviru WHERE Cislo = " & CStr(CisloRevirku)

        sup = New OleDb.OleDbDataAdapter(stSQL, connection)
        dt = New DataTable
        ' Fill opens and closes the connection itself.
        sup.Fill(dt)

        If dt.Rows.Count = 0 Then
            ' An unknown number still gives non-empty label text, so the save check treats the
            ' row's district as filled.
            Revirek = "není v záznamech"
        Else
            Revirek = dt.Rows(0).Item("Nazev")
        End If

    End Sub
    Private Sub TextBoxRevir_TextChanged(sender As Object, e As EventArgs) Handles TextBoxRevir1.TextChanged, TextBoxRevir10.TextChanged, TextBoxRevir2.TextChanged, TextBoxRevir3.TextChanged, TextBoxRevir4.TextChanged, TextBoxRevir5.TextChanged, TextBoxRevir6.TextChanged, TextBoxRevir7.TextChanged, TextBoxRevir8.TextChanged, TextBoxRevir9.TextChanged

        Dim BoxText As TextBox = sender
        ' "TextBoxRevir" is also 12 characters, so the same Substring(12) gives the row suffix.
        Dim Lbl As Label = Controls.Find("LabelRevir" & BoxText.Name.Substring(12), True).SingleOrDefault

        ' A lookup runs only at exactly six characters; any other length blanks the label.
        If Len(Trim(BoxText.Text)) = 6 Then

            ' Text not starting with "4" is cleared, so the CLng below throws and the catch leaves
            ' the label empty.
            If Mid(BoxText.Text, 1, 1) <> "4" Then
                BoxText.Clear()
            End If

            Try
                CisloRevirku = CLng(BoxText.Text)
                NactiRevir()
                Lbl.Text = Revirek
                ' After a lookup the focus moves to the same row's member box.
                Controls.Find("TextBoxClenRS" & BoxText.Name.Substring(12), True).SingleOrDefault.Focus()
            Catch ex As Exception
                BoxText.Clear()
                Lbl.Text = ""
            End Try

        Else
            Lbl.Text = ""
        End If

    End Sub

    Private Sub NactiRS()

        Dim connection As New OleDb.OleDbConnection
        Dim stConnectionString As String
        Dim stSQL As String
        Dim sup As OleDb.OleDbDataAdapter
        Dim dt As DataTable

        stConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        stConnectionString = stConnectionString + "Data Source = " & AdresaDatabaze
        connection.ConnectionString = stConnectionString

        ' Like NactiRevir, this reads CisloRS and writes JmenoRS, falling back to the same "not in
        ' records" text.
        stSQL = "SELECT JmenoRS FROM CiselnikRS WHERE CisloRS = " & CStr(CisloRS)

        sup = New OleDb.OleDbDataAdapter(stSQL, connection)
        dt = New DataTable
        sup.Fill(dt)

        If dt.Rows.Count = 0 Then
            JmenoRS = "není v záznamech"
        Else
            JmenoRS = dt.Rows(0).Item("JmenoRS")
        End If

    End Sub

    ''' <summary>
    ''' A non-numeric entry is cleared, which raises TextChanged again and ends with an empty label.
    ''' A numeric entry is looked up and its name shown.
    ''' </summary>
    Private Sub ZapisRS(BoxText As TextBox, Lbl As Label)

        Try
            CisloRS = CLng(BoxText.Text)
        Catch ex As Exception
            BoxText.Clear()
            Lbl.Text = ""
        End Try

        If BoxText.Text = "" Then
            Lbl.Text = ""
        Else
            NactiRS()
            Lbl.Text = JmenoRS
        End If

    End Sub

    Private Sub TextBoxClenRS1_TextChanged(sender As Object, e As EventArgs) Handles TextBoxClenRS1.TextChanged, TextBoxClenRS10.TextChanged, TextBoxClenRS2.TextChanged, TextBoxClenRS3.TextChanged, TextBoxClenRS4.TextChanged, TextBoxClenRS5.TextChanged, TextBoxClenRS6.TextChanged, TextBoxClenRS7.TextChanged, TextBoxClenRS8.TextChanged, TextBoxClenRS9.TextChanged

        Dim BoxText As TextBox
        Dim Lbl As Label

        BoxText = sender
        ' "TextBoxClenRS" is 13 characters, hence Substring(13); TextBoxClenRS7 maps to
        ' LabelClenRS7.
        Lbl = Controls.Find("LabelClenRS" & sender.name.ToString.Substring(13), True).SingleOrDefault

        ZapisRS(BoxText, Lbl)

    End Sub

    'Podle klavesy Enter nebo sipky smerem dolu nebo doprava přejde do dalšího policka - text boxu formulare definovaného v Tagu a podle šipky nahoru nebo vlevo přejde do předchozího políčka 
    Private Sub PohybFocusu(sender As Object, e As KeyEventArgs) Handles TextBoxClenRS1.KeyDown, TextBoxClenRS10.KeyDown, TextBoxClenRS2.KeyDown, TextBoxClenRS3.KeyDown, TextBoxClenRS4.KeyDown, TextBoxClenRS5.KeyDown, TextBoxClenRS6.KeyDown, TextBoxClenRS7.KeyDown, TextBoxClenRS8.KeyDown, TextBoxClenRS9.KeyDown, TextBoxDatum1.KeyDown, TextBoxDatum10.KeyDown, TextBoxDatum2.KeyDown, TextBoxDatum3.KeyDown, TextBoxDatum4.KeyDown, TextBoxDatum5.KeyDown, TextBoxDatum6.KeyDown, TextBoxDatum7.KeyDown, TextBoxDatum8.KeyDown, TextBoxDatum9.KeyDown, TextBoxRevir1.KeyDown, TextBoxRevir10.KeyDown, TextBoxRevir2.KeyDown, TextBoxRevir3.KeyDown, TextBoxRevir4.KeyDown, TextBoxRevir5.KeyDown, TextBoxRevir6.KeyDown, TextBoxRevir7.KeyDown, TextBoxRevir8.KeyDown, TextBoxRevir9.KeyDown

        ' Each box's Tag holds its position; the stepping below wraps between 10 and 39. Other
        ' keys leave the position unchanged, so focus stays on the same box.
        Dim ControlFocuses As Integer = CType(sender, Control).Tag

        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
            ' Going forward from 39 wraps to 10; going back from 10 wraps to 39.
            If ControlFocuses = 39 Then
                ControlFocuses = 10
            Else
                ControlFocuses = ControlFocuses + 1
            End If
        End If

        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
            If ControlFocuses = 10 Then
                ControlFocuses = 39
            Else
                ControlFocuses = ControlFocuses - 1
            End If
        End If

        ' The target is the one control in GroupBox2 whose Tag equals the new position.
        GroupBox2.Controls.OfType(Of Control).SingleOrDefault(Function(XX) XX.Tag = ControlFocuses).Focus()

        ' Only the five navigation keys are marked handled; all other keys keep their normal
        ' behaviour.
        e.Handled = e.KeyCode = Keys.Return Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up

    End Sub

    Private Sub UlozitKontroly()

        Dim RSKontrol As OleDb.OleDbDataAdapter
        Dim DataS As DataSet
        Dim DataObject As DataRow
        Dim CB As OleDb.OleDbCommandBuilder
        Dim ConnX As New OleDb.OleDbConnection
        Dim stConnX, stSQL As String
        Dim Cislo As Short
        Dim DatumZadan As Boolean

        ' CisloChyby starts at 1, so a validation exit or a failed update leaves it non-zero and
        ' the buttons neither close nor clear the form.
        CisloChyby = 1
        stConnX = "PROVIDER=Microsoft.Jet.OLEDB.4.0;"
        stConnX = stConnX & "Data Source = " & AdresaDatabaze
        ConnX.ConnectionString = stConnX
        ' Loading the year's rows gives the adapter a schema, and the command builder derives the
        ' INSERT from it. Only new rows are added, so Update only inserts.
        stSQL = "SELECT * FROM KontrolyRS WHERE Rok =" & Letopocet
        RSKontrol = New OleDb.OleDbDataAdapter(stSQL, ConnX)
        DataS = New DataSet
        RSKontrol.Fill(DataS, "KontrolyRS")
        CB = New OleDb.OleDbCommandBuilder(RSKontrol)

        For Cislo = 1 To 10

            If (Controls.Find("LabelDatum" & Cislo.ToString, True).SingleOrDefault.Text <> "") Then
                DatumZadan = True
            Else
                DatumZadan = False
            End If

            ' A row passes only if its district and member labels are both filled exactly when its
            ' date is. For example, a date and district with an empty member label makes the
            ' second Xor true; the whole save stops and nothing is written.
            If ((Controls.Find("LabelRevir" & Cislo.ToString, True).SingleOrDefault.Text <> "") Xor DatumZadan) Or
            ((Controls.Find("LabelClenRS" & Cislo.ToString, True).SingleOrDefault.Text <> "") Xor DatumZadan) Then
                MsgBox("Není řádně vyplněn " & CStr(Cislo) & ". řádek záznamu kontroly RS!")
                Exit Sub
            End If

        Next Cislo

        For Cislo = 1 To 10

            If Controls.Find("LabelDatum" & Cislo.ToString, True).SingleOrDefault.Text <> "" Then
                DataObject = DataS.Tables("KontrolyRS").NewRow
                ' The member and district are saved as typed in the boxes, while Datum takes the
                ' date text produced by CDate in the label.
                DataObject("CisloRS") = Controls.Find("TextBoxClenRS" & Cislo.ToString, True).SingleOrDefault.Text
                DataObject("Rok") = Letopocet
                DataObject("Datum") = Controls.Find("LabelDatum" & Cislo.ToString, True).SingleOrDefault.Text
                DataObject("Revir") = Controls.Find("TextBoxRevir" & Cislo.ToString, True).SingleOrDefault.Text
                DataObject("IDClena") = LabelIDClena.Text
                DataS.Tables("KontrolyRS").Rows.Add(DataObject)
            End If

        Next Cislo

        Try
            ' All added rows go out in one Update; on an exception CisloChyby stays 1.
            RSKontrol.Update(DataS, "KontrolyRS")
            CisloChyby = 0
        Catch ex As Exception
            MsgBox("Nepodařilo se uložit některý záznam kontroly RS!" & vbCr & ex.ToString)
        End Try

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        UlozitKontroly()
        If CisloChyby = 0 Then
            Me.Close()
            If KlavesaUlovky = "4" Then
                KuponPovolenky.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This saves the rows and, on success, resets the form for another batch instead of closing
    ''' it.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        UlozitKontroly()

        If CisloChyby = 0 Then

            For Each BoxText As TextBox In GroupBox2.Controls.OfType(Of TextBox)()
                ' Clearing the boxes fires their TextChanged handlers, which blank the date and
                ' district labels; the member labels are also reset directly below.
                BoxText.Clear()
            Next

            TextBoxDatum1.Focus()

            LabelClenRS1.Text = ""
            LabelClenRS2.Text = ""
            LabelClenRS3.Text = ""
            LabelClenRS4.Text = ""
            LabelClenRS5.Text = ""
            LabelClenRS6.Text = ""
            LabelClenRS7.Text = ""
            LabelClenRS8.Text = ""
            LabelClenRS9.Text = ""
            LabelClenRS10.Text = ""

        End If

    End Sub

End Class
