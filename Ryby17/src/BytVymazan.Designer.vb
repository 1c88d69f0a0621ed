<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BytVymazan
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
        Me.LabelClen = New System.Windows.Forms.Label()
        Me.LabelVysvetleni = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabelZaznamy = New System.Windows.Forms.Label()
        Me.LabelUpozorneni = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(536, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Karta člena, který žádá o výmaz svých osobních údajů:"
        '
        'LabelClen
        '
        Me.LabelClen.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelClen.ForeColor = System.Drawing.Color.Navy
        Me.LabelClen.Location = New System.Drawing.Point(12, 33)
        Me.LabelClen.Name = "LabelClen"
        Me.LabelClen.Size = New System.Drawing.Size(536, 24)
        Me.LabelClen.TabIndex = 1
        '
        'LabelVysvetleni
        '
        Me.LabelVysvetleni.Location = New System.Drawing.Point(12, 66)
        Me.LabelVysvetleni.Name = "LabelVysvetleni"
        Me.LabelVysvetleni.Size = New System.Drawing.Size(536, 84)
        Me.LabelVysvetleni.TabIndex = 2
        Me.LabelVysvetleni.Text = "Výmazem karty se z evidence členů odstraní osobní údaje vedené na kartě člena (j" & _
    "méno, datum narození, adresa, kontakty, rybářský lístek, členství po letech, upoz" & _
    "ornění, souhlasy GDPR) a jeho fotografie."
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 154)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(536, 24)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Pod číslem legitimace zůstávají v databázi tyto záznamy člena:"
        '
        'LabelZaznamy
        '
        Me.LabelZaznamy.Location = New System.Drawing.Point(36, 180)
        Me.LabelZaznamy.Name = "LabelZaznamy"
        Me.LabelZaznamy.Size = New System.Drawing.Size(512, 190)
        Me.LabelZaznamy.TabIndex = 4
        '
        'LabelUpozorneni
        '
        Me.LabelUpozorneni.ForeColor = System.Drawing.Color.DarkRed
        Me.LabelUpozorneni.Location = New System.Drawing.Point(12, 374)
        Me.LabelUpozorneni.Name = "LabelUpozorneni"
        Me.LabelUpozorneni.Size = New System.Drawing.Size(536, 84)
        Me.LabelUpozorneni.TabIndex = 5
        Me.LabelUpozorneni.Text = "Při výmazu lze anonymizovat držitele povolenek a lovce mimořádných úlovků tohoto " & _
    "člena. Výmaz platí po uložení karet členů a nelze jej vrátit. Kartu člena je pak " & _
    "nutné odstranit také ze všech záloh databáze."
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(12, 464)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(250, 34)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Vymazat kartu člena"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.Location = New System.Drawing.Point(298, 464)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(250, 34)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "Storno"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'BytVymazan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(560, 508)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LabelUpozorneni)
        Me.Controls.Add(Me.LabelZaznamy)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LabelVysvetleni)
        Me.Controls.Add(Me.LabelClen)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BytVymazan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Právo člena být vymazán"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelClen As System.Windows.Forms.Label
    Friend WithEvents LabelVysvetleni As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelZaznamy As System.Windows.Forms.Label
    Friend WithEvents LabelUpozorneni As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
