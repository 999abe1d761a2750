' Handlers on the task edit form for list pickers, approval, the task's document folder, copying a
' task as a template and mailing it. Each picker opens a modal dialog and, only when it returns
' OK, writes the chosen ID into m_Task and the chosen name into the matching label. Approve and
' reopen change m_Task, save it with Update, then Refresh and LoadData redraw the form. CheckFiles
' starts a background worker that stores the folder's file count in m_FileCount and then updates
' the Documents button. btnSendMail reads that shared count later, so the count is only as current
' as the last CheckFiles run.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl

Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports System.IO
Imports System.ComponentModel
Imports DRATATO

Imports System.Drawing.Printing
Partial Public Class frm_PROJ_Task2
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' The expense, income, journal and calculator buttons open their form modally and dispose it
    ''' once ShowDialog returns; nothing from the dialog is read back.
    ''' </summary>
    Private Sub btnListRashodi_Click(sender As Object, e As EventArgs) Handles btnListRashodi.Click
        Try
            Dim oFrm As New frm_PROJ_ExpensLista(0, m_Task)
            oFrm.ShowDialog()
            oFrm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListPrihodi_Click(sender As Object, e As EventArgs) Handles btnListPrihodi.Click
        Try
            Dim oFrm As New frm_PROJ_IncomLista(0, m_Task)
            oFrm.ShowDialog()
            oFrm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnOdobri_Click(sender As Object, e As EventArgs) Handles btnOdobri.Click
        Try

            ' Approval runs only when the user answers Yes, and it stamps the current time and the
            ' logged user's ID. If Update throws, the catch shows the message and skips IsChanged,
            ' Refresh and LoadData, but m_Task in memory already holds the new values.
            If MessageBox.Show("Želite li odobriti zadatak?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

                Dim frm As New frm_BASE_DB_Get
                m_Task.ODOBRENO = True
                m_Task.DAT_ODOBRENJA = Now()
                m_Task.KOR_ODOBRIO_ID = G_Korisnik_Logged.ID

                m_Task.Update()

                IsChanged = True
                m_Task.Refresh()
                LoadData(m_Task)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    Private Sub btnOdobriCancel_Click(sender As Object, e As EventArgs) Handles btnOdobriCancel.Click
        Try

            ' Reopening undoes approval: ODOBRENO goes False, the date goes to Nothing and the
            ' approver ID to 0, followed by the same save-and-reload sequence as approval.
            If MessageBox.Show("Želite li ponovo otvoriti zadatak?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

                Dim frm As New frm_BASE_DB_Get
                m_Task.ODOBRENO = False
                m_Task.DAT_ODOBRENJA = Nothing
                m_Task.KOR_ODOBRIO_ID = 0

                m_Task.Update()
                IsChanged = True
                m_Task.Refresh()
                LoadData(m_Task)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btn_KorList_Click(sender As Object, e As EventArgs) Handles btn_KorisnikList.Click
        Try
            Dim oDate As Date
            ' The planned end date is passed to the user load picker; when the control is empty or
            ' DBNull, the current time is used instead.
            If dtDatePlanedEnd.Value Is Nothing Or DBNull.Value.Equals(dtDatePlanedEnd.Value) Then
                oDate = Now
            Else
                oDate = dtDatePlanedEnd.Value
            End If


            Dim oFrm As New frm_PROJ_USER_LOADS(True, oDate)

            ' Only an OK result copies the chosen user's ID and name; on Cancel the current
            ' assignee stays as it is.
            If oFrm.ShowDialog() = DialogResult.OK Then
                m_Task.KOR_DOD_ID = oFrm.CHOSED_ID
                m_Task.KOR_DOD_NAZIV = oFrm.CHOSED_NAME

                lbl_KorDodjeljen.Text = m_Task.KOR_DOD_NAZIV
            End If

            oFrm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lbl_KorDodjeljen_MouseClick(sender As Object, e As MouseEventArgs) Handles lbl_KorDodjeljen.MouseClick
        ' Only a left click opens the user detail; other buttons, such as the right click that
        ' opens the context menu, fall through.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call ShowUserDetail(m_Task.KOR_DOD_ID)
        End If
    End Sub

    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem.Click
        Try
            Dim item As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim owner As ContextMenuStrip = CType(item.Owner, ContextMenuStrip)
            ' Copies the text of whichever control opened the context menu. With False, the data
            ' is not kept on the clipboard after the application exits. Any error is ignored
            ' without a message.
            Clipboard.SetDataObject(owner.SourceControl.Text, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PonistiToolStripMenuItem.Click
        ' Nothing is cleared when m_mode is 2. Otherwise the label that opened the menu has its ID
        ' in m_Task reset to 0 and its text blanked, and any other source control is left as it
        ' is.
        If m_mode <> 2 Then
            Dim item As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim owner As ContextMenuStrip = CType(item.Owner, ContextMenuStrip)
            If owner.SourceControl.Equals(lbl_KorDodjeljen) Then
                m_Task.KOR_DOD_ID = 0
                lbl_KorDodjeljen.Text = ""
            ElseIf owner.SourceControl.Equals(lblLangFrom) Then
                m_Task.LIST_ITEM_IN_ID = 0
                lblLangFrom.Text = ""
            ElseIf owner.SourceControl.Equals(lblLangTo) Then
                m_Task.LIST_ITEM_OUT_ID = 0
                lblLangTo.Text = ""
            ElseIf owner.SourceControl.Equals(lblTip) Then
                m_Task.TASK_TIP_ID = 0
                lblTip.Text = ""
            ElseIf owner.SourceControl.Equals(lbl_KorDodjeljen) Then
                m_Task.KOR_DOD_ID = 0
                lbl_KorDodjeljen.Text = ""
            End If
        End If
    End Sub


    ''' <summary>
    ''' Has no Handles clause, so it runs only for controls attached with AddHandler, and it uses
    ''' sender late-bound. Blank text is left untouched. If GetDouble yields 1234.5, the text
    ''' becomes 1,234.50 under a culture with comma grouping. Non-numeric text is cleared, a message
    ''' is shown, and focus returns to the control.
    ''' </summary>
    Private Sub txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If Not sender.Text.Trim = "" Then
                If IsNumeric(sender.Text) Then
                    sender.Text = GetDouble(sender.Text.Trim).ToString("#,##0.00")
                Else
                    sender.Text = ""
                    MessageBox.Show("Vrijednost mora biti numerička!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    sender.Focus()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


    Private Sub btnListJournalItems_Click(sender As Object, e As EventArgs) Handles btnListJournalItems.Click
        Try
            Dim ofrm As New frm_PROJ_TaskJournalItems(m_Task)
            ofrm.ShowDialog()
            ofrm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblProject_Click(sender As Object, e As EventArgs) Handles lblProject.Click
        Try
            ' Only a positive PROJ_ID opens the project detail, and errors are ignored.
            If m_Task.PROJ_ID > 0 Then
                ShowProjectDetail(m_Task.PROJ_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnListStatus_Click(sender As Object, e As EventArgs) Handles btnListStatus.Click
        Try

            ' The status, type and language pickers all pass True and 27 and differ only in the
            ' last argument.
            Dim oFrm As New frm_ITEM_LIST(True, 27, , , 2)
            If oFrm.ShowDialog = DialogResult.OK Then
                lblStatus.Text = oFrm.CHOSED_NAME
                m_Task.STATUS_ID = oFrm.CHOSED_ID
                ' Picking a final status also sets the finished date to now and the done
                ' percentage to 100. A non-final status leaves both unchanged.
                m_Task.STATUS_IS_FINAL = oFrm.CHOSED_IS_FINAL
                If oFrm.CHOSED_IS_FINAL Then
                    dtDateFinished.Value = Now()
                    numDonePercentage.Value = 100
                End If
            End If
            oFrm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDokument_Click(sender As Object, e As EventArgs) Handles btnDokumenti.Click
        Try
            ' A configured root path is required. If GetDocumentPath returns an empty string,
            ' nothing opens. After the document list closes, CheckFiles recounts so the button
            ' reflects files that were added or removed.
            If G_Postavke_DB.PROJ_DOCUMENT_PATH.Trim <> "" Then
                Dim oPath As String = m_Task.GetDocumentPath()
                If oPath <> "" Then
                    Dim ofrm As New Global.DRATATO.frm_Base_DocumentLista(oPath)
                    ofrm.ShowDialog()
                    ofrm.Dispose()
                    Call CheckFiles()
                End If
            Else
                Dim result As DialogResult = MessageBox.Show("Nije postavljena staza za spremanje projekata.    " & vbNewLine & "Želite li otvoriti formu za administraciju?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If result = DialogResult.Yes Then
                    ' When no root path is set, the administration form can be opened, and
                    ' RefreshData is called before it is shown.
                    Dim frm As New frm_Admin_SYSTEM_PROJEKTI
                    frm.RefreshData()
                    frm.ShowDialog()
                    frm.Dispose()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub CheckFiles()
        ' Assigning a new instance to the WithEvents field attaches the DoWork and
        ' RunWorkerCompleted handlers to it. RunWorkerAsync returns at once, so the count arrives
        ' later.
        Try
            bwFileCount = New BackgroundWorker
            bwFileCount.RunWorkerAsync()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub bwFileCount_DoWork(sender As Object, e As DoWorkEventArgs) Handles bwFileCount.DoWork
        ' Runs on a worker thread and counts files in the folder and all subfolders, so 3
        ' top-level files plus 2 in a subfolder give 5. If the path is unset or missing, or an
        ' error occurs, m_FileCount keeps its previous value.
        Try
            If G_Postavke_DB.PROJ_DOCUMENT_PATH.Trim <> "" Then
                Dim oPath As String = m_Task.GetDocumentPath()

                If Directory.Exists(oPath) Then
                    m_FileCount = Directory.GetFiles(oPath, "*", SearchOption.AllDirectories).Count
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub bwFileCount_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles bwFileCount.RunWorkerCompleted
        Try
            ' Runs after DoWork finishes. A positive count shows the green image and, for example,
            ' "Dokumenti (5)"; otherwise it shows the red image and no count.
            If m_FileCount > 0 Then
                btnDokumenti.Appearance.Image = My.Resources.LGH_GREEN
                btnDokumenti.Text = "Dokumenti (" & m_FileCount.ToString & ")"
            Else
                btnDokumenti.Appearance.Image = My.Resources.LGH_RED
                btnDokumenti.Text = "Dokumenti "
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblPlanedHours_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub statPlanUnits_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnListLangFrom_Click(sender As Object, e As EventArgs) Handles btnListLangFrom.Click
        Try
            ' The language-from and language-to pickers use identical arguments; they differ only
            ' in whether the ID goes to LIST_ITEM_IN_ID or LIST_ITEM_OUT_ID.
            Dim oFrm As New frm_ITEM_LIST(True, 27, , , 4)

            If oFrm.ShowDialog = DialogResult.OK Then
                lblLangFrom.Text = oFrm.CHOSED_NAME
                m_Task.LIST_ITEM_IN_ID = oFrm.CHOSED_ID
            End If
            oFrm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListLangTo_Click(sender As Object, e As EventArgs) Handles btnListLangTo.Click
        Try

            Dim oFrm As New frm_ITEM_LIST(True, 27, , , 4)
            If oFrm.ShowDialog = DialogResult.OK Then

                lblLangTo.Text = oFrm.CHOSED_NAME
                m_Task.LIST_ITEM_OUT_ID = oFrm.CHOSED_ID
            End If
            oFrm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub bznListTip_Click(sender As Object, e As EventArgs) Handles btnListTip.Click
        Try
            Dim oFrm As New frm_ITEM_LIST(True, 27, , , 3)

            If oFrm.ShowDialog = DialogResult.OK Then
                lblTip.Text = oFrm.CHOSED_NAME
                m_Task.TASK_TIP_ID = oFrm.CHOSED_ID
            End If

            oFrm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnCoppy_Click(sender As Object, e As EventArgs) Handles btnCoppy.Click
        Try
            ' Copying is refused while SYS_YEAR_CLOSED is set; otherwise the current task is used
            ' as the template.
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Call LoadTemplateTask(m_Task)

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub LoadTemplateTask(ByVal oImput As PROJ_Task)
        Try
            ' SetMode(3) runs first, then dates, project, status and language labels and their IDs
            ' are copied from the input. The type and assignee labels are blanked, delivered cards
            ' are set to 0, and focus moves to the type picker. When called from btnCoppy, the
            ' input is m_Task itself.
            SetMode(3)
            dtDatePlanedEnd.Value = oImput.DATE_PLANED_END
            dtDatePlanedStart.Value = oImput.DATE_PLANED_START
            lblProject.Text = oImput.PROJ_LABEL
            lblStatus.Text = oImput.STATUS_NAZIV
            lblLangFrom.Text = oImput.LIST_OBLECT_IN_NAZIV
            lblLangTo.Text = oImput.LIST_OBLECT_OUT_NAZIV
            lblTip.Text = ""
            lbl_KorDodjeljen.Text = ""

            m_Task.PROJ_ID = oImput.PROJ_ID
            m_Task.PROJ_TYPE_ID = oImput.PROJ_TYPE_ID
            m_Task.LIST_ITEM_IN_ID = oImput.LIST_ITEM_IN_ID
            m_Task.LIST_ITEM_OUT_ID = oImput.LIST_ITEM_OUT_ID
            m_Task.STATUS_ID = oImput.STATUS_ID

            neKarticePlaned.Value = oImput.COUNT_ASSESSMENT
            neKarticeDelivered.Value = 0

            btnListTip.Focus()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    Public Sub AddKorisnikLogedToTaskData()
        Try
            ' The column is added once and filled with the logged user's name in row 0. Later
            ' calls find the column and leave its value alone. With no rows, Rows(0) throws and
            ' the error is ignored, leaving the column empty.
            If Not m_Task.DT_TASK_DATA.Columns.Contains("KORISNIK_LOGGED") Then
                m_Task.DT_TASK_DATA.Columns.Add("KORISNIK_LOGGED")
                m_Task.DT_TASK_DATA.Rows(0).Item("KORISNIK_LOGGED") = G_Korisnik_Logged.NAZIV
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSendMail_Click(sender As Object, e As EventArgs) Handles btnSendMail.Click
        Try
            Dim rep As New LocalReport
            Dim ofrm As New frm_Report

            ' Runs before SetBookmarks so the table passed to it carries the KORISNIK_LOGGED
            ' column.
            Call AddKorisnikLogedToTaskData()

            Dim txt As String
            Dim subj As String = SetControlStatic("Zadatak ", "PROJ_TASK_MAIL_SUBJECT")
            Dim body As String = SetControlStatic("", "PROJ_TASK_MAIL_BODY")
            ' The "*!*" marker in the stored body text becomes a line break. If the body is still
            ' empty after bookmarks are set, the task's text summary is used instead.
            body = body.Replace("*!*", vbCrLf)


            body = SetBookmarks(body, m_Task.DT_TASK_DATA)
            subj = SetBookmarks(subj, m_Task.DT_TASK_DATA)

            If body = "" Then
                body = m_Task.GetTaskTxtData
            End If


            Dim oMapi As New BASE_MAPI

            ' The attachment picker opens only when the last background count was nonzero, and it
            ' starts in the task's document folder. The loop bound comes from SafeFileNames, but
            ' the full paths are read from FileNames. Each path has its backslashes doubled before
            ' AddAttachment, so C:\a\b.pdf becomes C:\\a\\b.pdf. If the dialog is cancelled, no
            ' files are selected and nothing is attached.
            If m_FileCount = 0 Then

            Else
                If G_Postavke_DB.PROJ_DOCUMENT_PATH.Trim <> "" Then
                    Dim oPath As String = m_Task.GetDocumentPath()
                    If oPath <> "" Then

                        OFD.CheckFileExists = True
                        OFD.Title = "Odaberite datoteke za unos!"
                        OFD.Multiselect = True
                        OFD.Filter = ""

                        OFD.FileName = ""
                        OFD.InitialDirectory = oPath

                        OFD.ShowDialog()
                        Dim i As Integer

                        For i = 0 To OFD.SafeFileNames.Length - 1
                            txt = OFD.FileNames(i)
                            If txt <> "" Then
                                txt = txt.Replace("\", "\\")
                                oMapi.AddAttachment(txt)
                            End If
                        Next
                    End If
                End If
            End If

            ' The recipient is the task's responsible person's mail address, and then the subject
            ' and body are passed to SendMailPopup.
            oMapi.AddRecipientTo(m_Task.GetOdgovornaOsobaMail)
            oMapi.SendMailPopup(subj, body)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub txtDetailToText_Click(sender As Object, e As EventArgs) Handles txtDetailToText.Click
        Dim txt As String = ""
        Try
            ' The text is fetched in its own Try, so a failure still opens the editor, just with
            ' empty text.
            txt = m_Task.GetTaskTxtData
        Catch ex As Exception

        End Try

        Dim ofrm As New Global.DRATATO.frm_HELP_EditTxt_ORIG(txt, True)
        ofrm.ShowDialog()
        ofrm.Dispose()
    End Sub



    Private Sub btnKalkulatorKartica_Click(sender As Object, e As EventArgs) Handles btnKalkulatorKartica.Click
        Try
            ' The calculator opens without any task data, and errors are ignored.
            Dim oFrm As New frm_PROJ_Calculator_KARTICE
            oFrm.ShowDialog()
            oFrm.Dispose()

        Catch ex As Exception

        End Try
    End Sub

End Class
