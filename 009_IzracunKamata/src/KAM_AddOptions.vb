''' <summary>
''' Modal choice dialog: each of the three option buttons stores its code in iChosedOption and
''' closes the form with OK, while the exit button and Escape close it with Cancel, so a caller
''' reads iChosedOption once ShowDialog returns.
''' </summary>
Public Class KAM_AddOptions

    ''' <summary>
    ''' Holds 1, 2 or 3 for the option buttons and 4 for exit; Escape leaves it untouched, so on a
    ''' fresh form it stays 0.
    ''' </summary>
    Public iChosedOption As Integer

    Private Sub btnAllPredmeti_Click(sender As System.Object, e As System.EventArgs) Handles btnPostojeceTrazbine.Click
        iChosedOption = 1
        Me.DialogResult = Windows.Forms.DialogResult.OK 'closing form
    End Sub

    Private Sub btnPredmetiOpened_Click(sender As System.Object, e As System.EventArgs) Handles btnImportTrazbine.Click
        iChosedOption = 2
        Me.DialogResult = Windows.Forms.DialogResult.OK 'closing form
    End Sub
    Private Sub btnPredmetiOpenedZaStranku_Click(sender As System.Object, e As System.EventArgs) Handles btnRucniUnos.Click
        iChosedOption = 3
        Me.DialogResult = Windows.Forms.DialogResult.OK 'closing form
    End Sub
    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        ' Exit records 4 but still returns Cancel, so only this code tells it apart from Escape.
        iChosedOption = 4
        Me.DialogResult = Windows.Forms.DialogResult.Cancel 'closing form

    End Sub

    Private Sub KAM_AddOptions_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
        Handles MyBase.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel 'closing form
        End If

    End Sub

    Private Sub KAM_AddOptions_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The panel gets a lighter green than the form background set on the next line.
        pan1.BackColor = Color.FromArgb(160, 201, 151)
        Me.BackColor = Color.FromArgb(85, 138, 74)
    End Sub
End Class
