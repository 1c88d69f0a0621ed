''' <summary>
''' Turns the form's filter choices into a SQL query and a description line, stored in
''' SQLTiskClenoveRS and PopisSestavy, then sets CisloSestavy to 701, closes this form and shows
''' TiskoveSestavy.
''' </summary>
Public Class FiltrTiskClenoveRS
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The always-true "ID > 0" condition lets each filter below be appended as " AND ...".
        SQLTiskClenoveRS = "SELECT * From CiselnikRS WHERE ID > 0"
        PopisSestavy = ""

        If RadioButtonA1.Checked Then
            PopisSestavy = "Působnost: bez omezení"
        End If
        If RadioButtonA2.Checked Then
            SQLTiskClenoveRS = SQLTiskClenoveRS & " AND Pusobnost = 'místní'"
            PopisSestavy = "Působnost: místní"
        End If
        If RadioButtonA3.Checked Then
            SQLTiskClenoveRS = SQLTiskClenoveRS & " AND Pusobnost = 'krajská'"
            PopisSestavy = "Působnost: krajská"
        End If
        If CheckBox1.Checked Then
            ' Letopocet is inserted unquoted, so the year compares as a number: for 2024 this adds
            ' "AND PlatiOd <= 2024 AND PlatiDo >= 2024".
            SQLTiskClenoveRS = SQLTiskClenoveRS & " AND PlatiOd <= " & Letopocet & " AND PlatiDo >= " & Letopocet
            PopisSestavy = PopisSestavy & ", v roce " & Letopocet & " s platným odznakem RS"
        End If

        ' ORDER BY must follow every WHERE condition, so sorting is added last; with neither
        ' option checked, no order is set.
        If RadioButtonB1.Checked Then
            SQLTiskClenoveRS = SQLTiskClenoveRS & " ORDER BY JmenoRS"
        End If
        If RadioButtonB2.Checked Then
            SQLTiskClenoveRS = SQLTiskClenoveRS & " ORDER BY CisloRS"
        End If

        CisloSestavy = 701
        Me.Close()
        TiskoveSestavy.Show()
    End Sub
End Class
