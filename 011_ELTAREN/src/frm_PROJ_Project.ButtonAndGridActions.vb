' Event handlers for the project form, driven by the shared m_Project object, the m_mode value and
' two Infragistics grids: grdItems (tasks keyed by PT_ID) and grdUsers (access rights keyed by
' PU_ID). Most buttons open a child form modally and dispose it afterwards. When the child reports
' a change, the handler reloads project data, rebinds or reloads the grid, and where possible
' reselects the affected row. Permission checks on m_Project or G_Korisnik_Logged run before any
' dialog opens. Grid events style rows and let Enter or a cell double-click open task detail.
' Errors are reported through message helpers or ignored, so a failing handler never closes the
' form.
Imports DRATATO
Imports DRATATO.clsException
Imports System.Drawing
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid


Partial Public Class frm_PROJ_Project
    Inherits System.Windows.Forms.Form

#Region "ACTIONS"

    ''' <summary>
    ''' Opens the rights editor for the active grdUsers row, loading a PROJ_UserRight by its PU_ID.
    ''' The user list is refetched only when the editor reports a change.
    ''' </summary>
    Private Sub btnUserDetail_Click(sender As Object, e As System.EventArgs) Handles btnUserDetail.Click
        Try
            If grdUsers.ActiveRow Is Nothing Then Exit Sub
            Dim v_ID As Integer = GetValue(grdUsers.ActiveRow, "PU_ID")
            Dim v_User As New PROJ_UserRight(v_ID)
            Dim frm As New frm_PROJ_UserRights(m_Project.ID)
            frm.LoadData(v_User)
            frm.ShowDialog()
            If frm.ISChanged Then
                ' GetProjectUsers refreshes m_Project.dtUsers, and the grid is rebound to that
                ' table so it shows the new rows.
                m_Project.GetProjectUsers()
                Me.grdUsers.DataSource = m_Project.dtUsers
            End If
            frm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the access rights of the active grdUsers row after an OK/Cancel confirmation; Cancel
    ''' or closing the box exits before anything is read or deleted.
    ''' </summary>
    Private Sub btnUserDelete_Click(sender As Object, e As System.EventArgs) Handles btnUserDelete.Click
        Try
            If grdUsers.ActiveRow Is Nothing Then Exit Sub
            Dim v_dr As DialogResult
            v_dr = MessageBox.Show("Jeste li sigurni da želite brisati postavke pristupa projektu za odabranog korisnikau listi?", "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If Not v_dr = Windows.Forms.DialogResult.OK Then Exit Sub
            Dim v_ID As Integer = GetValue(grdUsers.ActiveRow, "PU_ID")
            Dim v_User As New PROJ_UserRight(v_ID)
            v_User.Delete()
            ' Same refresh-and-rebind sequence as the detail handler, so the deleted entry
            ' disappears from grdUsers.
            m_Project.GetProjectUsers()
            Me.grdUsers.DataSource = m_Project.dtUsers
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Adds a task through one of two task editors, chosen by the database setting PRO_TYPE_ID.
    ''' Values other than 1 or 2 do nothing. Only users who can administrate the project get past
    ''' the first check.
    ''' </summary>
    Private Sub btnADD_Click(sender As Object, e As EventArgs) Handles btnADD.Click
        Try
            If (Not m_Project.CanUserLoggedAdministrate) Then
                MessageBox.Show("Logirani korisnik nema prava administriranja projekta!" & vbCrLf & "Javite se odgovornom korisniku projekta za dodjeljivanje istih.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If G_Postavke_DB.PRO_TYPE_ID = 1 Then
                Dim ofrm As New frm_PROJ_Task1
                ofrm.SetProject(Me.m_Project)
                ' Both branches call SetMode(3) and SetProject before ShowDialog, so the editor is
                ' fully set up before it opens.
                ofrm.SetMode(3)
                ofrm.ShowDialog()
                If ofrm.IsChanged Then
                    ReloadProjectTasks()
                    ' The editor's m_Task holds the newly saved task, so its ID is looked up in
                    ' the PT_ID column to select the new row after the reload.
                    GridRowSelect(grdItems, ofrm.m_Task.ID, "PT_ID")
                End If
                ofrm.Dispose()
            ElseIf G_Postavke_DB.PRO_TYPE_ID = 2 Then
                Dim ofrm As New frm_PROJ_Task2
                ofrm.SetMode(3)
                ofrm.SetProject(Me.m_Project)
                ofrm.ShowDialog()
                If ofrm.IsChanged Then
                    ReloadProjectTasks()
                    GridRowSelect(grdItems, ofrm.m_Task.ID, "PT_ID")
                End If
                ofrm.Dispose()
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Deletes the active task after an administrate-rights check and confirmation. With no active
    ''' row the handler does nothing. The task is loaded by PT_ID, deleted, and the grid reloaded.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            If (Not m_Project.CanUserLoggedAdministrate) Then
                MessageBox.Show("Logirani korisnik nema prava brisanja zadatka!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If Not grdItems.ActiveRow Is Nothing Then
                Dim v_dr As DialogResult
                v_dr = MessageBox.Show("Jeste li sigurni da želite brisati zadatak?", "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If Not v_dr = Windows.Forms.DialogResult.OK Then Exit Sub
                Dim v_tID As Integer = GetValue(grdItems.ActiveRow, "PT_ID")
                Dim objTask As New PROJ_Task(v_tID)
                objTask.Delete()
                ReloadProjectTasks()
            End If
        Catch ex As Exception
            ' Unlike the other handlers, errors here go through GetErrorMessage and are shown as
            ' an information box.
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


    ''' <summary>
    ''' Exports grdItems as it is currently displayed to a user-chosen .xls file. Users without the
    ''' export right leave silently, with no message.
    ''' </summary>
    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Try
            If G_Korisnik_Logged.CanExportToExcell = False Then Exit Sub
            Dim dialog As New SaveFileDialog
            Dim strName As String
            With dialog
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With
            If dialog.ShowDialog = DialogResult.OK Then
                strName = dialog.FileName
            Else
                ' Cancelling the save dialog leaves before strName is used, so Export always
                ' receives a chosen path.
                Exit Sub
            End If
            UltraGridExcelExporter1.Export(grdItems, strName)
            ' The cursor is reset on both the success and the error path, so a wait cursor set
            ' elsewhere does not stay after the export.
            Cursor.Current = Cursors.Default
            MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & strName, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the expense list filtered to this project; the second argument is passed as Nothing.
    ''' </summary>
    Private Sub btnListRashodi_Click(sender As Object, e As EventArgs) Handles btnListRashodi.Click
        Try
            Dim frm As New frm_PROJ_ExpensLista(m_Project.ID, Nothing)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the expense list, opening the income list for this project.
    ''' </summary>
    Private Sub btnListPrihodi_Click(sender As Object, e As EventArgs) Handles btnListPrihodi.Click
        Try
            Dim frm As New frm_PROJ_IncomLista(m_Project.ID, Nothing)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens task detail for the active row through ShowProjectTaskDetail, whose True result means
    ''' something changed. The grid is then reloaded and the same PT_ID reselected, because
    ''' reloading replaces the rows.
    ''' </summary>
    Private Sub btnDetail_Click(sender As Object, e As EventArgs) Handles btnDetail.Click
        Try
            If Not grdItems.ActiveRow Is Nothing Then
                Dim v_ID As Integer = GetValue(grdItems.ActiveRow, "PT_ID")
                If ShowProjectTaskDetail(v_ID) Then
                    ReloadProjectTasks()
                    GridRowSelect(grdItems, v_ID, "PT_ID")
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' In mode 3 the button closes the form. In every other mode it calls RefreshData and keeps the
    ''' form open.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        If m_mode = 3 Then
            Me.Close()
        Else
            RefreshData()
        End If
    End Sub

    ''' <summary>
    ''' Selection follows the active row: activating a row selects it, and this handler's partner
    ''' below deselects the row being left, so at most one row stays highlighted through keyboard or
    ''' mouse navigation.
    ''' </summary>
    Private Sub grdCampaignContacts_AfterRowActivate(sender As Object, e As EventArgs) Handles grdItems.AfterRowActivate
        grdItems.ActiveRow.Selected = True
    End Sub

    ''' <summary>
    ''' SetCaptation runs after every filter change, so whatever it derives from the grid reflects
    ''' the rows now filtered in.
    ''' </summary>
    Private Sub grdCampaignContacts_AfterRowFilterChanged(sender As Object, e As AfterRowFilterChangedEventArgs) Handles grdItems.AfterRowFilterChanged
        SetCaptation()
    End Sub

    Private Sub grdCampaignContacts_BeforeRowDeactivate(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles grdItems.BeforeRowDeactivate
        grdItems.ActiveRow.Selected = False
    End Sub

    ''' <summary>
    ''' Double-click opens task detail only when the pointer is over a cell and the form is in mode
    ''' 2. The cursor's screen position is converted to grid coordinates, then the handler walks
    ''' from the element under it up through its parents. A click on text inside a cell still
    ''' reaches the enclosing CellUIElement, while headers and empty space find no cell ancestor and
    ''' do nothing.
    ''' </summary>
    Private Sub grdMyContacts_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        Try
            Dim screenPoint As Point = Cursor.Position
            Dim gridClientPoint As Point = grdItems.PointToClient(screenPoint)
            Dim element As Infragistics.Win.UIElement
            element = grdItems.DisplayLayout.UIElement.ElementFromPoint(gridClientPoint)
            If Not element Is Nothing Then
                While Not element Is Nothing
                    If element.GetType Is GetType(CellUIElement) Then
                        Dim cell As CellUIElement = CType(element, CellUIElement)
                        If m_mode = 2 Then
                            ' Calling the detail handler directly reuses its active-row check,
                            ' reload and reselection; Exit Sub stops the parent walk once a cell
                            ' has been handled.
                            btnDetail_Click(Nothing, Nothing)
                            Exit Sub
                        End If
                    ElseIf element.GetType Is GetType(HeaderUIElement) Then
                        Dim header As HeaderUIElement = CType(element, HeaderUIElement)
                    End If
                    element = element.Parent
                End While
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdMyContacts_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        SetGridAppearence()
    End Sub

    ''' <summary>
    ''' Sets the status icon for each task row as it is initialized. Completion is tested first, so
    ''' PT_PERCENTAGE 100 gives green even when PT_DATE_END has passed. A row at 50 percent with an
    ''' end date of yesterday gets the red icon and red text. A row at 50 percent ending tomorrow
    ''' gets yellow.
    ''' </summary>
    Private Sub grdItems_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdItems.InitializeRow
        Try
            If e.Row.Cells("PT_PERCENTAGE").Value = 100 Then
                e.Row.Cells("StatusIco").Value = My.Resources.LGH_GREEN
            ElseIf e.Row.Cells("PT_DATE_END").Value < Now() Then
                e.Row.Cells("StatusIco").Value = My.Resources.LGH_RED
                e.Row.Appearance.ForeColor = Color.Red
            Else
                e.Row.Cells("StatusIco").Value = My.Resources.LGH_YELLOW
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter on a task row opens the same detail path as the Detail button; exceptions are ignored.
    ''' </summary>
    Private Sub grdCampaignContacts_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdItems.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If Not grdItems.ActiveRow Is Nothing Then
                    btnDetail_Click(Nothing, Nothing)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Styles grdUsers using the shared colour and font settings. Every column is first hidden,
    ''' disabled and left-aligned, then only USER_NAZIV, ADMINISTRATE and APPROVE_COSTS_INCOME are
    ''' captioned, shown and sized. A missing column name throws at its lookup, the message is
    ''' shown, and the settings after that point are not applied.
    ''' </summary>
    Private Sub grdUsers_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles grdUsers.InitializeLayout
        Try
            grdUsers.DisplayLayout.Bands(0).HeaderVisible = False
            grdUsers.DisplayLayout.Bands(0).ColHeadersVisible = True
            grdUsers.DisplayLayout.Override.CellAppearance.BorderColor = Color.Black
            grdUsers.DisplayLayout.Override.RowAppearance.BorderColor = Color.Black
            grdUsers.DisplayLayout.Override.HeaderAppearance.BackColor = Var_Color_TitleBackground
            grdUsers.DisplayLayout.Override.HeaderAppearance.BackColor2 = Var_Color_TitleBackground
            grdUsers.DisplayLayout.Override.HeaderAppearance.ForeColor = Var_Color_FontColor
            grdUsers.DisplayLayout.Override.RowSelectorAppearance.BackColor = Var_Color_TitleBackground
            grdUsers.DisplayLayout.ScrollBarLook.Appearance.BackColor = Var_Color_TitleBackground
            grdUsers.DisplayLayout.CaptionAppearance.BackColor = Var_Color_TitleBackground
            grdUsers.DisplayLayout.CaptionAppearance.ForeColor = Var_Color_FontColor
            grdUsers.DisplayLayout.Override.SelectedRowAppearance.BackColor = Var_Color_PanelBackground
            grdUsers.DisplayLayout.Override.SelectedRowAppearance.BackColor2 = System.Drawing.Color.NavajoWhite
            grdUsers.DisplayLayout.Override.SelectedRowAppearance.ForeColor = Color.Black

            grdUsers.DisplayLayout.Override.ActiveRowAppearance.ForeColor = Color.Black
            grdUsers.DisplayLayout.Override.ActiveRowAppearance.BackColor = Var_Color_PanelBackground
            grdUsers.DisplayLayout.Override.ActiveRowAppearance.BackColor2 = System.Drawing.Color.NavajoWhite


            ' Header font is copied field by field from Var_Font_Mode_Edit; Bold has to be
            ' converted to Infragistics' DefaultableBoolean.
            grdUsers.DisplayLayout.Override.HeaderAppearance.FontData.Bold = If(Var_Font_Mode_Edit.Bold, DefaultableBoolean.True, DefaultableBoolean.False)
            grdUsers.DisplayLayout.Override.HeaderAppearance.FontData.Name = Var_Font_Mode_Edit.Name
            grdUsers.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = Var_Font_Mode_Edit.SizeInPoints

            grdUsers.DisplayLayout.Override.RowAppearance.ForeColor = Color.Black
            grdUsers.DisplayLayout.Override.RowAppearance.BackColor = Color.Beige
            grdUsers.DisplayLayout.Override.RowAppearance.BackColor2 = Color.Beige
            grdUsers.DisplayLayout.Override.RowAppearance.BackGradientAlignment = GradientAlignment.Element
            grdUsers.DisplayLayout.Override.RowAppearance.BackGradientStyle = GradientStyle.Vertical


            Dim v_Column As UltraGridColumn
            For Each v_Column In grdUsers.DisplayLayout.Bands(0).Columns
                ' Disabled activation makes the cells read-only and non-editable; together with
                ' RowSelect clicks and AllowDelete False, the grid can only be changed through the
                ' detail and delete buttons.
                v_Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                v_Column.CellAppearance.TextHAlign = HAlign.Left
                v_Column.Hidden = True
            Next

            grdUsers.DisplayLayout.Bands(0).ColHeaderLines = 1

            grdUsers.DisplayLayout.Bands(0).Columns("USER_NAZIV").Header.Caption = "Korisnik"
            grdUsers.DisplayLayout.Bands(0).Columns("ADMINISTRATE").Header.Caption = "Izmjena"
            grdUsers.DisplayLayout.Bands(0).Columns("APPROVE_COSTS_INCOME").Header.Caption = "Odobrenje troškova"

            grdUsers.DisplayLayout.Bands(0).Columns("USER_NAZIV").Hidden = False
            grdUsers.DisplayLayout.Bands(0).Columns("ADMINISTRATE").Hidden = False
            grdUsers.DisplayLayout.Bands(0).Columns("APPROVE_COSTS_INCOME").Hidden = False

            grdUsers.DisplayLayout.Bands(0).Columns("USER_NAZIV").Width = 150
            grdUsers.DisplayLayout.Bands(0).Columns("ADMINISTRATE").Width = 70
            grdUsers.DisplayLayout.Bands(0).Columns("APPROVE_COSTS_INCOME").Width = 70

            ' Only the first two positions are pinned; APPROVE_COSTS_INCOME keeps whatever
            ' position follows from the layout.
            grdUsers.DisplayLayout.Bands(0).Columns("USER_NAZIV").Header.VisiblePosition = 0
            grdUsers.DisplayLayout.Bands(0).Columns("ADMINISTRATE").Header.VisiblePosition = 1
            grdUsers.DisplayLayout.Override.CellClickAction = CellClickAction.RowSelect

            grdUsers.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
            grdUsers.UseOsThemes = DefaultableBoolean.False

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' An UserAssignedID of 0 means no assigned user, so the label click does nothing. Errors from
    ''' ShowUserDetail are ignored.
    ''' </summary>
    Private Sub lblUserAssign_Click(sender As Object, e As EventArgs) Handles lblUserAssign.Click
        Try
            If Not m_Project.UserAssignedID.Equals(0) Then
                ShowUserDetail(m_Project.UserAssignedID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same rule for the company: COMPANY_ID 0 means none, the value that the Cancel menu item
    ''' below writes.
    ''' </summary>
    Private Sub lblCompanyName_Click(sender As Object, e As System.EventArgs) Handles lblCompany.Click
        Try
            If Not m_Project.COMPANY_ID.Equals(0) Then
                ShowCompanyDetail(m_Project.COMPANY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub btnFaze_Click(sender As Object, e As EventArgs) Handles btnFaze.Click
        Try
            Dim frm As New frm_PROJ_PhaseLista(m_Project.ID)
            frm.ShowDialog()
            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick a company from the company list. The choice is applied only for OK with a
    ''' positive id. The name and id are written to m_Project and the label only, with no save call
    ''' here, so they are stored only when the project itself is saved.
    ''' </summary>
    Private Sub btnListCompanies_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try
            Dim frm As New frm_BASE_CompanyList(1, True, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_COMPANY_ID > 0 Then
                    m_Project.COMPANY_NAME = frm.CHOSED_COMPANY_NAME
                    lblCompany.Text = frm.CHOSED_COMPANY_NAME
                    m_Project.COMPANY_ID = frm.CHOSED_COMPANY_ID
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by two context-menu items. The menu's SourceControl is the control the menu was
    ''' opened on, so its Text is copied. Passing False to SetDataObject means the clipboard does
    ''' not keep the data after the application exits.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem2.Click, KopirajToolStripMenuItem.Click
        Try
            Dim tsmi As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            Dim cms As ContextMenuStrip = DirectCast(tsmi.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(cms.SourceControl.Text, False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears the company or contact shown on the control the menu was opened from, resetting the
    ''' id to its empty value (0, or Guid.Empty for the contact). In mode 2 nothing is cleared.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click
        If m_mode = 2 Then Exit Sub
        Dim tsmi As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        Dim cms As ContextMenuStrip = DirectCast(tsmi.Owner, ContextMenuStrip)
        If (cms.SourceControl.Equals(lblCompany)) Then
            m_Project.COMPANY_ID = 0
            lblCompany.Text = ""
        ElseIf (cms.SourceControl.Equals(lblContact)) Then
            m_Project.CONTACT_ID = System.Guid.Empty
            lblContact.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Opens the combined expense and income view pre-filtered to this project by id and title, but
    ''' only for users with project-module view rights.
    ''' </summary>
    Private Sub btnPrihRas_Click(sender As Object, e As EventArgs) Handles btnPrihRas.Click
        Try
            If Not G_Korisnik_Logged.USR_CAN_PROJECT_MODULE_VIEW Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim v_filter As New BASE_FILTER
            v_filter.PROJECT_ID = m_Project.ID
            v_filter.PROJECT = m_Project.Title
            Dim frm As New frm_PROJ_EXPENSE_INCOME(v_filter, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the Gantt view on the same m_Project instance; any exception is ignored.
    ''' </summary>
    Private Sub btnGant_Click(sender As Object, e As EventArgs) Handles btnGant.Click
        Try
            Dim frm As New frm_PROJ_ProjectGant(Me.m_Project)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds the project recap report. frm_BASE_DB_Get fetches the data for action 804 and this
    ''' project while shown modally, then exposes the result as a DataSet through ResObj. The
    ''' ShowReportPreview setting decides between an on-screen preview and printing directly.
    ''' </summary>
    Private Sub btnRekapitulacija_Click(sender As Object, e As EventArgs) Handles btnRekapitulacija.Click
        Try

            Dim v_BASE_DB_Get As New frm_BASE_DB_Get
            v_BASE_DB_Get.SetAction(804, Me.m_Project.ID)
            v_BASE_DB_Get.ShowDialog()

            If v_BASE_DB_Get.isOK Then
                Dim v_DataSet As DataSet
                v_DataSet = v_BASE_DB_Get.ResObj
                If My.Settings.ShowReportPreview Then
                    Dim v_Report As New frm_BASE_Report
                    v_Report.PROJ_ISPIS_PredmetRekapitulacija_Detail(v_Report.rptViewer.LocalReport, v_DataSet)
                    v_Report.ShowDialog()
                    v_Report.Dispose()
                Else
                    Dim pReport As New Microsoft.Reporting.WinForms.LocalReport
                    ' A throwaway frm_BASE_Report instance is used only to fill the standalone
                    ' LocalReport, which is then handed to BASE_PrintReport.
                    Call New frm_BASE_Report().PROJ_ISPIS_PredmetRekapitulacija_Detail(pReport, v_DataSet)
                    Dim v_printReport As New BASE_PrintReport
                    v_printReport.PrintReport(pReport, 1, "", "")
                End If
            Else
                ' When the fetch fails, m_bw_ErrMess carries the error text from the data form.
                MessageBox.Show(v_BASE_DB_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' The data form is disposed on both the success and the failure path, but only when no
            ' exception occurs before this line.
            v_BASE_DB_Get.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
