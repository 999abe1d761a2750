' Shows a filterable list of reservations in a grid and opens the forms that add, view, edit and
' delete them. The constructor copies the passed filter onto the checkboxes and panels through
' LoadFilter. On each search, btnFind_Click checks the year, then SetFilter clears every unchecked
' criterion and builds the readable summary m_FilterIspis. The filter then goes to frm_BASE_DB_Get
' as action 301, and the DataTable it returns is bound to grdItems. Add, detail, edit and delete
' call btnFind_Click again to reload, and select mode changes what a double-click does.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinSchedule
Imports Microsoft.Reporting.WinForms
Imports DRATATO

Partial Public Class frm_RezervacijeLista
    Inherits System.Windows.Forms.Form

#Region "FITER LIST"

    ''' <summary>
    ''' Runs before every search. Each unchecked criterion is reset to its empty value (0,
    ''' Guid.Empty or DateTime.MinValue) so the query ignores it. Each checked one adds a line to
    ''' m_FilterIspis. Company, contact, resource and org unit also need a chosen ID, so a checked
    ''' box with nothing picked is cleared as well.
    ''' </summary>
    Public Sub SetFilter()
        Try

            ' SetIspisFilter appends, so the summary must be emptied first or lines from the
            ' previous search would pile up.
            m_FilterIspis = ""
            If txtSearch.Text.Trim <> "" Then
                m_Filter.FindString = txtSearch.Text.Trim
                SetIspisFilter("Partner / naziv naloga / broj narudžbe: '" & m_Filter.FindString & "'")
            Else
                m_Filter.FindString = ""
            End If

            'COMPANY
            If cbCompany.Checked And m_Filter.CompanyID > 0 Then
                SetIspisFilter("Firma: " & m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                lblCompany.Text = ""
            End If

            If cbKontakt.Checked And m_Filter.ContactID <> Guid.Empty Then
                SetIspisFilter("Kontakt: " & m_Filter.ContactName)
            Else
                ' Assigning Nothing to a Guid gives Guid.Empty, the value tested here and in
                ' LoadFilter as meaning no contact.
                m_Filter.ContactID = Nothing
                lblContact.Text = ""
            End If

            'Status

            If cbStatus.Checked Then
                ' When checked, STATUS_ID is kept as it stands and only described. The status name
                ' comes from the filter, not from a control.
                SetIspisFilter("Status naloga: " & m_Filter.STATUS)
            Else
                m_Filter.STATUS_ID = 0
                lblStatus.Text = ""
            End If

            'POSLOVNA GODINA
            If cbGodina.Checked Then
                ' btnFind_Click rejects a non-numeric year before calling this, so CInt gets a
                ' number here.
                m_Filter.YEAR = CInt(cmbYear.Text)
                SetIspisFilter("Poslovna godina: " & m_Filter.YEAR.ToString)
            Else
                m_Filter.YEAR = 0
            End If

            'DATUM
            If cbDate.Checked Then
                ' Both bounds are set together, which is why LoadFilter tests only DateFrom to
                ' decide whether a date range is active.
                m_Filter.DateFrom = DateToMinHour(CDate(dtStart.Value))
                m_Filter.DateTo = DateToMaxHour(CDate(dtEnd.Value))
                SetIspisFilter("Nalozi od " & DateToString(m_Filter.DateFrom, False) & " do " & DateToString(m_Filter.DateTo, False))
            Else
                ' Nothing for a Date gives DateTime.MinValue, the value LoadFilter reads as no
                ' date filter.
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If

            'Resurs
            If cbResurs.Checked And m_Filter.KorisnikID > 0 Then
                ' The label holds the user name set by btnListResurs_Click, so it serves as the
                ' description.
                SetIspisFilter(cbResurs.Text & " : " & lblResurs.Text)
            Else
                m_Filter.KorisnikID = 0
                lblResurs.Text = ""
            End If


            'OU
            If cbOrgJed.Checked And m_Filter.ORG_UNIT_ID > 0 Then
                SetIspisFilter("Organizacijska jedinica: " & m_Filter.ORG_UNIT_NAME)
            Else
                m_Filter.ORG_UNIT_ID = 0
                lblOrgJed.Text = ""
            End If

        Catch ex As Exception
            ' An error here leaves the criteria before it applied and those after it untouched.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Joins messages with a newline, adding none before the first. For example, "Firma: A" then
    ''' "Status naloga: B" gives two lines, with no empty line at the top.
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then
                m_FilterIspis += vbNewLine
            End If
            m_FilterIspis += sMessage
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' LoadFilter runs here, before the Load event sets m_FORM_LOADED. Checking cbCompany or
    ''' cbResurs at this point therefore does not open their picker forms.
    ''' </summary>
    Public Sub New(oFilter As BASE_FILTER, bSelectMode As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.lblTitle.Text = "Rezervacije"

        m_Filter = oFilter
        LoadFilter()

        ' Also read by the double-click handler: in select mode a double-click confirms through
        ' btnOK_Click instead of opening details.
        bIsSelectActive = bSelectMode

        If bSelectMode Then
            panSelect.Visible = True
            pan2.Visible = False
        Else
            panSelect.Visible = False
            pan2.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors m_Filter onto the controls. Each set value checks its box, shows its panel and fills
    ''' its label, so the first search reproduces the caller's filter.
    ''' </summary>
    Public Sub LoadFilter()
        Try

            'firma
            If m_Filter.CompanyID > 0 Then
                cbCompany.Checked = True
                panCompany.Visible = True
                lblCompany.Text = m_Filter.CompanyName

            Else
                cbCompany.Checked = False
                panCompany.Visible = False
            End If

            'kontakt
            If m_Filter.ContactID <> Guid.Empty Then
                cbKontakt.Checked = True
                panKontakt.Visible = True
                lblContact.Text = m_Filter.ContactName

            Else
                cbKontakt.Checked = False
                panKontakt.Visible = False
            End If


            'poslovna godina
            If m_Filter.YEAR > 0 Then
                cbGodina.Checked = True
                cmbYear.Visible = True
                ' YEAR is an Integer assigned to a String property, so it relies on implicit
                ' conversion.
                cmbYear.Text = m_Filter.YEAR
            Else
                cbGodina.Checked = False
                cmbYear.Visible = False
            End If

            'datum
            If m_Filter.DateFrom <> DateTime.MinValue Then
                cbDate.Checked = True
                panDate.Visible = True
                dtStart.Value = m_Filter.DateFrom
                dtEnd.Value = m_Filter.DateTo
            Else
                cbDate.Checked = False
                panDate.Visible = False
            End If

            'resurs
            If m_Filter.KorisnikID > 0 Then
                cbResurs.Checked = True
                panResurs.Visible = True
                lblResurs.Text = m_Filter.Korisnik
            Else
                panResurs.Visible = False
            End If
            'Status
            If m_Filter.STATUS_ID > 0 Then
                cbStatus.Checked = True
                panStatus.Visible = True
                lblStatus.Text = m_Filter.STATUS
            Else
                panStatus.Visible = False
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "LIST GRID"

    ''' <summary>
    ''' Turns the screen cursor position into grid coordinates and hit-tests it. It then walks up
    ''' the parent chain of UI elements until it finds a cell, so only a double-click inside a cell
    ''' acts. A header or empty area reaches the root, whose Parent is Nothing, and the loop ends
    ''' with no action.
    ''' </summary>
    Private Sub grdAccount_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        Try

            Dim pos = Cursor.Position
            pos = grdItems.PointToClient(pos)
            Dim uielement As Infragistics.Win.UIElement
            uielement = CType(grdItems.DisplayLayout.UIElement, Infragistics.Win.UIElement).ElementFromPoint(pos)
            If Not uielement Is Nothing Then
                'uielement je bilo šta u gridu...Traženje celije...
                While Not uielement Is Nothing
                    If uielement.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then

                        If bIsSelectActive Then
                            btnOK_Click(Nothing, Nothing)
                        Else
                            btnDetail_Click(Nothing, Nothing)
                        End If

                        Exit While
                    ElseIf uielement.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf uielement.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    End If
                    ' A click usually lands on an inner element such as the cell text, and the
                    ' cell element is one of its ancestors.
                    uielement = uielement.Parent
                End While
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub grdAccount_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        Try
            ' Rows whose net price is negative are drawn in red.
            If e.Row.Cells("PRICE_NETTO").Value < 0 Then
                e.Row.Appearance.ForeColor = Color.Red
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

#Region "CHECKED CHANGED"

    Private Sub cbCompany_CheckedChanged(sender As Object, e As EventArgs) Handles cbCompany.CheckedChanged
        panCompany.Visible = cbCompany.Checked
        ' m_FORM_LOADED keeps the picker from opening while the form sets up the checkboxes. After
        ' load, ticking the box opens the company list at once.
        If cbCompany.Checked And m_FORM_LOADED Then
            btnListComp_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub cbDate_CheckedChanged(sender As Object, e As EventArgs) Handles cbDate.CheckedChanged
        panDate.Visible = cbDate.Checked
    End Sub
    Private Sub cbGodina_CheckedChanged(sender As Object, e As EventArgs) Handles cbGodina.CheckedChanged
        cmbYear.Visible = cbGodina.Checked
    End Sub
#End Region

#Region "etc functions"

    Public Sub SetHeader()
        Try
            ' Counts only rows that pass the grid's column filters, leaving out group-by header
            ' rows. Errors are ignored because this only updates a caption.
            grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "offers grid"

    Private Sub grdData_AfterRowFilterChanged(sender As Object, e As Infragistics.Win.UltraWinGrid.AfterRowFilterChangedEventArgs) Handles grdItems.AfterRowFilterChanged
        ' Keeps the item count in the caption in step with the user's column filters.
        SetHeader()
    End Sub
    Private Sub grdOffers_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)

            ' Clicking does not build a row selection. The active row is marked in bold through
            ' its own appearance instead.
            grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
            grdItems.DisplayLayout.Override.ActiveRowAppearance = Nothing
            grdItems.DisplayLayout.Override.ActiveCellAppearance = Nothing
            grdItems.DisplayLayout.Override.ActiveRowAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2

            ' StatusIco is an unbound Bitmap column added the first time the layout is set up. If
            ' the layout is initialized again, for example when a new DataSource is bound, the
            ' column already exists and is only shown again.
            If Not grdItems.DisplayLayout.Bands(0).Columns.Exists("StatusIco") Then
                grdItems.DisplayLayout.Bands(0).Columns.Add("StatusIco")
                grdItems.DisplayLayout.Bands(0).Columns("StatusIco").DataType = GetType(Bitmap)
            Else
                grdItems.DisplayLayout.Bands(0).Columns("StatusIco").Hidden = False
            End If

            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2

            grdItems.DisplayLayout.Override.RowSelectorHeaderStyle = RowSelectorHeaderStyle.ColumnChooserButton

            'grid settings
            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = DefaultableBoolean.False
            grdItems.DisplayLayout.Override.SummaryDisplayArea = SummaryDisplayAreas.InGroupByRows

            grdItems.DisplayLayout.Bands(0).Summaries.Clear()

            'StatusIco
            grdItems.DisplayLayout.Bands(0).Columns("StatusIco").CellAppearance.ImageHAlign = HAlign.Center
            GridSettingsColumns(grdItems, "StatusIco", " ", 30, 0, HAlign.Center, Nothing, False, True, 0, True, False, False, False)
            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2

            'LinkColumn
            grdItems.DisplayLayout.Bands(0).Columns("RR_ID").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            grdItems.DisplayLayout.Bands(0).Columns("RR_ID").CellAppearance.FontData.Underline = DefaultableBoolean.True
            grdItems.DisplayLayout.Bands(0).Columns("RR_ID").CellAppearance.FontData.Bold = DefaultableBoolean.True
            grdItems.DisplayLayout.Bands(0).Columns("RR_ID").CellAppearance.ForeColor = Color.Blue

            GridSettingsColumns(grdItems, "RR_ID", "Rezervacija ", 80, 0, HAlign.Left, Nothing)
            ' Dates in these columns show day, month, year, hour and minute.
            GridSettingsColumns(grdItems, "RR_DATUM_START", "Početak ", 80, 1, HAlign.Left, "dd.MM.yyyy. HH:mm")
            GridSettingsColumns(grdItems, "RR_DATUM_STOP", "Kraj ", 80, 2, HAlign.Left, "dd.MM.yyyy. HH:mm")
            GridSettingsColumns(grdItems, "RES_NAZIV", "Resurs", 100, 3, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "RRS_NAME", "Status", 100, 4, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "KORISNIK_DODJELJEN", "Korisnik", 120, 5, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "RR_DATUM_PODSJETNIK", "Datum" & vbNewLine & "podsjetnika", 80, 6, HAlign.Left, "dd.MM.yyyy.  HH:mm")
            GridSettingsColumns(grdItems, "CompanyName", "Firma", 90, 7, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "Kontakt", "Datum" & vbNewLine & "Kontakt", 90, 7, HAlign.Left, Nothing)

            GridSettingsColumns(grdItems, "RRS_HEADER_COLOR", "", 80, 17, HAlign.Center, Nothing, False, False, 0, True, False, False, False)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Also serves as the refresh routine: add, edit, detail and delete call it with Nothing
    ''' arguments. The year check comes before SetFilter so that CInt there never sees text that is
    ''' not a number.
    ''' </summary>
    Public Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        Try
            If cbGodina.Checked AndAlso Not IsNumeric(cmbYear.Text) Then
                MessageBox.Show("Poslovna godina nije ispravna!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            SetFilter()

            Dim frm As frm_BASE_DB_Get = New frm_BASE_DB_Get()
            ' Action 301 runs the reservation query with m_Filter in a modal form. Its ResObj is
            ' expected to be a DataTable when isOK is true.
            frm.SetAction(301, m_Filter)
            frm.ShowDialog()
            If frm.isOK Then
                m_dtResult = CType(frm.ResObj, DataTable)
                grdItems.DataSource = m_dtResult
                lblResult.Text = m_FilterIspis
                ' This gives the same count as SetHeader, taken right after binding.
                grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString

                ActiveControl = grdItems
            Else
                ' On failure the grid keeps its previous data, and the form's own error text is
                ' shown.
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            ' m_dtResult is the table from the last successful search, so an empty result stops
            ' printing with a message.
            If m_dtResult.Rows.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frmRept As frm_Report = New frm_Report()

            ' The setting chooses between showing the report form as a preview and sending a
            ' report straight to the printer.
            If My.Settings.ShowReportPreview Then
                frmRept.ShowDialog()
            Else
                Dim objRprt As LocalReport = New LocalReport()
                Dim printRprt As BASE_PrintReport = New BASE_PrintReport()
                printRprt.PrintReport(objRprt, 1, "", "")
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        AddApointment()
    End Sub

    ''' <summary>
    ''' Builds a new reservation with the logged-in user as both creator and assignee, dated today
    ''' between the default hours. For example, defaults of 8 and 16 give today 08:00 to 16:00, and
    ''' an hour outside 0–23 makes DateTime throw into the handler below. The resource comes from
    ''' the filter. The editor is chosen by the article setting and opened in mode 3, and the list
    ''' reloads only when the editor reports a change.
    ''' </summary>
    Public Sub AddApointment()
        Try

            Dim oRezervacija As REZ_ResoutceRezervacija = New REZ_ResoutceRezervacija()
            oRezervacija.KOR_ID = G_Korisnik_Logged.ID
            oRezervacija.KOR_ID_DODJELJEN = G_Korisnik_Logged.ID
            oRezervacija.KORISNIK_DODJELJEN = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME

            oRezervacija.DATUM_START = New DateTime(Now.Year, Now.Month, Now.Day, CInt(G_Postavke_LOCAL.REZ_DEFAULT_HOUR_START), 0, 0)
            oRezervacija.DATUM_STOP = New DateTime(Now.Year, Now.Month, Now.Day, CInt(G_Postavke_LOCAL.REZ_DEFAULT_HOUR_STOP), 0, 0)
            oRezervacija.STATUS_ID = G_Postavke_LOCAL.REZ_DEFAULT_STATUS_ID
            oRezervacija.STATUS_NAZIV = GetRezervationStatusByID(G_Postavke_LOCAL.REZ_DEFAULT_STATUS_ID)
            oRezervacija.RESOURCE_ID = m_Filter.RESURS_ID
            oRezervacija.RESOURCE_NAZIV = m_Filter.RESURS

            If G_Postavke_LOCAL.REZ_USE_REZERVACIJA_ARTIKALS Then

                Dim frm As frm_REZ_RezervacijaItem2 = New frm_REZ_RezervacijaItem2(oRezervacija, 3)
                frm.ShowDialog()
                If frm.ISChanged Then
                    btnFind_Click(Nothing, Nothing)
                End If
            Else
                Dim frm As frm_REZ_RezervacijaItem = New frm_REZ_RezervacijaItem(oRezervacija, 3)
                frm.ShowDialog()
                If frm.ISChanged Then
                    btnFind_Click(Nothing, Nothing)
                End If

            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnDetail_Click(sender As Object, e As EventArgs) Handles btnDetail.Click
        Try
            If grdItems.ActiveRow Is Nothing Then Exit Sub
            ' The ID is read before the reload because rebinding the grid loses the active row. It
            ' is then used to select the same reservation again.
            Dim oId As Integer = GetValue(grdItems.ActiveRow, "RR_ID")

            ' The detail call reports whether something changed. Only then is the list reloaded.
            If ShowRezervationeDetail(oId) Then
                btnFind_Click(Nothing, Nothing)
                GridRowSelect(grdItems, oId, "RR_ID")
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The appointment's DataKey carries the reservation ID, which is used to load it fresh.
    ''' DATUM_IZMJENJEN is stamped before the editor opens in mode 2. With the article editor, the
    ''' list reloads on OK or on any reported change. The other editor reloads on OK only.
    ''' </summary>
    Public Sub EditAppointment(myAppointment As Appointment)
        Try
            Dim ID As Integer = myAppointment.DataKey
            Dim oRezervacija As REZ_ResoutceRezervacija = New REZ_ResoutceRezervacija(ID)
            oRezervacija.DATUM_IZMJENJEN = Now

            If G_Postavke_LOCAL.REZ_USE_REZERVACIJA_ARTIKALS Then
                Dim frm As frm_REZ_RezervacijaItem2 = New frm_REZ_RezervacijaItem2(oRezervacija, 2)
                If frm.ShowDialog() = DialogResult.OK Or frm.ISChanged Then
                    btnFind_Click(Nothing, Nothing)
                End If
            Else
                Dim frm As frm_REZ_RezervacijaItem = New frm_REZ_RezervacijaItem(oRezervacija, 2)
                If frm.ShowDialog() = DialogResult.OK Then
                    btnFind_Click(Nothing, Nothing)
                End If
            End If

        Catch ex As Exception
            ErrorFileWrite(ex.ToString)
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            If grdItems.ActiveRow Is Nothing Then Exit Sub
            ' The record is deleted from storage by ID first, then its row is removed from the
            ' grid. After that, the ID of whichever row became active is read, so the row selected
            ' after the reload is the one next to the deleted reservation.
            If MessageBox.Show("Jeste li sigurni da želite brisati rezervaciju?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim id As Integer = GetValue(grdItems.ActiveRow, "RR_ID")
                Dim oRez As REZ_ResoutceRezervacija = New REZ_ResoutceRezervacija(id)
                oRez.Delete()

                grdItems.PerformAction(UltraGridAction.DeleteRows)

                id = GetValue(grdItems.ActiveRow, "RR_ID")
                btnFind_Click(Nothing, Nothing)
                GridRowSelect(grdItems, id, "RR_ID")
            End If
        Catch ex As Exception
            ' Errors pass through GetErrorMessage and are shown as information, not as an
            ' exception.
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' The filter changes only when the user confirms with a positive company ID. Cancelling keeps
    ''' the previous company. Also runs automatically when cbCompany is ticked after load.
    ''' </summary>
    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try
            Dim frm As frm_BASE_CompanyList = New frm_BASE_CompanyList(1, True, False)
            If frm.ShowDialog = DialogResult.OK Then
                If frm.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.CompanyName = frm.CHOSED_COMPANY_NAME
                    lblCompany.Text = frm.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID = frm.CHOSED_COMPANY_ID
                End If


            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same rule as the company picker: only a confirmed positive user ID replaces KorisnikID, and
    ''' the name goes to both the filter and the label.
    ''' </summary>
    Private Sub btnListResurs_Click(sender As Object, e As EventArgs) Handles btnListResurs.Click
        Try
            Dim frm As frm_BASE_UserList_1 = New frm_BASE_UserList_1(True, True, False)
            If frm.ShowDialog = DialogResult.OK Then
                If frm.CHOSED_USER_ID > 0 Then
                    m_Filter.KorisnikID = frm.CHOSED_USER_ID
                    m_Filter.Korisnik = frm.CHOSED_USER
                    lblResurs.Text = m_Filter.Korisnik
                End If


            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' The company label works as a link, but only once a company has been chosen.
    ''' </summary>
    Private Sub lblCompany_Click(sender As Object, e As EventArgs) Handles lblCompany.Click
        Try
            If m_Filter.CompanyID > 0 Then
                ShowCompanyDetail(m_Filter.CompanyID)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the chosen user's details. With no user chosen, KorisnikID is 0 and nothing happens.
    ''' </summary>
    Private Sub lblUserAssign_Click(sender As Object, e As EventArgs) Handles lblResurs.Click
        Try
            If m_Filter.KorisnikID > 0 Then
                ShowUserDetail(m_Filter.KorisnikID)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the company checkbox: the panel follows the box, and ticking it after load opens the
    ''' user picker.
    ''' </summary>
    Private Sub cbResurs_CheckedChanged(sender As Object, e As EventArgs) Handles cbResurs.CheckedChanged
        panResurs.Visible = cbResurs.Checked
        If cbResurs.Checked And m_FORM_LOADED Then
            btnListResurs_Click(Nothing, Nothing)
        End If
    End Sub
End Class
