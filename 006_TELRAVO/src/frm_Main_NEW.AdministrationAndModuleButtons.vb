' Drives the main window's administration menu, toolbar and module launch buttons.
' Show_Administration builds a choice list from the registered licences and opens the settings
' dialog for the picked option. It then calls itself with that option preselected, and stops only
' when the exit entry is chosen or an exception or failed check ends it. Module buttons only
' forward to CallDelegate_* methods, and the *_FormClosed handlers set each module's form and
' thread fields to Nothing once its window closes. On load a shared event object is created and
' published to the DRATATO global, so notes raised there can start offers, reservations or
' projects through the handlers at the end.
Imports DRATATO
Imports ELTAREN
Imports GALTAREN
Partial Public Class frm_Main_NEW
    Inherits System.Windows.Forms.Form

#Region "ADMIN PARAMETERS"

    ''' <summary>
    ''' bSelectID is the option ID to highlight when the menu opens; the default 0 means nothing is
    ''' preselected.
    ''' </summary>
    Public Sub Show_Administration(Optional ByVal bSelectID As Integer = 0)
        Try


            Dim oForm As New DRATATO.frm_BASE_ChoseFORM(True)

            ' Basic system settings and the user list are offered whatever licences are
            ' registered.
            oForm.ADD_OPTION(1, "SISTEMSKE POSTAVKE - OSNOVNO", 0)
            oForm.ADD_OPTION(1111, "KORISNICI", 0)


            ' Each licence block adds its own option IDs, and several IDs (2, 4, 5, 8, 9, 13)
            ' appear in more than one block. With both sales and retail registered, for example,
            ' ID 4 is passed to ADD_OPTION twice. How repeated IDs are shown depends on
            ' ADD_OPTION.
            If G_LicenceStruct.IS_Prodaja_Registered Then

                oForm.ADD_OPTION(2, "SISTEMSKE POSTAVKE - PRODAJA", 0)
                oForm.ADD_OPTION(3, "SISTEMSKE POSTAVKE - FISKALIZACIJA PRODAJA", 0)
                oForm.ADD_OPTION(8, "SISTEMSKE POSTAVKE - ISPIS POS RAČUNA", 0)
                oForm.ADD_OPTION(4, "SISTEMSKE POSTAVKE - A4 RAČUN", 0)
                oForm.ADD_OPTION(9, "POSTAVKE PRINTERA - POS", 0)

                oForm.ADD_OPTION(5, "LOKALNE POSTAVKE - FINANCIJE", 0)
                oForm.ADD_OPTION(13, "ZAKLJUČAVANJE FINANCIJSKIH/ROBNIH DOKUMENATA", 0)

            End If
            If G_LicenceStruct.IS_Maloprodaja_Registered Then
                oForm.ADD_OPTION(6, "SISTEMSKE POSTAVKE - MALOPRODAJA", 0)
                oForm.ADD_OPTION(2, "SISTEMSKE POSTAVKE - PRODAJA", 0)
                oForm.ADD_OPTION(7, "SISTEMSKE POSTAVKE - FISKALIZACIJA MALOPRODAJA", 0)
                oForm.ADD_OPTION(8, "SISTEMSKE POSTAVKE - ISPIS POS RAČUNA", 0)
                oForm.ADD_OPTION(4, "SISTEMSKE POSTAVKE - A4 RAČUN", 0)
                oForm.ADD_OPTION(9, "POSTAVKE PRINTERA - POS", 0)
                oForm.ADD_OPTION(5, "LOKALNE POSTAVKE - FINANCIJE", 0)
                oForm.ADD_OPTION(13, "ZAKLJUČAVANJE FINANCIJSKIH/ROBNIH DOKUMENATA", 0)
            End If
            If G_LicenceStruct.IS_Robno_Registered Then
                oForm.ADD_OPTION(14, "SISTEMSKE POSTAVKE - ROBNO", 0)
                oForm.ADD_OPTION(10, "LOKALNE POSTAVKE - ROBNO", 0)
                oForm.ADD_OPTION(13, "ZAKLJUČAVANJE FINANCIJSKIH/ROBNIH DOKUMENATA", 0)
                oForm.ADD_OPTION(4, "SISTEMSKE POSTAVKE - A4 RAČUN", 0)
            End If
            If G_LicenceStruct.IS_Servis_Registered Then
                oForm.ADD_OPTION(11, "SISTEMSKE POSTAVKE - SERVIS", 0)
                oForm.ADD_OPTION(12, "LOKALNE POSTAVKE - SERVIS", 0)
            End If

            If G_LicenceStruct.IS_Clanarine_Registered Then
                oForm.ADD_OPTION(15, "SISTEMSKE POSTAVKE - ČLANARINE", 0)
                oForm.ADD_OPTION(16, "LOKALNE POSTAVKE - ČLANARINE", 0)

            End If

            ' SMS settings and database backup are offered regardless of licence.
            oForm.ADD_OPTION(21, "SMS POSTAVKE", 0)
            oForm.ADD_OPTION(20, "BACKUP BAZE PODATAKA", 0)


            ' -1 is the exit entry; the check before the recursive call treats it as the signal to
            ' stop reopening the menu.
            oForm.ADD_OPTION(-1, "IZLAZ", 0)
            If bSelectID <> 0 Then
                oForm.SelectOption(bSelectID)
            End If

            ' The selected option is acted on only when the dialog returns OK. The reopen step
            ' below still runs after any other result.
            If oForm.ShowDialog = DialogResult.OK Then

                ' Each branch opens its settings form modally and disposes it after it closes.
                ' Some forms need RefreshData or LoadData called before showing.
                If oForm.OptionChosed = 1 Then
                    Dim Pom As New DRATATO.frm_Admin_SYSTEM_BASE
                    Pom.RefreshData()
                    Pom.ShowDialog()
                    Pom.Dispose()


                ElseIf oForm.OptionChosed = 1111 Then

                    Dim Pom As New DRATATO.frm_BASE_UserList_1(False, False, False)
                    Pom.ShowDialog()
                    Pom.Dispose()

                ElseIf oForm.OptionChosed = 2 Then

                    Dim Pom As New frm_ADMIN_SYSTEM_FINANCE_orig
                    Pom.RefreshData()
                    Pom.ShowDialog()
                    Pom.Dispose()

                ElseIf oForm.OptionChosed = 3 Then

                    Dim Pom As New frm_ADMIN_FISKALIZACIJA_VEL
                    Pom.ShowDialog()
                    Pom.Dispose()

                ElseIf oForm.OptionChosed = 4 Then

                    Dim Pom As New DRATATO.frm_Admin_BILL_A4_A5
                    Pom.ShowDialog()
                    Pom.Dispose()

                ElseIf oForm.OptionChosed = 5 Then

                    Dim Pom As New frm_ADMIN_LOCAL_FINANCE(False)
                    Pom.ShowDialog()
                    Pom.Dispose()

                ElseIf oForm.OptionChosed = 6 Then

                    Dim Pom As New frm_ADMIN_MALOPRODAJA
                    Pom.ShowDialog()
                    Pom.Dispose()

                ElseIf oForm.OptionChosed = 7 Then

                    Dim Pom As New frm_ADMIN_FISKALIZACIJA_MP
                    Pom.ShowDialog()
                    Pom.Dispose()

                ElseIf oForm.OptionChosed = 8 Then

                    Dim Pom As New frm_ADMIN_ISPIS_POS
                    Pom.ShowDialog()
                    Pom.Dispose()

                ElseIf oForm.OptionChosed = 9 Then

                    Dim Pom As New frm_ADMIN_POS_PRINTER
                    Pom.LoadData()
                    Pom.ShowDialog()
                    Pom.Dispose()

                ElseIf oForm.OptionChosed = 10 Then

                    Dim Pom As New frm_ADMIN_LOCAL_ROBNO
                    Pom.ShowDialog()
                    Pom.Dispose()

                ElseIf oForm.OptionChosed = 11 Then

                    Dim Pom As New frm_Admin_SYSTEM_SERVIS
                    Pom.RefreshData()
                    Pom.ShowDialog()
                    Pom.Dispose()

                ElseIf oForm.OptionChosed = 12 Then

                    Dim Pom As New frm_ADMIN_LOCAL_SERVIS_ORIG
                    Pom.ShowDialog()
                    Pom.Dispose()
                ElseIf oForm.OptionChosed = 14 Then

                    Dim Pom As New frm_RM_ADMIN_SYSTEM
                    Pom.ShowDialog()
                    Pom.Dispose()
                ElseIf oForm.OptionChosed = 15 Then

                    Dim Pom As New frm_ADMIN_SYSTEM_CLANARINE
                    Pom.ShowDialog()
                    Pom.Dispose()
                ElseIf oForm.OptionChosed = 16 Then

                    Dim Pom As New frm_ADMIN_LOCAL_CLANARINE
                    Pom.ShowDialog()
                    Pom.Dispose()
                ElseIf oForm.OptionChosed = 20 Then
                    ' Backup runs directly, with no dialog from this menu, passing two empty
                    ' strings and False.
                    BACKUP_DATABASE("", "", False)
                ElseIf oForm.OptionChosed = 21 Then

                    Dim Pom As New frm_Admin_SYSTEM_SMS
                    Pom.ShowDialog()
                    Pom.Dispose()

                ElseIf oForm.OptionChosed = 13 Then

                    ' Locking documents asks for an administrator check first. _UserID is filled
                    ' by ADMINISTRATE_AUTENFIFICATION_CONTROL and recorded in the filter.
                    Dim _UserID As Integer

                    ' If the check fails, the menu form is disposed and the method returns, so the
                    ' menu is not reopened.
                    If Not ADMINISTRATE_AUTENFIFICATION_CONTROL(_UserID) Then oForm.Dispose() : Exit Sub

                    ' The date prompt starts at the currently stored lock date from G_Postavke_DB.
                    Dim NewForm As New DRATATO.frm_HELP_Date_ENTER("Unesite datum do kojeg želite zaključati financijske i robne dokumente", G_Postavke_DB.DATE_LOCKED_TO)
                    If NewForm.ShowDialog = Windows.Forms.DialogResult.OK Then

                        Dim Filter As New DRATATO.BASE_FILTER
                        Filter.KorisnikID = _UserID
                        ' DateFrom and DateTo are given the same value, DateToMaxHour applied to
                        ' the chosen date, so the filter carries a single cut-off point rather
                        ' than a range.
                        Filter.DateFrom = DateToMaxHour(NewForm.CHOSED_VALUE)
                        Filter.DateTo = DateToMaxHour(NewForm.CHOSED_VALUE)

                        Dim Istructure As New DRATATO.frm_BASE_DB_Get()
                        ' Action code 13 with the filter tells frm_BASE_DB_Get what to run. The
                        ' work happens while that form is shown, and afterwards isOK and
                        ' m_bw_ErrMess report how it went.
                        Istructure.SetAction(13, Filter)

                        Istructure.ShowDialog()
                        If Istructure.isOK Then
                            MessageBox.Show("Postavke uspješno spremljene!", "Info", MessageBoxButtons.OK)
                        Else
                            MessageBox.Show(Istructure.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                        Istructure.Dispose()

                    End If
                    NewForm.Dispose()

                End If

            End If

            ' The chosen ID is read before Dispose, because the form cannot be relied on once
            ' disposed.
            Dim nChosen As Integer = oForm.OptionChosed
            oForm.Dispose()
            ' The menu reopens through recursion, with the last choice preselected, until IZLAZ
            ' (-1) is picked. Each round trip adds a call level.
            If Not nChosen = -1 Then Show_Administration(nChosen)


        Catch ex As Exception
            ' An exception shows its message and ends the menu loop, because the recursive call is
            ' skipped.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
#End Region


    ''' <summary>
    ''' Dispatches on e.Tool.Key and ignores unknown keys. Each branch shows its own errors, while
    ''' the outer Catch discards anything that escapes silently.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try

            If e.Tool.Key = "ALARM" Then

                Dim Pom As New frm_Reminder_NEW
                Pom.ShowDialog()
                Pom.Dispose()

            ElseIf e.Tool.Key = "EXIT" Then

                Try
                    ' Closing the main form is wrapped separately so an error during closing is
                    ' reported rather than lost.
                    Me.Close()
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try

            ElseIf e.Tool.Key = "ADMIN" Then

                Try


                    ' Called with no argument, so the administration menu opens with nothing
                    ' preselected.
                    Show_Administration()


                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try

            ElseIf e.Tool.Key = "PRETRAGA" Then
                Try

                    Show_BASE_SEARCH()
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            ElseIf e.Tool.Key = "CALCULATOR" Then
                Try

                    Dim Pom As New frm_BASE_Calculator
                    Pom.ShowDialog()
                    Pom.Dispose()


                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            ElseIf e.Tool.Key = "LINKS" Then
                Try
                    Dim Pom As New frm_ALATI_LINK_LIST
                    Pom.ShowDialog()
                    Pom.Dispose()
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            End If

        Catch ex As Exception
        End Try
    End Sub
#Region "CRM"


    ''' <summary>
    ''' modul Baza
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCRM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_M1_CRM.Click
        ' The CRM module is opened only through CallDelegate_CRM_Module; several buttons on other
        ' layouts below call the same method.
        CallDelegate_CRM_Module()

    End Sub



    ''' <summary>
    ''' Each of these handlers runs when a module raises its closed event, and sets both the
    ''' module's form field and its thread field to Nothing.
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
    Public Sub CloseEvidencije_Form() Handles m_MainEvidencije.EVIDENCIJE_FormClosed
        m_MainEvidencije = Nothing
        m_Thread_EVIDENCIJE = Nothing
    End Sub


#End Region
#Region "MODULI"

    ''' <summary>
    ''' poziv delegata u posebnom threadu za modul prodaja
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnProdaja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_M1_VP.Click, btn_M2_VP.Click
        CallDelegate_PRODAJA_Module()
    End Sub

    ''' <summary>
    ''' poziv delegata u posebnom threadu
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnVodjenjeProjekata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_M1_PROJ.Click
        CallDelegate_PROJEKTI_Module()
    End Sub
    ''' <summary>
    ''' delegate
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub m_MainProjektModule_PROJECT_MODULE_FormClosed() Handles m_MainProjektModule.PROJECT_MODULE_FormClosed
        ' Only the form field is cleared here; no thread field is reset for the project module.
        m_MainProjektModule = Nothing
    End Sub

    ''' <summary>
    ''' poziv delegata u posebnom threadu
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnServis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_M1_SER.Click, btn_M2_SER.Click
        CallDelegate_SERVIS_Module()
    End Sub

    ''' <summary>
    ''' delegate
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub m_MainServiceModule_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles m_MainServiceModule.FormClosed
        ' Unlike the custom closed events above, the service module is tracked through the
        ' standard Form.FormClosed event.
        m_MainServiceModule = Nothing
        m_Thread_SERVIS = Nothing
    End Sub

#End Region

    ''' <summary>
    ''' The buttons from here on only forward to a CallDelegate_* method. Buttons on different
    ''' layouts (M1 to M5) that share a module call the same method.
    ''' </summary>
    Private Sub btnClanarine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_M1_CLAN.Click
        CallDelegate_CLANARINE_Module()
    End Sub
    Private Sub btnBlagajna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_M1_BL.Click
        CallDelegate_BLAGAJNA_Module()
    End Sub
    Private Sub btnRobno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_M1_ROB.Click
        CallDelegate_ROBNO_Module()
    End Sub


    Private Sub btnProizvodnja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProizvodnja.Click, btn_M5_PROIZVODNJA.Click
        ' Production is the only module button here that checks its licence before calling its
        ' delegate. The other buttons leave any such check to the CallDelegate_* methods.
        If Not G_LicenceStruct.IS_Proizvodnja_Registered Then
            MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        CallDelegate_PROIZVODNJA_Module()
    End Sub
    ''' <summary>
    ''' poziv delegata u posebnom threadu
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnAutoServis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_M1_SERV.Click
        CallDelegate_AUTO_SERVIS_Module()
    End Sub


    Private Sub btnProduxPOS_Click(sender As Object, e As EventArgs) Handles btn_M1_MP.Click, btn_M2_MP.Click
        CallDelegate_POS_Module()
    End Sub

    ''' <summary>
    ''' Same action as btn_M1_SERV: both open the auto service module.
    ''' </summary>
    Private Sub UltraButton2_Click(sender As Object, e As EventArgs) Handles btn_M2_SERV.Click
        CallDelegate_AUTO_SERVIS_Module()
    End Sub

    Private Sub UltraButton5_Click(sender As Object, e As EventArgs) Handles btn_M2_CRM.Click
        CallDelegate_CRM_Module()
    End Sub

    Private Sub UltraButton4_Click(sender As Object, e As EventArgs) Handles btn_M2_OM.Click
        CallDelegate_BaseModule()
    End Sub

    Private Sub UltraButton10_Click(sender As Object, e As EventArgs) Handles btn_M2_ROB.Click
        CallDelegate_ROBNO_Module()
    End Sub

    Private Sub UltraButton3_Click(sender As Object, e As EventArgs) Handles btn_M3_OM.Click
        CallDelegate_BaseModule()
    End Sub

    Private Sub UltraButton6_Click(sender As Object, e As EventArgs) Handles btn_M3_CRM.Click
        CallDelegate_CRM_Module()
    End Sub

    ''' <summary>
    ''' Every MP button on each layout routes to CallDelegate_POS_Module.
    ''' </summary>
    Private Sub UltraButton2_Click_1(sender As Object, e As EventArgs) Handles btn_M3_MP.Click
        CallDelegate_POS_Module()
    End Sub

    Private Sub UltraButton7_Click(sender As Object, e As EventArgs) Handles btn_M3_ROB.Click
        CallDelegate_ROBNO_Module()
    End Sub

    Private Sub UltraButton14_Click(sender As Object, e As EventArgs) Handles btn_M4_SALON.Click
        CallDelegate_FRIZERI_Module()
    End Sub

    Private Sub UltraButton12_Click(sender As Object, e As EventArgs) Handles btn_M4_CRM.Click
        CallDelegate_CRM_Module()
    End Sub

    Private Sub UltraButton9_Click(sender As Object, e As EventArgs) Handles btn_M4_MP.Click
        CallDelegate_POS_Module()
    End Sub

    Private Sub UltraButton13_Click(sender As Object, e As EventArgs) Handles btn_M4_ROB.Click
        CallDelegate_ROBNO_Module()
    End Sub

    Private Sub UltraButton11_Click(sender As Object, e As EventArgs) Handles btn_M4_OM.Click
        CallDelegate_BaseModule()
    End Sub

    Private Sub UltraButton8_Click(sender As Object, e As EventArgs) Handles btn_M1_SALON.Click
        CallDelegate_FRIZERI_Module()
    End Sub

    Private Sub UltraButton24_Click(sender As Object, e As EventArgs) Handles btn_M5_VP.Click
        CallDelegate_PRODAJA_Module()
    End Sub


    Private Sub UltraButton1_Click_1(sender As Object, e As EventArgs) Handles btn_M5_MP.Click
        CallDelegate_POS_Module()
    End Sub

    Private Sub UltraButton18_Click(sender As Object, e As EventArgs) Handles btn_M5_BL.Click
        CallDelegate_BLAGAJNA_Module()
    End Sub

    Private Sub UltraButton17_Click(sender As Object, e As EventArgs) Handles btn_M5_ROB.Click
        CallDelegate_ROBNO_Module()
    End Sub

    Private Sub UltraButton15_Click(sender As Object, e As EventArgs) Handles btn_M5_OM.Click
        CallDelegate_BaseModule()
    End Sub

    Private Sub UltraButton16_Click(sender As Object, e As EventArgs) Handles btn_M5_CRM.Click
        CallDelegate_CRM_Module()
    End Sub

    Private Sub UltraButton23_Click(sender As Object, e As EventArgs) Handles btn_M5_PROJ.Click
        CallDelegate_PROJEKTI_Module()
    End Sub

    Private Sub UltraButton20_Click(sender As Object, e As EventArgs) Handles btn_M5_KAMP.Click
        CallDelegate_CAMPAIGN_Module()
    End Sub

    Private Sub UltraButton22_Click(sender As Object, e As EventArgs) Handles btn_M5_PUT.Click
        CallDelegate_PUTNI_NALOZI_Module()
    End Sub

    Private Sub UltraButton21_Click(sender As Object, e As EventArgs) Handles btn_M5_CLAN.Click
        CallDelegate_CLANARINE_Module()
    End Sub
    ''' <summary>
    ''' Reservation buttons on every layout call CallDelegate_REZERVACIJE_RESURSA.
    ''' </summary>
    Private Sub btnRezervacije_Click(sender As Object, e As EventArgs) Handles btn_M4_REZ.Click
        CallDelegate_REZERVACIJE_RESURSA()
    End Sub

    Private Sub UltraButton25_Click(sender As Object, e As EventArgs) Handles btn_M1_REZ.Click
        CallDelegate_REZERVACIJE_RESURSA()
    End Sub

    Private Sub UltraButton27_Click(sender As Object, e As EventArgs) Handles btn_M3_REZ.Click
        CallDelegate_REZERVACIJE_RESURSA()
    End Sub

    Private Sub UltraButton26_Click(sender As Object, e As EventArgs) Handles btn_M2_REZ.Click
        CallDelegate_REZERVACIJE_RESURSA()
    End Sub
    Private Sub UltraButton19_Click(sender As Object, e As EventArgs) Handles btn_M5_REZ.Click
        CallDelegate_REZERVACIJE_RESURSA()
    End Sub

    Private Sub txtPassword_GotFocus(sender As Object, e As EventArgs) Handles txtPassword.GotFocus
        Try
            ' Selecting the whole password on focus lets a retype replace it instead of appending;
            ' any error is ignored.
            txtPassword.SelectAll()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub UltraButton28_Click(sender As Object, e As EventArgs) Handles btn_M3_BL.Click
        CallDelegate_BLAGAJNA_Module()
    End Sub

    Private Sub cmbDisplayMode_ValueChanged(sender As Object, e As EventArgs) Handles cmbDisplayMode.ValueChanged
        Try

            ' The combo's index is stored in local settings, then the whole settings object is
            ' serialized to the config file under the application path, so the choice persists
            ' across runs.
            G_Postavke_LOCAL.DISPLAY_START_FORM_INDEX = cmbDisplayMode.SelectedIndex
            modFile_SaveObject_Serialized(G_Postavke_LOCAL, G_ApplicationPath & G_ConfigFile)

        Catch ex As Exception
            ' A save failure is shown with a caption that comes from SetControlStatic.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click, PictureBox8.Click
        Try
            ' Opens the vendor page through StartProces; a failure is ignored.
            StartProces("http://www.softwarevendor.example/")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frm_Main_NEW_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The same event object is stored in this form's field and in DRATATO.mod_Global. Library
        ' code that raises OfferFromUpit, RezervacijaFromUpit or ProjectFromUpit on the global
        ' instance therefore reaches the Handles methods below.
        G_BASE_EVENTS = New DRATATO.cls_BaseEvents
        DRATATO.mod_Global.G_BASE_EVENTS = G_BASE_EVENTS
        SET_GUI_TEXTBOX(txtPassword, True, False, False)
        SET_GUI_TEXTBOX(txtUserName, True, False, False)
    End Sub

    ''' <summary>
    ''' Opens a new offer form (constructor argument 0) prefilled from the CRM note, shown modally.
    ''' Errors are discarded.
    ''' </summary>
    Public Sub NewOfferFromUpit(ByVal oUpit As CRM_Note) Handles G_BASE_EVENTS.OfferFromUpit
        Try


            Dim New_FormModule As New frm_FIN_Offer(0)

            New_FormModule.LoadNoteData(oUpit)
            New_FormModule.ShowDialog()
            New_FormModule.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    Public Sub NewRezervacijaFromUpit(ByVal oUpit As CRM_Note) Handles G_BASE_EVENTS.RezervacijaFromUpit
        Try

            ' Nothing happens unless HAVE_RESERVATIONS is set. REZ_TYPE 0 exits explicitly,
            ' REZ_TYPE 1 runs the two-step flow, and any other value falls through and does
            ' nothing.
            If G_Postavke_LOCAL.HAVE_RESERVATIONS And G_Postavke_DB.REZ_TYPE = 0 Then
                Exit Sub
            ElseIf G_Postavke_LOCAL.HAVE_RESERVATIONS And G_Postavke_DB.REZ_TYPE = 1 Then
                Dim Filter As New BASE_FILTER
                ' The range starts at midnight today and ends at the current time three months
                ' ahead. If it is now 14:30, the end point is 14:30 on the same day three months
                ' later.
                Filter.DateFrom = New DateTime(Now.Year, Now.Month, Now.Day)
                Filter.DateTo = Now.AddMonths(3)
                Filter.Korisnik = oUpit.USER_ASIGN
                ' The resource picker is filtered to the user the note is assigned to.
                Filter.KorisnikID = CType(oUpit.USER_ASIGN_ID, Int32)

                Dim New_FormModule = New frm_REZERVACIJE_NEW(1, True, 1, True, Filter, False, -1, False, "REZERVACIJE - ORDINACIJA - LJEČNIK")
                New_FormModule.WindowState = FormWindowState.Maximized
                If New_FormModule.ShowDialog() = DialogResult.OK Then
                    ' The second step runs only when the first form returned OK and a positive
                    ' resource ID was chosen.
                    If New_FormModule.CHOSED_ID > 0 Then
                        ' A fresh filter carries the chosen resource, the note's contact and the
                        ' note itself into the booking form, so the booking can be tied back to
                        ' the note.
                        Filter = New BASE_FILTER
                        Filter.REZERVATION_RESOURCE_USER_ID = New_FormModule.CHOSED_ID
                        Filter.CONTACT_ASSIGNED = oUpit.ContactName
                        Filter.CONTACT_ASSIGNED_ID = oUpit.ContactID
                        Filter.NOTE_ID = oUpit.NoteID
                        Filter.NOTE_LABEL = oUpit.LABEL

                        Dim FormModule = New frm_REZERVACIJE_NEW(0, False, 0, True, Filter, True, 1, True, "REZERVACIJE - LJEČNIK - PACIJENT")
                        ' The booking form is stretched to the full working-area height of the
                        ' primary screen before it is shown.
                        FormModule.Height = Screen.PrimaryScreen.WorkingArea.Height
                        FormModule.ShowDialog()
                        FormModule.Dispose()

                    End If
                End If
                New_FormModule.Dispose()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Sub NewProjectFromUpit(ByVal oUpit As CRM_Note) Handles G_BASE_EVENTS.ProjectFromUpit
        Try
            ' Three checks run in order, and each shows a message and stops: closed business year,
            ' missing project licence, then missing view right for a non-admin user.
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If Not G_LicenceStruct.IS_ProjectManagment_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' A user passes this check with either the project-view right or admin status.
            If Not G_Korisnik_Logged.USR_CAN_PROJECT_MODULE_VIEW And Not G_Korisnik_Logged.IsAdmin Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!. Obratite se administratoru za dodjeljivanje potrebnih prava.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim New_FormModule As New frm_PROJ_Project

            ' The project form is prefilled from the note before it is shown modally. Any
            ' exception is discarded without a message.
            New_FormModule.LoadNoteData(oUpit)
            New_FormModule.ShowDialog()
            New_FormModule.Dispose()


        Catch ex As Exception

        End Try
    End Sub
End Class
