' Holds the edit-mode and button handling of the finance system-settings form, which switches
' between a read-only view (m_mode = 2) and an edit view (m_mode = 1). Edit is entered only from
' read-only mode and only by an admin user. Cancel confirms, returns to read-only mode and reloads
' through LoadData. Save first validates and collects the fields, then runs a database dialog with
' m_Postavke. Only when that dialog succeeds are the local settings and fiscalization config
' written to files and reloaded. The folder buttons, list pickers and context-menu items change
' individual settings and their labels while editing.
Imports System.ComponentModel
Imports BarcodeControl
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Partial Public Class frm_ADMIN_SYSTEM_FINANCE_orig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the controls into editable form. Each boolean setting has a checkbox and a read-only
    ''' label at the same spot, and edit mode shows the checkbox and hides the label. A new setting
    ''' that uses this pair pattern needs its own two lines here, or it stays read-only while
    ''' editing. The folder buttons and list buttons only become visible here, so paths and list
    ''' values can only be changed in edit mode.
    ''' </summary>
    Public Sub SetGUI_EditMode()

        ' Sets focus on the first editable checkbox, so keyboard input goes into the settings and
        ' not to the Edit/Save buttons.
        Me.ActiveControl = cbFIN_PriceChange
        ' Enables the context-menu item that clears a path. Its handler also refuses to act in
        ' read-only mode, so the clear is guarded twice.
        CancelToolStripMenuItem.Enabled = True
        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False

        btnListBillType.Visible = True
        btnListSkladistaVP.Visible = True

        SET_GUI_COMBO(cmbNivoCijena, True, False)
        SET_GUI_COMBO(cmbTAX, True, False)

        numBillValuta.ReadOnly = False
        ' Makes the spinner arrows step the value by whole units while editing.
        numBillValuta.Increment = 1
        numBillValuta.BackColor = Var_Color_Mode_Edit

        cbFIN_ARTICLI_STANJE.Visible = True
        lblFIN_ARTICLI_STANJE.Visible = False
        cbFIN_BILL_COMPANY_MANDATORY.Visible = True
        lblFIN_BILL_COMPANY_MANDATORY.Visible = False
        cbFIN_SO_LABEL_CHANGE.Visible = True
        lblFIN_SO_LABEL_CHANGE.Visible = False
        cbAutoBlagajna.Visible = True
        lblAutoBlagajna.Visible = False
        cbFIN_PriceChange.Visible = True
        lblFIN_PriceChange.Visible = False
        cbFIN_ALLOW_SO_DELETE.Visible = True
        lblFIN_ALLOW_SO_DELETE.Visible = False
        cbFIN_SO_CHECK_DOST_FACT.Visible = True
        lblFIN_SO_CHECK_DOST_FACT.Visible = False
        cbFIN_ALLOW_OFFER_CHANGE.Visible = True
        lblFIN_ALLOW_OFFER_CHANGE.Visible = False
        cbFIN_PRINT_OFFER_USER_CREATED.Visible = True
        lblFIN_PRINT_OFFER_USER_CREATED.Visible = False
        cbFIN_IS_IN_PDV.Visible = True
        lblFIN_IS_IN_PDV.Visible = False
        cbFIN_IS_OBRACUN_PO_NAPLATI.Visible = True
        lblFIN_IS_OBRACUN_PO_NAPLATI.Visible = False
        cbFIN_HAVE_SELLER_ORDERS.Visible = True
        lblFIN_HAVE_SELLER_ORDERS.Visible = False
        cbFIN_HAVE_RACUN_OTPREMNICA.Visible = True
        lblFIN_HAVE_RACUN_OTPREMNICA.Visible = False
        cbFIN_STOP_TRANSACTION_WITHOUT_DELAY.Visible = True
        lblFIN_STOP_TRANSACTION_WITHOUT_DELAY.Visible = False
        cbFIN_FOOL_EUR_BILL.Visible = True
        lblFIN_FOOL_EUR_BILL.Visible = False
        cbIspisSifre_RN.Visible = True
        lblIspisSifre_RN.Visible = False
        cbIspisSifre_PON.Visible = True
        lblIspisSifre_PON.Visible = False

        cbFIN_AUTO_RABAT.Visible = True
        lblFIN_AUTO_RABAT.Visible = False
        cbFIN_BILL_COMPANY_CHECK.Visible = True
        lblFIN_BILL_COMPANY_CHECK.Visible = False

        cbFIN_CHECK_STANJE_VP.Visible = True
        lblFIN_CHECK_STANJE_VP.Visible = False

        cbFIN_AUTO_RABAT_INFO.Visible = True
        lblFIN_AUTO_RABAT_INFO.Visible = False

        cbFIN_AUTO_RABAT_OTPREMNICE_FACTURE.Visible = True
        lblFIN_AUTO_RABAT_OTPREMNICE_FACTURE.Visible = False

        cbFIN_AUTO_DEBT_ON_BILL.Visible = True
        lblFIN_AUTO_DEBT_ON_BILL.Visible = False

        btn_FIN_BillPath.Visible = True
        btn_FIN_OfferPath.Visible = True
        btnFIN_SO_DOC_PATH.Visible = True
        btnFIN_ARTICALS_PATH.Visible = True
        btnFIN_URA_PATH.Visible = True

    End Sub

    ''' <summary>
    ''' Reloads the settings without saving. A modal database dialog runs action code 10 with no
    ''' payload, and LoadData runs only if the dialog reports isOK. Otherwise the dialog's own error
    ''' text is shown and the form keeps its current values.
    ''' </summary>
    Public Sub RefreshData()

        Try
            Dim DLG_DB_GET As New DRATATO.frm_BASE_DB_Get
            DLG_DB_GET.SetAction(10, Nothing)
            DLG_DB_GET.ShowDialog()
            If DLG_DB_GET.isOK Then
                Call LoadData()
            Else
                MessageBox.Show(DLG_DB_GET.m_bw_ErrMess, "Greška",
                          MessageBoxButtons.OK,
                          MessageBoxIcon.Error)
            End If
            ' Runs after both the success and the error branch, so the dialog is freed either way
            ' unless an exception skipped it.
            DLG_DB_GET.Dispose()

        Catch ex As Exception

            MessageBox.Show(ex.Message, DRATATO.mod_Language.SetControlStatic("Greška", "BASE_ERROR", False),
                       MessageBoxButtons.OK,
                       MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub


    ''' <summary>
    ''' Discards edits. It acts only in edit mode (m_mode = 1). If the user answers anything but OK
    ''' to the confirmation, the form stays in edit mode with its values untouched.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        Try

            If m_mode = 1 Then

                If MessageBox.Show(mod_Language.SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info",
                        MessageBoxButtons.OKCancel,
                        MessageBoxIcon.Question) <> DialogResult.OK Then Exit Sub

                ' The mode is set to read-only before LoadData runs, so the reload happens with
                ' the form already marked as not editing.
                m_mode = 2
                Call LoadData()

            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False),
                       MessageBoxButtons.OK,
                       MessageBoxIcon.Error)

            Exit Sub

        End Try

    End Sub

    ''' <summary>
    ''' Saves in a fixed order. ValidateFields gates everything, so invalid input shows nothing
    ''' further here. SetData runs before the dialog, so its changes are in place when m_Postavke is
    ''' passed with action code 12. Local files are written only after the database step reports
    ''' isOK, so a failed save leaves both config files as they were.
    ''' </summary>
    Private Sub btnSave_Click_1(sender As Object, e As EventArgs) Handles btnSave.Click

        Try

            If ValidateFields() Then

                Call SetData()

                Dim DLG_DB_GET As New DRATATO.frm_BASE_DB_Get
                DLG_DB_GET.SetAction(12, m_Postavke)
                DLG_DB_GET.ShowDialog()

                If DLG_DB_GET.isOK Then

                    ' Serializes the local settings and the fiscalization config under
                    ' G_ApplicationPath. The first path is joined directly to G_ConfigFile, while
                    ' the second inserts a backslash before its file name. This second file is
                    ' where a warehouse picked with btnListSkladistaVP becomes persistent.
                    modFile_SaveObject_Serialized(G_Postavke_LOCAL, G_ApplicationPath + G_ConfigFile)
                    modFile_SaveObject_Serialized(varConfig_FISKALIZACIJA, G_ApplicationPath + "\" + str_CONFIG_FILE_NAME_Fiskalizacija)

                    ' Re-initialises fiscalization from the config that was just written, then
                    ' LoadData refreshes the form from the saved state.
                    Call Init_Config_Fiskalizacija()
                    LoadData()

                Else
                    MessageBox.Show(DLG_DB_GET.m_bw_ErrMess, "Greška",
                              MessageBoxButtons.OK,
                              MessageBoxIcon.Error)
                End If

                DLG_DB_GET.Dispose()

            End If

        Catch ex As Exception

            ' Exceptions during saving are shown with an information icon and an "Info" caption,
            ' unlike the other handlers, which use an error icon.
            MessageBox.Show(ex.Message, "Info",
                       MessageBoxButtons.OK,
                       MessageBoxIcon.Information)
            Exit Sub

        End Try

    End Sub


    ''' <summary>
    ''' Enters edit mode only from read-only mode (m_mode = 2), so a click while already editing
    ''' does nothing. A non-admin user gets a message and the form stays read-only.
    ''' </summary>
    Private Sub btnEdit_Click_1(sender As Object, e As EventArgs) Handles btnEdit.Click

        Try

            If m_mode = 2 Then

                If G_Korisnik_Logged.IsAdmin = False Then
                    MessageBox.Show("Korisnik nema ovlasti za izmjenu!" + vbNewLine + " Za mjenjanje parametara sistema obratite se administratoru.", "Info",
                              MessageBoxButtons.OK,
                              MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' SetMode(1) is the single switch into edit mode here, whereas Cancel writes
                ' m_mode directly.
                SetMode(1)
            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False),
                       MessageBoxButtons.OK,
                       MessageBoxIcon.Error)

            Exit Sub
        End Try

    End Sub

    Private Sub btnClose_Click_1(sender As Object, e As EventArgs) Handles btnClose.Click
        ' For a form shown with ShowDialog, setting DialogResult closes it and returns Cancel to
        ' the caller without saving anything.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Applies the shared colour scheme at load time. LoadStaticStrings runs first so the label
    ''' texts are set before their styling.
    ''' </summary>
    Private Sub frm_ADMIN_System_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call LoadStaticStrings()

        pan2.BackColor = Var_Color_PanelBackground
        panPonude.BackColor = Var_Color_PanelBackground
        panRacuni.BackColor = Var_Color_PanelBackground
        panSO.BackColor = Var_Color_PanelBackground
        panStaze.BackColor = Var_Color_PanelBackground

        ' The form background starts in the read-only colour, matching the read-only state that
        ' Edit requires.
        Me.BackColor = Var_Color_Mode_ReadOnly
        SET_GUI_TITLE_SMALL(lblTitle1)
        SET_GUI_TITLE_SMALL(lblTitle2)

        SET_GUI_LABEL_VALUE(lbl_FIN_BillPath, False)
        SET_GUI_LABEL_VALUE(lbl_FIN_OfferPath, False)
        SET_GUI_LABEL_VALUE(lblFIN_SO_DOC_PATH, False)
        SET_GUI_LABEL_VALUE(lblFIN_URA_PATH, False)
        SET_GUI_LABEL_VALUE(lblFIN_ARTICALS_PATH, False)
        SET_GUI_LABEL_VALUE(lblFIN_HAVE_CJENICI, False)
        SET_GUI_LABEL_VALUE(lblFIN_AUTO_RABAT_INFO, False)
        SET_GUI_LABEL_VALUE(lblFIN_AUTO_RABAT_OTPREMNICE_FACTURE, False)

        SET_GUI_LABEL_VALUE(lblBillType, False)
        SET_GUI_LABEL_VALUE(lblFIN_PriceChange, False)
        SET_GUI_LABEL_VALUE(lblFIN_ALLOW_SO_DELETE, False)
        SET_GUI_LABEL_VALUE(lblFIN_SO_CHECK_DOST_FACT, False)
        SET_GUI_LABEL_VALUE(lblFIN_ALLOW_OFFER_CHANGE, False)
        SET_GUI_LABEL_VALUE(lblFIN_HAVE_SELLER_ORDERS, False)
        SET_GUI_LABEL_VALUE(lblFIN_HAVE_RACUN_OTPREMNICA, False)
        SET_GUI_LABEL_VALUE(lblIspisSifre_RN, False)
        SET_GUI_LABEL_VALUE(lblIspisSifre_PON, False)

        SET_GUI_LABEL_VALUE(lblFIN_PRINT_OFFER_USER_CREATED, False)
        SET_GUI_LABEL_VALUE(lblFIN_IS_IN_PDV, False)
        SET_GUI_LABEL_VALUE(lblFIN_IS_OBRACUN_PO_NAPLATI, False)
        SET_GUI_LABEL_VALUE(lblFIN_FISKAL_ACTIVE, False)
        SET_GUI_LABEL_VALUE(lblAutoBlagajna, False)

        SET_GUI_LABEL_VALUE(lblFIN_ARTICLI_STANJE, False)
        SET_GUI_LABEL_VALUE(lblFIN_STOP_TRANSACTION_WITHOUT_DELAY, False)
        SET_GUI_LABEL_VALUE(lblFIN_SO_LABEL_CHANGE, False)
        SET_GUI_LABEL_VALUE(lblFIN_BILL_COMPANY_MANDATORY, False)

        SET_GUI_LABEL_VALUE(lblFIN_AUTO_RABAT, False)
        SET_GUI_LABEL_VALUE(lblFIN_BILL_COMPANY_CHECK, False)
        SET_GUI_LABEL_VALUE(lblFIN_ARTICALS_PATH, False)
        SET_GUI_LABEL_VALUE(lblFIN_URA_PATH, False)
        SET_GUI_LABEL_VALUE(lblFIN_FOOL_EUR_BILL, False)

        SET_GUI_LABEL_VALUE(lblFIN_CHECK_STANJE_VP, False)
        SET_GUI_LABEL_VALUE(lblFIN_AUTO_DEBT_ON_BILL, False)
        SET_GUI_LABEL_VALUE(lblSkladisteVP, False)

        ' Tab colours are set on the selected, active and base appearances, so the current tab
        ' looks the same whether it is selected or active.
        UltraTabControl1.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
        UltraTabControl1.ActiveTabAppearance.BackColor = Var_Color_TitleBackground
        UltraTabControl1.ActiveTabAppearance.BackColor2 = Var_Color_TitleBackground
        UltraTabControl1.Appearance.BackColor = Var_Color_FormBackground

    End Sub

    ''' <summary>
    ''' Picks the bill folder. Cancelling the dialog changes nothing. A path of 151 or more
    ''' characters is rejected with a message, while exactly 150 is accepted. Any exception is
    ''' caught and ignored, so the setting and label keep their earlier values.
    ''' </summary>
    Private Sub btn_FIN_BillPath_Click(sender As Object, e As EventArgs) Handles btn_FIN_BillPath.Click

        Try
            Dim currPath As String = lbl_FIN_BillPath.Text
            Dim folderDlg = New System.Windows.Forms.FolderBrowserDialog()

            If folderDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then

                If folderDlg.SelectedPath.Length > 150 Then
                    MessageBox.Show("Maksimalna duljina staze je 150 znakova!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' The chosen path goes to G_Postavke_DB and to the label, whereas the clear menu
                ' and the double-click editor write m_Postavke.
                G_Postavke_DB.FIN_BILL_PATH = folderDlg.SelectedPath
                lbl_FIN_BillPath.Text = folderDlg.SelectedPath

            Else
                Exit Sub
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the bill folder, with the same 150-character limit, but for the offer folder:
    ''' it sets G_Postavke_DB.FIN_OFFER_PATH and its label.
    ''' </summary>
    Private Sub btn_FIN_OfferPath_Click_1(sender As Object, e As EventArgs) Handles btn_FIN_OfferPath.Click

        Try
            Dim currPath As String = lbl_FIN_BillPath.Text
            Dim folderDlg = New System.Windows.Forms.FolderBrowserDialog()

            If folderDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then

                If folderDlg.SelectedPath.Length > 150 Then
                    MessageBox.Show("Maksimalna duljina staze je 150 znakova!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                G_Postavke_DB.FIN_OFFER_PATH = folderDlg.SelectedPath
                lbl_FIN_OfferPath.Text = folderDlg.SelectedPath
            Else
                Exit Sub
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shared by two copy items. The ContextMenuStrip that owns the clicked item reports which
    ''' control opened it, and that control's Text goes to the clipboard. The False argument means
    ''' the copied text is not kept after the application exits. Errors such as a busy clipboard are
    ''' ignored.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click

        Try

            Dim menuSender = CType(sender, ToolStripMenuItem)
            Dim cms = CType(menuSender.Owner, ContextMenuStrip)

            Clipboard.SetDataObject(cms.SourceControl.Text, False)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Clears a folder path chosen through the context menu, and does nothing in read-only mode.
    ''' Each check is independent, so only the path whose label opened the menu is emptied, both in
    ''' m_Postavke and on screen. There is no Try here, so a failed cast propagates to the caller.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click

        If m_mode = 2 Then Return

        Dim menuSender = CType(sender, ToolStripMenuItem)
        Dim cms = CType(menuSender.Owner, ContextMenuStrip)

        If cms.SourceControl.Equals(lbl_FIN_BillPath) Then
            m_Postavke.FIN_BILL_PATH = ""
            lbl_FIN_BillPath.Text = ""
        End If

        If cms.SourceControl.Equals(lbl_FIN_OfferPath) Then
            m_Postavke.FIN_OFFER_PATH = ""
            lbl_FIN_OfferPath.Text = ""
        End If

        If cms.SourceControl.Equals(lblFIN_SO_DOC_PATH) Then
            m_Postavke.FIN_SO_DOC_PATH = ""
            lblFIN_SO_DOC_PATH.Text = ""
        End If

        If cms.SourceControl.Equals(lblFIN_ARTICALS_PATH) Then
            m_Postavke.FIN_ARTICALS_PATH = ""
            lblFIN_ARTICALS_PATH.Text = ""
        End If

        If cms.SourceControl.Equals(lblFIN_URA_PATH) Then
            m_Postavke.FIN_URA_PATH = ""
            lblFIN_URA_PATH.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Opens the item list for choosing the bill type. The value is taken only when the dialog
    ''' returns OK and a grid row is active, so an OK with no active row keeps the old BILL_VRSTA_ID
    ''' and label.
    ''' </summary>
    Private Sub btnListBillType_Click(sender As Object, e As EventArgs) Handles btnListBillType.Click

        Try

            Dim DLG_LIST As New frm_ITEM_LIST(True, 56, False, 550, 1, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If DLG_LIST.ShowDialog() = Windows.Forms.DialogResult.OK Then

                If DLG_LIST.grdItems.ActiveRow IsNot Nothing Then
                    m_Postavke.BILL_VRSTA_ID = DLG_LIST.CHOSED_ID
                    lblBillType.Text = DLG_LIST.CHOSED_NAME
                End If

            End If

            DLG_LIST.Dispose()

        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' LoadControls must run after InitializeComponent, because the controls it works on exist only
    ''' after the designer code has created them.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call LoadControls()

    End Sub

    ''' <summary>
    ''' Picks the warehouse through the warehouse list. Unlike the other pickers, it writes into
    ''' varConfig_FISKALIZACIJA, so the choice is persisted only when Save succeeds and writes the
    ''' fiscalization config file. The same active-row check as the bill-type picker applies.
    ''' </summary>
    Private Sub btnListSkladistaMaloprodaja_Click(sender As Object, e As EventArgs) Handles btnListSkladistaVP.Click

        Try

            Dim DLG_LIST As New frm_RM_SkladisteLista(True, 1)
            If DLG_LIST.ShowDialog() = Windows.Forms.DialogResult.OK Then

                If DLG_LIST.grdItems.ActiveRow IsNot Nothing Then
                    varConfig_FISKALIZACIJA.SKLADISTE_VP_ID = DLG_LIST.CHOSED_ID
                    lblSkladisteVP.Text = DLG_LIST.CHOSED_NAME
                End If

            End If

            DLG_LIST.Dispose()

        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Picks the folder for the FIN_SO_DOC_PATH setting with the same rules as the bill folder: OK
    ''' only, at most 150 characters, and exceptions ignored.
    ''' </summary>
    Private Sub btnFIN_SO_DOC_PATH_Click(sender As Object, e As EventArgs) Handles btnFIN_SO_DOC_PATH.Click

        Try
            Dim currPath As String = lblFIN_SO_DOC_PATH.Text
            Dim folderDlg = New System.Windows.Forms.FolderBrowserDialog()

            If folderDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then

                If folderDlg.SelectedPath.Length > 150 Then
                    MessageBox.Show("Maksimalna duljina staze je 150 znakova!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                G_Postavke_DB.FIN_SO_DOC_PATH = folderDlg.SelectedPath
                lblFIN_SO_DOC_PATH.Text = folderDlg.SelectedPath
            Else
                Exit Sub
            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Same folder-picking flow for the articles path, with the 150-character limit and ignored
    ''' exceptions.
    ''' </summary>
    Private Sub btnFIN_ARTICALS_PATH_Click(sender As Object, e As EventArgs) Handles btnFIN_ARTICALS_PATH.Click

        Try
            Dim folderDlg = New System.Windows.Forms.FolderBrowserDialog()
            If folderDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then

                If folderDlg.SelectedPath.Length > 150 Then
                    MessageBox.Show("Maksimalna duljina staze je 150 znakova!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                G_Postavke_DB.FIN_ARTICALS_PATH = folderDlg.SelectedPath
                lblFIN_ARTICALS_PATH.Text = folderDlg.SelectedPath
            Else
                Exit Sub
            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Same folder-picking flow for the URA path, with the 150-character limit and ignored
    ''' exceptions.
    ''' </summary>
    Private Sub btnFIN_URA_PATH_Click(sender As Object, e As EventArgs) Handles btnFIN_URA_PATH.Click

        Try
            Dim folderDlg = New System.Windows.Forms.FolderBrowserDialog()
            If folderDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then

                If folderDlg.SelectedPath.Length > 150 Then
                    MessageBox.Show("Maksimalna duljina staze je 150 znakova!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                G_Postavke_DB.FIN_URA_PATH = folderDlg.SelectedPath
                lblFIN_URA_PATH.Text = folderDlg.SelectedPath
            Else
                Exit Sub
            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' On a double-click in edit mode, opens a text editor prefilled with the current bill path so
    ''' it can be typed instead of browsed. The result is stored in m_Postavke and the label only
    ''' when the editor returns OK.
    ''' </summary>
    Private Sub lbl_FIN_BillPath_Click(sender As Object, e As EventArgs) Handles lbl_FIN_BillPath.DoubleClick

        Try

            If m_mode = 2 Then Return

            ' The typed value is not run through the 150-character check that the folder buttons
            ' apply.
            Dim DLG_HELP = New frm_HELP_EditTxt_ORIG(lbl_FIN_BillPath.Text, True, "", 500, False, True, False)
            If DLG_HELP.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_Postavke.FIN_BILL_PATH = DLG_HELP.CHOSED_VALUE
                lbl_FIN_BillPath.Text = DLG_HELP.CHOSED_VALUE
            End If

            DLG_HELP.Dispose()

        Catch ex As Exception

        End Try


    End Sub

End Class
