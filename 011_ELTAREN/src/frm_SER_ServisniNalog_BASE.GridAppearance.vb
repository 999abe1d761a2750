' Sets up how the grdStavke item grid looks and behaves. It applies colours and fonts from the
' shared Var_Color_* and Var_Font_* values, then controls which columns are visible and editable,
' the sum summaries, the captions, the column order, the widths and the sort. The single method
' first hides and locks every column in band 0. It then re-enables columns according to m_mode and
' the G_Postavke_LOCAL and G_Postavke_DB flags, so it only has an effect once the grid is bound to
' a band that has the named columns. Any failing step is caught and reported through
' SHOW_EXCEPTION_MESSAGE, and every setting after that step is then left unapplied.
Imports DRATATO.mod_Global
Imports DRATATO.mod_DB
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Naming
Imports DRATATO.Mod_Main
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Partial Public Class frm_SER_ServisniNalog_BASE
    Inherits System.Windows.Forms.Form
#Region "Set DataGrid Appearence"

    ''' <summary>
    ''' Order matters here: the loop below resets every column, and the statements that follow it
    ''' selectively undo that reset, so a setting written before the loop would be overwritten.
    ''' </summary>
    Public Sub SetDataGridAppearence()
        Try
            ' The base background always uses the read-only colour, whatever m_mode is; the mode
            ' branches change only editability, not this colour.
            grdStavke.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
            ' The band caption row is hidden, but the per-column header row stays visible.
            grdStavke.DisplayLayout.Bands(0).HeaderVisible = False
            grdStavke.DisplayLayout.Bands(0).ColHeadersVisible = True
            grdStavke.DisplayLayout.Override.CellAppearance.BorderColor = Color.Black
            grdStavke.DisplayLayout.Override.RowAppearance.BorderColor = Color.Black
            ' BackColor and BackColor2 are the same, so any header gradient renders as a flat
            ' colour.
            grdStavke.DisplayLayout.Override.HeaderAppearance.BackColor = Var_Color_TitleBackground
            grdStavke.DisplayLayout.Override.HeaderAppearance.BackColor2 = Var_Color_TitleBackground
            grdStavke.DisplayLayout.Override.HeaderAppearance.ForeColor = Var_Color_FontColor
            grdStavke.DisplayLayout.Override.RowSelectorAppearance.BackColor = Var_Color_TitleBackground
            grdStavke.DisplayLayout.ScrollBarLook.Appearance.BackColor = Var_Color_TitleBackground
            grdStavke.DisplayLayout.CaptionAppearance.BackColor = Var_Color_TitleBackground
            grdStavke.DisplayLayout.CaptionAppearance.ForeColor = Var_Color_FontColor

            ' The selected and active rows share the same gradient, from the panel background to
            ' NavajoWhite, so the active row and the selected rows look alike.
            grdStavke.DisplayLayout.Override.SelectedRowAppearance.BackColor = Var_Color_PanelBackground
            grdStavke.DisplayLayout.Override.SelectedRowAppearance.BackColor2 = Color.NavajoWhite
            grdStavke.DisplayLayout.Override.SelectedRowAppearance.ForeColor = Color.Black
            grdStavke.DisplayLayout.Override.ActiveRowAppearance.ForeColor = Color.Black
            grdStavke.DisplayLayout.Override.ActiveRowAppearance.BackColor = Var_Color_PanelBackground
            grdStavke.DisplayLayout.Override.ActiveRowAppearance.BackColor2 = Color.NavajoWhite

            ' FontData.Bold takes a tri-state DefaultableBoolean, so the plain Boolean from
            ' Var_Font_Mode_Edit is mapped to True or False explicitly.
            grdStavke.DisplayLayout.Override.HeaderAppearance.FontData.Bold = If(Var_Font_Mode_Edit.Bold, DefaultableBoolean.True, DefaultableBoolean.False)
            grdStavke.DisplayLayout.Override.HeaderAppearance.FontData.Name = Var_Font_Mode_Edit.Name
            grdStavke.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = Var_Font_Mode_Edit.SizeInPoints
            grdStavke.DisplayLayout.Override.RowAppearance.ForeColor = Color.Black
            ' Both gradient colours are Beige, so the vertical, element-aligned gradient below
            ' draws every row as plain Beige.
            grdStavke.DisplayLayout.Override.RowAppearance.BackColor = Color.Beige
            grdStavke.DisplayLayout.Override.RowAppearance.BackColor2 = Color.Beige
            grdStavke.DisplayLayout.Override.RowAppearance.BackGradientAlignment = GradientAlignment.Element
            grdStavke.DisplayLayout.Override.RowAppearance.BackGradientStyle = GradientStyle.Vertical
            grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = UIElementBorderStyle.Inset

            ' Resets every column to locked, right-aligned and hidden; a column only becomes
            ' visible or editable if a later statement names it, so a newly added data column
            ' stays hidden until it is configured below.
            For Each column As UltraGridColumn In grdStavke.DisplayLayout.Bands(0).Columns

                column.CellActivation = Activation.NoEdit
                column.CellAppearance.TextHAlign = HAlign.Right
                column.Hidden = True

            Next

            ' In mode 2, new rows are allowed without a template row, every listed column stays
            ' locked, as the loop left it, and the DELETE button column is hidden; modes 3 and 1
            ' get identical settings; any other value keeps the loop defaults and leaves
            ' AllowAddNew unchanged.
            If m_mode = 2 Then

                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.Yes
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True

            ElseIf m_mode = 3 Then

                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.TemplateOnTop
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Activation.AllowEdit
                ' When FIN_ALLOW_PRICE_CHANGE is false, PRICE keeps the NoEdit value from the
                ' loop.
                If G_Postavke_DB.FIN_ALLOW_PRICE_CHANGE Then
                    grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Activation.AllowEdit
                End If
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False

            ElseIf m_mode = 1 Then

                Dim ISPORUKA_FLAG As Boolean = False

                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.TemplateOnTop
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Activation.AllowEdit
                If G_Postavke_DB.FIN_ALLOW_PRICE_CHANGE Then
                    grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Activation.AllowEdit
                End If
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False

            End If

            ' TOTAL_MPC goes through the shared GridSettingsColumns helper before its sum summary
            ' is attached below.
            GridSettingsColumns(grdStavke, "TOTAL_MPC", "Iznos+PDV", 100, 10, Infragistics.Win.HAlign.Right, "#,##0.00")
            ' Summaries show at the bottom of the band, without the footer caption text.
            grdStavke.DisplayLayout.Override.SummaryFooterCaptionVisible = DefaultableBoolean.False
            grdStavke.DisplayLayout.Override.SummaryDisplayArea = SummaryDisplayAreas.Bottom

            ' The Exists check stops repeated calls from adding a second summary under the same
            ' key. The formatting lines address it as index 0, which is this summary when it is
            ' the first one added to the band.
            If Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists("TOTAL_MPC") Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add("TOTAL_MPC", SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns("TOTAL_MPC"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                ' The format item carries a leading space, so a sum of 1234.5 is displayed as "
                ' 1,234.50", with group and decimal separators from the current culture.
                grdStavke.DisplayLayout.Bands(0).Summaries(0).DisplayFormat = "{0: #,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(0).Appearance.FontData.Bold = DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(0).Appearance.TextHAlign = HAlign.Right
            End If

            ' This is the same pattern for TOTAL_VPC; its formatting uses index 1, which matches
            ' when it is added right after TOTAL_MPC.
            If Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists("TOTAL_VPC") Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add("TOTAL_VPC", SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns("TOTAL_VPC"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdStavke.DisplayLayout.Bands(0).Summaries(1).DisplayFormat = "{0: #,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(1).Appearance.FontData.Bold = DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(1).Appearance.TextHAlign = HAlign.Right
            End If

            ' DELETE is drawn as a button with red, bold, underlined text and a centred image;
            ' whether it shows at all was decided in the mode branch.
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Underline = DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Bold = DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ForeColor = Color.Red
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Header.Caption = "Izbriši"
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = HAlign.Center

            ' Multi-line text plus AutoSizeEdit lets long OPIS text wrap, and RowSizing AutoFree
            ' lets each row grow to fit it.
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            ' A column's Layout is the layout the whole grid shares, so this line and the
            ' RowSizing and AutoFitStyle lines after it set the same grid-wide values, not values
            ' for one column only.
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            ' These captions replace the data column names for display only; all code still
            ' addresses the columns by their data names.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Header.Caption = "Artikal"
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Header.Caption = "Šifra"
            grdStavke.DisplayLayout.Bands(0).Columns("JED_MJERE").Header.Caption = "Jed."
            grdStavke.DisplayLayout.Bands(0).Columns("PRICE").Header.Caption = "Cijena"
            grdStavke.DisplayLayout.Bands(0).Columns("RABAT").Header.Caption = "Rabat"
            grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").Header.Caption = "Kol."
            grdStavke.DisplayLayout.Bands(0).Columns("TOTAL_VPC").Header.Caption = "Iznos"
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Header.Caption = "Opis"
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Header.Caption = "Dodatni opis"
            ' vbCrLf splits the RED caption over two header lines so the 40-pixel column set below
            ' can hold it.
            grdStavke.DisplayLayout.Bands(0).Columns("RED").Header.Caption = "Red." & vbCrLf & "br."
            grdStavke.DisplayLayout.Bands(0).Columns("ORDER").Header.Caption = "Red."

            ' Columns not named here, such as RED, ORDER and PRICE_RABAT, keep Hidden = True from
            ' the loop. DELETE keeps whatever the mode branch set, and PDV, CODE, OPIS and
            ' DESCRIPTION_ADDITIONAL follow the local settings flags.
            grdStavke.DisplayLayout.Bands(0).Columns("TOTAL_MPC").Hidden = False
            grdStavke.DisplayLayout.Bands(0).Columns("PDV").Hidden = Not G_Postavke_LOCAL.Show_PDV
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Hidden = False
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Hidden = Not G_Postavke_LOCAL.Show_SIFRA
            grdStavke.DisplayLayout.Bands(0).Columns("JED_MJERE").Hidden = False
            grdStavke.DisplayLayout.Bands(0).Columns("PRICE").Hidden = False
            grdStavke.DisplayLayout.Bands(0).Columns("RABAT").Hidden = False
            grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").Hidden = False
            grdStavke.DisplayLayout.Bands(0).Columns("TOTAL_VPC").Hidden = False
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Hidden = Not G_Postavke_LOCAL.Show_OPIS
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Hidden = Not G_Postavke_LOCAL.Show_OPIS_DODATNI
            ' The status icon is centred in its cell before the helper call configures the column
            ' itself.
            grdStavke.DisplayLayout.Bands(0).Columns("StatusIco").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center
            GridSettingsColumns(grdStavke, "StatusIco", " ", 30, 0, Infragistics.Win.HAlign.Center, Nothing)
            GridSettingsColumns(grdStavke, "USER_ASIGNED", "Djelatnik", 90, 1, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.SHOW_DJELATNIK, 0, False, False, False, False)

            ' Explicit visible positions start at 2; columns without one keep the positions the
            ' grid or the helper calls gave them.
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Header.VisiblePosition = 2
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Header.VisiblePosition = 3
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Header.VisiblePosition = 4
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Header.VisiblePosition = 5
            grdStavke.DisplayLayout.Bands(0).Columns("JED_MJERE").Header.VisiblePosition = 6
            grdStavke.DisplayLayout.Bands(0).Columns("PRICE").Header.VisiblePosition = 7
            grdStavke.DisplayLayout.Bands(0).Columns("PDV").Header.VisiblePosition = 8
            grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").Header.VisiblePosition = 9
            grdStavke.DisplayLayout.Bands(0).Columns("RABAT").Header.VisiblePosition = 10
            grdStavke.DisplayLayout.Bands(0).Columns("TOTAL_VPC").Header.VisiblePosition = 11

            ' With these formats, a value of 1234.5 shows as 1,234.50 and 0 shows as 0.00.
            grdStavke.DisplayLayout.Bands(0).Columns("TOTAL_VPC").Format = "#,##0.00"
            grdStavke.DisplayLayout.Bands(0).Columns("PRICE").Format = "#,##0.00"
            grdStavke.DisplayLayout.Bands(0).Columns("PRICE_RABAT").Format = "#,##0.00"

            ' These widths are starting sizes; the ResizeAllColumns auto-fit set above can scale
            ' them to fill the grid width.
            grdStavke.DisplayLayout.Bands(0).Columns("JED_MJERE").Width = 40
            grdStavke.DisplayLayout.Bands(0).Columns("PRICE").Width = 50
            grdStavke.DisplayLayout.Bands(0).Columns("RABAT").Width = 30
            grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").Width = 30
            grdStavke.DisplayLayout.Bands(0).Columns("TOTAL_VPC").Width = 80
            grdStavke.DisplayLayout.Bands(0).Columns("PDV").Width = 40
            grdStavke.DisplayLayout.Bands(0).Columns("RED").Width = 40
            grdStavke.DisplayLayout.Bands(0).Columns("ORDER").Width = 40
            grdStavke.DisplayLayout.Bands(0).Columns("PDV").Width = 40
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Width = 40

            ' With OPIS visible, NAZIV and CODE shrink to 100 each so OPIS gets 200; without OPIS,
            ' NAZIV and CODE take 200 each.
            If G_Postavke_LOCAL.Show_OPIS Then
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Width = 100
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Width = 100
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Width = 200
            Else
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Width = 200
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Width = 200
            End If

            ' In Suggest mode with a Contains filter, typing "ab" offers every value from the
            ' column's suggestion source that contains "ab" anywhere, not only values that start
            ' with it.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains


            ' One pixel after each row and none before it gives a thin gap between rows.
            grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            grdStavke.DisplayLayout.Override.RowSpacingAfter = 1

            ' Text columns are switched back to left alignment, overriding the right alignment the
            ' loop gave every column; numeric columns stay right-aligned.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left

            grdStavke.DisplayLayout.Bands(0).Columns("RED").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left

            ' The headers of the same text columns are left-aligned so they line up with their
            ' cell contents.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left

            grdStavke.DisplayLayout.Bands(0).Columns("RED").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            grdStavke.DisplayLayout.Bands(0).Columns("ORDER").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left

            ' Clearing first keeps repeated calls from stacking sort keys. ORDER is then the only
            ' sort, ascending (descending False) and without grouping (groupBy False), even though
            ' ORDER is hidden.
            grdStavke.DisplayLayout.Bands(0).SortedColumns.Clear()
            grdStavke.DisplayLayout.Bands(0).SortedColumns.Add("ORDER", False, False)

            ' OS themes are turned off so the colours set above are not replaced by the system's
            ' visual styles.
            grdStavke.UseOsThemes = DefaultableBoolean.False

        Catch ex As Exception
            ' Only the message is shown; settings after the failing statement stay as the grid had
            ' them.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

End Class
