<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BrigadyDetail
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
        Dim HodinyLabel As System.Windows.Forms.Label
        Dim FormaPlneniLabel As System.Windows.Forms.Label
        Dim MistoLabel As System.Windows.Forms.Label
        Dim PraceLabel As System.Windows.Forms.Label
        Dim KontrolovalLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BrigadyDetail))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.KartyClenuDataSet = New Ryby17.KartyClenuDataSet()
        Me.BrigadyBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TableAdapterManager = New Ryby17.KartyClenuDataSetTableAdapters.TableAdapterManager()
        Me.BrigadyTableAdapter = New Ryby17.KartyClenuDataSetTableAdapters.BrigadyTableAdapter()
        Me.BrigadyBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BrigadyBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.BrigadyDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.KontrolovalComboBox = New System.Windows.Forms.ComboBox()
        Me.PraceComboBox = New System.Windows.Forms.ComboBox()
        Me.MistoComboBox = New System.Windows.Forms.ComboBox()
        Me.FormaPlneniComboBox = New System.Windows.Forms.ComboBox()
        Me.HodinyTextBox = New System.Windows.Forms.TextBox()
        Me.DatumTextBox = New System.Windows.Forms.TextBox()
        Me.LabelUlozeno = New System.Windows.Forms.Label()
        DatumLabel = New System.Windows.Forms.Label()
        HodinyLabel = New System.Windows.Forms.Label()
        FormaPlneniLabel = New System.Windows.Forms.Label()
        MistoLabel = New System.Windows.Forms.Label()
        PraceLabel = New System.Windows.Forms.Label()
        KontrolovalLabel = New System.Windows.Forms.Label()
        CType(Me.KartyClenuDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BrigadyBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BrigadyBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BrigadyBindingNavigator.SuspendLayout()
        CType(Me.BrigadyDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DatumLabel
        '
        DatumLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DatumLabel.Location = New System.Drawing.Point(24, 25)
        DatumLabel.Name = "DatumLabel"
        DatumLabel.Size = New System.Drawing.Size(67, 20)
        DatumLabel.TabIndex = 2
        DatumLabel.Text = "Datum"
        '
        'HodinyLabel
        '
        HodinyLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        HodinyLabel.Location = New System.Drawing.Point(24, 55)
        HodinyLabel.Name = "HodinyLabel"
        HodinyLabel.Size = New System.Drawing.Size(69, 20)
        HodinyLabel.TabIndex = 6
        HodinyLabel.Text = "Hodiny"
        '
        'FormaPlneniLabel
        '
        FormaPlneniLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        FormaPlneniLabel.Location = New System.Drawing.Point(24, 85)
        FormaPlneniLabel.Name = "FormaPlneniLabel"
        FormaPlneniLabel.Size = New System.Drawing.Size(119, 20)
        FormaPlneniLabel.TabIndex = 10
        FormaPlneniLabel.Text = "Forma plnění"
        '
        'MistoLabel
        '
        MistoLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        MistoLabel.Location = New System.Drawing.Point(289, 55)
        MistoLabel.Name = "MistoLabel"
        MistoLabel.Size = New System.Drawing.Size(57, 20)
        MistoLabel.TabIndex = 8
        MistoLabel.Text = "Místo"
        '
        'PraceLabel
        '
        PraceLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        PraceLabel.Location = New System.Drawing.Point(286, 25)
        PraceLabel.Name = "PraceLabel"
        PraceLabel.Size = New System.Drawing.Size(60, 20)
        PraceLabel.TabIndex = 4
        PraceLabel.Text = "Práce"
        '
        'KontrolovalLabel
        '
        KontrolovalLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        KontrolovalLabel.Location = New System.Drawing.Point(289, 85)
        KontrolovalLabel.Name = "KontrolovalLabel"
        KontrolovalLabel.Size = New System.Drawing.Size(103, 20)
        KontrolovalLabel.TabIndex = 12
        KontrolovalLabel.Text = "Kontroloval"
        '
        'KartyClenuDataSet
        '
        Me.KartyClenuDataSet.DataSetName = "KartyClenuDataSet"
        Me.KartyClenuDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BrigadyBindingSource
        '
        Me.BrigadyBindingSource.DataMember = "Brigady"
        Me.BrigadyBindingSource.DataSource = Me.KartyClenuDataSet
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.BrigadyTableAdapter = Me.BrigadyTableAdapter
        Me.TableAdapterManager.CleniTableAdapter = Nothing
        Me.TableAdapterManager.KarnaOpatreniTableAdapter = Nothing
        Me.TableAdapterManager.MimoradneUlovkyTableAdapter = Nothing
        Me.TableAdapterManager.PlatbyTableAdapter = Nothing
        Me.TableAdapterManager.PovolenkyTableAdapter = Nothing
        Me.TableAdapterManager.PoznamkyTableAdapter = Nothing
        Me.TableAdapterManager.UlovkyTableAdapter = Nothing
        Me.TableAdapterManager.UpdateOrder = Ryby17.KartyClenuDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        Me.TableAdapterManager.VyznamenaniTableAdapter = Nothing
        '
        'BrigadyTableAdapter
        '
        Me.BrigadyTableAdapter.ClearBeforeFill = True
        '
        'BrigadyBindingNavigator
        '
        Me.BrigadyBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.BrigadyBindingNavigator.BindingSource = Me.BrigadyBindingSource
        Me.BrigadyBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.BrigadyBindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.BrigadyBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.BrigadyBindingNavigatorSaveItem})
        Me.BrigadyBindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.BrigadyBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.BrigadyBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.BrigadyBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.BrigadyBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.BrigadyBindingNavigator.Name = "BrigadyBindingNavigator"
        Me.BrigadyBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.BrigadyBindingNavigator.Size = New System.Drawing.Size(729, 25)
        Me.BrigadyBindingNavigator.TabIndex = 0
        Me.BrigadyBindingNavigator.Text = "BindingNavigator1"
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
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.Text = "Delete"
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
        'BrigadyBindingNavigatorSaveItem
        '
        Me.BrigadyBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BrigadyBindingNavigatorSaveItem.Image = CType(resources.GetObject("BrigadyBindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.BrigadyBindingNavigatorSaveItem.Name = "BrigadyBindingNavigatorSaveItem"
        Me.BrigadyBindingNavigatorSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.BrigadyBindingNavigatorSaveItem.Text = "Save Data"
        '
        'BrigadyDataGridView
        '
        Me.BrigadyDataGridView.AllowUserToAddRows = False
        Me.BrigadyDataGridView.AutoGenerateColumns = False
        Me.BrigadyDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.BrigadyDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn5})
        Me.BrigadyDataGridView.DataSource = Me.BrigadyBindingSource
        Me.BrigadyDataGridView.Location = New System.Drawing.Point(12, 159)
        Me.BrigadyDataGridView.Name = "BrigadyDataGridView"
        Me.BrigadyDataGridView.ReadOnly = True
        Me.BrigadyDataGridView.Size = New System.Drawing.Size(705, 297)
        Me.BrigadyDataGridView.TabIndex = 14
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Datum"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Datum"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 120
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Hodiny"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn3.HeaderText = "Hodiny"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "FormaPlneni"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Plnění"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 200
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(KontrolovalLabel)
        Me.GroupBox1.Controls.Add(Me.KontrolovalComboBox)
        Me.GroupBox1.Controls.Add(PraceLabel)
        Me.GroupBox1.Controls.Add(Me.PraceComboBox)
        Me.GroupBox1.Controls.Add(MistoLabel)
        Me.GroupBox1.Controls.Add(Me.MistoComboBox)
        Me.GroupBox1.Controls.Add(FormaPlneniLabel)
        Me.GroupBox1.Controls.Add(Me.FormaPlneniComboBox)
        Me.GroupBox1.Controls.Add(HodinyLabel)
        Me.GroupBox1.Controls.Add(Me.HodinyTextBox)
        Me.GroupBox1.Controls.Add(DatumLabel)
        Me.GroupBox1.Controls.Add(Me.DatumTextBox)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(13, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(704, 124)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Brigády"
        '
        'KontrolovalComboBox
        '
        Me.KontrolovalComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BrigadyBindingSource, "Kontroloval", True))
        Me.KontrolovalComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KontrolovalComboBox.FormattingEnabled = True
        Me.KontrolovalComboBox.Items.AddRange(New Object() {"---"})
        Me.KontrolovalComboBox.Location = New System.Drawing.Point(398, 85)
        Me.KontrolovalComboBox.Name = "KontrolovalComboBox"
        Me.KontrolovalComboBox.Size = New System.Drawing.Size(275, 28)
        Me.KontrolovalComboBox.TabIndex = 13
        Me.KontrolovalComboBox.Tag = "15"
        '
        'PraceComboBox
        '
        Me.PraceComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BrigadyBindingSource, "Prace", True))
        Me.PraceComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PraceComboBox.FormattingEnabled = True
        Me.PraceComboBox.Items.AddRange(New Object() {"---"})
        Me.PraceComboBox.Location = New System.Drawing.Point(398, 25)
        Me.PraceComboBox.Name = "PraceComboBox"
        Me.PraceComboBox.Size = New System.Drawing.Size(275, 28)
        Me.PraceComboBox.TabIndex = 5
        Me.PraceComboBox.Tag = "11"
        '
        'MistoComboBox
        '
        Me.MistoComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BrigadyBindingSource, "Misto", True))
        Me.MistoComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.MistoComboBox.FormattingEnabled = True
        Me.MistoComboBox.Items.AddRange(New Object() {"---"})
        Me.MistoComboBox.Location = New System.Drawing.Point(398, 55)
        Me.MistoComboBox.Name = "MistoComboBox"
        Me.MistoComboBox.Size = New System.Drawing.Size(275, 28)
        Me.MistoComboBox.TabIndex = 9
        Me.MistoComboBox.Tag = "13"
        '
        'FormaPlneniComboBox
        '
        Me.FormaPlneniComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BrigadyBindingSource, "FormaPlneni", True))
        Me.FormaPlneniComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormaPlneniComboBox.FormattingEnabled = True
        Me.FormaPlneniComboBox.Items.AddRange(New Object() {"práce", "platba"})
        Me.FormaPlneniComboBox.Location = New System.Drawing.Point(149, 85)
        Me.FormaPlneniComboBox.Name = "FormaPlneniComboBox"
        Me.FormaPlneniComboBox.Size = New System.Drawing.Size(100, 28)
        Me.FormaPlneniComboBox.TabIndex = 11
        Me.FormaPlneniComboBox.Tag = "14"
        '
        'HodinyTextBox
        '
        Me.HodinyTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BrigadyBindingSource, "Hodiny", True))
        Me.HodinyTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.HodinyTextBox.Location = New System.Drawing.Point(149, 55)
        Me.HodinyTextBox.Name = "HodinyTextBox"
        Me.HodinyTextBox.Size = New System.Drawing.Size(100, 26)
        Me.HodinyTextBox.TabIndex = 7
        Me.HodinyTextBox.Tag = "12"
        '
        'DatumTextBox
        '
        Me.DatumTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BrigadyBindingSource, "Datum", True))
        Me.DatumTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DatumTextBox.Location = New System.Drawing.Point(149, 25)
        Me.DatumTextBox.Name = "DatumTextBox"
        Me.DatumTextBox.Size = New System.Drawing.Size(100, 26)
        Me.DatumTextBox.TabIndex = 3
        Me.DatumTextBox.Tag = "10"
        '
        'LabelUlozeno
        '
        Me.LabelUlozeno.BackColor = System.Drawing.Color.Lime
        Me.LabelUlozeno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelUlozeno.Location = New System.Drawing.Point(284, 3)
        Me.LabelUlozeno.Name = "LabelUlozeno"
        Me.LabelUlozeno.Size = New System.Drawing.Size(75, 21)
        Me.LabelUlozeno.TabIndex = 15
        Me.LabelUlozeno.Text = "Uloženo!"
        Me.LabelUlozeno.Visible = False
        '
        'BrigadyDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(729, 468)
        Me.Controls.Add(Me.LabelUlozeno)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BrigadyDataGridView)
        Me.Controls.Add(Me.BrigadyBindingNavigator)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "BrigadyDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Brigády"
        CType(Me.KartyClenuDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BrigadyBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BrigadyBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BrigadyBindingNavigator.ResumeLayout(False)
        Me.BrigadyBindingNavigator.PerformLayout()
        CType(Me.BrigadyDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BrigadyBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TableAdapterManager As Ryby17.KartyClenuDataSetTableAdapters.TableAdapterManager
    Friend WithEvents BrigadyBindingNavigator As System.Windows.Forms.BindingNavigator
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
    Friend WithEvents BrigadyBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BrigadyDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents BrigadyTableAdapter As Ryby17.KartyClenuDataSetTableAdapters.BrigadyTableAdapter
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents KontrolovalComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents PraceComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents MistoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents FormaPlneniComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents HodinyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DatumTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelUlozeno As Label
    Friend WithEvents KartyClenuDataSet As KartyClenuDataSet
End Class
