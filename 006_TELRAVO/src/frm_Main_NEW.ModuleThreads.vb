' Starts or brings forward the application's module windows, most of them each on a thread of its
' own. Most CallDelegate_ methods work with a pair of shared fields per module, a Thread and a
' form. If there is no thread yet, or the thread has ended, they build a new STA thread that runs
' the matching SHOW_ method. If the thread is alive, they run ActivateAndMaximize on that form's
' own thread instead. The two work-hours methods instead sign a user in and hold that user in the
' global G_RS_USER_SIGNED while a modal form is open on the calling thread. Each method catches
' exceptions and shows their message through SHOW_EXCEPTION_MESSAGE instead of letting them
' propagate.
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports ELTAREN
Imports System.Threading

Partial Public Class frm_Main_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Branches on three states of m_Thread_PROJEKTI: never created, alive, or finished. A Thread
    ''' object cannot be started a second time, so a finished thread is replaced by a new Thread
    ''' rather than restarted.
    ''' </summary>
    Public Sub CallDelegate_PROJEKTI_Module()
        Try
            If m_Thread_PROJEKTI Is Nothing Then
                m_Thread_PROJEKTI = New Thread(AddressOf SHOW_PROJEKTI_MODULE)
                ' The apartment state has to be set before Start. A new Thread defaults to a
                ' multithreaded apartment, while Windows Forms windows, the clipboard and
                ' drag-and-drop need a single-threaded one.
                m_Thread_PROJEKTI.SetApartmentState(ApartmentState.STA)
                m_Thread_PROJEKTI.Start()
            Else
                If m_Thread_PROJEKTI.IsAlive Then
                    ' This database setting chooses between the modal and the non-modal form
                    ' field, and only the chosen field is checked and activated.
                    If G_Postavke_DB.PROJ_IS_MAINFORM_MODAL Then
                        ' A live thread with no form in the field leads to no action at all, so
                        ' this path never starts a second projects thread.
                        If m_MainProjektModule_MODAL Is Nothing Then
                        ElseIf m_MainProjektModule_MODAL.InvokeRequired Then
                            ' Invoke runs ActivateAndMaximize on the thread that created the
                            ' form's handle and blocks until it returns. Windows Forms requires a
                            ' control to be touched only from that thread, so calling it directly
                            ' from here would break that rule.
                            m_MainProjektModule_MODAL.Invoke(New SetActivateForm(AddressOf m_MainProjektModule_MODAL.ActivateAndMaximize))
                        Else
                            m_MainProjektModule_MODAL.ActivateAndMaximize()
                        End If
                    Else
                        If m_MainProjektModule Is Nothing Then
                        ElseIf m_MainProjektModule.InvokeRequired Then
                            m_MainProjektModule.Invoke(New SetActivateForm(AddressOf m_MainProjektModule.ActivateAndMaximize))
                        Else
                            m_MainProjektModule.ActivateAndMaximize()
                        End If
                    End If

                Else
                    m_Thread_PROJEKTI = New Thread(AddressOf SHOW_PROJEKTI_MODULE)
                    m_Thread_PROJEKTI.SetApartmentState(ApartmentState.STA)
                    m_Thread_PROJEKTI.Start()
                End If
            End If
        Catch ex As Exception
            ' Only the exception's message text is shown, so the stack trace is not passed on.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the projects module, the live check here also requires m_MainPutniNalozi to be set
    ''' before the existing window is reused.
    ''' </summary>
    Public Sub CallDelegate_PUTNI_NALOZI_Module()
        Try

            If m_Thread_PUTNI_NALOG Is Nothing Then
                m_Thread_PUTNI_NALOG = New Thread(AddressOf SHOW_PUTNI_NALOG_MODULE)
                m_Thread_PUTNI_NALOG.SetApartmentState(ApartmentState.STA)
                m_Thread_PUTNI_NALOG.Start()
            Else
                ' And evaluates both operands. If the thread is alive but m_MainPutniNalozi is
                ' Nothing, the Else branch runs, starts another thread and replaces the reference
                ' held in m_Thread_PUTNI_NALOG.
                If m_Thread_PUTNI_NALOG.IsAlive And m_MainPutniNalozi IsNot Nothing Then
                    If m_MainPutniNalozi.InvokeRequired Then
                        m_MainPutniNalozi.Invoke(New SetActivateForm(AddressOf m_MainPutniNalozi.ActivateAndMaximize))
                    Else
                        m_MainPutniNalozi.ActivateAndMaximize()
                    End If

                Else
                    ' Reached both for a finished thread and for a live thread whose form field is
                    ' still Nothing.
                    m_Thread_PUTNI_NALOG = New Thread(AddressOf SHOW_PUTNI_NALOG_MODULE)
                    m_Thread_PUTNI_NALOG.SetApartmentState(ApartmentState.STA)
                    m_Thread_PUTNI_NALOG.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the projects pattern with a single form field. A live thread whose form is still
    ''' Nothing is left alone.
    ''' </summary>
    Public Sub CallDelegate_FRIZERI_Module()
        Try

            If m_Thread_FRIZERI Is Nothing Then
                m_Thread_FRIZERI = New Thread(AddressOf SHOW_FRIZERI_MODULE)
                m_Thread_FRIZERI.SetApartmentState(ApartmentState.STA)
                m_Thread_FRIZERI.Start()
            Else
                ' Only a thread that has ended reaches the Else branch, so at most one tracked
                ' thread runs this module at a time.
                If m_Thread_FRIZERI.IsAlive Then
                    If m_MainFrizerieModule Is Nothing Then
                    ElseIf m_MainFrizerieModule.InvokeRequired Then
                        m_MainFrizerieModule.Invoke(New SetActivateForm(AddressOf m_MainFrizerieModule.ActivateAndMaximize))
                    Else
                        m_MainFrizerieModule.ActivateAndMaximize()
                    End If

                Else
                    m_Thread_FRIZERI = New Thread(AddressOf SHOW_FRIZERI_MODULE)
                    m_Thread_FRIZERI.SetApartmentState(ApartmentState.STA)
                    m_Thread_FRIZERI.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same three-state pattern as the hairdresser-style modules above, keyed on
    ''' m_Thread_OPTOMETRIJA and m_MainOptometrijaModule.
    ''' </summary>
    Public Sub CallDelegate_OPTOMETRIJA_Module()
        Try

            If m_Thread_OPTOMETRIJA Is Nothing Then
                m_Thread_OPTOMETRIJA = New Thread(AddressOf SHOW_OPTOMETRIJA_MODULE)
                m_Thread_OPTOMETRIJA.SetApartmentState(ApartmentState.STA)
                m_Thread_OPTOMETRIJA.Start()
            Else
                If m_Thread_OPTOMETRIJA.IsAlive Then
                    If m_MainOptometrijaModule Is Nothing Then
                    ElseIf m_MainOptometrijaModule.InvokeRequired Then
                        m_MainOptometrijaModule.Invoke(New SetActivateForm(AddressOf m_MainOptometrijaModule.ActivateAndMaximize))
                    Else
                        m_MainOptometrijaModule.ActivateAndMaximize()
                    End If

                Else
                    m_Thread_OPTOMETRIJA = New Thread(AddressOf SHOW_OPTOMETRIJA_MODULE)
                    m_Thread_OPTOMETRIJA.SetApartmentState(ApartmentState.STA)
                    m_Thread_OPTOMETRIJA.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same three-state pattern, keyed on m_Thread_SERVIS and m_MainServiceModule. A live thread
    ''' with no form does nothing.
    ''' </summary>
    Public Sub CallDelegate_SERVIS_Module()
        Try

            If m_Thread_SERVIS Is Nothing Then
                m_Thread_SERVIS = New Thread(AddressOf SHOW_SERVIS_MODULE)
                m_Thread_SERVIS.SetApartmentState(ApartmentState.STA)
                m_Thread_SERVIS.Start()
            Else
                If m_Thread_SERVIS.IsAlive Then
                    If m_MainServiceModule Is Nothing Then
                    ElseIf m_MainServiceModule.InvokeRequired Then
                        m_MainServiceModule.Invoke(New SetActivateForm(AddressOf m_MainServiceModule.ActivateAndMaximize))
                    Else
                        m_MainServiceModule.ActivateAndMaximize()
                    End If

                Else
                    m_Thread_SERVIS = New Thread(AddressOf SHOW_SERVIS_MODULE)
                    m_Thread_SERVIS.SetApartmentState(ApartmentState.STA)
                    m_Thread_SERVIS.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same three-state pattern, keyed on m_Thread_AUTO_SERVIS and m_MainService_AUTO_Module.
    ''' </summary>
    Public Sub CallDelegate_AUTO_SERVIS_Module()
        Try


            If m_Thread_AUTO_SERVIS Is Nothing Then
                m_Thread_AUTO_SERVIS = New Thread(AddressOf SHOW_AUTOSERVIS_MODULE)
                m_Thread_AUTO_SERVIS.SetApartmentState(ApartmentState.STA)
                m_Thread_AUTO_SERVIS.Start()
            Else
                If m_Thread_AUTO_SERVIS.IsAlive Then
                    If m_MainService_AUTO_Module Is Nothing Then
                    ElseIf m_MainService_AUTO_Module.InvokeRequired Then
                        m_MainService_AUTO_Module.Invoke(New SetActivateForm(AddressOf m_MainService_AUTO_Module.ActivateAndMaximize))
                    Else
                        m_MainService_AUTO_Module.ActivateAndMaximize()
                    End If
                Else
                    m_Thread_AUTO_SERVIS = New Thread(AddressOf SHOW_AUTOSERVIS_MODULE)
                    m_Thread_AUTO_SERVIS.SetApartmentState(ApartmentState.STA)
                    m_Thread_AUTO_SERVIS.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same three-state pattern, keyed on m_Thread_RN_OPERACIJE and
    ''' m_MainRadniNaloziOperacije_Module.
    ''' </summary>
    Public Sub CallDelegate_RadniNaloziOperacije_Module()
        Try


            If m_Thread_RN_OPERACIJE Is Nothing Then
                m_Thread_RN_OPERACIJE = New Thread(AddressOf SHOW_RADNI_NALOZI_OPERACIJE_MODULE)
                m_Thread_RN_OPERACIJE.SetApartmentState(ApartmentState.STA)
                m_Thread_RN_OPERACIJE.Start()
            Else
                If m_Thread_RN_OPERACIJE.IsAlive Then
                    If m_MainRadniNaloziOperacije_Module Is Nothing Then
                    ElseIf m_MainRadniNaloziOperacije_Module.InvokeRequired Then
                        m_MainRadniNaloziOperacije_Module.Invoke(New SetActivateForm(AddressOf m_MainRadniNaloziOperacije_Module.ActivateAndMaximize))
                    Else
                        m_MainRadniNaloziOperacije_Module.ActivateAndMaximize()
                    End If
                Else
                    m_Thread_RN_OPERACIJE = New Thread(AddressOf SHOW_RADNI_NALOZI_OPERACIJE_MODULE)
                    m_Thread_RN_OPERACIJE.SetApartmentState(ApartmentState.STA)
                    m_Thread_RN_OPERACIJE.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' The permission check comes before any thread field is read, so a user without rights never
    ''' starts this module's thread.
    ''' </summary>
    Public Sub CallDelegate_ROBNO_Module()
        Try
            ' Access is granted when either the warehouse-view flag or the admin flag is true. For
            ' example, a non-admin user whose flag is false gets the message and the method
            ' returns.
            If Not (G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL Or G_Korisnik_Logged.IsAdmin) Then
                MessageBox.Show("Nedostupna opcija." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If m_Thread_ROBNO Is Nothing Then
                m_Thread_ROBNO = New Thread(AddressOf SHOW_ROBNO_MODUL)
                m_Thread_ROBNO.SetApartmentState(ApartmentState.STA)
                m_Thread_ROBNO.Start()
            Else
                ' As with the travel orders module, a live thread without a form falls to the Else
                ' branch and a new thread is started.
                If m_Thread_ROBNO.IsAlive And m_MainROBNO IsNot Nothing Then
                    If m_MainROBNO.InvokeRequired Then
                        m_MainROBNO.Invoke(New SetActivateForm(AddressOf m_MainROBNO.ActivateAndMaximize))
                    Else
                        m_MainROBNO.ActivateAndMaximize()
                    End If
                Else
                    m_Thread_ROBNO = New Thread(AddressOf SHOW_ROBNO_MODUL)
                    m_Thread_ROBNO.SetApartmentState(ApartmentState.STA)
                    m_Thread_ROBNO.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Thread-per-module pattern in which a reused window needs both a live thread and a
    ''' non-Nothing m_MainPROIZVODNJA.
    ''' </summary>
    Public Sub CallDelegate_PROIZVODNJA_Module()
        Try

            If m_Thread_PROIZVODNJA Is Nothing Then
                m_Thread_PROIZVODNJA = New Thread(AddressOf SHOW_PROIZVODNJA_MODUL)
                m_Thread_PROIZVODNJA.SetApartmentState(ApartmentState.STA)
                m_Thread_PROIZVODNJA.Start()
            Else

                If m_Thread_PROIZVODNJA.IsAlive And m_MainPROIZVODNJA IsNot Nothing Then
                    If m_MainPROIZVODNJA.InvokeRequired Then
                        m_MainPROIZVODNJA.Invoke(New SetActivateForm(AddressOf m_MainPROIZVODNJA.ActivateAndMaximize))
                    Else
                        m_MainPROIZVODNJA.ActivateAndMaximize()
                    End If
                Else
                    m_Thread_PROIZVODNJA = New Thread(AddressOf SHOW_PROIZVODNJA_MODUL)
                    m_Thread_PROIZVODNJA.SetApartmentState(ApartmentState.STA)
                    m_Thread_PROIZVODNJA.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern as the production module, keyed on m_Thread_EVIDENCIJE and m_MainEvidencije.
    ''' </summary>
    Public Sub CallDelegate_EVIDENCIJE_Module()
        Try

            If m_Thread_EVIDENCIJE Is Nothing Then
                m_Thread_EVIDENCIJE = New Thread(AddressOf SHOW_EVIDENCIJA_MODUL)
                m_Thread_EVIDENCIJE.SetApartmentState(ApartmentState.STA)
                m_Thread_EVIDENCIJE.Start()
            Else

                If m_Thread_EVIDENCIJE.IsAlive And m_MainEvidencije IsNot Nothing Then
                    If m_MainEvidencije.InvokeRequired Then
                        m_MainEvidencije.Invoke(New SetActivateForm(AddressOf m_MainEvidencije.ActivateAndMaximize))
                    Else
                        m_MainEvidencije.ActivateAndMaximize()
                    End If
                Else
                    m_Thread_EVIDENCIJE = New Thread(AddressOf SHOW_EVIDENCIJA_MODUL)
                    m_Thread_EVIDENCIJE.SetApartmentState(ApartmentState.STA)
                    m_Thread_EVIDENCIJE.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Signs a user in, then shows frm_RS_MAIN_FORM_1_RADNI_SATI_ACTIVITY_CHOSE modally on the
    ''' calling thread rather than on a module thread. The signed-in user is held in
    ''' G_RS_USER_SIGNED for as long as that dialog is open.
    ''' </summary>
    Public Sub CallDelegate_RADNI_SATI_Module()
        Try

            ' With this local setting off, no code is asked for and the already logged-in user is
            ' reused directly.
            If G_Postavke_LOCAL.AUTENTICATE_BY_SIFRA Then
                Dim m_GetSifraVlasnikPL As New frm_HELP_EditTxt_ORIG("", False, "Unesite šifru korisnika", 50, True, True, False)

                If m_GetSifraVlasnikPL.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim m_GetUser As New DRATATO.frm_BASE_DB_Get
                    ' frm_BASE_DB_Get receives action code 123 and the trimmed prompt text, so "
                    ' 1234 " becomes "1234". It is then shown modally, and its isOK, ResObj and
                    ' m_bw_ErrMess are read afterwards as the outcome.
                    m_GetUser.SetAction(123, m_GetSifraVlasnikPL.CHOSED_VALUE.Trim)
                    m_GetUser.ShowDialog()
                    If m_GetUser.isOK Then
                        G_RS_USER_SIGNED = m_GetUser.ResObj
                        ' A returned user with ID 0 is treated as unknown.
                        If G_RS_USER_SIGNED.ID = 0 Then
                            MessageBox.Show("Nepoznat korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        Else
                            ' Login permission is checked before the active flag. The empty branch
                            ' means that an active user with login rights falls through to open
                            ' the form.
                            If G_RS_USER_SIGNED.CanUserLogin Then
                                If G_RS_USER_SIGNED.USR_IS_ACTIVE Then

                                Else
                                    MessageBox.Show("Neaktivan korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    ' Each of these rejections clears the global before returning,
                                    ' so no half-validated user stays signed in.
                                    G_RS_USER_SIGNED = Nothing
                                    Exit Sub
                                End If
                            Else
                                MessageBox.Show("Neispravna šifra!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                G_RS_USER_SIGNED = Nothing
                                Exit Sub
                            End If

                        End If
                    Else
                        ' When the lookup does not succeed, the lookup form's own error text
                        ' becomes the message.
                        MessageBox.Show(m_GetUser.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                Else
                    ' Cancelling the code prompt returns without touching G_RS_USER_SIGNED.
                    Exit Sub
                End If

            Else
                G_RS_USER_SIGNED = G_Korisnik_Logged
            End If

            ' ShowDialog blocks this method until the activity form closes.
            Dim m_Robno As New frm_RS_MAIN_FORM_1_RADNI_SATI_ACTIVITY_CHOSE

            m_Robno.ShowDialog()
            m_Robno.Dispose()
            ' G_RS_USER_SIGNED is set before the dialog opens and cleared after it is disposed, so
            ' it names a user only while the dialog is open.
            G_RS_USER_SIGNED = Nothing
        Catch ex As Exception
            ' Also cleared here, so an exception while creating or showing the form does not leave
            ' a signed-in user behind.
            G_RS_USER_SIGNED = Nothing
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Repeats the sign-in steps of CallDelegate_RADNI_SATI_Module, then opens
    ''' frm_RS_MAIN_FORM_2_SMJENE_ACTIVITY_CHOSE instead of the activity form.
    ''' </summary>
    Public Sub CallDelegate_RADNI_SATI_SMJENE_Module()
        Try
            ' With the setting off, the logged-in user is copied into G_RS_USER_SIGNED and no code
            ' is asked for.
            If G_Postavke_LOCAL.AUTENTICATE_BY_SIFRA Then
                Dim m_GetSifraVlasnikPL As New frm_HELP_EditTxt_ORIG("", False, "Unesite šifru korisnika", 50, True, True, False)
                If m_GetSifraVlasnikPL.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim m_GetUser As New DRATATO.frm_BASE_DB_Get
                    m_GetUser.SetAction(123, m_GetSifraVlasnikPL.CHOSED_VALUE.Trim)
                    m_GetUser.ShowDialog()
                    If m_GetUser.isOK Then
                        G_RS_USER_SIGNED = m_GetUser.ResObj
                        If G_RS_USER_SIGNED.ID = 0 Then
                            MessageBox.Show("Nepoznat korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        Else
                            If G_RS_USER_SIGNED.CanUserLogin Then
                                If G_RS_USER_SIGNED.USR_IS_ACTIVE Then

                                Else
                                    MessageBox.Show("Neaktivan korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    G_RS_USER_SIGNED = Nothing
                                    Exit Sub
                                End If
                            Else
                                MessageBox.Show("Neispravna šifra!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                G_RS_USER_SIGNED = Nothing
                                Exit Sub
                            End If
                        End If
                    Else
                        MessageBox.Show(m_GetUser.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            Else
                G_RS_USER_SIGNED = G_Korisnik_Logged
            End If
            ' This form is also modal on the calling thread and is not tracked by any module
            ' thread field.
            Dim m_Robno As New frm_RS_MAIN_FORM_2_SMJENE_ACTIVITY_CHOSE

            m_Robno.ShowDialog()
            m_Robno.Dispose()
            ' The clear after Dispose limits the signed-in user to the dialog's lifetime.
            G_RS_USER_SIGNED = Nothing

        Catch ex As Exception
            ' The catch clears the global too, matching the normal exit.
            G_RS_USER_SIGNED = Nothing
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Thread-per-module pattern in which a reused window needs both a live m_Thread_BLAGAJNA and a
    ''' non-Nothing m_MainBLAGAJNA.
    ''' </summary>
    Public Sub CallDelegate_BLAGAJNA_Module()
        Try
            If m_Thread_BLAGAJNA Is Nothing Then
                m_Thread_BLAGAJNA = New Thread(AddressOf SHOW_BLAGAJNA_MODUL)
                m_Thread_BLAGAJNA.SetApartmentState(ApartmentState.STA)
                m_Thread_BLAGAJNA.Start()
            Else

                If m_Thread_BLAGAJNA.IsAlive And m_MainBLAGAJNA IsNot Nothing Then
                    If m_MainBLAGAJNA.InvokeRequired Then
                        m_MainBLAGAJNA.Invoke(New SetActivateForm(AddressOf m_MainBLAGAJNA.ActivateAndMaximize))
                    Else
                        m_MainBLAGAJNA.ActivateAndMaximize()
                    End If
                Else

                    m_Thread_BLAGAJNA = New Thread(AddressOf SHOW_BLAGAJNA_MODUL)
                    m_Thread_BLAGAJNA.SetApartmentState(ApartmentState.STA)
                    m_Thread_BLAGAJNA.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern as the cash register module, keyed on m_Thread_CLANARINE and m_MainCLANARINE.
    ''' </summary>
    Public Sub CallDelegate_CLANARINE_Module()
        Try
            If m_Thread_CLANARINE Is Nothing Then
                m_Thread_CLANARINE = New Thread(AddressOf SHOW_CLANARINE_MODUL)
                m_Thread_CLANARINE.SetApartmentState(ApartmentState.STA)
                m_Thread_CLANARINE.Start()
            Else

                If m_Thread_CLANARINE.IsAlive And m_MainCLANARINE IsNot Nothing Then
                    If m_MainCLANARINE.InvokeRequired Then
                        m_MainCLANARINE.Invoke(New SetActivateForm(AddressOf m_MainCLANARINE.ActivateAndMaximize))
                    Else
                        m_MainCLANARINE.ActivateAndMaximize()
                    End If
                Else

                    m_Thread_CLANARINE = New Thread(AddressOf SHOW_CLANARINE_MODUL)
                    m_Thread_CLANARINE.SetApartmentState(ApartmentState.STA)
                    m_Thread_CLANARINE.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Here the first branch also runs when m_MainPOSModule is Nothing, even if the thread is
    ''' alive, so a missing form always leads to a fresh thread.
    ''' </summary>
    Public Sub CallDelegate_POS_Module()
        Try

            ' Writes a minutes:seconds.ten-thousandths timestamp such as "07:42.1234 LOAD1" to the
            ' console, marking when the request arrived.
            Console.WriteLine(Now.ToString("mm:ss.ffff") & " LOAD1 ")
            If m_Thread_POS Is Nothing Or m_MainPOSModule Is Nothing Then

                m_Thread_POS = New Thread(AddressOf SHOW_POS_MODULE)
                m_Thread_POS.SetApartmentState(ApartmentState.STA)
                m_Thread_POS.Start()
            Else
                ' Reached only with both fields set. A thread that has ended is rebuilt, while a
                ' live one has its window brought forward.
                If m_Thread_POS.IsAlive Then
                    If m_MainPOSModule.InvokeRequired And m_MainPOSModule IsNot Nothing Then
                        m_MainPOSModule.Invoke(New SetActivateForm(AddressOf m_MainPOSModule.ActivateAndMaximize))
                    Else
                        m_MainPOSModule.ActivateAndMaximize()
                    End If
                Else
                    m_Thread_POS = New Thread(AddressOf SHOW_POS_MODULE)
                    m_Thread_POS.SetApartmentState(ApartmentState.STA)
                    m_Thread_POS.Start()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the sales form modally after a license check, keeping the form in m_MainProdaja
    ''' between calls. ShowDialog blocks until the form closes, so when this runs as a thread's
    ''' start routine, that thread lasts as long as the form is open.
    ''' </summary>
    <STAThread>
    Public Sub SHOW_PRODAJA_MODULE()
        Try
            ' The license check comes first, so with the module unregistered no form is created.
            If Not G_LicenceStruct.IS_Prodaja_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The form is created only once. ShowDialog hides a form rather than disposing it when
            ' it is closed, so later calls reuse the same instance and its state.
            If m_MainProdaja Is Nothing Then m_MainProdaja = New frm_Main_Prodaja
            ' The window state is set before ShowDialog, so the form opens maximized.
            m_MainProdaja.WindowState = FormWindowState.Maximized
            m_MainProdaja.Activate()
            m_MainProdaja.ShowDialog()

        Catch ex As ThreadAbortException
            ' Leaving quietly keeps an aborted thread from showing an error box. In .NET Framework
            ' the runtime raises ThreadAbortException again at the end of this catch block, so the
            ' thread still ends.
            Exit Sub
        Catch ex As Exception
            ' Any other failure, including one from the form's construction, is reported by its
            ' message only.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
