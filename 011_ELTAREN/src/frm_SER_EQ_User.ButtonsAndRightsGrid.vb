' Handles the buttons, links and rights grid of the user editing form. The handlers work on the
' shared m_User object and read m_mode: mode 2 is view only, edit mode is entered with SetMode(1),
' and in mode 3 cancelling closes the form. Saving validates the fields, copies them into m_User
' with SetUser, then sends m_User through a frm_BASE_DB_Get dialog with action 122 and reloads the
' form from the object it returns. The picker dialogs write their chosen ids into m_User right
' away. Closing the documents dialog starts a background file count that recolours the documents
' button.
Imports DRATATO
Imports DRATATO.mod_GUI
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Language
Imports DRATATO.frm_BASE_ErrorHandler
Imports DRATATO.mod_Global
Imports System.Text
Imports Infragistics.Win
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinDataSource
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_SER_EQ_User
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that the Handles clause in the rights region can bind its
    ''' CheckedChanged event.
    ''' </summary>
    Public WithEvents cbSelectAll As System.Windows.Forms.CheckBox

    Private Sub btnCancel_Click_1(sender As Object, e As EventArgs) Handles btnCancel.Click
        Try
            ' In mode 3 cancel closes the form through the close button's handler. In other modes
            ' it discards edits by reloading the data with RefreshData.
            If m_mode = 3 Then
                btnClose_Click(Nothing, Nothing)
            Else
                RefreshData()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' Nothing is stored unless ValidateFields passes. SetUser has to run first so that
            ' m_User holds the current field values before it goes to the save dialog.
            If ValidateFields() Then

                SetUser()

                Dim objFrm As New DRATATO.frm_BASE_DB_Get
                objFrm.SetAction(122, m_User)
                objFrm.ShowDialog()

                ' On success the form reloads from the object the dialog returns, and
                ' bUserListChanged records that a user was changed. On failure the dialog's own
                ' error text is shown.
                If objFrm.isOK Then
                    LoadData(objFrm.ResObj)

                    bUserListChanged = True

                    ' When the edited user is the logged-in user, both global user references are
                    ' replaced, so the session picks up the new data and rights at once.
                    If G_Korisnik_Logged.ID = m_User.ID Then
                        G_Korisnik_Logged = m_User
                        G_Korisnik_Autentificated = G_Korisnik_Logged
                    End If
                Else
                    MessageBox.Show(objFrm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                objFrm.Dispose()

            End If

        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Try
            ' Edit mode is entered only from view mode 2, and only if the logged-in user passes
            ' CanAdministrateUsers. The rights value starts at 0 and is not read afterwards.
            If m_mode = 2 Then
                Dim objUser As BASE_User = G_Korisnik_Logged
                Dim rights As Integer = 0

                If Not objUser.CanAdministrateUsers(rights) Then
                    Exit Sub
                End If

                SetMode(1)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub lblMail_LinkClicked(sender As Object, e As EventArgs) Handles lblMail.Click
        Try

            ' A blank address is ignored. Otherwise the text is prefixed with mailto: and passed
            ' to ExecuteFile, so the system's mail handler opens it.
            If lblMail.Text.Trim.Length > 0 Then
                Dim sb As New StringBuilder
                sb.Append("mailto:" & lblMail.Text)
                ExecuteFile(sb.ToString)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub lblMail2_LinkClicked(sender As Object, e As EventArgs) Handles lblMail2.Click
        Try

            ' Behaves like the first mail label, but for the second address label.
            If lblMail2.Text.Trim.Length > 0 Then
                Dim sb As New StringBuilder
                sb.Append("mailto:" & lblMail2.Text)
                ExecuteFile(sb.ToString)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub grdRights_CellChange(sender As Object, e As CellEventArgs) Handles grdRights.AfterCellUpdate
    End Sub

    Private Sub grdRights_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdRights.InitializeLayout
        Try

            GridSettingsColors(grdRights, True)

            ' In view mode 2 a click only selects the row, so rights can't be changed. Every other
            ' mode lets the VALUE cell be edited.
            If m_mode = 2 Then
                grdRights.DisplayLayout.Override.CellClickAction = CellClickAction.RowSelect
            Else
                grdRights.DisplayLayout.Override.CellClickAction = CellClickAction.EditAndSelectText
            End If

            ' Both the band header and the column headers are hidden, so only the TITLE text and
            ' the centred VALUE column are visible.
            grdRights.DisplayLayout.Bands(0).HeaderVisible = False
            grdRights.DisplayLayout.Bands(0).ColHeadersVisible = False

            GridSettingsColumns(grdRights, "TITLE", "", 100, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdRights, "VALUE", "", 20, 1, HAlign.Center, Nothing)

            grdRights.DisplayLayout.Bands(0).ColHeaderLines = 2

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnListOcupation_Click(sender As Object, e As EventArgs) Handles btnListOcupation.Click
        Try

            Dim objFrm As New frm_BASE_OcupationLista(True)
            ' Only an OK result changes the label and m_User.OCUPATION_ID. The change stays in
            ' m_User until the user is saved.
            If objFrm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.lblOcupation.Text = objFrm.CHOSED_NAME
                m_User.OCUPATION_ID = objFrm.CHOSED_ID
            End If
            objFrm.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnListOrganizationUnits_Click(sender As Object, e As EventArgs) Handles btnListOrganizationUnits.Click
        Try

            Dim objFrm As New frm_BASE_OrganisationUnitLista(True)
            If objFrm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The picker must return OK and also have an active row in its grid before its
                ' chosen name and id are used.
                If objFrm.grdImputs.ActiveRow IsNot Nothing Then
                    Me.lblOrganizationUnit.Text = objFrm.CHOSED_NAME
                    m_User.OrganisationUnitID = objFrm.CHOSED_ID
                End If
            End If
            objFrm.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnPay_Click(sender As Object, e As EventArgs) Handles btnPay.Click
        Try

            ' Users without the right to view financial data get a message, and the pay form is
            ' never opened.
            If G_Korisnik_Logged.USR_CAN_VIEW_USER_FINANCIAL_DATA = False Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!" & vbNewLine & "Obratite se administratoru.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Errors raised by the pay form are shown by this inner handler. The outer handler
            ' shows nothing.
            Try
                Dim objFrm As New frm_BASE_UserPay
                objFrm.LoadData(m_User)
                objFrm.ShowDialog()
                objFrm.Dispose()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblTitle_TextChanged(sender As Object, e As EventArgs) Handles lblTitle.TextChanged
        ' Recalculates the title label's font size each time its text changes.
        mod_GUI.SET_GUI_LABEL_FONT_SIZE(sender)
    End Sub

    Private Sub btnDokumenti_Click(sender As Object, e As EventArgs) Handles btnDokumenti.Click
        Try

            ' The global base documents path must be set first, or the user gets a message. After
            ' that the user's own path from GetDocumentPath is used, and an empty path does
            ' nothing.
            Dim DocPath As String = mod_Global.G_Postavke_DB.BASE_USERS_DOC_PATH.Trim
            If DocPath <> "" Then
                DocPath = m_User.GetDocumentPath

                If DocPath <> "" Then
                    Dim _FORM As New frm_Base_DocumentLista(DocPath, True, True, False)
                    _FORM.ShowDialog()
                    _FORM.Dispose()

                    ' Once the document list closes, the file count is run again, because files
                    ' may have been added or removed.
                    CheckFiles()
                End If

            Else
                MessageBox.Show("Nije postavljena staza za spremanje dokumenata.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    Public Sub CheckFiles()
        Try

            ' Assigning a new BackgroundWorker to the WithEvents field makes VB move the DoWork
            ' and RunWorkerCompleted handlers to it. Each call therefore counts on a fresh worker.
            Me.bwFileCount = New System.ComponentModel.BackgroundWorker
            Me.bwFileCount.RunWorkerAsync()

        Catch ex As System.Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub bwFileCount_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwFileCount.DoWork
        Try

            ' Runs off the UI thread and leaves its result in m_FileCount for the completion
            ' handler. The count includes files in all subfolders. It is written only when the
            ' path is non-empty and the folder exists, and any error is swallowed.
            Dim DocPath As String = m_User.GetDocumentPath

            If DocPath <> "" Then

                If System.IO.Directory.Exists(DocPath) = True Then
                    m_FileCount = System.IO.Directory.GetFiles(DocPath, "*", System.IO.SearchOption.AllDirectories).Count
                End If
            End If

        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub bwFileCount_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileCount.RunWorkerCompleted
        Try

            ' Runs back on the UI thread. For example, 3 files give the green icon and the text
            ' "Dokumenti (3)", while 0 gives the red icon and no number.
            If m_FileCount > 0 Then
                btnDokumenti.Appearance.Image = My.Resources.LGH_GREEN
                btnDokumenti.Text = "Dokumenti (" & m_FileCount.ToString & ")"
            Else
                btnDokumenti.Appearance.Image = My.Resources.LGH_RED
                btnDokumenti.Text = "Dokumenti "
            End If

        Catch ex As System.Exception
        End Try
    End Sub


#Region "Rights"

    Private Sub cbSelectAll_CheckedChanged(sender As Object, e As EventArgs) Handles cbSelectAll.CheckedChanged
        Try

            ' Acts only outside view mode, only for admins and only after the form has loaded, so
            ' setting the checkbox during loading doesn't raise the question.
            If m_mode <> 2 And G_Korisnik_Logged.IsAdmin And m_FORM_LOADED Then
                Dim iRes As Integer
                Dim sOd As String

                If cbSelectAll.Checked Then
                    sOd = "DA"
                Else
                    sOd = "NE"
                End If

                ' The question names the target state, "DA" when checked and "NE" when not. On
                ' Yes, every row's VALUE in m_dtPrava is set to the checkbox state, and on No
                ' nothing changes.
                iRes = MessageBox.Show("želite li sva prava iz liste postaviti na " & sOd & "?", "UPIT", MessageBoxButtons.YesNo)
                If iRes = vbYes Then
                    For i As Integer = 0 To m_dtPrava.Rows.Count - 1
                        m_dtPrava.Rows.Item(i).Item("VALUE") = cbSelectAll.Checked
                    Next
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region


End Class
