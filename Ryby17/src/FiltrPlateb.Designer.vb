<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FiltrPlateb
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.VložitMěsícToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LedenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÚnorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BřezenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DubenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KvětenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ČervenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ČervenecToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SrpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZáříToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ŘíjenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListopadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProsinecToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 22)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Skupina plateb"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"všechny"})
        Me.ComboBox1.Location = New System.Drawing.Point(21, 47)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(328, 28)
        Me.ComboBox1.Sorted = True
        Me.ComboBox1.TabIndex = 1
        Me.ComboBox1.Tag = "10"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(46, 21)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBox1.MaxLength = 10
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(112, 26)
        Me.TextBox1.TabIndex = 6
        Me.TextBox1.Tag = "13"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(170, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 29)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "do"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(204, 21)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBox2.MaxLength = 10
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(112, 26)
        Me.TextBox2.TabIndex = 8
        Me.TextBox2.Tag = "14"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(21, 314)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(143, 31)
        Me.Button1.TabIndex = 16
        Me.Button1.Text = "Pokračuj"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.Location = New System.Drawing.Point(212, 314)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(143, 31)
        Me.Button2.TabIndex = 17
        Me.Button2.Text = "Storno"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(11, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 29)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "od"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button3.Location = New System.Drawing.Point(9, 51)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(78, 28)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "Celý rok"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(21, 166)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(334, 84)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Za období"
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button5.Location = New System.Drawing.Point(204, 51)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(118, 28)
        Me.Button5.TabIndex = 11
        Me.Button5.Text = "Minulý měsíc"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button4.Location = New System.Drawing.Point(93, 51)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(105, 28)
        Me.Button4.TabIndex = 10
        Me.Button4.Text = "Tento měsíc"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(48, 137)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(161, 24)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "pouze doklad číslo"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(215, 137)
        Me.TextBox3.MaxLength = 10
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(100, 26)
        Me.TextBox3.TabIndex = 3
        Me.TextBox3.Tag = "12"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(21, 253)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(334, 52)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Způsob platby"
        '
        'RadioButton3
        '
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(226, 23)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(102, 23)
        Me.RadioButton3.TabIndex = 15
        Me.RadioButton3.Text = "převodem"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(122, 23)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(90, 23)
        Me.RadioButton2.TabIndex = 14
        Me.RadioButton2.Text = "hotově"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(7, 23)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(90, 23)
        Me.RadioButton1.TabIndex = 13
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "všechny"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VložitMěsícToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(374, 24)
        Me.MenuStrip1.TabIndex = 18
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'VložitMěsícToolStripMenuItem
        '
        Me.VložitMěsícToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LedenToolStripMenuItem, Me.ÚnorToolStripMenuItem, Me.BřezenToolStripMenuItem, Me.DubenToolStripMenuItem, Me.KvětenToolStripMenuItem, Me.ČervenToolStripMenuItem, Me.ČervenecToolStripMenuItem, Me.SrpenToolStripMenuItem, Me.ZáříToolStripMenuItem, Me.ŘíjenToolStripMenuItem, Me.ListopadToolStripMenuItem, Me.ProsinecToolStripMenuItem})
        Me.VložitMěsícToolStripMenuItem.Name = "VložitMěsícToolStripMenuItem"
        Me.VložitMěsícToolStripMenuItem.Size = New System.Drawing.Size(82, 20)
        Me.VložitMěsícToolStripMenuItem.Text = "Vložit měsíc"
        '
        'LedenToolStripMenuItem
        '
        Me.LedenToolStripMenuItem.Name = "LedenToolStripMenuItem"
        Me.LedenToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.LedenToolStripMenuItem.Text = "leden"
        '
        'ÚnorToolStripMenuItem
        '
        Me.ÚnorToolStripMenuItem.Name = "ÚnorToolStripMenuItem"
        Me.ÚnorToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.ÚnorToolStripMenuItem.Text = "únor"
        '
        'BřezenToolStripMenuItem
        '
        Me.BřezenToolStripMenuItem.Name = "BřezenToolStripMenuItem"
        Me.BřezenToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.BřezenToolStripMenuItem.Text = "březen"
        '
        'DubenToolStripMenuItem
        '
        Me.DubenToolStripMenuItem.Name = "DubenToolStripMenuItem"
        Me.DubenToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.DubenToolStripMenuItem.Text = "duben"
        '
        'KvětenToolStripMenuItem
        '
        Me.KvětenToolStripMenuItem.Name = "KvětenToolStripMenuItem"
        Me.KvětenToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.KvětenToolStripMenuItem.Text = "květen"
        '
        'ČervenToolStripMenuItem
        '
        Me.ČervenToolStripMenuItem.Name = "ČervenToolStripMenuItem"
        Me.ČervenToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.ČervenToolStripMenuItem.Text = "červen"
        '
        'ČervenecToolStripMenuItem
        '
        Me.ČervenecToolStripMenuItem.Name = "ČervenecToolStripMenuItem"
        Me.ČervenecToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.ČervenecToolStripMenuItem.Text = "červenec"
        '
        'SrpenToolStripMenuItem
        '
        Me.SrpenToolStripMenuItem.Name = "SrpenToolStripMenuItem"
        Me.SrpenToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.SrpenToolStripMenuItem.Text = "srpen"
        '
        'ZáříToolStripMenuItem
        '
        Me.ZáříToolStripMenuItem.Name = "ZáříToolStripMenuItem"
        Me.ZáříToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.ZáříToolStripMenuItem.Text = "září"
        '
        'ŘíjenToolStripMenuItem
        '
        Me.ŘíjenToolStripMenuItem.Name = "ŘíjenToolStripMenuItem"
        Me.ŘíjenToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.ŘíjenToolStripMenuItem.Text = "říjen"
        '
        'ListopadToolStripMenuItem
        '
        Me.ListopadToolStripMenuItem.Name = "ListopadToolStripMenuItem"
        Me.ListopadToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.ListopadToolStripMenuItem.Text = "listopad"
        '
        'ProsinecToolStripMenuItem
        '
        Me.ProsinecToolStripMenuItem.Name = "ProsinecToolStripMenuItem"
        Me.ProsinecToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.ProsinecToolStripMenuItem.Text = "prosinec"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"všechny"})
        Me.ComboBox2.Location = New System.Drawing.Point(22, 101)
        Me.ComboBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(328, 28)
        Me.ComboBox2.Sorted = True
        Me.ComboBox2.TabIndex = 20
        Me.ComboBox2.Tag = "11"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 22)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Pokladní"
        '
        'FiltrPlateb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(374, 354)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FiltrPlateb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Filtr plateb"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Button3 As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Button5 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents VložitMěsícToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LedenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÚnorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BřezenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DubenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KvětenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ČervenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ČervenecToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SrpenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZáříToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ŘíjenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ListopadToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProsinecToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Label2 As Label
End Class
