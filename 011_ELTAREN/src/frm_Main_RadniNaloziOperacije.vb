' Hosts the work-order operations module as an MDI container whose explorer bar drives navigation.
' The constructor loads local settings and configuration, then either shows the login page or
' starts the application. Every bar click is routed through ShowPage, which dispatches on the item
' key. List pages reuse an open MDI child found by GetIstance, or create it as a borderless child
' that fills the client area. Tools and editors open as modal dialogs and are disposed. Closing
' depends on var_IsFormCLOSE_OK, which EndProcedure sets after the user confirms, so FormClosing
' cancels every close that has not been confirmed.
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Language
Public Class frm_Main_RadniNaloziOperacije
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Raised when the "ALARMI" page is requested, so the subscriber decides how reminders are
    ''' shown.
    ''' </summary>
    Public Event ShowReminder()
    ''' <summary>
    ''' Raised by EndProcedure after the user confirms leaving the module and before the form
    ''' closes.
    ''' </summary>
    Public Event ServisAuto_FormClosed()
    ''' <summary>
    ''' Set to True only by EndProcedure on confirmation. FormClosing reads it to let a close
    ''' through without asking again.
    ''' </summary>
    Public var_IsFormCLOSE_OK As Boolean = False
    Dim o_BW_Result As Object

    ''' <summary>
    ''' Order matters. Controls must exist before SetStatusBar writes to the status labels. Local
    ''' settings and configuration must be loaded before SetLoginSettings, because StartAplication
    ''' reads G_Postavke_LOCAL.NALOZI_AUTO_OPEN.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        DRATATO.mod_Functions.LoadPostavkeLocal()
        ' Called here before login, so the user label shows " - " unless a user is already logged
        ' in. StartAplication calls it again afterwards to show the user.
        SetStatusBar()
        mod_CONFIG.Init_Config_CERTIFIKAT()
        mod_CONFIG.Init_Config_GetCertificate()
        mod_CONFIG.Init_Config_Fiskalizacija()
        mod_CONFIG.Init_Config_BARCODE_SCANNER()
        mod_CONFIG.Init_Config_IZGLED_RACUNA()
        ' Last step of construction. With no logged-in user it shows the login child and hides the
        ' bar. Otherwise it starts the application straight away.
        SetLoginSettings()
    End Sub
    ''' <summary>
    ''' Declared WithEvents so the login form's Logged event runs StartAplication. The "LOGIN"
    ''' branch of ShowPage assigns it.
    ''' </summary>
    Private WithEvents m_frmLogin As DRATATO.frm_Login
    ''' <summary>
    ''' Escape is ignored here. Every other key is passed to the shared shortcut handler
    ''' ShowPrecaci, and any exception from it is discarded.
    ''' </summary>
    Private Sub frm_Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Dim Can_Proccess As Boolean = True
            If e.KeyCode = Keys.Escape Then
                Exit Sub
            Else
                mod_Functions.ShowPrecaci(e)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Applies the global theme colours to the bar and form, then adjusts which bar items are
    ''' visible and how the vehicle item is labelled.
    ''' </summary>
    Private Sub frm_Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        exBar.Appearance.BackColor = Var_Color_TitleBackground
        exBar.Appearance.BackColor2 = Var_Color_FormBackground
        exBar.Appearance.ForeColor = Color.White
        Me.BackColor = DRATATO.mod_Global.Var_Color_FormBackground
        ' Checks for unsigned bills on load. FormClosing repeats the check on every close attempt.
        mod_Functions.CheckForUnsignedBills()
        HideUnusedIconsFromToolBar()
        exBar.ShowDefaultContextMenu = False
        SetToolBar()
    End Sub
    ''' <summary>
    ''' Each close attempt, whether from the window button, btnExit_Click or EndProcedure, passes
    ''' through here. If the flag is not yet set, EndProcedure asks for confirmation. On OK it sets
    ''' the flag and calls Close again, and that nested call passes straight through. On Cancel the
    ''' flag stays False and the close is cancelled.
    ''' </summary>
    Private Sub frm_Main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        mod_Functions.CheckForUnsignedBills()
        If var_IsFormCLOSE_OK = True Then

        Else
            EndProcedure()
            If var_IsFormCLOSE_OK = True Then
                e.Cancel = False
            Else
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets the vehicle item's caption from the language table, falling back to "Vozila". Its small
    ''' and large images come from the database image setting. Any failure, such as a missing
    ''' "VOZILA" key, is ignored and leaves the item unchanged.
    ''' </summary>
    Public Sub SetToolBar()
        Try
            exBar.GetItemByKey("VOZILA").Text = DRATATO.mod_Language.SetControlStatic("Vozila", "SER_PREDMET_MN_NOM", False)
            exBar.GetItemByKey("VOZILA").Settings.AppearancesSmall.Appearance.Image = DRATATO.mod_Global.G_Postavke_DB.SER_PREDMET_IMAGE
            exBar.GetItemByKey("VOZILA").Settings.AppearancesLarge.Appearance.Image = DRATATO.mod_Global.G_Postavke_DB.SER_PREDMET_IMAGE
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds the server label from the first two ';'-separated parts of the connection string,
    ''' keeping what follows the first '='.
    ''' </summary>
    Public Sub SetStatusBar()
        Try
            If Not G_ConString Is Nothing Then
                Dim tokens() As String = G_ConString.Split(";"c)
                ' Example: "Data Source=SRV;Initial Catalog=DB;..." gives "SRV / DB ". If a part
                ' has no '=', IndexOf returns -1 and the whole part is used. With fewer than two
                ' parts, the index error is caught and shown below.
                tslServer.Text = tokens(0).Substring(tokens(0).IndexOf("=") + 1).Trim + " / " + tokens(1).Substring(tokens(1).IndexOf("=") + 1).Trim + " "
            End If
            If G_Korisnik_Logged Is Nothing Then
                tslUser.Text = " - "
            Else
                tslUser.Text = G_Korisnik_Logged.LAST_NAME + " " + G_Korisnik_Logged.FIRST_NAME + " "
            End If
            ' The connection label reflects only whether any network is available when this runs.
            ' It is not updated again by this form.
            SetConnectionStatus(My.Computer.Network.IsAvailable)
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the operations and check-in/out items only when the database setting enables
    ''' operations. Shows the enquiries item only when the CRM licence is registered. Both checks
    ''' set visibility explicitly in both directions, so calling this again after a settings change
    ''' works.
    ''' </summary>
    Public Sub HideUnusedIconsFromToolBar()
        Try
            If G_Postavke_DB.SER_HAVE_OPERACIJE = False Then
                exBar.GetItemByKey("OPERATIONS").Visible = False
                exBar.GetItemByKey("CHECK_IN_OUT").Visible = False
            Else
                exBar.GetItemByKey("OPERATIONS").Visible = True
                exBar.GetItemByKey("CHECK_IN_OUT").Visible = True
            End If
            If G_LicenceStruct.IS_CRM_Registered = True Then
                exBar.GetItemByKey("UPITI").Visible = True
            Else
                exBar.GetItemByKey("UPITI").Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Chooses the first screen. With no user, only the login child is visible and the bar is
    ''' hidden until the Logged event arrives.
    ''' </summary>
    Public Sub SetLoginSettings()
        Try
            If G_Korisnik_Logged Is Nothing Then
                ShowPage("LOGIN")
                exBar.Visible = False
            Else
                StartAplication()
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Shows "Spojeno" when connected and "Odspojeno" when not.
    ''' </summary>
    Public Sub SetConnectionStatus(ByVal isAvailable As Boolean)
        Try
            If isAvailable = True Then
                tlsNet.Text = "Spojeno"
            Else
                tlsNet.Text = "Odspojeno"
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub ClearOldUserSettings()
        Try

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The only place var_IsFormCLOSE_OK becomes True. The flag is set before Close so the
    ''' FormClosing pass triggered by Close lets the form go. If the user picks Cancel, nothing
    ''' changes and the caller's close is cancelled.
    ''' </summary>
    Public Sub EndProcedure()
        If MessageBox.Show("Izlaz iz modula radnih naloga?", "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            var_IsFormCLOSE_OK = True
            RaiseEvent ServisAuto_FormClosed()
            Me.Close()
        End If
    End Sub
    Public Sub StartUP()
        Try
            GetSettings()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub GetSettings()
        Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub btnExit_Click(sender As Object, e As EventArgs)
        Try
            Me.Close()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Maximises before activating and showing, so the form appears at full size in one step.
    ''' </summary>
    Public Sub ActivateAndMaximize()
        Try
            Me.WindowState = FormWindowState.Maximized
            Me.Activate()
            Me.Show()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub lblUpute_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Try
            ' The help PDF path is relative to the executable's folder. StartProces is left to
            ' open it with whatever is associated.
            DRATATO.mod_Functions.StartProces(My.Application.Info.DirectoryPath + "\HELP\Upute_GRADUX.pdf")
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Passes the clicked item's key to ShowPage, so each bar item key must match one of the page
    ''' names handled there. Unknown keys do nothing.
    ''' </summary>
    Private Sub UltraExplorerBar1_ItemClick(sender As Object, e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles exBar.ItemClick
        Try
            ShowPage(e.Item.Key)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs both when a user is already logged in at construction and when the login form raises
    ''' Logged. It reveals the bar and shows the welcome page. If the local auto-open setting is on,
    ''' it then shows the service-order list, which ends up as the active child. The status bar is
    ''' refreshed so the logged-in user's name appears.
    ''' </summary>
    Public Sub StartAplication() Handles m_frmLogin.Logged
        Try
            exBar.Visible = True
            ShowPage("WELLCOME")
            If G_Postavke_LOCAL.NALOZI_AUTO_OPEN = True Then
                ShowPage("SERVICE_ORDERS")
            End If
            SetStatusBar()
            StartUP()
            ClearOldUserSettings()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Dispatches on the exact, case-sensitive page key. Most branches end with Exit Sub. Any
    ''' exception not caught inside a branch is reported by the outer handler. Licence, rights and
    ''' closed-year checks return early with a message before any form is created.
    ''' </summary>
    Public Sub ShowPage(ByVal PageName As String)
        ' Declared without a value, so the Finally block below must check for Nothing in case the
        ' constructor throws.
        Dim frm_ChoseF As DRATATO.frm_BASE_ChoseFORM
        ' Stays False unless the "NEW_BILL" branch finds a service warehouse of type 2.
        Dim _AllowTYPEFiskalizacija As Boolean = False
        Try
            ' Opens a pop-up menu of tools. Option 99 and any non-OK dialog result do nothing.
            If PageName = "ALATI" Then
                Try
                    frm_ChoseF = New DRATATO.frm_BASE_ChoseFORM(True)
                    With frm_ChoseF
                        .StartPosition = FormStartPosition.Manual
                        ' Places the menu one menu-width to the right of the mouse pointer, at the
                        ' pointer's height.
                        .Location = New Point(Cursor.Position.X + .Width, Cursor.Position.Y)
                    End With
                    frm_ChoseF.ADD_OPTION(1, "Fakturiranje više naloga odjednom", 0)
                    frm_ChoseF.ADD_OPTION(2, "Provjera razduženja materijala sa prolaznog skladišta te nabavne cijene zaprimljenih gotovih proizvoda", 0)
                    frm_ChoseF.ADD_OPTION(99, "Odustani", 0)
                    If frm_ChoseF.ShowDialog = Windows.Forms.DialogResult.OK Then
                        If frm_ChoseF.OptionChosed = 1 Then
                            ' Group invoicing is refused in a closed year. It requires either a
                            ' sales or a retail licence, and the user must have bill
                            ' administration rights.
                            If G_Postavke_DB.SYS_YEAR_CLOSED = True Then
                                MessageBox.Show(DRATATO.mod_Language.modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                            If G_LicenceStruct.IS_Prodaja_Registered = False And G_LicenceStruct.IS_Maloprodaja_Registered = False Then
                                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS = False Then
                                MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                            Dim frm As New frm_SER_ALATI_GroupFactoring
                            frm.ShowDialog()
                            frm.Dispose()
                        ElseIf frm_ChoseF.OptionChosed = 2 Then
                            ' The material and purchase-price check opens with a filter from the
                            ' first day of the current month at midnight up to now. For example,
                            ' on the 17th it covers the 1st at 00:00 through the current time on
                            ' the 17th.
                            Dim BF As New DRATATO.BASE_FILTER
                            BF.DateFrom = DateSerial(Now.Year, Now.Month, 1)
                            BF.DateTo = Now
                            BF.TIP_ID = 4
                            BF.INDEX = 1
                            Dim frm As New frm_SER_IZV_PROVJERA_UI_ROBE(BF, False)
                            frm.ShowDialog()
                            frm.Dispose()
                        End If
                    End If
                Catch ex As Exception
                    DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                Finally
                    ' Runs whether the tools dialog completed, was cancelled or threw.
                    If frm_ChoseF IsNot Nothing Then frm_ChoseF.Dispose()
                End Try
            End If
            ' Enquiries list with a fixed filter. An open instance gets the same filter reloaded
            ' and its search rerun, so clicking again refreshes the list instead of opening a
            ' duplicate.
            If PageName = "UPITI" Then
                Dim frm As DRATATO.frm_CRM_List_Upiti = CType(GetIstance(GetType(DRATATO.frm_CRM_List_Upiti)), DRATATO.frm_CRM_List_Upiti)
                Dim BF As New DRATATO.BASE_FILTER
                BF.INDEX = -1
                BF.STATUS_ID = 0
                BF.TIP_ID = 2
                If frm Is Nothing Then
                    frm = New DRATATO.frm_CRM_List_Upiti(BF, False)
                    frm.MdiParent = Me
                    frm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    frm.Dock = System.Windows.Forms.DockStyle.Fill
                    frm.Show()
                Else
                    frm.LoadFilter(BF)
                    frm.btnFind_Click(Nothing, Nothing)
                End If
                frm.Activate()
                Exit Sub
            End If
            If PageName = "OPERATIONS" Then
                ' The local setting picks between the view grouped by work order and the flat
                ' operations list. Each type is looked up separately, so switching the setting
                ' while one is open leaves the other able to open too.
                If G_Postavke_LOCAL.SER_OPERACIJE_GROUP_BY_NALOG = True Then
                    Dim frm As frm_SER_OperacijeList_view2 = CType(GetIstance(GetType(frm_SER_OperacijeList_view2)), frm_SER_OperacijeList_view2)
                    If frm Is Nothing Then
                        ' The service licence is checked only when a new list is created. An
                        ' already open instance is just reactivated.
                        If G_LicenceStruct.IS_Servis_Registered = False Then
                            MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                        Dim BF As New DRATATO.BASE_FILTER
                        BF.INDEX = 1
                        frm = New frm_SER_OperacijeList_view2(BF, False, True)
                        frm.MdiParent = Me
                        frm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                        frm.Dock = System.Windows.Forms.DockStyle.Fill
                        frm.Show()
                    End If
                    frm.Activate()
                    Exit Sub
                Else
                    Dim frm As frm_SER_OperacijeList = CType(GetIstance(GetType(frm_SER_OperacijeList)), frm_SER_OperacijeList)
                    If frm Is Nothing Then
                        If G_LicenceStruct.IS_Servis_Registered = False Then
                            MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                        Dim BF As New DRATATO.BASE_FILTER
                        BF.INDEX = 1
                        frm = New frm_SER_OperacijeList(BF, False, True)
                        frm.MdiParent = Me
                        frm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                        frm.Dock = System.Windows.Forms.DockStyle.Fill
                        frm.Show()
                    End If
                    frm.Activate()
                    Exit Sub
                End If
            End If
            If PageName = "CHECK_IN_OUT" Then
                ' Covers today only, from the start to the end of the current day as computed by
                ' DateToMinHour and DateToMaxHour. The journal opens modally.
                Dim frmJournalFilter As New DRATATO.BASE_FILTER
                frmJournalFilter.DateFrom = DRATATO.Mod_Main.DateToMinHour(Now)
                frmJournalFilter.DateTo = DRATATO.Mod_Main.DateToMaxHour(Now)
                Dim frm = New frm_SER_JOURNAL_Lista(frmJournalFilter)
                frm.ShowDialog()
                frm.Dispose()
                Exit Sub
            End If
            If PageName = "ARTIKLI" Then
                Try

                    ' The article list opens modally with a fixed set of constructor options and
                    ' is disposed when closed.
                    Dim frm As New frm_FIN_ArticleList(7, False, False, -1, False, False, False, 3, False, "", True, "", False, 2, False)
                    frm.ShowDialog()
                    frm.Dispose()


                Catch ex As Exception
                    DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            End If
            If PageName = "IZVJESTAJI" Then
                ' Report chooser opened with module code 7. The same value is passed to the
                ' article list above.
                Dim frm As New frm_IZV_CHOSE(7)
                frm.ShowDialog()
                frm.Dispose()
                Exit Sub
            End If
            If PageName = "POMOC" Then
                ' Opens a help PDF relative to the executable's folder, separate from the one used
                ' by lblUpute_LinkClicked.
                DRATATO.mod_Functions.StartProces(My.Application.Info.DirectoryPath + "\HELP\Upute_Produx_Auto_Servis.pdf")
                Exit Sub
            End If
            ' The checks run in this order: closed year, the user's bill rights, then a sales or
            ' retail licence. Only after all three pass is a new bill started.
            If PageName = "NEW_BILL" Then
                Try
                    If G_Postavke_DB.SYS_YEAR_CLOSED = True Then
                        MessageBox.Show(DRATATO.mod_Language.modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS = False Then
                        MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    If G_LicenceStruct.IS_Maloprodaja_Registered = False And G_LicenceStruct.IS_Prodaja_Registered = False Then
                        MessageBox.Show("Moduli prodaje/ maloprodaje nisu registrirani." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    Dim _SklType As Integer
                    ' Fiscalisation follows the type of the configured service warehouse. Type 2
                    ' allows it and type 1 does not. Any other type, or an ID of 0 or less, leaves
                    ' it disallowed. For example, a warehouse of type 2 gives _NoFiskal = False,
                    ' and no warehouse gives _NoFiskal = True.
                    If G_Postavke_DB.SER_SKLADISTE_ID > 0 Then
                        _SklType = mod_Functions.GetSkladisteTypeBySklad_ID(G_Postavke_DB.SER_SKLADISTE_ID)
                        If _SklType = 2 Then
                            _AllowTYPEFiskalizacija = True
                        ElseIf _SklType = 1 Then
                            _AllowTYPEFiskalizacija = False
                        End If
                    End If
                    Dim _NoFiskal As Boolean = Not _AllowTYPEFiskalizacija
                    Dim IsPayed As Integer = 0

                    ' When NewBill reports success, an already open bill administration list
                    ' reruns its search so the new bill appears. No list is opened if none is
                    ' open.
                    If mod_Functions.NewBill(Nothing, Nothing, Nothing, _NoFiskal, Nothing, Nothing, Nothing, Nothing, Nothing, IsPayed) = True Then
                        Dim frm As frm_FIN_BillList_Administration = CType(GetIstance(GetType(frm_FIN_BillList_Administration)), frm_FIN_BillList_Administration)
                        If Not frm Is Nothing Then
                            frm.btnFind_Click(Nothing, Nothing)
                        End If
                    End If
                Catch ex As Exception
                    DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
                Exit Sub
            End If
            If PageName = "NEW_OFFER" Then
                Try
                    If G_Postavke_DB.SYS_YEAR_CLOSED = True Then
                        MessageBox.Show(DRATATO.mod_Language.modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    ' Offers need offer administration rights rather than bill rights. The
                    ' closed-year check still comes first.
                    If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_OFFERS = False Then
                        MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    Dim frm As New frm_FIN_Offer(G_Postavke_DB.SER_SKLADISTE_ID)
                    ' The offer is edited modally. The open offer list is refreshed only when the
                    ' editor reports a change, and the editor is disposed afterwards.
                    frm.SetMode(3, Nothing)
                    frm.ShowDialog()
                    If frm.ISChanged = True Then
                        Dim frmx As frm_FIN_OfferList_Administration = CType(GetIstance(GetType(frm_FIN_OfferList_Administration)), frm_FIN_OfferList_Administration)
                        If Not frmx Is Nothing Then
                            frmx.btnFind_Click(Nothing, Nothing)
                        End If
                    End If
                    frm.Dispose()
                Catch ex As Exception
                    DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
                Exit Sub
            End If
            If PageName = "OFFER_LIST" Then
                Dim frm As frm_FIN_OfferList_Administration = CType(GetIstance(GetType(frm_FIN_OfferList_Administration)), frm_FIN_OfferList_Administration)
                If frm Is Nothing Then
                    ' A new offer list needs either a sales or a service licence. It starts
                    ' filtered to the logged-in user, with the status index saved in local
                    ' settings.
                    If G_LicenceStruct.IS_Prodaja_Registered = False And G_LicenceStruct.IS_Servis_Registered = False Then
                        MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    Dim BF As New DRATATO.BASE_FILTER()
                    BF.KorisnikID = G_Korisnik_Logged.ID
                    BF.Korisnik = G_Korisnik_Logged.FIRST_NAME + " " + G_Korisnik_Logged.LAST_NAME
                    BF.INDEX = G_Postavke_LOCAL.FIN_OFFER_STATUS_INDEX
                    frm = New frm_FIN_OfferList_Administration(BF, False)
                    frm.MdiParent = Me
                    frm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    frm.Dock = System.Windows.Forms.DockStyle.Fill
                    frm.Show()
                End If
                frm.Activate()
                Exit Sub
            End If
            ' Vehicle list. The service licence is checked only when no instance is open, and it
            ' starts with an empty filter.
            If PageName = "VOZILA" Then
                Dim frm As frm_SER_VozilaLista = CType(GetIstance(GetType(frm_SER_VozilaLista)), frm_SER_VozilaLista)
                If frm Is Nothing Then
                    If G_LicenceStruct.IS_Servis_Registered = False Then
                        MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    Dim BF As New DRATATO.BASE_FILTER
                    frm = New frm_SER_VozilaLista(BF, False)
                    frm.MdiParent = Me
                    frm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    frm.Dock = System.Windows.Forms.DockStyle.Fill
                    frm.Show()
                End If
                frm.Activate()
                Exit Sub
            End If
            If PageName = "BILLS" Then
                ' A sales or retail licence is required, then the user must be able to see all
                ' bills or the current day's bills, or be an administrator.
                If G_LicenceStruct.IS_Maloprodaja_Registered = False And G_LicenceStruct.IS_Prodaja_Registered = False Then
                    MessageBox.Show("Moduli prodaje/ maloprodaje nisu registrirani." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                If G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS = False And G_Korisnik_Logged.USR_CAN_VIEW_CURRENT_DAY_BILLS = False And G_Korisnik_Logged.IsAdmin = False Then
                    MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                ' With a sales licence the bill administration list is used. Only the retail list
                ' is used when sales is not licensed.
                If G_LicenceStruct.IS_Prodaja_Registered = True Then
                    Dim frm As frm_FIN_BillList_Administration = CType(GetIstance(GetType(frm_FIN_BillList_Administration)), frm_FIN_BillList_Administration)
                    If frm Is Nothing Then
                        Dim BF As New DRATATO.BASE_FILTER
                        ' Users without the right to view all bills get the list restricted to
                        ' their own bills. Both bill lists start with PLACANJE_INDEX 1.
                        If G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS = False Then
                            BF.KorisnikID = G_Korisnik_Logged.ID
                            BF.Korisnik = G_Korisnik_Logged.FIRST_NAME + " " + G_Korisnik_Logged.LAST_NAME
                        End If
                        BF.IS_PLACANJE = True

                        BF.PLACANJE_INDEX = 1
                        frm = New frm_FIN_BillList_Administration(BF, False, False)
                        frm.MdiParent = Me
                        frm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                        frm.Dock = System.Windows.Forms.DockStyle.Fill
                        frm.Show()
                    End If

                    frm.Activate()
                Else
                    Dim frmMP As frm_MP_BillList = CType(GetIstance(GetType(frm_MP_BillList)), frm_MP_BillList)
                    If frmMP Is Nothing Then
                        If G_LicenceStruct.IS_Maloprodaja_Registered = False Then
                            MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                        Dim BF As New DRATATO.BASE_FILTER()
                        ' The retail list is always filtered to the logged-in user, whatever that
                        ' user's viewing rights are.
                        BF.KorisnikID = G_Korisnik_Logged.ID
                        BF.Korisnik = G_Korisnik_Logged.FIRST_NAME + " " + G_Korisnik_Logged.LAST_NAME
                        BF.IS_PLACANJE = True

                        BF.PLACANJE_INDEX = 1
                        frmMP = New frm_MP_BillList(BF, False)
                        frmMP.MdiParent = Me
                        frmMP.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                        frmMP.Dock = System.Windows.Forms.DockStyle.Fill
                        frmMP.Show()
                    End If
                    frmMP.Activate()
                End If

                Exit Sub
            End If
            If PageName = "LOGIN" Then
                ' The result is assigned to the WithEvents field, so whichever login instance is
                ' shown, new or reused, is the one whose Logged event starts the application.
                m_frmLogin = CType(GetIstance(GetType(DRATATO.frm_Login)), DRATATO.frm_Login)
                If m_frmLogin Is Nothing Then
                    m_frmLogin = New DRATATO.frm_Login(False)
                    m_frmLogin.MdiParent = Me
                    m_frmLogin.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    m_frmLogin.Dock = System.Windows.Forms.DockStyle.Fill
                    m_frmLogin.Show()
                End If
                m_frmLogin.Activate()
                Exit Sub
            End If
            ' Service-order list, opened without any licence or rights check. It starts with
            ' filter index 0 and is also shown automatically by StartAplication when auto-open is
            ' enabled.
            If PageName = "SERVICE_ORDERS" Then
                Dim frm As frm_SER_ServisniNalogList_Administration_AUTO = CType(GetIstance(GetType(frm_SER_ServisniNalogList_Administration_AUTO)), frm_SER_ServisniNalogList_Administration_AUTO)
                If frm Is Nothing Then
                    Dim BF As New DRATATO.BASE_FILTER
                    BF.INDEX = 0

                    frm = New frm_SER_ServisniNalogList_Administration_AUTO(BF, False, 4, False)
                    frm.MdiParent = Me
                    frm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    frm.Dock = System.Windows.Forms.DockStyle.Fill
                    frm.Show()
                End If
                frm.Activate()
                Exit Sub
            End If
            If PageName = "NEW_SERVICE_ORDER" Then
                Try
                    ' Only the closed-year check applies before creating a new service order. Its
                    ' errors are shown in a local message box with the language table's error
                    ' caption rather than through SHOW_EXCEPTION_MESSAGE.
                    If G_Postavke_DB.SYS_YEAR_CLOSED = True Then
                        MessageBox.Show(DRATATO.mod_Language.modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    mod_Functions.NewServisniNalog(Nothing, Nothing, Nothing, 0, Nothing)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, DRATATO.mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try
            End If
            If PageName = "WELLCOME" Then


                ' Welcome page, created once and reactivated afterwards. StartAplication shows it
                ' first on every start.
                Dim frm As frm_WELCOME = CType(GetIstance(GetType(frm_WELCOME)), frm_WELCOME)
                If frm Is Nothing Then
                    frm = New frm_WELCOME(5)
                    frm.MdiParent = Me
                    frm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    frm.Dock = System.Windows.Forms.DockStyle.Fill
                    frm.Show()
                End If
                frm.Activate()
                Exit Sub
            End If
            If PageName = "ALARMI" Then
                ' The reminder itself is left to whoever handles ShowReminder. Nothing is shown if
                ' no one subscribes.
                RaiseEvent ShowReminder()
                Exit Sub
            End If
            If PageName = "FIND" Then
                ' Delegates to the shared search dialog in mod_Functions.
                mod_Functions.Show_BASE_SEARCH()
                Exit Sub
            End If
            If PageName = "O_PROGRAMU" Then
                Dim frm As New DRATATO.frm_BASE_about("PRODUX - PROIZVODNJA-OPERACIJE")
                frm.ShowDialog()
                frm.Dispose()
                Exit Sub
            End If
            If PageName = "ADMIN" Then
                ' Administration chooser opened modally and disposed when closed.
                Dim frm As New frm_ADMIN_ServisChose1
                frm.ShowDialog()
                frm.Dispose()
                Exit Sub
            End If
            If PageName = "IZLAZ" Then
                ' Same confirmation path as closing the window. On OK the form closes through
                ' FormClosing with the flag already set.
                EndProcedure()
                Exit Sub
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the first open MDI child whose runtime type is exactly frmChildType, or Nothing when
    ''' there is none. A derived form type does not match. ShowPage relies on this to keep at most
    ''' one instance of each list page open.
    ''' </summary>
    Public Function GetIstance(ByVal frmChildType As Type) As Form
        Dim formX As Form = Nothing
        Try
            Dim f As Form
            For Each f In Me.MdiChildren
                If f.GetType().Equals(frmChildType) Then
                    formX = f
                    Exit For
                End If
            Next
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return formX
    End Function
    ''' <summary>
    ''' Hides every MDI child without closing it, so each can be reactivated later. The return value
    ''' is always Nothing, because formX is never assigned.
    ''' </summary>
    Public Function HideChilds() As Form
        Dim formX As Form = Nothing
        Try
            Dim f As Form
            For Each f In Me.MdiChildren
                f.Hide()
            Next
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return formX
    End Function


End Class
