' Lets the user build a filter for seller orders, fetch the matching orders from the database and
' work with them in a grid: open, add, delete, print or pick one. SetFilter copies the checkboxes,
' pickers and combos into the shared m_Filter object and builds a readable summary in
' m_FilterIspis through SetIspisFilter. btnFind_Click then hands m_Filter to a loading dialog and
' binds the returned table to grdItems. The constructor goes the other way, pushing an existing
' filter into the controls through LoadFilter, and chooses select or browse mode, which decides
' what a double-click on a row does. Add, detail and delete each rerun the search afterwards and
' reselect a row by SO_ID.
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

Partial Public Class frm_FIN_SellerOrderList_Administration
    Inherits Form

    ''' <summary>
    ''' Runs at the start of every search so that m_Filter matches what the controls show at that
    ''' moment; it both writes the filter fields and rebuilds the summary text shown in lblResult.
    ''' </summary>
    Public Sub SetFilter()
        Try
            ' The summary is rebuilt from nothing on each call, so repeated searches do not pile
            ' up lines from earlier runs.
            m_FilterIspis = ""
            If txtSearch.Text.Trim <> "" Then
                ' The text is trimmed before the test, so text made only of spaces clears
                ' FindString and adds no summary line.
                m_Filter.FindString = txtSearch.Text.Trim
                SetIspisFilter("Partner / naziv naloga / broj narudžbe: '" & m_Filter.FindString & "'")
            Else
                m_Filter.FindString = ""
            End If

            ' The combo's position is stored rather than its text, and LoadFilter puts the combo
            ' back by this same index; the activity line is added to the summary on every run.
            m_Filter.INDEX = cmbComplete.SelectedIndex
            SetIspisFilter("Aktivnost: " & cmbComplete.Text)

            ' Company, contact, status, user and organisational unit stay in the filter only when the box
            ' is checked and something was actually picked. Otherwise the ID is reset to 0 or
            ' Guid.Empty, so an unchecked box cannot leave a stale value behind.
            If cbCompany.Checked And m_Filter.CompanyID > 0 Then
                ' The summary uses the name stored when the company was picked in
                ' btnListComp_Click, not the label text.
                SetIspisFilter("Firma: " & m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                lblCompany.Text = ""
            End If
            ' A contact counts as chosen when its ID differs from Guid.Empty, since the contact
            ' key is a Guid rather than a number.
            If cbKontakt.Checked And m_Filter.ContactID <> Guid.Empty Then
                SetIspisFilter("Kontakt: " & m_Filter.ContactName)
            Else
                m_Filter.ContactID = Guid.Empty
                lblContact.Text = ""
            End If
            ' Status follows the same rule as company: checked and a positive ID, or else the ID
            ' goes back to 0 and the label is cleared.
            If cbStatus.Checked And m_Filter.STATUS_ID > 0 Then
                SetIspisFilter("Status naloga: " & m_Filter.STATUS)
            Else
                m_Filter.STATUS_ID = 0
                lblStatus.Text = ""
            End If

            Dim nYear As Integer
            ' AndAlso means the year text is only parsed when the box is checked; for example text
            ' such as "abc" fails TryParse and YEAR becomes 0.
            If cbGodina.Checked AndAlso Integer.TryParse(cmbYear.Text.Trim, nYear) Then
                ' Empty or non-numeric text leaves the year out of the filter, and the date,
                ' user and unit settings below are still updated.
                m_Filter.YEAR = nYear
                SetIspisFilter("Poslovna godina: " & m_Filter.YEAR.ToString)
            Else
                ' A YEAR of 0 is what LoadFilter reads as no year, leaving the year box unchecked
                ' and the combo hidden next time.
                m_Filter.YEAR = 0
            End If

            If cbDate.Checked Then
                ' The start and end picker values are passed through DateToMinHour and
                ' DateToMaxHour before being stored, and the summary shows the stored values.
                m_Filter.DateFrom = DateToMinHour(dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(dtEnd.Value)
                SetIspisFilter("Nalozi od " & DateToString(m_Filter.DateFrom, False) & " do " & DateToString(m_Filter.DateTo, False))
            Else
                ' Both dates go back to Nothing; LoadFilter tests only DateFrom against Nothing to
                ' decide whether the date panel is shown.
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If

            ' For a user without the administrate permission the constructor keeps this box
            ' checked and locked, so this branch carries the KorisnikID that came in with the
            ' filter whenever that ID is positive.
            If cbUser.Checked And m_Filter.KorisnikID > 0 Then
                SetIspisFilter("Odgovorni korisnik: " & m_Filter.Korisnik)
            Else
                m_Filter.KorisnikID = 0
                lblUserAssign.Text = ""
            End If

            If cbOrgJed.Checked And m_Filter.ORG_UNIT_ID > 0 Then
                SetIspisFilter("Organizacijska jedinica: " & m_Filter.ORG_UNIT_NAME)
            Else
                m_Filter.ORG_UNIT_ID = 0
                lblOrgJed.Text = ""
            End If
        Catch ex As Exception
            ' Fields are written one after another, so an exception here can leave m_Filter partly
            ' updated before the message is shown.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one line to the summary; a newline goes in front only when the text so far is not
    ''' blank. For example, starting empty, "A" gives "A", and then "B" gives "A", a newline and
    ''' "B".
    ''' </summary>
    Public Sub SetIspisFilter(sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then
                m_FilterIspis = m_FilterIspis & vbNewLine
            End If

            m_FilterIspis = m_FilterIspis & sMessage
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Order matters: LoadFilter fills the controls from oFilter first, and the permission block
    ''' below then overrides the user checkbox, panel and list button.
    ''' </summary>
    Sub New(oFilter As BASE_FILTER, bSelectMode As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        lblTitle.Text = "Prodajni nalozi"
        m_Filter = oFilter
        ' Runs before the permission block, so whatever LoadFilter sets on cbUser and panUser is
        ' replaced by the settings below.
        LoadFilter()
        ' bIsSelectActive is read later by the double-click handler and by the SO_LABEL column
        ' setup.
        bIsSelectActive = bSelectMode
        ' Select mode shows panSelect and hides pan2; browse mode does the reverse.
        If bSelectMode = True Then
            panSelect.Visible = True
            pan2.Visible = False
        Else
            panSelect.Visible = False
            pan2.Visible = True
        End If

        ' Administrators start with the user box unchecked and its panel hidden even when the
        ' incoming filter named a user, and they can pick any user from the list.
        If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_SO Then
            cbUser.Checked = False
            panUser.Visible = False
            cbUser.AutoCheck = True
            btnListUsers.Visible = True
        Else
            ' Other users get the box checked with AutoCheck off and the list button hidden, so
            ' they can neither clear the user condition nor choose another user; the label shows
            ' the user already in the filter.
            cbUser.Checked = True
            panUser.Visible = True
            lblUserAssign.Text = m_Filter.Korisnik
            cbUser.AutoCheck = False
            btnListUsers.Visible = False
        End If


    End Sub
    ''' <summary>
    ''' Mirrors SetFilter in reverse: every value that counts as set checks its box, shows its panel
    ''' and fills its label. In the else branches for user and status only the panel is hidden and
    ''' the checkbox is left as it was.
    ''' </summary>
    Sub LoadFilter()
        Try
            If m_Filter.CompanyID > 0 Then
                cbCompany.Checked = True
                panCompany.Visible = True
                lblCompany.Text = m_Filter.CompanyName
            Else
                cbCompany.Checked = False
                panCompany.Visible = False
            End If

            If m_Filter.ContactID <> Guid.Empty Then
                cbKontakt.Checked = True
                panKontakt.Visible = True
                lblContact.Text = m_Filter.ContactName
            Else
                cbKontakt.Checked = False
                panKontakt.Visible = False
            End If

            If m_Filter.YEAR > 0 Then
                cbGodina.Checked = True
                cmbYear.Visible = True
                ' The integer year is assigned to the combo's Text through VB's implicit
                ' conversion to string.
                cmbYear.Text = m_Filter.YEAR
            Else
                cbGodina.Checked = False
                cmbYear.Visible = False
            End If

            ' SetFilter stores Nothing for DateFrom when dates are off, so the default value here
            ' means no date range; DateTo is only read when DateFrom is set.
            If Not m_Filter.DateFrom.Equals(Nothing) Then
                cbDate.Checked = True
                panDate.Visible = True
                dtStart.Value = m_Filter.DateFrom
                dtEnd.Value = m_Filter.DateTo
            Else
                cbDate.Checked = False
                panDate.Visible = False
            End If

            If m_Filter.KorisnikID > 0 Then
                cbUser.Checked = True
                panUser.Visible = True
                lblUserAssign.Text = m_Filter.Korisnik
            Else
                panUser.Visible = False
            End If

            If m_Filter.STATUS_ID > 0 Then
                cbStatus.Checked = True
                panStatus.Visible = True
                lblStatus.Text = m_Filter.STATUS
            Else
                panStatus.Visible = False
            End If


            '21.07.2016:
            cmbComplete.SelectedIndex = m_Filter.INDEX

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Turns a double-click into an action only when it lands on a data cell, so clicks on headers
    ''' or empty grid space do nothing.
    ''' </summary>
    Private Sub grdAccount_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        Try
            Dim pLocation As System.Drawing.Point
            pLocation = System.Windows.Forms.Cursor.Position
            ' ElementFromPoint expects client coordinates, while Cursor.Position gives screen
            ' coordinates, hence the conversion.
            pLocation = grdItems.PointToClient(pLocation)
            Dim oCurrentElement As Infragistics.Win.UIElement
            oCurrentElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(pLocation)
            If oCurrentElement Is Nothing Then
            Else
                ' Walks up from the element under the cursor through its parents, because the
                ' element actually hit may be a child of a cell, such as its text.
                While Not oCurrentElement Is Nothing
                    If oCurrentElement.GetType() Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        If bIsSelectActive = True Then
                            ' In select mode a double-click acts like the OK button; otherwise it
                            ' opens the order details. Exit While makes sure the action runs once
                            ' per click.
                            btnOK_Click(Nothing, Nothing)
                        Else
                            btnDetail_Click(Nothing, Nothing)
                        End If
                        Exit While
                    ElseIf oCurrentElement.GetType() Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf oCurrentElement.Control.GetType() Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    End If

                    oCurrentElement = oCurrentElement.Parent
                End While
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub grdAccount_InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs)
        Try
            ' Rows whose PRICE_NETTO is below zero are drawn in red; any exception, for example
            ' from a missing column, is shown as a message.
            If e.Row.Cells("PRICE_NETTO").Value < 0 Then
                e.Row.Appearance.ForeColor = Color.Red
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub cbCompany_CheckedChanged(sender As Object, e As EventArgs) Handles cbCompany.CheckedChanged
        ' The panel follows the checkbox; the picker opens only while m_FORM_LOADED is True, so a
        ' checkbox set from code before then only shows the panel.
        panCompany.Visible = cbCompany.Checked

        If cbCompany.Checked And m_FORM_LOADED = True Then
            btnListComp_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub cbDate_CheckedChanged(sender As Object, e As EventArgs) Handles cbDate.CheckedChanged
        ' Only toggles the panel; the picker values are read in SetFilter.
        panDate.Visible = cbDate.Checked
    End Sub
    Private Sub cbGodina_CheckedChanged(sender As Object, e As EventArgs) Handles cbGodina.CheckedChanged
        cmbYear.Visible = cbGodina.Checked
    End Sub

    Private m_LIST_COLUMN_FILTER_ACTIVE As Boolean = False

    ''' <summary>
    ''' Changing a column filter in the grid changes how many rows are visible, so the count caption
    ''' is refreshed.
    ''' </summary>
    Private Sub grdData_AfterRowFilterChanged(sender As Object, e As AfterRowFilterChangedEventArgs) Handles grdItems.AfterRowFilterChanged
        SetHeader()
    End Sub

    Public Sub SetHeader()
        Try
            ' Counts only rows that pass the grid's column filters and leaves out group-by rows;
            ' exceptions are ignored because only the caption is affected.
            grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows().Length.ToString
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Runs when the grid lays out its data. Row selection is switched off and the active row is
    ''' shown in bold instead.
    ''' </summary>
    Private Sub grdOffers_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            grdItems.DisplayLayout.Override.SelectTypeRow = SelectType.None
            grdItems.DisplayLayout.Override.ActiveRowAppearance = Nothing
            grdItems.DisplayLayout.Override.ActiveCellAppearance = Nothing
            grdItems.DisplayLayout.Override.ActiveRowAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2

            ' StatusIco is not in the data table; it is added as a bitmap column the first time
            ' and only unhidden when the layout runs again.
            If grdItems.DisplayLayout.Bands(0).Columns.Exists("StatusIco") = False Then
                grdItems.DisplayLayout.Bands(0).Columns.Add("StatusIco")
                grdItems.DisplayLayout.Bands(0).Columns("StatusIco").DataType = GetType(System.Drawing.Bitmap)
            Else
                grdItems.DisplayLayout.Bands(0).Columns("StatusIco").Hidden = False
            End If
            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2
            grdItems.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            grdItems.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.GroupByRowsFooter
            grdItems.DisplayLayout.Bands(0).Summaries.Clear()
            grdItems.DisplayLayout.Bands(0).Columns("StatusIco").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center
            GridSettingsColumns(grdItems, "StatusIco", " ", 30, 0, Infragistics.Win.HAlign.Center, Nothing, False, True, 0, True, False, False, False)
            ' The eighth argument for SO_LABEL depends on the mode: True in browse mode and False
            ' in select mode.
            GridSettingsColumns(grdItems, "SO_LABEL", "Prodajni nalog ", 80, 1, Infragistics.Win.HAlign.Left, Nothing, bIsSelectActive = False, True, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "SO_NAME", "Naziv", 120, 2, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "SO_PARTNER_NARUDZBA_BR", "Broj narudžbenice", 90, 3, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "SOS_NAZIV", "Status", 150, 4, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "PARTNER_NAME", "Partner", 150, 5, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "SO_DATE_DOCUMENT", "Datum" & vbNewLine & "dokumenta", 80, 6, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            GridSettingsColumns(grdItems, "SO_DATE_PLANED_FINISH", "Datum" & vbNewLine & "planiranog završetka", 80, 6, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            '26.07.2016:
            GridSettingsColumns(grdItems, "SO_DATUM_ZAVRSETKA", "Datum" & vbNewLine & "završetka", 80, 7, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            '20.12.2016:
            GridSettingsColumns(grdItems, "SO_PRICE", "Nalog" & vbNewLine & "VPI", 80, 8, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS, 0, False, False, True, False)
            ' The amount columns pass USR_CAN_VIEW_ALL_BILLS as their tenth argument, so how they
            ' are set up depends on that permission of the logged-in user.
            GridSettingsColumns(grdItems, "SO_PDV", "Nalog" & vbNewLine & "porez", 80, 9, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS, 0, False, False, True, False)
            GridSettingsColumns(grdItems, "SO_TOTAL", "Nalog" & vbNewLine & "VPI + porez", 80, 10, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS, 0, False, False, True, False)
            GridSettingsColumns(grdItems, "BILL_TOTAL", "Računi" & vbNewLine & "MPI", 80, 11, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "BILL_LAST", "Datum zadnjeg" & vbNewLine & "računa", 80, 12, Infragistics.Win.HAlign.Left, "dd.MM.yyyy", False, G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS, 0, False, False, False, False)
            '2020-05-02 - Recepti
            GridSettingsColumns(grdItems, "RCPT_LABEL", "Recept", 80, 13, Infragistics.Win.HAlign.Left, Nothing, True, G_Postavke_DB.FIN_HAVE_HZZO_RECEPTI, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "OFF_LABEL", "Ponuda", 100, 14, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "SO_SEND_MAIL_ADDRESS", "Automatsko kreiranje računa - eMail-ovi", 100, 15, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "SO_NUM_PRINT", "Automatsko kreiranje računa - Broj primjeraka za ispis", 60, 16, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "AKCIJA", "", 80, 17, Infragistics.Win.HAlign.Center, Nothing, True, True, 0, True, False, False, False)
            GridSettingsColumns(grdItems, "SOS_COLOR", "", 80, 18, Infragistics.Win.HAlign.Center, Nothing, False, False, 0, True, False, False, False)
            GridSettingsColumns(grdItems, "SOS_IS_FINAL", "", 80, 19, Infragistics.Win.HAlign.Center, Nothing, False, False, 0, True, False, False, False)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' SetFilter runs first so the filter passed on reflects the current controls; the data is
    ''' fetched inside a modal frm_BASE_DB_Get that is given action 702 and m_Filter.
    ''' </summary>
    Public Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        Try

            SetFilter()

            Dim frmDBGet As New frm_BASE_DB_Get
            frmDBGet.SetAction(702, m_Filter)

            frmDBGet.ShowDialog()
            ' On success the result table is bound, the summary goes to lblResult, the row count
            ' caption is set as in SetHeader and focus moves to the grid; on failure the dialog's
            ' error text is shown and the grid keeps its earlier rows.
            If frmDBGet.isOK = True Then
                m_dtResult = frmDBGet.ResObj
                grdItems.DataSource = m_dtResult
                lblResult.Text = m_FilterIspis
                grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows().Length.ToString
                Me.ActiveControl = grdItems
            Else
                MessageBox.Show(frmDBGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            frmDBGet.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            ' An empty result stops printing with an information message.
            If m_dtResult.Rows.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The ShowReportPreview user setting chooses between a preview form and printing
            ' straight away.
            If My.Settings.ShowReportPreview = True Then
                Dim frm_1 As New frm_Report
                frm_1.ShowDialog()
                frm_1.Dispose()
            Else
                Dim myReport As New Microsoft.Reporting.WinForms.LocalReport
                Dim modPrintReports As New BASE_PrintReport
                modPrintReports.PrintReport(myReport, 1, "", "")
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Try
            ' Adding needs the administrate permission; without it the user only gets a message.
            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_SO = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            Dim frmSellOrder As New frm_FIN_SellerOrder
            ' The new-order form is given the current filter together with a mode value of 3.
            frmSellOrder.SetMode(3, m_Filter)
            frmSellOrder.ShowDialog()

            ' The search only reruns when the order form reports a change, and then the saved
            ' order's ID is used to select its row in the new results.
            If frmSellOrder.ISChanged = True Then
                btnFind_Click(Nothing, Nothing)
                GridRowSelect(grdItems, frmSellOrder.m_SellerOrder.ID, "SO_ID")
            End If

            frmSellOrder.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Overridable so a derived form can replace it; in browse mode a double-click on a cell comes
    ''' here too.
    ''' </summary>
    Protected Overridable Sub btnDetail_Click(sender As Object, e As EventArgs) Handles btnDetail.Click
        Try
            If grdItems.ActiveRow Is Nothing Then Exit Sub

            Dim nSellOrder As Integer = GetValue(grdItems.ActiveRow, "SO_ID")
            Try
                ' A row whose SO_ID reads as 0 opens nothing.
                If nSellOrder = 0 Then
                    Exit Sub
                End If
                Dim oSellerOrder As New FIN_SellerOrder(nSellOrder)

                Dim frmSellOrder As New frm_FIN_SellerOrder
                frmSellOrder.LoadData(oSellerOrder)
                frmSellOrder.ShowDialog()

                If frmSellOrder.ISChanged = True Then
                    btnFind_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, frmSellOrder.m_SellerOrder.ID, "SO_ID")
                End If

                frmSellOrder.Dispose()

            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            If grdItems.ActiveRow Is Nothing Then Exit Sub

            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_SO = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Deletion needs an active row, the administrate permission and a Yes answer, checked
            ' in that order.
            If MessageBox.Show("Jeste li sigurni da želite brisati prodajni nalog?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub

            Dim nSellOrder As Integer = GetValue(grdItems.ActiveRow, "SO_ID")
            Dim oSellOrder As New FIN_SellerOrder(nSellOrder)
            oSellOrder.Delete()

            ' After the database delete the row is also removed from the grid, then the SO_ID of
            ' the row that is active afterwards is used to reselect a row once the search has
            ' rerun.
            grdItems.PerformAction(UltraGridAction.DeleteRows)
            nSellOrder = GetValue(grdItems.ActiveRow, "SO_ID")
            btnFind_Click(Nothing, Nothing)
            GridRowSelect(grdItems, nSellOrder, "SO_ID")


        Catch ex As Exception
            ' Errors from deleting go through GetErrorMessage and appear as an information box,
            ' unlike the other handlers.
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try
            Dim oListComp As New frm_BASE_CompanyList(1, True, False)
            ' Cancelling the picker, or picking no company (ID 0), leaves the company fields in
            ' the filter as they were.
            If oListComp.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                If oListComp.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.CompanyName = oListComp.CHOSED_COMPANY_NAME
                    lblCompany.Text = oListComp.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID = oListComp.CHOSED_COMPANY_ID
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnListUsers_Click(sender As Object, e As EventArgs) Handles btnListUsers.Click
        Try
            Dim oListComp As New frm_BASE_UserList_1(True, True, False)
            ' Works like the company picker: only an OK with a positive user ID changes
            ' KorisnikID, the user name and the label.
            If oListComp.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                If oListComp.CHOSED_USER_ID > 0 Then
                    m_Filter.KorisnikID = oListComp.CHOSED_USER_ID
                    m_Filter.Korisnik = oListComp.CHOSED_USER
                    lblUserAssign.Text = m_Filter.Korisnik
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
