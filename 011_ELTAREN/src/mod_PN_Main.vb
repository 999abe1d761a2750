' Startup sequence: a modal splash reports whether the licence is OK, and the main form opens
' modally only if that passed and the module is registered.
Imports DRATATO

Module mod_PN_Main

    '####################################################################################################
    Public Sub MAIN()

      Try
            Dim SPLASH As New frm_PUBLIC_Splashscreen
            SPLASH.ShowDialog()

            If SPLASH.M_LICENCE_OK = True Then

            If G_LicenceStruct.IS_PutniNalozi_Registered = True Then

      Dim FORMA As New frm_Main_PutniNalozi
      FORMA.ShowDialog()

         Else
            MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Leaves before the splash is disposed and before End runs.
            Exit Sub

      End If

            End If
            SPLASH.Dispose()
            End

      Catch ex As Exception

      End Try

    End Sub

End Module
