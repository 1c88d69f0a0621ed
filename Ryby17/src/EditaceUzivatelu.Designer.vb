<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class EditaceUzivatelu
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
        Dim UzivatelLabel As System.Windows.Forms.Label
        Dim PopisUzivateleLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditaceUzivatelu))
        Me.UzivateleDataSet = New Ryby17.UzivateleDataSet()
        Me.UzivateleBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.UzivateleTableAdapter = New Ryby17.UzivateleDataSetTableAdapters.UzivateleTableAdapter()
        Me.TableAdapterManager = New Ryby17.UzivateleDataSetTableAdapters.TableAdapterManager()
        Me.UzivateleBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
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
        Me.UzivateleBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.UzivateleDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.P1CheckBox = New System.Windows.Forms.CheckBox()
        Me.PopisUzivateleTextBox = New System.Windows.Forms.TextBox()
        Me.UzivatelTextBox = New System.Windows.Forms.TextBox()
        Me.LabelUlozeno = New System.Windows.Forms.Label()
        UzivatelLabel = New System.Windows.Forms.Label()
        PopisUzivateleLabel = New System.Windows.Forms.Label()
        CType(Me.UzivateleDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UzivateleBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UzivateleBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UzivateleBindingNavigator.SuspendLayout()
        CType(Me.UzivateleDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UzivatelLabel
        '
        UzivatelLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        UzivatelLabel.Location = New System.Drawing.Point(16, 22)
        UzivatelLabel.Name = "UzivatelLabel"
        UzivatelLabel.Size = New System.Drawing.Size(153, 20)
        UzivatelLabel.TabIndex = 0
        UzivatelLabel.Text = "Uzivatelské jméno"
        '
        'PopisUzivateleLabel
        '
        PopisUzivateleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        PopisUzivateleLabel.Location = New System.Drawing.Point(16, 51)
        PopisUzivateleLabel.Name = "PopisUzivateleLabel"
        PopisUzivateleLabel.Size = New System.Drawing.Size(153, 20)
        PopisUzivateleLabel.TabIndex = 2
        PopisUzivateleLabel.Text = "Popis uživatele"
        '
        'UzivateleDataSet
        '
        Me.UzivateleDataSet.DataSetName = "UzivateleDataSet"
        Me.UzivateleDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'UzivateleBindingSource
        '
        Me.UzivateleBindingSource.DataMember = "Uzivatele"
        Me.UzivateleBindingSource.DataSource = Me.UzivateleDataSet
        '
        'UzivateleTableAdapter
        '
        Me.UzivateleTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.UpdateOrder = Ryby17.UzivateleDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        Me.TableAdapterManager.UzivateleTableAdapter = Me.UzivateleTableAdapter
        '
        'UzivateleBindingNavigator
        '
        Me.UzivateleBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.UzivateleBindingNavigator.BindingSource = Me.UzivateleBindingSource
        Me.UzivateleBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.UzivateleBindingNavigator.DeleteItem = Nothing
        Me.UzivateleBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.UzivateleBindingNavigatorSaveItem})
        Me.UzivateleBindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.UzivateleBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.UzivateleBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.UzivateleBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.UzivateleBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.UzivateleBindingNavigator.Name = "UzivateleBindingNavigator"
        Me.UzivateleBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.UzivateleBindingNavigator.Size = New System.Drawing.Size(688, 25)
        Me.UzivateleBindingNavigator.TabIndex = 0
        Me.UzivateleBindingNavigator.Text = "BindingNavigator1"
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
        'UzivateleBindingNavigatorSaveItem
        '
        Me.UzivateleBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.UzivateleBindingNavigatorSaveItem.Image = CType(resources.GetObject("UzivateleBindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.UzivateleBindingNavigatorSaveItem.Name = "UzivateleBindingNavigatorSaveItem"
        Me.UzivateleBindingNavigatorSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.UzivateleBindingNavigatorSaveItem.Text = "Save Data"
        '
        'UzivateleDataGridView
        '
        Me.UzivateleDataGridView.AllowUserToAddRows = False
        Me.UzivateleDataGridView.AutoGenerateColumns = False
        Me.UzivateleDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.UzivateleDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        Me.UzivateleDataGridView.DataSource = Me.UzivateleBindingSource
        Me.UzivateleDataGridView.Location = New System.Drawing.Point(12, 131)
        Me.UzivateleDataGridView.Name = "UzivateleDataGridView"
        Me.UzivateleDataGridView.ReadOnly = True
        Me.UzivateleDataGridView.Size = New System.Drawing.Size(662, 212)
        Me.UzivateleDataGridView.TabIndex = 1
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Uzivatel"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Uživatel"
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "PopisUzivatele"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Popis uživatele"
        Me.DataGridViewTextBoxColumn3.MaxInputLength = 50
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 500
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.P1CheckBox)
        Me.GroupBox1.Controls.Add(PopisUzivateleLabel)
        Me.GroupBox1.Controls.Add(Me.PopisUzivateleTextBox)
        Me.GroupBox1.Controls.Add(UzivatelLabel)
        Me.GroupBox1.Controls.Add(Me.UzivatelTextBox)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(662, 88)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Uživatel"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(497, 18)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(145, 28)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Změna hesla"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'P1CheckBox
        '
        Me.P1CheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.UzivateleBindingSource, "P1", True))
        Me.P1CheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.P1CheckBox.Location = New System.Drawing.Point(295, 21)
        Me.P1CheckBox.Name = "P1CheckBox"
        Me.P1CheckBox.Size = New System.Drawing.Size(196, 24)
        Me.P1CheckBox.TabIndex = 5
        Me.P1CheckBox.Text = "administrátor (správce)"
        Me.P1CheckBox.UseVisualStyleBackColor = True
        '
        'PopisUzivateleTextBox
        '
        Me.PopisUzivateleTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.UzivateleBindingSource, "PopisUzivatele", True))
        Me.PopisUzivateleTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PopisUzivateleTextBox.Location = New System.Drawing.Point(175, 51)
        Me.PopisUzivateleTextBox.MaxLength = 50
        Me.PopisUzivateleTextBox.Name = "PopisUzivateleTextBox"
        Me.PopisUzivateleTextBox.Size = New System.Drawing.Size(467, 26)
        Me.PopisUzivateleTextBox.TabIndex = 3
        Me.PopisUzivateleTextBox.Tag = "11"
        '
        'UzivatelTextBox
        '
        Me.UzivatelTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.UzivateleBindingSource, "Uzivatel", True))
        Me.UzivatelTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UzivatelTextBox.Location = New System.Drawing.Point(175, 22)
        Me.UzivatelTextBox.MaxLength = 10
        Me.UzivatelTextBox.Name = "UzivatelTextBox"
        Me.UzivatelTextBox.Size = New System.Drawing.Size(100, 26)
        Me.UzivatelTextBox.TabIndex = 1
        Me.UzivatelTextBox.Tag = "10"
        '
        'LabelUlozeno
        '
        Me.LabelUlozeno.BackColor = System.Drawing.Color.Lime
        Me.LabelUlozeno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelUlozeno.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelUlozeno.Location = New System.Drawing.Point(285, 3)
        Me.LabelUlozeno.Name = "LabelUlozeno"
        Me.LabelUlozeno.Size = New System.Drawing.Size(75, 21)
        Me.LabelUlozeno.TabIndex = 22
        Me.LabelUlozeno.Text = "Uloženo!"
        Me.LabelUlozeno.Visible = False
        '
        'EditaceUzivatelu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(688, 355)
        Me.Controls.Add(Me.LabelUlozeno)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.UzivateleDataGridView)
        Me.Controls.Add(Me.UzivateleBindingNavigator)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "EditaceUzivatelu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Editace uživatelských účtů"
        CType(Me.UzivateleDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UzivateleBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UzivateleBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UzivateleBindingNavigator.ResumeLayout(False)
        Me.UzivateleBindingNavigator.PerformLayout()
        CType(Me.UzivateleDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents UzivateleDataSet As Ryby17.UzivateleDataSet
    Friend WithEvents UzivateleBindingSource As BindingSource
    Friend WithEvents UzivateleTableAdapter As Ryby17.UzivateleDataSetTableAdapters.UzivateleTableAdapter
    Friend WithEvents TableAdapterManager As Ryby17.UzivateleDataSetTableAdapters.TableAdapterManager
    Friend WithEvents UzivateleBindingNavigator As BindingNavigator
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
    Friend WithEvents UzivateleBindingNavigatorSaveItem As ToolStripButton
    Friend WithEvents UzivateleDataGridView As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents P1CheckBox As CheckBox
    Friend WithEvents PopisUzivateleTextBox As TextBox
    Friend WithEvents UzivatelTextBox As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents LabelUlozeno As Label
End Class
