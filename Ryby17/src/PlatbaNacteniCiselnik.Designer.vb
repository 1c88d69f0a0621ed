<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PlatbaNacteniCiselnik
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CiselnikDataGridView = New System.Windows.Forms.DataGridView()
        Me.TextPopis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Castka = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pohyb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.CiselnikDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CiselnikDataGridView
        '
        Me.CiselnikDataGridView.AllowUserToAddRows = False
        Me.CiselnikDataGridView.AllowUserToDeleteRows = False
        Me.CiselnikDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CiselnikDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TextPopis, Me.Castka, Me.Pohyb})
        Me.CiselnikDataGridView.Location = New System.Drawing.Point(12, 12)
        Me.CiselnikDataGridView.MultiSelect = False
        Me.CiselnikDataGridView.Name = "CiselnikDataGridView"
        Me.CiselnikDataGridView.ReadOnly = True
        Me.CiselnikDataGridView.RowHeadersVisible = False
        Me.CiselnikDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CiselnikDataGridView.Size = New System.Drawing.Size(520, 300)
        Me.CiselnikDataGridView.TabIndex = 0
        '
        'TextPopis
        '
        Me.TextPopis.DataPropertyName = "TextPopis"
        Me.TextPopis.HeaderText = "Text platby"
        Me.TextPopis.Name = "TextPopis"
        Me.TextPopis.ReadOnly = True
        Me.TextPopis.Width = 290
        '
        'Castka
        '
        Me.Castka.DataPropertyName = "Castka"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        Me.Castka.DefaultCellStyle = DataGridViewCellStyle1
        Me.Castka.HeaderText = "Částka"
        Me.Castka.Name = "Castka"
        Me.Castka.ReadOnly = True
        Me.Castka.Width = 110
        '
        'Pohyb
        '
        Me.Pohyb.DataPropertyName = "Pohyb"
        Me.Pohyb.HeaderText = "Pohyb"
        Me.Pohyb.Name = "Pohyb"
        Me.Pohyb.ReadOnly = True
        Me.Pohyb.Width = 100
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(12, 322)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(255, 32)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Načíst do platby"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.Location = New System.Drawing.Point(277, 322)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(255, 32)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Storno"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'PlatbaNacteniCiselnik
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 366)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CiselnikDataGridView)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PlatbaNacteniCiselnik"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Číselník plateb"
        CType(Me.CiselnikDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CiselnikDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents TextPopis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Castka As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pohyb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
