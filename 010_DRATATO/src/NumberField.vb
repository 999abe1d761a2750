''' <summary>
''' A number field that reads what was typed: Mono's NumericUpDown takes the first change of its text after
''' it showed its value for its own (no user edit), so a number typed over the shown one was read as the old
''' value until focus left. The project's number fields are made as this class.
''' </summary>
Public Class NumberField
    Inherits NumericUpDown
    Protected Overrides Sub OnTextBoxTextChanged(ByVal source As Object, ByVal e As EventArgs)
        MyBase.OnTextBoxTextChanged(source, e)
        UserEdit = True
    End Sub
End Class
