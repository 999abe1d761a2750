' Drives a search-and-pick form for service operations. The picker handlers fill m_Filter and
' their labels. btnFind_Click checks the date range and loads a two-table DataSet through a fetch
' dialog. It then links orders to their operations by SN_ID and binds the grid, so orders form
' band 0 and operations form band 1. SetDataGridAppearence lays out both bands,
' grdItems_InitializeRow paints per-row icons and colours, and btnOK_Click copies the active
' operation's values into the CHOSED_ fields and closes the form as OK. The checkbox handlers open
' their pickers only once m_FORM_LOADED is set.
Imports DRATATO

Partial Class frm_SER_OperacijeList_view2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads Bands(1), so the grid must already be bound to related data such as btnFind_Click
    ''' produces. Without a child band the first Bands(1) access throws, the exception is shown, and
    ''' the rest of the layout is skipped.
    ''' </summary>
    Public Sub SetDataGridAppearence()
        Try
            With grdItems
                GridSettingsColors(grdItems, True)
            End With
            ' Every child-band column starts hidden, read-only and left-aligned, and the calls
            ' further down then set up the individual columns.
            For Each c As Infragistics.Win.UltraWinGrid.UltraGridColumn In grdItems.DisplayLayout.Bands(1).Columns
                c.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                c.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                c.Hidden = True
            Next
            grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
            ' Clearing both active appearances removes any active-row or active-cell highlight.
            ' Reading ActiveRowAppearance again then gives a fresh appearance, so bold text is the
            ' only mark on the active row.
            grdItems.DisplayLayout.Override.ActiveRowAppearance = Nothing
            grdItems.DisplayLayout.Override.ActiveCellAppearance = Nothing
            grdItems.DisplayLayout.Override.ActiveRowAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            If cbColumnFitWindow.Checked = True Then
                grdItems.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            Else
                grdItems.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None
            End If
            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2
            ' StatusIco is an unbound column that is added only once. Its Bitmap type lets
            ' grdItems_InitializeRow put an image in the cell. On a later call the column already
            ' exists and is just shown again.
            If Not grdItems.DisplayLayout.Bands(0).Columns.Exists("StatusIco") Then
                grdItems.DisplayLayout.Bands(0).Columns.Add("StatusIco")
                grdItems.DisplayLayout.Bands(0).Columns("StatusIco").DataType = GetType(Bitmap)
            Else
                grdItems.DisplayLayout.Bands(0).Columns("StatusIco").Hidden = False
            End If
            ' Hitno is the child band's unbound image column. The loop above hid every child
            ' column, so an existing Hitno must be unhidden here.
            If Not grdItems.DisplayLayout.Bands(1).Columns.Exists("Hitno") Then
                grdItems.DisplayLayout.Bands(1).Columns.Add("Hitno")
                grdItems.DisplayLayout.Bands(1).Columns("Hitno").DataType = GetType(Bitmap)
            Else
                grdItems.DisplayLayout.Bands(1).Columns("Hitno").Hidden = False
            End If
            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2
            ' Outside selection mode, SN_LABEL is drawn as a bold, blue, underlined button cell so
            ' that it looks clickable.
            If Not bIsSelectActive Then
                grdItems.DisplayLayout.Bands(0).Columns("SN_LABEL").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                grdItems.DisplayLayout.Bands(0).Columns("SN_LABEL").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Columns("SN_LABEL").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Columns("SN_LABEL").CellAppearance.ForeColor = Color.Blue
            End If

            grdItems.DisplayLayout.Bands(0).Columns("StatusIco").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center
            ' The band-0 columns use the short form of GridSettingsColumns: key, caption, width,
            ' position, alignment and format string.
            GridSettingsColumns(grdItems, "StatusIco", "Status", 30, 0, Infragistics.Win.HAlign.Center, Nothing)
            GridSettingsColumns(grdItems, "SN_LABEL", "Nalog", 100, 2, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "PARTNER_NAME", "Partner", 200, 3, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "SN_PROIZVOD_OPREMA", "Predmet naloga", 300, 4, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "SERVISER", "Dodjeljen korisnik", 100, 5, Infragistics.Win.HAlign.Left, Nothing)
            ' The vbCrLf in a caption splits the header over two lines, which ColHeaderLines = 2
            ' leaves room for.
            GridSettingsColumns(grdItems, "SN_DATUM_PRIJEMA", "Datum" & vbCrLf & "prijema", 100, 6, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            GridSettingsColumns(grdItems, "SN_DATUM_ROK_ISPORUKE", "Rok" & vbCrLf & "završetka", 100, 7, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            GridSettingsColumns(grdItems, "STATUS_SN", "Status", 150, 8, Infragistics.Win.HAlign.Left, Nothing)

            ' The calls from here on configure the operation columns with the long argument form,
            ' after the loop above hid all of them.
            grdItems.DisplayLayout.Bands(1).Columns("Hitno").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center
            GridSettingsColumns(grdItems, "Hitno", "Hitno", 30, 1, Infragistics.Win.HAlign.Center, Nothing, False, True, 1, False, False, False, False)
            GridSettingsColumns(grdItems, "SNO_LABEL", "Operacija", 100, 2, Infragistics.Win.HAlign.Left, Nothing, True, True, 1, False, False, False, False)
            GridSettingsColumns(grdItems, "OPER_TEH", "Tehnologija - opis", 300, 3, Infragistics.Win.HAlign.Left, Nothing, False, True, 1, False, False, False, False)
            GridSettingsColumns(grdItems, "OPER_TEH_PARENT", "Prethodna operacija", 300, 4, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "USER_ASIGNED", "Dodjeljen korisnik", 100, 5, Infragistics.Win.HAlign.Left, Nothing, False, True, 1, False, False, False, False)
            GridSettingsColumns(grdItems, "SNO_DURATION", "Vrijeme", 100, 6, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 1, False, False, False, False)
            GridSettingsColumns(grdItems, "SNO_DATE_PLAN_START", "Planirani početak", 100, 7, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm", False, True, 1, False, False, False, False)
            GridSettingsColumns(grdItems, "SNO_DATE_PLAN_FINISHED", "Planirani završetak", 100, 8, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm", False, True, 1, False, False, False, False)
            GridSettingsColumns(grdItems, "SNS_NAME", "Status operacije", 150, 10, Infragistics.Win.HAlign.Left, Nothing, False, True, 1, False, False, False, False)
            GridSettingsColumns(grdItems, "EDIT_STATUS_O", " ", 150, 11, Infragistics.Win.HAlign.Left, Nothing, True, True, 1, False, False, False, False)

        Catch ex As Exception
            ' Any failure stops the layout part way, so the columns set up before the failure keep
            ' their new settings and the later ones do not.
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Public Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            ' The range is checked only when date filtering is on. Equal start and end dates pass,
            ' and only a start later than the end stops the search.
            If cbDate.Checked = True Then
                If dtStart.Value > dtEnd.Value Then
                    MessageBox.Show("Datum početka pretrage ne može biti veći od datuma završetka!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            ' Refreshes the filter before it is handed to the fetch dialog, and its readable form
            ' m_FilterIspis is shown in lblResult on success.
            Call SetFilter()
            Using frm As New frm_BASE_DB_Get
            ' The fetch dialog runs the named action with m_Filter while it is shown modally.
            ' Afterwards isOK reports success, ResObj holds the DataSet, and m_bw_ErrMess holds
            ' the error text.
            frm.SetAction(GET_DATA_ACTION.GetSER_SERVICES_FOR_OPERATION_FAKE, m_Filter)
            frm.ShowDialog()
            If frm.isOK Then
                m_dsResult = frm.ResObj

                ' Table 0 holds the orders and gets SN_ID as its primary key, so a duplicate SN_ID
                ' raises an exception that the catch below shows.
                Dim col(0) As DataColumn
                col(0) = m_dsResult.Tables(0).Columns("SN_ID")

                m_dsResult.Tables(0).PrimaryKey = col
                ' The relation ties each order to the operations whose SNO_SN_ID matches its
                ' SN_ID, and it is what gives the grid its child band. Because the relation
                ' creates constraints by default, an operation whose SNO_SN_ID has no matching
                ' order makes Add throw.
                Dim rel As New DataRelation("KeyRel", m_dsResult.Tables(0).Columns("SN_ID"), m_dsResult.Tables(1).Columns("SNO_SN_ID"))
                m_dsResult.Relations.Add(rel)
                ' Binding through a DataViewManager exposes KeyRel to the grid, which shows it as
                ' the parent/child hierarchy.
                m_DVM = New DataViewManager(m_dsResult)

                grdItems.DataSource = m_DVM
                lblResult.Text = m_FilterIspis

                Me.ActiveControl = grdItems
                ' Passing True expands the descendants as well, so every order opens with its
                ' operations visible.
                grdItems.Rows.ExpandAll(True)
            Else
                ' A failed or cancelled fetch leaves the previous m_dsResult and grid binding
                ' unchanged.
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Adding is refused when the year is closed, and nothing is opened.
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Each step is logged with a minutes:seconds.ten-thousandths timestamp, so the gaps
            ' show how long construction, SetMode and the dialog take.
            Console.WriteLine(Now.ToString("mm:ss.ffff") & " ADD ")
            Dim frm As New frm_SER_ServisniNalog_AUTO
            Console.WriteLine(Now.ToString("mm:ss.ffff") & " ADD 1 ")
            frm.SetMode(UpdatingMode.NoviUnos)
            Console.WriteLine(Now.ToString("mm:ss.ffff") & " ADD 2 ")
            frm.ShowDialog()
            Console.WriteLine(Now.ToString("mm:ss.ffff") & " ADD 3 ")
            ' The list is re-queried only when the entry form reports a change.
            If frm.ISChanged Then btnFind_Click(Nothing, Nothing)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Does nothing without an active row. The list is refreshed only when
            ' ShowOperacijaDetail returns True.
            If Not grdItems.ActiveRow Is Nothing Then
                Dim id As Integer = GetValue(grdItems.ActiveRow, "SNO_ID")
                If ShowOperacijaDetail(id) Then btnFind_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListComp.Click
        Try
            Using frm As New frm_BASE_CompanyList(1, True, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' A cancelled dialog or a zero id leaves the company filter and label as they
                ' were.
                If frm.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.CompanyName = frm.CHOSED_COMPANY_NAME
                    lblCompany.Text = frm.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID = frm.CHOSED_COMPANY_ID
                End If
            End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListUsers.Click
        Try
            Using frm As New frm_BASE_UserList_1(True, True, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Only a positive user id replaces the user filter, its name and lblUserAssign.
                If frm.CHOSED_USER_ID > 0 Then
                    m_Filter.KorisnikID = frm.CHOSED_USER_ID
                    m_Filter.Korisnik = frm.CHOSED_USER
                    lblUserAssign.Text = m_Filter.Korisnik
                End If
            End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Try
            ' Opens the company's details only after a company has been chosen, because CompanyID
            ' stays at or below zero until then.
            If m_Filter.CompanyID > 0 Then Call ShowCompanyDetail(m_Filter.CompanyID)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblUserAssign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUserAssign.Click
        Try
            If m_Filter.KorisnikID > 0 Then Call ShowUserDetail(m_Filter.KorisnikID)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Without an active row the form stays open and every CHOSED_ value keeps its old content.
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        ' The values come from the active operation row. SO_NAZIV and the id columns are read even
        ' though SetDataGridAppearence leaves them hidden.
        CHOSED_ID = GetValue(grdItems.ActiveRow, "SNO_ID")
        CHOSED_NAME = GetValue(grdItems.ActiveRow, "OPER_TEH")
        CHOSED_TEH_ID = GetValue(grdItems.ActiveRow, "SNO_TEH_ID")
        CHOSED_STROJ = GetValue(grdItems.ActiveRow, "SO_NAZIV")
        CHOSED_STROJ_ID = GetValue(grdItems.ActiveRow, "SNO_STROJ_ID")
        CHOSED_STATUS = GetValue(grdItems.ActiveRow, "SNS_NAME")
        CHOSED_STATUS_ID = GetValue(grdItems.ActiveRow, "SNO_SNS_ID")
        CHOSED_ROWS = grdItems.Selected.Rows

        ' Setting DialogResult on a modal form closes it and returns OK to the caller, which can
        ' then read the CHOSED_ fields.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnListStatusi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListStatusi.Click
        Try
            Using frm As New frm_SER_StatusLista(True, True, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_ID > 0 Then
                    m_Filter.STATUS = frm.CHOSED_NAME
                    lblStatus.Text = frm.CHOSED_NAME
                    m_Filter.STATUS_ID = frm.CHOSED_ID
                End If
            End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbUser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUser.CheckedChanged
        panUser.Visible = cbUser.Checked
        ' The panel follows the checkbox. The picker opens automatically only after m_FORM_LOADED
        ' is set, so setting the checkbox during loading does not pop up a dialog.
        If cbUser.Checked And m_FORM_LOADED Then Call btnListUsers_Click(Nothing, Nothing)
    End Sub

    Private Sub cbNacinPlacanja_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbStatus.CheckedChanged
        panStatus.Visible = cbStatus.Checked
        ' Same pattern as the user filter, but for statuses: the panel is shown or hidden, and the
        ' status picker opens only after loading.
        If cbStatus.Checked And m_FORM_LOADED Then Call btnListStatusi_Click(Nothing, Nothing)
    End Sub

    Private Sub btnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click
        Try
            ' Users without export permission get no dialog and no message.
            If Not G_Korisnik_Logged.CanExportToExcell Then Exit Sub
            Dim dlg As New SaveFileDialog
            With dlg
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With
            Dim fPath As String
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                fPath = dlg.FileName
            Else
                Exit Sub
            End If
            Dim workbook As New Infragistics.Documents.Excel.Workbook()
            Dim worksheet As Infragistics.Documents.Excel.Worksheet
            worksheet = workbook.Worksheets.Add("Racuni")
            ' Row 0 holds the filter description as a title. The font height is in twentieths of a
            ' point, so 300 gives 15 pt text.
            worksheet.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            worksheet.Rows(0).Cells(0).CellFormat.Font.Height = 300
            worksheet.Rows(0).Cells(0).Value = m_FilterIspis

            ' The grid is written from row 1, column 0, just under the title, and the hierarchy is
            ' exported as it is laid out.
            UltraGridExcelExporter1.Export(grdItems, worksheet, 1, 0)

            workbook.Save(fPath)
            Windows.Forms.Cursor.Current = Cursors.Default
            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & fPath & vbCrLf & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim PI As New Process
                ' The file path is the FileName, so it opens through its shell association. The
                ' quoted path plus " /e" is passed to the program that the association starts.
                PI.StartInfo.Arguments = """" & fPath & """" & " /e"
                PI.StartInfo.FileName = fPath
                PI.Start()
            End If
        Catch ex As Exception
            ' Export and save errors are shown as plain information, and the cursor is reset so
            ' that it is not left busy.
            Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub cbVrsta_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVrsta.CheckedChanged
        panVrsta.Visible = cbVrsta.Checked
        ' Same pattern for the kind filter: the panel is shown or hidden, and btnListVrste_Click
        ' opens only once the form has loaded.
        If cbVrsta.Checked And m_FORM_LOADED Then Call btnListVrste_Click(Nothing, Nothing)
    End Sub

    Private Sub btnListContacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListContacts.Click
        Try
            Dim frm As frm_BASE_ContactList
            ' With company filtering on, the contact list is limited to the currently chosen
            ' company; otherwise every contact is offered.
            If cbCompany.Checked Then
                frm = New frm_BASE_ContactList(m_Filter.CompanyID, m_Filter.CompanyName, True)
            Else
                frm = New frm_BASE_ContactList(0, "", True)
            End If
            ' Unlike the other pickers there is no positive-id check. Choosing a contact also
            ' overwrites the company filter and label with that contact's company, so the two
            ' filters stay consistent.
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_Filter.ContactName = frm.CHOSED_CONTACT_NAME
                lblContact.Text = frm.CHOSED_CONTACT_NAME
                m_Filter.ContactID = frm.CHOSED_CONTACT_ID
                m_Filter.CompanyName = frm.CHOSED_COMPANY_NAME
                lblCompany.Text = frm.CHOSED_COMPANY_NAME
                m_Filter.CompanyID = frm.CHOSED_COMPANY_ID
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbKontakt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbKontakt.CheckedChanged
        panKontakt.Visible = cbKontakt.Checked
        If cbKontakt.Checked And m_FORM_LOADED Then Call btnListContacts_Click(Nothing, Nothing)
    End Sub

    Private Sub lblContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblContact.Click
        Try
            ' ContactID is compared with Nothing, the default value of its type, so the details
            ' open only once a contact has been chosen.
            If Not m_Filter.ContactID.Equals(Nothing) Then
                Call ShowContactDetail(m_Filter.ContactID, 2, False)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnListVrste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListVrste.Click
        Try
            Using frm As New frm_SER_VrstaLista_ORG(True, True)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Only a positive id replaces the kind filter and lblVrsta.
                If frm.CHOSED_ID > 0 Then
                    m_Filter.VRSTA = frm.CHOSED_NAME
                    lblVrsta.Text = frm.CHOSED_NAME
                    m_Filter.VRSTA_ID = frm.CHOSED_ID
                End If
            End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub txtPartner_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPartner.KeyDown
        ' Pressing Enter in the partner box runs the same search as the Find button, including the
        ' date check.
        If e.KeyCode = Keys.Enter Then Call btnFind_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Runs for the rows of both bands. Any failure is swallowed, so a row missing a value keeps
    ''' whatever formatting was applied before the failure.
    ''' </summary>
    Private Sub grdItems_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdItems.InitializeRow
        Try

            Try
                Dim d As Date = GetValue(e.Row, "SNO_DATE_PLAN_FINISHED")
                Dim bHitno As Boolean = GetValue(e.Row, "SNO_HITNO")
                ' Date.MinValue stands for "no planned finish", and such rows get no warning icon.
                If Not d.Equals(Date.MinValue) Then
                    ' The red light appears only when the planned finish has passed, the status is
                    ' not final, and the row's band has a StatusIco column. Because the band check
                    ' comes last in a non-short-circuit And, the other values are still read on
                    ' every row.
                    If d < Now And Not GetValue(e.Row, "SNS_IS_FINAL") And e.Row.Band.Columns.Exists("StatusIco") Then
                        e.Row.Cells("StatusIco").Value = My.Resources.LGH_RED
                    End If
                End If
                ' Both -1 and 0 mean no colour. Any other value is read as ARGB, so -65536 gives
                ' opaque red, while 255 has no alpha byte and gives a fully transparent colour.
                Dim iColor As Integer = e.Row.Cells("SNS_COLOR").Value
                If Not iColor = -1 And iColor <> 0 Then e.Row.Appearance.BackColor = Color.FromArgb(iColor)

                ' Urgent rows get a gold star in the Hitno image column.
                If bHitno Then
                    e.Row.Cells("Hitno").Value = My.Resources.GOLD_STAR
                End If
            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnListVozila_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListVozila.Click
        Try
            Using frm As New frm_SER_VozilaLista(New BASE_FILTER, True)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_ID > 0 Then
                    Dim v As New cls_Vozilo(frm.CHOSED_ID)
                    ' The label shows the registration and model, or falls back to make and model
                    ' when the registration is blank.
                    If v.REGISTRACIJA.Trim = "" Then
                        lblVozilo.Text = v.MARKA & " - " & v.MODEL
                    Else
                        lblVozilo.Text = v.REGISTRACIJA & " - " & v.MODEL
                    End If

                    ' Only the vehicle id goes into the filter; the label text is just for
                    ' display.
                    m_Filter.VoziloID = frm.CHOSED_ID
                End If
            End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
