' Each public method opens one module window from the main form, but only after a licence or
' settings flag allows it; if the flag is off, the user gets an info box and nothing else happens.
' Every module form is held in a field of frm_Main_NEW and is created on the first call, then
' reused on later calls. The reservations method shows its form modelessly with a date filter and
' recreates it once it has been disposed. Every other method shows its form modally with
' ShowDialog, so the caller waits until that module is closed; most of them maximize the form
' first. Errors go to SHOW_EXCEPTION_MESSAGE, and every method except the reservations one also
' catches ThreadAbortException and ignores it.
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global

Partial Public Class frm_Main_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the reservations window without blocking the caller, unlike the other module methods,
    ''' and has no separate ThreadAbortException handler, so an abort goes to SHOW_EXCEPTION_MESSAGE
    ''' like any other error.
    ''' </summary>
    Public Sub CallDelegate_REZERVACIJE_RESURSA()
        Try

            ' This module is gated by a local settings flag rather than by G_LicenceStruct.
            If Not G_Postavke_LOCAL.HAVE_RESERVATIONS Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The filter is rebuilt on every call but is read only when a new form is constructed.
            ' A window that is already open keeps the range it was given when it was created.
            Dim pFilter = New DRATATO.BASE_FILTER()
            pFilter.KorisnikID = 0
            pFilter.Korisnik = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME
            ' The range runs from seven days back to three calendar months ahead of the moment of
            ' the call. For example, a call at 09:00 covers from 09:00 seven days earlier to 09:00
            ' on the same day-of-month three months later.
            pFilter.DateFrom = Now.AddDays(-7)
            pFilter.DateTo = Now.AddMonths(3)

            ' On the first call this block creates the form. The IsDisposed check below then sees
            ' a live form and does not create a second one.
            If m_Rezervacije Is Nothing Then
                m_Rezervacije = New ELTAREN.frm_REZERVACIJE(pFilter)
                m_Rezervacije.WindowState = FormWindowState.Maximized
                m_Rezervacije.Show()
            End If
            ' Once the user closes a modeless form it is disposed, and the field still points at
            ' it. This branch replaces the dead form with a fresh one instead of calling Activate
            ' on a disposed object.
            If m_Rezervacije.IsDisposed Then
                m_Rezervacije = New ELTAREN.frm_REZERVACIJE(pFilter)
                m_Rezervacije.WindowState = FormWindowState.Maximized
                m_Rezervacije.Show()
            End If
            ' Activate brings an existing reservations window to the front when it is already open
            ' behind other windows.
            m_Rezervacije.Activate()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The database setting PROJ_IS_MAINFORM_MODAL chooses between two different project form
    ''' types. Each type is cached in its own field, so switching the setting leaves any earlier
    ''' instance of the other type untouched.
    ''' </summary>
    Public Sub SHOW_PROJEKTI_MODULE()
        Try
            If Not G_LicenceStruct.IS_ProjectManagment_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If G_Postavke_DB.PROJ_IS_MAINFORM_MODAL Then
                If m_MainProjektModule_MODAL Is Nothing Then
                    m_MainProjektModule_MODAL = New ELTAREN.frm_Main_ProjektniModul_ModalTabs()

                End If
                ' A form shown with ShowDialog is hidden rather than disposed when it is closed.
                ' That is what lets the cached instance be shown again on the next call without
                ' the IsDisposed check used for reservations.
                m_MainProjektModule_MODAL.WindowState = FormWindowState.Maximized
                m_MainProjektModule_MODAL.Activate()
                ' ShowDialog blocks here until the user closes the project module.
                m_MainProjektModule_MODAL.ShowDialog()
            Else
                If m_MainProjektModule Is Nothing Then
                    m_MainProjektModule = New ELTAREN.frm_Main_ProjektniModul()
                End If
                m_MainProjektModule.WindowState = FormWindowState.Maximized
                m_MainProjektModule.Activate()
                m_MainProjektModule.ShowDialog()
            End If

        Catch thread As Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Gated by the same servis licence flag as the work-order, hairdresser and servis modules
    ''' below.
    ''' </summary>
    Public Sub SHOW_AUTOSERVIS_MODULE()
        Try
            If Not G_LicenceStruct.IS_Servis_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_MainService_AUTO_Module Is Nothing Then
                m_MainService_AUTO_Module = New ELTAREN.frm_Main_AUTO_SERVIS()
            End If
            m_MainService_AUTO_Module.WindowState = FormWindowState.Maximized
            m_MainService_AUTO_Module.Activate()
            m_MainService_AUTO_Module.ShowDialog()

        Catch thread As Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Uses IS_Servis_Registered, so a single licence enables this module together with the
    ''' autoservis, hairdresser and servis modules.
    ''' </summary>
    Public Sub SHOW_RADNI_NALOZI_OPERACIJE_MODULE()
        Try
            If Not G_LicenceStruct.IS_Servis_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_MainRadniNaloziOperacije_Module Is Nothing Then
                m_MainRadniNaloziOperacije_Module = New ELTAREN.frm_Main_RadniNaloziOperacije()
            End If
            m_MainRadniNaloziOperacije_Module.WindowState = FormWindowState.Maximized
            m_MainRadniNaloziOperacije_Module.Activate()
            m_MainRadniNaloziOperacije_Module.ShowDialog()

        Catch thread As Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the retail (Maloprodaja) module modally, following the same lazy-create and reuse
    ''' pattern as the other module methods.
    ''' </summary>
    Public Sub SHOW_POS_MODULE()
        Try
            ' Writes a minutes:seconds.ten-thousandths timestamp with the marker " 2 " to the
            ' console, and does so before the licence check, so it appears even when the module is
            ' refused.
            Console.WriteLine(Now.ToString("mm:ss.ffff") & " 2 ")

            If Not G_LicenceStruct.IS_Maloprodaja_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_MainPOSModule Is Nothing Then
                m_MainPOSModule = New ELTAREN.frm_Main_Maloprodaja()
            End If
            m_MainPOSModule.WindowState = FormWindowState.Maximized
            m_MainPOSModule.Activate()
            m_MainPOSModule.ShowDialog()

        Catch thread As Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the hairdresser module under the servis licence flag. The form is created once and
    ''' reused on later calls.
    ''' </summary>
    Public Sub SHOW_FRIZERI_MODULE()
        Try
            If Not G_LicenceStruct.IS_Servis_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_MainFrizerieModule Is Nothing Then
                m_MainFrizerieModule = New ELTAREN.frm_Main_FRIZER()
            End If
            m_MainFrizerieModule.WindowState = FormWindowState.Maximized
            m_MainFrizerieModule.Activate()
            m_MainFrizerieModule.ShowDialog()

        Catch thread As Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shares the servis licence flag with three other modules. Only the form type and its cache
    ''' field differ.
    ''' </summary>
    Public Sub SHOW_SERVIS_MODULE()
        Try
            If Not G_LicenceStruct.IS_Servis_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_MainServiceModule Is Nothing Then
                m_MainServiceModule = New ELTAREN.frm_Main_SERVIS()
            End If
            m_MainServiceModule.WindowState = FormWindowState.Maximized
            m_MainServiceModule.Activate()
            m_MainServiceModule.ShowDialog()

        Catch thread As Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This module is gated by the database setting SER_MODULE_OPTOMETRIJA rather than by a
    ''' G_LicenceStruct flag, yet it shows the same unlicensed-module message.
    ''' </summary>
    Public Sub SHOW_OPTOMETRIJA_MODULE()
        Try
            If Not G_Postavke_DB.SER_MODULE_OPTOMETRIJA Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_MainOptometrijaModule Is Nothing Then
                m_MainOptometrijaModule = New ELTAREN.frm_Main_SERVIS_OPTOMETRIJA()
            End If
            m_MainOptometrijaModule.WindowState = FormWindowState.Maximized
            m_MainOptometrijaModule.Activate()
            m_MainOptometrijaModule.ShowDialog()

        Catch thread As Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the travel-order module after checking IS_PutniNalozi_Registered. The instance is
    ''' cached in m_MainPutniNalozi.
    ''' </summary>
    Public Sub SHOW_PUTNI_NALOG_MODULE()
        Try
            If Not G_LicenceStruct.IS_PutniNalozi_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_MainPutniNalozi Is Nothing Then
                m_MainPutniNalozi = New ELTAREN.frm_Main_PutniNalozi()
            End If
            m_MainPutniNalozi.WindowState = FormWindowState.Maximized
            m_MainPutniNalozi.Activate()
            m_MainPutniNalozi.ShowDialog()

        Catch thread As Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the cash-desk module after checking IS_Blagajna_Registered. The form is shown modally
    ''' and kept for reuse.
    ''' </summary>
    Public Sub SHOW_BLAGAJNA_MODUL()
        Try
            If Not G_LicenceStruct.IS_Blagajna_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_MainBLAGAJNA Is Nothing Then
                m_MainBLAGAJNA = New ELTAREN.frm_Main_Blagajna()
            End If
            m_MainBLAGAJNA.WindowState = FormWindowState.Maximized
            m_MainBLAGAJNA.Activate()
            m_MainBLAGAJNA.ShowDialog()

        Catch thread As Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Gated by a local settings flag, like reservations, rather than by G_LicenceStruct.
    ''' </summary>
    Public Sub SHOW_EVIDENCIJA_MODUL()
        Try
            If Not G_Postavke_LOCAL.HAVE_EVIDENCIJA_MODUL Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_MainEvidencije Is Nothing Then
                m_MainEvidencije = New ELTAREN.frm_Main_Evidencije()
            End If
            ' No WindowState is set here, so this form opens in whatever state it defines itself
            ' instead of maximized.
            m_MainEvidencije.Activate()
            m_MainEvidencije.ShowDialog()

        Catch thread As Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Opens the production module after checking IS_Proizvodnja_Registered. The form is reused
    ''' across calls.
    ''' </summary>
    Public Sub SHOW_PROIZVODNJA_MODUL()
        Try
            If Not G_LicenceStruct.IS_Proizvodnja_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_MainPROIZVODNJA Is Nothing Then
                m_MainPROIZVODNJA = New ELTAREN.frm_Main_Proizvodnja()
            End If
            m_MainPROIZVODNJA.WindowState = FormWindowState.Maximized
            m_MainPROIZVODNJA.Activate()
            m_MainPROIZVODNJA.ShowDialog()

        Catch thread As Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the goods module after checking IS_Robno_Registered. The form is cached in
    ''' m_MainROBNO.
    ''' </summary>
    Public Sub SHOW_ROBNO_MODUL()
        Try
            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_MainROBNO Is Nothing Then
                m_MainROBNO = New ELTAREN.frm_Main_Robno()
            End If
            m_MainROBNO.WindowState = FormWindowState.Maximized
            m_MainROBNO.Activate()
            m_MainROBNO.ShowDialog()

        Catch thread As Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the membership module after checking IS_Clanarine_Registered. The form is created once
    ''' and shown modally on each call.
    ''' </summary>
    Public Sub SHOW_CLANARINE_MODUL()
        Try
            If Not G_LicenceStruct.IS_Clanarine_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_MainCLANARINE Is Nothing Then
                m_MainCLANARINE = New ELTAREN.frm_Main_Clanarine()
            End If
            m_MainCLANARINE.WindowState = FormWindowState.Maximized
            m_MainCLANARINE.Activate()
            m_MainCLANARINE.ShowDialog()

        Catch thread As Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub SHOW_CRM_MODULE()
        Try
            If Not G_LicenceStruct.IS_CRM_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_MainCRM Is Nothing Then
                ' Unlike the other modules, this form comes from the GALTAREN namespace, not
                ' ELTAREN.
                m_MainCRM = New GALTAREN.frm_Main_CRM()
            End If
            m_MainCRM.WindowState = FormWindowState.Maximized
            m_MainCRM.Activate()
            m_MainCRM.ShowDialog()

        Catch thread As Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub SHOW_BASE_MODULE()
        Try
            ' The base module is refused when the main package licence flag is off, exactly as the
            ' other modules are when their own flags are off.
            If Not G_LicenceStruct.IS_MAIN_PACKAGE_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_MainBase Is Nothing Then
                ' The base form comes from DRATATO, the same namespace whose modules are imported
                ' at the top.
                m_MainBase = New DRATATO.frm_Main_Base()
            End If
            m_MainBase.WindowState = FormWindowState.Maximized
            m_MainBase.Activate()
            m_MainBase.ShowDialog()

        Catch thread As Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub SHOW_CAMPAIGN_MODULE()
        Try
            If Not G_LicenceStruct.IS_Campaigns_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_MainKampanje Is Nothing Then
                ' The campaign form comes from the SOLROMEX namespace. Otherwise it follows the
                ' same licence-check, lazy-create and modal-show steps as the other modules.
                m_MainKampanje = New SOLROMEX.frm_Main_Campaign()
            End If
            m_MainKampanje.WindowState = FormWindowState.Maximized
            m_MainKampanje.Activate()
            m_MainKampanje.ShowDialog()

        Catch thread As Threading.ThreadAbortException
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
