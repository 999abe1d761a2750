' Implements the back-office form's administration menu, the handlers that release the separately
' hosted modules when they close, the buttons that launch those modules, and shortcuts to sales
' reports. Show_Administration builds a licence-filtered list of settings screens, opens the
' chosen one modally and then calls itself again, so the menu stays up until the exit entry is
' picked. Most module close handlers clear both the form's reference to that module and its thread
' field; because these fields are WithEvents, assigning Nothing also unhooks the handler. Report
' buttons check licence and user rights first, then fill a BASE_FILTER and show the report form
' modally, disposing it afterwards.
Imports System.Threading
Imports DRATATO
Imports ELTAREN

Partial Public Class frm_BACK_OFFICE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' bSelectID preselects an entry when the menu is rebuilt, and 0 means no preselection. Each
    ''' pass shows the menu once, runs at most one settings screen, then recurses with the option
    ''' just chosen, so returning from a screen lands the user on the same entry. The chain ends on
    ''' option -1, on a failed administrator check for option 13, or on an exception, and every
    ''' reopen adds one nested call.
    ''' </summary>
    Public Sub Show_Administration(Optional bSelectID As Integer = 0)

        Try
            Dim oFrmBASE As New DRATATO.frm_BASE_ChoseFORM(True)
            ' Options 1 and 1111 are added whatever licences are registered; everything below
            ' depends on G_LicenceStruct.
            oFrmBASE.ADD_OPTION(1, "SISTEMSKE POSTAVKE - OSNOVNO", 0)
            oFrmBASE.ADD_OPTION(1111, "KORISNICI", 0)
            ' Options 4, 5, 8, 9 and 13 are added under both the Prodaja and the Maloprodaja
            ' branches, so either licence alone exposes them; option 13 is also added by the Robno
            ' branch.
            If G_LicenceStruct.IS_Prodaja_Registered Then
                oFrmBASE.ADD_OPTION(2, "SISTEMSKE POSTAVKE - PRODAJA", 0)
                oFrmBASE.ADD_OPTION(3, "SISTEMSKE POSTAVKE - FISKALIZACIJA PRODAJA", 0)
                oFrmBASE.ADD_OPTION(8, "SISTEMSKE POSTAVKE - ISPIS POS RAČUNA", 0)
                oFrmBASE.ADD_OPTION(4, "SISTEMSKE POSTAVKE - A4 RAČUN", 0)
                oFrmBASE.ADD_OPTION(9, "POSTAVKE PRINTERA - POS", 0)
                oFrmBASE.ADD_OPTION(5, "LOKALNE POSTAVKE - FINANCIJE", 0)
                oFrmBASE.ADD_OPTION(13, "ZAKLJUČAVANJE FINANCIJSKIH/ROBNIH DOKUMENATA", 0)
            End If
            If G_LicenceStruct.IS_Maloprodaja_Registered Then
                oFrmBASE.ADD_OPTION(6, "SISTEMSKE POSTAVKE - MALOPRODAJA", 0)
                oFrmBASE.ADD_OPTION(7, "SISTEMSKE POSTAVKE - FISKALIZACIJA MALOPRODAJA", 0)
                oFrmBASE.ADD_OPTION(8, "SISTEMSKE POSTAVKE - ISPIS POS RAČUNA", 0)
                oFrmBASE.ADD_OPTION(4, "SISTEMSKE POSTAVKE - A4 RAČUN", 0)
                oFrmBASE.ADD_OPTION(9, "POSTAVKE PRINTERA - POS", 0)
                oFrmBASE.ADD_OPTION(5, "LOKALNE POSTAVKE - FINANCIJE", 0)
                oFrmBASE.ADD_OPTION(13, "ZAKLJUČAVANJE FINANCIJSKIH/ROBNIH DOKUMENATA", 0)
            End If
            If G_LicenceStruct.IS_Robno_Registered Then
                oFrmBASE.ADD_OPTION(10, "LOKALNE POSTAVKE - ROBNO", 0)
                oFrmBASE.ADD_OPTION(13, "ZAKLJUČAVANJE FINANCIJSKIH/ROBNIH DOKUMENATA", 0)
            End If
            If G_LicenceStruct.IS_Servis_Registered Then
                oFrmBASE.ADD_OPTION(11, "SISTEMSKE POSTAVKE - SERVIS", 0)
                oFrmBASE.ADD_OPTION(12, "LOKALNE POSTAVKE - SERVIS", 0)
            End If

            ' -1 is the exit entry; the test after the dialog compares against it to stop
            ' reopening the menu.
            oFrmBASE.ADD_OPTION(-1, "IZLAZ", 0)
            ' The default of 0 skips preselection, so the first call opens with nothing chosen.
            If bSelectID <> 0 Then
                Call oFrmBASE.SelectOption(bSelectID)
            End If

            ' A settings screen runs only when the menu closes with OK; other results skip
            ' straight to the reopen logic below.
            If oFrmBASE.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If oFrmBASE.OptionChosed = 1 Then
                    Dim oFrm_Admin_SYSTEM_BASE As New DRATATO.frm_Admin_SYSTEM_BASE()
                    ' This screen gets RefreshData before ShowDialog, as do option 11
                    ' (RefreshData) and option 9 (LoadData); the other screens are shown without
                    ' such a call.
                    Call oFrm_Admin_SYSTEM_BASE.RefreshData()
                    Call oFrm_Admin_SYSTEM_BASE.ShowDialog()
                    Call oFrm_Admin_SYSTEM_BASE.Dispose()
                ElseIf oFrmBASE.OptionChosed = 1111 Then
                    Dim oFrm_Admin_SYSTEM_BASE As New DRATATO.frm_BASE_UserList_1(False, True, False)
                    Call oFrm_Admin_SYSTEM_BASE.ShowDialog()
                    Call oFrm_Admin_SYSTEM_BASE.Dispose()
                ElseIf oFrmBASE.OptionChosed = 2 Then
                    Dim oFrm_Admin_SYSTEM_FINANCE As New ELTAREN.frm_ADMIN_SYSTEM_FINANCE_orig()
                    Call oFrm_Admin_SYSTEM_FINANCE.RefreshData()
                    Call oFrm_Admin_SYSTEM_FINANCE.ShowDialog()
                    Call oFrm_Admin_SYSTEM_FINANCE.Dispose()
                ElseIf oFrmBASE.OptionChosed = 3 Then
                    Dim oFrm_Admin_FISKALIZACIJA As New ELTAREN.frm_ADMIN_FISKALIZACIJA_VEL()
                    Call oFrm_Admin_FISKALIZACIJA.ShowDialog()
                    Call oFrm_Admin_FISKALIZACIJA.Dispose()
                ElseIf oFrmBASE.OptionChosed = 4 Then
                    Dim oFrm_Admin_BILL_A4_A5 As New DRATATO.frm_Admin_BILL_A4_A5()
                    Call oFrm_Admin_BILL_A4_A5.ShowDialog()
                    Call oFrm_Admin_BILL_A4_A5.Dispose()
                ElseIf oFrmBASE.OptionChosed = 5 Then
                    ' Every branch creates its screen fresh, shows it modally and disposes it, so
                    ' no settings form outlives one pass of the menu.
                    Dim oFrm As New ELTAREN.frm_ADMIN_LOCAL_FINANCE(False)
                    Call oFrm.ShowDialog()
                    Call oFrm.Dispose()
                ElseIf oFrmBASE.OptionChosed = 6 Then
                    Dim oFrm As New ELTAREN.frm_ADMIN_MALOPRODAJA()
                    Call oFrm.ShowDialog()
                    Call oFrm.Dispose()
                ElseIf oFrmBASE.OptionChosed = 7 Then
                    Dim oFrm_Admin_FISKALIZACIJA_MP As New ELTAREN.frm_ADMIN_FISKALIZACIJA_MP()
                    Call oFrm_Admin_FISKALIZACIJA_MP.ShowDialog()
                    Call oFrm_Admin_FISKALIZACIJA_MP.Dispose()
                ElseIf oFrmBASE.OptionChosed = 8 Then
                    Dim oFrm_Admin_FISKALIZACIJA_MP As New ELTAREN.frm_ADMIN_ISPIS_POS()
                    Call oFrm_Admin_FISKALIZACIJA_MP.ShowDialog()
                    Call oFrm_Admin_FISKALIZACIJA_MP.Dispose()
                ElseIf oFrmBASE.OptionChosed = 9 Then
                    Dim oFrm As New ELTAREN.frm_ADMIN_POS_PRINTER()
                    Call oFrm.LoadData()
                    Call oFrm.ShowDialog()
                    Call oFrm.Dispose()
                ElseIf oFrmBASE.OptionChosed = 10 Then
                    Dim oFrm As New ELTAREN.frm_ADMIN_LOCAL_ROBNO()
                    Call oFrm.ShowDialog()
                    Call oFrm.Dispose()
                ElseIf oFrmBASE.OptionChosed = 11 Then
                    Dim oFrm As New ELTAREN.frm_Admin_SYSTEM_SERVIS()
                    Call oFrm.RefreshData()
                    Call oFrm.ShowDialog()
                    Call oFrm.Dispose()
                ElseIf oFrmBASE.OptionChosed = 12 Then
                    Dim oFrm As New ELTAREN.frm_ADMIN_LOCAL_SERVIS_ORIG()
                    Call oFrm.ShowDialog()
                    Call oFrm.Dispose()
                ElseIf oFrmBASE.OptionChosed = 13 Then
                    Dim bAdminID As Integer
                    ' bAdminID is handed to the administrator check and then recorded as
                    ' KorisnikID on the lock filter. If the check fails, the menu is disposed and
                    ' the sub returns at once, so the menu is not reopened.
                    If ADMINISTRATE_AUTENFIFICATION_CONTROL(bAdminID) = False Then oFrmBASE.Dispose() : Exit Sub
                    ' The date prompt starts from the current lock date held in
                    ' G_Postavke_DB.DATE_LOCKED_TO.
                    Dim oFrm_HELP_CONNECTION_DB As New DRATATO.frm_HELP_Date_ENTER("Unesite datum do kojeg želite zaključati financijske i robne dokumente", G_Postavke_DB.DATE_LOCKED_TO)
                    If oFrm_HELP_CONNECTION_DB.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Dim oFilter = New DRATATO.BASE_FILTER
                        oFilter.KorisnikID = bAdminID
                        ' DateFrom and DateTo get the same value, DateToMaxHour of the chosen
                        ' date, so the filter carries a single cutoff rather than a range;
                        ' choosing 30 June puts that same adjusted 30 June value in both fields.
                        oFilter.DateFrom = DRATATO.Mod_Main.DateToMaxHour(oFrm_HELP_CONNECTION_DB.CHOSED_VALUE)
                        oFilter.DateTo = DRATATO.Mod_Main.DateToMaxHour(oFrm_HELP_CONNECTION_DB.CHOSED_VALUE)

                        Dim oFrm_BASE_DB_Get As New DRATATO.frm_BASE_DB_Get()
                        ' Action code 13 matches the menu ID; the DB form performs the action
                        ' while shown modally, and isOK and m_bw_ErrMess report the outcome
                        ' afterwards.
                        Call oFrm_BASE_DB_Get.SetAction(13, oFilter)
                        Call oFrm_BASE_DB_Get.ShowDialog()
                        ' On failure the message text comes from the DB form itself, so it must be
                        ' read before that form is disposed.
                        If oFrm_BASE_DB_Get.isOK Then
                            MessageBox.Show("Postavke uspješno spremljene!", "Info", MessageBoxButtons.OK)
                        Else
                            MessageBox.Show(oFrm_BASE_DB_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                        Call oFrm_BASE_DB_Get.Dispose()
                    End If
                    Call oFrm_HELP_CONNECTION_DB.Dispose()
                End If
            End If
            ' OptionChosed is captured before Dispose so the reopen decision does not read from a
            ' disposed form.
            Dim nOptionChosed As Integer = oFrmBASE.OptionChosed
            Call oFrmBASE.Dispose()
            If nOptionChosed <> -1 Then
                ' Passing the chosen ID back preselects it; for example, after closing the POS
                ' printer screen (9) the menu reopens with entry 9 selected.
                Call Show_Administration(nOptionChosed)
            Else
                Exit Sub
            End If
        Catch ex As Exception
            ' An exception from any screen is shown here and ends this call without recursing; any
            ' outer calls in the chain then simply return.
            Call DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnCRM_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call CallDelegate_CRM_Module()
    End Sub
    ''' <summary>
    ''' Clearing both fields drops the module form and its thread reference once the module reports
    ''' that its form has closed; the same pattern repeats for each module below.
    ''' </summary>
    Public Sub ClosePOS_Form() Handles m_MainPOSModule.POS_FormClosed
        m_MainPOSModule = Nothing
        m_Thread_POS = Nothing
    End Sub

    Public Sub CloseServisAuto_Form() Handles m_MainService_AUTO_Module.ServisAuto_FormClosed
        m_MainService_AUTO_Module = Nothing
        m_Thread_AUTO_SERVIS = Nothing
    End Sub
    Public Sub CloseCRM_Form() Handles m_MainCRM.CRM_FormClosed
        m_MainCRM = Nothing
        m_Thread_CRM = Nothing
    End Sub

    Public Sub ClosePN_Form() Handles m_MainPutniNalozi.PN_FormClosed
        m_MainPutniNalozi = Nothing
        m_Thread_PUTNI_NALOG = Nothing
    End Sub
    Public Sub CloseKampanja_Form() Handles m_MainKampanje.Kampanje_FormClosed
        m_MainKampanje = Nothing
        m_Thread_CAMPAIGN = Nothing
    End Sub
    Public Sub CloseBase_Form() Handles m_MainBase.Base_FormClosed
        m_MainBase = Nothing
        m_Thread_BASE = Nothing
    End Sub
    Public Sub CloseProdaja_Form() Handles m_MainProdaja.PRODAJA_FormClosed
        m_MainProdaja = Nothing
        m_Thread_PRODAJA = Nothing
    End Sub
    Public Sub CloseBlagajna_Form() Handles m_MainBLAGAJNA.Main_FormClosed
        m_MainBLAGAJNA = Nothing
        m_Thread_BLAGAJNA = Nothing
    End Sub
    Public Sub CloseClanarine_Form() Handles m_MainCLANARINE.Main_FormClosed
        m_MainCLANARINE = Nothing
        m_Thread_CLANARINE = Nothing
    End Sub
    Public Sub CloseRobno_Form() Handles m_MainROBNO.Main_FormClosed
        m_MainROBNO = Nothing
        m_Thread_ROBNO = Nothing
    End Sub
    Public Sub CloseFRIZERI_Form() Handles m_MainFrizerieModule.Main_FormClosed
        m_MainFrizerieModule = Nothing
        m_Thread_FRIZERI = Nothing
    End Sub
    Private Sub btnProdaja_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call CallDelegate_PRODAJA_Module()
    End Sub
    Private Sub btnVodjenjeProjekata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_PROJEKTI_Module()
    End Sub
    ''' <summary>
    ''' Only the form reference is cleared for the project module; no thread field is touched here.
    ''' </summary>
    Private Sub m_MainProjektModule_PROJECT_MODULE_FormClosed() Handles m_MainProjektModule.PROJECT_MODULE_FormClosed
        m_MainProjektModule = Nothing
    End Sub
    Private Sub btnServis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_SERVIS_Module()
    End Sub
    ''' <summary>
    ''' Unlike the other modules, this one is released on the standard FormClosed event of its form
    ''' rather than on a custom closed event.
    ''' </summary>
    Private Sub m_MainServiceModule_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles m_MainServiceModule.FormClosed
        m_MainServiceModule = Nothing
        m_Thread_SERVIS = Nothing
    End Sub

    Private Sub btnClanarine_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call CallDelegate_CLANARINE_Module()
    End Sub
    Private Sub btnBlagajna_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call CallDelegate_BLAGAJNA_Module()
    End Sub
    Private Sub btnRobno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_ROBNO_Module()
    End Sub
    Private Sub btnMaterijalno_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If G_LicenceStruct.IS_BackOffice_Registered = False Then
            MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Unlicensed users get an information message and the module is not started.
    ''' </summary>
    Private Sub btnProizvodnja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If G_LicenceStruct.IS_Proizvodnja_Registered = False Then
            MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Call CallDelegate_PROIZVODNJA_Module()
    End Sub
    Private Sub btnAutoServis_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call CallDelegate_AUTO_SERVIS_Module()
    End Sub
    Private Sub btnProduxPOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_POS_Module()
    End Sub
    ''' <summary>
    ''' Several designer-named buttons forward to the same module launchers as the named buttons;
    ''' each handler only calls the matching CallDelegate routine.
    ''' </summary>
    Private Sub UltraButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_AUTO_SERVIS_Module()
    End Sub
    Private Sub UltraButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_CRM_Module()
    End Sub
    Private Sub UltraButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_BaseModule()
    End Sub
    Private Sub UltraButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_ROBNO_Module()
    End Sub
    Private Sub UltraButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_BaseModule()
    End Sub
    Private Sub UltraButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_CRM_Module()
    End Sub
    Private Sub UltraButton2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_POS_Module()
    End Sub
    Private Sub UltraButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_ROBNO_Module()
    End Sub
    Private Sub UltraButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_FRIZERI_Module()
    End Sub
    Private Sub UltraButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_CRM_Module()
    End Sub
    Private Sub UltraButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_POS_Module()
    End Sub
    Private Sub UltraButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_ROBNO_Module()
    End Sub
    Private Sub UltraButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_BaseModule()
    End Sub
    Private Sub UltraButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_FRIZERI_Module()
    End Sub
    Private Sub UltraButton24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_PRODAJA_Module()
    End Sub
    Private Sub UltraButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_POS_Module()
    End Sub
    Private Sub UltraButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_BLAGAJNA_Module()
    End Sub
    Private Sub UltraButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_ROBNO_Module()
    End Sub
    Private Sub UltraButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_BaseModule()
    End Sub
    Private Sub UltraButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_CRM_Module()
    End Sub
    Private Sub UltraButton23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_PROJEKTI_Module()
    End Sub
    Private Sub UltraButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_CAMPAIGN_Module()
    End Sub
    Private Sub UltraButton22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_PUTNI_NALOZI_Module()
    End Sub
    Private Sub UltraButton21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_CLANARINE_Module()
    End Sub
    ''' <summary>
    ''' Five separate handlers, this one included, all open the resource reservations module.
    ''' </summary>
    Private Sub btnRezervacije_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_REZERVACIJE_RESURSA()
    End Sub
    Private Sub UltraButton25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_REZERVACIJE_RESURSA()
    End Sub
    Private Sub UltraButton27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_REZERVACIJE_RESURSA()
    End Sub
    Private Sub UltraButton26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_REZERVACIJE_RESURSA()
    End Sub
    Private Sub UltraButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_REZERVACIJE_RESURSA()
    End Sub

    ''' <summary>
    ''' Selecting the whole password on focus lets the user overwrite it by typing; any exception
    ''' from SelectAll is swallowed.
    ''' </summary>
    Private Sub txtPassword_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.GotFocus
        Try
            txtPassword.SelectAll()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub UltraButton28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CallDelegate_BLAGAJNA_Module()
    End Sub
    Private Sub cmbDisplayMode_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDisplayMode.ValueChanged

        Try
            ' Every change of the combo rewrites the whole serialized local settings object to the
            ' config file under the application path, so the chosen start-form index persists
            ' across restarts.
            G_Postavke_LOCAL.DISPLAY_START_FORM_INDEX = cmbDisplayMode.SelectedIndex
            modFile_SaveObject_Serialized(G_Postavke_LOCAL, G_ApplicationPath + G_ConfigFile)
        Catch ex As Exception
            ' The error caption is looked up through SetControlStatic with the BASE_ERROR key,
            ' falling back to the given text.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Opens an external web page through StartProces; failures are ignored so a missing browser
    ''' causes no message.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        Try
            Call StartProces("http://www.softwarevendor.example/")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Needs the Robno licence; a user without recapitulation rights is turned away silently, with
    ''' no message.
    ''' </summary>
    Private Sub btnRekap_R1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRekap_R1.Click
        Try
            If G_LicenceStruct.IS_Robno_Registered = False Then MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk) : Exit Sub

            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Exit Sub

            Dim oFilter = New BASE_FILTER
            ' The range runs from the first of the current month to the present moment: on 17
            ' March at 14:05, DateFrom is 1 March 00:00 and DateTo is 17 March 14:05.
            oFilter.DateTo = Now
            ' Device and premises come from the form's m_NU_ and m_PP_ fields, so the report is
            ' scoped to the current payment device and business premises.
            oFilter.NAPLATNI_UREDJAJ_ID = m_NU_ID
            oFilter.NAPLATNI_UREDJAJ = m_NU_NAZIV
            oFilter.POSLOVNI_PROSTOR = m_PP_OZNAKA
            oFilter.POSLOVNI_PROSTOR_ID = m_PP_ID
            oFilter.DateFrom = New Date(Now.Year, Now.Month, 1)
            Dim oFrm_FIN_BillList_Administration As New frm_IZV_MP_RekapRac(oFilter, False)
            Call oFrm_FIN_BillList_Administration.ShowDialog()
            Call oFrm_FIN_BillList_Administration.Dispose()
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnRacuniList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRacuniList.Click
        Try
            ' Because And evaluates both sides, the message appears only when neither the Prodaja
            ' nor the Maloprodaja licence is registered.
            If G_LicenceStruct.IS_Prodaja_Registered = False And G_LicenceStruct.IS_Maloprodaja_Registered = False Then MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk) : Exit Sub

            ' Access is allowed if the user has any one of the three rights: view all bills, view
            ' the current day's bills, or admin.
            If G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS = False And G_Korisnik_Logged.USR_CAN_VIEW_CURRENT_DAY_BILLS = False And G_Korisnik_Logged.IsAdmin = False Then MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk) : Exit Sub

            Dim oFilter = New BASE_FILTER
            ' A user who cannot view all bills gets the list pre-filtered to their own ID and full
            ' name, so only their own bills show.
            If G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS = False Then
                oFilter.KorisnikID = G_Korisnik_Logged.ID
                oFilter.Korisnik = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME
            End If
            ' Payment filter values are fixed to IS_PLACANJE off and PLACANJE_INDEX 1, the same
            ' pair the incoming-invoice list uses.
            oFilter.IS_PLACANJE = False
            oFilter.PLACANJE_INDEX = 1
            oFilter.NAPLATNI_UREDJAJ_ID = m_NU_ID
            oFilter.NAPLATNI_UREDJAJ = m_NU_NAZIV
            oFilter.POSLOVNI_PROSTOR = m_PP_OZNAKA
            oFilter.POSLOVNI_PROSTOR_ID = m_PP_ID
            oFilter.DateFrom = New Date(Now.Year, Now.Month, 1)
            oFilter.DateTo = Now
            Dim oFrm_FIN_BillList_Administration As New frm_FIN_BillList_Administration(oFilter, False, False)
            Call oFrm_FIN_BillList_Administration.ShowDialog()
            Call oFrm_FIN_BillList_Administration.Dispose()

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnListUlazRacuna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListUlazRacuna.Click
        Try

            ' Uses the same sales-licence gate as the bill list, but this list sets no device or
            ' premises filter, unlike the other reports here.
            If G_LicenceStruct.IS_Prodaja_Registered = False And G_LicenceStruct.IS_Maloprodaja_Registered = False Then MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk) : Exit Sub

            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Exit Sub

            Dim oFilter = New BASE_FILTER
            oFilter.IS_PLACANJE = False
            oFilter.PLACANJE_INDEX = 1
            oFilter.DateFrom = New Date(Now.Year, Now.Month, 1)
            oFilter.DateTo = Now
            Dim oFrm_FIN_BillList_Administration As New frm_FIN_UlazniRacunAdministration(oFilter, False)
            Call oFrm_FIN_BillList_Administration.ShowDialog()
            Call oFrm_FIN_BillList_Administration.Dispose()

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnRacuniPoNacPlacanja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRacuniPoNacPlacanja.Click
        Try


            ' No licence check here; only the recapitulation right is required, and a user without
            ' it is turned away silently.
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Exit Sub
            Dim oFilter = New BASE_FILTER
            oFilter.NAPLATNI_UREDJAJ_ID = m_NU_ID
            oFilter.NAPLATNI_UREDJAJ = m_NU_NAZIV
            oFilter.POSLOVNI_PROSTOR = m_PP_OZNAKA
            oFilter.POSLOVNI_PROSTOR_ID = m_PP_ID
            oFilter.DateFrom = New Date(Now.Year, Now.Month, 1)
            oFilter.DateTo = Now
            ' The third constructor argument is False here and True in the by-day handler below;
            ' that is the only difference between the two reports.
            Dim oFrm_FIN_BillList_Administration As New frm_IZV_ZBIRNO_NAC_PLAC_ORI(oFilter, False, False)
            Call oFrm_FIN_BillList_Administration.ShowDialog()
            Call oFrm_FIN_BillList_Administration.Dispose()
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnRacuniPoNacPlacanjaByDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRacuniPoNacPlacanjaByDay.Click
        Try


            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Exit Sub

            Dim oFilter = New BASE_FILTER
            oFilter.DateFrom = New Date(Now.Year, Now.Month, 1)
            oFilter.DateTo = Now
            oFilter.NAPLATNI_UREDJAJ_ID = m_NU_ID
            oFilter.NAPLATNI_UREDJAJ = m_NU_NAZIV
            oFilter.POSLOVNI_PROSTOR = m_PP_OZNAKA
            oFilter.POSLOVNI_PROSTOR_ID = m_PP_ID
            Dim oFrm_FIN_BillList_Administration As New frm_IZV_ZBIRNO_NAC_PLAC_ORI(oFilter, False, True)
            Call oFrm_FIN_BillList_Administration.ShowDialog()
            Call oFrm_FIN_BillList_Administration.Dispose()
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnProdajaPoDanima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdajaPoDanima.Click
        Try
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Exit Sub

            Dim oFilter = New BASE_FILTER
            oFilter.NAPLATNI_UREDJAJ_ID = m_NU_ID
            oFilter.NAPLATNI_UREDJAJ = m_NU_NAZIV
            oFilter.POSLOVNI_PROSTOR = m_PP_OZNAKA
            oFilter.POSLOVNI_PROSTOR_ID = m_PP_ID
            oFilter.DateFrom = New Date(Now.Year, Now.Month, 1)
            ' Unlike the other reports, the end date is passed through DateToMaxHour rather than
            ' used as the raw current time.
            oFilter.DateTo = Mod_Main.DateToMaxHour(Now)
            Dim oFrm_FIN_BillList_Administration As New frm_IZV_PRODAJA_PERIODICNA_DANI(oFilter, False)
            Call oFrm_FIN_BillList_Administration.ShowDialog()
            Call oFrm_FIN_BillList_Administration.Dispose()
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
