' Declares a Windows Forms window class whose control fields are all marked WithEvents, so Handles
' clauses in the partial class can bind to their events. The constructor runs InitializeComponent
' before anything else. The Dispose override releases the components container only on an explicit
' dispose and then always hands over to the base Form. A single DataTable field sits alongside the
' controls.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Obsluha
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from any code in the same assembly, and WithEvents
    ''' means assigning a new instance to a field moves its Handles bindings to that instance.
    ''' </summary>
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents LabelClen As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Button14 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Button17 As Button
    Friend WithEvents Button18 As Button
    Friend WithEvents Button20 As Button
    Friend WithEvents Button21 As Button
    Friend WithEvents Button23 As Button
    Friend WithEvents Button24 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents TextBoxDatum As TextBox
    Friend WithEvents TextBoxPlatiDo4 As TextBox
    Friend WithEvents TextBoxPlatiDo3 As TextBox
    Friend WithEvents TextBoxPlatiDo2 As TextBox
    Friend WithEvents TextBoxPlatiDo1 As TextBox
    Friend WithEvents TextBoxPlatiOd4 As TextBox
    Friend WithEvents TextBoxPlatiOd3 As TextBox
    Friend WithEvents TextBoxPlatiOd2 As TextBox
    Friend WithEvents TextBoxPlatiOd1 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBoxKupon4 As TextBox
    Friend WithEvents TextBoxKupon3 As TextBox
    Friend WithEvents TextBoxKupon2 As TextBox
    Friend WithEvents TextBoxKupon1 As TextBox
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents TextBoxBrigady1 As TextBox
    Friend WithEvents LabelRokBrigadLetos As Label
    Friend WithEvents LabelRokBrigadLoni As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents LabelZnamka As Label
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Button26 As Button
    Friend WithEvents LabelVydej As Label
    Friend WithEvents LabelPrijem As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Button30 As Button
    Friend WithEvents LabelPovolenky As Label
    Friend WithEvents LabelBrigady As Label

    ''' <summary>
    ''' Dim at class level makes this field private; it holds Nothing until something assigns it, so
    ''' code reading it must allow for that.
    ''' </summary>
    Dim DTCiselnikPlateb As DataTable

    ''' <summary>
    ''' The control fields are usable only after InitializeComponent returns, so any setup added to
    ''' this constructor has to come after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is False on the finalizer path, where managed objects such as components
            ' must not be touched, and components may be Nothing when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base Form's cleanup still runs if disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
