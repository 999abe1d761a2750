' Sets up the grdItems grid's look, footer totals and column headers whenever the grid raises
' InitializeLayout. The single handler works through band 0 in a fixed order. It first applies
' mod_GUI's colour settings and two-line headers, then gives the BL_LABEL column a link-like look
' when the form's bIsSelectActive flag is False. Next it sets a fixed bottom summary area and adds
' a guarded Sum summary for each listed amount column. Last, mod_GUI.GridSettingsColumns sets each
' column's caption, numbers, alignment and format. An exception in any step ends the remaining
' steps and is shown through DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE instead of being propagated.
Imports DRATATO
Imports X2 = Infragistics.Documents.Excel
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Partial Public Class frm_IZV_MP_RekapRac
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Handles clause ties this method to grdItems.InitializeLayout, so it runs whenever that
    ''' event fires and must stay safe to run more than once on the same grid. Every setting targets
    ''' Bands(0) and nothing else.
    ''' </summary>
    Private Sub grdOffers_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        ' All steps share this one Try, so the first exception skips every step after it. The grid
        ' then keeps whatever part of the layout was already applied before the failing line.
        Try

            ' Holds the key that a summary and the column it totals share. Each block reassigns it
            ' first, so a block only ever reads the name set just above it.
            Dim SummaryColumnName As String

            ' Runs before any band, summary or column setting below, so whatever it applies to
            ' grdItems comes first and the later lines are made on top of it.
            mod_GUI.GridSettingsColors(grdItems, True)
            ' Two header lines give room for the captions set at the end, most of which join two
            ' words with vbNewLine. For example, "RUC" & vbNewLine & "roba" shows RUC above roba.
            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2

            ' The link-like look is applied only when bIsSelectActive is False. When it is True,
            ' none of these four BL_LABEL settings is made here.
            If Not bIsSelectActive Then
                ' Button style turns each BL_LABEL cell into a clickable button. The next three
                ' lines make it look like a bold, underlined blue link instead of a plain button
                ' face.
                grdItems.DisplayLayout.Bands(0).Columns("BL_LABEL").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
                grdItems.DisplayLayout.Bands(0).Columns("BL_LABEL").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Columns("BL_LABEL").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Columns("BL_LABEL").CellAppearance.ForeColor = Color.Blue
            End If

            ' Hides the footer caption line, so the summary area holds only the formatted totals
            ' under their columns.
            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            ' BottomFixed keeps the totals row pinned to the bottom of the grid instead of after
            ' the last data row, so the totals stay in view while rows scroll.
            grdItems.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed

            ' Every block from here down to the column captions follows the same pattern. It sets
            ' the key, then adds a Sum summary for that column only if no summary with that key
            ' exists yet and band 0 actually has the column.
            SummaryColumnName = "BL_PRICE"
            ' Both tests matter. The Summaries.Exists test stops a repeated InitializeLayout from
            ' adding the same key a second time. The Columns.Exists test skips the block when the
            ' bound data has no such column. Both are plain lookups, so evaluating both with And
            ' changes nothing.
            If Not (grdItems.DisplayLayout.Bands(0).Summaries.Exists(SummaryColumnName)) And grdItems.DisplayLayout.Bands(0).Columns.Exists(SummaryColumnName) Then

                ' The key passed to Add equals the column name, so the lines below can find the
                ' summary by the same string. UseSummaryPositionColumn puts the total directly
                ' under the column it sums.
                grdItems.DisplayLayout.Bands(0).Summaries.Add(SummaryColumnName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(SummaryColumnName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                ' Adds a leading space, groups thousands and rounds to two decimals, using the
                ' current culture's separators. A sum of 1234567.456 shows as " 1,234,567.46"
                ' under an English culture and " 1.234.567,46" under Croatian.
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).DisplayFormat = " {0:#,##0.00}"
                ' Bold, right-aligned totals line up with the right-aligned amount cells that
                ' GridSettingsColumns sets for the same columns further down.
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If

            ' Same guarded Sum as for BL_PRICE. The order of these blocks only decides the order
            ' in which summaries are added; where each total appears is decided by its column.
            SummaryColumnName = "VPC_NABAVA_ARTIKLI_ROBA"
            If Not (grdItems.DisplayLayout.Bands(0).Summaries.Exists(SummaryColumnName)) And grdItems.DisplayLayout.Bands(0).Columns.Exists(SummaryColumnName) Then

                grdItems.DisplayLayout.Bands(0).Summaries.Add(SummaryColumnName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(SummaryColumnName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If

            ' This ..._USLUGE column gets its own total, separate from the ..._ROBA one above. No
            ' summary in this handler adds the two together.
            SummaryColumnName = "VPC_NABAVA_ARTIKLI_USLUGE"
            If Not (grdItems.DisplayLayout.Bands(0).Summaries.Exists(SummaryColumnName)) And grdItems.DisplayLayout.Bands(0).Columns.Exists(SummaryColumnName) Then

                grdItems.DisplayLayout.Bands(0).Summaries.Add(SummaryColumnName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(SummaryColumnName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If

            ' Same pattern; if this column is missing from the bound data, the block is skipped
            ' and no total appears for it.
            SummaryColumnName = "VPC_PRICE_ARTIKLI_ROBA"
            If Not (grdItems.DisplayLayout.Bands(0).Summaries.Exists(SummaryColumnName)) And grdItems.DisplayLayout.Bands(0).Columns.Exists(SummaryColumnName) Then

                grdItems.DisplayLayout.Bands(0).Summaries.Add(SummaryColumnName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(SummaryColumnName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If

            ' Paired with the ..._ROBA block above, again as two independent column totals.
            SummaryColumnName = "VPC_PRICE_ARTIKLI_USLUGE"
            If Not (grdItems.DisplayLayout.Bands(0).Summaries.Exists(SummaryColumnName)) And grdItems.DisplayLayout.Bands(0).Columns.Exists(SummaryColumnName) Then

                grdItems.DisplayLayout.Bands(0).Summaries.Add(SummaryColumnName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(SummaryColumnName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If

            ' Each RUC column is summed from its own cell values; nothing here derives one RUC
            ' total from another.
            SummaryColumnName = "RUC_ARTIKLI_ROBA"
            If Not (grdItems.DisplayLayout.Bands(0).Summaries.Exists(SummaryColumnName)) And grdItems.DisplayLayout.Bands(0).Columns.Exists(SummaryColumnName) Then

                grdItems.DisplayLayout.Bands(0).Summaries.Add(SummaryColumnName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(SummaryColumnName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If

            ' Same guarded Sum for the services RUC column.
            SummaryColumnName = "RUC_ARTIKLI_USLUGE"
            If Not (grdItems.DisplayLayout.Bands(0).Summaries.Exists(SummaryColumnName)) And grdItems.DisplayLayout.Bands(0).Columns.Exists(SummaryColumnName) Then

                grdItems.DisplayLayout.Bands(0).Summaries.Add(SummaryColumnName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(SummaryColumnName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If

            ' RUC_TOTAL is summed from its own cells, not from the two RUC summaries above. The
            ' footer therefore shows whatever the column's rows add up to.
            SummaryColumnName = "RUC_TOTAL"
            If Not (grdItems.DisplayLayout.Bands(0).Summaries.Exists(SummaryColumnName)) And grdItems.DisplayLayout.Bands(0).Columns.Exists(SummaryColumnName) Then

                grdItems.DisplayLayout.Bands(0).Summaries.Add(SummaryColumnName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(SummaryColumnName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If

            ' Same guarded Sum; its caption is set with the other MPC and MPI columns further
            ' down.
            SummaryColumnName = "MPC_PRICE_ARTIKLI_USLUGE"
            If Not (grdItems.DisplayLayout.Bands(0).Summaries.Exists(SummaryColumnName)) And grdItems.DisplayLayout.Bands(0).Columns.Exists(SummaryColumnName) Then

                grdItems.DisplayLayout.Bands(0).Summaries.Add(SummaryColumnName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(SummaryColumnName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If

            ' Same pattern for BL_FIS_TOTAL, which gets a right-aligned two-decimal total like the
            ' others.
            SummaryColumnName = "BL_FIS_TOTAL"
            If Not (grdItems.DisplayLayout.Bands(0).Summaries.Exists(SummaryColumnName)) And grdItems.DisplayLayout.Bands(0).Columns.Exists(SummaryColumnName) Then

                grdItems.DisplayLayout.Bands(0).Summaries.Add(SummaryColumnName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(SummaryColumnName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If

            ' Same pattern; the summary is skipped silently if the column is absent.
            SummaryColumnName = "MPC_PRICE_ARTIKLI_ROBA"
            If Not (grdItems.DisplayLayout.Bands(0).Summaries.Exists(SummaryColumnName)) And grdItems.DisplayLayout.Bands(0).Columns.Exists(SummaryColumnName) Then

                grdItems.DisplayLayout.Bands(0).Summaries.Add(SummaryColumnName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(SummaryColumnName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If

            ' Sums the column's values as they are, so negative cell values lower the footer
            ' total.
            SummaryColumnName = "MPC_PRICE_ARTIKLI_ROBA_STORNO"
            If Not (grdItems.DisplayLayout.Bands(0).Summaries.Exists(SummaryColumnName)) And grdItems.DisplayLayout.Bands(0).Columns.Exists(SummaryColumnName) Then

                grdItems.DisplayLayout.Bands(0).Summaries.Add(SummaryColumnName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(SummaryColumnName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If

            ' POPUST gets an ordinary Sum like the amount columns, with the same two-decimal
            ' format.
            SummaryColumnName = "POPUST"
            If Not (grdItems.DisplayLayout.Bands(0).Summaries.Exists(SummaryColumnName)) And grdItems.DisplayLayout.Bands(0).Columns.Exists(SummaryColumnName) Then

                grdItems.DisplayLayout.Bands(0).Summaries.Add(SummaryColumnName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(SummaryColumnName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If

            ' First of two blocks for the key PN_IZNOS. This is the one that actually adds its
            ' summary and sets its format.
            SummaryColumnName = "PN_IZNOS"
            If Not (grdItems.DisplayLayout.Bands(0).Summaries.Exists(SummaryColumnName)) And grdItems.DisplayLayout.Bands(0).Columns.Exists(SummaryColumnName) Then

                grdItems.DisplayLayout.Bands(0).Summaries.Add(SummaryColumnName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(SummaryColumnName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If

            ' Same guarded Sum for BL_PP_IZNOS.
            SummaryColumnName = "BL_PP_IZNOS"
            If Not (grdItems.DisplayLayout.Bands(0).Summaries.Exists(SummaryColumnName)) And grdItems.DisplayLayout.Bands(0).Columns.Exists(SummaryColumnName) Then

                grdItems.DisplayLayout.Bands(0).Summaries.Add(SummaryColumnName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(SummaryColumnName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If

            ' Uses the PN_IZNOS key again. By the time this runs, the block above has already
            ' added that summary, so the Exists test makes this block do nothing.
            SummaryColumnName = "PN_IZNOS"
            If Not (grdItems.DisplayLayout.Bands(0).Summaries.Exists(SummaryColumnName)) And grdItems.DisplayLayout.Bands(0).Columns.Exists(SummaryColumnName) Then

                grdItems.DisplayLayout.Bands(0).Summaries.Add(SummaryColumnName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(SummaryColumnName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If

            ' Same pattern for MPC_AVANS.
            SummaryColumnName = "MPC_AVANS"
            If Not (grdItems.DisplayLayout.Bands(0).Summaries.Exists(SummaryColumnName)) And grdItems.DisplayLayout.Bands(0).Columns.Exists(SummaryColumnName) Then

                grdItems.DisplayLayout.Bands(0).Summaries.Add(SummaryColumnName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(SummaryColumnName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If

            ' Last summary block; after it, only header and column settings remain.
            SummaryColumnName = "MPC_AVANS_PDV"
            If Not (grdItems.DisplayLayout.Bands(0).Summaries.Exists(SummaryColumnName)) And grdItems.DisplayLayout.Bands(0).Columns.Exists(SummaryColumnName) Then

                grdItems.DisplayLayout.Bands(0).Summaries.Add(SummaryColumnName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(SummaryColumnName), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).DisplayFormat = " {0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(SummaryColumnName).Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If

            ' Each call passes the column key, its header caption, two integers, a horizontal
            ' alignment and a .NET format string, or Nothing for text columns that need no format.
            ' Keys missing from band 0 are still passed here, unlike in the guarded summary blocks
            ' above.
            mod_GUI.GridSettingsColumns(grdItems, "BL_LABEL", "Račun", 80, 0, Infragistics.Win.HAlign.Left, Nothing)
            ' The pattern gives a two-digit day, month, four-digit year and a trailing dot, then
            ' 24-hour hours and minutes. The two-line caption uses the second header line set
            ' earlier.
            mod_GUI.GridSettingsColumns(grdItems, "BL_DATE_DOCUMENT", "Datum" & vbNewLine & "računa", 80, 1, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm")
            mod_GUI.GridSettingsColumns(grdItems, "PARTNER_NAME", "Partner", 150, 2, Infragistics.Win.HAlign.Left, Nothing)
            ' Amount cells use "#,##0.00" like their totals but without the leading space. A cell
            ' holding 1234.5 shows "1,234.50" while a total of the same value shows " 1,234.50".
            mod_GUI.GridSettingsColumns(grdItems, "VPC_NABAVA_ARTIKLI_ROBA", " VPI nabava" & vbNewLine & "roba", 100, 3, Infragistics.Win.HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "VPC_NABAVA_ARTIKLI_USLUGE", "VPI nabava" & vbNewLine & "usluge", 100, 4, Infragistics.Win.HAlign.Right, "#,##0.00")
            ' PN_IZNOS is passed here and again later with the second integer set to 24.
            mod_GUI.GridSettingsColumns(grdItems, "PN_IZNOS", "Povratna" & vbNewLine & "naknada", 100, 5, Infragistics.Win.HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "BL_PRICE", "VPI" & vbNewLine & "prodajna", 100, 6, Infragistics.Win.HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "VPC_PRICE_ARTIKLI_ROBA", "VPI prodaja" & vbNewLine & "roba", 100, 7, Infragistics.Win.HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "VPC_PRICE_ARTIKLI_USLUGE", "VPI prodaja" & vbNewLine & "usluge", 100, 8, Infragistics.Win.HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "BL_FIS_TOTAL", "MP " & vbNewLine & "iznos", 100, 9, Infragistics.Win.HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "BL_PP_IZNOS", "PP " & vbNewLine & "iznos", 100, 10, Infragistics.Win.HAlign.Right, "#,##0.00")
            ' The second integer goes from 10 on the previous call to 21 here, and then rises by
            ' one on each call that follows.
            mod_GUI.GridSettingsColumns(grdItems, "MPC_PRICE_ARTIKLI_ROBA", "MPI" & vbNewLine & "roba", 100, 21, Infragistics.Win.HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "MPC_PRICE_ARTIKLI_USLUGE", "MPC" & vbNewLine & "usluge", 100, 22, Infragistics.Win.HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "MPC_PRICE_ARTIKLI_ROBA_STORNO", "Storno" & vbNewLine & "MP", 100, 23, Infragistics.Win.HAlign.Right, "#,##0.00")
            ' Second call for PN_IZNOS, made after the one above with the same caption and format
            ' but 24 as the second integer.
            mod_GUI.GridSettingsColumns(grdItems, "PN_IZNOS", "Povratna" & vbNewLine & "naknada", 100, 24, Infragistics.Win.HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "RUC_ARTIKLI_ROBA", "RUC" & vbNewLine & "roba", 100, 25, Infragistics.Win.HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "RUC_ARTIKLI_USLUGE", "RUC" & vbNewLine & "usluge", 100, 26, Infragistics.Win.HAlign.Right, "#,##0.00")
            ' RUC_TOTAL's caption is a single word, so it uses only one of the two header lines.
            mod_GUI.GridSettingsColumns(grdItems, "RUC_TOTAL", "RUC", 100, 27, Infragistics.Win.HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "POPUST", "Popust", 100, 28, Infragistics.Win.HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdItems, "MPC_AVANS", "Avans MPI", 100, 29, Infragistics.Win.HAlign.Right, "#,##0.00")
            ' Last setting in the handler; an exception in any earlier call means this caption is
            ' never applied.
            mod_GUI.GridSettingsColumns(grdItems, "MPC_AVANS_PDV", "Avans PDV", 100, 30, Infragistics.Win.HAlign.Right, "#,##0.00")

        Catch ex As Exception
            ' Shows only the exception's message text and does not rethrow. The form keeps running
            ' with grdItems in whatever partial layout was reached before the failure.
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
