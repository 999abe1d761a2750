' Shows sales-order article lines in an Infragistics grid and lets the user narrow, browse, pick
' and export them. The company, user, status and organisation-unit pickers write the chosen IDs
' and names into m_Filter and the matching labels. btnFind_Click calls SetFilter and passes
' m_Filter to a frm_BASE_DB_Get dialog. The returned table is bound to grdItems, whose
' InitializeLayout handler then sets columns and footer sums. The add, edit, delete and auto-bill
' handlers open other forms and then rerun btnFind_Click, reselecting a row by SO_ID.
' bIsSelectActive decides what Enter does in the grid, and m_FORM_LOADED keeps checkbox toggles
' from opening pickers until it is set.
Partial Public Class frm_IZV_FIN_SO_ARTIKLI_POJED
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs when grdItems binds a data source, which btnFind_Click triggers, so each search
    ''' reapplies colours, captions, widths and footer sums. Every column key used here must exist
    ''' in the table returned by the FIN_SO_ARTIKLI_POJED_Get action. A missing key such as TOTAL
    ''' throws, and the remaining layout steps are skipped.
    ''' </summary>
    Private Sub grdOffers_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try

            DRATATO.mod_GUI.GridSettingsColors(grdItems, True)

            ' For Header
            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2

            grdItems.DisplayLayout.Bands(0).GroupHeadersVisible = False

            ' The visible group-by box and the OutlookGroupBy view let users group rows by
            ' dragging headers, which is why btnFind_Click counts only non-group-by rows.
            grdItems.DisplayLayout.GroupByBox.Hidden = False

            ' View
            grdItems.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy


            ' Footer captions are hidden and the sums are fixed at the bottom, so they stay in
            ' view while the rows scroll.
            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            grdItems.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed


            ' Clearing first means exactly the three sums added below exist after this handler
            ' runs, whatever the band held before.
            grdItems.DisplayLayout.Bands(0).Summaries.Clear()
            ' Sums the TOTAL column. The format adds group separators and two decimals after a
            ' literal leading space, so 1234.5 shows as " 1,234.50", with separator characters
            ' taken from the current culture.
            Dim SummSplit As Infragistics.Win.UltraWinGrid.SummarySettings = grdItems.DisplayLayout.Bands(0).Summaries.Add(Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns("TOTAL"))
            SummSplit.DisplayFormat = "{0: #,##0.00}"
            SummSplit.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            SummSplit.SummaryPosition = Infragistics.Win.UltraWinGrid.SummaryPosition.Right
            SummSplit.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            SummSplit.Appearance.TextTrimming = Infragistics.Win.TextTrimming.None
            SummSplit.Appearance.TextVAlign = Infragistics.Win.VAlign.Default


            ' The TOTAL_BRUTO sum uses the same format but adds a light grey background and top
            ' vertical alignment, unlike the TOTAL sum above.
            SummSplit = grdItems.DisplayLayout.Bands(0).Summaries.Add(Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns("TOTAL_BRUTO"))
            SummSplit.DisplayFormat = "{0: #,##0.00}"
            SummSplit.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            SummSplit.Appearance.BackColor = Color.LightGray
            SummSplit.SummaryPosition = Infragistics.Win.UltraWinGrid.SummaryPosition.Right
            SummSplit.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            SummSplit.Appearance.TextTrimming = Infragistics.Win.TextTrimming.None
            SummSplit.Appearance.TextVAlign = Infragistics.Win.VAlign.Top

            ' The quantity sum also uses two decimals, so a whole total such as 12 is shown as "
            ' 12.00".
            SummSplit = grdItems.DisplayLayout.Bands(0).Summaries.Add(Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns("SOA_COUNT"))
            SummSplit.DisplayFormat = "{0: #,##0.00}"
            SummSplit.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            SummSplit.Appearance.BackColor = Color.LightGray
            SummSplit.SummaryPosition = Infragistics.Win.UltraWinGrid.SummaryPosition.Right
            SummSplit.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            SummSplit.Appearance.TextTrimming = Infragistics.Win.TextTrimming.None
            SummSplit.Appearance.TextVAlign = Infragistics.Win.VAlign.Top


            ' For SO_LABEL the seventh argument follows the form mode (Not bIsSelectActive), while
            ' every other column here passes a fixed True or False.
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "SO_LABEL", "Prodajni nalog ", 80, 0, Infragistics.Win.HAlign.Left, Nothing, Not bIsSelectActive, True, 0, False, False, False, False)
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "SO_NAME", "Naziv", 120, 1, Infragistics.Win.HAlign.Left, Nothing)
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "SOS_NAZIV", "Status", 150, 2, Infragistics.Win.HAlign.Left, Nothing)
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "PARTNER_NAME", "Partner", 150, 3, Infragistics.Win.HAlign.Left, Nothing)
            ' Captions joined with vbCrLf are split over the two header lines set by
            ' ColHeaderLines = 2, for example "Datum" above "dokumenta".
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "SO_DATE_DOCUMENT", "Datum" & vbCrLf & "dokumenta", 80, 4, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "SO_DATE_PLANED_FINISH", "Datum" & vbCrLf & "planiranog završetka", 80, 5, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "AG_NAME", "Grupa" & vbCrLf & "artikla", 80, 6, Infragistics.Win.HAlign.Left, Nothing, False, True, 0, False, False, False, False)
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "ART_NAZIV", "Artikal", 80, 7, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "ART_SIFRA", "Šifra", 80, 8, Infragistics.Win.HAlign.Left, Nothing, False, True, 0, False, False, False, False)
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "CompanyNameDobavljac", "Dobavljač", 100, 9, Infragistics.Win.HAlign.Left, Nothing, False, True, 0, False, False, False, False)

            ' The description column gets the widest setting, 200, and is made multi-line below.
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "SOA_ART_OPIS", "Opis" & vbCrLf & "artikla", 200, 11, Infragistics.Win.HAlign.Left, Nothing, False, True, 0, False, False, False, False)

            ' Numeric columns are right aligned and use the same "#,##0.00" pattern as the footer
            ' sums, so the values line up with their totals.
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "SOA_COUNT", "Količina", 70, 12, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "SOA_PRICE", "VPC", 80, 13, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "SOA_DISCOUNT", "Popust (%)", 80, 14, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "TOTAL", "VP" & vbNewLine & "iznos", 80, 15, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)


            ' Free row sizing plus multi-line cells let a long article description wrap and grow
            ' its row height instead of being cut off.
            grdItems.DisplayLayout.Bands(0).Columns("SOA_ART_OPIS").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdItems.DisplayLayout.Bands(0).Columns("SOA_ART_OPIS").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdItems.DisplayLayout.Bands(0).Columns("SOA_ART_OPIS").CellMultiLine = Infragistics.Win.DefaultableBoolean.True


        Catch ex As Exception
            ' Any failure stops the remaining layout steps at that point and is only reported, so
            ' the grid still shows with whatever settings were already applied.
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#Region "BTN MEETINGS FIND"
    ''' <summary>
    ''' Central refresh routine, also called with Nothing arguments after add, edit, delete and
    ''' auto-bill, and on Enter in the search box. SetFilter runs first, so whatever it changes in
    ''' m_Filter goes into the fetch.
    ''' </summary>
    Public Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click

        Try

            SetFilter()

            Dim frmDbGet As New frm_BASE_DB_Get
            ' The dialog runs the FIN_SO_ARTIKLI_POJED_Get action with m_Filter, and reports back
            ' through isOK, ResObj and m_bw_ErrMess. m_dtResult keeps the table for the print
            ' check.
            frmDbGet.SetAction(ELTAREN.mod_PRODAJA.DB_ACTIONS.FIN_SO_ARTIKLI_POJED_Get, m_Filter)
            frmDbGet.ShowDialog()
            If frmDbGet.isOK Then
                m_dtResult = frmDbGet.ResObj
                grdItems.DataSource = m_dtResult
                lblResult.Text = m_FilterIspis
                ' GetFilteredInNonGroupByRows skips group header rows and rows hidden by grid
                ' filters. For example, 40 data rows grouped into 5 groups still report 40.
                grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
                Me.ActiveControl = grdItems
            Else
                MessageBox.Show(frmDbGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' The dialog is disposed on both the success and the error branch. An exception raised
            ' earlier jumps past this line to the catch.
            frmDbGet.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#Region "Button print"
    ''' <summary>
    ''' Refuses to print an empty result. Otherwise My.Settings.ShowReportPreview chooses between
    ''' showing frm_Report and sending a new LocalReport straight to BASE_PrintReport.PrintReport.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            If m_dtResult.Rows.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            Dim frmRep As New frm_Report
            If My.Settings.ShowReportPreview Then
                frmRep.ShowDialog()
            Else
                Dim rpt_Report As New Microsoft.Reporting.WinForms.LocalReport
                Dim cBaseReport As New DRATATO.BASE_PrintReport
                cBaseReport.PrintReport(rpt_Report, 1, "", "")
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

