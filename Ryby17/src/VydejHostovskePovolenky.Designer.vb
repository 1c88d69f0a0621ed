Partial Class VydejHostovskePovolenky
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxPotisk = New System.Windows.Forms.CheckBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBoxPlatiDo2 = New System.Windows.Forms.TextBox()
        Me.TextBoxPlatiDo1 = New System.Windows.Forms.TextBox()
        Me.TextBoxPlatiOd2 = New System.Windows.Forms.TextBox()
        Me.TextBoxPlatiOd1 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBoxKupon2 = New System.Windows.Forms.TextBox()
        Me.TextBoxKupon1 = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LabelVydej = New System.Windows.Forms.Label()
        Me.LabelPrijem = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.TextBoxDoklad = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBoxVydej5 = New System.Windows.Forms.TextBox()
        Me.TextBoxVydej4 = New System.Windows.Forms.TextBox()
        Me.TextBoxVydej3 = New System.Windows.Forms.TextBox()
        Me.TextBoxVydej2 = New System.Windows.Forms.TextBox()
        Me.TextBoxVydej1 = New System.Windows.Forms.TextBox()
        Me.TextBoxPrijem5 = New System.Windows.Forms.TextBox()
        Me.TextBoxPrijem4 = New System.Windows.Forms.TextBox()
        Me.TextBoxPrijem3 = New System.Windows.Forms.TextBox()
        Me.TextBoxPrijem2 = New System.Windows.Forms.TextBox()
        Me.TextBoxPrijem1 = New System.Windows.Forms.TextBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxText5 = New System.Windows.Forms.ComboBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxText4 = New System.Windows.Forms.ComboBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxText3 = New System.Windows.Forms.ComboBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxText2 = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBoxText1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBoxDatum = New System.Windows.Forms.TextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.NačístDržitelePovolenkyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZLetošníhoRokuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZMinuléhoRokuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SmažLístekToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button9)
        Me.GroupBox1.Controls.Add(Me.TextBox5)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TextBox4)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(13, 26)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(740, 113)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Držitel povolenky"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Red
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Location = New System.Drawing.Point(256, 81)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(62, 26)
        Me.Button9.TabIndex = 9
        Me.Button9.Text = "test"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(425, 81)
        Me.TextBox5.MaxLength = 30
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(298, 26)
        Me.TextBox5.TabIndex = 11
        Me.TextBox5.Tag = "14"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(333, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 22)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Člen MO"
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(606, 23)
        Me.TextBox4.MaxLength = 10
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(117, 26)
        Me.TextBox4.TabIndex = 4
        Me.TextBox4.Tag = "11"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(537, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 22)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Dat.nar."
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(159, 52)
        Me.TextBox3.MaxLength = 60
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(564, 26)
        Me.TextBox3.TabIndex = 6
        Me.TextBox3.Tag = "12"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(132, 22)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Trvalé bydliště"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(159, 81)
        Me.TextBox2.MaxLength = 9
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(90, 26)
        Me.TextBox2.TabIndex = 8
        Me.TextBox2.Tag = "13"
        Me.TextBox2.Text = "0"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(145, 22)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Členská legitimace"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(159, 23)
        Me.TextBox1.MaxLength = 40
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(372, 26)
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.Tag = "10"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 22)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Jméno a příjmení"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox8)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.TextBox7)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.TextBox6)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(13, 142)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(740, 78)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Státní rybářský lístek držitele povolenky "
        '
        'TextBox8
        '
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(348, 44)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(375, 26)
        Me.TextBox8.TabIndex = 18
        Me.TextBox8.Tag = "17"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(348, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 22)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Vydal"
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(201, 44)
        Me.TextBox7.MaxLength = 10
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(117, 26)
        Me.TextBox7.TabIndex = 17
        Me.TextBox7.Tag = "16"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(197, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 22)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Platí do"
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(15, 44)
        Me.TextBox6.MaxLength = 15
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(149, 26)
        Me.TextBox6.TabIndex = 16
        Me.TextBox6.Tag = "15"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 22)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Číslo"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CheckBoxPotisk)
        Me.GroupBox3.Controls.Add(Me.Button12)
        Me.GroupBox3.Controls.Add(Me.Button11)
        Me.GroupBox3.Controls.Add(Me.Button20)
        Me.GroupBox3.Controls.Add(Me.Button21)
        Me.GroupBox3.Controls.Add(Me.Button23)
        Me.GroupBox3.Controls.Add(Me.Button24)
        Me.GroupBox3.Controls.Add(Me.Button4)
        Me.GroupBox3.Controls.Add(Me.Button5)
        Me.GroupBox3.Controls.Add(Me.Button6)
        Me.GroupBox3.Controls.Add(Me.Button3)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.TextBoxPlatiDo2)
        Me.GroupBox3.Controls.Add(Me.TextBoxPlatiDo1)
        Me.GroupBox3.Controls.Add(Me.TextBoxPlatiOd2)
        Me.GroupBox3.Controls.Add(Me.TextBoxPlatiOd1)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.TextBoxKupon2)
        Me.GroupBox3.Controls.Add(Me.TextBoxKupon1)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(13, 223)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox3.Size = New System.Drawing.Size(740, 104)
        Me.GroupBox3.TabIndex = 19
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Vydávané povolenky "
        '
        'CheckBoxPotisk
        '
        Me.CheckBoxPotisk.Checked = True
        Me.CheckBoxPotisk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxPotisk.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBoxPotisk.ForeColor = System.Drawing.Color.Red
        Me.CheckBoxPotisk.Location = New System.Drawing.Point(564, 14)
        Me.CheckBoxPotisk.Name = "CheckBoxPotisk"
        Me.CheckBoxPotisk.Size = New System.Drawing.Size(170, 26)
        Me.CheckBoxPotisk.TabIndex = 77
        Me.CheckBoxPotisk.Text = "potisk povolenek"
        Me.CheckBoxPotisk.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(145, 71)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(29, 27)
        Me.Button12.TabIndex = 33
        Me.Button12.Text = "M"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(145, 42)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(29, 27)
        Me.Button11.TabIndex = 24
        Me.Button11.Text = "M"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button20.Location = New System.Drawing.Point(660, 71)
        Me.Button20.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(63, 26)
        Me.Button20.TabIndex = 40
        Me.Button20.Text = "31.12."
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button21.Location = New System.Drawing.Point(593, 71)
        Me.Button21.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(63, 26)
        Me.Button21.TabIndex = 39
        Me.Button21.Text = "30.11."
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button23.Location = New System.Drawing.Point(660, 43)
        Me.Button23.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(63, 26)
        Me.Button23.TabIndex = 31
        Me.Button23.Text = "31.12."
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button24.Location = New System.Drawing.Point(593, 43)
        Me.Button24.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(63, 26)
        Me.Button24.TabIndex = 30
        Me.Button24.Text = "30.11."
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button4.Location = New System.Drawing.Point(418, 71)
        Me.Button4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(56, 26)
        Me.Button4.TabIndex = 37
        Me.Button4.Text = "Dnes"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button5.Location = New System.Drawing.Point(358, 71)
        Me.Button5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(56, 26)
        Me.Button5.TabIndex = 36
        Me.Button5.Text = "16.4."
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button6.Location = New System.Drawing.Point(298, 71)
        Me.Button6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(56, 26)
        Me.Button6.TabIndex = 35
        Me.Button6.Text = "1.1."
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button3.Location = New System.Drawing.Point(418, 43)
        Me.Button3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(56, 26)
        Me.Button3.TabIndex = 28
        Me.Button3.Text = "Dnes"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.Location = New System.Drawing.Point(358, 43)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(56, 26)
        Me.Button2.TabIndex = 27
        Me.Button2.Text = "16.4."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(298, 43)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(56, 26)
        Me.Button1.TabIndex = 26
        Me.Button1.Text = "1.1."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBoxPlatiDo2
        '
        Me.TextBoxPlatiDo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBoxPlatiDo2.Location = New System.Drawing.Point(488, 71)
        Me.TextBoxPlatiDo2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxPlatiDo2.MaxLength = 10
        Me.TextBoxPlatiDo2.Name = "TextBoxPlatiDo2"
        Me.TextBoxPlatiDo2.Size = New System.Drawing.Size(100, 26)
        Me.TextBoxPlatiDo2.TabIndex = 38
        Me.TextBoxPlatiDo2.Tag = "23"
        '
        'TextBoxPlatiDo1
        '
        Me.TextBoxPlatiDo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBoxPlatiDo1.Location = New System.Drawing.Point(488, 43)
        Me.TextBoxPlatiDo1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxPlatiDo1.MaxLength = 10
        Me.TextBoxPlatiDo1.Name = "TextBoxPlatiDo1"
        Me.TextBoxPlatiDo1.Size = New System.Drawing.Size(100, 26)
        Me.TextBoxPlatiDo1.TabIndex = 29
        Me.TextBoxPlatiDo1.Tag = "20"
        '
        'TextBoxPlatiOd2
        '
        Me.TextBoxPlatiOd2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBoxPlatiOd2.Location = New System.Drawing.Point(192, 71)
        Me.TextBoxPlatiOd2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxPlatiOd2.MaxLength = 10
        Me.TextBoxPlatiOd2.Name = "TextBoxPlatiOd2"
        Me.TextBoxPlatiOd2.Size = New System.Drawing.Size(100, 26)
        Me.TextBoxPlatiOd2.TabIndex = 34
        Me.TextBoxPlatiOd2.Tag = "22"
        '
        'TextBoxPlatiOd1
        '
        Me.TextBoxPlatiOd1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBoxPlatiOd1.Location = New System.Drawing.Point(193, 43)
        Me.TextBoxPlatiOd1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxPlatiOd1.MaxLength = 10
        Me.TextBoxPlatiOd1.Name = "TextBoxPlatiOd1"
        Me.TextBoxPlatiOd1.Size = New System.Drawing.Size(100, 26)
        Me.TextBoxPlatiOd1.TabIndex = 25
        Me.TextBoxPlatiOd1.Tag = "19"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.Location = New System.Drawing.Point(484, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 22)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Platí do"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.Location = New System.Drawing.Point(191, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 22)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Platí od"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.Location = New System.Drawing.Point(19, 21)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 22)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Číslo kuponu"
        '
        'TextBoxKupon2
        '
        Me.TextBoxKupon2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBoxKupon2.Location = New System.Drawing.Point(19, 72)
        Me.TextBoxKupon2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxKupon2.MaxLength = 12
        Me.TextBoxKupon2.Name = "TextBoxKupon2"
        Me.TextBoxKupon2.Size = New System.Drawing.Size(118, 26)
        Me.TextBoxKupon2.TabIndex = 32
        Me.TextBoxKupon2.Tag = "21"
        '
        'TextBoxKupon1
        '
        Me.TextBoxKupon1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBoxKupon1.Location = New System.Drawing.Point(19, 43)
        Me.TextBoxKupon1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxKupon1.MaxLength = 12
        Me.TextBoxKupon1.Name = "TextBoxKupon1"
        Me.TextBoxKupon1.Size = New System.Drawing.Size(118, 26)
        Me.TextBoxKupon1.TabIndex = 23
        Me.TextBoxKupon1.Tag = "18"
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(308, 333)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(396, 28)
        Me.ComboBox1.TabIndex = 42
        Me.ComboBox1.Tag = "24"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(70, 335)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(223, 22)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "Povolenky vydal - platby přijal"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.LabelVydej)
        Me.GroupBox4.Controls.Add(Me.LabelPrijem)
        Me.GroupBox4.Controls.Add(Me.Button10)
        Me.GroupBox4.Controls.Add(Me.TextBoxDoklad)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.TextBoxVydej5)
        Me.GroupBox4.Controls.Add(Me.TextBoxVydej4)
        Me.GroupBox4.Controls.Add(Me.TextBoxVydej3)
        Me.GroupBox4.Controls.Add(Me.TextBoxVydej2)
        Me.GroupBox4.Controls.Add(Me.TextBoxVydej1)
        Me.GroupBox4.Controls.Add(Me.TextBoxPrijem5)
        Me.GroupBox4.Controls.Add(Me.TextBoxPrijem4)
        Me.GroupBox4.Controls.Add(Me.TextBoxPrijem3)
        Me.GroupBox4.Controls.Add(Me.TextBoxPrijem2)
        Me.GroupBox4.Controls.Add(Me.TextBoxPrijem1)
        Me.GroupBox4.Controls.Add(Me.CheckBox5)
        Me.GroupBox4.Controls.Add(Me.ComboBoxText5)
        Me.GroupBox4.Controls.Add(Me.CheckBox4)
        Me.GroupBox4.Controls.Add(Me.ComboBoxText4)
        Me.GroupBox4.Controls.Add(Me.CheckBox3)
        Me.GroupBox4.Controls.Add(Me.ComboBoxText3)
        Me.GroupBox4.Controls.Add(Me.CheckBox2)
        Me.GroupBox4.Controls.Add(Me.ComboBoxText2)
        Me.GroupBox4.Controls.Add(Me.CheckBox1)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.ComboBoxText1)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(13, 360)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox4.Size = New System.Drawing.Size(740, 258)
        Me.GroupBox4.TabIndex = 43
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Platby"
        '
        'LabelVydej
        '
        Me.LabelVydej.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelVydej.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelVydej.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelVydej.Location = New System.Drawing.Point(514, 225)
        Me.LabelVydej.Name = "LabelVydej"
        Me.LabelVydej.Size = New System.Drawing.Size(110, 26)
        Me.LabelVydej.TabIndex = 86
        Me.LabelVydej.Text = "0,00"
        Me.LabelVydej.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelPrijem
        '
        Me.LabelPrijem.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelPrijem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelPrijem.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelPrijem.Location = New System.Drawing.Point(397, 225)
        Me.LabelPrijem.Name = "LabelPrijem"
        Me.LabelPrijem.Size = New System.Drawing.Size(110, 26)
        Me.LabelPrijem.TabIndex = 85
        Me.LabelPrijem.Text = "0,00"
        Me.LabelPrijem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(337, 21)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(100, 28)
        Me.Button10.TabIndex = 46
        Me.Button10.Text = "Generuj"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'TextBoxDoklad
        '
        Me.TextBoxDoklad.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBoxDoklad.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBoxDoklad.Location = New System.Drawing.Point(223, 23)
        Me.TextBoxDoklad.MaxLength = 10
        Me.TextBoxDoklad.Name = "TextBoxDoklad"
        Me.TextBoxDoklad.Size = New System.Drawing.Size(100, 26)
        Me.TextBoxDoklad.TabIndex = 45
        Me.TextBoxDoklad.Tag = "25"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label19.Location = New System.Drawing.Point(21, 23)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(195, 24)
        Me.Label19.TabIndex = 44
        Me.Label19.Text = "Číslo platebního dokladu"
        '
        'TextBoxVydej5
        '
        Me.TextBoxVydej5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBoxVydej5.Location = New System.Drawing.Point(515, 194)
        Me.TextBoxVydej5.MaxLength = 8
        Me.TextBoxVydej5.Name = "TextBoxVydej5"
        Me.TextBoxVydej5.Size = New System.Drawing.Size(110, 26)
        Me.TextBoxVydej5.TabIndex = 69
        Me.TextBoxVydej5.Tag = "40"
        Me.TextBoxVydej5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxVydej4
        '
        Me.TextBoxVydej4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBoxVydej4.Location = New System.Drawing.Point(515, 163)
        Me.TextBoxVydej4.MaxLength = 8
        Me.TextBoxVydej4.Name = "TextBoxVydej4"
        Me.TextBoxVydej4.Size = New System.Drawing.Size(110, 26)
        Me.TextBoxVydej4.TabIndex = 65
        Me.TextBoxVydej4.Tag = "37"
        Me.TextBoxVydej4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxVydej3
        '
        Me.TextBoxVydej3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBoxVydej3.Location = New System.Drawing.Point(515, 132)
        Me.TextBoxVydej3.MaxLength = 8
        Me.TextBoxVydej3.Name = "TextBoxVydej3"
        Me.TextBoxVydej3.Size = New System.Drawing.Size(110, 26)
        Me.TextBoxVydej3.TabIndex = 61
        Me.TextBoxVydej3.Tag = "34"
        Me.TextBoxVydej3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxVydej2
        '
        Me.TextBoxVydej2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBoxVydej2.Location = New System.Drawing.Point(514, 101)
        Me.TextBoxVydej2.MaxLength = 8
        Me.TextBoxVydej2.Name = "TextBoxVydej2"
        Me.TextBoxVydej2.Size = New System.Drawing.Size(110, 26)
        Me.TextBoxVydej2.TabIndex = 57
        Me.TextBoxVydej2.Tag = "31"
        Me.TextBoxVydej2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxVydej1
        '
        Me.TextBoxVydej1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBoxVydej1.Location = New System.Drawing.Point(515, 70)
        Me.TextBoxVydej1.MaxLength = 8
        Me.TextBoxVydej1.Name = "TextBoxVydej1"
        Me.TextBoxVydej1.Size = New System.Drawing.Size(110, 26)
        Me.TextBoxVydej1.TabIndex = 53
        Me.TextBoxVydej1.Tag = "28"
        Me.TextBoxVydej1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxPrijem5
        '
        Me.TextBoxPrijem5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBoxPrijem5.Location = New System.Drawing.Point(398, 194)
        Me.TextBoxPrijem5.MaxLength = 8
        Me.TextBoxPrijem5.Name = "TextBoxPrijem5"
        Me.TextBoxPrijem5.Size = New System.Drawing.Size(110, 26)
        Me.TextBoxPrijem5.TabIndex = 68
        Me.TextBoxPrijem5.Tag = "39"
        Me.TextBoxPrijem5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxPrijem4
        '
        Me.TextBoxPrijem4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBoxPrijem4.Location = New System.Drawing.Point(398, 163)
        Me.TextBoxPrijem4.MaxLength = 8
        Me.TextBoxPrijem4.Name = "TextBoxPrijem4"
        Me.TextBoxPrijem4.Size = New System.Drawing.Size(110, 26)
        Me.TextBoxPrijem4.TabIndex = 64
        Me.TextBoxPrijem4.Tag = "36"
        Me.TextBoxPrijem4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxPrijem3
        '
        Me.TextBoxPrijem3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBoxPrijem3.Location = New System.Drawing.Point(398, 132)
        Me.TextBoxPrijem3.MaxLength = 8
        Me.TextBoxPrijem3.Name = "TextBoxPrijem3"
        Me.TextBoxPrijem3.Size = New System.Drawing.Size(110, 26)
        Me.TextBoxPrijem3.TabIndex = 60
        Me.TextBoxPrijem3.Tag = "33"
        Me.TextBoxPrijem3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxPrijem2
        '
        Me.TextBoxPrijem2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBoxPrijem2.Location = New System.Drawing.Point(398, 101)
        Me.TextBoxPrijem2.MaxLength = 8
        Me.TextBoxPrijem2.Name = "TextBoxPrijem2"
        Me.TextBoxPrijem2.Size = New System.Drawing.Size(110, 26)
        Me.TextBoxPrijem2.TabIndex = 56
        Me.TextBoxPrijem2.Tag = "30"
        Me.TextBoxPrijem2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxPrijem1
        '
        Me.TextBoxPrijem1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBoxPrijem1.Location = New System.Drawing.Point(398, 70)
        Me.TextBoxPrijem1.MaxLength = 8
        Me.TextBoxPrijem1.Name = "TextBoxPrijem1"
        Me.TextBoxPrijem1.Size = New System.Drawing.Size(110, 26)
        Me.TextBoxPrijem1.TabIndex = 52
        Me.TextBoxPrijem1.Tag = "27"
        Me.TextBoxPrijem1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox5
        '
        Me.CheckBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox5.Location = New System.Drawing.Point(670, 201)
        Me.CheckBox5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(24, 21)
        Me.CheckBox5.TabIndex = 70
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'ComboBoxText5
        '
        Me.ComboBoxText5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxText5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBoxText5.FormattingEnabled = True
        Me.ComboBoxText5.Items.AddRange(New Object() {"---"})
        Me.ComboBoxText5.Location = New System.Drawing.Point(21, 194)
        Me.ComboBoxText5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ComboBoxText5.Name = "ComboBoxText5"
        Me.ComboBoxText5.Size = New System.Drawing.Size(358, 28)
        Me.ComboBoxText5.Sorted = True
        Me.ComboBoxText5.TabIndex = 67
        Me.ComboBoxText5.Tag = "38"
        '
        'CheckBox4
        '
        Me.CheckBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(670, 169)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(24, 21)
        Me.CheckBox4.TabIndex = 66
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'ComboBoxText4
        '
        Me.ComboBoxText4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxText4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBoxText4.FormattingEnabled = True
        Me.ComboBoxText4.Items.AddRange(New Object() {"---"})
        Me.ComboBoxText4.Location = New System.Drawing.Point(21, 163)
        Me.ComboBoxText4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ComboBoxText4.Name = "ComboBoxText4"
        Me.ComboBoxText4.Size = New System.Drawing.Size(358, 28)
        Me.ComboBoxText4.Sorted = True
        Me.ComboBoxText4.TabIndex = 63
        Me.ComboBoxText4.Tag = "35"
        '
        'CheckBox3
        '
        Me.CheckBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(670, 138)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(24, 21)
        Me.CheckBox3.TabIndex = 62
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'ComboBoxText3
        '
        Me.ComboBoxText3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxText3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBoxText3.FormattingEnabled = True
        Me.ComboBoxText3.Items.AddRange(New Object() {"---"})
        Me.ComboBoxText3.Location = New System.Drawing.Point(21, 132)
        Me.ComboBoxText3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ComboBoxText3.Name = "ComboBoxText3"
        Me.ComboBoxText3.Size = New System.Drawing.Size(358, 28)
        Me.ComboBoxText3.Sorted = True
        Me.ComboBoxText3.TabIndex = 59
        Me.ComboBoxText3.Tag = "32"
        '
        'CheckBox2
        '
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(670, 108)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(24, 21)
        Me.CheckBox2.TabIndex = 58
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'ComboBoxText2
        '
        Me.ComboBoxText2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxText2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBoxText2.FormattingEnabled = True
        Me.ComboBoxText2.Items.AddRange(New Object() {"---"})
        Me.ComboBoxText2.Location = New System.Drawing.Point(21, 101)
        Me.ComboBoxText2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ComboBoxText2.Name = "ComboBoxText2"
        Me.ComboBoxText2.Size = New System.Drawing.Size(358, 28)
        Me.ComboBoxText2.Sorted = True
        Me.ComboBoxText2.TabIndex = 55
        Me.ComboBoxText2.Tag = "29"
        '
        'CheckBox1
        '
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(670, 76)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(24, 21)
        Me.CheckBox1.TabIndex = 54
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.Location = New System.Drawing.Point(636, 47)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 22)
        Me.Label13.TabIndex = 50
        Me.Label13.Text = "Převodem"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.Location = New System.Drawing.Point(526, 47)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(99, 22)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Výdej"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.Location = New System.Drawing.Point(443, 46)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 22)
        Me.Label15.TabIndex = 48
        Me.Label15.Text = "Příjem"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.Location = New System.Drawing.Point(21, 47)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(153, 22)
        Me.Label16.TabIndex = 47
        Me.Label16.Text = "Text platby"
        '
        'ComboBoxText1
        '
        Me.ComboBoxText1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxText1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBoxText1.FormattingEnabled = True
        Me.ComboBoxText1.Items.AddRange(New Object() {"---"})
        Me.ComboBoxText1.Location = New System.Drawing.Point(21, 70)
        Me.ComboBoxText1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ComboBoxText1.Name = "ComboBoxText1"
        Me.ComboBoxText1.Size = New System.Drawing.Size(358, 28)
        Me.ComboBoxText1.Sorted = True
        Me.ComboBoxText1.TabIndex = 51
        Me.ComboBoxText1.Tag = "26"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.Button22)
        Me.GroupBox5.Controls.Add(Me.Button19)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.TextBoxDatum)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(12, 621)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(554, 63)
        Me.GroupBox5.TabIndex = 71
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Datum výdeje povolenek a uskutečnění plateb"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.Location = New System.Drawing.Point(303, 23)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(249, 36)
        Me.Label17.TabIndex = 76
        Me.Label17.Text = "Společné datum pro všechny na tomto formuláři uvedené povoleneky a platby."
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button22.Location = New System.Drawing.Point(225, 25)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(63, 29)
        Me.Button22.TabIndex = 75
        Me.Button22.Text = "Včera"
        Me.Button22.UseVisualStyleBackColor = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button19.Location = New System.Drawing.Point(158, 25)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(63, 29)
        Me.Button19.TabIndex = 74
        Me.Button19.Text = "Dnes"
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(2, 28)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 22)
        Me.Label18.TabIndex = 72
        Me.Label18.Text = "Dne"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxDatum
        '
        Me.TextBoxDatum.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBoxDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBoxDatum.Location = New System.Drawing.Point(53, 27)
        Me.TextBoxDatum.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxDatum.MaxLength = 10
        Me.TextBoxDatum.Name = "TextBoxDatum"
        Me.TextBoxDatum.Size = New System.Drawing.Size(100, 26)
        Me.TextBoxDatum.TabIndex = 73
        Me.TextBoxDatum.Tag = "41"
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button7.Location = New System.Drawing.Point(581, 649)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(80, 31)
        Me.Button7.TabIndex = 78
        Me.Button7.Text = "Uložit"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button8.Location = New System.Drawing.Point(673, 649)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(80, 31)
        Me.Button8.TabIndex = 79
        Me.Button8.Text = "Storno"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NačístDržitelePovolenkyToolStripMenuItem, Me.SmažLístekToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(764, 24)
        Me.MenuStrip1.TabIndex = 75
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'NačístDržitelePovolenkyToolStripMenuItem
        '
        Me.NačístDržitelePovolenkyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZLetošníhoRokuToolStripMenuItem, Me.ZMinuléhoRokuToolStripMenuItem})
        Me.NačístDržitelePovolenkyToolStripMenuItem.Name = "NačístDržitelePovolenkyToolStripMenuItem"
        Me.NačístDržitelePovolenkyToolStripMenuItem.Size = New System.Drawing.Size(151, 20)
        Me.NačístDržitelePovolenkyToolStripMenuItem.Text = "Načíst držitele povolenky"
        '
        'ZLetošníhoRokuToolStripMenuItem
        '
        Me.ZLetošníhoRokuToolStripMenuItem.Name = "ZLetošníhoRokuToolStripMenuItem"
        Me.ZLetošníhoRokuToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ZLetošníhoRokuToolStripMenuItem.Text = "Z letošního roku"
        '
        'ZMinuléhoRokuToolStripMenuItem
        '
        Me.ZMinuléhoRokuToolStripMenuItem.Name = "ZMinuléhoRokuToolStripMenuItem"
        Me.ZMinuléhoRokuToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ZMinuléhoRokuToolStripMenuItem.Text = "Z minulého roku"
        '
        'SmažLístekToolStripMenuItem
        '
        Me.SmažLístekToolStripMenuItem.Name = "SmažLístekToolStripMenuItem"
        Me.SmažLístekToolStripMenuItem.Size = New System.Drawing.Size(77, 20)
        Me.SmažLístekToolStripMenuItem.Text = "Smaž lístek"
        '
        'VydejHostovskePovolenky
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(764, 690)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "VydejHostovskePovolenky"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Výdej hostovské povolenky"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
