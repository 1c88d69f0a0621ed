<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class VlozitLovce
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.DataGridViewLovec = New System.Windows.Forms.DataGridView()
        Me.Legitimace = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Jmeno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prijmeni = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DatumNarozeni = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        CType(Me.DataGridViewLovec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewLovec
        '
        Me.DataGridViewLovec.AllowUserToAddRows = False
        Me.DataGridViewLovec.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewLovec.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Legitimace, Me.Jmeno, Me.Prijmeni, Me.DatumNarozeni})
        Me.DataGridViewLovec.Location = New System.Drawing.Point(13, 13)
        Me.DataGridViewLovec.Name = "DataGridViewLovec"
        Me.DataGridViewLovec.ReadOnly = True
        Me.DataGridViewLovec.Size = New System.Drawing.Size(620, 347)
        Me.DataGridViewLovec.TabIndex = 0
        '
        'Legitimace
        '
        Me.Legitimace.DataPropertyName = "Legitimace"
        Me.Legitimace.HeaderText = "Legitimace"
        Me.Legitimace.Name = "Legitimace"
        Me.Legitimace.ReadOnly = True
        '
        'Jmeno
        '
        Me.Jmeno.DataPropertyName = "Jmeno"
        Me.Jmeno.HeaderText = "Jméno"
        Me.Jmeno.Name = "Jmeno"
        Me.Jmeno.ReadOnly = True
        Me.Jmeno.Width = 160
        '
        'Prijmeni
        '
        Me.Prijmeni.DataPropertyName = "Prijmeni"
        Me.Prijmeni.HeaderText = "Příjmení"
        Me.Prijmeni.Name = "Prijmeni"
        Me.Prijmeni.ReadOnly = True
        Me.Prijmeni.Width = 180
        '
        'DatumNarozeni
        '
        Me.DatumNarozeni.DataPropertyName = "DatumNarozeni"
        Me.DatumNarozeni.HeaderText = "Dat.naroz."
        Me.DatumNarozeni.Name = "DatumNarozeni"
        Me.DatumNarozeni.ReadOnly = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 363)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(484, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Dvojklikem na řádek se jménem přenesete údaje osoby na formulář."
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(16, 389)
        Me.TextBox1.MaxLength = 33
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(307, 26)
        Me.TextBox1.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(329, 387)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(304, 30)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Vložit toto jméno hosta"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.Location = New System.Drawing.Point(16, 421)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(307, 30)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "Do kolonky Lovec vložit ""Lovec"""
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button3.Location = New System.Drawing.Point(329, 421)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(304, 30)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "Do kolonky Lovec vložit ""Host"""
        Me.Button3.UseVisualStyleBackColor = False
        '
        'VlozitLovce
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(645, 454)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DataGridViewLovec)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "VlozitLovce"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lovec"
        CType(Me.DataGridViewLovec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridViewLovec As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents Legitimace As DataGridViewTextBoxColumn
    Friend WithEvents Jmeno As DataGridViewTextBoxColumn
    Friend WithEvents Prijmeni As DataGridViewTextBoxColumn
    Friend WithEvents DatumNarozeni As DataGridViewTextBoxColumn
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
End Class