#Region "Add Tender"
    ''' <summary>
    ''' Checks USR_CAN_ADMINISTRATE_SO before opening the order form in AddMode. Only if that form
    ''' reports ISChanged does it rerun the search and select a grid row whose SO_ID matches the new
    ''' order's ID.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try

            If Not DRATATO.mod_Global.G_Korisnik_Logged.USR_CAN_ADMINISTRATE_SO Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & Chr(13) & Chr(10) & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            Dim frmSO As New frm_FIN_SellerOrder
            frmSO.SetMode(DRATATO.BASE_FRM_MODE.AddMode, Nothing)


            frmSO.ShowDialog()
            If frmSO.ISChanged Then
                btnFind_Click(Nothing, Nothing)
                DRATATO.mod_Functions.GridRowSelect(grdItems, frmSO.m_SellerOrder.ID, "SO_ID")
            End If
            frmSO.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

#Region "Edit component"
    ''' <summary>
    ''' Also reached by Enter in the grid when not in select mode. Returns with no active row, and
    ''' does nothing when the row's SO_ID is 0.
    ''' </summary>
    Private Sub btnDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try

            Dim frmSO As frm_FIN_SellerOrder
            Dim nOfferID As Integer
            If grdItems.ActiveRow Is Nothing Then
                Return
            End If
            ' Several article rows can carry the same SO_ID, so any line of an order opens that
            ' whole order.
            nOfferID = CInt(DRATATO.mod_Global.GetValue(grdItems.ActiveRow, "SO_ID"))
            Try
                If nOfferID <> 0 Then
                    Dim selItem As New FIN_SellerOrder(nOfferID)
                    frmSO = New frm_FIN_SellerOrder
                    frmSO.LoadData(selItem)
                    frmSO.ShowDialog()
                    ' The search is rerun only when the edit form reports a change, and the edited
                    ' order is then reselected by SO_ID.
                    If frmSO.ISChanged Then
                        btnFind_Click(Nothing, Nothing)
                        DRATATO.mod_Functions.GridRowSelect(grdItems, frmSO.m_SellerOrder.ID, "SO_ID")
                    End If
                    frmSO.Dispose()
                End If

            Catch ex As Exception
                DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
