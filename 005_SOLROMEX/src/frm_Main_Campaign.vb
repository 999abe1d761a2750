' Hosts the campaigns module as an MDI window whose side-bar item keys are routed through
' ShowPage, which opens docked pages (login, welcome, campaign list) or modal dialogs.
' Construction runs ReloadSettings. With no logged user it disables the bar and shows the login
' page; with a logged user it runs StartAplication. The login form's Logged event also lands in
' StartAplication, which reloads the campaign statuses and shows the welcome page. Closing is
' gated by var_IsFormCLOSE_OK: the confirmed and login-exit paths set it before raising
' Kampanje_FormClosed and closing, and any other close goes through the EndProcedure prompt.
' Logout closes all children, clears the global logged user and goes back through
' SetLoginSettings.
Imports DRATATO

''' <summary>
''' Main window of the campaigns module: an MDI container with the explorer-bar menu (exBar) whose
''' items call ShowPage, the login page until a user is logged, the welcome page as background,
''' and the campaign screens, address labels, envelopes and the other tools (Alati).
''' </summary>
Public Class frm_Main_Campaign

    ''' <summary>
    ''' Raised just before Me.Close on the two exit paths (EndProcedure after OK, and the login
    ''' form's exit), never from FormClosing itself.
    ''' </summary>
    Public Event Kampanje_FormClosed()

    ''' <summary>
    ''' Becomes True only once leaving is decided; FormClosing lets the close pass when it is True,
    ''' and callers such as the tests set it to close the window without the prompt.
    ''' </summary>
    Public var_IsFormCLOSE_OK As Boolean = False

    ''' <summary>
    ''' Holds the docked login page while it is open; WithEvents wires its Logged event to
    ''' StartAplication and its ExitAplication event to m_frmLogin_ExitAplication, and it is set
    ''' back to Nothing once a login succeeds.
    ''' </summary>
    Private WithEvents m_frmLogin As DRATATO.frm_Login

    Public Sub New()
        InitializeComponent()
        ' Runs inside the constructor, so for an already logged user the whole start-up (statuses
        ' loaded, welcome page shown) is done before the caller shows the form.
        ReloadSettings()
    End Sub

    Public Sub ReloadSettings()
        Try
            ' Local settings are loaded only when still missing, so a later reload keeps the
            ' object already loaded.
            If G_Postavke_LOCAL Is Nothing Then LoadPostavkeLocal()
            Call Me.SetStatusBar()
            SetLoginSettings()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frm_Main_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape is ignored here; every other key, together with its event args, goes to
            ' ShowPrecaci.
            If e.KeyCode = Keys.Escape Then
                Exit Sub
            Else
                ShowPrecaci(e)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frm_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Var_Color_FormBackground
        exBar.Appearance.BackColor = Var_Color_TitleBackground
        exBar.Appearance.BackColor2 = Var_Color_FormBackground
        exBar.Appearance.ForeColor = Color.White
        exBar.ShowDefaultContextMenu = False
        ' Runs on Load, when the designer has already created the bar items that
        ' HideUnusedIconsFromToolBar looks up by key.
        HideUnusedIconsFromToolBar()
    End Sub

    ''' <summary>
    ''' A close that EndProcedure confirmed passes; any other close asks first.
    ''' </summary>
    Private Sub frm_Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If var_IsFormCLOSE_OK Then
            Exit Sub
        End If
        ' EndProcedure sets the flag only when the user answers OK, so Cancel leaves it False and
        ' e.Cancel stops this close; after OK the flag is True and the close goes on.
        EndProcedure()
        e.Cancel = Not var_IsFormCLOSE_OK
    End Sub

    Public Sub SetStatusBar()
        Try
            If Not G_ConString Is Nothing Then
                Dim s() As String
                s = G_ConString.Split(";"c)
                ' Takes the text after the first "=" in each of the first two ";" parts: "Data
                ' Source=srv1;Initial Catalog=crm" shows "srv1 / crm ". A string with fewer than
                ' two parts throws and is reported by the Catch.
                Me.tslServer.Text = s(0).Substring(s(0).IndexOf("=") + 1).Trim & " / " & s(1).Substring(s(1).IndexOf("=") + 1).Trim & " "
            End If

            If G_Korisnik_Logged Is Nothing Then
                Me.tslUser.Text = " - "
            Else
                Me.tslUser.Text = G_Korisnik_Logged.LAST_NAME & " " & G_Korisnik_Logged.FIRST_NAME & " "
            End If
            ' The label shows network availability only as it is at the moment of this call.
            SetConnectionStatus(My.Computer.Network.IsAvailable)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' With no logged user the login page is shown. Otherwise the application starts straight away.
    ''' </summary>
    Public Sub SetLoginSettings()
        Try
            If G_Korisnik_Logged Is Nothing Then
                ' The bar stays disabled until StartAplication enables it, so the login page is
                ' the only page the menu can reach.
                exBar.Enabled = False
                ShowPage("LOGIN")
                SetStatusBar()
            Else
                ' On this path m_frmLogin is Nothing, so StartAplication has no login page to
                ' close.
                StartAplication()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub SetConnectionStatus(ByVal isAvailable As Boolean)
        Try
            If isAvailable Then
                Me.tlsNet.Text = "Spojeno"
            Else
                Me.tlsNet.Text = "Odspojeno"
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The campaign statuses of the previous user's session are dropped; GetSettings loads them again.
    ''' </summary>
    Public Sub ClearOldUserSettings()
        Try
            G_CampaignStatuses = Nothing
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub EndProcedure()
        ' Only OK sets the flag, raises the event and closes the window; Cancel changes nothing.
        If MessageBox.Show("Izlaz iz modula kampanja?", "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            var_IsFormCLOSE_OK = True
            RaiseEvent Kampanje_FormClosed()
            Me.Close()
        End If
    End Sub

    Public Sub StartUP()
        Try
            GetSettings()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The campaign statuses the campaign card offers.
    ''' </summary>
    Public Sub GetSettings()
        Try
            Dim DAL As New DAL_DB_CAMPAIGN(G_ConString)
            ' On failure the error is shown as an information box and G_CampaignStatuses keeps its
            ' old value, which is Nothing after ClearOldUserSettings.
            G_CampaignStatuses = DAL.CAMPAIGNSTATUSES_GetAll()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub exBar_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles exBar.ItemClick
        Try
            ' The item key is passed unchanged, so it must equal one of the strings ShowPage
            ' tests; an unknown key does nothing.
            ShowPage(e.Item.Key)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub m_frmLogin_ExitAplication() Handles m_frmLogin.ExitAplication
        ' Leaving from the login page closes the module without the confirmation prompt.
        var_IsFormCLOSE_OK = True
        RaiseEvent Kampanje_FormClosed()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs when the login form raises Logged, or at once when a user is already logged in.
    ''' </summary>
    Public Sub StartAplication() Handles m_frmLogin.Logged
        Try
            ' The login page is closed and released first, so the logged session starts without
            ' it.
            If m_frmLogin IsNot Nothing Then
                m_frmLogin.Close()
                m_frmLogin = Nothing
            End If
            ' If Logged came with no user set, the login page is created and shown again.
            If G_Korisnik_Logged Is Nothing Then
                ShowPage("LOGIN")
                Exit Sub
            End If
            exBar.Enabled = True
            ' The order matters: the old statuses are dropped, then reloaded for the new user,
            ' then the welcome page is shown, and the status bar is set last so it names the new
            ' user.
            ClearOldUserSettings()
            StartUP()
            ShowPage("WELLCOME")
            SetStatusBar()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub LoginForm()
        Try
            ' Children are closed before the user is cleared, so no page of the previous user
            ' survives; SetLoginSettings then finds no user and shows the login page.
            HideChilds()
            G_Korisnik_Logged = Nothing
            SetLoginSettings()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub ActivateAndMaximize()
        Try
            Me.WindowState = FormWindowState.Maximized
            Me.Activate()
            Me.Show()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' True when the campaign module is licensed and the logged user may use it; otherwise says why.
    ''' </summary>
    Private Function CanOpenCampaignPage() As Boolean
        ' The licence is checked before the user's rights; an admin passes the rights check even
        ' without USR_CAN_VIEW_CAMPAIGN_MODUL.
        If Not G_LicenceStruct.IS_Campaigns_Registered Then
            MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        ' Needs G_Korisnik_Logged to be set; ShowPage returns before reaching any caller when it
        ' is Nothing.
        If Not (G_Korisnik_Logged.USR_CAN_VIEW_CAMPAIGN_MODUL Or G_Korisnik_Logged.IsAdmin) Then
            MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The campaign the user picks from the list of his campaigns (all for an admin); Nothing on cancel.
    ''' </summary>
    Private Function ChoseCampaign() As CAMP_Campaign
        Dim fltr As New BASE_FILTER
        ' Non-admins get a filter with their own ID and name; for an admin the user fields stay
        ' empty.
        If Not G_Korisnik_Logged.IsAdmin Then
            fltr.KorisnikID = G_Korisnik_Logged.ID
            fltr.Korisnik = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME
        End If
        fltr.INDEX = 0
        Dim oRes As CAMP_Campaign = Nothing
        ' The list opens in picker form (second argument True), and a campaign is fetched only on
        ' OK with an active row.
        Dim ffCampaigns As New frm_CAMP_CampaignsList(fltr, True)
        If ffCampaigns.ShowDialog() = DialogResult.OK AndAlso ffCampaigns.grdStavke.ActiveRow IsNot Nothing Then
            Dim fff As New frm_BASE_DB_Get
            ' The full campaign is read by the row's CMP_ID through the DB dialog; a failed read
            ' shows the dialog's error and leaves oRes Nothing.
            fff.SetAction(BW.CAMP_GET_by_ID, ffCampaigns.grdStavke.ActiveRow.Cells("CMP_ID").Value)
            fff.ShowDialog()
            If fff.isOK Then
                oRes = fff.ResObj
            Else
                MessageBox.Show(fff.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            fff.Dispose()
        End If
        ffCampaigns.Dispose()
        Return oRes
    End Function

    ''' <summary>
    ''' MDI pages reuse an open child of the same type; dialogs open modal. Licence and rights are
    ''' checked before each campaign page.
    ''' </summary>
    Public Sub ShowPage(ByVal PageName As String)
        Try
            ' POMOC is accepted but opens nothing.
            If PageName = "POMOC" Then
                Exit Sub
            End If
            If PageName = "LOGIN" Then
                ' An open login page is reused; otherwise a new one is docked to fill the window
                ' without a border.
                m_frmLogin = GetIstance(GetType(frm_Login))
                If m_frmLogin Is Nothing Then
                    m_frmLogin = New frm_Login(True)
                    m_frmLogin.MdiParent = Me
                    m_frmLogin.FormBorderStyle = FormBorderStyle.None
                    m_frmLogin.Dock = DockStyle.Fill
                    m_frmLogin.Show()
                End If
                m_frmLogin.Activate()
                Exit Sub
            End If
            ' Every page below needs a logged user; without one the call silently does nothing.
            If G_Korisnik_Logged Is Nothing Then Exit Sub

            If PageName = "WELLCOME" Then
                Dim m_frm_WELCOME As frm_CAMP_WELCOME = GetIstance(GetType(frm_CAMP_WELCOME))
                If m_frm_WELCOME Is Nothing Then
                    m_frm_WELCOME = New frm_CAMP_WELCOME
                    m_frm_WELCOME.MdiParent = Me
                    m_frm_WELCOME.FormBorderStyle = FormBorderStyle.None
                    m_frm_WELCOME.Dock = DockStyle.Fill
                    m_frm_WELCOME.Show()
                End If
                m_frm_WELCOME.Activate()
                Exit Sub
            End If

            If PageName = "KAMPANJE" Then
                Dim m_frm_List As frm_CAMP_CampaignsList = GetIstance(GetType(frm_CAMP_CampaignsList))
                If m_frm_List Is Nothing Then
                    ' Licence and rights are checked only when no list is open yet; an open list
                    ' is simply activated.
                    If Not CanOpenCampaignPage() Then Exit Sub
                    Dim FilterStruct As New BASE_FILTER
                    If Not G_Korisnik_Logged.IsAdmin Then
                        FilterStruct.KorisnikID = G_Korisnik_Logged.ID
                        FilterStruct.Korisnik = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME
                    End If
                    FilterStruct.INDEX = 1
                    m_frm_List = New frm_CAMP_CampaignsList(FilterStruct, False)
                    m_frm_List.MdiParent = Me
                    m_frm_List.FormBorderStyle = FormBorderStyle.None
                    m_frm_List.Dock = DockStyle.Fill
                    m_frm_List.Show()
                End If
                m_frm_List.Activate()
                Exit Sub
            End If

            If PageName = "NOVA_KAMPANJA" Then
                If Not CanOpenCampaignPage() Then Exit Sub
                Dim frm As New frm_CAMP_Campaign
                ' The card is loaded from its own m_Campaign, so it starts as a new campaign.
                frm.LoadData(frm.m_Campaign)
                frm.ShowDialog()
                Dim m_frm_List As frm_CAMP_CampaignsList = GetIstance(GetType(frm_CAMP_CampaignsList))
                ' After the modal card closes, an open campaign list is refreshed only when the
                ' card reports a change.
                If frm.IsChanged AndAlso m_frm_List IsNot Nothing Then m_frm_List.RefreshData()
                frm.Dispose()
                Exit Sub
            End If

            If PageName = "POVIJEST" Then
                If Not CanOpenCampaignPage() Then Exit Sub
                Dim oCampaign As CAMP_Campaign = ChoseCampaign()
                ' Cancel in the campaign picker, or a failed read, ends the page here.
                If oCampaign Is Nothing Then Exit Sub
                Dim fItems As New frm_CAMP_CampaignItemList
                fItems.LoadCampaign(oCampaign)
                If fItems.ShowDialog() = DialogResult.OK AndAlso fItems.grdCampaignContacts.ActiveRow IsNot Nothing Then
                    ' History is shown through a Shared method of the card, for the CC_ID of the
                    ' chosen item row.
                    frm_CAMP_Campaign.ShowItemHistory(CInt(GetValue(fItems.grdCampaignContacts.ActiveRow, "CC_ID")))
                End If
                fItems.Dispose()
                Exit Sub
            End If

            If PageName = "IZVJESTAJ" Then
                If Not CanOpenCampaignPage() Then Exit Sub
                Dim oCampaign As CAMP_Campaign = ChoseCampaign()
                If oCampaign Is Nothing Then Exit Sub
                Dim frm As New frm_CAMP_Report
                ' The report is built into the viewer's local report before the dialog opens.
                frm.ISPIS_Kampanja_Group_Single(frm.rptViewer.LocalReport, oCampaign)
                frm.ShowDialog()
                frm.Dispose()
                Exit Sub
            End If

            If PageName = "ALATI" Then
                Dim frm As New frm_ALATI_CHOSE
                frm.ShowDialog()
                frm.Dispose()
                Exit Sub
            End If

            If PageName = "ODJAVA" Then
                LoginForm()
                Exit Sub
            End If

            If PageName = "O_PROGRAMU" Then
                Dim m_frm_about As New DRATATO.frm_BASE_about("PRODUX - KAMPANJE")
                m_frm_about.ShowDialog()
                m_frm_about.Dispose()
                Exit Sub
            End If
            If PageName = "IZLAZ" Then
                EndProcedure()
                Exit Sub
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Function GetIstance(ByVal frmChildType As Type) As Form
        Dim m_frm As Form = Nothing
        Try
            ' Returns the first child whose type equals frmChildType exactly (a subclass does not
            ' match), or Nothing when there is none.
            For Each frm As Form In Me.MdiChildren
                If frm.GetType.Equals(frmChildType) Then
                    m_frm = frm
                    Exit For
                End If
            Next
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return m_frm
    End Function

    ''' <summary>
    ''' The campaign items show only with the module's licence.
    ''' </summary>
    Public Sub HideUnusedIconsFromToolBar()
        Try
            Dim bCampaigns As Boolean = G_LicenceStruct.IS_Campaigns_Registered
            ' Visibility follows the licence each time this runs, and items with other keys are
            ' left untouched. A key missing from the bar throws, which ends the loop and is
            ' ignored.
            For Each sKey As String In New String() {"KAMPANJE", "NOVA_KAMPANJA", "POVIJEST", "IZVJESTAJ"}
                exBar.GetItemByKey(sKey).Visible = bCampaigns
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closes every MDI child (the next user starts with fresh pages).
    ''' </summary>
    Public Function HideChilds() As Form
        Try
            ' Closing each child lets it run its own closing handlers.
            For Each frm As Form In Me.MdiChildren
                frm.Close()
            Next
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return Nothing
    End Function

End Class
