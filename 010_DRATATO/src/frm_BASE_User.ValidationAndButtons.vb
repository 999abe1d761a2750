' Partial form for viewing and editing one user. It validates input, loads and saves the record
' through modal frm_BASE_DB_Get calls, and opens related dialogs for occupation, organisation
' unit, pay, CRM notes, documents and groups. m_User holds the record being edited: the picker
' handlers write IDs into it, ValidateFields checks those IDs, and btnSave_Click passes it to the
' save action after SetUser. A background worker counts the files in the user's document folder,
' and its completion handler updates the Documents button. Most handlers catch exceptions and show
' a message box, so errors do not propagate.
Imports System.ComponentModel
Imports System.IO

Partial Public Class frm_BASE_User
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gates the bulk rights change in cbSelectAll_CheckedChanged, which does nothing unless this
    ''' is True.
    ''' </summary>
    Private m_FORM_LOADED As Boolean = False
    ''' <summary>
    ''' Written on the worker thread in bwFileCount_DoWork and read in
    ''' bwFileCount_RunWorkerCompleted. It keeps its previous value when the path is empty, the
    ''' folder is missing or counting fails.
    ''' </summary>
    Private m_FileCount As Integer = 0


    ''' <summary>
    ''' Only text boxes are reset. m_User, the occupation and organisation unit labels, and the IDs
    ''' the pickers stored are left as they were.
    ''' </summary>
    Public Sub ClearAllTextBoxes()
        txtPassword.Text = ""
        txtUserName.Text = ""
        txtDescription.Text = ""
        txtFAX.Text = ""
        txtMail.Text = ""
        txtMail2.Text = ""
        txtMob.Text = ""
        txtName.Text = ""
        txtStreet.Text = ""
        txtSurname.Text = ""
        txtTelBuss.Text = ""
        txtTelPrvate.Text = ""
        txtUserName.Text = ""
    End Sub
    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, so at most one message is shown
    ''' and focus lands on the offending control. The order is name, surname, occupation,
    ''' organisation unit, then OIB. An exception also yields False.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            ValidateFields = True
            Dim sMassage As String = ""
            If txtName.Text = "" Then

                sMassage = "Unesite ime korisnika!"
                txtName.Focus()
                ValidateFields = False
            ElseIf txtSurname.Text = "" Then

                sMassage = "Unesite prezime korisnika!"
                txtSurname.Focus()
                ValidateFields = False
            ElseIf m_User.OCUPATION_ID = 0 Then
                sMassage = "Unesite radno mjesto korisnika!"
                btnListOcupation.Focus()
                ValidateFields = False
            ElseIf m_User.OrganisationUnitID = 0 Then
                sMassage = "Unesite organizacijsku jedinicu korisnika!"
                btnListOrganizationUnits.Focus()
                ValidateFields = False
            ElseIf txtOIB.Text <> "" Then
                If Not CheckOIB(txtOIB.Text.Trim) Then
                    sMassage = "Neispravan OIB!"
                    txtOIB.Focus()
                    ValidateFields = False
                End If

            End If
            ' sMassage is filled only in a failing branch, so the message appears only when
            ' validation fails.
            If Not ValidateFields Then
                MessageBox.Show(sMassage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidateFields = False
        End Try
    End Function


    ''' <summary>
    ''' Binds the shared autocomplete sources only once. If cmbZIP already has a DataSource, the
    ''' method returns without calling AutoCompleteCityZipCountry or rebinding any of the three
    ''' combos.
    ''' </summary>
    Public Sub SetAutoCompleteCityZipCountry()
        Try
            If cmbZIP.DataSource IsNot Nothing Then Exit Sub
            AutoCompleteCityZipCountry()

            cmbZIP.DataSource = G_acscZIP
            cmbZIP.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest

            cmbState.DataSource = G_acscCountry
            cmbState.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest

            cmbTown.DataSource = G_acscCity
            cmbTown.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the stored user through action 19, keyed by m_User.ID, and passes the result to
    ''' LoadData. Any unsaved edits on the form are replaced. On failure the dialog's error text is
    ''' shown and the form keeps its current contents.
    ''' </summary>
    Public Sub RefreshData()
        Try
            Dim dlg As New frm_BASE_DB_Get
            dlg.SetAction(19, m_User.ID)
            dlg.ShowDialog()
            If dlg.isOK Then
                Call LoadData(dlg.ResObj)
            Else
                MessageBox.Show(dlg.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            dlg.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' In Insert mode there is no stored record to go back to, so the form closes. In other modes
    ''' RefreshData reloads the saved values and discards the edits.
    ''' </summary>
    Private Sub btnCancel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            If m_mode = E_mode.Insert Then
                Call Me.btnClose_Click(Nothing, Nothing)
            Else
                Call RefreshData()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Save order: validate, copy the form into m_User with SetUser, run action 122 with m_User,
    ''' then reload the returned object with LoadData. Validation failure exits before anything is
    ''' written.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If (Not ValidateFields()) Then Exit Sub
            SetUser()
            Dim dlg As New frm_BASE_DB_Get
            dlg.SetAction(122, m_User)
            dlg.ShowDialog()
            If dlg.isOK Then
                LoadData(dlg.ResObj)
                ' Flags that the user list changed.
                bUserListChanged = True
                ' When the edited user is the one logged in, both global session objects are
                ' replaced with m_User, so the rest of the application sees the new values.
                If G_Korisnik_Logged.ID = m_User.ID Then
                    G_Korisnik_Logged = m_User
                    G_Korisnik_Autentificated = G_Korisnik_Logged
                End If

            Else
                MessageBox.Show(dlg.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            dlg.Dispose()
        Catch ex As Exception
            ' Errors from saving go through GetErrorMessage and are shown as information rather
            ' than as an error.
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Switching to Edit happens only from View mode and only when CanAdministrateUsers returns
    ''' True. rv is filled by that call but not used here. In any other mode the click does nothing.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Try
            If m_mode = E_mode.View Then
                Dim rv As Integer
                If Not G_Korisnik_Logged.CanAdministrateUsers(rv) Then Exit Sub
                SetMode(E_mode.Edit)
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the query from street and town. Example: street "Ilica 1", town "Zagreb" opens
    ''' WebSite_Location &amp; "?q=Ilica 1,Zagreb,hrvatska". With only a town, the query is the town
    ''' plus ",hrvatska". With both blank, the base URL is opened with no query.
    ''' </summary>
    Private Sub btnShowLocation_Click(sender As Object, e As EventArgs) Handles btnShowLocation.Click
        Try
            Dim sURL As String = My.Settings.WebSite_Location
            Dim strAddress As String = ""
            If txtStreet.Text.Trim <> "" Then
                strAddress = txtStreet.Text.Trim
                If cmbTown.Text.Trim <> "" Then
                    strAddress &= "," & cmbTown.Text.Trim
                End If
            Else
                If cmbTown.Text.Trim <> "" Then
                    strAddress = cmbTown.Text.Trim
                End If
            End If
            If strAddress = "" Then
                strAddress = ""
            Else
                strAddress = "?q=" & strAddress & ",hrvatska"
            End If

            Process.Start(sURL & strAddress)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Wired to Click despite its name. When the label is not blank, it opens a mailto: address
    ''' built from the label text through mod_Main.ExecuteFile.
    ''' </summary>
    Private Sub lblMail_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMail.Click
        Try
            If lblMail.Text.Trim.Length > 0 Then
                Dim sBuilder As New System.Text.StringBuilder
                sBuilder.Append("mailto:" + lblMail.Text)

                Call mod_Main.ExecuteFile(sBuilder.ToString)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Same as lblMail, using the second mail label.
    ''' </summary>
    Private Sub lblMail2_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMail2.Click
        Try
            If lblMail2.Text.Trim.Length > 0 Then
                Dim sBuilder As New System.Text.StringBuilder
                sBuilder.Append("mailto:" + Me.lblMail2.Text)

                Call mod_Main.ExecuteFile(sBuilder.ToString)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub grdRights_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdRights.AfterCellUpdate

    End Sub


    ''' <summary>
    ''' In View mode a click selects the whole row, so cells are not entered. Other modes allow cell
    ''' selection. Band and column headers are hidden, TITLE is laid out wide and left-aligned, and
    ''' VALUE narrow and centred.
    ''' </summary>
    Private Sub grdRights_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdRights.InitializeLayout
        Try
            GridSettingsColors(grdRights, True)
            If m_mode = E_mode.View Then
                grdRights.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            Else
                grdRights.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
            End If

            grdRights.DisplayLayout.Bands(0).HeaderVisible = False
            grdRights.DisplayLayout.Bands(0).ColHeadersVisible = False
            GridSettingsColumns(grdRights, "TITLE", "", 100, , Infragistics.Win.HAlign.Left)
            GridSettingsColumns(grdRights, "VALUE", "", 20, 1, Infragistics.Win.HAlign.Center)
            grdRights.DisplayLayout.Bands(0).ColHeaderLines = 2


        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' The picker changes state only when it returns OK and has an active row. The label gets
    ''' OCP_NAME and m_User.OCUPATION_ID gets OCP_ID, the value ValidateFields requires to be
    ''' non-zero. Cancelling keeps the previous choice.
    ''' </summary>
    Private Sub btnListOcupation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListOcupation.Click
        Try
            Dim dlg As New frm_BASE_OcupationLista(True)
            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                If dlg.grdImputs.ActiveRow IsNot Nothing Then
                    lblOcupation.Text = CStr(GetValue(dlg.grdImputs.ActiveRow, "OCP_NAME"))
                    m_User.OCUPATION_ID = CInt(GetValue(dlg.grdImputs.ActiveRow, "OCP_ID"))
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' The grid's ActiveRow is only used as a "something was chosen" check. The name and ID are
    ''' taken from the dialog's CHOSED_NAME and CHOSED_ID, and that ID is what ValidateFields
    ''' requires to be non-zero.
    ''' </summary>
    Private Sub btnListOrganizationUnits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListOrganizationUnits.Click
        Try
            Dim dlg As New frm_BASE_OrganisationUnitLista(True)
            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                If dlg.grdImputs.ActiveRow IsNot Nothing Then

                    lblOrganizationUnit.Text = dlg.CHOSED_NAME
                    m_User.OrganisationUnitID = dlg.CHOSED_ID
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Requires USR_CAN_VIEW_USER_FINANCIAL_DATA on the logged-in user. Errors from the pay form
    ''' are shown by the inner handler, while the outer handler swallows anything else without a
    ''' message.
    ''' </summary>
    Private Sub btnPay_Click(sender As Object, e As EventArgs) Handles btnPay.Click
        Try
            If Not G_Korisnik_Logged.USR_CAN_VIEW_USER_FINANCIAL_DATA Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!" & vbCrLf & "Obratite se administratoru.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Exit Sub
            End If

            Try
                Dim frm As New frm_BASE_UserPay
                frm.LoadData(m_User)
                frm.ShowDialog()

            Catch ex As Exception
                MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End Try


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens CRM notes filtered to this user by full name and ID, and only when the CRM module is
    ''' licensed. STATUS_ID and INDEX are passed as -1.
    ''' </summary>
    Private Sub btnConrespondation_Click(sender As Object, e As EventArgs) Handles btnConrespondation.Click
        Try
            If G_LicenceStruct.IS_CRM_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim pFilter As New BASE_FILTER
            pFilter.Korisnik = m_User.FIRST_NAME & " " & m_User.LAST_NAME
            pFilter.KorisnikID = m_User.ID
            pFilter.STATUS_ID = -1
            pFilter.INDEX = -1
            Dim pDlg As New frm_CRM_List_Note(pFilter)
            pDlg.ShowDialog()
            pDlg.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Re-applies the font sizing each time the title text changes.
    ''' </summary>
    Private Sub lblTitle_TextChanged(sender As Object, e As EventArgs) Handles lblTitle.TextChanged
        SET_GUI_LABEL_FONT_SIZE(CType(sender, Label))
    End Sub


    Private Sub grdRights_KeyDown(sender As Object, e As KeyEventArgs) Handles grdRights.KeyDown
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Hands m_User to the shared event object. Errors are shown through SHOW_EXCEPTION_MESSAGE.
    ''' </summary>
    Private Sub btnEvidencije_Click(sender As Object, e As EventArgs) Handles btnEvidencije.Click
        Try
            G_BASE_EVENTS.USER_EVIDENCIJE_TRIGER(m_User)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Needs a non-empty document path from m_User. After the document list closes, CheckFiles
    ''' recounts so the button reflects files added or removed in the dialog.
    ''' </summary>
    Private Sub btnDokumenti_Click(sender As Object, e As EventArgs) Handles btnDokumenti.Click
        Try
            Dim sFilePath As String = m_User.GetDocumentPath
            If sFilePath <> "" Then
                Dim pFrm As New frm_Base_DocumentLista(sFilePath, True, True)

                pFrm.ShowDialog()
                CheckFiles()
            Else
                MessageBox.Show("Nije postavljena staza za spremanje dokumenata.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Each call assigns a fresh BackgroundWorker to the WithEvents field, so the Handles clauses
    ''' attach to the new instance. This also avoids calling RunWorkerAsync on a worker that is
    ''' still busy, which throws InvalidOperationException.
    ''' </summary>
    Public Sub CheckFiles()
        Try
            bwFileCount = New BackgroundWorker()
            bwFileCount.RunWorkerAsync()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a worker thread and counts the files in the folder and all its subfolders. An empty
    ''' path, a missing folder or any exception leaves m_FileCount unchanged.
    ''' </summary>
    Private Sub bwFileCount_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwFileCount.DoWork
        Try
            Dim sFilePath As String = m_User.GetDocumentPath
            If sFilePath <> "" Then
                If Directory.Exists(sFilePath) Then
                    m_FileCount = Directory.GetFiles(sFilePath, "*", SearchOption.AllDirectories).Count
                End If


            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Updates the button after counting. Example: 3 files shows a green image and "Dokumenti (3)".
    ''' A count of 0 shows a red image and "Dokumenti ".
    ''' </summary>
    Private Sub bwFileCount_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileCount.RunWorkerCompleted
        Try
            If m_FileCount > 0 Then
                btnDokumenti.Appearance.Image = My.Resources.LGH_GREEN
                btnDokumenti.Text = "Dokumenti (" & m_FileCount.ToString() & ")"

            Else
                btnDokumenti.Appearance.Image = My.Resources.LGH_RED
                btnDokumenti.Text = "Dokumenti "

            End If
        Catch ex As Exception

        End Try
    End Sub



    ''' <summary>
    ''' The PREVOD tab is shown only when G_Postavke_DB.PRO_TYPE_ID equals 2 and hidden for any
    ''' other value.
    ''' </summary>
    Public Sub New()


        ' This call is required by the designer.
        InitializeComponent()
        If G_Postavke_DB.PRO_TYPE_ID = 2 Then
            UltraTabControl1.Tabs("PREVOD").Visible = True
        Else
            UltraTabControl1.Tabs("PREVOD").Visible = False
        End If
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Bulk change of rights: applies only outside View mode, for an admin, once m_FORM_LOADED is
    ''' True. After a Yes confirmation, every row of m_dtPrava gets the checkbox state in VALUE.
    ''' Answering No leaves the rows unchanged while the checkbox keeps its new state.
    ''' </summary>
    Private Sub cbSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSelectAll.CheckedChanged
        Try


            If m_mode <> E_mode.View And G_Korisnik_Logged.IsAdmin And m_FORM_LOADED = True Then
                Dim lblStr As String
                Dim i As Integer

                If cbSelectAll.Checked Then
                    lblStr = "DA"
                Else
                    lblStr = "NE"
                End If
                If MessageBox.Show("želite li sva prava iz liste postaviti na " & lblStr & "?", "UPIT", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    For i = 0 To m_dtPrava.Rows.Count - 1
                        m_dtPrava.Rows(i).Item("VALUE") = cbSelectAll.Checked
                    Next
                End If
            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the item list for user groups with m_User.ID as the last argument, and disposes it
    ''' once it closes.
    ''' </summary>
    Private Sub btnGrupe_Click(sender As Object, e As EventArgs) Handles btnGrupe.Click
        Try
            Dim pfrm As New frm_ITEM_LIST(False, E_ItemType.KORISNIK_GRUPA, True, 600, 0, m_User.ID)
            pfrm.ShowDialog()
            pfrm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
