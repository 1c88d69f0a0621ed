''' <summary>
''' Builds a filter for exceptional catches from the chosen year, fish species and optional
''' fishing-ground number, then opens the form that uses it. The results go into the shared
''' variables SQLMimoradneUlovky, which holds the query text, and PopisSestavy, which holds the
''' report caption. The value of CisloSestavy decides which form is shown next.
''' </summary>
Public Class FiltrMimoradnychUlovku
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub FiltrMimoradnychUlovku_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComboBoxRok.Text = Letopocet
        ComboBoxRyba.Text = "všechny"
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' The always-true ID > 0 condition lets each optional filter below be appended with a
        ' plain " AND ".
        SQLMimoradneUlovky = "SELECT * FROM MimoradneUlovky WHERE ID > 0"

        PopisSestavy = "Sestava: "

        If ComboBoxRok.Text <> "všechny" Then
            SQLMimoradneUlovky = SQLMimoradneUlovky & " AND YEAR(Datum) = " & CInt(ComboBoxRok.Text)
            PopisSestavy = PopisSestavy & "za období " & ComboBoxRok.Text & ", "
        End If

        If ComboBoxRyba.Text <> "všechny" Then
            ' Apostrophes are doubled so a fish name containing one stays inside the SQL string
            ' literal.
            SQLMimoradneUlovky = SQLMimoradneUlovky & " AND Ryba = '" & Replace(ComboBoxRyba.Text, "'", "''") & "'"
            PopisSestavy = PopisSestavy & "druh ryby " & ComboBoxRyba.Text & ", "
        End If

        If CheckBox1.Checked Then
            Dim ciselko As Long
            Try
                ' Text that CInt cannot convert shows the message and exits, leaving this form
                ' open.
                ciselko = CInt(TextBox1.Text)
            Catch ex As Exception
                MsgBox("Chyba v údaji Číslo revíru!")
                Exit Sub
            End Try

            SQLMimoradneUlovky = SQLMimoradneUlovky & " AND Revir = " & CStr(ciselko)
            PopisSestavy = PopisSestavy & "uloveno na revíru " & CStr(ciselko)

        End If

        SQLMimoradneUlovky = SQLMimoradneUlovky & " ORDER BY Ryba, Hmotnost, Delka"
        Me.Close()
        ' Only the values 0 and 503 open a form; any other value just closes this one.
        If CisloSestavy = 0 Then My.Forms.MimoradneUlovky.Show()
        If CisloSestavy = 503 Then My.Forms.TiskoveSestavy.Show()


    End Sub
End Class
