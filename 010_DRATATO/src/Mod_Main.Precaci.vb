''' <summary>
''' The keyboard shortcuts every form passes on from its KeyDown (ELTAREN's mod_Functions.ShowPrecaci
''' handles its own keys first and hands the rest to this one).
''' </summary>
Partial Public Module Mod_Main

    ''' <summary>
    ''' Ctrl+Shift+B opens the super-administrator settings (connection string, databases, module
    ''' options). The launchers pass B here even on the login screen, since the connection has to be
    ''' set before anyone can log in. Other keys are left to the form.
    ''' </summary>
    Public Sub ShowPrecaci(ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.KeyCode = Keys.B AndAlso e.Control AndAlso e.Shift Then
                e.Handled = True
                Dim frm As New frm_ADMIN_SUPER_ADMIN
                frm.ShowDialog()
                frm.Dispose()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Module
