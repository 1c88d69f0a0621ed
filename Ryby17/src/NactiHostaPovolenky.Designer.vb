<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NactiHostaPovolenky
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NactiHostaPovolenky))
        Me.PovolenkyDataSet = New Ryby17.PovolenkyDataSet()
        Me.PovolenkyBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PovolenkyTableAdapter = New Ryby17.PovolenkyDataSetTableAdapters.PovolenkyTableAdapter()
        Me.TableAdapterManager = New Ryby17.PovolenkyDataSetTableAdapters.TableAdapterManager()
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
        Me.PovolenkyDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZMO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ListekCislo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ListekVydal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ListekPlatnost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.PovolenkyDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PovolenkyBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PovolenkyBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PovolenkyBindingNavigator.SuspendLayout()
        CType(Me.PovolenkyDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PovolenkyDataSet
        '
        Me.PovolenkyDataSet.DataSetName = "PovolenkyDataSet"
        Me.PovolenkyDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'PovolenkyBindingSource
        '
        Me.PovolenkyBindingSource.DataMember = "Povolenky"
        Me.PovolenkyBindingSource.DataSource = Me.PovolenkyDataSet
        '
        'PovolenkyTableAdapter
        '
        Me.PovolenkyTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.PovolenkyTableAdapter = Me.PovolenkyTableAdapter
        Me.TableAdapterManager.UpdateOrder = Ryby17.PovolenkyDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'PovolenkyBindingNavigator
        '
        Me.PovolenkyBindingNavigator.AddNewItem = Nothing
        Me.PovolenkyBindingNavigator.BindingSource = Me.PovolenkyBindingSource
        Me.PovolenkyBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.PovolenkyBindingNavigator.DeleteItem = Nothing
        Me.PovolenkyBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
        Me.PovolenkyBindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.PovolenkyBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.PovolenkyBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.PovolenkyBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.PovolenkyBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.PovolenkyBindingNavigator.Name = "PovolenkyBindingNavigator"
        Me.PovolenkyBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.PovolenkyBindingNavigator.Size = New System.Drawing.Size(940, 25)
        Me.PovolenkyBindingNavigator.TabIndex = 0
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
        'PovolenkyDataGridView
        '
        Me.PovolenkyDataGridView.AllowUserToAddRows = False
        Me.PovolenkyDataGridView.AutoGenerateColumns = False
        Me.PovolenkyDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PovolenkyDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.ZMO, Me.DataGridViewTextBoxColumn5, Me.ListekCislo, Me.ListekVydal, Me.ListekPlatnost})
        Me.PovolenkyDataGridView.DataSource = Me.PovolenkyBindingSource
        Me.PovolenkyDataGridView.Location = New System.Drawing.Point(12, 34)
        Me.PovolenkyDataGridView.Name = "PovolenkyDataGridView"
        Me.PovolenkyDataGridView.ReadOnly = True
        Me.PovolenkyDataGridView.Size = New System.Drawing.Size(916, 244)
        Me.PovolenkyDataGridView.TabIndex = 1
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Drzitel"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Držitel"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 250
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Adresa"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Adresa"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 250
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "DatumNarozeni"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Dat. nar."
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'ZMO
        '
        Me.ZMO.DataPropertyName = "ZMO"
        Me.ZMO.HeaderText = "Z MO"
        Me.ZMO.Name = "ZMO"
        Me.ZMO.ReadOnly = True
        Me.ZMO.Width = 150
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Legitimace"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Legitimace"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'ListekCislo
        '
        Me.ListekCislo.DataPropertyName = "ListekCislo"
        Me.ListekCislo.HeaderText = "Lístek číslo"
        Me.ListekCislo.Name = "ListekCislo"
        Me.ListekCislo.ReadOnly = True
        Me.ListekCislo.Width = 120
        '
        'ListekVydal
        '
        Me.ListekVydal.DataPropertyName = "ListekVydal"
        Me.ListekVydal.HeaderText = "Lístek vydal"
        Me.ListekVydal.Name = "ListekVydal"
        Me.ListekVydal.ReadOnly = True
        Me.ListekVydal.Width = 200
        '
        'ListekPlatnost
        '
        Me.ListekPlatnost.DataPropertyName = "ListekPlatnost"
        Me.ListekPlatnost.HeaderText = "Lístek platnost"
        Me.ListekPlatnost.Name = "ListekPlatnost"
        Me.ListekPlatnost.ReadOnly = True
        Me.ListekPlatnost.Width = 120
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 281)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(801, 26)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Kliknutím na libovolný údaj z řádku požadovaného držitele povolenky vložíte poža" &
    "dované údaje!"
        '
        'NactiHostaPovolenky
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(940, 309)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PovolenkyDataGridView)
        Me.Controls.Add(Me.PovolenkyBindingNavigator)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "NactiHostaPovolenky"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Načti držitele hostovské povolenky"
        CType(Me.PovolenkyDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PovolenkyBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PovolenkyBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PovolenkyBindingNavigator.ResumeLayout(False)
        Me.PovolenkyBindingNavigator.PerformLayout()
        CType(Me.PovolenkyDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PovolenkyDataSet As Ryby17.PovolenkyDataSet
    Friend WithEvents PovolenkyBindingSource As BindingSource
    Friend WithEvents PovolenkyTableAdapter As Ryby17.PovolenkyDataSetTableAdapters.PovolenkyTableAdapter
    Friend WithEvents TableAdapterManager As Ryby17.PovolenkyDataSetTableAdapters.TableAdapterManager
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
    Friend WithEvents PovolenkyDataGridView As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents ZMO As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents ListekCislo As DataGridViewTextBoxColumn
    Friend WithEvents ListekVydal As DataGridViewTextBoxColumn
    Friend WithEvents ListekPlatnost As DataGridViewTextBoxColumn
End Class
