<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZaznamVraceniVykazuUlovkuDochazek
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZaznamVraceniVykazuUlovkuDochazek))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.KartyClenuDataSet = New Ryby17.KartyClenuDataSet()
        Me.PovolenkyBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PovolenkyTableAdapter = New Ryby17.KartyClenuDataSetTableAdapters.PovolenkyTableAdapter()
        Me.TableAdapterManager = New Ryby17.KartyClenuDataSetTableAdapters.TableAdapterManager()
        Me.PovolenkyBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.PovolenkyBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.PovolenkyDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.LabelUlozeno = New System.Windows.Forms.Label()
        CType(Me.KartyClenuDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PovolenkyBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PovolenkyBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PovolenkyBindingNavigator.SuspendLayout()
        CType(Me.PovolenkyDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(5, 251)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(711, 26)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Nezapomeňte později zadat také úlovky a docházky zapsané na tomto výkazu!"
        '
        'KartyClenuDataSet
        '
        Me.KartyClenuDataSet.DataSetName = "KartyClenuDataSet"
        Me.KartyClenuDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'PovolenkyBindingSource
        '
        Me.PovolenkyBindingSource.DataMember = "Povolenky"
        Me.PovolenkyBindingSource.DataSource = Me.KartyClenuDataSet
        '
        'PovolenkyTableAdapter
        '
        Me.PovolenkyTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.BrigadyTableAdapter = Nothing
        Me.TableAdapterManager.CleniTableAdapter = Nothing
        Me.TableAdapterManager.KarnaOpatreniTableAdapter = Nothing
        Me.TableAdapterManager.MimoradneUlovkyTableAdapter = Nothing
        Me.TableAdapterManager.PlatbyTableAdapter = Nothing
        Me.TableAdapterManager.PovolenkyTableAdapter = Me.PovolenkyTableAdapter
        Me.TableAdapterManager.PoznamkyTableAdapter = Nothing
        Me.TableAdapterManager.UlovkyTableAdapter = Nothing
        Me.TableAdapterManager.UpdateOrder = Ryby17.KartyClenuDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        Me.TableAdapterManager.VyznamenaniTableAdapter = Nothing
        '
        'PovolenkyBindingNavigator
        '
        Me.PovolenkyBindingNavigator.AddNewItem = Nothing
        Me.PovolenkyBindingNavigator.BindingSource = Me.PovolenkyBindingSource
        Me.PovolenkyBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.PovolenkyBindingNavigator.DeleteItem = Nothing
        Me.PovolenkyBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.PovolenkyBindingNavigatorSaveItem})
        Me.PovolenkyBindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.PovolenkyBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.PovolenkyBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.PovolenkyBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.PovolenkyBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.PovolenkyBindingNavigator.Name = "PovolenkyBindingNavigator"
        Me.PovolenkyBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.PovolenkyBindingNavigator.Size = New System.Drawing.Size(741, 25)
        Me.PovolenkyBindingNavigator.TabIndex = 3
        Me.PovolenkyBindingNavigator.Text = "BindingNavigator1"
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
        'PovolenkyBindingNavigatorSaveItem
        '
        Me.PovolenkyBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PovolenkyBindingNavigatorSaveItem.Image = CType(resources.GetObject("PovolenkyBindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.PovolenkyBindingNavigatorSaveItem.Name = "PovolenkyBindingNavigatorSaveItem"
        Me.PovolenkyBindingNavigatorSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.PovolenkyBindingNavigatorSaveItem.Text = "Save Data"
        '
        'PovolenkyDataGridView
        '
        Me.PovolenkyDataGridView.AllowUserToAddRows = False
        Me.PovolenkyDataGridView.AutoGenerateColumns = False
        Me.PovolenkyDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PovolenkyDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewCheckBoxColumn1})
        Me.PovolenkyDataGridView.DataSource = Me.PovolenkyBindingSource
        Me.PovolenkyDataGridView.Location = New System.Drawing.Point(12, 28)
        Me.PovolenkyDataGridView.Name = "PovolenkyDataGridView"
        Me.PovolenkyDataGridView.Size = New System.Drawing.Size(715, 220)
        Me.PovolenkyDataGridView.TabIndex = 3
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Kupon"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Kupon (Známka)"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 180
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "PlatnostOd"
        Me.DataGridViewTextBoxColumn13.HeaderText = "Platnost od"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Width = 130
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "PlatnostDo"
        Me.DataGridViewTextBoxColumn14.HeaderText = "Platnost do"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Width = 130
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "DatumVydani"
        Me.DataGridViewTextBoxColumn15.HeaderText = "Datum vydání"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Width = 130
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "Vraceno"
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Vráceno"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Width = 90
        '
        'LabelUlozeno
        '
        Me.LabelUlozeno.BackColor = System.Drawing.Color.Lime
        Me.LabelUlozeno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelUlozeno.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelUlozeno.Location = New System.Drawing.Point(233, 2)
        Me.LabelUlozeno.Name = "LabelUlozeno"
        Me.LabelUlozeno.Size = New System.Drawing.Size(75, 21)
        Me.LabelUlozeno.TabIndex = 40
        Me.LabelUlozeno.Text = "Uloženo!"
        Me.LabelUlozeno.Visible = False
        '
        'ZaznamVraceniVykazuUlovkuDochazek
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(741, 277)
        Me.Controls.Add(Me.LabelUlozeno)
        Me.Controls.Add(Me.PovolenkyDataGridView)
        Me.Controls.Add(Me.PovolenkyBindingNavigator)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "ZaznamVraceniVykazuUlovkuDochazek"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Záznam vrácení výkazu úlovků a docházek"
        CType(Me.KartyClenuDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PovolenkyBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PovolenkyBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PovolenkyBindingNavigator.ResumeLayout(False)
        Me.PovolenkyBindingNavigator.PerformLayout()
        CType(Me.PovolenkyDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents KartyClenuDataSet As KartyClenuDataSet
    Friend WithEvents PovolenkyBindingSource As BindingSource
    Friend WithEvents PovolenkyTableAdapter As KartyClenuDataSetTableAdapters.PovolenkyTableAdapter
    Friend WithEvents TableAdapterManager As KartyClenuDataSetTableAdapters.TableAdapterManager
    Friend WithEvents PovolenkyBindingNavigator As BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As ToolStripSeparator
    Friend WithEvents PovolenkyBindingNavigatorSaveItem As ToolStripButton
    Friend WithEvents PovolenkyDataGridView As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As DataGridViewCheckBoxColumn
    Friend WithEvents LabelUlozeno As Label
End Class
