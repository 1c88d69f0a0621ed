<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExportBRIROZA
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelClenu = New System.Windows.Forms.Label()
        Me.LabelUlovky = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LabelKontrolyRS = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(116, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(169, 21)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Zbývá exportovat"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(21, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 23)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "počty členů"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(21, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(155, 23)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "úlovky a docházky"
        '
        'LabelClenu
        '
        Me.LabelClenu.Location = New System.Drawing.Point(176, 52)
        Me.LabelClenu.Name = "LabelClenu"
        Me.LabelClenu.Size = New System.Drawing.Size(109, 23)
        Me.LabelClenu.TabIndex = 26
        Me.LabelClenu.Text = "připraveno"
        Me.LabelClenu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelUlovky
        '
        Me.LabelUlovky.Location = New System.Drawing.Point(176, 32)
        Me.LabelUlovky.Name = "LabelUlovky"
        Me.LabelUlovky.Size = New System.Drawing.Size(109, 23)
        Me.LabelUlovky.TabIndex = 27
        Me.LabelUlovky.Text = "připraveno"
        Me.LabelUlovky.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(21, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(155, 23)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "kontroly RS"
        '
        'LabelKontrolyRS
        '
        Me.LabelKontrolyRS.Location = New System.Drawing.Point(176, 72)
        Me.LabelKontrolyRS.Name = "LabelKontrolyRS"
        Me.LabelKontrolyRS.Size = New System.Drawing.Size(109, 23)
        Me.LabelKontrolyRS.TabIndex = 32
        Me.LabelKontrolyRS.Text = "připraveno"
        Me.LabelKontrolyRS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ExportBRIROZA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(312, 107)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelKontrolyRS)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.LabelUlovky)
        Me.Controls.Add(Me.LabelClenu)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "ExportBRIROZA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export dat pro ÚS Ostrava"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents LabelClenu As Label
    Friend WithEvents LabelUlovky As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents LabelKontrolyRS As Label
End Class
