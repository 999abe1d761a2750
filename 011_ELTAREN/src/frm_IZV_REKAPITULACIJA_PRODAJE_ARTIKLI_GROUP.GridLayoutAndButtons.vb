' Sets up and drives the grid of an article sales summary: a search, then print, Excel export and
' row selection all work on its result. btnFind_Click calls SetFilter, passes m_Filter to a
' database dialog and wraps the returned DataTable in m_dvResult, which becomes the grid's data
' source. Rebinding raises grdItems.InitializeLayout, which builds summaries, column captions and
' the view style chosen by m_Filter.CHOSED_OPTION. Print and export reuse m_dvResult, the grid and
' m_FilterIspis from the last search. The picker buttons write their choices into m_Filter, so
' they take effect on the next search.
Option Strict On

Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports DRATATO.mod_GUI


Partial Public Class frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_GROUP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each time the grid is bound to a new data source. CHOSED_OPTION 1 gives a flat list.
    ''' Any other value groups rows by GODINA_MJESEC_ZAPISA. ColHeaderLines = 2 gives room for the
    ''' captions below that split on vbNewLine. The Try ends by showing any error; it does not
    ''' rethrow, so a failure leaves the layout configured only up to that step.
    ''' </summary>
    Private Sub grdOffers_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2
            grdItems.DisplayLayout.Bands(0).GroupHeadersVisible = False
            grdItems.DisplayLayout.GroupByBox.Hidden = True
            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
            grdItems.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed
            If m_Filter.CHOSED_OPTION = 1 Then
                ' The flat view clears sorted columns so that no grouping from an earlier grouped
                ' layout stays on band 0.
                grdItems.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.Horizontal
                grdItems.DisplayLayout.Bands(0).SortedColumns.Clear()
            Else
                grdItems.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
                ' The third argument True makes this sort column a group-by column, so rows fall
                ' under one header per year-month value. The box stays hidden, so users cannot
                ' drag in other grouping columns.
                grdItems.DisplayLayout.Bands(0).SortedColumns.Add("GODINA_MJESEC_ZAPISA", False, True)
                grdItems.DisplayLayout.GroupByBox.Prompt = "Dovucite kolonu po kojoj želite grupirati rezultate!"
            End If

            ' Each summary block is guarded in two ways. Exists on Summaries stops a duplicate key
            ' when the layout is initialized again after a new search. Exists on Columns skips
            ' fields that the result table does not return. UseSummaryPositionColumn puts each sum
            ' under its own column. BottomFixed, set above, pins those sums to the bottom of the
            ' grid.
            Dim m_colName As String = "PRODAJNI_POPUST"
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(m_colName) And grdItems.DisplayLayout.Bands(0).Columns.Exists(m_colName) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(m_colName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(m_colName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            m_colName = "PRODAJNI_PDV"
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(m_colName) And grdItems.DisplayLayout.Bands(0).Columns.Exists(m_colName) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(m_colName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(m_colName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            m_colName = "PRODAJNI_PNP"
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(m_colName) And grdItems.DisplayLayout.Bands(0).Columns.Exists(m_colName) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(m_colName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(m_colName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            m_colName = "PRODAJNI_IZNOS"
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(m_colName) And grdItems.DisplayLayout.Bands(0).Columns.Exists(m_colName) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(m_colName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(m_colName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            m_colName = "NABAVNI_IZNOS"
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(m_colName) And grdItems.DisplayLayout.Bands(0).Columns.Exists(m_colName) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(m_colName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(m_colName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            ' KOLICINA is summed with the same two-decimal format as the amounts.
            m_colName = "KOLICINA"
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(m_colName) And grdItems.DisplayLayout.Bands(0).Columns.Exists(m_colName) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(m_colName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(m_colName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            m_colName = "PRODAJNI_VPC"
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(m_colName) And grdItems.DisplayLayout.Bands(0).Columns.Exists(m_colName) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(m_colName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(m_colName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            m_colName = "PN_IZNOS"
            If Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(m_colName) And grdItems.DisplayLayout.Bands(0).Columns.Exists(m_colName) Then
                grdItems.DisplayLayout.Bands(0).Summaries.Add(m_colName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(m_colName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(m_colName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            ' Only captions that contain vbNewLine use the second header line. Single-word
            ' captions such as Grupa stay on one line.
            GridSettingsColumns(grdItems, "GODINA_MJESEC_ZAPISA", "Godina-mjesec", 150, 20, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "ART_SIFRA", "Šifra" & vbNewLine & "artikla", 150, 0, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "ART_NAZIV", "Naziv" & vbNewLine & "artikla", 200, 1, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "AG_NAME", "Grupa", 50, 2, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "AGM_NAME", "Nad grupa", 50, 3, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "ART_NORMATIV_ID", "Normativ", 50, 4, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "ART_MJERA", "Mjera", 50, 5, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "TAX_NAME", "Porezna" & vbNewLine & "tarifa", 80, 6, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "KOLICINA", "Količina", 50, 7, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdItems, "PRODAJNI_POPUST", "Popust" & vbNewLine & "iznos", 70, 10, Infragistics.Win.HAlign.Right, "#,##0.00")
            ' Here the long-form argument that this call alone builds from data is computed at run
            ' time from the logged-in user. It is USR_CAN_VIEW_ARTICAL_NAB_PRICE Or IsAdmin, so
            ' the purchase-amount column's setting depends on that permission.
            GridSettingsColumns(grdItems, "NABAVNI_IZNOS", "Nabavni" & vbNewLine & "iznos", 70, 11, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Korisnik_Logged.USR_CAN_VIEW_ARTICAL_NAB_PRICE Or G_Korisnik_Logged.IsAdmin, 0, False, False, False, False)
            GridSettingsColumns(grdItems, "PN_IZNOS", "PN" & vbNewLine & "iznos", 70, 12, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdItems, "PRODAJNI_VPC", "VP" & vbNewLine & "iznos", 70, 13, Infragistics.Win.HAlign.Right, "#,##0.00")
            ' The format is #,##0.## rather than #,##0.00, so a rate of 25 shows as 25 and 5.5
            ' shows as 5.5.
            GridSettingsColumns(grdItems, "TAX_VALUE", "PDV %", 70, 14, Infragistics.Win.HAlign.Right, "#,##0.##")
            GridSettingsColumns(grdItems, "PRODAJNI_PDV", "PDV" & vbNewLine & "iznos", 70, 15, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdItems, "PRODAJNI_PNP", "PNP" & vbNewLine & "iznos", 70, 16, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdItems, "PRODAJNI_IZNOS", "MP" & vbNewLine & "iznos", 90, 17, Infragistics.Win.HAlign.Right, "#,##0.00")
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' SetFilter runs first so that m_Filter holds the current inputs before the dialog receives
    ''' it. On success the DataTable is cast with DirectCast, which throws if ResObj holds anything
    ''' else. A fresh DataView is then bound, and that triggers grdItems_InitializeLayout. This
    ''' handler is also called with Nothing arguments by the Enter key and after a deletion; it
    ''' never reads sender or e.
    ''' </summary>
    Sub btnFind_Click(sender As System.Object, e As System.EventArgs) Handles btnFind.Click
        Try
            Call SetFilter()

            Dim frm As New frm_BASE_DB_Get
            frm.SetAction(7693, m_Filter)
            frm.ShowDialog()
            If frm.isOK Then
                M_DT_RES = DirectCast(frm.ResObj, DataTable)
                m_dvResult = New DataView(M_DT_RES)
                grdItems.DataSource = m_dvResult

                ' GetFilteredInNonGroupByRows counts data rows only. For example, 12 article rows
                ' grouped under 3 months report 12, not 3.
                grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
                lblResult.Text = m_FilterIspis
                If bIsSelectActive = True Then cbSelectAll.Checked = True 'Refreshing grid
                Me.ActiveControl = grdItems
            Else
                ' On failure the old data source stays bound, and the dialog's error text is shown
                ' instead.
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' m_dvResult is the view bound by the last search. An empty view stops here before a report
    ''' form is created.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            If m_dvResult.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim frm As New frm_Report
            Try
            ' The report variant follows the same CHOSED_OPTION test as the grid layout, so the
            ' printout matches the grouping on screen. The builder returns False when it cannot
            ' prepare the report, and the viewer is then not shown. lblResult.Text carries the
            ' filter description set by the search.
            If m_Filter.CHOSED_OPTION = 1 Then
                If frm.FIN_ISPIS_REK_PROD_ARTIKALA_GroupArtikal(frm.rptViewer.LocalReport, m_dvResult, lblResult.Text) Then
                    frm.ShowDialog()
                    frm.Dispose()
                End If
            Else
                If frm.FIN_ISPIS_REK_PROD_ARTIKALA_GroupArtikalMjesec(frm.rptViewer.LocalReport, m_dvResult, lblResult.Text) Then
                    frm.ShowDialog()
                    frm.Dispose()
                End If
            End If
            Finally
                ' The Finally releases the report form on every path, including when the builder
                ' returns False or throws.
                frm.Dispose()
            End Try

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    'PRIKAZI DETALJ ARTIKLA
    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Does nothing without an active row. Only a positive ART_ID opens the article detail.
            If Not grdItems.ActiveRow Is Nothing Then
                Dim ART_ID As Integer = CInt(GetValue(grdItems.ActiveRow, "ART_ID"))
                If ART_ID > 0 Then
                    ShowArticalDetail(ART_ID, 0)
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    'BRISI RACUN
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If Not grdItems.ActiveRow Is Nothing Then

                ' The permission check comes before the confirmation, so users without rights
                ' never see the question.
                If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS = False Then
                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                If MessageBox.Show("Jeste li sigurni da želite brisati račun?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim m_BILL_ID As Integer = CInt(GetValue(grdItems.ActiveRow, "BL_ID"))
                    Dim obj As FIN_Bill = New FIN_Bill(m_BILL_ID)
                    ' After the bill is deleted the search runs again with the same m_Filter,
                    ' which reloads the grid without the deleted bill's rows. Errors go through
                    ' GetErrorMessage and are shown as information, not through
                    ' SHOW_EXCEPTION_MESSAGE.
                    obj.Delete()
                    Call btnFind_Click(Nothing, Nothing)
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


    'IZABERI RACUN
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' Without an active row the click does nothing and the dialog stays open. CHOSED_ROWS
            ' takes the selected rows collection, which can hold rows other than the active one.
            If Not grdItems.ActiveRow Is Nothing Then
                CHOSED_BILL_ID = CInt(GetValue(grdItems.ActiveRow, "BL_ID"))
                CHOSED_BILL_NAME = CStr(GetValue(grdItems.ActiveRow, "BL_LABEL"))

                CHOSED_ROWS = grdItems.Selected.Rows
                ' Setting DialogResult closes the form when it is shown modally. The caller then
                ' reads CHOSED_BILL_ID, CHOSED_BILL_NAME and CHOSED_ROWS. Any exception here is
                ' shown and the form stays open.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting Cancel closes a modal instance. The CHOSED_ fields keep whatever they held
        ' before.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub txtPartner_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Key code 13 is Enter, so pressing Enter runs the same search as the Find button.
        If e.KeyCode = 13 Then btnFind_Click(Nothing, Nothing)
    End Sub

    Private Sub btnListaPoslovniProstori_Click_1(sender As System.Object, e As System.EventArgs) Handles btnListaPoslovniProstori.Click
        Try
            Dim frm As New frm_FIS_PoslovniProstorLista(True)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' A Cancel result or a CHOSED_ID of zero or less leaves the previous
                ' business-premises filter and label in place.
                If frm.CHOSED_ID > 0 Then
                    m_Filter.POSLOVNI_PROSTOR_ID = frm.CHOSED_ID
                    m_Filter.POSLOVNI_PROSTOR = frm.CHOSED_NAME
                    lblPoslovniProstor.Text = frm.CHOSED_NAME
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnExportExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnExportExcel.Click
        Try
            ' Users without export rights leave silently, with no message.
            If G_Korisnik_Logged.CanExportToExcell = False Then Exit Sub
            Dim SFD As New SaveFileDialog
            With SFD
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            If SFD.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            Dim mFileName As String = SFD.FileName

            Dim wb As New Infragistics.Documents.Excel.Workbook
            Dim m_ws As Infragistics.Documents.Excel.Worksheet = wb.Worksheets.Add("Artikli")

            ' Row 0 holds the filter description as a title. The grid is exported from row 1,
            ' column 0, so the title is not overwritten.
            m_ws.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            m_ws.Rows(0).Cells(0).CellFormat.Font.Height = 300
            m_ws.Rows(0).Cells(0).Value = m_FilterIspis

            UltraGridExcelExporter1.Export(grdItems, m_ws, 1, 0)

            wb.Save(mFileName)
            ' The cursor is reset on both the success path and the catch path, so an error during
            ' export never leaves a busy cursor.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & mFileName & vbNewLine & _
                               "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Starting the process with the file name as FileName opens it through the program
                ' associated with .xls. The quoted path and /e are passed as arguments.
                Dim p As New Process
                p.StartInfo.Arguments = Chr(34) & mFileName & Chr(34) & " /e"
                p.StartInfo.FileName = mFileName
                p.Start()
            End If
        Catch ex As Exception
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub cbGrupaArtikala_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbGrupaArtikala.CheckedChanged
        ' The panel's visibility always follows the check box. The group picker opens only when
        ' the box is checked after m_FORM_LOADED is True, so setting Checked during loading does
        ' not pop up a dialog. Unchecking only hides the panel; this handler does not change
        ' m_Filter.
        panGroup.Visible = cbGrupaArtikala.Checked
        If cbGrupaArtikala.Checked = True And m_FORM_LOADED = True Then Call btnListGrupe_Click(Nothing, Nothing)
    End Sub

    Private Sub btnListGrupe_Click(sender As System.Object, e As System.EventArgs) Handles btnListGrupe.Click
        Try
            Dim frm As New frm_FIN_ArtikalGrupaLista(True)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The choice is applied only if the picker grid still has an active row. The
                ' filter takes CHOSED_NAME, while the label reads AG_NAME straight from that row.
                If Not frm.grdItems.ActiveRow Is Nothing Then
                    m_Filter.GROUP_ID = frm.CHOSED_ID
                    m_Filter.GROUP = frm.CHOSED_NAME
                    lblGrupa.Text = CStr(GetValue(frm.grdItems.ActiveRow, "AG_NAME"))
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbPoslovniProstor_CheckedChanged(sender As Object, e As System.EventArgs) Handles cbPoslovniProstor.CheckedChanged
        ' Unchecking only hides the panel; this handler does not change the business-premises
        ' values already in m_Filter.
        panPoslovniProstor.Visible = cbPoslovniProstor.Checked
    End Sub
End Class
