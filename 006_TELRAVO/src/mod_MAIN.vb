' Application entry point. It shows the splash screen modally. When that screen reports a valid
' licence, it opens exactly one main window, picked in order from the operations, back-office and
' hotel licence flags. If none of those flags is set, it picks the equipment-mode window or the
' standard main form, then ends the process.
Imports DRATATO

Module mod_MAIN_TELRAVO
    <STAThread()>
    Public Sub MAIN()
        Try

            Dim frm_splash As New DRATATO.frm_PUBLIC_Splashscreen
            frm_splash.ShowDialog()
            If frm_splash.M_LICENCE_OK = True Then
                If G_LicenceStruct.IS_OPERACIJE_ACTIVITY_Registered Then
                    Dim Frm_Main_ServisOperationActions As New ELTAREN.frm_Main_ServisOperationActions
                    Frm_Main_ServisOperationActions.ShowDialog()

                ElseIf G_LicenceStruct.IS_BackOffice_Registered Then
                    Dim Frm_Main As New frm_BACK_OFFICE
                    Frm_Main.ShowDialog()

                ElseIf G_LicenceStruct.IS_HOTEL_Registered Then
                    Dim Frm_Main_Hotel As New ELTAREN.frm_Main_H_O_T_E_L
                    Frm_Main_Hotel.ShowDialog()

                Else
                    ' Checks that the settings object exists before reading the flag; without
                    ' settings the standard main form is chosen.
                    If (G_Postavke_DB IsNot Nothing) AndAlso G_Postavke_DB.SER_EQUIPMENT_MODE Then

                        Dim Frm_Main_Tracer As New ELTAREN.frm_SER_EQ_Main
                        Frm_Main_Tracer.ShowDialog()
                        Frm_Main_Tracer.Dispose()
                    Else

                        Dim Frm_MainNew As New TELRAVO.frm_Main_NEW
                        Frm_MainNew.ShowDialog()

                    End If


                End If


            End If
            ' The splash is disposed only after the chosen main window closes, because each
            ' ShowDialog blocks until then; End then terminates the application.
            frm_splash.Dispose()

            End
        Catch ex As Exception
            ' Any unhandled startup error is shown in full, including its stack trace, in a
            ' critical message box.
            MsgBox(ex.ToString(), MsgBoxStyle.Critical)
        End Try
    End Sub

End Module
