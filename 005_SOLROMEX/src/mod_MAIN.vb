' Program entry point, which shows a splash dialog that sets a licence flag and opens the main
' campaign form only if that flag and the campaign module registration both pass.
Imports DRATATO

Module MOD_MAIN


    <STAThread()>
    Sub MAIN()
        Try
            Dim frm_LICENCE As New frm_PUBLIC_Splashscreen
            frm_LICENCE.ShowDialog()
            If frm_LICENCE.M_LICENCE_OK Then

                If Not G_LicenceStruct.IS_Campaigns_Registered Then
                    'MODULE NOT LICENCED
                    MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Leaving here skips both the splash form's Dispose and the End statement
                    ' below.
                    Exit Sub
                End If

                Dim frmMain As New frm_Main_Campaign
                frmMain.ShowDialog()
            End If
            ' After Dispose, End stops the whole process once any main dialog has closed.
            frm_LICENCE.Dispose()
            End
        Catch ex As Exception
            MessageBox.Show(ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Module
