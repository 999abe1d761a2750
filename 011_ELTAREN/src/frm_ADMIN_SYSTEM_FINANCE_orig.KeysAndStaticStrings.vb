' Part of the finance administration form class: it declares the form's tab control and tab pages,
' closes the form on Escape, and passes every other key press to ShowPrecaci.
Imports DRATATO

Partial Public Class frm_ADMIN_SYSTEM_FINANCE_orig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods of this class handle events of these tab control and page fields
    ''' through Handles clauses.
    ''' </summary>
    Private WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Private WithEvents UltraTabSharedControlsPage5 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Private WithEvents UltraTabSharedControlsPage6 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Private WithEvents UltraTabSharedControlsPage7 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Private WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Private WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Private WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl

	Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form and is not passed on; any other key goes to ShowPrecaci with its
        ' event arguments unchanged.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            ShowPrecaci(e)
        End If
	End Sub

    Sub LoadStaticStrings()
        Try

        Catch ex As Exception
            ' Any exception is shown as its message in an OK-only error box, and the method then
            ' returns normally; the box's caption is whatever SetControlStatic returns for these
            ' arguments.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
	Sub ClearAllTextBoxes()
	End Sub

End Class
