Public Class FiltrCiselnikRS
    Private Sub FiltrCiselnikRS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CheckBox1.Text = "S platným odznakem v roce " & Letopocet
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' SELECT * keeps every column of the typed CiselnikRS table, which the code list saves back
        ' through its table adapter. "ID > 0" lets each filter below append " AND ...".
        SQLCiselnikRS = "SELECT * FROM CiselnikRS WHERE ID > 0"

        If RadioButtonA2.Checked Then
            SQLCiselnikRS = SQLCiselnikRS & " AND Pusobnost = 'místní'"
        End If
        If RadioButtonA3.Checked Then
            SQLCiselnikRS = SQLCiselnikRS & " AND Pusobnost = 'krajská'"
        End If
        If CheckBox1.Checked Then
            SQLCiselnikRS = SQLCiselnikRS & " AND PlatiOd <= " & Letopocet & " AND PlatiDo >= " & Letopocet
        End If

        If RadioButtonB1.Checked Then
            SQLCiselnikRS = SQLCiselnikRS & " ORDER BY JmenoRS"
        End If
        If RadioButtonB2.Checked Then
            SQLCiselnikRS = SQLCiselnikRS & " ORDER BY CisloRS"
        End If

        Me.Close()
        CiselnikRS.Show()
    End Sub
End Class
