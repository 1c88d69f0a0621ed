' Designer-generated part of a Windows Forms form that holds its controls as fields and builds
' them in the constructor, then on disposal releases the designer's component container before the
' base Form cleanup runs.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class NoveUlovky
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Kupon_PovolenkyLabel As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents LabelDrzitel As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents PodrevirLabel As Label
    Friend WithEvents PodrevirTextBox As TextBox
    Friend WithEvents RevirLabel As Label
    Friend WithEvents RevirTextBox As TextBox
    Friend WithEvents DochazkyLabel As Label
    Friend WithEvents DochazkyTextBox As TextBox
    Friend WithEvents LabelKupon As Label
    Friend WithEvents LabelRevir As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents PrázdnýVýkazToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UložitADalšíVýkazBezRS As ToolStripMenuItem

    ''' <summary>
    ''' Every control field stays Nothing until InitializeComponent assigns it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, no managed components are released, and components may be
            ' Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed even if releasing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
