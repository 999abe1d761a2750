' Shows or hides the e-invoice credential panels according to the selected e-invoice type, clears
' the tax selection and toggles the touch settings group. The type combo's handler calls
' Set_eracun_CREDENTIALS_VISIBLE only once m_FORM_LOADED is set.
Imports DRATATO.Mod_Main

Partial Public Class frm_ADMIN_LOCAL_FINANCE
    Inherits System.Windows.Forms.Form

    Private Sub cmbFIN_ERACUN_TYPE_ValueChanged(sender As Object, e As EventArgs) Handles cmbFIN_ERACUN_TYPE.ValueChanged
        Try
            ' Skips value changes raised while the form is still loading.
            If m_FORM_LOADED Then
                Set_eracun_CREDENTIALS_VISIBLE()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub Set_eracun_CREDENTIALS_VISIBLE()
        Try

            ' Index 1 shows the password panel, and indexes 4, 5 and 6 show the token panel, so
            ' index 2 hides both.
            If cmbFIN_ERACUN_TYPE.SelectedIndex = 1 Then
                panERN_PASS_VISIBLE.Visible = True
            Else
                panERN_PASS_VISIBLE.Visible = False
            End If

            If cmbFIN_ERACUN_TYPE.SelectedIndex = 4 Or cmbFIN_ERACUN_TYPE.SelectedIndex = 6 Or cmbFIN_ERACUN_TYPE.SelectedIndex = 5 Then
                panToken.Visible = True
            Else
                panToken.Visible = False
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub cbAskAditionalDolument_CheckedChanged(sender As Object, e As EventArgs) Handles cbFIN_ERACUN_ASK_FOR_ATTACHMENTS.CheckedChanged

    End Sub

    Private Sub btnTaxCancel_Click(sender As Object, e As EventArgs) Handles btnTaxCancel.Click
        ' Setting -1 leaves the tax combo with no selection.
        cmbTAX.SelectedIndex = -1
    End Sub

    Private Sub rb_mp_gui_pos_CheckedChanged(sender As Object, e As EventArgs) Handles rb_mp_gui_pos.CheckedChanged, rb_mp_gui_alatna_traka.CheckedChanged
        Try
            ' Rechecked whenever either handled radio button changes, and any exception is
            ' ignored.
            If rb_mp_gui_pos_touch.Checked Then
                gbTouch.Enabled = True
            Else
                gbTouch.Enabled = False
            End If
        Catch
        End Try
    End Sub
End Class
