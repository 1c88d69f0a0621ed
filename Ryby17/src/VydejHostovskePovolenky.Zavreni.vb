' Closes this form when Button8 is clicked.
Option Explicit On
Option Infer Off
Imports System.Data.OleDb
Imports Microsoft.VisualBasic

Partial Public Class VydejHostovskePovolenky
    Inherits System.Windows.Forms.Form

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click

        ' FormClosing handlers can cancel this; a modeless form is then disposed.
        Me.Close()

    End Sub


End Class
