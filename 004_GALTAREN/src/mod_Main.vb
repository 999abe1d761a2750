' Entry point: the splash dialog runs first, and the main CRM form opens modally only if the
' splash reports a valid licence and the CRM module is registered; any exception is shown in an
' error box.
Imports DRATATO

Module MOD_MAIN

    <STAThread>
    Sub MAIN()

        Try

            Dim MDIForm As New frm_PUBLIC_Splashscreen
            MDIForm.ShowDialog()

            ' ShowDialog blocks, so this flag is read only after the splash screen has closed.
            If MDIForm.M_LICENCE_OK = True Then

                If Not mod_Global.G_LicenceStruct.IS_CRM_Registered Then
                    MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Return

                Else

                    Dim frm As New frm_Main_CRM
                    frm.ShowDialog()

                End If
            End If
            MDIForm.Dispose()

            End

        Catch ex As Exception
            MessageBox.Show(ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

        End Try

    End Sub

End Module
