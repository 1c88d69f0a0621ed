<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FiltrTiskClenu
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
        Me.TextBoxNadpis = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxDataZaRok = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBoxStav = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBoxSkupinaClenu = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBoxVekovaSkupina = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBoxRazeni = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(17, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nadpis sestavy"
        '
        'TextBoxNadpis
        '
        Me.TextBoxNadpis.Location = New System.Drawing.Point(164, 5)
        Me.TextBoxNadpis.MaxLength = 60
        Me.TextBoxNadpis.Name = "TextBoxNadpis"
        Me.TextBoxNadpis.Size = New System.Drawing.Size(244, 26)
        Me.TextBoxNadpis.TabIndex = 1
        Me.TextBoxNadpis.Text = "Seznam členů"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(17, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(140, 24)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Data za rok"
        '
        'ComboBoxDataZaRok
        '
        Me.ComboBoxDataZaRok.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDataZaRok.FormattingEnabled = True
        Me.ComboBoxDataZaRok.Items.AddRange(New Object() {"2014", "2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025"})
        Me.ComboBoxDataZaRok.Location = New System.Drawing.Point(164, 36)
        Me.ComboBoxDataZaRok.Name = "ComboBoxDataZaRok"
        Me.ComboBoxDataZaRok.Size = New System.Drawing.Size(244, 28)
        Me.ComboBoxDataZaRok.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(17, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 24)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Stav členství"
        '
        'ComboBoxStav
        '
        Me.ComboBoxStav.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxStav.FormattingEnabled = True
        Me.ComboBoxStav.Items.AddRange(New Object() {"Člen", "Čestné", "Člen a Čestné", "vše"})
        Me.ComboBoxStav.Location = New System.Drawing.Point(164, 67)
        Me.ComboBoxStav.Name = "ComboBoxStav"
        Me.ComboBoxStav.Size = New System.Drawing.Size(244, 28)
        Me.ComboBoxStav.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(17, 101)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(140, 24)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Skupina členů"
        '
        'ComboBoxSkupinaClenu
        '
        Me.ComboBoxSkupinaClenu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSkupinaClenu.FormattingEnabled = True
        Me.ComboBoxSkupinaClenu.Items.AddRange(New Object() {"vše"})
        Me.ComboBoxSkupinaClenu.Location = New System.Drawing.Point(164, 98)
        Me.ComboBoxSkupinaClenu.Name = "ComboBoxSkupinaClenu"
        Me.ComboBoxSkupinaClenu.Size = New System.Drawing.Size(244, 28)
        Me.ComboBoxSkupinaClenu.Sorted = True
        Me.ComboBoxSkupinaClenu.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(17, 132)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(140, 24)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Věková skupina"
        '
        'ComboBoxVekovaSkupina
        '
        Me.ComboBoxVekovaSkupina.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxVekovaSkupina.FormattingEnabled = True
        Me.ComboBoxVekovaSkupina.Items.AddRange(New Object() {"Děti", "Dorost", "Dospělí", "Důchodci", "vše"})
        Me.ComboBoxVekovaSkupina.Location = New System.Drawing.Point(164, 129)
        Me.ComboBoxVekovaSkupina.Name = "ComboBoxVekovaSkupina"
        Me.ComboBoxVekovaSkupina.Size = New System.Drawing.Size(244, 28)
        Me.ComboBoxVekovaSkupina.Sorted = True
        Me.ComboBoxVekovaSkupina.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(17, 163)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(140, 24)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Řadit podle"
        '
        'ComboBoxRazeni
        '
        Me.ComboBoxRazeni.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRazeni.FormattingEnabled = True
        Me.ComboBoxRazeni.Items.AddRange(New Object() {"příjmení a jména", "čísla legitimace"})
        Me.ComboBoxRazeni.Location = New System.Drawing.Point(164, 160)
        Me.ComboBoxRazeni.Name = "ComboBoxRazeni"
        Me.ComboBoxRazeni.Size = New System.Drawing.Size(244, 28)
        Me.ComboBoxRazeni.TabIndex = 11
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(22, 200)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(171, 34)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "Pokračuj"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.Location = New System.Drawing.Point(237, 200)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(171, 34)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "Storno"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'FiltrTiskClenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(426, 243)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ComboBoxRazeni)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ComboBoxVekovaSkupina)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ComboBoxSkupinaClenu)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboBoxStav)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBoxDataZaRok)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBoxNadpis)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FiltrTiskClenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Filtr tisku seznamů členů"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents TextBoxNadpis As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ComboBoxDataZaRok As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents ComboBoxStav As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents ComboBoxSkupinaClenu As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents ComboBoxVekovaSkupina As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents ComboBoxRazeni As ComboBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
End Class
