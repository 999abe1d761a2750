''' <summary>
''' Two buttons let the caller tell print choices apart by the DialogResult each sets.
''' </summary>
Public Class frm_CRM_KalendarPrintOptions

    Private Sub btnDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDate.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub btnDateKorisnik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDateKorisnik.Click
        ' Yes, not OK, marks this choice; a form shown with ShowDialog then closes.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub
End Class
