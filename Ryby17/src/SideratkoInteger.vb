''' <summary>
''' Focus-cycling helper of the catch entry (ZaznamyUlovku.PohybFocusu): holds the wanted position
''' and tells, control by control, whether a control stands at that position. The position of a
''' control is the number in its Tag ("10" to "62").
''' </summary>
Public Class SideratkoInteger

    ''' <summary>
    ''' The position looked for.
    ''' </summary>
    Public Property Integeratko As Integer

    Public Sub New()
        Integeratko = 0
    End Sub

    ''' <summary>
    ''' True for the control whose Tag holds Integeratko. A control without a Tag, or with a Tag
    ''' that is not that number, gives False, so labels and other untagged controls never match.
    ''' </summary>
    Public Function Sideratko(ByVal c As Control) As Boolean
        If c.Tag Is Nothing Then Return False
        Return Trim(c.Tag.ToString) = Integeratko.ToString
    End Function

End Class
