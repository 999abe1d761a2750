''' <summary>
''' Counts the translation cards (kartice) of a pasted text: one card is 1,800 characters with spaces;
''' shows the characters, the words and the cards to two decimals as the text changes.
''' </summary>
Public Class frm_PROJ_Calculator_KARTICE

    Private Const CHARS_PER_KARTICA As Integer = 1800

    Private Sub txtText_TextChanged(sender As Object, e As EventArgs) Handles txtText.TextChanged
        Dim sText As String = txtText.Text.Replace(vbCr, "").Replace(vbLf, "")
        Dim iWords As Integer = txtText.Text.Split(New Char() {" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries).Length
        lblResult.Text = "Znakova: " & sText.Length.ToString("N0") & "   Riječi: " & iWords.ToString("N0") & "   Kartica: " & (sText.Length / CHARS_PER_KARTICA).ToString("N2")
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        txtText_TextChanged(Nothing, Nothing)
    End Sub

End Class
