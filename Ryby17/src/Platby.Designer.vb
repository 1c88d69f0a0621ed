<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Platby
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
        Me.components = New System.ComponentModel.Container()
        Dim TextLabel As System.Windows.Forms.Label
        Dim CastkaPrijemLabel As System.Windows.Forms.Label
        Dim CastkaVydejLabel As System.Windows.Forms.Label
        Dim DatumLabel As System.Windows.Forms.Label
        Dim PlatilPrevzalLabel As System.Windows.Forms.Label
        Dim DokladLabel As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Platby))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PlatbyBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.PlatbyBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PlatbyDataSet = New PlatbyDataSet()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.PlatbyBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.PlatbyDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TextPopis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Doklad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PokladniComboBox = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.IDClenaLabel1 = New System.Windows.Forms.Label()
        Me.TextPopisComboBox = New System.Windows.Forms.ComboBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.HotovostCheckBox = New System.Windows.Forms.CheckBox()
        Me.DokladTextBox = New System.Windows.Forms.TextBox()
        Me.PlatilPrevzalTextBox = New System.Windows.Forms.TextBox()
        Me.DatumTextBox = New System.Windows.Forms.TextBox()
        Me.CastkaVydejTextBox = New System.Windows.Forms.TextBox()
        Me.CastkaPrijemTextBox = New System.Windows.Forms.TextBox()
        Me.KartyClenuDataSet = New KartyClenuDataSet()
        Me.PlatbyTableAdapter = New PlatbyDataSetTableAdapters.PlatbyTableAdapter()
        Me.TableAdapterManager = New PlatbyDataSetTableAdapters.TableAdapterManager()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.TiskDokladuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelUlozeno = New System.Windows.Forms.Label()
        TextLabel = New System.Windows.Forms.Label()
        CastkaPrijemLabel = New System.Windows.Forms.Label()
        CastkaVydejLabel = New System.Windows.Forms.Label()
        DatumLabel = New System.Windows.Forms.Label()
        PlatilPrevzalLabel = New System.Windows.Forms.Label()
        DokladLabel = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        CType(Me.PlatbyBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PlatbyBindingNavigator.SuspendLayout()
        CType(Me.PlatbyBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlatbyDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlatbyDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.KartyClenuDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextLabel
        '
        TextLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        TextLabel.Location = New System.Drawing.Point(366, 25)
        TextLabel.Name = "TextLabel"
        TextLabel.Size = New System.Drawing.Size(102, 20)
        TextLabel.TabIndex = 6
        TextLabel.Text = "Text - popis"
        '
        'CastkaPrijemLabel
        '
        CastkaPrijemLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        CastkaPrijemLabel.Location = New System.Drawing.Point(10, 52)
        CastkaPrijemLabel.Name = "CastkaPrijemLabel"
        CastkaPrijemLabel.Size = New System.Drawing.Size(55, 20)
        CastkaPrijemLabel.TabIndex = 8
        CastkaPrijemLabel.Text = "Příjem"
        '
        'CastkaVydejLabel
        '
        CastkaVydejLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        CastkaVydejLabel.Location = New System.Drawing.Point(191, 55)
        CastkaVydejLabel.Name = "CastkaVydejLabel"
        CastkaVydejLabel.Size = New System.Drawing.Size(55, 20)
        CastkaVydejLabel.TabIndex = 10
        CastkaVydejLabel.Text = "Výdej"
        '
        'DatumLabel
        '
        DatumLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DatumLabel.Location = New System.Drawing.Point(7, 25)
        DatumLabel.Name = "DatumLabel"
        DatumLabel.Size = New System.Drawing.Size(59, 20)
        DatumLabel.TabIndex = 2
        DatumLabel.Text = "Datum"
        '
        'PlatilPrevzalLabel
        '
        PlatilPrevzalLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        PlatilPrevzalLabel.Location = New System.Drawing.Point(10, 85)
        PlatilPrevzalLabel.Name = "PlatilPrevzalLabel"
        PlatilPrevzalLabel.Size = New System.Drawing.Size(116, 20)
        PlatilPrevzalLabel.TabIndex = 14
        PlatilPrevzalLabel.Text = "Platil / převzal"
        '
        'DokladLabel
        '
        DokladLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DokladLabel.Location = New System.Drawing.Point(191, 25)
        DokladLabel.Name = "DokladLabel"
        DokladLabel.Size = New System.Drawing.Size(61, 20)
        DokladLabel.TabIndex = 4
        DokladLabel.Text = "Doklad"
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Label1.Location = New System.Drawing.Point(10, 115)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(94, 20)
        Label1.TabIndex = 16
        Label1.Text = "Pokladní"
        '
        'PlatbyBindingNavigator
        '
        Me.PlatbyBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.PlatbyBindingNavigator.BindingSource = Me.PlatbyBindingSource
        Me.PlatbyBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.PlatbyBindingNavigator.DeleteItem = Nothing
        Me.PlatbyBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.PlatbyBindingNavigatorSaveItem})
        Me.PlatbyBindingNavigator.Location = New System.Drawing.Point(0, 24)
        Me.PlatbyBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.PlatbyBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.PlatbyBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.PlatbyBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.PlatbyBindingNavigator.Name = "PlatbyBindingNavigator"
        Me.PlatbyBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.PlatbyBindingNavigator.Size = New System.Drawing.Size(921, 25)
        Me.PlatbyBindingNavigator.TabIndex = 0
        Me.PlatbyBindingNavigator.Text = "BindingNavigator1"
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.Text = "Add new"
        '
        'PlatbyBindingSource
        '
        Me.PlatbyBindingSource.DataMember = "Platby"
        Me.PlatbyBindingSource.DataSource = Me.PlatbyDataSet
        '
        'PlatbyDataSet
        '
        Me.PlatbyDataSet.DataSetName = "PlatbyDataSet"
        Me.PlatbyDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(29, 22)
        Me.BindingNavigatorCountItem.Text = "z {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.Text = "Delete"
        '
        'PlatbyBindingNavigatorSaveItem
        '
        Me.PlatbyBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PlatbyBindingNavigatorSaveItem.Image = CType(resources.GetObject("PlatbyBindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.PlatbyBindingNavigatorSaveItem.Name = "PlatbyBindingNavigatorSaveItem"
        Me.PlatbyBindingNavigatorSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.PlatbyBindingNavigatorSaveItem.Text = "Save Data"
        '
        'PlatbyDataGridView
        '
        Me.PlatbyDataGridView.AllowUserToAddRows = False
        Me.PlatbyDataGridView.AutoGenerateColumns = False
        Me.PlatbyDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PlatbyDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.TextPopis, Me.Doklad, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        Me.PlatbyDataGridView.DataSource = Me.PlatbyBindingSource
        Me.PlatbyDataGridView.Location = New System.Drawing.Point(12, 213)
        Me.PlatbyDataGridView.Name = "PlatbyDataGridView"
        Me.PlatbyDataGridView.ReadOnly = True
        Me.PlatbyDataGridView.Size = New System.Drawing.Size(897, 242)
        Me.PlatbyDataGridView.TabIndex = 20
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Datum"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Datum"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'TextPopis
        '
        Me.TextPopis.DataPropertyName = "TextPopis"
        Me.TextPopis.HeaderText = "Text - popis"
        Me.TextPopis.Name = "TextPopis"
        Me.TextPopis.ReadOnly = True
        Me.TextPopis.Width = 430
        '
        'Doklad
        '
        Me.Doklad.DataPropertyName = "Doklad"
        Me.Doklad.HeaderText = "Doklad"
        Me.Doklad.Name = "Doklad"
        Me.Doklad.ReadOnly = True
        Me.Doklad.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Doklad.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "CastkaPrijem"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn4.HeaderText = "Příjem"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "CastkaVydej"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn5.HeaderText = "Výdej"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Label1)
        Me.GroupBox1.Controls.Add(Me.PokladniComboBox)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.TextPopisComboBox)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.HotovostCheckBox)
        Me.GroupBox1.Controls.Add(DokladLabel)
        Me.GroupBox1.Controls.Add(Me.DokladTextBox)
        Me.GroupBox1.Controls.Add(PlatilPrevzalLabel)
        Me.GroupBox1.Controls.Add(Me.PlatilPrevzalTextBox)
        Me.GroupBox1.Controls.Add(DatumLabel)
        Me.GroupBox1.Controls.Add(Me.DatumTextBox)
        Me.GroupBox1.Controls.Add(CastkaVydejLabel)
        Me.GroupBox1.Controls.Add(Me.CastkaVydejTextBox)
        Me.GroupBox1.Controls.Add(CastkaPrijemLabel)
        Me.GroupBox1.Controls.Add(Me.CastkaPrijemTextBox)
        Me.GroupBox1.Controls.Add(TextLabel)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 52)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(899, 155)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Záznam platby"
        '
        'PokladniComboBox
        '
        Me.PokladniComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PlatbyBindingSource, "Pokladni", True))
        Me.PokladniComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PokladniComboBox.FormattingEnabled = True
        Me.PokladniComboBox.Location = New System.Drawing.Point(130, 115)
        Me.PokladniComboBox.Name = "PokladniComboBox"
        Me.PokladniComboBox.Size = New System.Drawing.Size(458, 28)
        Me.PokladniComboBox.TabIndex = 17
        Me.PokladniComboBox.Tag = "16"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.IDClenaLabel1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(604, 85)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(275, 58)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " Legitimace "
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.Location = New System.Drawing.Point(208, 19)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(57, 26)
        Me.Button2.TabIndex = 19
        Me.Button2.Text = "Host"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(145, 19)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(57, 26)
        Me.Button1.TabIndex = 20
        Me.Button1.Text = "Člen"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'IDClenaLabel1
        '
        Me.IDClenaLabel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IDClenaLabel1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PlatbyBindingSource, "IDClena", True))
        Me.IDClenaLabel1.Location = New System.Drawing.Point(11, 21)
        Me.IDClenaLabel1.Name = "IDClenaLabel1"
        Me.IDClenaLabel1.Size = New System.Drawing.Size(128, 23)
        Me.IDClenaLabel1.TabIndex = 19
        Me.IDClenaLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextPopisComboBox
        '
        Me.TextPopisComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PlatbyBindingSource, "TextPopis", True))
        Me.TextPopisComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextPopisComboBox.FormattingEnabled = True
        Me.TextPopisComboBox.Location = New System.Drawing.Point(472, 25)
        Me.TextPopisComboBox.Name = "TextPopisComboBox"
        Me.TextPopisComboBox.Size = New System.Drawing.Size(407, 28)
        Me.TextPopisComboBox.TabIndex = 7
        Me.TextPopisComboBox.Tag = "12"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button3.Location = New System.Drawing.Point(370, 55)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(218, 25)
        Me.Button3.TabIndex = 12
        Me.Button3.Text = "Načíst částky z číselníku"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'HotovostCheckBox
        '
        Me.HotovostCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.PlatbyBindingSource, "Hotovost", True))
        Me.HotovostCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.HotovostCheckBox.ForeColor = System.Drawing.Color.Red
        Me.HotovostCheckBox.Location = New System.Drawing.Point(605, 57)
        Me.HotovostCheckBox.Name = "HotovostCheckBox"
        Me.HotovostCheckBox.Size = New System.Drawing.Size(176, 24)
        Me.HotovostCheckBox.TabIndex = 13
        Me.HotovostCheckBox.Text = "placeno převodem"
        Me.HotovostCheckBox.UseVisualStyleBackColor = True
        '
        'DokladTextBox
        '
        Me.DokladTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PlatbyBindingSource, "Doklad", True))
        Me.DokladTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DokladTextBox.Location = New System.Drawing.Point(259, 25)
        Me.DokladTextBox.MaxLength = 10
        Me.DokladTextBox.Name = "DokladTextBox"
        Me.DokladTextBox.Size = New System.Drawing.Size(100, 26)
        Me.DokladTextBox.TabIndex = 5
        Me.DokladTextBox.Tag = "11"
        '
        'PlatilPrevzalTextBox
        '
        Me.PlatilPrevzalTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PlatbyBindingSource, "PlatilPrevzal", True))
        Me.PlatilPrevzalTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PlatilPrevzalTextBox.Location = New System.Drawing.Point(130, 85)
        Me.PlatilPrevzalTextBox.Name = "PlatilPrevzalTextBox"
        Me.PlatilPrevzalTextBox.Size = New System.Drawing.Size(458, 26)
        Me.PlatilPrevzalTextBox.TabIndex = 15
        Me.PlatilPrevzalTextBox.Tag = "15"
        '
        'DatumTextBox
        '
        Me.DatumTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PlatbyBindingSource, "Datum", True))
        Me.DatumTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DatumTextBox.Location = New System.Drawing.Point(72, 25)
        Me.DatumTextBox.MaxLength = 10
        Me.DatumTextBox.Name = "DatumTextBox"
        Me.DatumTextBox.Size = New System.Drawing.Size(100, 26)
        Me.DatumTextBox.TabIndex = 3
        Me.DatumTextBox.Tag = "10"
        '
        'CastkaVydejTextBox
        '
        Me.CastkaVydejTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PlatbyBindingSource, "CastkaVydej", True))
        Me.CastkaVydejTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CastkaVydejTextBox.Location = New System.Drawing.Point(259, 55)
        Me.CastkaVydejTextBox.MaxLength = 0
        Me.CastkaVydejTextBox.Name = "CastkaVydejTextBox"
        Me.CastkaVydejTextBox.Size = New System.Drawing.Size(100, 26)
        Me.CastkaVydejTextBox.TabIndex = 11
        Me.CastkaVydejTextBox.Tag = "14"
        Me.CastkaVydejTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CastkaPrijemTextBox
        '
        Me.CastkaPrijemTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PlatbyBindingSource, "CastkaPrijem", True))
        Me.CastkaPrijemTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CastkaPrijemTextBox.Location = New System.Drawing.Point(71, 55)
        Me.CastkaPrijemTextBox.MaxLength = 10
        Me.CastkaPrijemTextBox.Name = "CastkaPrijemTextBox"
        Me.CastkaPrijemTextBox.Size = New System.Drawing.Size(100, 26)
        Me.CastkaPrijemTextBox.TabIndex = 9
        Me.CastkaPrijemTextBox.Tag = "13"
        Me.CastkaPrijemTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KartyClenuDataSet
        '
        Me.KartyClenuDataSet.DataSetName = "KartyClenuDataSet"
        Me.KartyClenuDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'PlatbyTableAdapter
        '
        Me.PlatbyTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.PlatbyTableAdapter = Me.PlatbyTableAdapter
        Me.TableAdapterManager.UpdateOrder = PlatbyDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TiskDokladuToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(921, 24)
        Me.MenuStrip1.TabIndex = 21
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'TiskDokladuToolStripMenuItem
        '
        Me.TiskDokladuToolStripMenuItem.Name = "TiskDokladuToolStripMenuItem"
        Me.TiskDokladuToolStripMenuItem.Size = New System.Drawing.Size(86, 20)
        Me.TiskDokladuToolStripMenuItem.Text = "Tisk dokladu"
        '
        'LabelUlozeno
        '
        Me.LabelUlozeno.BackColor = System.Drawing.Color.Lime
        Me.LabelUlozeno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelUlozeno.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelUlozeno.Location = New System.Drawing.Point(285, 26)
        Me.LabelUlozeno.Name = "LabelUlozeno"
        Me.LabelUlozeno.Size = New System.Drawing.Size(75, 21)
        Me.LabelUlozeno.TabIndex = 36
        Me.LabelUlozeno.Text = "Uloženo!"
        Me.LabelUlozeno.Visible = False
        '
        'Platby
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(921, 467)
        Me.Controls.Add(Me.LabelUlozeno)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PlatbyDataGridView)
        Me.Controls.Add(Me.PlatbyBindingNavigator)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Platby"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Platby"
        CType(Me.PlatbyBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PlatbyBindingNavigator.ResumeLayout(False)
        Me.PlatbyBindingNavigator.PerformLayout()
        CType(Me.PlatbyBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlatbyDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlatbyDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.KartyClenuDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PlatbyDataSet As PlatbyDataSet
    Friend WithEvents PlatbyBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PlatbyTableAdapter As PlatbyDataSetTableAdapters.PlatbyTableAdapter
    Friend WithEvents TableAdapterManager As PlatbyDataSetTableAdapters.TableAdapterManager
    Friend WithEvents PlatbyBindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PlatbyBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents PlatbyDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PlatilPrevzalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DatumTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CastkaVydejTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CastkaPrijemTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DokladTextBox As System.Windows.Forms.TextBox
    Friend WithEvents KartyClenuDataSet As KartyClenuDataSet
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HotovostCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TextPopisComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents IDClenaLabel1 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents TiskDokladuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextPopis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Doklad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PokladniComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents LabelUlozeno As System.Windows.Forms.Label
End Class
