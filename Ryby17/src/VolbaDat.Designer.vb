<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VolbaDat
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
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.CheckBoxA14 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxA13 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxA12 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxA11 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxA10 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxA9 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxA8 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxA7 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxA6 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxA5 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxA4 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxA3 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxA1 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxA2 = New System.Windows.Forms.CheckBox()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.CheckBoxB11 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxB8 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxB10 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxB3 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxB4 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxB9 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxB2 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxB5 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxB6 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxB7 = New System.Windows.Forms.CheckBox()
		Me.CheckBoxB1 = New System.Windows.Forms.CheckBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Button1 = New System.Windows.Forms.Button()
		Me.Button2 = New System.Windows.Forms.Button()
		Me.CheckBoxB12 = New System.Windows.Forms.CheckBox()
		Me.GroupBox1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.SuspendLayout()
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.CheckBoxA14)
		Me.GroupBox1.Controls.Add(Me.CheckBoxA13)
		Me.GroupBox1.Controls.Add(Me.CheckBoxA12)
		Me.GroupBox1.Controls.Add(Me.CheckBoxA11)
		Me.GroupBox1.Controls.Add(Me.CheckBoxA10)
		Me.GroupBox1.Controls.Add(Me.CheckBoxA9)
		Me.GroupBox1.Controls.Add(Me.CheckBoxA8)
		Me.GroupBox1.Controls.Add(Me.CheckBoxA7)
		Me.GroupBox1.Controls.Add(Me.CheckBoxA6)
		Me.GroupBox1.Controls.Add(Me.CheckBoxA5)
		Me.GroupBox1.Controls.Add(Me.CheckBoxA4)
		Me.GroupBox1.Controls.Add(Me.CheckBoxA3)
		Me.GroupBox1.Controls.Add(Me.CheckBoxA1)
		Me.GroupBox1.Controls.Add(Me.CheckBoxA2)
		Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.GroupBox1.Location = New System.Drawing.Point(13, 99)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(246, 378)
		Me.GroupBox1.TabIndex = 1
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = " Data "
		'
		'CheckBoxA14
		'
		Me.CheckBoxA14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxA14.Location = New System.Drawing.Point(25, 345)
		Me.CheckBoxA14.Name = "CheckBoxA14"
		Me.CheckBoxA14.Size = New System.Drawing.Size(186, 24)
		Me.CheckBoxA14.TabIndex = 15
		Me.CheckBoxA14.Text = "Pošta"
		Me.CheckBoxA14.UseVisualStyleBackColor = True
		'
		'CheckBoxA13
		'
		Me.CheckBoxA13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxA13.Location = New System.Drawing.Point(25, 320)
		Me.CheckBoxA13.Name = "CheckBoxA13"
		Me.CheckBoxA13.Size = New System.Drawing.Size(186, 24)
		Me.CheckBoxA13.TabIndex = 14
		Me.CheckBoxA13.Text = "Platby"
		Me.CheckBoxA13.UseVisualStyleBackColor = True
		'
		'CheckBoxA12
		'
		Me.CheckBoxA12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxA12.Location = New System.Drawing.Point(25, 295)
		Me.CheckBoxA12.Name = "CheckBoxA12"
		Me.CheckBoxA12.Size = New System.Drawing.Size(186, 24)
		Me.CheckBoxA12.TabIndex = 13
		Me.CheckBoxA12.Text = "Zarybnění"
		Me.CheckBoxA12.UseVisualStyleBackColor = True
		'
		'CheckBoxA11
		'
		Me.CheckBoxA11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxA11.Location = New System.Drawing.Point(25, 270)
		Me.CheckBoxA11.Name = "CheckBoxA11"
		Me.CheckBoxA11.Size = New System.Drawing.Size(185, 24)
		Me.CheckBoxA11.TabIndex = 12
		Me.CheckBoxA11.Text = "Vyznamenání"
		Me.CheckBoxA11.UseVisualStyleBackColor = True
		'
		'CheckBoxA10
		'
		Me.CheckBoxA10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxA10.Location = New System.Drawing.Point(25, 245)
		Me.CheckBoxA10.Name = "CheckBoxA10"
		Me.CheckBoxA10.Size = New System.Drawing.Size(185, 24)
		Me.CheckBoxA10.TabIndex = 11
		Me.CheckBoxA10.Text = "Úlovky"
		Me.CheckBoxA10.UseVisualStyleBackColor = True
		'
		'CheckBoxA9
		'
		Me.CheckBoxA9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxA9.Location = New System.Drawing.Point(25, 220)
		Me.CheckBoxA9.Name = "CheckBoxA9"
		Me.CheckBoxA9.Size = New System.Drawing.Size(185, 24)
		Me.CheckBoxA9.TabIndex = 10
		Me.CheckBoxA9.Text = "Přestupky"
		Me.CheckBoxA9.UseVisualStyleBackColor = True
		'
		'CheckBoxA8
		'
		Me.CheckBoxA8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxA8.Location = New System.Drawing.Point(25, 195)
		Me.CheckBoxA8.Name = "CheckBoxA8"
		Me.CheckBoxA8.Size = New System.Drawing.Size(198, 24)
		Me.CheckBoxA8.TabIndex = 9
		Me.CheckBoxA8.Text = "Povolenky"
		Me.CheckBoxA8.UseVisualStyleBackColor = True
		'
		'CheckBoxA7
		'
		Me.CheckBoxA7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxA7.Location = New System.Drawing.Point(25, 170)
		Me.CheckBoxA7.Name = "CheckBoxA7"
		Me.CheckBoxA7.Size = New System.Drawing.Size(198, 24)
		Me.CheckBoxA7.TabIndex = 8
		Me.CheckBoxA7.Text = "Poznámky (karty členů)"
		Me.CheckBoxA7.UseVisualStyleBackColor = True
		'
		'CheckBoxA6
		'
		Me.CheckBoxA6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxA6.Location = New System.Drawing.Point(25, 145)
		Me.CheckBoxA6.Name = "CheckBoxA6"
		Me.CheckBoxA6.Size = New System.Drawing.Size(171, 24)
		Me.CheckBoxA6.TabIndex = 7
		Me.CheckBoxA6.Text = "Mimořádné úlovky"
		Me.CheckBoxA6.UseVisualStyleBackColor = True
		'
		'CheckBoxA5
		'
		Me.CheckBoxA5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxA5.Location = New System.Drawing.Point(25, 120)
		Me.CheckBoxA5.Name = "CheckBoxA5"
		Me.CheckBoxA5.Size = New System.Drawing.Size(171, 24)
		Me.CheckBoxA5.TabIndex = 6
		Me.CheckBoxA5.Text = "Majetek"
		Me.CheckBoxA5.UseVisualStyleBackColor = True
		'
		'CheckBoxA4
		'
		Me.CheckBoxA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxA4.Location = New System.Drawing.Point(25, 95)
		Me.CheckBoxA4.Name = "CheckBoxA4"
		Me.CheckBoxA4.Size = New System.Drawing.Size(171, 24)
		Me.CheckBoxA4.TabIndex = 5
		Me.CheckBoxA4.Text = "Kontroly ryb.stráže"
		Me.CheckBoxA4.UseVisualStyleBackColor = True
		'
		'CheckBoxA3
		'
		Me.CheckBoxA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxA3.Location = New System.Drawing.Point(25, 70)
		Me.CheckBoxA3.Name = "CheckBoxA3"
		Me.CheckBoxA3.Size = New System.Drawing.Size(171, 24)
		Me.CheckBoxA3.TabIndex = 4
		Me.CheckBoxA3.Text = "Kárná opatření"
		Me.CheckBoxA3.UseVisualStyleBackColor = True
		'
		'CheckBoxA1
		'
		Me.CheckBoxA1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxA1.Location = New System.Drawing.Point(25, 20)
		Me.CheckBoxA1.Name = "CheckBoxA1"
		Me.CheckBoxA1.Size = New System.Drawing.Size(171, 24)
		Me.CheckBoxA1.TabIndex = 3
		Me.CheckBoxA1.Text = "Karty členů"
		Me.CheckBoxA1.UseVisualStyleBackColor = True
		'
		'CheckBoxA2
		'
		Me.CheckBoxA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxA2.Location = New System.Drawing.Point(25, 45)
		Me.CheckBoxA2.Name = "CheckBoxA2"
		Me.CheckBoxA2.Size = New System.Drawing.Size(171, 24)
		Me.CheckBoxA2.TabIndex = 2
		Me.CheckBoxA2.Text = "Brigády"
		Me.CheckBoxA2.UseVisualStyleBackColor = True
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.CheckBoxB12)
		Me.GroupBox2.Controls.Add(Me.CheckBoxB11)
		Me.GroupBox2.Controls.Add(Me.CheckBoxB8)
		Me.GroupBox2.Controls.Add(Me.CheckBoxB10)
		Me.GroupBox2.Controls.Add(Me.CheckBoxB3)
		Me.GroupBox2.Controls.Add(Me.CheckBoxB4)
		Me.GroupBox2.Controls.Add(Me.CheckBoxB9)
		Me.GroupBox2.Controls.Add(Me.CheckBoxB2)
		Me.GroupBox2.Controls.Add(Me.CheckBoxB5)
		Me.GroupBox2.Controls.Add(Me.CheckBoxB6)
		Me.GroupBox2.Controls.Add(Me.CheckBoxB7)
		Me.GroupBox2.Controls.Add(Me.CheckBoxB1)
		Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.GroupBox2.Location = New System.Drawing.Point(265, 99)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(246, 333)
		Me.GroupBox2.TabIndex = 14
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = " Číselníky  "
		'
		'CheckBoxB11
		'
		Me.CheckBoxB11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxB11.Location = New System.Drawing.Point(24, 270)
		Me.CheckBoxB11.Name = "CheckBoxB11"
		Me.CheckBoxB11.Size = New System.Drawing.Size(185, 24)
		Me.CheckBoxB11.TabIndex = 25
		Me.CheckBoxB11.Text = "Úřady (Stát.ryb.lístky)"
		Me.CheckBoxB11.UseVisualStyleBackColor = True
		'
		'CheckBoxB8
		'
		Me.CheckBoxB8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxB8.Location = New System.Drawing.Point(25, 195)
		Me.CheckBoxB8.Name = "CheckBoxB8"
		Me.CheckBoxB8.Size = New System.Drawing.Size(185, 24)
		Me.CheckBoxB8.TabIndex = 22
		Me.CheckBoxB8.Text = "Členi rybářské stráže"
		Me.CheckBoxB8.UseVisualStyleBackColor = True
		'
		'CheckBoxB10
		'
		Me.CheckBoxB10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxB10.Location = New System.Drawing.Point(24, 245)
		Me.CheckBoxB10.Name = "CheckBoxB10"
		Me.CheckBoxB10.Size = New System.Drawing.Size(185, 24)
		Me.CheckBoxB10.TabIndex = 24
		Me.CheckBoxB10.Text = "Skupiny členů"
		Me.CheckBoxB10.UseVisualStyleBackColor = True
		'
		'CheckBoxB3
		'
		Me.CheckBoxB3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxB3.Location = New System.Drawing.Point(25, 70)
		Me.CheckBoxB3.Name = "CheckBoxB3"
		Me.CheckBoxB3.Size = New System.Drawing.Size(185, 24)
		Me.CheckBoxB3.TabIndex = 17
		Me.CheckBoxB3.Text = "Brigády - popis práce"
		Me.CheckBoxB3.UseVisualStyleBackColor = True
		'
		'CheckBoxB4
		'
		Me.CheckBoxB4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxB4.Location = New System.Drawing.Point(25, 95)
		Me.CheckBoxB4.Name = "CheckBoxB4"
		Me.CheckBoxB4.Size = New System.Drawing.Size(185, 24)
		Me.CheckBoxB4.TabIndex = 18
		Me.CheckBoxB4.Text = "Povolenku vydal"
		Me.CheckBoxB4.UseVisualStyleBackColor = True
		'
		'CheckBoxB9
		'
		Me.CheckBoxB9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxB9.Location = New System.Drawing.Point(25, 220)
		Me.CheckBoxB9.Name = "CheckBoxB9"
		Me.CheckBoxB9.Size = New System.Drawing.Size(185, 24)
		Me.CheckBoxB9.TabIndex = 23
		Me.CheckBoxB9.Text = "Platby"
		Me.CheckBoxB9.UseVisualStyleBackColor = True
		'
		'CheckBoxB2
		'
		Me.CheckBoxB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxB2.Location = New System.Drawing.Point(25, 45)
		Me.CheckBoxB2.Name = "CheckBoxB2"
		Me.CheckBoxB2.Size = New System.Drawing.Size(185, 24)
		Me.CheckBoxB2.TabIndex = 16
		Me.CheckBoxB2.Text = "Brigády - místo práce"
		Me.CheckBoxB2.UseVisualStyleBackColor = True
		'
		'CheckBoxB5
		'
		Me.CheckBoxB5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxB5.Location = New System.Drawing.Point(25, 120)
		Me.CheckBoxB5.Name = "CheckBoxB5"
		Me.CheckBoxB5.Size = New System.Drawing.Size(185, 24)
		Me.CheckBoxB5.TabIndex = 19
		Me.CheckBoxB5.Text = "Skupiny majetku"
		Me.CheckBoxB5.UseVisualStyleBackColor = True
		'
		'CheckBoxB6
		'
		Me.CheckBoxB6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxB6.Location = New System.Drawing.Point(25, 145)
		Me.CheckBoxB6.Name = "CheckBoxB6"
		Me.CheckBoxB6.Size = New System.Drawing.Size(185, 24)
		Me.CheckBoxB6.TabIndex = 20
		Me.CheckBoxB6.Text = "Odpovídá za majetek"
		Me.CheckBoxB6.UseVisualStyleBackColor = True
		'
		'CheckBoxB7
		'
		Me.CheckBoxB7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxB7.Location = New System.Drawing.Point(25, 170)
		Me.CheckBoxB7.Name = "CheckBoxB7"
		Me.CheckBoxB7.Size = New System.Drawing.Size(185, 24)
		Me.CheckBoxB7.TabIndex = 21
		Me.CheckBoxB7.Text = "Umístění majetku"
		Me.CheckBoxB7.UseVisualStyleBackColor = True
		'
		'CheckBoxB1
		'
		Me.CheckBoxB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxB1.Location = New System.Drawing.Point(25, 20)
		Me.CheckBoxB1.Name = "CheckBoxB1"
		Me.CheckBoxB1.Size = New System.Drawing.Size(185, 24)
		Me.CheckBoxB1.TabIndex = 15
		Me.CheckBoxB1.Text = "Brigády kontroloval"
		Me.CheckBoxB1.UseVisualStyleBackColor = True
		'
		'Label1
		'
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.Red
		Me.Label1.Location = New System.Drawing.Point(13, 7)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(498, 89)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "Nahrání dat - původní data zvolené skupiny dat budou nejprve nenávratně smazána a" & _
	" následně budou načtena veškerá data zvolené skupiny obsažená ve zvoleném souboru" & _
	" (databáze)..."
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Button1
		'
		Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.Button1.Location = New System.Drawing.Point(271, 445)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(116, 30)
		Me.Button1.TabIndex = 27
		Me.Button1.Text = "Pokračuj"
		Me.Button1.UseVisualStyleBackColor = False
		'
		'Button2
		'
		Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.Button2.Location = New System.Drawing.Point(393, 445)
		Me.Button2.Name = "Button2"
		Me.Button2.Size = New System.Drawing.Size(116, 30)
		Me.Button2.TabIndex = 28
		Me.Button2.Text = "Storno"
		Me.Button2.UseVisualStyleBackColor = False
		'
		'CheckBoxB12
		'
		Me.CheckBoxB12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.CheckBoxB12.Location = New System.Drawing.Point(24, 295)
		Me.CheckBoxB12.Name = "CheckBoxB12"
		Me.CheckBoxB12.Size = New System.Drawing.Size(185, 24)
		Me.CheckBoxB12.TabIndex = 26
		Me.CheckBoxB12.Text = "Zarybňovací plány"
		Me.CheckBoxB12.UseVisualStyleBackColor = True
		'
		'VolbaDat
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(527, 487)
		Me.Controls.Add(Me.Button2)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.GroupBox2)
		Me.Controls.Add(Me.GroupBox1)
		Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
		Me.Name = "VolbaDat"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Volba dat"
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents CheckBoxA6 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxA5 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxA4 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxA3 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxA1 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxA2 As System.Windows.Forms.CheckBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents CheckBoxB11 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxB8 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxB10 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxB3 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxB4 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxB9 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxB2 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxB5 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxB6 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxB7 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxB1 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxA11 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxA10 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxA9 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxA8 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxA7 As System.Windows.Forms.CheckBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Friend WithEvents Button2 As System.Windows.Forms.Button
	Friend WithEvents CheckBoxA12 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxA14 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxA13 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBoxB12 As System.Windows.Forms.CheckBox
End Class