#End Region

#Region "Delete Component"
    ''' <summary>
    ''' Checks run in order: an active row, then the admin right, then a Yes confirmation. Only then
    ''' is the whole sales order deleted through FIN_SellerOrder.Delete and the grid row removed.
    ''' Errors go through GetErrorMessage and are shown as information.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try


            If grdItems.ActiveRow Is Nothing Then
                Return
            End If
            If Not DRATATO.mod_Global.G_Korisnik_Logged.USR_CAN_ADMINISTRATE_SO Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & Chr(13) & Chr(10) & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            If MessageBox.Show("Jeste li sigurni da želite brisati prodajni nalog?", "Upit", _
                            MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                Return
            End If
            Dim nSOID As Integer = CInt(DRATATO.mod_Global.GetValue(grdItems.ActiveRow, "SO_ID"))
            Dim selItem As New FIN_SellerOrder(nSOID)
            selItem.Delete()

            grdItems.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.DeleteRows)

            ' After DeleteRows the grid moves its active row. That row's SO_ID is read before the
            ' refresh, so the reloaded grid selects an order next to the deleted one.
            nSOID = CInt(DRATATO.mod_Global.GetValue(grdItems.ActiveRow, "SO_ID"))
            btnFind_Click(Nothing, Nothing)
            DRATATO.mod_Functions.GridRowSelect(grdItems, nSOID, "SO_ID")


        Catch ex As Exception
            MessageBox.Show(DRATATO.Mod_Main.GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub
#End Region


    ''' <summary>
    ''' Opens the company picker. The filter and label change only on OK with a positive ID, so
    ''' Cancel or ID 0 keeps the previous company.
    ''' </summary>
    Private Sub btnListComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListComp.Click
        Dim frmComList As DRATATO.frm_BASE_CompanyList
        Try

            frmComList = New DRATATO.frm_BASE_CompanyList(1, True, False)
            If frmComList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frmComList.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.CompanyName = frmComList.CHOSED_COMPANY_NAME
                    lblCompany.Text = frmComList.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID = frmComList.CHOSED_COMPANY_ID
                End If
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


#Region "BTN LIST USER"
    ''' <summary>
    ''' The user picker follows the same rule: only OK with CHOSED_USER_ID &gt; 0 replaces
    ''' KorisnikID and Korisnik. The label is then filled from m_Filter.
    ''' </summary>
    Private Sub btnListUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListUsers.Click
        Dim frmUserList As DRATATO.frm_BASE_UserList_1

        Try

            frmUserList = New DRATATO.frm_BASE_UserList_1(True, True, False)
            If frmUserList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frmUserList.CHOSED_USER_ID > 0 Then
                    m_Filter.KorisnikID = frmUserList.CHOSED_USER_ID
                    m_Filter.Korisnik = frmUserList.CHOSED_USER
                    lblUserAssign.Text = m_Filter.Korisnik
                End If
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Opens company details only once a company has been chosen, meaning CompanyID is greater than
    ''' 0.
    ''' </summary>
    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Try

            If m_Filter.CompanyID > 0 Then
                DRATATO.mod_Functions.ShowCompanyDetail(m_Filter.CompanyID)
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

#Region "Click useractivity"
    ''' <summary>
    ''' Opens user details only once a user has been chosen, meaning KorisnikID is greater than 0.
    ''' </summary>
    Private Sub lblUserAssign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUserAssign.Click
        Try

            If m_Filter.KorisnikID > 0 Then
                DRATATO.mod_Functions.ShowUserDetail(m_Filter.KorisnikID)
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
#End Region

#Region "user check"
    ''' <summary>
    ''' Checking the box shows the user panel and, once the form is loaded, opens the picker at
    ''' once. Unchecking only hides the panel and leaves m_Filter unchanged.
    ''' </summary>
    Private Sub cbUser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUser.CheckedChanged
        panUser.Visible = cbUser.Checked
        If cbUser.Checked And m_FORM_LOADED Then
            btnListUsers_Click(Nothing, Nothing)
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Export variant that names the sheet "Prodajni_nalozi" and starts the grid one row below the
    ''' title. It returns without any message when the user lacks CanExportToExcell.
    ''' </summary>
    Private Sub btnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try


            If Not DRATATO.mod_Global.G_Korisnik_Logged.CanExportToExcell Then
                Return
            End If

            Dim dlg As New SaveFileDialog
            With dlg
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With
            Dim strFILE_NAME As String

            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                strFILE_NAME = dlg.FileName
            Else
                Return
            End If

            Dim oWorkbook As Infragistics.Documents.Excel.Workbook
            oWorkbook = New Infragistics.Documents.Excel.Workbook

            Dim CilindarSheet As Infragistics.Documents.Excel.Worksheet = oWorkbook.Worksheets.Add("Prodajni_nalozi")
            CilindarSheet.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            ' Font height is given in twentieths of a point, so 20 * 15 = 300 gives a 15 pt title.
            CilindarSheet.Rows(0).Cells(0).CellFormat.Font.Height = 20 * 15
            ' Cell A1 holds m_FilterIspis, the same text shown in lblResult, so the file records
            ' which filter produced the rows.
            CilindarSheet.Rows(0).Cells(0).Value = m_FilterIspis
            UltraGridExcelExporter1.Export(grdItems, CilindarSheet, 1, 0)
            oWorkbook.Save(strFILE_NAME)
            Cursor.Current = Cursors.Default
            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & Chr(13) & Chr(10) & strFILE_NAME _
                               & Chr(13) & Chr(10) & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, _
                               MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                Dim oFile As New System.Diagnostics.Process
                ' The saved path itself is the FileName, so the system opens it with the program
                ' associated with .xls and passes the quoted path plus "/e" as arguments.
                oFile.StartInfo.Arguments = """" & strFILE_NAME & """ /e"
                oFile.StartInfo.FileName = strFILE_NAME
                oFile.Start()
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

    Private Sub lblTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTitle.Click

    End Sub

#Region "OK BUTTON"
    ''' <summary>
    ''' Used in select mode. It stores the active row's SO_ID and SO_LABEL, and also the grid's
    ''' selected rows, which may differ from the active row. Setting DialogResult closes a modal
    ''' dialog, and with no active row the form stays open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try


            If grdItems.ActiveRow IsNot Nothing Then

                CHOSED_ID = CInt(DRATATO.mod_Global.GetValue(grdItems.ActiveRow, "SO_ID"))
                CHOSED_NAME = CStr(DRATATO.mod_Global.GetValue(grdItems.ActiveRow, "SO_LABEL"))

                CHOSED_ROWS = grdItems.Selected.Rows
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "BTN CANCEL"
    ''' <summary>
    ''' Setting DialogResult to Cancel closes the form when it was shown modally, leaving the
    ''' CHOSED_ values unset by this path.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
#End Region

#Region "Grid key down"
    ''' <summary>
    ''' Enter returns the current row as the choice when bIsSelectActive is set. Otherwise it opens
    ''' that row's sales order for editing.
    ''' </summary>
    Private Sub grdItems_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdItems.KeyDown
        If e.KeyCode = Keys.Enter Then
            If bIsSelectActive Then
                btnOK_Click(Nothing, Nothing)
            Else
                btnDetail_Click(Nothing, Nothing)
            End If
        End If

    End Sub
#End Region

#Region "KEY DOWN"
    ''' <summary>
    ''' Enter in the search box runs the same search as the Find button.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            btnFind_Click(Nothing, Nothing)
        End If
    End Sub
#End Region

#Region "Status Check"
    ''' <summary>
    ''' Same pattern as the user checkbox: show the status panel, and after load open the status
    ''' picker right away.
    ''' </summary>
    Private Sub cbStatus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbStatus.CheckedChanged
        panStatus.Visible = cbStatus.Checked
        If cbStatus.Checked And m_FORM_LOADED Then
            btnStatusLista_Click(Nothing, Nothing)
        End If
    End Sub
#End Region


    ''' <summary>
    ''' After OK, the picker's own grid is still read for its active row, taking SOS_ID and
    ''' SOS_NAZIV. If no row is active, the previous status filter is kept.
    ''' </summary>
    Private Sub btnStatusLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStatusLista.Click
        Dim frmSellerOrderStatusList As frm_FIN_SellerOrderStatusLista

        Try

            frmSellerOrderStatusList = New frm_FIN_SellerOrderStatusLista(True, False)
            If frmSellerOrderStatusList.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frmSellerOrderStatusList.grdItems.ActiveRow IsNot Nothing Then
                    m_Filter.STATUS_ID = CInt(DRATATO.mod_Global.GetValue(frmSellerOrderStatusList.grdItems.ActiveRow, "SOS_ID"))
                    m_Filter.STATUS = CStr(DRATATO.mod_Global.GetValue(frmSellerOrderStatusList.grdItems.ActiveRow, "SOS_NAZIV"))
                    lblStatus.Text = m_Filter.STATUS
                End If
            End If

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub UltraLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOrgJed.Click

    End Sub


#Region "Check Changed"
    ''' <summary>
    ''' Shows the organisation-unit panel and, after load, opens the organisation-unit picker
    ''' immediately when the box is checked.
    ''' </summary>
    Private Sub cbOrgJed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbOrgJed.CheckedChanged
        panOrgJed.Visible = cbOrgJed.Checked
        If cbOrgJed.Checked And m_FORM_LOADED Then
            btnListOrgJed_Click(Nothing, Nothing)
        End If
    End Sub
#End Region

#Region "BUTTON ORG UNIT LIST"
    ''' <summary>
    ''' Unlike the company and user pickers, there is no ID check here: any OK result overwrites
    ''' ORG_UNIT_ID and ORG_UNIT_NAME. Errors use a caption from SetControlStatic.
    ''' </summary>
    Private Sub btnListOrgJed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListOrgJed.Click
        Dim frmOrgJed As DRATATO.frm_BASE_OrganisationUnitLista

        Try

            frmOrgJed = New DRATATO.frm_BASE_OrganisationUnitLista(True)
            If frmOrgJed.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_Filter.ORG_UNIT_ID = frmOrgJed.CHOSED_ID
                m_Filter.ORG_UNIT_NAME = frmOrgJed.CHOSED_NAME
                lblOrgJed.Text = frmOrgJed.CHOSED_NAME
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, DRATATO.mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region

#Region "BTN auto bill"
    ''' <summary>
    ''' The dialog's result is not checked, so the search always reruns afterwards and the grid
    ''' reflects whatever the dialog did.
    ''' </summary>
    Private Sub btnAutoBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            ' Show form for select period and load action
            Dim frmDlg As New frm_FIN_BillAutomatic
            frmDlg.ShowDialog()
            frmDlg.Dispose()
            btnFind_Click(Nothing, Nothing)
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' The wired Excel export names the sheet "SO-ARTIKLI" and starts the grid at row index 2,
    ''' leaving a blank row under the title in A1.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Try


            If Not DRATATO.mod_Global.G_Korisnik_Logged.CanExportToExcell Then
                Return
            End If

            Dim dlg As New SaveFileDialog
            With dlg
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With
            Dim strFILE_NAME As String

            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                strFILE_NAME = dlg.FileName
            Else
                Return
            End If

            Dim oWorkbook As Infragistics.Documents.Excel.Workbook
            oWorkbook = New Infragistics.Documents.Excel.Workbook

            Dim CilindarSheet As Infragistics.Documents.Excel.Worksheet = oWorkbook.Worksheets.Add("SO-ARTIKLI")
            CilindarSheet.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            CilindarSheet.Rows(0).Cells(0).CellFormat.Font.Height = 20 * 15
            CilindarSheet.Rows(0).Cells(0).Value = m_FilterIspis
            ' Grid rows, group-by state and visible columns go into the sheet starting at row
            ' index 2, column 0.
            UltraGridExcelExporter1.Export(grdItems, CilindarSheet, 2, 0)
            oWorkbook.Save(strFILE_NAME)
            Cursor.Current = Cursors.Default
            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & Chr(13) & Chr(10) & strFILE_NAME _
                               & Chr(13) & Chr(10) & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, _
                               MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                Dim oFile As New System.Diagnostics.Process
                oFile.StartInfo.Arguments = """" & strFILE_NAME & """ /e"
                oFile.StartInfo.FileName = strFILE_NAME
                oFile.Start()
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub
End Class
