' Entry point: shows the splash dialog modally, then opens frm_Main_Prodaja only if the splash set
' M_LICENCE_OK and IS_Prodaja_Registered is true, and ends the process afterwards.
Imports System.Windows.Forms
Imports DRATATO

Module MOD_MAIN
    Sub MAIN()
        Try

            Dim FRM_SPLASH As New DRATATO.frm_PUBLIC_Splashscreen
            FRM_SPLASH.ShowDialog()

            If FRM_SPLASH.M_LICENCE_OK Then
                ' A valid licence without this module registered shows an info box and exits.
                If G_LicenceStruct.IS_Prodaja_Registered = False Then
                    MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return
                End If
                Dim NFRM As New frm_Main_Prodaja
                NFRM.ShowDialog()
            End If
            FRM_SPLASH.Dispose()

            End

        Catch ex As Exception
            ' The message shows ex.ToString(), so it includes the stack trace.
            MessageBox.Show(ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Module
