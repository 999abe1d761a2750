''' <summary>
''' Entering the licence issued for this computer: serial number, licensee and licensed modules.
''' OK saves them to the licence file and closes with DialogResult.OK; the caller then reads the
''' file (mod_lic_GetLICstructure) and has the licence service check it (mod_lic_CheckLicence).
''' </summary>
Public Class frm_BASE_Licence_insert

    Private Sub frm_BASE_Licence_insert_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.BackColor = Var_Color_PanelBackground
            mod_lic_GetLICstructure()
            ' The computer ID is what the licence is issued for, so the user can quote it.
            lab_pc_id.Text = var_lic_computer_id_calculated
            txt_serial.Text = var_licence_structure.serial_number
            txt_user_name.Text = var_licence_structure.user_name
            txt_modules.Text = var_licence_structure.modules
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub frm_BASE_Licence_insert_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        Try
            If txt_serial.Text.Trim = "" Then
                MessageBox.Show("Unesite licencu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txt_serial.Focus()
                Exit Sub
            End If
            mod_lic_SaveLICstructure(txt_serial.Text, txt_user_name.Text, txt_modules.Text)
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
