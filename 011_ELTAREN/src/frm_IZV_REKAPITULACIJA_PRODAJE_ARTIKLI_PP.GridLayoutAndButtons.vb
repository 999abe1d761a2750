' Shapes and drives a result grid of article rows: it configures columns and sum footers, runs a
' search through a data-fetch dialog, groups rows by group or parent group, and prints, deletes or
' returns the chosen rows. A search builds the shared m_dvResult DataView and binds it to
' grdItems, which raises the grid's InitializeLayout; both print handlers later read m_dvResult
' and m_FilterIspis. Because of this, a search must run before printing. The grouping radio
' buttons re-sort the grid and persist their choice to the local settings file. m_Filter collects
' the search options, including the business premises picked in its own dialog, and is passed to
' every search.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Global
Imports DRATATO.mod_Licenca
Imports System.Windows
Imports DRATATO.DB.Connection
Partial Public Class frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_PP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs whenever grdItems gets a data source, which btnFind_Click does on every successful
    ''' search. The Summaries.Exists checks stop repeated binds from adding a second footer for the
    ''' same column. The Columns.Exists checks skip a footer when the fetched result lacks that
    ''' column.
    ''' </summary>
    Private Sub grdOffers_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            Dim fieldName As String

            mod_GUI.GridSettingsColors(grdItems, True)

            With grdItems.DisplayLayout.Bands(0)
                ' Two header lines are set because most captions set below contain a vbCrLf and
                ' split over two lines.
                .ColHeaderLines = 2
                .GroupHeadersVisible = False
            End With

            ' The group-by box is hidden, so grouping is set through the radio buttons in
            ' rbBerGrupiranja_CheckedChanged rather than by dragging headers. The OutlookGroupBy
            ' style is what lets those sorted columns form group rows.
            grdItems.DisplayLayout.GroupByBox.Hidden = True

            grdItems.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy

            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            ' BottomFixed keeps the sum row pinned at the bottom of the grid instead of scrolling
            ' with the data rows.
            grdItems.DisplayLayout.Override.SummaryDisplayArea = SummaryDisplayAreas.BottomFixed

            fieldName = "PRODAJNI_POPUST"
            ' Each block like this adds one Sum footer keyed by the column name, right-aligned and
            ' bold. The format "{0:#,##0.00}" shows a total of 1234.5 as 1,234.50, with the
            ' separators taken from the current culture. The same pattern repeats for the other
            ' summed amount and quantity columns.
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(fieldName) And grdItems.DisplayLayout.Bands(0).Columns.Exists(fieldName) Then
                With grdItems.DisplayLayout.Bands(0).Summaries.Add(fieldName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(fieldName), SummaryPosition.Right)
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).DisplayFormat = "{0:#,##0.00}"
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).Appearance.TextHAlign = HAlign.Right
                End With
            End If

            fieldName = "PRODAJNI_PDV"
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(fieldName) And grdItems.DisplayLayout.Bands(0).Columns.Exists(fieldName) Then
                With grdItems.DisplayLayout.Bands(0).Summaries.Add(fieldName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(fieldName), SummaryPosition.Right)
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).DisplayFormat = "{0:#,##0.00}"
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).Appearance.TextHAlign = HAlign.Right
                End With
            End If

            fieldName = "PRODAJNI_PNP"
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(fieldName) And grdItems.DisplayLayout.Bands(0).Columns.Exists(fieldName) Then
                With grdItems.DisplayLayout.Bands(0).Summaries.Add(fieldName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(fieldName), SummaryPosition.Right)
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).DisplayFormat = "{0:#,##0.00}"
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).Appearance.TextHAlign = HAlign.Right
                End With
            End If

            fieldName = "PRODAJNI_IZNOS"
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(fieldName) And grdItems.DisplayLayout.Bands(0).Columns.Exists(fieldName) Then
                With grdItems.DisplayLayout.Bands(0).Summaries.Add(fieldName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(fieldName), SummaryPosition.Right)
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).DisplayFormat = "{0:#,##0.00}"
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).Appearance.TextHAlign = HAlign.Right
                End With
            End If

            fieldName = "NABAVNI_IZNOS"
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(fieldName) And grdItems.DisplayLayout.Bands(0).Columns.Exists(fieldName) Then
                With grdItems.DisplayLayout.Bands(0).Summaries.Add(fieldName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(fieldName), SummaryPosition.Right)
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).DisplayFormat = "{0:#,##0.00}"
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).Appearance.TextHAlign = HAlign.Right
                End With
            End If

            fieldName = "KOLICINA"
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(fieldName) And grdItems.DisplayLayout.Bands(0).Columns.Exists(fieldName) Then
                With grdItems.DisplayLayout.Bands(0).Summaries.Add(fieldName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(fieldName), SummaryPosition.Right)
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).DisplayFormat = "{0:#,##0.00}"
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).Appearance.TextHAlign = HAlign.Right
                End With
            End If

            fieldName = "PRODAJNI_VPC"
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(fieldName) And grdItems.DisplayLayout.Bands(0).Columns.Exists(fieldName) Then
                With grdItems.DisplayLayout.Bands(0).Summaries.Add(fieldName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(fieldName), SummaryPosition.Right)
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).DisplayFormat = "{0:#,##0.00}"
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).Appearance.TextHAlign = HAlign.Right
                End With
            End If

            fieldName = "PN_IZNOS"
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(fieldName) And grdItems.DisplayLayout.Bands(0).Columns.Exists(fieldName) Then
                With grdItems.DisplayLayout.Bands(0).Summaries.Add(fieldName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(fieldName), SummaryPosition.Right)
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).DisplayFormat = "{0:#,##0.00}"
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    grdItems.DisplayLayout.Bands(0).Summaries(fieldName).Appearance.TextHAlign = HAlign.Right
                End With
            End If

            ' The arguments give the column key, the two-line caption, the width, the display
            ' position from 0 up to 17, the alignment, and, for numeric columns, the same number
            ' format used by the footers.
            mod_GUI.GridSettingsColumns(grdItems, "ART_SIFRA", "Šifra" & vbCrLf & "artikla", 150, 0, HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(grdItems, "ART_NAZIV", "Naziv" & vbCrLf & "artikla", 200, 1, HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(grdItems, "AG_NAME", "Grupa", 50, 2, HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(grdItems, "AGM_NAME", "Nad grupa", 50, 3, HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(grdItems, "ART_MJERA", "Mjera", 50, 4, HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(grdItems, "TAX_NAME", "Porezna" & vbCrLf & "tarifa", 80, 5, HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(grdItems, "KOLICINA", "Količina", 50, 6, HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "BA_PRICE", "VP" & vbCrLf & "cijena", 90, 7, HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "BA_MPC", "MP" & vbCrLf & "cijena", 90, 8, HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "BA_MPC_WITH_DISCOUNT", "MPC" & vbCrLf & "s popustom", 90, 9, HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "PRODAJNI_POPUST", "Popust" & vbCrLf & "iznos", 70, 10, HAlign.Right, "#,##0.00")
            ' For the purchase amount and margin columns, the eighth argument is True only when
            ' the logged-in user may view purchase prices or is an administrator.
            mod_GUI.GridSettingsColumns(grdItems, "NABAVNI_IZNOS", "Nabavni" & vbCrLf & "iznos", 70, 11, HAlign.Right, "#,##0.00", False, G_Korisnik_Logged.USR_CAN_VIEW_ARTICAL_NAB_PRICE Or G_Korisnik_Logged.IsAdmin, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(grdItems, "MARZA_IZNOS", "Marža" & vbCrLf & "iznos", 70, 12, HAlign.Right, "#,##0.00", False, G_Korisnik_Logged.USR_CAN_VIEW_ARTICAL_NAB_PRICE Or G_Korisnik_Logged.IsAdmin, 0, False, False, True, False)
            mod_GUI.GridSettingsColumns(grdItems, "PN_IZNOS", "PN" & vbCrLf & "iznos", 70, 13, HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "PRODAJNI_VPC", "VP" & vbCrLf & "iznos", 70, 14, HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "PRODAJNI_PDV", "PDV" & vbCrLf & "iznos", 70, 15, HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "PRODAJNI_PNP", "PNP" & vbCrLf & "iznos", 70, 16, HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "PRODAJNI_IZNOS", "MP" & vbCrLf & "iznos", 90, 17, HAlign.Right, "#,##0.00")

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#Region "GUI Rutines"
    ''' <summary>
    ''' The search flow works as follows. It refreshes the filter, fetches rows through
    ''' frm_BASE_DB_Get, then replaces the grid's data with a new DataView over the returned table.
    ''' On failure it shows the dialog's own error text and leaves the previous result in place.
    ''' </summary>
    Public Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            SetFilter()

            Dim dlg As New frm_BASE_DB_Get()

            ' Any non-zero CHOSED_OPTION, not just 1, selects the second action code.
            If m_Filter.CHOSED_OPTION = 0 Then
                dlg.SetAction(768, m_Filter)
            Else
                dlg.SetAction(769, m_Filter)
            End If

            dlg.ShowDialog()

            If dlg.isOK = True Then

                ' A fresh DataView is made on every search. Both print handlers use this
                ' reference, so they always work on the latest result.
                m_dvResult = New DataView(dlg.ResObj)
                grdItems.DataSource = m_dvResult

                ' GetFilteredInNonGroupByRows counts only data rows that pass the grid filter.
                ' Group header rows are excluded, so the count stays correct while grouping is on.
                grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
                lblResult.Text = m_FilterIspis

                ' On the first successful search, the grouping chosen by the radio buttons is
                ' applied to the newly bound grid. The call clears _IS_FIRST once the form has a
                ' handle, so later searches keep whatever sorting the grid already has.
                If _IS_FIRST = True Then
                    rbBerGrupiranja_CheckedChanged(Nothing, Nothing)
                End If

                If bIsSelectActive Then
                    cbSelectAll.Checked = True
                End If

                Me.ActiveControl = grdItems

            Else
                MessageBox.Show(dlg.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            dlg.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub
    ''' <summary>
    ''' The guard returns early when no search has run or it returned no rows.
    ''' My.Settings.ShowReportPreview then chooses between showing the report form and printing a
    ''' separately filled LocalReport straight away.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try

            If m_dvResult Is Nothing OrElse m_dvResult.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim this_report As New frm_Report

            If My.Settings.ShowReportPreview Then
                ' m_dvResult.Table is the underlying DataTable, not the view. A Sort set on
                ' m_dvResult, such as the one made by btnPrint_POS_Click, therefore does not reach
                ' this report. In both branches, the report is shown or printed only when
                ' FIN_ISPIS_REK_PROD_ARTIKALA returns True.
                If this_report.FIN_ISPIS_REK_PROD_ARTIKALA(this_report.rptViewer.LocalReport, m_dvResult.Table, m_FilterIspis) Then
                    this_report.ShowDialog()
                End If
            Else
                Dim rpt As New Microsoft.Reporting.WinForms.LocalReport

                If this_report.FIN_ISPIS_REK_PROD_ARTIKALA(rpt, m_dvResult.Table, m_FilterIspis) Then
                    Dim obj As New BASE_PrintReport
                    obj.PrintReport(rpt, 1, "", "")
                End If
            End If

            this_report.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The article ID is read from the active row, and details open only for a positive ID. The
    ''' warehouse comes from the current filter, not from the row.
    ''' </summary>
    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            With Me.grdItems

                If Not grdItems.ActiveRow Is Nothing Then

                    Dim ART_ID As Integer = GetValue(grdItems.ActiveRow, "ART_ID")

                    If ART_ID > 0 Then
                        ShowArticalDetail(ART_ID, m_Filter.SKLADISTE_ID)
                    End If

                End If

            End With

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the bill behind the active row. The steps are: check the user's bill-administration
    ''' right, ask for confirmation, delete by BL_ID, then rerun the search so the grid no longer
    ''' shows the removed bill. Failures are shown through GetErrorMessage as an information box
    ''' rather than through SHOW_EXCEPTION_MESSAGE.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            If Not grdItems.ActiveRow Is Nothing Then

                If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                If MessageBox.Show("Jeste li sigurni da želite brisati račun?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If

                Dim BL_ID As Integer = GetValue(grdItems.ActiveRow, "BL_ID")

                Dim bll_obj As New FIN_Bill(BL_ID)
                bll_obj.Delete()

                btnFind_Click(Nothing, Nothing)

            End If
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Setting DialogResult on a form shown modally closes it. The caller can then read the bill
    ''' ID, its label and the grid's selected rows. With no active row, nothing is set and the form
    ''' stays open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try

            If Not grdItems.ActiveRow Is Nothing Then
                CHOSED_BILL_ID = GetValue(grdItems.ActiveRow, "BL_ID")
                CHOSED_BILL_NAME = GetValue(grdItems.ActiveRow, "BL_LABEL")

                CHOSED_ROWS = Me.grdItems.Selected.Rows
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If

        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub txtPartner_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            btnFind_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Handles all three grouping radio buttons and is also called directly with Nothing after the
    ''' first search. Clearing SortedColumns first removes any earlier grouping, so the no-grouping
    ''' option needs no further step.
    ''' </summary>
    Private Sub rbBerGrupiranja_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGrupa.CheckedChanged, rbBezGrupiranja.CheckedChanged, rbGrupaMain.CheckedChanged
        Try
            With Me.grdItems.DisplayLayout.Bands(0)
                .SortedColumns.Clear()
            End With

            If rbBezGrupiranja.Checked Then
            ElseIf rbGrupa.Checked Then
                Me.grdItems.DisplayLayout.Bands(0).Columns("AG_NAME").HiddenWhenGroupBy = DefaultableBoolean.True

                Me.grdItems.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy

                ' The False argument makes the sort ascending, and True makes it a group-by
                ' column. HiddenWhenGroupBy, set just above, hides AG_NAME from the rows while its
                ' values head the groups.
                Me.grdItems.DisplayLayout.Bands(0).SortedColumns.Add("AG_NAME", False, True)

            ElseIf rbGrupaMain.Checked Then

                Me.grdItems.DisplayLayout.Bands(0).Columns("AGM_NAME").HiddenWhenGroupBy = DefaultableBoolean.True

                Me.grdItems.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy

                Me.grdItems.DisplayLayout.Bands(0).SortedColumns.Add("AGM_NAME", False, True)

            End If

            ' Without a window handle the method stops here. Radio changes made at that point
            ' re-sort the grid but neither clear _IS_FIRST nor write the settings file.
            If Not Me.IsHandleCreated Then
                Return
            End If

            _IS_FIRST = False

            ' The choice is stored as 0 for no grouping, 1 for group and 2 for parent group. The
            ' whole G_Postavke_LOCAL object is serialized to the config file on every change, so
            ' the same grouping is available on the next load.
            If rbBezGrupiranja.Checked Then
                G_Postavke_LOCAL.SET_IZV_REKAP_ART_RB = 0

            ElseIf rbGrupa.Checked Then
                G_Postavke_LOCAL.SET_IZV_REKAP_ART_RB = 1

            ElseIf rbGrupaMain.Checked Then
                G_Postavke_LOCAL.SET_IZV_REKAP_ART_RB = 2
            End If
            modFile_SaveObject_Serialized(G_Postavke_LOCAL, G_ApplicationPath & G_ConfigFile)

        Catch ex As Exception
        End Try
    End Sub
#End Region
    Private Sub btnPrint_POS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint_POS.Click
        Try
            ' Before any search m_dvResult is Nothing. The resulting exception is caught and
            ' shown as a message, so nothing is printed.
            Dim _frm As New frm_PUBLIC_print_POS("ISPIS ARTIKLI", -1)
            Dim this_report As New FIN_REPORT

            ' GROUP_LEVEL and the view's sort follow the same radio choice, from 0 up to 2. Each
            ' deeper level adds an outer sort key, for example AGM_NAME, then AG_NAME, then
            ' ART_NAZIV. Unlike btnPrint_Click, the sorted view itself is handed to the report.
            If Me.rbBezGrupiranja.Checked = True Then

                this_report.GROUP_LEVEL = 0
                m_dvResult.Sort = "ART_NAZIV ASC"
            ElseIf Me.rbGrupa.Checked = True Then

                this_report.GROUP_LEVEL = 1
                m_dvResult.Sort = "AG_NAME,ART_NAZIV ASC"
            ElseIf Me.rbGrupaMain.Checked = True Then

                this_report.GROUP_LEVEL = 2
                m_dvResult.Sort = "AGM_NAME,AG_NAME,ART_NAZIV ASC"
            End If

            this_report.DV_IMPUT = m_dvResult

            this_report.FILTER_ISPIS = m_FilterIspis
            ' The report object carries the sorted view and the filter description, and the print
            ' form receives it together with the option code.
            _frm.SetPrintOptions(5, this_report)

            _frm.ShowDialog()
            _frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Stores the picked business premises in m_Filter, so the next search uses it, and shows its
    ''' name on the label. A cancelled dialog or a non-positive ID leaves the earlier choice
    ''' unchanged.
    ''' </summary>
    Private Sub btnListaPoslovniProstori_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListaPoslovniProstori.Click
        Try

            Dim dlg As New frm_FIS_PoslovniProstorLista(True)

            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If dlg.CHOSED_ID > 0 Then
                    m_Filter.POSLOVNI_PROSTOR_ID = dlg.CHOSED_ID
                    m_Filter.POSLOVNI_PROSTOR = dlg.CHOSED_NAME
                    lblPoslovniProstor.Text = dlg.CHOSED_NAME
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
