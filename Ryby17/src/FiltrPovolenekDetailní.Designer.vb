<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FiltrPovolenekDetailní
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxKupon = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxDrzitel = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxLegitimace = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBoxVydal = New System.Windows.Forms.ComboBox()
        Me.GroupBoxHost = New System.Windows.Forms.GroupBox()
        Me.RadioButtonHost1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonHost2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonHost3 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxVracene = New System.Windows.Forms.GroupBox()
        Me.RadioButtonVracene1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonVracene2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonVracene3 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxRazeni = New System.Windows.Forms.GroupBox()
        Me.RadioButtonRadit1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRadit2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRadit3 = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxHost.SuspendLayout()
        Me.GroupBoxVracene.SuspendLayout()
        Me.GroupBoxRazeni.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TextBoxKupon)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TextBoxDrzitel)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TextBoxLegitimace)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ComboBoxVydal)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(460, 170)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Vybrat povolenky podle údajů "
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(180, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Číslo kuponu začíná"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxKupon
        '
        Me.TextBoxKupon.Location = New System.Drawing.Point(196, 28)
        Me.TextBoxKupon.MaxLength = 12
        Me.TextBoxKupon.Name = "TextBoxKupon"
        Me.TextBoxKupon.Size = New System.Drawing.Size(254, 26)
        Me.TextBoxKupon.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(180, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Držitel (část jména)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxDrzitel
        '
        Me.TextBoxDrzitel.Location = New System.Drawing.Point(196, 63)
        Me.TextBoxDrzitel.MaxLength = 80
        Me.TextBoxDrzitel.Name = "TextBoxDrzitel"
        Me.TextBoxDrzitel.Size = New System.Drawing.Size(254, 26)
        Me.TextBoxDrzitel.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(180, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Číslo legitimace"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxLegitimace
        '
        Me.TextBoxLegitimace.Location = New System.Drawing.Point(196, 98)
        Me.TextBoxLegitimace.MaxLength = 10
        Me.TextBoxLegitimace.Name = "TextBoxLegitimace"
        Me.TextBoxLegitimace.Size = New System.Drawing.Size(254, 26)
        Me.TextBoxLegitimace.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(180, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Povolenku vydal"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxVydal
        '
        Me.ComboBoxVydal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxVydal.FormattingEnabled = True
        Me.ComboBoxVydal.Location = New System.Drawing.Point(196, 133)
        Me.ComboBoxVydal.Name = "ComboBoxVydal"
        Me.ComboBoxVydal.Size = New System.Drawing.Size(254, 28)
        Me.ComboBoxVydal.TabIndex = 7
        '
        'GroupBoxHost
        '
        Me.GroupBoxHost.Controls.Add(Me.RadioButtonHost1)
        Me.GroupBoxHost.Controls.Add(Me.RadioButtonHost2)
        Me.GroupBoxHost.Controls.Add(Me.RadioButtonHost3)
        Me.GroupBoxHost.Location = New System.Drawing.Point(12, 188)
        Me.GroupBoxHost.Name = "GroupBoxHost"
        Me.GroupBoxHost.Size = New System.Drawing.Size(150, 120)
        Me.GroupBoxHost.TabIndex = 1
        Me.GroupBoxHost.TabStop = False
        Me.GroupBoxHost.Text = " Povolenky "
        '
        'RadioButtonHost1
        '
        Me.RadioButtonHost1.Checked = True
        Me.RadioButtonHost1.Location = New System.Drawing.Point(10, 26)
        Me.RadioButtonHost1.Name = "RadioButtonHost1"
        Me.RadioButtonHost1.Size = New System.Drawing.Size(132, 24)
        Me.RadioButtonHost1.TabIndex = 0
        Me.RadioButtonHost1.TabStop = True
        Me.RadioButtonHost1.Text = "Všechny"
        Me.RadioButtonHost1.UseVisualStyleBackColor = True
        '
        'RadioButtonHost2
        '
        Me.RadioButtonHost2.Location = New System.Drawing.Point(10, 56)
        Me.RadioButtonHost2.Name = "RadioButtonHost2"
        Me.RadioButtonHost2.Size = New System.Drawing.Size(132, 24)
        Me.RadioButtonHost2.TabIndex = 1
        Me.RadioButtonHost2.Text = "Členské"
        Me.RadioButtonHost2.UseVisualStyleBackColor = True
        '
        'RadioButtonHost3
        '
        Me.RadioButtonHost3.Location = New System.Drawing.Point(10, 86)
        Me.RadioButtonHost3.Name = "RadioButtonHost3"
        Me.RadioButtonHost3.Size = New System.Drawing.Size(132, 24)
        Me.RadioButtonHost3.TabIndex = 2
        Me.RadioButtonHost3.Text = "Hostovské"
        Me.RadioButtonHost3.UseVisualStyleBackColor = True
        '
        'GroupBoxVracene
        '
        Me.GroupBoxVracene.Controls.Add(Me.RadioButtonVracene1)
        Me.GroupBoxVracene.Controls.Add(Me.RadioButtonVracene2)
        Me.GroupBoxVracene.Controls.Add(Me.RadioButtonVracene3)
        Me.GroupBoxVracene.Location = New System.Drawing.Point(167, 188)
        Me.GroupBoxVracene.Name = "GroupBoxVracene"
        Me.GroupBoxVracene.Size = New System.Drawing.Size(150, 120)
        Me.GroupBoxVracene.TabIndex = 2
        Me.GroupBoxVracene.TabStop = False
        Me.GroupBoxVracene.Text = " Výkaz úlovků "
        '
        'RadioButtonVracene1
        '
        Me.RadioButtonVracene1.Checked = True
        Me.RadioButtonVracene1.Location = New System.Drawing.Point(10, 26)
        Me.RadioButtonVracene1.Name = "RadioButtonVracene1"
        Me.RadioButtonVracene1.Size = New System.Drawing.Size(132, 24)
        Me.RadioButtonVracene1.TabIndex = 0
        Me.RadioButtonVracene1.TabStop = True
        Me.RadioButtonVracene1.Text = "Všechny"
        Me.RadioButtonVracene1.UseVisualStyleBackColor = True
        '
        'RadioButtonVracene2
        '
        Me.RadioButtonVracene2.Location = New System.Drawing.Point(10, 56)
        Me.RadioButtonVracene2.Name = "RadioButtonVracene2"
        Me.RadioButtonVracene2.Size = New System.Drawing.Size(132, 24)
        Me.RadioButtonVracene2.TabIndex = 1
        Me.RadioButtonVracene2.Text = "Vrácené"
        Me.RadioButtonVracene2.UseVisualStyleBackColor = True
        '
        'RadioButtonVracene3
        '
        Me.RadioButtonVracene3.Location = New System.Drawing.Point(10, 86)
        Me.RadioButtonVracene3.Name = "RadioButtonVracene3"
        Me.RadioButtonVracene3.Size = New System.Drawing.Size(132, 24)
        Me.RadioButtonVracene3.TabIndex = 2
        Me.RadioButtonVracene3.Text = "Nevrácené"
        Me.RadioButtonVracene3.UseVisualStyleBackColor = True
        '
        'GroupBoxRazeni
        '
        Me.GroupBoxRazeni.Controls.Add(Me.RadioButtonRadit1)
        Me.GroupBoxRazeni.Controls.Add(Me.RadioButtonRadit2)
        Me.GroupBoxRazeni.Controls.Add(Me.RadioButtonRadit3)
        Me.GroupBoxRazeni.Location = New System.Drawing.Point(322, 188)
        Me.GroupBoxRazeni.Name = "GroupBoxRazeni"
        Me.GroupBoxRazeni.Size = New System.Drawing.Size(150, 120)
        Me.GroupBoxRazeni.TabIndex = 3
        Me.GroupBoxRazeni.TabStop = False
        Me.GroupBoxRazeni.Text = " Seřadit podle "
        '
        'RadioButtonRadit1
        '
        Me.RadioButtonRadit1.Checked = True
        Me.RadioButtonRadit1.Location = New System.Drawing.Point(10, 26)
        Me.RadioButtonRadit1.Name = "RadioButtonRadit1"
        Me.RadioButtonRadit1.Size = New System.Drawing.Size(132, 24)
        Me.RadioButtonRadit1.TabIndex = 0
        Me.RadioButtonRadit1.TabStop = True
        Me.RadioButtonRadit1.Text = "Kuponu"
        Me.RadioButtonRadit1.UseVisualStyleBackColor = True
        '
        'RadioButtonRadit2
        '
        Me.RadioButtonRadit2.Location = New System.Drawing.Point(10, 56)
        Me.RadioButtonRadit2.Name = "RadioButtonRadit2"
        Me.RadioButtonRadit2.Size = New System.Drawing.Size(132, 24)
        Me.RadioButtonRadit2.TabIndex = 1
        Me.RadioButtonRadit2.Text = "Držitele"
        Me.RadioButtonRadit2.UseVisualStyleBackColor = True
        '
        'RadioButtonRadit3
        '
        Me.RadioButtonRadit3.Location = New System.Drawing.Point(10, 86)
        Me.RadioButtonRadit3.Name = "RadioButtonRadit3"
        Me.RadioButtonRadit3.Size = New System.Drawing.Size(132, 24)
        Me.RadioButtonRadit3.TabIndex = 2
        Me.RadioButtonRadit3.Text = "Data výdeje"
        Me.RadioButtonRadit3.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(12, 318)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(151, 32)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Pokračuj"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.Location = New System.Drawing.Point(321, 318)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(151, 32)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Storno"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'FiltrPovolenekDetailní
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 362)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBoxRazeni)
        Me.Controls.Add(Me.GroupBoxVracene)
        Me.Controls.Add(Me.GroupBoxHost)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FiltrPovolenekDetailní"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Detailní filtr vydaných povolenek"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBoxHost.ResumeLayout(False)
        Me.GroupBoxVracene.ResumeLayout(False)
        Me.GroupBoxRazeni.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxKupon As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxDrzitel As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxLegitimace As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxVydal As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxHost As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonHost1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonHost2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonHost3 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxVracene As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonVracene1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonVracene2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonVracene3 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxRazeni As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonRadit1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRadit2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRadit3 As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
