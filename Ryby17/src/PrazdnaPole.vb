''' <summary>
''' Empty boxes of the record forms on Mono. Mono's data binding reads an empty box bound to a date
''' or a number as DateTime.MinValue or fails to read it (and then refuses to close the form), where
''' the field should stay empty; Windows leaves an untouched empty box alone.
''' </summary>
Module PrazdnaPole

    ''' <summary>Makes every bound box in the container (and its group boxes) give an empty field when it is empty.</summary>
    Public Sub PrazdnaPoleJakoNull(Kontejner As Control)
        For Each Pole As Control In Kontejner.Controls
            For Each Vazba As Binding In Pole.DataBindings
                AddHandler Vazba.Parse, AddressOf PrazdnyTextJakoNull
            Next
            PrazdnaPoleJakoNull(Pole)
        Next
    End Sub

    Private Sub PrazdnyTextJakoNull(sender As Object, e As ConvertEventArgs)
        If e.DesiredType IsNot GetType(String) AndAlso TypeOf e.Value Is String AndAlso CStr(e.Value) = "" Then e.Value = DBNull.Value
    End Sub

End Module
