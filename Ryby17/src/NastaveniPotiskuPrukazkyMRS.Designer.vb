<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NastaveniPotiskuPrukazkyMRS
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
        Me.TxtClenMO_Y = New System.Windows.Forms.TextBox()
        Me.TxtClenMO_X = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtCisloMO_Y = New System.Windows.Forms.TextBox()
        Me.TxtCisloMO_X = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtClenOdRoku_Y = New System.Windows.Forms.TextBox()
        Me.TxtAdresa_Y = New System.Windows.Forms.TextBox()
        Me.TxtJmeno_Y = New System.Windows.Forms.TextBox()
        Me.TxtDatumNarozeni_Y = New System.Windows.Forms.TextBox()
        Me.TxtCisloLegitimace_Y = New System.Windows.Forms.TextBox()
        Me.TxtClenOdRoku_X = New System.Windows.Forms.TextBox()
        Me.TxtAdresa_X = New System.Windows.Forms.TextBox()
        Me.TxtJmeno_X = New System.Windows.Forms.TextBox()
        Me.TxtDatumNarozeni_X = New System.Windows.Forms.TextBox()
        Me.TxtCisloLegitimace_X = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LabelInfo = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TxtClenMO_Y
        '
        Me.TxtClenMO_Y.Location = New System.Drawing.Point(327, 219)
        Me.TxtClenMO_Y.MaxLength = 5
        Me.TxtClenMO_Y.Name = "TxtClenMO_Y"
        Me.TxtClenMO_Y.Size = New System.Drawing.Size(100, 26)
        Me.TxtClenMO_Y.TabIndex = 23
        Me.TxtClenMO_Y.Tag = "23"
        '
        'TxtClenMO_X
        '
        Me.TxtClenMO_X.Location = New System.Drawing.Point(208, 219)
        Me.TxtClenMO_X.MaxLength = 5
        Me.TxtClenMO_X.Name = "TxtClenMO_X"
        Me.TxtClenMO_X.Size = New System.Drawing.Size(100, 26)
        Me.TxtClenMO_X.TabIndex = 22
        Me.TxtClenMO_X.Tag = "22"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(34, 223)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(160, 20)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Člen MO"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCisloMO_Y
        '
        Me.TxtCisloMO_Y.Location = New System.Drawing.Point(327, 57)
        Me.TxtCisloMO_Y.MaxLength = 5
        Me.TxtCisloMO_Y.Name = "TxtCisloMO_Y"
        Me.TxtCisloMO_Y.Size = New System.Drawing.Size(100, 26)
        Me.TxtCisloMO_Y.TabIndex = 5
        Me.TxtCisloMO_Y.Tag = "11"
        '
        'TxtCisloMO_X
        '
        Me.TxtCisloMO_X.Location = New System.Drawing.Point(208, 57)
        Me.TxtCisloMO_X.MaxLength = 5
        Me.TxtCisloMO_X.Name = "TxtCisloMO_X"
        Me.TxtCisloMO_X.Size = New System.Drawing.Size(100, 26)
        Me.TxtCisloMO_X.TabIndex = 4
        Me.TxtCisloMO_X.Tag = "10"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(34, 59)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(160, 20)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Číslo MO"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtClenOdRoku_Y
        '
        Me.TxtClenOdRoku_Y.Location = New System.Drawing.Point(327, 192)
        Me.TxtClenOdRoku_Y.MaxLength = 5
        Me.TxtClenOdRoku_Y.Name = "TxtClenOdRoku_Y"
        Me.TxtClenOdRoku_Y.Size = New System.Drawing.Size(100, 26)
        Me.TxtClenOdRoku_Y.TabIndex = 20
        Me.TxtClenOdRoku_Y.Tag = "21"
        '
        'TxtAdresa_Y
        '
        Me.TxtAdresa_Y.Location = New System.Drawing.Point(327, 165)
        Me.TxtAdresa_Y.MaxLength = 5
        Me.TxtAdresa_Y.Name = "TxtAdresa_Y"
        Me.TxtAdresa_Y.Size = New System.Drawing.Size(100, 26)
        Me.TxtAdresa_Y.TabIndex = 17
        Me.TxtAdresa_Y.Tag = "19"
        '
        'TxtJmeno_Y
        '
        Me.TxtJmeno_Y.Location = New System.Drawing.Point(327, 138)
        Me.TxtJmeno_Y.MaxLength = 5
        Me.TxtJmeno_Y.Name = "TxtJmeno_Y"
        Me.TxtJmeno_Y.Size = New System.Drawing.Size(100, 26)
        Me.TxtJmeno_Y.TabIndex = 14
        Me.TxtJmeno_Y.Tag = "17"
        '
        'TxtDatumNarozeni_Y
        '
        Me.TxtDatumNarozeni_Y.Location = New System.Drawing.Point(327, 111)
        Me.TxtDatumNarozeni_Y.MaxLength = 5
        Me.TxtDatumNarozeni_Y.Name = "TxtDatumNarozeni_Y"
        Me.TxtDatumNarozeni_Y.Size = New System.Drawing.Size(100, 26)
        Me.TxtDatumNarozeni_Y.TabIndex = 11
        Me.TxtDatumNarozeni_Y.Tag = "15"
        '
        'TxtCisloLegitimace_Y
        '
        Me.TxtCisloLegitimace_Y.Location = New System.Drawing.Point(327, 84)
        Me.TxtCisloLegitimace_Y.MaxLength = 5
        Me.TxtCisloLegitimace_Y.Name = "TxtCisloLegitimace_Y"
        Me.TxtCisloLegitimace_Y.Size = New System.Drawing.Size(100, 26)
        Me.TxtCisloLegitimace_Y.TabIndex = 8
        Me.TxtCisloLegitimace_Y.Tag = "13"
        '
        'TxtClenOdRoku_X
        '
        Me.TxtClenOdRoku_X.Location = New System.Drawing.Point(208, 192)
        Me.TxtClenOdRoku_X.MaxLength = 5
        Me.TxtClenOdRoku_X.Name = "TxtClenOdRoku_X"
        Me.TxtClenOdRoku_X.Size = New System.Drawing.Size(100, 26)
        Me.TxtClenOdRoku_X.TabIndex = 19
        Me.TxtClenOdRoku_X.Tag = "20"
        '
        'TxtAdresa_X
        '
        Me.TxtAdresa_X.Location = New System.Drawing.Point(208, 165)
        Me.TxtAdresa_X.MaxLength = 5
        Me.TxtAdresa_X.Name = "TxtAdresa_X"
        Me.TxtAdresa_X.Size = New System.Drawing.Size(100, 26)
        Me.TxtAdresa_X.TabIndex = 16
        Me.TxtAdresa_X.Tag = "18"
        '
        'TxtJmeno_X
        '
        Me.TxtJmeno_X.Location = New System.Drawing.Point(208, 138)
        Me.TxtJmeno_X.MaxLength = 5
        Me.TxtJmeno_X.Name = "TxtJmeno_X"
        Me.TxtJmeno_X.Size = New System.Drawing.Size(100, 26)
        Me.TxtJmeno_X.TabIndex = 13
        Me.TxtJmeno_X.Tag = "16"
        '
        'TxtDatumNarozeni_X
        '
        Me.TxtDatumNarozeni_X.Location = New System.Drawing.Point(208, 111)
        Me.TxtDatumNarozeni_X.MaxLength = 5
        Me.TxtDatumNarozeni_X.Name = "TxtDatumNarozeni_X"
        Me.TxtDatumNarozeni_X.Size = New System.Drawing.Size(100, 26)
        Me.TxtDatumNarozeni_X.TabIndex = 10
        Me.TxtDatumNarozeni_X.Tag = "14"
        '
        'TxtCisloLegitimace_X
        '
        Me.TxtCisloLegitimace_X.Location = New System.Drawing.Point(208, 84)
        Me.TxtCisloLegitimace_X.MaxLength = 5
        Me.TxtCisloLegitimace_X.Name = "TxtCisloLegitimace_X"
        Me.TxtCisloLegitimace_X.Size = New System.Drawing.Size(100, 26)
        Me.TxtCisloLegitimace_X.TabIndex = 7
        Me.TxtCisloLegitimace_X.Tag = "12"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.Location = New System.Drawing.Point(319, 353)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(151, 32)
        Me.Button2.TabIndex = 26
        Me.Button2.Text = "Storno"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(16, 353)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(151, 32)
        Me.Button1.TabIndex = 25
        Me.Button1.Text = "Uložit nastavení"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'LabelInfo
        '
        Me.LabelInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelInfo.Location = New System.Drawing.Point(16, 252)
        Me.LabelInfo.Name = "LabelInfo"
        Me.LabelInfo.Size = New System.Drawing.Size(454, 91)
        Me.LabelInfo.TabIndex = 24
        Me.LabelInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(34, 194)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(160, 20)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Člen od roku"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(34, 167)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(160, 20)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Adresa"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(34, 140)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(160, 20)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Jméno"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(34, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 20)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Datum narození"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(34, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Číslo legitimace"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(327, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 44)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Svislá pozice"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(208, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 44)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Vodorovná pozice"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(38, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(156, 44)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Tištěná kolonka"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NastaveniPotiskuPrukazkyMRS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(489, 393)
        Me.Controls.Add(Me.TxtClenMO_Y)
        Me.Controls.Add(Me.TxtClenMO_X)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TxtCisloMO_Y)
        Me.Controls.Add(Me.TxtCisloMO_X)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TxtClenOdRoku_Y)
        Me.Controls.Add(Me.TxtAdresa_Y)
        Me.Controls.Add(Me.TxtJmeno_Y)
        Me.Controls.Add(Me.TxtDatumNarozeni_Y)
        Me.Controls.Add(Me.TxtCisloLegitimace_Y)
        Me.Controls.Add(Me.TxtClenOdRoku_X)
        Me.Controls.Add(Me.TxtAdresa_X)
        Me.Controls.Add(Me.TxtJmeno_X)
        Me.Controls.Add(Me.TxtDatumNarozeni_X)
        Me.Controls.Add(Me.TxtCisloLegitimace_X)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LabelInfo)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "NastaveniPotiskuPrukazkyMRS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nastavení potisku průkazu MRS"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TxtClenMO_Y As System.Windows.Forms.TextBox
    Friend WithEvents TxtClenMO_X As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtCisloMO_Y As System.Windows.Forms.TextBox
    Friend WithEvents TxtCisloMO_X As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtClenOdRoku_Y As System.Windows.Forms.TextBox
    Friend WithEvents TxtAdresa_Y As System.Windows.Forms.TextBox
    Friend WithEvents TxtJmeno_Y As System.Windows.Forms.TextBox
    Friend WithEvents TxtDatumNarozeni_Y As System.Windows.Forms.TextBox
    Friend WithEvents TxtCisloLegitimace_Y As System.Windows.Forms.TextBox
    Friend WithEvents TxtClenOdRoku_X As System.Windows.Forms.TextBox
    Friend WithEvents TxtAdresa_X As System.Windows.Forms.TextBox
    Friend WithEvents TxtJmeno_X As System.Windows.Forms.TextBox
    Friend WithEvents TxtDatumNarozeni_X As System.Windows.Forms.TextBox
    Friend WithEvents TxtCisloLegitimace_X As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LabelInfo As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
