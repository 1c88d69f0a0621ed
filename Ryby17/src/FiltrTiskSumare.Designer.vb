<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FiltrTiskSumare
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
        Me.GroupBoxZaklad4 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonD3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonD2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonD1 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxZaklad3 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonC4 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonC3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonC2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonC1 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxZaklad2 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonB3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonB2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonB1 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxZaklad1 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonA3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonA2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonA1 = New System.Windows.Forms.RadioButton()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDrzitelA3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDrzitelA2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDrzitelA1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDrzitelB3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDrzitelB2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDrzitelB1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDrzitelC5 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDrzitelC2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDrzitelC3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDrzitelC4 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDrzitelC1 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonPovolenky3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonPovolenky2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonPovolenky1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxObdobi = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonCelosvazove3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonCelosvazove2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonCelosvazove1 = New System.Windows.Forms.RadioButton()
        Me.ComboBoxDataZaRok = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBoxZaklad4.SuspendLayout()
        Me.GroupBoxZaklad3.SuspendLayout()
        Me.GroupBoxZaklad2.SuspendLayout()
        Me.GroupBoxZaklad1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxZaklad4
        '
        Me.GroupBoxZaklad4.Controls.Add(Me.RadioButtonD3)
        Me.GroupBoxZaklad4.Controls.Add(Me.RadioButtonD2)
        Me.GroupBoxZaklad4.Controls.Add(Me.RadioButtonD1)
        Me.GroupBoxZaklad4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBoxZaklad4.Location = New System.Drawing.Point(281, 4)
        Me.GroupBoxZaklad4.Name = "GroupBoxZaklad4"
        Me.GroupBoxZaklad4.Size = New System.Drawing.Size(141, 124)
        Me.GroupBoxZaklad4.TabIndex = 19
        Me.GroupBoxZaklad4.TabStop = False
        Me.GroupBoxZaklad4.Text = "Platnost"
        '
        'RadioButtonD3
        '
        Me.RadioButtonD3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonD3.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonD3.Location = New System.Drawing.Point(15, 73)
        Me.RadioButtonD3.Name = "RadioButtonD3"
        Me.RadioButtonD3.Size = New System.Drawing.Size(112, 24)
        Me.RadioButtonD3.TabIndex = 18
        Me.RadioButtonD3.Text = "Krátkodobé"
        Me.RadioButtonD3.UseVisualStyleBackColor = True
        '
        'RadioButtonD2
        '
        Me.RadioButtonD2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonD2.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonD2.Location = New System.Drawing.Point(15, 48)
        Me.RadioButtonD2.Name = "RadioButtonD2"
        Me.RadioButtonD2.Size = New System.Drawing.Size(95, 24)
        Me.RadioButtonD2.TabIndex = 17
        Me.RadioButtonD2.Text = "Celoroční"
        Me.RadioButtonD2.UseVisualStyleBackColor = True
        '
        'RadioButtonD1
        '
        Me.RadioButtonD1.Checked = True
        Me.RadioButtonD1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonD1.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonD1.Location = New System.Drawing.Point(15, 23)
        Me.RadioButtonD1.Name = "RadioButtonD1"
        Me.RadioButtonD1.Size = New System.Drawing.Size(90, 24)
        Me.RadioButtonD1.TabIndex = 16
        Me.RadioButtonD1.TabStop = True
        Me.RadioButtonD1.Text = "Všechny"
        Me.RadioButtonD1.UseVisualStyleBackColor = True
        '
        'GroupBoxZaklad3
        '
        Me.GroupBoxZaklad3.Controls.Add(Me.RadioButtonC4)
        Me.GroupBoxZaklad3.Controls.Add(Me.RadioButtonC3)
        Me.GroupBoxZaklad3.Controls.Add(Me.RadioButtonC2)
        Me.GroupBoxZaklad3.Controls.Add(Me.RadioButtonC1)
        Me.GroupBoxZaklad3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBoxZaklad3.Location = New System.Drawing.Point(428, 4)
        Me.GroupBoxZaklad3.Name = "GroupBoxZaklad3"
        Me.GroupBoxZaklad3.Size = New System.Drawing.Size(143, 124)
        Me.GroupBoxZaklad3.TabIndex = 18
        Me.GroupBoxZaklad3.TabStop = False
        Me.GroupBoxZaklad3.Text = "Věk. kategorie"
        '
        'RadioButtonC4
        '
        Me.RadioButtonC4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonC4.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonC4.Location = New System.Drawing.Point(15, 48)
        Me.RadioButtonC4.Name = "RadioButtonC4"
        Me.RadioButtonC4.Size = New System.Drawing.Size(59, 24)
        Me.RadioButtonC4.TabIndex = 14
        Me.RadioButtonC4.Text = "Děti"
        Me.RadioButtonC4.UseVisualStyleBackColor = True
        '
        'RadioButtonC3
        '
        Me.RadioButtonC3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonC3.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonC3.Location = New System.Drawing.Point(15, 73)
        Me.RadioButtonC3.Name = "RadioButtonC3"
        Me.RadioButtonC3.Size = New System.Drawing.Size(122, 24)
        Me.RadioButtonC3.TabIndex = 13
        Me.RadioButtonC3.Text = "Mládež, ZTP"
        Me.RadioButtonC3.UseVisualStyleBackColor = True
        '
        'RadioButtonC2
        '
        Me.RadioButtonC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonC2.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonC2.Location = New System.Drawing.Point(15, 98)
        Me.RadioButtonC2.Name = "RadioButtonC2"
        Me.RadioButtonC2.Size = New System.Drawing.Size(90, 24)
        Me.RadioButtonC2.TabIndex = 12
        Me.RadioButtonC2.Text = "Dospělí"
        Me.RadioButtonC2.UseVisualStyleBackColor = True
        '
        'RadioButtonC1
        '
        Me.RadioButtonC1.Checked = True
        Me.RadioButtonC1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonC1.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonC1.Location = New System.Drawing.Point(15, 23)
        Me.RadioButtonC1.Name = "RadioButtonC1"
        Me.RadioButtonC1.Size = New System.Drawing.Size(90, 24)
        Me.RadioButtonC1.TabIndex = 11
        Me.RadioButtonC1.TabStop = True
        Me.RadioButtonC1.Text = "Všechny"
        Me.RadioButtonC1.UseVisualStyleBackColor = True
        '
        'GroupBoxZaklad2
        '
        Me.GroupBoxZaklad2.Controls.Add(Me.RadioButtonB3)
        Me.GroupBoxZaklad2.Controls.Add(Me.RadioButtonB2)
        Me.GroupBoxZaklad2.Controls.Add(Me.RadioButtonB1)
        Me.GroupBoxZaklad2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBoxZaklad2.Location = New System.Drawing.Point(152, 4)
        Me.GroupBoxZaklad2.Name = "GroupBoxZaklad2"
        Me.GroupBoxZaklad2.Size = New System.Drawing.Size(123, 124)
        Me.GroupBoxZaklad2.TabIndex = 17
        Me.GroupBoxZaklad2.TabStop = False
        Me.GroupBoxZaklad2.Text = "Z revírů"
        '
        'RadioButtonB3
        '
        Me.RadioButtonB3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonB3.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonB3.Location = New System.Drawing.Point(15, 73)
        Me.RadioButtonB3.Name = "RadioButtonB3"
        Me.RadioButtonB3.Size = New System.Drawing.Size(90, 24)
        Me.RadioButtonB3.TabIndex = 9
        Me.RadioButtonB3.Text = "P"
        Me.RadioButtonB3.UseVisualStyleBackColor = True
        '
        'RadioButtonB2
        '
        Me.RadioButtonB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonB2.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonB2.Location = New System.Drawing.Point(15, 48)
        Me.RadioButtonB2.Name = "RadioButtonB2"
        Me.RadioButtonB2.Size = New System.Drawing.Size(90, 24)
        Me.RadioButtonB2.TabIndex = 8
        Me.RadioButtonB2.Text = "MP"
        Me.RadioButtonB2.UseVisualStyleBackColor = True
        '
        'RadioButtonB1
        '
        Me.RadioButtonB1.Checked = True
        Me.RadioButtonB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonB1.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonB1.Location = New System.Drawing.Point(15, 23)
        Me.RadioButtonB1.Name = "RadioButtonB1"
        Me.RadioButtonB1.Size = New System.Drawing.Size(90, 24)
        Me.RadioButtonB1.TabIndex = 7
        Me.RadioButtonB1.TabStop = True
        Me.RadioButtonB1.Text = "Všechny"
        Me.RadioButtonB1.UseVisualStyleBackColor = True
        '
        'GroupBoxZaklad1
        '
        Me.GroupBoxZaklad1.CausesValidation = False
        Me.GroupBoxZaklad1.Controls.Add(Me.RadioButtonA3)
        Me.GroupBoxZaklad1.Controls.Add(Me.RadioButtonA2)
        Me.GroupBoxZaklad1.Controls.Add(Me.RadioButtonA1)
        Me.GroupBoxZaklad1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBoxZaklad1.Location = New System.Drawing.Point(9, 4)
        Me.GroupBoxZaklad1.Name = "GroupBoxZaklad1"
        Me.GroupBoxZaklad1.Size = New System.Drawing.Size(137, 124)
        Me.GroupBoxZaklad1.TabIndex = 17
        Me.GroupBoxZaklad1.TabStop = False
        Me.GroupBoxZaklad1.Text = "Vztah k MO"
        '
        'RadioButtonA3
        '
        Me.RadioButtonA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonA3.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonA3.Location = New System.Drawing.Point(15, 73)
        Me.RadioButtonA3.Name = "RadioButtonA3"
        Me.RadioButtonA3.Size = New System.Drawing.Size(104, 24)
        Me.RadioButtonA3.TabIndex = 5
        Me.RadioButtonA3.Text = "Hostovské"
        Me.RadioButtonA3.UseVisualStyleBackColor = True
        '
        'RadioButtonA2
        '
        Me.RadioButtonA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonA2.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonA2.Location = New System.Drawing.Point(15, 48)
        Me.RadioButtonA2.Name = "RadioButtonA2"
        Me.RadioButtonA2.Size = New System.Drawing.Size(88, 24)
        Me.RadioButtonA2.TabIndex = 4
        Me.RadioButtonA2.Text = "Členské"
        Me.RadioButtonA2.UseVisualStyleBackColor = True
        '
        'RadioButtonA1
        '
        Me.RadioButtonA1.Checked = True
        Me.RadioButtonA1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonA1.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonA1.Location = New System.Drawing.Point(15, 23)
        Me.RadioButtonA1.Name = "RadioButtonA1"
        Me.RadioButtonA1.Size = New System.Drawing.Size(90, 24)
        Me.RadioButtonA1.TabIndex = 3
        Me.RadioButtonA1.TabStop = True
        Me.RadioButtonA1.Text = "Všechny"
        Me.RadioButtonA1.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(386, 50)
        Me.TextBox2.MaxLength = 6
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(62, 26)
        Me.TextBox2.TabIndex = 29
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(386, 18)
        Me.TextBox1.MaxLength = 5
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(63, 26)
        Me.TextBox1.TabIndex = 27
        '
        'CheckBox2
        '
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(82, 48)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(165, 23)
        Me.CheckBox2.TabIndex = 28
        Me.CheckBox2.Text = "Pouze z revíru číslo"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.CheckBox1)
        Me.TabPage2.Controls.Add(Me.CheckBox2)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.TextBox2)
        Me.TabPage2.Controls.Add(Me.TextBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(581, 161)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Detailní filtr povolenek"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(82, 18)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(298, 24)
        Me.CheckBox1.TabIndex = 30
        Me.CheckBox1.Text = "Pouze z kuponů číslo (první pětičíslí)"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 131)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(526, 24)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Specifikace druhu povolenky je určena výhradně z kuponu povolenky!"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.GroupBoxZaklad1)
        Me.TabPage1.Controls.Add(Me.GroupBoxZaklad2)
        Me.TabPage1.Controls.Add(Me.GroupBoxZaklad4)
        Me.TabPage1.Controls.Add(Me.GroupBoxZaklad3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(581, 161)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Základní filtr povolenek"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 131)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(526, 24)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Specifikace druhu povolenky je určena výhradně z kuponu povolenky!"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(12, 436)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 33)
        Me.Button1.TabIndex = 22
        Me.Button1.Text = "Pokračuj"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.Location = New System.Drawing.Point(492, 436)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(105, 33)
        Me.Button2.TabIndex = 23
        Me.Button2.Text = "Storno"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(589, 194)
        Me.TabControl1.TabIndex = 24
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 29)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(581, 161)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Držitelský fitr povolenek"
        '
        'GroupBox2
        '
        Me.GroupBox2.CausesValidation = False
        Me.GroupBox2.Controls.Add(Me.RadioButtonDrzitelA3)
        Me.GroupBox2.Controls.Add(Me.RadioButtonDrzitelA2)
        Me.GroupBox2.Controls.Add(Me.RadioButtonDrzitelA1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(9, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(137, 106)
        Me.GroupBox2.TabIndex = 32
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Vztah k MO"
        '
        'RadioButtonDrzitelA3
        '
        Me.RadioButtonDrzitelA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonDrzitelA3.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonDrzitelA3.Location = New System.Drawing.Point(15, 73)
        Me.RadioButtonDrzitelA3.Name = "RadioButtonDrzitelA3"
        Me.RadioButtonDrzitelA3.Size = New System.Drawing.Size(104, 24)
        Me.RadioButtonDrzitelA3.TabIndex = 5
        Me.RadioButtonDrzitelA3.Text = "Hostovské"
        Me.RadioButtonDrzitelA3.UseVisualStyleBackColor = True
        '
        'RadioButtonDrzitelA2
        '
        Me.RadioButtonDrzitelA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonDrzitelA2.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonDrzitelA2.Location = New System.Drawing.Point(15, 48)
        Me.RadioButtonDrzitelA2.Name = "RadioButtonDrzitelA2"
        Me.RadioButtonDrzitelA2.Size = New System.Drawing.Size(88, 24)
        Me.RadioButtonDrzitelA2.TabIndex = 4
        Me.RadioButtonDrzitelA2.Text = "Členské"
        Me.RadioButtonDrzitelA2.UseVisualStyleBackColor = True
        '
        'RadioButtonDrzitelA1
        '
        Me.RadioButtonDrzitelA1.Checked = True
        Me.RadioButtonDrzitelA1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonDrzitelA1.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonDrzitelA1.Location = New System.Drawing.Point(15, 23)
        Me.RadioButtonDrzitelA1.Name = "RadioButtonDrzitelA1"
        Me.RadioButtonDrzitelA1.Size = New System.Drawing.Size(90, 24)
        Me.RadioButtonDrzitelA1.TabIndex = 3
        Me.RadioButtonDrzitelA1.TabStop = True
        Me.RadioButtonDrzitelA1.Text = "Všechny"
        Me.RadioButtonDrzitelA1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButtonDrzitelB3)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDrzitelB2)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDrzitelB1)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(152, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(123, 106)
        Me.GroupBox3.TabIndex = 31
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Z revírů"
        '
        'RadioButtonDrzitelB3
        '
        Me.RadioButtonDrzitelB3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonDrzitelB3.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonDrzitelB3.Location = New System.Drawing.Point(15, 73)
        Me.RadioButtonDrzitelB3.Name = "RadioButtonDrzitelB3"
        Me.RadioButtonDrzitelB3.Size = New System.Drawing.Size(90, 24)
        Me.RadioButtonDrzitelB3.TabIndex = 9
        Me.RadioButtonDrzitelB3.Text = "P"
        Me.RadioButtonDrzitelB3.UseVisualStyleBackColor = True
        '
        'RadioButtonDrzitelB2
        '
        Me.RadioButtonDrzitelB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonDrzitelB2.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonDrzitelB2.Location = New System.Drawing.Point(15, 48)
        Me.RadioButtonDrzitelB2.Name = "RadioButtonDrzitelB2"
        Me.RadioButtonDrzitelB2.Size = New System.Drawing.Size(90, 24)
        Me.RadioButtonDrzitelB2.TabIndex = 8
        Me.RadioButtonDrzitelB2.Text = "MP"
        Me.RadioButtonDrzitelB2.UseVisualStyleBackColor = True
        '
        'RadioButtonDrzitelB1
        '
        Me.RadioButtonDrzitelB1.Checked = True
        Me.RadioButtonDrzitelB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonDrzitelB1.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonDrzitelB1.Location = New System.Drawing.Point(15, 23)
        Me.RadioButtonDrzitelB1.Name = "RadioButtonDrzitelB1"
        Me.RadioButtonDrzitelB1.Size = New System.Drawing.Size(90, 24)
        Me.RadioButtonDrzitelB1.TabIndex = 7
        Me.RadioButtonDrzitelB1.TabStop = True
        Me.RadioButtonDrzitelB1.Text = "Všechny"
        Me.RadioButtonDrzitelB1.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.RadioButtonDrzitelC5)
        Me.GroupBox5.Controls.Add(Me.RadioButtonDrzitelC2)
        Me.GroupBox5.Controls.Add(Me.RadioButtonDrzitelC3)
        Me.GroupBox5.Controls.Add(Me.RadioButtonDrzitelC4)
        Me.GroupBox5.Controls.Add(Me.RadioButtonDrzitelC1)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(281, 4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(271, 106)
        Me.GroupBox5.TabIndex = 33
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Věk. kategorie"
        '
        'RadioButtonDrzitelC5
        '
        Me.RadioButtonDrzitelC5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonDrzitelC5.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonDrzitelC5.Location = New System.Drawing.Point(148, 48)
        Me.RadioButtonDrzitelC5.Name = "RadioButtonDrzitelC5"
        Me.RadioButtonDrzitelC5.Size = New System.Drawing.Size(108, 24)
        Me.RadioButtonDrzitelC5.TabIndex = 15
        Me.RadioButtonDrzitelC5.Text = "Důchodci"
        Me.RadioButtonDrzitelC5.UseVisualStyleBackColor = True
        '
        'RadioButtonDrzitelC2
        '
        Me.RadioButtonDrzitelC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonDrzitelC2.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonDrzitelC2.Location = New System.Drawing.Point(15, 48)
        Me.RadioButtonDrzitelC2.Name = "RadioButtonDrzitelC2"
        Me.RadioButtonDrzitelC2.Size = New System.Drawing.Size(59, 24)
        Me.RadioButtonDrzitelC2.TabIndex = 14
        Me.RadioButtonDrzitelC2.Text = "Děti"
        Me.RadioButtonDrzitelC2.UseVisualStyleBackColor = True
        '
        'RadioButtonDrzitelC3
        '
        Me.RadioButtonDrzitelC3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonDrzitelC3.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonDrzitelC3.Location = New System.Drawing.Point(15, 73)
        Me.RadioButtonDrzitelC3.Name = "RadioButtonDrzitelC3"
        Me.RadioButtonDrzitelC3.Size = New System.Drawing.Size(122, 24)
        Me.RadioButtonDrzitelC3.TabIndex = 13
        Me.RadioButtonDrzitelC3.Text = "Dorost"
        Me.RadioButtonDrzitelC3.UseVisualStyleBackColor = True
        '
        'RadioButtonDrzitelC4
        '
        Me.RadioButtonDrzitelC4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonDrzitelC4.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonDrzitelC4.Location = New System.Drawing.Point(148, 23)
        Me.RadioButtonDrzitelC4.Name = "RadioButtonDrzitelC4"
        Me.RadioButtonDrzitelC4.Size = New System.Drawing.Size(90, 24)
        Me.RadioButtonDrzitelC4.TabIndex = 12
        Me.RadioButtonDrzitelC4.Text = "Dospělí"
        Me.RadioButtonDrzitelC4.UseVisualStyleBackColor = True
        '
        'RadioButtonDrzitelC1
        '
        Me.RadioButtonDrzitelC1.Checked = True
        Me.RadioButtonDrzitelC1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonDrzitelC1.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonDrzitelC1.Location = New System.Drawing.Point(15, 23)
        Me.RadioButtonDrzitelC1.Name = "RadioButtonDrzitelC1"
        Me.RadioButtonDrzitelC1.Size = New System.Drawing.Size(90, 24)
        Me.RadioButtonDrzitelC1.TabIndex = 11
        Me.RadioButtonDrzitelC1.TabStop = True
        Me.RadioButtonDrzitelC1.Text = "Všechny"
        Me.RadioButtonDrzitelC1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(11, 113)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(555, 42)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Specifikace druhu povolenky je určena vazbou na držitele povolenky a údajům v záz" &
    "namu povolenky mimo 12i místné číslo kuponu povolenky!"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 210)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(589, 50)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Upřesnění sumáře úlovků"
        '
        'RadioButton3
        '
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(444, 20)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(139, 27)
        Me.RadioButton3.TabIndex = 33
        Me.RadioButton3.Text = "celkový sumář"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(221, 20)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(181, 27)
        Me.RadioButton2.TabIndex = 32
        Me.RadioButton2.Text = "rozdělit na podrevíry"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(19, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(146, 27)
        Me.RadioButton1.TabIndex = 31
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "sumář za revíry"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.RadioButtonPovolenky3)
        Me.GroupBox4.Controls.Add(Me.RadioButtonPovolenky2)
        Me.GroupBox4.Controls.Add(Me.RadioButtonPovolenky1)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(13, 265)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(589, 50)
        Me.GroupBox4.TabIndex = 32
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Do sumáře zahrnout úlovky z povolenek vydaných "
        '
        'RadioButtonPovolenky3
        '
        Me.RadioButtonPovolenky3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonPovolenky3.Location = New System.Drawing.Point(444, 20)
        Me.RadioButtonPovolenky3.Name = "RadioButtonPovolenky3"
        Me.RadioButtonPovolenky3.Size = New System.Drawing.Size(139, 27)
        Me.RadioButtonPovolenky3.TabIndex = 33
        Me.RadioButtonPovolenky3.Text = "ze všech"
        Me.RadioButtonPovolenky3.UseVisualStyleBackColor = True
        '
        'RadioButtonPovolenky2
        '
        Me.RadioButtonPovolenky2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonPovolenky2.Location = New System.Drawing.Point(221, 20)
        Me.RadioButtonPovolenky2.Name = "RadioButtonPovolenky2"
        Me.RadioButtonPovolenky2.Size = New System.Drawing.Size(181, 27)
        Me.RadioButtonPovolenky2.TabIndex = 32
        Me.RadioButtonPovolenky2.Text = "jinou než vlastní MO"
        Me.RadioButtonPovolenky2.UseVisualStyleBackColor = True
        '
        'RadioButtonPovolenky1
        '
        Me.RadioButtonPovolenky1.Checked = True
        Me.RadioButtonPovolenky1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonPovolenky1.Location = New System.Drawing.Point(19, 20)
        Me.RadioButtonPovolenky1.Name = "RadioButtonPovolenky1"
        Me.RadioButtonPovolenky1.Size = New System.Drawing.Size(146, 27)
        Me.RadioButtonPovolenky1.TabIndex = 31
        Me.RadioButtonPovolenky1.TabStop = True
        Me.RadioButtonPovolenky1.Text = "vlastní MO"
        Me.RadioButtonPovolenky1.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBox6.Controls.Add(Me.ComboBoxObdobi)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(12, 320)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(589, 55)
        Me.GroupBox6.TabIndex = 33
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Do sumáře zahrnout úlovky z povolenek vydaných za měsíc"
        '
        'ComboBoxObdobi
        '
        Me.ComboBoxObdobi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxObdobi.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBoxObdobi.FormattingEnabled = True
        Me.ComboBoxObdobi.Items.AddRange(New Object() {"celý rok", "leden", "únor", "březen", "duben", "květen", "červen", "červenec", "srpen", "září", "říjen", "listopad", "prosinec"})
        Me.ComboBoxObdobi.Location = New System.Drawing.Point(13, 22)
        Me.ComboBoxObdobi.Name = "ComboBoxObdobi"
        Me.ComboBoxObdobi.Size = New System.Drawing.Size(562, 28)
        Me.ComboBoxObdobi.TabIndex = 0
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBox7.Controls.Add(Me.RadioButtonCelosvazove3)
        Me.GroupBox7.Controls.Add(Me.RadioButtonCelosvazove2)
        Me.GroupBox7.Controls.Add(Me.RadioButtonCelosvazove1)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(16, 380)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(589, 50)
        Me.GroupBox7.TabIndex = 34
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Do sumáře zahrnout úlovky z povolenek"
        '
        'RadioButtonCelosvazove3
        '
        Me.RadioButtonCelosvazove3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonCelosvazove3.Location = New System.Drawing.Point(398, 17)
        Me.RadioButtonCelosvazove3.Name = "RadioButtonCelosvazove3"
        Me.RadioButtonCelosvazove3.Size = New System.Drawing.Size(183, 27)
        Me.RadioButtonCelosvazove3.TabIndex = 33
        Me.RadioButtonCelosvazove3.Text = "pouze celosvazových"
        Me.RadioButtonCelosvazove3.UseVisualStyleBackColor = True
        '
        'RadioButtonCelosvazove2
        '
        Me.RadioButtonCelosvazove2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonCelosvazove2.Location = New System.Drawing.Point(139, 20)
        Me.RadioButtonCelosvazove2.Name = "RadioButtonCelosvazove2"
        Me.RadioButtonCelosvazove2.Size = New System.Drawing.Size(234, 27)
        Me.RadioButtonCelosvazove2.TabIndex = 32
        Me.RadioButtonCelosvazove2.Text = "všech, kromě celosvazových"
        Me.RadioButtonCelosvazove2.UseVisualStyleBackColor = True
        '
        'RadioButtonCelosvazove1
        '
        Me.RadioButtonCelosvazove1.Checked = True
        Me.RadioButtonCelosvazove1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButtonCelosvazove1.Location = New System.Drawing.Point(19, 20)
        Me.RadioButtonCelosvazove1.Name = "RadioButtonCelosvazove1"
        Me.RadioButtonCelosvazove1.Size = New System.Drawing.Size(82, 27)
        Me.RadioButtonCelosvazove1.TabIndex = 31
        Me.RadioButtonCelosvazove1.TabStop = True
        Me.RadioButtonCelosvazove1.Text = "všech"
        Me.RadioButtonCelosvazove1.UseVisualStyleBackColor = True
        '
        'ComboBoxDataZaRok
        '
        Me.ComboBoxDataZaRok.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDataZaRok.FormattingEnabled = True
        Me.ComboBoxDataZaRok.Items.AddRange(New Object() {"2014", "2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025"})
        Me.ComboBoxDataZaRok.Location = New System.Drawing.Point(309, 441)
        Me.ComboBoxDataZaRok.Name = "ComboBoxDataZaRok"
        Me.ComboBoxDataZaRok.Size = New System.Drawing.Size(93, 28)
        Me.ComboBoxDataZaRok.Sorted = True
        Me.ComboBoxDataZaRok.TabIndex = 36
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(191, 444)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 24)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "Data za rok"
        '
        'FiltrTiskSumare
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(614, 476)
        Me.Controls.Add(Me.ComboBoxDataZaRok)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FiltrTiskSumare"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fitr - Sumáře úlovků"
        Me.GroupBoxZaklad4.ResumeLayout(False)
        Me.GroupBoxZaklad3.ResumeLayout(False)
        Me.GroupBoxZaklad2.ResumeLayout(False)
        Me.GroupBoxZaklad1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxZaklad4 As GroupBox
    Friend WithEvents RadioButtonD3 As RadioButton
    Friend WithEvents RadioButtonD2 As RadioButton
    Friend WithEvents RadioButtonD1 As RadioButton
    Friend WithEvents GroupBoxZaklad3 As GroupBox
    Friend WithEvents RadioButtonC4 As RadioButton
    Friend WithEvents RadioButtonC3 As RadioButton
    Friend WithEvents RadioButtonC2 As RadioButton
    Friend WithEvents RadioButtonC1 As RadioButton
    Friend WithEvents GroupBoxZaklad2 As GroupBox
    Friend WithEvents RadioButtonB3 As RadioButton
    Friend WithEvents RadioButtonB2 As RadioButton
    Friend WithEvents RadioButtonB1 As RadioButton
    Friend WithEvents GroupBoxZaklad1 As GroupBox
    Friend WithEvents RadioButtonA3 As RadioButton
    Friend WithEvents RadioButtonA2 As RadioButton
    Friend WithEvents RadioButtonA1 As RadioButton
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Label4 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents RadioButtonDrzitelA3 As RadioButton
    Friend WithEvents RadioButtonDrzitelA2 As RadioButton
    Friend WithEvents RadioButtonDrzitelA1 As RadioButton
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents RadioButtonDrzitelB3 As RadioButton
    Friend WithEvents RadioButtonDrzitelB2 As RadioButton
    Friend WithEvents RadioButtonDrzitelB1 As RadioButton
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents RadioButtonDrzitelC2 As RadioButton
    Friend WithEvents RadioButtonDrzitelC3 As RadioButton
    Friend WithEvents RadioButtonDrzitelC4 As RadioButton
    Friend WithEvents RadioButtonDrzitelC1 As RadioButton
    Friend WithEvents RadioButtonDrzitelC5 As RadioButton
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents RadioButtonPovolenky3 As RadioButton
    Friend WithEvents RadioButtonPovolenky2 As RadioButton
    Friend WithEvents RadioButtonPovolenky1 As RadioButton
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents ComboBoxObdobi As ComboBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents RadioButtonCelosvazove3 As RadioButton
    Friend WithEvents RadioButtonCelosvazove2 As RadioButton
    Friend WithEvents RadioButtonCelosvazove1 As RadioButton
    Friend WithEvents ComboBoxDataZaRok As ComboBox
    Friend WithEvents Label7 As Label
End Class
