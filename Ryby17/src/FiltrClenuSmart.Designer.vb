<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FiltrClenuSmart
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
        Me.GroupBoxStav = New System.Windows.Forms.GroupBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.GroupBoxVek = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.GroupBoxZnamka = New System.Windows.Forms.GroupBox()
        Me.RadioButton18 = New System.Windows.Forms.RadioButton()
        Me.RadioButton19 = New System.Windows.Forms.RadioButton()
        Me.RadioButton20 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxOmezeni = New System.Windows.Forms.GroupBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.GroupBoxBrigady = New System.Windows.Forms.GroupBox()
        Me.RadioButton25 = New System.Windows.Forms.RadioButton()
        Me.RadioButton26 = New System.Windows.Forms.RadioButton()
        Me.RadioButton27 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxDalsi = New System.Windows.Forms.GroupBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.CheckBox28 = New System.Windows.Forms.CheckBox()
        Me.CheckBox29 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxSkupina = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxRazeni = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBoxStav.SuspendLayout()
        Me.GroupBoxVek.SuspendLayout()
        Me.GroupBoxZnamka.SuspendLayout()
        Me.GroupBoxOmezeni.SuspendLayout()
        Me.GroupBoxBrigady.SuspendLayout()
        Me.GroupBoxDalsi.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxStav
        '
        Me.GroupBoxStav.Controls.Add(Me.CheckBox17)
        Me.GroupBoxStav.Controls.Add(Me.CheckBox16)
        Me.GroupBoxStav.Controls.Add(Me.CheckBox15)
        Me.GroupBoxStav.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBoxStav.Location = New System.Drawing.Point(10, 7)
        Me.GroupBoxStav.Name = "GroupBoxStav"
        Me.GroupBoxStav.Size = New System.Drawing.Size(250, 110)
        Me.GroupBoxStav.TabIndex = 0
        Me.GroupBoxStav.TabStop = False
        Me.GroupBoxStav.Text = " Stav členství "
        '
        'CheckBox15
        '
        Me.CheckBox15.Checked = True
        Me.CheckBox15.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox15.Location = New System.Drawing.Point(14, 22)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(226, 24)
        Me.CheckBox15.TabIndex = 0
        Me.CheckBox15.Text = "Člen"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox16.Location = New System.Drawing.Point(14, 48)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(226, 24)
        Me.CheckBox16.TabIndex = 1
        Me.CheckBox16.Text = "Čestné"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        Me.CheckBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox17.Location = New System.Drawing.Point(14, 74)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(226, 24)
        Me.CheckBox17.TabIndex = 2
        Me.CheckBox17.Text = "ostatní (ukončené, ---)"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'GroupBoxVek
        '
        Me.GroupBoxVek.Controls.Add(Me.CheckBox4)
        Me.GroupBoxVek.Controls.Add(Me.CheckBox3)
        Me.GroupBoxVek.Controls.Add(Me.CheckBox2)
        Me.GroupBoxVek.Controls.Add(Me.CheckBox1)
        Me.GroupBoxVek.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBoxVek.Location = New System.Drawing.Point(10, 122)
        Me.GroupBoxVek.Name = "GroupBoxVek"
        Me.GroupBoxVek.Size = New System.Drawing.Size(250, 136)
        Me.GroupBoxVek.TabIndex = 1
        Me.GroupBoxVek.TabStop = False
        Me.GroupBoxVek.Text = " Věková skupina "
        '
        'CheckBox1
        '
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(14, 22)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(226, 24)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Děti"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(14, 48)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(226, 24)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "Dorost"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(14, 74)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(226, 24)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Text = "Dospělí"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(14, 100)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(226, 24)
        Me.CheckBox4.TabIndex = 3
        Me.CheckBox4.Text = "Důchodci"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'GroupBoxZnamka
        '
        Me.GroupBoxZnamka.Controls.Add(Me.RadioButton20)
        Me.GroupBoxZnamka.Controls.Add(Me.RadioButton19)
        Me.GroupBoxZnamka.Controls.Add(Me.RadioButton18)
        Me.GroupBoxZnamka.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBoxZnamka.Location = New System.Drawing.Point(10, 263)
        Me.GroupBoxZnamka.Name = "GroupBoxZnamka"
        Me.GroupBoxZnamka.Size = New System.Drawing.Size(250, 110)
        Me.GroupBoxZnamka.TabIndex = 2
        Me.GroupBoxZnamka.TabStop = False
        Me.GroupBoxZnamka.Text = " Členská známka "
        '
        'RadioButton18
        '
        Me.RadioButton18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButton18.Location = New System.Drawing.Point(14, 22)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(226, 24)
        Me.RadioButton18.TabIndex = 0
        Me.RadioButton18.Text = "zaplacena"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'RadioButton19
        '
        Me.RadioButton19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButton19.Location = New System.Drawing.Point(14, 48)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(226, 24)
        Me.RadioButton19.TabIndex = 1
        Me.RadioButton19.Text = "nezaplacena"
        Me.RadioButton19.UseVisualStyleBackColor = True
        '
        'RadioButton20
        '
        Me.RadioButton20.Checked = True
        Me.RadioButton20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButton20.Location = New System.Drawing.Point(14, 74)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(226, 24)
        Me.RadioButton20.TabIndex = 2
        Me.RadioButton20.TabStop = True
        Me.RadioButton20.Text = "vše"
        Me.RadioButton20.UseVisualStyleBackColor = True
        '
        'GroupBoxOmezeni
        '
        Me.GroupBoxOmezeni.Controls.Add(Me.CheckBox14)
        Me.GroupBoxOmezeni.Controls.Add(Me.CheckBox13)
        Me.GroupBoxOmezeni.Controls.Add(Me.CheckBox12)
        Me.GroupBoxOmezeni.Controls.Add(Me.CheckBox11)
        Me.GroupBoxOmezeni.Controls.Add(Me.CheckBox10)
        Me.GroupBoxOmezeni.Controls.Add(Me.CheckBox9)
        Me.GroupBoxOmezeni.Controls.Add(Me.CheckBox8)
        Me.GroupBoxOmezeni.Controls.Add(Me.CheckBox7)
        Me.GroupBoxOmezeni.Controls.Add(Me.CheckBox6)
        Me.GroupBoxOmezeni.Controls.Add(Me.CheckBox5)
        Me.GroupBoxOmezeni.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBoxOmezeni.Location = New System.Drawing.Point(270, 7)
        Me.GroupBoxOmezeni.Name = "GroupBoxOmezeni"
        Me.GroupBoxOmezeni.Size = New System.Drawing.Size(250, 162)
        Me.GroupBoxOmezeni.TabIndex = 3
        Me.GroupBoxOmezeni.TabStop = False
        Me.GroupBoxOmezeni.Text = " Brigádní omezení "
        '
        'CheckBox5
        '
        Me.CheckBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox5.Location = New System.Drawing.Point(14, 22)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(110, 24)
        Me.CheckBox5.TabIndex = 0
        Me.CheckBox5.Text = "Žádné"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox6.Location = New System.Drawing.Point(14, 48)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(110, 24)
        Me.CheckBox6.TabIndex = 1
        Me.CheckBox6.Text = "Invalida"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox7.Location = New System.Drawing.Point(14, 74)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(110, 24)
        Me.CheckBox7.TabIndex = 2
        Me.CheckBox7.Text = "ZTP"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox8.Location = New System.Drawing.Point(14, 100)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(110, 24)
        Me.CheckBox8.TabIndex = 3
        Me.CheckBox8.Text = "Důchodce"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox9.Location = New System.Drawing.Point(14, 126)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(110, 24)
        Me.CheckBox9.TabIndex = 4
        Me.CheckBox9.Text = "Sponzor"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox10.Location = New System.Drawing.Point(128, 22)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(116, 24)
        Me.CheckBox10.TabIndex = 5
        Me.CheckBox10.Text = "Funkcionář"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox11.Location = New System.Drawing.Point(128, 48)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(116, 24)
        Me.CheckBox11.TabIndex = 6
        Me.CheckBox11.Text = "Dítě"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox12.Location = New System.Drawing.Point(128, 74)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(116, 24)
        Me.CheckBox12.TabIndex = 7
        Me.CheckBox12.Text = "Žena"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox13.Location = New System.Drawing.Point(128, 100)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(116, 24)
        Me.CheckBox13.TabIndex = 8
        Me.CheckBox13.Text = "Dorost"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox14.Location = New System.Drawing.Point(128, 126)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(116, 24)
        Me.CheckBox14.TabIndex = 9
        Me.CheckBox14.Text = "Osvobozen"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'GroupBoxBrigady
        '
        Me.GroupBoxBrigady.Controls.Add(Me.RadioButton27)
        Me.GroupBoxBrigady.Controls.Add(Me.RadioButton26)
        Me.GroupBoxBrigady.Controls.Add(Me.RadioButton25)
        Me.GroupBoxBrigady.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBoxBrigady.Location = New System.Drawing.Point(270, 174)
        Me.GroupBoxBrigady.Name = "GroupBoxBrigady"
        Me.GroupBoxBrigady.Size = New System.Drawing.Size(250, 110)
        Me.GroupBoxBrigady.TabIndex = 4
        Me.GroupBoxBrigady.TabStop = False
        Me.GroupBoxBrigady.Text = " Brigádní povinnost "
        '
        'RadioButton25
        '
        Me.RadioButton25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButton25.Location = New System.Drawing.Point(14, 22)
        Me.RadioButton25.Name = "RadioButton25"
        Me.RadioButton25.Size = New System.Drawing.Size(226, 24)
        Me.RadioButton25.TabIndex = 0
        Me.RadioButton25.Text = "splněna"
        Me.RadioButton25.UseVisualStyleBackColor = True
        '
        'RadioButton26
        '
        Me.RadioButton26.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButton26.Location = New System.Drawing.Point(14, 48)
        Me.RadioButton26.Name = "RadioButton26"
        Me.RadioButton26.Size = New System.Drawing.Size(226, 24)
        Me.RadioButton26.TabIndex = 1
        Me.RadioButton26.Text = "nesplněna"
        Me.RadioButton26.UseVisualStyleBackColor = True
        '
        'RadioButton27
        '
        Me.RadioButton27.Checked = True
        Me.RadioButton27.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButton27.Location = New System.Drawing.Point(14, 74)
        Me.RadioButton27.Name = "RadioButton27"
        Me.RadioButton27.Size = New System.Drawing.Size(226, 24)
        Me.RadioButton27.TabIndex = 2
        Me.RadioButton27.TabStop = True
        Me.RadioButton27.Text = "vše"
        Me.RadioButton27.UseVisualStyleBackColor = True
        '
        'GroupBoxDalsi
        '
        Me.GroupBoxDalsi.Controls.Add(Me.CheckBox29)
        Me.GroupBoxDalsi.Controls.Add(Me.CheckBox28)
        Me.GroupBoxDalsi.Controls.Add(Me.CheckBox24)
        Me.GroupBoxDalsi.Controls.Add(Me.CheckBox23)
        Me.GroupBoxDalsi.Controls.Add(Me.CheckBox22)
        Me.GroupBoxDalsi.Controls.Add(Me.CheckBox21)
        Me.GroupBoxDalsi.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBoxDalsi.Location = New System.Drawing.Point(530, 7)
        Me.GroupBoxDalsi.Name = "GroupBoxDalsi"
        Me.GroupBoxDalsi.Size = New System.Drawing.Size(330, 188)
        Me.GroupBoxDalsi.TabIndex = 5
        Me.GroupBoxDalsi.TabStop = False
        Me.GroupBoxDalsi.Text = " Další podmínky "
        '
        'CheckBox21
        '
        Me.CheckBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox21.Location = New System.Drawing.Point(14, 22)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(306, 24)
        Me.CheckBox21.TabIndex = 0
        Me.CheckBox21.Text = "pouze ženy"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox22.Location = New System.Drawing.Point(14, 48)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(306, 24)
        Me.CheckBox22.TabIndex = 1
        Me.CheckBox22.Text = "pouze plátci brigád"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'CheckBox23
        '
        Me.CheckBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox23.Location = New System.Drawing.Point(14, 74)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(306, 24)
        Me.CheckBox23.TabIndex = 2
        Me.CheckBox23.Text = "bez souhlasu GDPR"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox24.Location = New System.Drawing.Point(14, 100)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(306, 24)
        Me.CheckBox24.TabIndex = 3
        Me.CheckBox24.Text = "s upozorněním"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'CheckBox28
        '
        Me.CheckBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox28.Location = New System.Drawing.Point(14, 126)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(306, 24)
        Me.CheckBox28.TabIndex = 4
        Me.CheckBox28.Text = "s nevráceným výkazem úlovků"
        Me.CheckBox28.UseVisualStyleBackColor = True
        '
        'CheckBox29
        '
        Me.CheckBox29.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox29.Location = New System.Drawing.Point(14, 152)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(306, 24)
        Me.CheckBox29.TabIndex = 5
        Me.CheckBox29.Text = "pouze označené karty"
        Me.CheckBox29.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(534, 206)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 24)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Skupina členů"
        '
        'ComboBoxSkupina
        '
        Me.ComboBoxSkupina.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSkupina.FormattingEnabled = True
        Me.ComboBoxSkupina.Items.AddRange(New Object() {"vše"})
        Me.ComboBoxSkupina.Location = New System.Drawing.Point(670, 203)
        Me.ComboBoxSkupina.Name = "ComboBoxSkupina"
        Me.ComboBoxSkupina.Size = New System.Drawing.Size(190, 28)
        Me.ComboBoxSkupina.Sorted = True
        Me.ComboBoxSkupina.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(534, 242)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 24)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Řadit podle"
        '
        'ComboBoxRazeni
        '
        Me.ComboBoxRazeni.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRazeni.FormattingEnabled = True
        Me.ComboBoxRazeni.Items.AddRange(New Object() {"příjmení a jména", "čísla legitimace", "data narození"})
        Me.ComboBoxRazeni.Location = New System.Drawing.Point(670, 239)
        Me.ComboBoxRazeni.Name = "ComboBoxRazeni"
        Me.ComboBoxRazeni.Size = New System.Drawing.Size(190, 28)
        Me.ComboBoxRazeni.TabIndex = 9
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(534, 300)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(326, 34)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Pokračuj"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.Location = New System.Drawing.Point(534, 339)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(326, 34)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "Storno"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'FiltrClenuSmart
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(870, 381)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ComboBoxRazeni)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBoxSkupina)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBoxDalsi)
        Me.Controls.Add(Me.GroupBoxBrigady)
        Me.Controls.Add(Me.GroupBoxOmezeni)
        Me.Controls.Add(Me.GroupBoxZnamka)
        Me.Controls.Add(Me.GroupBoxVek)
        Me.Controls.Add(Me.GroupBoxStav)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FiltrClenuSmart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Filtr smart - karty členů"
        Me.GroupBoxStav.ResumeLayout(False)
        Me.GroupBoxVek.ResumeLayout(False)
        Me.GroupBoxZnamka.ResumeLayout(False)
        Me.GroupBoxOmezeni.ResumeLayout(False)
        Me.GroupBoxBrigady.ResumeLayout(False)
        Me.GroupBoxDalsi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBoxStav As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxVek As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxZnamka As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton18 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton19 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton20 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxOmezeni As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxBrigady As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton25 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton26 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton27 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxDalsi As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxSkupina As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxRazeni As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
