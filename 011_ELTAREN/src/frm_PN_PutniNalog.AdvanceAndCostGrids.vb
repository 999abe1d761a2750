' Sets up and drives the advance-payment grid and the three travel-cost grids (daily allowances,
' transport, other costs) of the travel order form. Each grid's InitializeLayout handler applies
' the shared colour styling, a bold sum footer over its total column, and column captions, widths,
' positions and formats. The advance grid sets these column by column, while the cost grids use
' GridSettingsColumns. Button handlers read the record ID from the active row and either open a
' modal editor or delete the record. They then call ReloadAkontacije or Reloadtroskovi: editors
' trigger a reload only when they report ISChanged, and deletes reload after every successful
' Delete.
Imports DRATATO.mod_Global
Imports System.Data.SqlClient
Imports DRATATO.Mod_Main
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports DRATATO.mod_GUI
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Documents.Excel

Partial Public Class frm_PN_PutniNalog
    Inherits System.Windows.Forms.Form

#Region "Akontacije"
    ''' <summary>
    ''' Runs when the advance grid's layout is initialised and formats its single band: a sum footer
    ''' under IZNOS_TOTAL, four visible columns in a fixed order, and right-aligned numbers.
    ''' </summary>
    Private Sub grdIAkontacija_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdIAkontacija.InitializeLayout
        Try
            GridSettingsColors(grdIAkontacija, True)
            With grdIAkontacija
                ' Hides the footer's caption text so the summary row shows only the summed number
                ' under its column.
                .DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False

                ' The layout can be initialised again when the data is rebound, so the summary is
                ' added only if its key is not already there; adding the same key twice would
                ' fail.
                If Not .DisplayLayout.Bands(0).Summaries.Exists("IZNOS_TOTAL") Then
                    .DisplayLayout.Bands(0).Summaries.Add("IZNOS_TOTAL", Infragistics.Win.UltraWinGrid.SummaryType.Sum, .DisplayLayout.Bands(0).Columns("IZNOS_TOTAL"), SummaryPosition.UseSummaryPositionColumn)
                    ' Index 0 assumes this sum is the band's first summary. For example, rows with
                    ' totals 100 and 250.5 show a footer of 350.50, with group separators for
                    ' larger sums.
                    .DisplayLayout.Bands(0).Summaries(0).DisplayFormat = "{0: #,##0.00}"
                    .DisplayLayout.Bands(0).Summaries(0).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    .DisplayLayout.Bands(0).Summaries(0).Appearance.TextHAlign = HAlign.Right
                End If
                ' These columns are made visible explicitly, so they appear even if earlier
                ' settings hid them.
                .DisplayLayout.Bands(0).Columns("VAL_NAZIV").Hidden = False
                .DisplayLayout.Bands(0).Columns("PNA_IZNOS").Hidden = False
                .DisplayLayout.Bands(0).Columns("IZNOS_TOTAL").Hidden = False
                .DisplayLayout.Bands(0).Columns("PNA_TECAJ").Hidden = False

                .DisplayLayout.Bands(0).Columns("VAL_NAZIV").Header.Caption = "Valuta "
                .DisplayLayout.Bands(0).Columns("IZNOS_TOTAL").Header.Caption = "Iznos total"
                .DisplayLayout.Bands(0).Columns("PNA_IZNOS").Header.Caption = "Iznos"
                .DisplayLayout.Bands(0).Columns("PNA_TECAJ").Header.Caption = "Tečaj"

                .DisplayLayout.Bands(0).Columns("VAL_NAZIV").Width = 60
                .DisplayLayout.Bands(0).Columns("PNA_IZNOS").Width = 80
                .DisplayLayout.Bands(0).Columns("IZNOS_TOTAL").Width = 100
                .DisplayLayout.Bands(0).Columns("PNA_TECAJ").Width = 100

                ' The left-to-right order is amount, currency, rate and then total. Other columns
                ' in the band keep their own positions.
                .DisplayLayout.Bands(0).Columns("PNA_IZNOS").Header.VisiblePosition = 0
                .DisplayLayout.Bands(0).Columns("VAL_NAZIV").Header.VisiblePosition = 1
                .DisplayLayout.Bands(0).Columns("PNA_TECAJ").Header.VisiblePosition = 3
                .DisplayLayout.Bands(0).Columns("IZNOS_TOTAL").Header.VisiblePosition = 4

                .DisplayLayout.Bands(0).Columns("PNA_IZNOS").Format = "#,##0.00"
                ' Exchange rates keep six decimals (for example 7.534500), while amounts and
                ' totals are rounded to two for display.
                .DisplayLayout.Bands(0).Columns("PNA_TECAJ").Format = "#,##0.000000"
                .DisplayLayout.Bands(0).Columns("IZNOS_TOTAL").Format = "#,##0.00"

                .DisplayLayout.Bands(0).Columns("IZNOS_TOTAL").CellAppearance.TextHAlign = HAlign.Right
                .DisplayLayout.Bands(0).Columns("PNA_IZNOS").CellAppearance.TextHAlign = HAlign.Right
                .DisplayLayout.Bands(0).Columns("PNA_TECAJ").CellAppearance.TextHAlign = HAlign.Right
                .DisplayLayout.Bands(0).Columns("PNA_TECAJ").Header.Appearance.TextHAlign = HAlign.Right
                .DisplayLayout.Bands(0).Columns("IZNOS_TOTAL").Header.Appearance.TextHAlign = HAlign.Right
                .DisplayLayout.Bands(0).Columns("PNA_IZNOS").Header.Appearance.TextHAlign = HAlign.Right

                ' A click selects the whole row rather than entering a cell. Deleting rows through
                ' the grid is switched off, so removal goes only through btnDeleteAkontacija and
                ' its confirmation.
                .DisplayLayout.Override.CellClickAction = CellClickAction.RowSelect
                .DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
            End With
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the selected advance in its editor dialog and refreshes the advance grid if the editor
    ''' reports a change.
    ''' </summary>
    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetailAkontacija.Click
        Try
            ' With no active row there is nothing to open, so the handler exits without a message.
            If grdIAkontacija.ActiveRow Is Nothing Then Exit Sub
            Dim iID As Integer = GetValue(grdIAkontacija.ActiveRow, "PNA_ID")

            Try
                ' An ID of 0 means the row has no stored record behind it, so no entity is loaded.
                If iID = 0 Then Return 'object not selected
                Dim p_PN_akontacija As New PN_Akontacija(iID)
                Dim frm As New frm_PN_Akontacija
                frm.LoadData(p_PN_akontacija)
                ' ShowDialog blocks until the editor closes, so ISChanged is read only after the
                ' user has finished.
                frm.ShowDialog()
                If frm.ISChanged Then
                    ReloadAkontacije()
                End If
                ' A form shown with ShowDialog is not disposed when it closes, so it is released
                ' here.
                frm.Dispose()
            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the advance behind the active row after the user confirms, then reloads the grid so
    ''' the row disappears.
    ''' </summary>
    Private Sub btnDeleteAkontacija_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAkontacija.Click
        Try
            If grdIAkontacija.ActiveRow Is Nothing Then Exit Sub
            ' Any answer other than Yes, including closing the box, cancels the delete.
            If MessageBox.Show("Jeste li sigurni da želite brisati stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            Dim iID As Integer = GetValue(grdIAkontacija.ActiveRow, "PNA_ID")
            Dim p_PN_akontacija As New PN_Akontacija(iID)
            p_PN_akontacija.Delete()
            ReloadAkontacije()
        Catch ex As Exception
            ' Delete failures are shown as an informational message built by GetErrorMessage, not
            ' through SHOW_EXCEPTION_MESSAGE as in the other handlers.
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#End Region

#Region "Trosak-Dnevnice"
    ''' <summary>
    ''' Formats the daily allowance grid: a sum footer on PNT_TOTAL_IZNOS and nine columns set
    ''' through GridSettingsColumns.
    ''' </summary>
    Private Sub grdDnevnice_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdDnevnice.InitializeLayout
        Try
            GridSettingsColors(grdDnevnice, True)
            With grdDnevnice
                .DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False

                ' The same summary key is used in all three cost grids. This works because each
                ' grid keeps its own summaries collection.
                If Not .DisplayLayout.Bands(0).Summaries.Exists("PNT_TOTAL_IZNOS") Then
                    .DisplayLayout.Bands(0).Summaries.Add("PNT_TOTAL_IZNOS", Infragistics.Win.UltraWinGrid.SummaryType.Sum, .DisplayLayout.Bands(0).Columns("PNT_TOTAL_IZNOS"), SummaryPosition.UseSummaryPositionColumn)
                    .DisplayLayout.Bands(0).Summaries(0).DisplayFormat = "{0: #,##0.00}"
                    .DisplayLayout.Bands(0).Summaries(0).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    .DisplayLayout.Bands(0).Summaries(0).Appearance.TextHAlign = HAlign.Right
                End If

                ' Each call passes, in order, the column key, header caption, width, visible
                ' position, alignment and display format. These are the settings the advance grid
                ' assigns one by one.
                GridSettingsColumns(grdDnevnice, "DRZ_NAZIV", "Država", 100, 0, HAlign.Left, Nothing)
                ' Entry and exit times are shown with both date and time, because hours are
                ' counted between them.
                GridSettingsColumns(grdDnevnice, "PNT_DATE_ULAZ", "Ulaz", 60, 1, HAlign.Left, "dd.MM.yyyy. HH:mm")
                GridSettingsColumns(grdDnevnice, "PNT_DATE_IZLAZ", "Izlaz", 60, 2, HAlign.Left, "dd.MM.yyyy. HH:mm")
                ' The hour count is shown as a whole number, while the allowance count keeps two
                ' decimals, since it can be a fraction of a day.
                GridSettingsColumns(grdDnevnice, "PNT_BR_SATI", "Br.Sati", 40, 3, HAlign.Right, "#,##0")
                GridSettingsColumns(grdDnevnice, "PNT_BR_DNEVNICA", "Br. Dnevnica", 40, 4, HAlign.Right, "#,##0.00")
                GridSettingsColumns(grdDnevnice, "PNT_DNEVNICA", "Dnevnica", 60, 5, HAlign.Right, "#,##0.00")
                GridSettingsColumns(grdDnevnice, "VAL_NAZIV", "Valuta", 40, 6, HAlign.Center, Nothing)
                GridSettingsColumns(grdDnevnice, "PNT_TECAJ", "Tečaj", 60, 7, HAlign.Right, "#,##0.00")
                GridSettingsColumns(grdDnevnice, "PNT_TOTAL_IZNOS", "Iznos", 60, 8, HAlign.Right, "#,##0.00")
            End With
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Formats the transport cost grid: route description, odometer start and end, distance, rate
    ''' per km and total in the base currency.
    ''' </summary>
    Private Sub grdTrosakPrijevoz_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdTrosakPrijevoz.InitializeLayout
        Try
            GridSettingsColors(grdTrosakPrijevoz, True)
            With grdTrosakPrijevoz
                .DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False

                If Not .DisplayLayout.Bands(0).Summaries.Exists("PNT_TOTAL_IZNOS") Then
                    .DisplayLayout.Bands(0).Summaries.Add("PNT_TOTAL_IZNOS", Infragistics.Win.UltraWinGrid.SummaryType.Sum, .DisplayLayout.Bands(0).Columns("PNT_TOTAL_IZNOS"), SummaryPosition.UseSummaryPositionColumn)
                    .DisplayLayout.Bands(0).Summaries(0).DisplayFormat = "{0: #,##0.00}"
                    .DisplayLayout.Bands(0).Summaries(0).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    .DisplayLayout.Bands(0).Summaries(0).Appearance.TextHAlign = HAlign.Right
                End If

                GridSettingsColumns(grdTrosakPrijevoz, "PNT_OPIS_TROSKA", "Relacija", 200, 0, HAlign.Left, Nothing)
                GridSettingsColumns(grdTrosakPrijevoz, "PNT_KM_SAT_START", "Brojač početak", 90, 1, HAlign.Right, "#,##0.00")
                GridSettingsColumns(grdTrosakPrijevoz, "PNT_KM_SAT_STOP", "Brojač kraj", 90, 2, HAlign.Right, "#,##0.00")
                GridSettingsColumns(grdTrosakPrijevoz, "BR_KM", "Br. km", 60, 3, HAlign.Right, "#,##0.00")
                ' The caption is built from the base currency code when the layout is applied. For
                ' example, with EUR it reads "Iznos EUR / km".
                GridSettingsColumns(grdTrosakPrijevoz, "PNT_KM_IZNOS", "Iznos " + G_Postavke_DB.BASE_VALUTA_ISO + " / km", 40, 4, HAlign.Right, "#,##0.00")
                ' Position 8 places the total after the other configured columns, matching the
                ' total's position in the other cost grids.
                GridSettingsColumns(grdTrosakPrijevoz, "PNT_TOTAL_IZNOS", "Iznos (" + G_Postavke_DB.BASE_VALUTA_ISO + ")", 60, 8, HAlign.Right, "#,##0.00")
            End With
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Formats the other-costs grid: description, amount, currency, a six-decimal exchange rate and
    ''' the converted total with its sum footer.
    ''' </summary>
    Private Sub grdRest_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdRest.InitializeLayout
        Try
            GridSettingsColors(grdRest, True)
            With grdRest
                .DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False

                If Not .DisplayLayout.Bands(0).Summaries.Exists("PNT_TOTAL_IZNOS") Then
                    .DisplayLayout.Bands(0).Summaries.Add("PNT_TOTAL_IZNOS", Infragistics.Win.UltraWinGrid.SummaryType.Sum, .DisplayLayout.Bands(0).Columns("PNT_TOTAL_IZNOS"), SummaryPosition.UseSummaryPositionColumn)
                    .DisplayLayout.Bands(0).Summaries(0).DisplayFormat = "{0: #,##0.00}"
                    .DisplayLayout.Bands(0).Summaries(0).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    .DisplayLayout.Bands(0).Summaries(0).Appearance.TextHAlign = HAlign.Right
                End If
                ' Unlike the transport grid, these amounts can be in any currency, so the rate
                ' column shows the conversion into the total.
                GridSettingsColumns(grdRest, "PNT_OPIS_TROSKA", "Opis troška", 200, 0, HAlign.Left, Nothing)
                GridSettingsColumns(grdRest, "PNT_IZNOS", "Iznos", 90, 1, HAlign.Left, "#,##0.00")
                GridSettingsColumns(grdRest, "VAL_NAZIV", "Valuta", 90, 2, HAlign.Center, Nothing)
                GridSettingsColumns(grdRest, "PNT_TECAJ", "Tečaj", 60, 3, HAlign.Right, "#,##0.000000")
                GridSettingsColumns(grdRest, "PNT_TOTAL_IZNOS", "Iznos ", 60, 8, HAlign.Right, "#,##0.00")
            End With
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens an empty daily allowance editor for the current travel order and reloads the cost
    ''' grids if something was saved.
    ''' </summary>
    Private Sub btnAddDnev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddDnev.Click
        Try
            Dim frm As New frm_PN_TrosDnevnica
            ' The mode is set and the travel order passed in before ShowDialog, so the editor is
            ' ready when it opens. The same mode value is used by all three add handlers.
            frm.SetMode(3)
            frm.SetPN(m_PutniNalog)
            frm.ShowDialog()
            ' The three cost dialogs share Reloadtroskovi, so any saved cost refreshes all the
            ' cost grids together.
            If frm.ISChanged Then Reloadtroskovi()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Adds a transport cost, but only when the travel order has a vehicle assigned.
    ''' </summary>
    Private Sub btnAddPut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPut.Click
        Try
            ' A VOZILO_ID of 0 means no vehicle was approved for this travel order. The user is
            ' told so, and no editor opens.
            If m_PutniNalog.VOZILO_ID = 0 Then
                MessageBox.Show("Nije odobreno korištenje vozila!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim frm As New frm_PN_TrosPrijevoz
            frm.SetMode(3)
            frm.SetPN(m_PutniNalog)
            frm.ShowDialog()
            If frm.ISChanged Then Reloadtroskovi()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens an empty other-cost editor for the current travel order, following the same order of
    ''' steps as the other add handlers.
    ''' </summary>
    Private Sub btnAddRest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRest.Click
        Try
            Dim frm As New frm_PN_TrosOstalo
            frm.SetMode(3)
            frm.SetPN(m_PutniNalog)
            frm.ShowDialog()
            If frm.ISChanged Then Reloadtroskovi()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the selected daily allowance in its editor and reloads the cost grids if the editor
    ''' reports a change.
    ''' </summary>
    Private Sub btnDetaiDnev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetaiDnev.Click
        Try
            If grdDnevnice.ActiveRow Is Nothing Then Exit Sub
            Dim iID As Integer = GetValue(grdDnevnice.ActiveRow, "PNT_ID")

            Try
                ' A zero PNT_ID means the row has no stored cost, so no PN_Trosak is built.
                If iID = 0 Then Return 'object not selected
                Dim p_PN_trosak As New PN_Trosak(iID)
                Dim frm As New frm_PN_TrosDnevnica
                frm.LoadData(p_PN_trosak)
                frm.ShowDialog()
                If frm.ISChanged Then
                    Reloadtroskovi()
                End If
                frm.Dispose()
            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the selected daily allowance after confirmation and refreshes the cost grids. Errors
    ''' are shown as an info message, as for advances.
    ''' </summary>
    Private Sub btnDeleteDnev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDnev.Click
        Try
            If grdDnevnice.ActiveRow Is Nothing Then Exit Sub
            If MessageBox.Show("Jeste li sigurni da želite brisati stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            Dim iID As Integer = GetValue(grdDnevnice.ActiveRow, "PNT_ID")
            Dim p_PN_trosak As New PN_Trosak(iID)
            p_PN_trosak.Delete()
            Reloadtroskovi()
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the selected transport cost in the transport editor. The cost is loaded by PNT_ID,
    ''' like the daily allowances, but shown in a different dialog.
    ''' </summary>
    Private Sub btnDetaiPut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetaiPut.Click
        Try
            If grdTrosakPrijevoz.ActiveRow Is Nothing Then Exit Sub
            Dim iID As Integer = GetValue(grdTrosakPrijevoz.ActiveRow, "PNT_ID")

            Try
                If iID = 0 Then Return 'object not selected
                Dim p_PN_trosak As New PN_Trosak(iID)
                Dim frm As New frm_PN_TrosPrijevoz
                frm.LoadData(p_PN_trosak)
                frm.ShowDialog()
                ' The grids reload only when the editor reports a saved change, so cancelling
                ' leaves the current rows and selection as they were.
                If frm.ISChanged Then
                    Reloadtroskovi()
                End If
                frm.Dispose()
            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

End Class
