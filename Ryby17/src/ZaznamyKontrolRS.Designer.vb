<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ZaznamyKontrolRS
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
        Me.components = New System.ComponentModel.Container()
        Dim CisloRSLabel As System.Windows.Forms.Label
        Dim DatumLabel As System.Windows.Forms.Label
        Dim RevirLabel As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZaznamyKontrolRS))
        Me.KontrolyRSDataSet = New Ryby17.KontrolyRSDataSet()
        Me.KontrolyRSBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KontrolyRSTableAdapter = New Ryby17.KontrolyRSDataSetTableAdapters.KontrolyRSTableAdapter()
        Me.TableAdapterManager = New Ryby17.KontrolyRSDataSetTableAdapters.TableAdapterManager()
        Me.KontrolyRSBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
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
        Me.KontrolyRSBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.KontrolyRSDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDClena = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.IDClenaLabel1 = New System.Windows.Forms.Label()
        Me.LabelDatum = New System.Windows.Forms.Label()
        Me.LabelIDClena = New System.Windows.Forms.Label()
        Me.LabelClenRS = New System.Windows.Forms.Label()
        Me.LabelRevirNazev = New System.Windows.Forms.Label()
        Me.RevirTextBox = New System.Windows.Forms.TextBox()
        Me.DatumTextBox = New System.Windows.Forms.TextBox()
        Me.CisloRSTextBox = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FiltrToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DoplnUdajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZavřítToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelUlozeno = New System.Windows.Forms.Label()
        CisloRSLabel = New System.Windows.Forms.Label()
        DatumLabel = New System.Windows.Forms.Label()
        RevirLabel = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        CType(Me.KontrolyRSDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KontrolyRSBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KontrolyRSBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KontrolyRSBindingNavigator.SuspendLayout()
        CType(Me.KontrolyRSDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CisloRSLabel
        '
        CisloRSLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        CisloRSLabel.Location = New System.Drawing.Point(14, 22)
        CisloRSLabel.Name = "CisloRSLabel"
        CisloRSLabel.Size = New System.Drawing.Size(120, 20)
        CisloRSLabel.TabIndex = 3
        CisloRSLabel.Text = "Číslo odznaku"
        '
        'DatumLabel
        '
        DatumLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DatumLabel.Location = New System.Drawing.Point(14, 52)
        DatumLabel.Name = "DatumLabel"
        DatumLabel.Size = New System.Drawing.Size(120, 20)
        DatumLabel.TabIndex = 6
        DatumLabel.Text = "Datum kontroly"
        '
        'RevirLabel
        '
        RevirLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        RevirLabel.Location = New System.Drawing.Point(14, 82)
        RevirLabel.Name = "RevirLabel"
        RevirLabel.Size = New System.Drawing.Size(143, 20)
        RevirLabel.TabIndex = 9
        RevirLabel.Text = "Kontrola na revíru"
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Label1.Location = New System.Drawing.Point(14, 112)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(143, 20)
        Label1.TabIndex = 12
        Label1.Text = "Č. leg. kontrolovaného"
        '
        'KontrolyRSDataSet
        '
        Me.KontrolyRSDataSet.DataSetName = "KontrolyRSDataSet"
        Me.KontrolyRSDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'KontrolyRSBindingSource
        '
        Me.KontrolyRSBindingSource.DataMember = "KontrolyRS"
        Me.KontrolyRSBindingSource.DataSource = Me.KontrolyRSDataSet
        '
        'KontrolyRSTableAdapter
        '
        Me.KontrolyRSTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.KontrolyRSTableAdapter = Me.KontrolyRSTableAdapter
        Me.TableAdapterManager.UpdateOrder = Ryby17.KontrolyRSDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'KontrolyRSBindingNavigator
        '
        Me.KontrolyRSBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.KontrolyRSBindingNavigator.BindingSource = Me.KontrolyRSBindingSource
        Me.KontrolyRSBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.KontrolyRSBindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.KontrolyRSBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.KontrolyRSBindingNavigatorSaveItem})
        Me.KontrolyRSBindingNavigator.Location = New System.Drawing.Point(0, 29)
        Me.KontrolyRSBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.KontrolyRSBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.KontrolyRSBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.KontrolyRSBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.KontrolyRSBindingNavigator.Name = "KontrolyRSBindingNavigator"
        Me.KontrolyRSBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.KontrolyRSBindingNavigator.Size = New System.Drawing.Size(763, 25)
        Me.KontrolyRSBindingNavigator.TabIndex = 1
        Me.KontrolyRSBindingNavigator.Text = "BindingNavigator1"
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
        'KontrolyRSBindingNavigatorSaveItem
        '
        Me.KontrolyRSBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.KontrolyRSBindingNavigatorSaveItem.Image = CType(resources.GetObject("KontrolyRSBindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.KontrolyRSBindingNavigatorSaveItem.Name = "KontrolyRSBindingNavigatorSaveItem"
        Me.KontrolyRSBindingNavigatorSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.KontrolyRSBindingNavigatorSaveItem.Text = "Save Data"
        '
        'KontrolyRSDataGridView
        '
        Me.KontrolyRSDataGridView.AllowUserToAddRows = False
        Me.KontrolyRSDataGridView.AutoGenerateColumns = False
        Me.KontrolyRSDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.KontrolyRSDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.IDClena})
        Me.KontrolyRSDataGridView.DataSource = Me.KontrolyRSBindingSource
        Me.KontrolyRSDataGridView.Location = New System.Drawing.Point(13, 215)
        Me.KontrolyRSDataGridView.Name = "KontrolyRSDataGridView"
        Me.KontrolyRSDataGridView.ReadOnly = True
        Me.KontrolyRSDataGridView.Size = New System.Drawing.Size(738, 264)
        Me.KontrolyRSDataGridView.TabIndex = 15
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "CisloRS"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Číslo odznaku"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 170
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Datum"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Datum"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 160
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Revir"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Číslo revíru"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 170
        '
        'IDClena
        '
        Me.IDClena.DataPropertyName = "IDClena"
        Me.IDClena.HeaderText = "Číslo legit."
        Me.IDClena.Name = "IDClena"
        Me.IDClena.ReadOnly = True
        Me.IDClena.Width = 170
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.IDClenaLabel1)
        Me.GroupBox1.Controls.Add(Me.LabelDatum)
        Me.GroupBox1.Controls.Add(Me.LabelIDClena)
        Me.GroupBox1.Controls.Add(Me.LabelClenRS)
        Me.GroupBox1.Controls.Add(Me.LabelRevirNazev)
        Me.GroupBox1.Controls.Add(Label1)
        Me.GroupBox1.Controls.Add(RevirLabel)
        Me.GroupBox1.Controls.Add(Me.RevirTextBox)
        Me.GroupBox1.Controls.Add(DatumLabel)
        Me.GroupBox1.Controls.Add(Me.DatumTextBox)
        Me.GroupBox1.Controls.Add(CisloRSLabel)
        Me.GroupBox1.Controls.Add(Me.CisloRSTextBox)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(13, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(738, 152)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Záznam kontroly RS"
        '
        'IDClenaLabel1
        '
        Me.IDClenaLabel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IDClenaLabel1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.KontrolyRSBindingSource, "IDClena", True))
        Me.IDClenaLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.IDClenaLabel1.Location = New System.Drawing.Point(165, 112)
        Me.IDClenaLabel1.Name = "IDClenaLabel1"
        Me.IDClenaLabel1.Size = New System.Drawing.Size(100, 26)
        Me.IDClenaLabel1.TabIndex = 15
        Me.IDClenaLabel1.Text = "0"
        Me.IDClenaLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDatum
        '
        Me.LabelDatum.Location = New System.Drawing.Point(276, 52)
        Me.LabelDatum.Name = "LabelDatum"
        Me.LabelDatum.Size = New System.Drawing.Size(447, 26)
        Me.LabelDatum.TabIndex = 8
        Me.LabelDatum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelIDClena
        '
        Me.LabelIDClena.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelIDClena.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelIDClena.Location = New System.Drawing.Point(276, 112)
        Me.LabelIDClena.Name = "LabelIDClena"
        Me.LabelIDClena.Size = New System.Drawing.Size(447, 26)
        Me.LabelIDClena.TabIndex = 14
        Me.LabelIDClena.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelClenRS
        '
        Me.LabelClenRS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelClenRS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelClenRS.Location = New System.Drawing.Point(276, 22)
        Me.LabelClenRS.Name = "LabelClenRS"
        Me.LabelClenRS.Size = New System.Drawing.Size(447, 26)
        Me.LabelClenRS.TabIndex = 5
        Me.LabelClenRS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelRevirNazev
        '
        Me.LabelRevirNazev.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelRevirNazev.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelRevirNazev.Location = New System.Drawing.Point(276, 82)
        Me.LabelRevirNazev.Name = "LabelRevirNazev"
        Me.LabelRevirNazev.Size = New System.Drawing.Size(447, 26)
        Me.LabelRevirNazev.TabIndex = 11
        Me.LabelRevirNazev.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RevirTextBox
        '
        Me.RevirTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.KontrolyRSBindingSource, "Revir", True))
        Me.RevirTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RevirTextBox.Location = New System.Drawing.Point(165, 82)
        Me.RevirTextBox.MaxLength = 6
        Me.RevirTextBox.Name = "RevirTextBox"
        Me.RevirTextBox.Size = New System.Drawing.Size(78, 26)
        Me.RevirTextBox.TabIndex = 10
        Me.RevirTextBox.Tag = "12"
        '
        'DatumTextBox
        '
        Me.DatumTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.KontrolyRSBindingSource, "Datum", True))
        Me.DatumTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DatumTextBox.Location = New System.Drawing.Point(165, 52)
        Me.DatumTextBox.MaxLength = 10
        Me.DatumTextBox.Name = "DatumTextBox"
        Me.DatumTextBox.Size = New System.Drawing.Size(100, 26)
        Me.DatumTextBox.TabIndex = 7
        Me.DatumTextBox.Tag = "11"
        '
        'CisloRSTextBox
        '
        Me.CisloRSTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.KontrolyRSBindingSource, "CisloRS", True))
        Me.CisloRSTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CisloRSTextBox.Location = New System.Drawing.Point(165, 22)
        Me.CisloRSTextBox.MaxLength = 10
        Me.CisloRSTextBox.Name = "CisloRSTextBox"
        Me.CisloRSTextBox.Size = New System.Drawing.Size(100, 26)
        Me.CisloRSTextBox.TabIndex = 4
        Me.CisloRSTextBox.Tag = "10"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FiltrToolStripMenuItem, Me.DoplnUdajToolStripMenuItem, Me.InfoToolStripMenuItem, Me.ZavřítToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(763, 29)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FiltrToolStripMenuItem
        '
        Me.FiltrToolStripMenuItem.Name = "FiltrToolStripMenuItem"
        Me.FiltrToolStripMenuItem.Size = New System.Drawing.Size(49, 25)
        Me.FiltrToolStripMenuItem.Text = "Filtr"
        '
        'DoplnUdajToolStripMenuItem
        '
        Me.DoplnUdajToolStripMenuItem.Name = "DoplnUdajToolStripMenuItem"
        Me.DoplnUdajToolStripMenuItem.Size = New System.Drawing.Size(98, 25)
        Me.DoplnUdajToolStripMenuItem.Text = "Doplň údaj"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(49, 25)
        Me.InfoToolStripMenuItem.Text = "Info"
        '
        'ZavřítToolStripMenuItem
        '
        Me.ZavřítToolStripMenuItem.Name = "ZavřítToolStripMenuItem"
        Me.ZavřítToolStripMenuItem.Size = New System.Drawing.Size(62, 25)
        Me.ZavřítToolStripMenuItem.Text = "Zavřít"
        '
        'LabelUlozeno
        '
        Me.LabelUlozeno.BackColor = System.Drawing.Color.Lime
        Me.LabelUlozeno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelUlozeno.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelUlozeno.Location = New System.Drawing.Point(289, 31)
        Me.LabelUlozeno.Name = "LabelUlozeno"
        Me.LabelUlozeno.Size = New System.Drawing.Size(75, 21)
        Me.LabelUlozeno.TabIndex = 41
        Me.LabelUlozeno.Text = "Uloženo!"
        Me.LabelUlozeno.Visible = False
        '
        'ZaznamyKontrolRS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(763, 491)
        Me.Controls.Add(Me.LabelUlozeno)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.KontrolyRSDataGridView)
        Me.Controls.Add(Me.KontrolyRSBindingNavigator)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "ZaznamyKontrolRS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Záznamy kontrol RS"
        CType(Me.KontrolyRSDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KontrolyRSBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KontrolyRSBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KontrolyRSBindingNavigator.ResumeLayout(False)
        Me.KontrolyRSBindingNavigator.PerformLayout()
        CType(Me.KontrolyRSDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents KontrolyRSDataSet As KontrolyRSDataSet
    Friend WithEvents KontrolyRSBindingSource As BindingSource
    Friend WithEvents KontrolyRSTableAdapter As KontrolyRSDataSetTableAdapters.KontrolyRSTableAdapter
    Friend WithEvents TableAdapterManager As KontrolyRSDataSetTableAdapters.TableAdapterManager
    Friend WithEvents KontrolyRSBindingNavigator As BindingNavigator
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
    Friend WithEvents KontrolyRSBindingNavigatorSaveItem As ToolStripButton
    Friend WithEvents KontrolyRSDataGridView As DataGridView
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents RevirTextBox As TextBox
    Friend WithEvents DatumTextBox As TextBox
    Friend WithEvents CisloRSTextBox As TextBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FiltrToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZavřítToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LabelRevirNazev As Label
    Friend WithEvents LabelClenRS As Label
    Friend WithEvents LabelIDClena As Label
    Friend WithEvents LabelDatum As Label
    Friend WithEvents DoplnUdajToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IDClenaLabel1 As Label
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents IDClena As DataGridViewTextBoxColumn
    Friend WithEvents InfoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LabelUlozeno As Label
End Class
