' Lets the user edit four stored path settings of the finance setup by double-clicking the label
' that shows each path. Each handler opens the text-edit dialog with the label's current text.
' Only on OK does it copy the dialog's CHOSED_VALUE into the matching m_Postavke field and back
' into the label, so the label mirrors the stored value. When m_mode is 2, every handler returns
' before opening the dialog.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports DRATATO
Imports System.IO.File
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Partial Public Class frm_ADMIN_SYSTEM_FINANCE_orig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Wired to DoubleClick, not Click, despite its name; the three handlers below follow the same
    ''' pattern.
    ''' </summary>
    Private Sub lbl_FIN_OfferPath_Click(sender As Object, e As EventArgs) Handles lbl_FIN_OfferPath.DoubleClick
        Try

            ' With m_mode at 2 no dialog opens and the path stays as shown.
            If m_mode = 2 Then Exit Sub
            Using frm As New frm_HELP_EditTxt_ORIG(lbl_FIN_OfferPath.Text, True, "", 500, False, True, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Cancelling leaves both the setting and the label unchanged.
                m_Postavke.FIN_OFFER_PATH = frm.CHOSED_VALUE
                lbl_FIN_OfferPath.Text = frm.CHOSED_VALUE
            End If
            End Using

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblFIN_SO_DOC_PATH_Click(sender As Object, e As EventArgs) Handles lblFIN_SO_DOC_PATH.DoubleClick
        Try

            If m_mode = 2 Then Exit Sub
            Using frm As New frm_HELP_EditTxt_ORIG(lblFIN_SO_DOC_PATH.Text, True, "", 500, False, True, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_Postavke.FIN_SO_DOC_PATH = frm.CHOSED_VALUE
                lblFIN_SO_DOC_PATH.Text = frm.CHOSED_VALUE
            End If
            End Using

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblFIN_ARTICALS_PATH_Click(sender As Object, e As EventArgs) Handles lblFIN_ARTICALS_PATH.DoubleClick
        Try

            If m_mode = 2 Then Exit Sub
            Using frm As New frm_HELP_EditTxt_ORIG(lblFIN_ARTICALS_PATH.Text, True, "", 500, False, True, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_Postavke.FIN_ARTICALS_PATH = frm.CHOSED_VALUE
                lblFIN_ARTICALS_PATH.Text = frm.CHOSED_VALUE
            End If
            End Using

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same flow for FIN_URA_PATH; each handler writes only its own m_Postavke field.
    ''' </summary>
    Private Sub lblFIN_URA_PATH_Click(sender As Object, e As EventArgs) Handles lblFIN_URA_PATH.DoubleClick
        Try

            If m_mode = 2 Then Exit Sub
            Using frm As New frm_HELP_EditTxt_ORIG(lblFIN_URA_PATH.Text, True, "", 500, False, True, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_Postavke.FIN_URA_PATH = frm.CHOSED_VALUE
                lblFIN_URA_PATH.Text = frm.CHOSED_VALUE
            End If
            End Using

        Catch ex As Exception

        End Try
    End Sub
End Class
