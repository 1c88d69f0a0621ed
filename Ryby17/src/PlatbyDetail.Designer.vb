<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PlatbyDetail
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
        Dim DatumLabel As System.Windows.Forms.Label
        Dim TextLabel As System.Windows.Forms.Label
        Dim CastkaPrijemLabel As System.Windows.Forms.Label
        Dim CastkaVydejLabel As System.Windows.Forms.Label
        Dim DokladLabel As System.Windows.Forms.Label
        Dim PokladniLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PlatbyDetail))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.KartyClenuDataSet = New Ryby17.KartyClenuDataSet()
        Me.PlatbyBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PlatbyTableAdapter = New Ryby17.KartyClenuDataSetTableAdapters.PlatbyTableAdapter()
        Me.TableAdapterManager = New Ryby17.KartyClenuDataSetTableAdapters.TableAdapterManager()
        Me.PlatbyBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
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
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hotovost = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PokladniComboBox = New System.Windows.Forms.ComboBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TextPopisLabel1 = New System.Windows.Forms.Label()
        Me.CastkaVydejTextBox = New System.Windows.Forms.TextBox()
        Me.CastkaPrijemTextBox = New System.Windows.Forms.TextBox()
        Me.DokladTextBox = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.HotovostCheckBox = New System.Windows.Forms.CheckBox()
        Me.DatumTextBox = New System.Windows.Forms.TextBox()
        Me.LabelUlozeno = New System.Windows.Forms.Label()
        DatumLabel = New System.Windows.Forms.Label()
        TextLabel = New System.Windows.Forms.Label()
        CastkaPrijemLabel = New System.Windows.Forms.Label()
        CastkaVydejLabel = New System.Windows.Forms.Label()
        DokladLabel = New System.Windows.Forms.Label()
        PokladniLabel = New System.Windows.Forms.Label()
        CType(Me.KartyClenuDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlatbyBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlatbyBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PlatbyBindingNavigator.SuspendLayout()
        CType(Me.PlatbyDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DatumLabel
        '
        DatumLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DatumLabel.Location = New System.Drawing.Point(20, 21)
        DatumLabel.Name = "DatumLabel"
        DatumLabel.Size = New System.Drawing.Size(78, 20)
        DatumLabel.TabIndex = 2
        DatumLabel.Text = "Datum"
        '
        'TextLabel
        '
        TextLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        TextLabel.Location = New System.Drawing.Point(20, 51)
        TextLabel.Name = "TextLabel"
        TextLabel.Size = New System.Drawing.Size(43, 20)
        TextLabel.TabIndex = 6
        TextLabel.Text = "Text"
        '
        'CastkaPrijemLabel
        '
        CastkaPrijemLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        CastkaPrijemLabel.Location = New System.Drawing.Point(20, 81)
        CastkaPrijemLabel.Name = "CastkaPrijemLabel"
        CastkaPrijemLabel.Size = New System.Drawing.Size(110, 20)
        CastkaPrijemLabel.TabIndex = 9
        CastkaPrijemLabel.Text = "Částka příjem"
        '
        'CastkaVydejLabel
        '
        CastkaVydejLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        CastkaVydejLabel.Location = New System.Drawing.Point(20, 111)
        CastkaVydejLabel.Name = "CastkaVydejLabel"
        CastkaVydejLabel.Size = New System.Drawing.Size(106, 20)
        CastkaVydejLabel.TabIndex = 11
        CastkaVydejLabel.Text = "Částka výdej"
        '
        'DokladLabel
        '
        DokladLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DokladLabel.Location = New System.Drawing.Point(20, 141)
        DokladLabel.Name = "DokladLabel"
        DokladLabel.Size = New System.Drawing.Size(123, 20)
        DokladLabel.TabIndex = 14
        DokladLabel.Text = "Číslo dokladu"
        '
        'PokladniLabel
        '
        PokladniLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        PokladniLabel.Location = New System.Drawing.Point(20, 171)
        PokladniLabel.Name = "PokladniLabel"
        PokladniLabel.Size = New System.Drawing.Size(110, 20)
        PokladniLabel.TabIndex = 16
        PokladniLabel.Text = "Pokladnní"
        '
        'KartyClenuDataSet
        '
        Me.KartyClenuDataSet.DataSetName = "KartyClenuDataSet"
        Me.KartyClenuDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'PlatbyBindingSource
        '
        Me.PlatbyBindingSource.DataMember = "Platby"
        Me.PlatbyBindingSource.DataSource = Me.KartyClenuDataSet
        '
        'PlatbyTableAdapter
        '
        Me.PlatbyTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.BrigadyTableAdapter = Nothing
        Me.TableAdapterManager.CleniTableAdapter = Nothing
        Me.TableAdapterManager.KarnaOpatreniTableAdapter = Nothing
        Me.TableAdapterManager.MimoradneUlovkyTableAdapter = Nothing
        Me.TableAdapterManager.PlatbyTableAdapter = Me.PlatbyTableAdapter
        Me.TableAdapterManager.PovolenkyTableAdapter = Nothing
        Me.TableAdapterManager.PoznamkyTableAdapter = Nothing
        Me.TableAdapterManager.UlovkyTableAdapter = Nothing
        Me.TableAdapterManager.UpdateOrder = Ryby17.KartyClenuDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        Me.TableAdapterManager.VyznamenaniTableAdapter = Nothing
        '
        'PlatbyBindingNavigator
        '
        Me.PlatbyBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.PlatbyBindingNavigator.BindingSource = Me.PlatbyBindingSource
        Me.PlatbyBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.PlatbyBindingNavigator.DeleteItem = Nothing
        Me.PlatbyBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.PlatbyBindingNavigatorSaveItem})
        Me.PlatbyBindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.PlatbyBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.PlatbyBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.PlatbyBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.PlatbyBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.PlatbyBindingNavigator.Name = "PlatbyBindingNavigator"
        Me.PlatbyBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.PlatbyBindingNavigator.Size = New System.Drawing.Size(715, 25)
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
        Me.PlatbyDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.TextPopis, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.Hotovost})
        Me.PlatbyDataGridView.DataSource = Me.PlatbyBindingSource
        Me.PlatbyDataGridView.Location = New System.Drawing.Point(12, 246)
        Me.PlatbyDataGridView.Name = "PlatbyDataGridView"
        Me.PlatbyDataGridView.ReadOnly = True
        Me.PlatbyDataGridView.Size = New System.Drawing.Size(691, 200)
        Me.PlatbyDataGridView.TabIndex = 16
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Datum"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Datum"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 110
        '
        'TextPopis
        '
        Me.TextPopis.DataPropertyName = "TextPopis"
        Me.TextPopis.HeaderText = "Text - Popis"
        Me.TextPopis.Name = "TextPopis"
        Me.TextPopis.ReadOnly = True
        Me.TextPopis.Width = 240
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
        Me.DataGridViewTextBoxColumn4.Width = 95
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
        Me.DataGridViewTextBoxColumn5.Width = 95
        '
        'Hotovost
        '
        Me.Hotovost.DataPropertyName = "Hotovost"
        Me.Hotovost.HeaderText = "Převodem"
        Me.Hotovost.Name = "Hotovost"
        Me.Hotovost.ReadOnly = True
        Me.Hotovost.Width = 90
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(PokladniLabel)
        Me.GroupBox1.Controls.Add(Me.PokladniComboBox)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.TextPopisLabel1)
        Me.GroupBox1.Controls.Add(Me.CastkaVydejTextBox)
        Me.GroupBox1.Controls.Add(Me.CastkaPrijemTextBox)
        Me.GroupBox1.Controls.Add(DokladLabel)
        Me.GroupBox1.Controls.Add(Me.DokladTextBox)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.HotovostCheckBox)
        Me.GroupBox1.Controls.Add(CastkaVydejLabel)
        Me.GroupBox1.Controls.Add(CastkaPrijemLabel)
        Me.GroupBox1.Controls.Add(TextLabel)
        Me.GroupBox1.Controls.Add(DatumLabel)
        Me.GroupBox1.Controls.Add(Me.DatumTextBox)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 26)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(691, 205)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Platba"
        '
        'PokladniComboBox
        '
        Me.PokladniComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PlatbyBindingSource, "Pokladni", True))
        Me.PokladniComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PokladniComboBox.FormattingEnabled = True
        Me.PokladniComboBox.Location = New System.Drawing.Point(149, 171)
        Me.PokladniComboBox.Name = "PokladniComboBox"
        Me.PokladniComboBox.Size = New System.Drawing.Size(336, 28)
        Me.PokladniComboBox.TabIndex = 17
        Me.PokladniComboBox.Tag = "14"
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button4.Location = New System.Drawing.Point(256, 140)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(401, 28)
        Me.Button4.TabIndex = 16
        Me.Button4.Text = "Vytisknout platební doklad plateb tohoto č. dokladu"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TextPopisLabel1
        '
        Me.TextPopisLabel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextPopisLabel1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PlatbyBindingSource, "TextPopis", True))
        Me.TextPopisLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextPopisLabel1.Location = New System.Drawing.Point(149, 51)
        Me.TextPopisLabel1.Name = "TextPopisLabel1"
        Me.TextPopisLabel1.Size = New System.Drawing.Size(291, 26)
        Me.TextPopisLabel1.TabIndex = 7
        Me.TextPopisLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CastkaVydejTextBox
        '
        Me.CastkaVydejTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PlatbyBindingSource, "CastkaVydej", True))
        Me.CastkaVydejTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CastkaVydejTextBox.Location = New System.Drawing.Point(149, 111)
        Me.CastkaVydejTextBox.MaxLength = 10
        Me.CastkaVydejTextBox.Name = "CastkaVydejTextBox"
        Me.CastkaVydejTextBox.Size = New System.Drawing.Size(100, 26)
        Me.CastkaVydejTextBox.TabIndex = 12
        Me.CastkaVydejTextBox.Tag = "12"
        '
        'CastkaPrijemTextBox
        '
        Me.CastkaPrijemTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PlatbyBindingSource, "CastkaPrijem", True))
        Me.CastkaPrijemTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CastkaPrijemTextBox.Location = New System.Drawing.Point(149, 81)
        Me.CastkaPrijemTextBox.MaxLength = 10
        Me.CastkaPrijemTextBox.Name = "CastkaPrijemTextBox"
        Me.CastkaPrijemTextBox.Size = New System.Drawing.Size(100, 26)
        Me.CastkaPrijemTextBox.TabIndex = 10
        Me.CastkaPrijemTextBox.Tag = "11"
        '
        'DokladTextBox
        '
        Me.DokladTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PlatbyBindingSource, "Doklad", True))
        Me.DokladTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DokladTextBox.Location = New System.Drawing.Point(149, 141)
        Me.DokladTextBox.MaxLength = 10
        Me.DokladTextBox.Name = "DokladTextBox"
        Me.DokladTextBox.Size = New System.Drawing.Size(100, 26)
        Me.DokladTextBox.TabIndex = 15
        Me.DokladTextBox.Tag = "13"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button3.Location = New System.Drawing.Point(458, 49)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(199, 28)
        Me.Button3.TabIndex = 8
        Me.Button3.Text = "Načíst z číselníku plateb"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.Location = New System.Drawing.Point(565, 17)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(92, 28)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Včera"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(458, 18)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(92, 28)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Dnes"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'HotovostCheckBox
        '
        Me.HotovostCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.PlatbyBindingSource, "Hotovost", True))
        Me.HotovostCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.HotovostCheckBox.ForeColor = System.Drawing.Color.Red
        Me.HotovostCheckBox.Location = New System.Drawing.Point(265, 96)
        Me.HotovostCheckBox.Name = "HotovostCheckBox"
        Me.HotovostCheckBox.Size = New System.Drawing.Size(175, 24)
        Me.HotovostCheckBox.TabIndex = 13
        Me.HotovostCheckBox.Text = "Placeno převodem"
        Me.HotovostCheckBox.UseVisualStyleBackColor = True
        '
        'DatumTextBox
        '
        Me.DatumTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PlatbyBindingSource, "Datum", True))
        Me.DatumTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DatumTextBox.Location = New System.Drawing.Point(149, 21)
        Me.DatumTextBox.MaxLength = 10
        Me.DatumTextBox.Name = "DatumTextBox"
        Me.DatumTextBox.Size = New System.Drawing.Size(100, 26)
        Me.DatumTextBox.TabIndex = 3
        Me.DatumTextBox.Tag = "10"
        '
        'LabelUlozeno
        '
        Me.LabelUlozeno.BackColor = System.Drawing.Color.Lime
        Me.LabelUlozeno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelUlozeno.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelUlozeno.Location = New System.Drawing.Point(280, 2)
        Me.LabelUlozeno.Name = "LabelUlozeno"
        Me.LabelUlozeno.Size = New System.Drawing.Size(75, 21)
        Me.LabelUlozeno.TabIndex = 37
        Me.LabelUlozeno.Text = "Uloženo!"
        Me.LabelUlozeno.Visible = False
        '
        'PlatbyDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(715, 457)
        Me.Controls.Add(Me.LabelUlozeno)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PlatbyDataGridView)
        Me.Controls.Add(Me.PlatbyBindingNavigator)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "PlatbyDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Platby"
        CType(Me.KartyClenuDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlatbyBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlatbyBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PlatbyBindingNavigator.ResumeLayout(False)
        Me.PlatbyBindingNavigator.PerformLayout()
        CType(Me.PlatbyDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents KartyClenuDataSet As KartyClenuDataSet
    Friend WithEvents PlatbyBindingSource As BindingSource
    Friend WithEvents PlatbyTableAdapter As KartyClenuDataSetTableAdapters.PlatbyTableAdapter
    Friend WithEvents TableAdapterManager As KartyClenuDataSetTableAdapters.TableAdapterManager
    Friend WithEvents PlatbyBindingNavigator As BindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As ToolStripSeparator
    Friend WithEvents PlatbyBindingNavigatorSaveItem As ToolStripButton
    Friend WithEvents PlatbyDataGridView As DataGridView
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents HotovostCheckBox As CheckBox
    Friend WithEvents DatumTextBox As TextBox
    Friend WithEvents Button3 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DokladTextBox As TextBox
    Friend WithEvents CastkaVydejTextBox As TextBox
    Friend WithEvents CastkaPrijemTextBox As TextBox
    Friend WithEvents TextPopisLabel1 As Label
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents TextPopis As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents Hotovost As DataGridViewCheckBoxColumn
    Friend WithEvents Button4 As Button
    Friend WithEvents PokladniComboBox As ComboBox
    Friend WithEvents LabelUlozeno As Label
End Class
