<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CarovyKodPrukazky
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
        Me.BarCodeControl1 = New Spire.Barcode.Forms.BarCodeControl()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxSkupina = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxOdCisla = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxPocetStitku = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'BarCodeControl1
        '
        Me.BarCodeControl1.BorderWidth = 0.6!
        Me.BarCodeControl1.DpiX = 96!
        Me.BarCodeControl1.DpiY = 96!
        Me.BarCodeControl1.Font = New System.Drawing.Font("Verdana", 8!)
        Me.BarCodeControl1.ImageHeight = 30.0!
        Me.BarCodeControl1.ImageWidth = 120.0!
        Me.BarCodeControl1.Location = New System.Drawing.Point(314, 12)
        Me.BarCodeControl1.Name = "BarCodeControl1"
        Me.BarCodeControl1.Rotate = 0.0!
        Me.BarCodeControl1.ShowTextOnBottom = True
        Me.BarCodeControl1.Size = New System.Drawing.Size(189, 85)
        Me.BarCodeControl1.SupSpace = 4.0!
        Me.BarCodeControl1.TabIndex = 0
        Me.BarCodeControl1.TextFont = New System.Drawing.Font("Arial", 8!)
        Me.BarCodeControl1.TopText = ""
        Me.BarCodeControl1.TopTextAligment = System.Drawing.StringAlignment.Near
        Me.BarCodeControl1.TopTextFont = New System.Drawing.Font("Arial", 8.0!)
        Me.BarCodeControl1.UseChecksum = Spire.Barcode.CheckSumMode.ForceEnable
        Me.BarCodeControl1.WideNarrowRatio = 3.0!
        Me.BarCodeControl1.XYRatio = 0.0!
        Me.BarCodeControl1.Y = 2.0!
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBoxSkupina)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(289, 59)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tisk pro skupinu členů"
        '
        'ComboBoxSkupina
        '
        Me.ComboBoxSkupina.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSkupina.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBoxSkupina.FormattingEnabled = True
        Me.ComboBoxSkupina.Location = New System.Drawing.Point(10, 21)
        Me.ComboBoxSkupina.Name = "ComboBoxSkupina"
        Me.ComboBoxSkupina.Size = New System.Drawing.Size(268, 28)
        Me.ComboBoxSkupina.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ComboBoxOdCisla)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 64)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(289, 59)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tisk od čísla legitimace"
        '
        'ComboBoxOdCisla
        '
        Me.ComboBoxOdCisla.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOdCisla.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBoxOdCisla.FormattingEnabled = True
        Me.ComboBoxOdCisla.Location = New System.Drawing.Point(10, 21)
        Me.ComboBoxOdCisla.Name = "ComboBoxOdCisla"
        Me.ComboBoxOdCisla.Size = New System.Drawing.Size(268, 28)
        Me.ComboBoxOdCisla.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ComboBoxPocetStitku)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 126)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(289, 59)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Počet vytištěných štítků"
        '
        'ComboBoxPocetStitku
        '
        Me.ComboBoxPocetStitku.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPocetStitku.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBoxPocetStitku.FormattingEnabled = True
        Me.ComboBoxPocetStitku.Items.AddRange(New Object() {"1", "4", "8", "12", "16", "20", "24", "28", "32", "36", "40", "44", "48", "52", "104"})
        Me.ComboBoxPocetStitku.Location = New System.Drawing.Point(10, 21)
        Me.ComboBoxPocetStitku.Name = "ComboBoxPocetStitku"
        Me.ComboBoxPocetStitku.Size = New System.Drawing.Size(268, 28)
        Me.ComboBoxPocetStitku.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(314, 110)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(189, 33)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Pokračuj"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.Location = New System.Drawing.Point(314, 152)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(189, 33)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Storno"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'CarovyKodPrukazky
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(518, 191)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BarCodeControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "CarovyKodPrukazky"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tisk štítků čísel legitimací za rok 2014"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BarCodeControl1 As Spire.Barcode.Forms.BarCodeControl
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxSkupina As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxOdCisla As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxPocetStitku As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
