' Manages closing and keys for the form: closing asks for confirmation unless m_mode is 2 or
' FormClose_OK is set, Escape closes the form, and other keys go to ShowPrecaci.
Imports DRATATO.DAO
Imports DRATATO.mod_dijalozi
Imports DRATATO.mod_Barcode
Imports DRATATO.mod_database
Imports DRATATO.mod_printer_fiskalni
Imports System.Drawing.Printing

Partial Public Class frm_ADMIN_POS_PRINTER
    Inherits System.Windows.Forms.Form


#Region " Form events "

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Not m_mode = 2 Then
            If Me.FormClose_OK = False Then
                ' Closing goes ahead only when OK is chosen; Cancel or dismissing the box sets
                ' e.Cancel and keeps the form open.
                If MessageBox.Show(DRATATO.mod_Language.SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
                    e.Cancel = True
                End If
            End If
        End If

    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Close raises FormClosing, so the unsaved-changes prompt can still stop the Escape
            ' exit.
            Me.Close()
            Exit Sub
        Else
            ShowPrecaci(e)
        End If
    End Sub

#End Region


#Region " Data "
    Sub SetData()
        Try

        Catch ex As Exception
            ' Errors are shown as a message box, not rethrown.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try


    End Sub

#End Region
End Class
