' Modal choice between four payment kinds: each button stores a code in iChosen and sets
' DialogResult, which closes the form when it is shown with ShowDialog, so the caller reads
' iChosen afterwards.
Imports DRATATO.mod_Global

Public Class frm_BLG_ADD_CHOSE

    ''' <summary>
    ''' The Racun buttons set 1 and 3, the Gotovina buttons set 2 and 4, and exit sets 0 with
    ''' Cancel.
    ''' </summary>
    Public iChosen As Integer
    Dim bSave As Boolean

    Private Sub btnUplataRacun_Click(sender As Object, e As EventArgs)
        iChosen = 1
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btnIsplataRacun_Click(sender As Object, e As EventArgs)
        iChosen = 3
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btnUplataGotovina_Click(sender As Object, e As EventArgs) Handles btnUplataGotovina.Click
        iChosen = 2
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btnIsplataGotovina_Click(sender As Object, e As EventArgs) Handles btnIsplataGotovina.Click
        iChosen = 4
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btnIzlaz_Click(sender As Object, e As EventArgs) Handles btnIzlaz.Click
        iChosen = 0
        DialogResult = DialogResult.Cancel
    End Sub
End Class
