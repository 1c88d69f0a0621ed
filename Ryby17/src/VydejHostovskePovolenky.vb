' Defines the controls and lifetime of a Windows Forms window: labelled text boxes in group boxes,
' combo boxes paired with check boxes, validity-date, coupon, date and document fields, a set of
' buttons and a menu strip. The constructor builds the controls through InitializeComponent.
' Dispose releases the shared components container before the base form releases its own
' resources. Apart from the controls, the only state is one DataTable field.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VydejHostovskePovolenky
    Inherits System.Windows.Forms.Form

    'Požadováno Návrhářem Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so a handler written with a Handles clause for it is
    ''' attached automatically whenever the field is assigned, and detached when the field is
    ''' reassigned or set to Nothing.
    ''' </summary>
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Button20 As Button
    Friend WithEvents Button21 As Button
    Friend WithEvents Button23 As Button
    Friend WithEvents Button24 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents TextBoxPlatiDo2 As TextBox
    Friend WithEvents TextBoxPlatiDo1 As TextBox
    Friend WithEvents TextBoxPlatiOd2 As TextBox
    Friend WithEvents TextBoxPlatiOd1 As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents TextBoxKupon2 As TextBox
    Friend WithEvents TextBoxKupon1 As TextBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents ComboBoxText5 As ComboBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents ComboBoxText4 As ComboBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents ComboBoxText3 As ComboBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents ComboBoxText2 As ComboBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents ComboBoxText1 As ComboBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Button22 As Button
    Friend WithEvents Button19 As Button
    Friend WithEvents Label18 As Label
    Friend WithEvents TextBoxDatum As TextBox
    Friend WithEvents Button7 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents TextBoxDoklad As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents TextBoxVydej5 As TextBox
    Friend WithEvents TextBoxVydej4 As TextBox
    Friend WithEvents TextBoxVydej3 As TextBox
    Friend WithEvents TextBoxVydej2 As TextBox
    Friend WithEvents TextBoxVydej1 As TextBox
    Friend WithEvents TextBoxPrijem5 As TextBox
    Friend WithEvents TextBoxPrijem4 As TextBox
    Friend WithEvents TextBoxPrijem3 As TextBox
    Friend WithEvents TextBoxPrijem2 As TextBox
    Friend WithEvents TextBoxPrijem1 As TextBox
    Friend WithEvents Button9 As Button
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents NačístDržitelePovolenkyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZLetošníhoRokuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZMinuléhoRokuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CheckBoxPotisk As CheckBox
    Friend WithEvents Button10 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents SmažLístekToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LabelVydej As Label
    Friend WithEvents LabelPrijem As Label

    ''' <summary>
    ''' A class-level Dim makes this field Private; it stays Nothing until some code assigns a
    ''' table, so any read before then gets Nothing.
    ''' </summary>
    Dim DTCiselnikPlateb As DataTable

    ''' <summary>
    ''' InitializeComponent runs first, so code added after it can rely on the controls existing,
    ''' while code placed before it would find every control field still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method by default when Just My Code is
    ''' enabled.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if releasing the components
        ' container throws.
        Try
            ' Managed components are released only on an explicit Dispose call, where disposing is
            ' True; during finalization disposing is False and the container is left alone, as it
            ' also is when components is Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
