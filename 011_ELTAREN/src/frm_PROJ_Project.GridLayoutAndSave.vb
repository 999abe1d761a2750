' Sets up the project form's task grid, checks and copies the editor fields into m_Project, and
' handles the form's buttons. Saving runs ValidateFields, then SetData, then Insert or Update
' depending on m_mode, and finally reloads the form through LoadData. A newly inserted project
' that carries a NOTE_ID can also pull that note's files into the project document folder and
' change the note's status. The methods share m_Project, m_mode, ISChanged and the global
' G_Postavke_DB settings, whose PRO_TYPE_ID selects one of two grid column layouts. Most methods
' catch exceptions and show the message through SHOW_EXCEPTION_MESSAGE instead of passing them on.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports System.Data.SqlClient
Imports System.IO
Imports System.ComponentModel
Imports DRATATO

Partial Public Class frm_PROJ_Project
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies the shared colour settings first, then the header, selector and filter-row options.
    ''' It then adds the status image column and the footer sums and finishes with per-column
    ''' captions, widths and positions. The Exists checks stop repeated calls from adding the image
    ''' column or a summary a second time.
    ''' </summary>
    Public Sub SetGridAppearence()

        Try


            GridSettingsColors(Me.grdItems, True)

            Me.grdItems.DisplayLayout.Bands(0).Override.WrapHeaderText = DefaultableBoolean.True
            ' Set RowSelectorHeaderStyle To 'ColumnChooserButtonRowSelector

            Me.grdItems.DisplayLayout.Override.RowSelectorHeaderStyle = RowSelectorHeaderStyle.ColumnChooserButton
            Me.grdItems.DisplayLayout.Override.RowSelectors = DefaultableBoolean.True
            Me.grdItems.DisplayLayout.Override.SelectTypeRow = SelectType.Single

            Me.grdItems.DisplayLayout.Override.FilterRowSpacingAfter = 10
            Me.grdItems.DisplayLayout.Override.FilterRowSpacingBefore = 10


            ' When the data source has no StatusIco column, an unbound Bitmap column is added. If
            ' the column is already there it may have been hidden, so it is made visible again. In
            ' both cases it is then pinned to position 0, which is why the layouts below number
            ' from 1.
            If Not Me.grdItems.DisplayLayout.Bands(0).Columns.Exists("StatusIco") Then
                Me.grdItems.DisplayLayout.Bands(0).Columns.Add("StatusIco")
                Me.grdItems.DisplayLayout.Bands(0).Columns("StatusIco").DataType = GetType(Bitmap)
            Else
                Me.grdItems.DisplayLayout.Bands(0).Columns("StatusIco").Hidden = False
            End If

            Me.grdItems.DisplayLayout.Bands(0).Columns("StatusIco").CellAppearance.ImageHAlign = HAlign.Center
            Me.grdItems.DisplayLayout.Bands(0).Columns("StatusIco").Width = 30
            Me.grdItems.DisplayLayout.Bands(0).Columns("StatusIco").Header.Caption = "-"
            Me.grdItems.DisplayLayout.Bands(0).Columns("StatusIco").Header.VisiblePosition = 0
            Me.grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = DefaultableBoolean.False
            Me.grdItems.DisplayLayout.Override.SummaryDisplayArea = SummaryDisplayAreas.BottomFixed


            ' The three sum blocks differ only in the column name. Each adds a bottom-fixed Sum
            ' summary only when the column is present and has no summary yet. Columns.Item would
            ' fail on a missing column, and Summaries.Add needs a key that is not already taken.
            Dim sumColName As String = ""
            sumColName = "PT_COUNT_ASSESSMENT"
            If Not Me.grdItems.DisplayLayout.Bands(0).Summaries.Exists(sumColName) And Me.grdItems.DisplayLayout.Bands(0).Columns.Exists(sumColName) Then
                Me.grdItems.DisplayLayout.Bands(0).Summaries.Add(sumColName, SummaryType.Sum, Me.grdItems.DisplayLayout.Bands(0).Columns.Item(sumColName), SummaryPosition.UseSummaryPositionColumn)
                ' The format gives grouping and two decimals. For example, 1234.5 shows as "
                ' 1,234.50" under a culture that groups with commas and uses a point for decimals.
                Me.grdItems.DisplayLayout.Bands(0).Summaries(sumColName).DisplayFormat = " {0:#,##0.00}"
                Me.grdItems.DisplayLayout.Bands(0).Summaries(sumColName).Appearance.FontData.Bold = DefaultableBoolean.True
                Me.grdItems.DisplayLayout.Bands(0).Summaries(sumColName).Appearance.TextHAlign = HAlign.Right
            End If

            sumColName = "PT_COUNT_DONE"
            If Not Me.grdItems.DisplayLayout.Bands(0).Summaries.Exists(sumColName) And Me.grdItems.DisplayLayout.Bands(0).Columns.Exists(sumColName) Then
                Me.grdItems.DisplayLayout.Bands(0).Summaries.Add(sumColName, SummaryType.Sum, Me.grdItems.DisplayLayout.Bands(0).Columns.Item(sumColName), SummaryPosition.UseSummaryPositionColumn)
                Me.grdItems.DisplayLayout.Bands(0).Summaries(sumColName).DisplayFormat = " {0:#,##0.00}"
                Me.grdItems.DisplayLayout.Bands(0).Summaries(sumColName).Appearance.FontData.Bold = DefaultableBoolean.True
                Me.grdItems.DisplayLayout.Bands(0).Summaries(sumColName).Appearance.TextHAlign = HAlign.Right
            End If

            sumColName = "PT_COUNT_FACTURED"
            If Not Me.grdItems.DisplayLayout.Bands(0).Summaries.Exists(sumColName) And Me.grdItems.DisplayLayout.Bands(0).Columns.Exists(sumColName) Then
                Me.grdItems.DisplayLayout.Bands(0).Summaries.Add(sumColName, SummaryType.Sum, Me.grdItems.DisplayLayout.Bands(0).Columns.Item(sumColName), SummaryPosition.UseSummaryPositionColumn)
                Me.grdItems.DisplayLayout.Bands(0).Summaries(sumColName).DisplayFormat = " {0:#,##0.00}"
                Me.grdItems.DisplayLayout.Bands(0).Summaries(sumColName).Appearance.FontData.Bold = DefaultableBoolean.True
                Me.grdItems.DisplayLayout.Bands(0).Summaries(sumColName).Appearance.TextHAlign = HAlign.Right
            End If


            ' The layout depends on the project type. Type 2 also configures PT_COUNT_FACTURED at
            ' position 18 and moves PT_DESCRIPTION to 19, and several trailing flags differ
            ' between the two branches. Any other PRO_TYPE_ID leaves the columns with their
            ' default settings.
            If G_Postavke_DB.PRO_TYPE_ID = 1 Then
                GridSettingsColumns(Me.grdItems, "PT_NAZIV", "Zadatak", 150, 1, HAlign.Left, Nothing)
                GridSettingsColumns(Me.grdItems, "UserAsign", "Odgovorna osoba", 80, 2, HAlign.Left, Nothing)
                GridSettingsColumns(Me.grdItems, "TASK_TIP", "Tip", 150, 3, HAlign.Left, Nothing, False, False, Nothing, True)
                GridSettingsColumns(Me.grdItems, "LIST_OBLECT_IN_NAZIV", "Izvorni jezik", 150, 4, HAlign.Left, Nothing, False, False, Nothing, True)
                GridSettingsColumns(Me.grdItems, "LIST_OBLECT_OUT_NAZIV", "Ciljani jezik", 150, 5, HAlign.Left, Nothing, False, False, Nothing, True)
                GridSettingsColumns(Me.grdItems, "STATUS_NAZIV", "Status", 150, 6, HAlign.Left, Nothing)
                GridSettingsColumns(Me.grdItems, "PT_DATE_START", "Početak", 80, 7, HAlign.Left, "dd.MM.yyyy", False, True)
                GridSettingsColumns(Me.grdItems, "PT_DATE_END", "Rok završetka", 100, 8, HAlign.Left, "dd.MM.yyyy. HH:mm", False, True)
                GridSettingsColumns(Me.grdItems, "PT_IS_CONFIRMED", "Potvrđen", 120, 9, HAlign.Left, Nothing)
                GridSettingsColumns(Me.grdItems, "PT_PERCENTAGE", "Dovršrno", 50, 10, HAlign.Left, Nothing, False, False)
                GridSettingsColumns(Me.grdItems, "PT_DATE_FINISHED", "Datum završetka", 60, 11, HAlign.Left, "dd.MM.yyyy", False, False)
                ' The last argument follows the PRO_IS_ODOBRENJE_ACTIVE setting inverted, so this
                ' column's treatment changes with that setting in both layouts.
                GridSettingsColumns(Me.grdItems, "PT_DATE_ODOBRENJA", "Datum odobrenja", 60, 12, HAlign.Left, "dd.MM.yyyy", False, False, Nothing, Not G_Postavke_DB.PRO_IS_ODOBRENJE_ACTIVE)
                GridSettingsColumns(Me.grdItems, "PF_NAZIV", "Faza", 60, 13, HAlign.Left, Nothing, False, False)
                GridSettingsColumns(Me.grdItems, "PT_PLANED_INCOME", "Planirani prihodi", 80, 14, HAlign.Right, "#,##0.00", True)
                GridSettingsColumns(Me.grdItems, "PT_PLANED_BUDGET", "Planirani rashodi", 80, 15, HAlign.Right, "#,##0.00", True)
                GridSettingsColumns(Me.grdItems, "PT_COUNT_ASSESSMENT", "Planirano kartica", 80, 16, HAlign.Right, "#,##0.00", True, False, Nothing, True)
                GridSettingsColumns(Me.grdItems, "PT_COUNT_DONE", "Odrađeno kartica", 80, 17, HAlign.Right, "#,##0.00", True, False, Nothing, True)
                GridSettingsColumns(Me.grdItems, "PT_DESCRIPTION", "Opis", 150, 18, HAlign.Left, Nothing, False, False)
            ElseIf G_Postavke_DB.PRO_TYPE_ID = 2 Then
                GridSettingsColumns(Me.grdItems, "PT_NAZIV", "Zadatak", 150, 1, HAlign.Left, Nothing, False, False, Nothing, True)
                GridSettingsColumns(Me.grdItems, "UserAsign", "Prevoditelj", 80, 2, HAlign.Left, Nothing)
                GridSettingsColumns(Me.grdItems, "TASK_TIP", "Tip", 150, 3, HAlign.Left, Nothing, False, True)
                GridSettingsColumns(Me.grdItems, "LIST_OBLECT_IN_NAZIV", "Izvorni jezik", 150, 4, HAlign.Left, Nothing, False, True)
                GridSettingsColumns(Me.grdItems, "LIST_OBLECT_OUT_NAZIV", "Ciljani jezik", 150, 5, HAlign.Left, Nothing, False, True)
                GridSettingsColumns(Me.grdItems, "STATUS_NAZIV", "Status", 150, 6, HAlign.Left, Nothing)
                GridSettingsColumns(Me.grdItems, "PT_DATE_START", "Početak", 80, 7, HAlign.Left, "dd.MM.yyyy", False, True)
                GridSettingsColumns(Me.grdItems, "PT_DATE_END", "Rok završetka", 100, 8, HAlign.Left, "dd.MM.yyyy. HH:mm", False, True)
                GridSettingsColumns(Me.grdItems, "PT_IS_CONFIRMED", "Potvrđen", 120, 9, HAlign.Left, Nothing)
                GridSettingsColumns(Me.grdItems, "PT_PERCENTAGE", "Dovršrno", 50, 10, HAlign.Left, Nothing, False, False)
                GridSettingsColumns(Me.grdItems, "PT_DATE_FINISHED", "Datum završetka", 60, 11, HAlign.Left, "dd.MM.yyyy", False, False)
                GridSettingsColumns(Me.grdItems, "PT_DATE_ODOBRENJA", "Datum odobrenja", 60, 12, HAlign.Left, "dd.MM.yyyy", False, False, Nothing, Not G_Postavke_DB.PRO_IS_ODOBRENJE_ACTIVE)
                GridSettingsColumns(Me.grdItems, "PF_NAZIV", "Faza", 60, 13, HAlign.Left, Nothing, False, False, Nothing, True)
                GridSettingsColumns(Me.grdItems, "PT_PLANED_INCOME", "Planirani prihodi", 80, 14, HAlign.Right, "#,##0.00", True, False, Nothing, True)
                GridSettingsColumns(Me.grdItems, "PT_PLANED_BUDGET", "Planirani rashodi", 80, 15, HAlign.Right, "#,##0.00", True, False, Nothing, True)
                GridSettingsColumns(Me.grdItems, "PT_COUNT_ASSESSMENT", "Planirano kartica", 80, 16, HAlign.Right, "#,##0.00", False, True)
                GridSettingsColumns(Me.grdItems, "PT_COUNT_DONE", "Odrađeno kartica", 80, 17, HAlign.Right, "#,##0.00", False, True)
                GridSettingsColumns(Me.grdItems, "PT_COUNT_FACTURED", "Obračunato klijentu", 80, 18, HAlign.Right, "#,##0.00", False, True)
                GridSettingsColumns(Me.grdItems, "PT_DESCRIPTION", "Opis", 150, 19, HAlign.Left, Nothing, False, True)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in order and only the first failure is reported. The name is required only for
    ''' project type 1. A contact or a company is required, and this check fails only when
    ''' COMPANY_ID is 0 and CONTACT_ID is Guid.Empty. The start must not be later than the end. On
    ''' failure, focus moves to the matching control before the message is shown. Any exception also
    ''' yields False.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Dim isValid As Boolean = True
        Try
            Dim msg As String = ""
            If Me.txtName.Text = "" And G_Postavke_DB.PRO_TYPE_ID = 1 Then '' Ime projekta u stvaranju prevoditeljske agencije ne mora biti definisano
                msg = "Unesite ime projekta!"
                Me.txtName.Focus()
                isValid = False
            ElseIf Me.m_Project.COMPANY_ID = 0 And Me.m_Project.CONTACT_ID.Equals(Guid.Empty) Then
                msg = "Odaberite kontakt osobu ili firmu!"
                Me.btnListContacts.Focus()
                isValid = False
            ElseIf DateToMinHour(Me.dtStart.Value) > Me.dtEnd.Value Then
                msg = "Kraj projekta ne može biti veći od početka!"
                Me.dtStart.Focus()
                isValid = False
            End If

            If Not isValid Then
                MessageBox.Show(msg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Queues an Enter keystroke, which goes to whichever control is active once the
                ' message box closes.
                SendKeys.Send("{ENTER}")
            End If
        Catch ex As Exception
            isValid = False
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

        Return isValid
    End Function

    ''' <summary>
    ''' Copies the editor values into m_Project without checking them. In the save path it therefore
    ''' runs only after ValidateFields has returned True. Nothing is written to the database here;
    ''' Insert or Update does that afterwards.
    ''' </summary>
    Public Sub SetData()
        Try
            Me.m_Project.Description = Me.txtDescription.Text
            Me.m_Project.Title = Me.txtName.Text
            Me.m_Project.APOSTILLE = Me.txtAPOSTILLE.Text
            Me.m_Project.COPY_NUM = Me.txtNumCopy.Text

            Me.m_Project.DEL_EMAIL = Me.cbEmail.Checked
            Me.m_Project.DEL_MAIL = Me.cbMail.Checked
            Me.m_Project.DEL_PERSONAL = Me.cbPouzece.Checked
            Me.m_Project.DEL_OFFICE = Me.cbUred.Checked
            Me.m_Project.DEL_COURIER = Me.cbKurir.Checked


            Me.m_Project.PRYORITY = Me.cbHitno.Checked

            ' The date editors' Value can hold DBNull. In that case Nothing is stored in the
            ' project instead of DBNull.
            If Me.dtEnd.Value.Equals(DBNull.Value) Then
                Me.m_Project.Date_End = Nothing
            Else
                Me.m_Project.Date_End = Me.dtEnd.Value
            End If

            If Me.dtStart.Value.Equals(DBNull.Value) Then
                Me.m_Project.Date_Start = Nothing
            Else
                Me.m_Project.Date_Start = Me.dtStart.Value
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Counts only rows that pass the active filter and are not group-by header rows. For example,
    ''' with 10 data rows and 3 filtered out, the caption ends with 7.
    ''' </summary>
    Public Sub SetCaptation()
        Me.grdItems.Text = "Broj stavki u listi: " & Me.grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
    End Sub

    ''' <summary>
    ''' m_mode 3 takes the insert path and every other mode updates the existing record. ISChanged
    ''' is raised after either path so the caller can see that something was saved.
    ''' LoadData(m_Project) then refreshes the form from the saved object.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            If ValidateFields() Then
                SetData()
                If m_mode = 3 Then
                    m_Project.Insert()
                    ' The note-related steps run only right after an insert and only when the
                    ' project is linked to a note. Later updates of the same project do not prompt
                    ' again. The status change also needs a configured status ID greater than 0.
                    If Not m_Project.NOTE_ID.Equals(Guid.Empty) Then
                        Call AskToCoppyFilesFromUpiti()
                        If G_Postavke_DB.CRM_STATUS_ID_UPIT_AFTER_PROJECT_CREATED > 0 Then UpdateUpitStatus()
                    End If
                Else
                    m_Project.Update()
                End If

                ISChanged = True
                LoadData(m_Project)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the linked note to the status configured in CRM_STATUS_ID_UPIT_AFTER_PROJECT_CREATED.
    ''' Exceptions are caught and not shown, so the save that has already finished is not
    ''' interrupted.
    ''' </summary>
    Sub UpdateUpitStatus()
        Try
            Dim DALCRM As New DAL_DB_CRM(G_ConString)
            DALCRM.CRM_NOTE_NOTESTATUS_UpdateByNoteID(m_Project.NOTE_ID, G_Postavke_DB.CRM_STATUS_ID_UPIT_AFTER_PROJECT_CREATED)
        Catch ex As Exception

        End Try
    End Sub

    Sub AskToCoppyFilesFromUpiti()

        Try

            ' Both base folders must be configured with non-blank paths. Otherwise the method does
            ' nothing.
            If Not G_Postavke_DB.CRM_NOTE_PATH.Trim() = "" And Not G_Postavke_DB.PROJ_DOCUMENT_PATH.Trim() = "" Then


                Dim CountFiles As Integer = 0
                Dim sNotePath As String
                Dim sProjDocumentPath As String
                ' The note folder is CRM_NOTE_PATH plus "/" plus the note's GUID. The target
                ' folder comes from the project itself.
                sNotePath = G_Postavke_DB.CRM_NOTE_PATH & "/" & m_Project.NOTE_ID.ToString()
                sProjDocumentPath = m_Project.GetDocumentPath()


                If Directory.Exists(sNotePath) Then
                    ' Files are counted recursively, including subfolders. If the note folder does
                    ' not exist, the count stays 0.
                    CountFiles = Directory.GetFiles(sNotePath, "*", SearchOption.AllDirectories).Count()
                End If


                ' When there are no files to copy, the method returns without asking the user
                ' anything.
                If CountFiles = 0 Then Exit Sub

                If MessageBox.Show("Želite li dokumente iz upita kopirati u projektne dokumente?", "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Dim sFileSource As String
                    Dim sFileDest As String

                    ' A file that fails to copy is reported and the loop goes on with the next one.
                    ' Any other exception ends the loop and is shown to the user.
                    For Each sFileSource In Directory.GetFiles(sNotePath, "*", SearchOption.AllDirectories)
                        ' The destination is built by swapping the note folder prefix for the
                        ' project document path, which keeps the subfolder structure. For example,
                        ' if CRM_NOTE_PATH is "C:\N", the source "C:\N/<guid>\a\b.pdf" becomes
                        ' "<project path>\a\b.pdf".
                        sFileDest = sFileSource.Replace(sNotePath, sProjDocumentPath)
                        Dim tCopy As ResultStruct = CopyFile(sFileSource, sFileDest)
                        ' CopyFile signals success with iCodeID 1. Any other code has its message
                        ' shown for that file.
                        If tCopy.iCodeID <> 1 Then SHOW_EXCEPTION_MESSAGE(tCopy.sMessage)
                    Next
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only the user assigned to the project or an administrator can switch the form into edit mode
    ''' through SetMode(1). Everyone else gets an information message and the mode stays unchanged.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEdit.Click
        If Not (G_Korisnik_Logged.ID.Equals(Me.m_Project.UserAssignedID) Or G_Korisnik_Logged.IsAdmin) Then
            MessageBox.Show("Opcija dozvoljena samo odgovornom korisniku ili administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            SetMode(1)
        End If
    End Sub

    ''' <summary>
    ''' Opens the user picker as a modal dialog. The assigned user changes only when the dialog
    ''' returns OK and the chosen ID is greater than 0. The name, the label and the ID are then
    ''' updated together so they stay consistent.
    ''' </summary>
    Private Sub btnListUsers_Click(sender As Object, e As EventArgs) Handles btnListUsers.Click
        Try
            Dim frm As New frm_BASE_UserList_1(True, True, False)
            Dim rez As DialogResult = frm.ShowDialog()
            If rez = Windows.Forms.DialogResult.OK Then
                If (frm.CHOSED_USER_ID > 0) Then
                    Me.m_Project.UserAssigned = frm.CHOSED_USER
                    Me.lblUserAssign.Text = frm.CHOSED_USER
                    Me.m_Project.UserAssignedID = frm.CHOSED_USER_ID
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' frm_BASE_DB_Get loads the report DataSet for this project using action code 803. If the load
    ''' fails, its error text is shown instead of a report. The ShowReportPreview setting decides
    ''' whether the report opens in a viewer or goes straight to the printer.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            Dim frm_dbget As New frm_BASE_DB_Get

            frm_dbget.SetAction(803, Me.m_Project.ID)
            frm_dbget.ShowDialog()
            If frm_dbget.isOK Then
                Dim ds As DataSet = frm_dbget.ResObj
                If My.Settings.ShowReportPreview Then

                    Dim frm As New frm_BASE_Report
                    frm.PROJ_ISPIS_Predmet_Detail(frm.rptViewer.LocalReport, ds)
                    frm.ShowDialog()
                    frm.Dispose()
                Else
                    Dim Report As New Microsoft.Reporting.WinForms.LocalReport
                    ' A temporary frm_BASE_Report is created only to fill the LocalReport with the
                    ' data; that form is never shown. The report is then printed through
                    ' BASE_PrintReport with a copy count of 1.
                    Call New frm_BASE_Report().PROJ_ISPIS_Predmet_Detail(Report, ds)
                    Dim p As New BASE_PrintReport
                    p.PrintReport(Report, 1, "", "")

                End If

            Else
                MessageBox.Show(frm_dbget.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            frm_dbget.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the rights dialog for this project in mode 3. The project's user list is reloaded and
    ''' rebound to grdUsers only when the dialog reports a change.
    ''' </summary>
    Private Sub btnUserADD_Click(sender As Object, e As EventArgs) Handles btnUserADD.Click
        Try
            Dim USER_rights As New frm_PROJ_UserRights(Me.m_Project.ID)
            USER_rights.SetMode(3)
            USER_rights.ShowDialog()

            If USER_rights.ISChanged Then
                Me.m_Project.GetProjectUsers()
                Me.grdUsers.DataSource = Me.m_Project.dtUsers
            End If
            USER_rights.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
