Partial Class NoveUlovky
    Inherits System.Windows.Forms.Form

    Friend WithEvents SumecKgTextBox As TextBox
    Friend WithEvents OstatniKgTextBox As TextBox
    Friend WithEvents OstatniKsTextBox As TextBox
    Friend WithEvents MnikKgTextBox As TextBox
    Friend WithEvents MnikKsTextBox As TextBox
    Friend WithEvents KarasKgTextBox As TextBox
    Friend WithEvents KarasKsTextBox As TextBox
    Friend WithEvents TolstolobikKgTextBox As TextBox
    Friend WithEvents TolstolobikKsTextBox As TextBox
    Friend WithEvents AmurKgTextBox As TextBox
    Friend WithEvents AmurKsTextBox As TextBox
    Friend WithEvents HlavatkaKgTextBox As TextBox
    Friend WithEvents HlavatkaKsTextBox As TextBox
    Friend WithEvents MarenaKgTextBox As TextBox
    Friend WithEvents MarenaKsTextBox As TextBox
    Friend WithEvents BolenKgTextBox As TextBox
    Friend WithEvents BolenKsTextBox As TextBox
    Friend WithEvents CelkemKgLabel As Label
    Friend WithEvents CelkemKsLabel As Label
    Friend WithEvents SivenKgTextBox As TextBox
    Friend WithEvents SivenKsTextBox As TextBox
    Friend WithEvents LipanKgTextBox As TextBox
    Friend WithEvents LipanKsTextBox As TextBox
    Friend WithEvents PDuhovyKgTextBox As TextBox
    Friend WithEvents PDuhovyKsTextBox As TextBox
    Friend WithEvents PObecnyKgTextBox As TextBox
    Friend WithEvents PObecnyKsTextBox As TextBox
    Friend WithEvents UhorKgTextBox As TextBox
    Friend WithEvents UhorKsTextBox As TextBox
    Friend WithEvents SumecKsTextBox As TextBox
    Friend WithEvents CandatKgTextBox As TextBox
    Friend WithEvents CandatKsTextBox As TextBox
    Friend WithEvents StikaKgTextBox As TextBox
    Friend WithEvents StikaKsTextBox As TextBox
End Class
