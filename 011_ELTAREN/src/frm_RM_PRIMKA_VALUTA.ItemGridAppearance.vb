' Configures the grid grdStavke: it applies shared colours, adds bold sum summaries under amount
' columns, and sets each column's caption, width, order and format. Column visibility comes from
' the local settings and from the type of the document's warehouse. Which cells can be edited,
' whether rows can be deleted and whether rows can be added are then decided by m_mode and the
' RM_ALLOW_EDIT setting. The method reads the form fields m_mode, m_DODUMENT and
' cbColumnFitWindow, and writes _IS_MATERIJALNO and _IS_MALOPRODAJA. Any exception is reported
' through SHOW_EXCEPTION_MESSAGE, and the configuration steps that remain after it are skipped.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI

Imports DRATATO.Mod_MySQL

Imports System.Data.OleDb
Imports System.Data.SqlClient


Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports DRATATO.mod_Registry
Imports DRATATO
Imports System.Net.Mail

Partial Public Class frm_RM_PRIMKA_VALUTA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Can be called more than once: each summary is added only when absent, and every column
    ''' setting is simply reassigned, so a second call (for example after the checkbox changes)
    ''' refreshes the layout without duplicating summaries.
    ''' </summary>
    Public Sub SetDataGridAppearence_STAVKE()
        Try
            DRATATO.mod_GUI.GridSettingsColors(Me.grdStavke, True)

            grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = UIElementBorderStyle.Inset
            ' Clicking a cell enters edit mode with its text selected, so typing replaces the
            ' whole value instead of appending to it.
            grdStavke.DisplayLayout.Override.CellClickAction = CellClickAction.EditAndSelectText

            ' ResizeAllColumns scales every column to fill the grid width, so the pixel widths
            ' passed below act only as proportions; with None those widths are used as given.
            If cbColumnFitWindow.Checked Then
                grdStavke.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            Else
                grdStavke.DisplayLayout.AutoFitStyle = AutoFitStyle.None
            End If

            'SUMMARIES
            Dim KeyNameSUM As String
            'total stavke 
            KeyNameSUM = "TOTAL"
            ' The summary key equals the column key, and a summary is added only when band 0 has
            ' that column and no summary of that name yet; a column absent from the bound data is
            ' skipped silently instead of throwing. And evaluates both Exists calls, which is
            ' harmless because neither has side effects.
            If Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(KeyNameSUM) And grdStavke.DisplayLayout.Bands(0).Columns.Exists(KeyNameSUM) Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(KeyNameSUM, SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(KeyNameSUM), SummaryPosition.UseSummaryPositionColumn)
                ' The format gives two decimals with group separators from the current culture,
                ' e.g. a sum of 12345.6 shows as 12,345.60 under en-US.
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyNameSUM).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyNameSUM).Appearance.FontData.Bold = DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyNameSUM).Appearance.TextHAlign = HAlign.Right
            End If

            ' The same guarded pattern repeats for each summed column; only the key changes.
            KeyNameSUM = "TOTAL_ZAV"
            If Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(KeyNameSUM) And grdStavke.DisplayLayout.Bands(0).Columns.Exists(KeyNameSUM) Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(KeyNameSUM, SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(KeyNameSUM), SummaryPosition.UseSummaryPositionColumn)
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyNameSUM).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyNameSUM).Appearance.FontData.Bold = DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyNameSUM).Appearance.TextHAlign = HAlign.Right
            End If

            ' Quantities are summed and shown with the same two-decimal money format as the
            ' amounts.
            KeyNameSUM = "QUANTITY"
            If Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(KeyNameSUM) And grdStavke.DisplayLayout.Bands(0).Columns.Exists(KeyNameSUM) Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(KeyNameSUM, SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(KeyNameSUM), SummaryPosition.UseSummaryPositionColumn)
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyNameSUM).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyNameSUM).Appearance.FontData.Bold = DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyNameSUM).Appearance.TextHAlign = HAlign.Right
            End If

            KeyNameSUM = "TOTAL_MPC"
            If Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(KeyNameSUM) And grdStavke.DisplayLayout.Bands(0).Columns.Exists(KeyNameSUM) Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(KeyNameSUM, SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(KeyNameSUM), SummaryPosition.UseSummaryPositionColumn)
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyNameSUM).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyNameSUM).Appearance.FontData.Bold = DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyNameSUM).Appearance.TextHAlign = HAlign.Right
            End If

            KeyNameSUM = "PRICE_JED_VALUTA_TOTAL"
            If Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(KeyNameSUM) And grdStavke.DisplayLayout.Bands(0).Columns.Exists(KeyNameSUM) Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(KeyNameSUM, SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(KeyNameSUM), SummaryPosition.UseSummaryPositionColumn)
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyNameSUM).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyNameSUM).Appearance.FontData.Bold = DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyNameSUM).Appearance.TextHAlign = HAlign.Right
            End If
            ' This summary is created whenever the column exists, even in cases where the column
            ' itself is hidden further down (material warehouses, or Show_MARZA off).
            KeyNameSUM = "MARZA_IZNOS"
            If Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(KeyNameSUM) And grdStavke.DisplayLayout.Bands(0).Columns.Exists(KeyNameSUM) Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(KeyNameSUM, SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(KeyNameSUM), SummaryPosition.UseSummaryPositionColumn)
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyNameSUM).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyNameSUM).Appearance.FontData.Bold = DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyNameSUM).Appearance.TextHAlign = HAlign.Right
            End If


            ' Mode 2 is treated as view-only throughout: it hides the bar code and PDV columns
            ' here, and below it hides DELETE and disables the add row.
            Dim pom_DISABLED As Boolean
            If m_mode = 2 Then
                pom_DISABLED = True
            Else
                pom_DISABLED = False
            End If
            ' Both flags are recomputed on every call from the document's SKLADISTE_ID, and they
            ' decide which margin and sale-price columns appear below.
            _IS_MATERIJALNO = IsSkladisteMaterijalno_BySklad_ID(m_DODUMENT.SKLADISTE_ID)
            _IS_MALOPRODAJA = IsSkladisteMaloprodaja_BySklad_ID(m_DODUMENT.SKLADISTE_ID)
            ' When the setting is on, the retail flag is forced off, so a retail warehouse shows
            ' the wholesale price column instead of the retail ones. _IS_MATERIJALNO is not
            ' affected by this setting.
            If mod_Global.G_Postavke_LOCAL.RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI Then
                _IS_MALOPRODAJA = False 'ako ima postavljeno videti kroz postavke onda prepisati..
            End If

            ' Arguments run key, caption, width, position, alignment, format, then further flags;
            ' the ninth argument is where the Show_* settings go. Here the bar code is visible
            ' only when SHOW_BAR_KOD is on and the mode is not 2.
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "ART_BAR_KOD", "Bar kod", 100, 0, HAlign.Left, Nothing, False, mod_Global.G_Postavke_LOCAL.SHOW_BAR_KOD And Not pom_DISABLED, 0, False, False, False, False)
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "CODE", "Šifra", 150, 1, HAlign.Left, Nothing, False, mod_Global.G_Postavke_LOCAL.Show_SIFRA, 0, False, False, False, False)
            ' NAZIV passes pom_DISABLED in the slot where the other columns pass False, and True
            ' as its ninth argument.
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "NAZIV", "Artikal", 200, 2, HAlign.Left, Nothing, pom_DISABLED, True, 0, False, False, False, False)
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "OPIS", "Opis", 200, 3, HAlign.Left, Nothing, False, mod_Global.G_Postavke_LOCAL.Show_OPIS, 0, False, False, False, False)
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PDV", "PDV", 100, 4, HAlign.Left, Nothing, False, mod_Global.G_Postavke_LOCAL.Show_PDV And Not pom_DISABLED, 0, False, False, False, False)
            ' vbCrLf splits the caption over two header lines, which fit because ColHeaderLines is
            ' set to 2 further down.
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PRICE_JED_VALUTA", "Cijena" & vbCrLf & "u valuti", 80, 5, HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PAK_PRICE", "Cijena" & vbCrLf & "pakiranja", 80, 6, HAlign.Right, "#,##0.00", False, mod_Global.G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_PRIMKA, 0, False, False, False, False)
            ' The short form leaves the remaining parameters at the defaults of
            ' GridSettingsColumns.
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PRICE", "Cijena", 80, 7, HAlign.Right, "#,##0.00")
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "JED_MJERE", "Jed.", 40, 8, HAlign.Left, Nothing)
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PAK_NUM", "Pakiranja", 50, 9, HAlign.Right, "#,##0.00", False, mod_Global.G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_PRIMKA, 0, False, False, False, False)
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "QUANTITY", "Kol.", 50, 10, HAlign.Right, "#,##0.00")
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "RABAT", "Rabat" & vbCrLf & "(%)", 50, 11, HAlign.Right, Nothing)
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PRICE_RABAT", "Jedinična" & vbCrLf & "cijena", 80, 12, HAlign.Right, "#,##0.00")
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PRICE_ZAV", "Jed. zavisni" & vbCrLf & "trošak", 80, 13, HAlign.Right, "#,##0.00")
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "TOTAL_ZAV", "Iznos" & vbCrLf & "zavisni trošak", 80, 14, HAlign.Right, "#,##0.00")
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PRICE_TOT", "Jed. cijena" & vbCrLf & "ukupno", 80, 15, HAlign.Right, "#,##0.00")
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "TOTAL", "Nabavna" & vbCrLf & "vrijednost", 80, 16, HAlign.Right, "#,##0.00")
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PRICE_JED_VALUTA_TOTAL", "Nabavna" & vbCrLf & "u valuti", 80, 17, HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)

            ' For material warehouses, margin, both sale prices and MP value all get False in the
            ' ninth argument regardless of settings.
            If _IS_MATERIJALNO = True Then
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "MARZA", "Marža" & vbCrLf & "%", 80, 18, HAlign.Right, "#,##0.00", False, False, 0, False, False, False, False)
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "MARZA_IZNOS", "Marža" & vbCrLf & "iznos", 80, 19, HAlign.Right, "#,##0.00", False, False, 0, False, False, False, False)
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI", "Veleprodajna" & vbCrLf & "cijena", 80, 20, HAlign.Right, "#,##0.00", False, False, 0, False, False, False, False)
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI_MPC", "Maloprodajna" & vbCrLf & "cijena", 80, 21, HAlign.Right, "#,##0.00", False, False, 0, False, False, False, False)
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "TOTAL_MPC", "MP" & vbCrLf & "vrijednost", 80, 22, HAlign.Right, "#,##0.00", False, False, 0, False, False, False, False)
            Else
                ' Otherwise wholesale and retail columns are mutually exclusive. For example, with
                ' a retail warehouse and the calculation setting off, _IS_MALOPRODAJA is True, so
                ' PRICE_JED_PRODAJNI_MPC and TOTAL_MPC get True and PRICE_JED_PRODAJNI gets False.
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "MARZA", "Marža" & vbCrLf & "%", 80, 18, HAlign.Right, "#,##0.00")
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "MARZA_IZNOS", "Marža" & vbCrLf & "iznos", 80, 19, HAlign.Right, "#,##0.00", False, mod_Global.G_Postavke_LOCAL.Show_MARZA, 0, False, False, False, False)
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI", "Veleprodajna" & vbCrLf & "cijena", 80, 20, HAlign.Right, "#,##0.00", False, Not _IS_MALOPRODAJA, 0, False, False, False, False)
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI_MPC", "Maloprodajna" & vbCrLf & "cijena", 80, 21, HAlign.Right, "#,##0.00", False, _IS_MALOPRODAJA, 0, False, False, False, False)
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "TOTAL_MPC", "MP" & vbCrLf & "vrijednost", 80, 22, HAlign.Right, "#,##0.00", False, _IS_MALOPRODAJA, 0, False, False, False, False)
            End If
            ' Position 30 leaves a gap after 22, so DELETE stays after every other positioned
            ' column.
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "DELETE", " ", 60, 30, HAlign.Center, Nothing)

            ' Three branches: mode 2, mode 3 or mode 1 with editing allowed, and mode 1 without
            ' it. Any other m_mode value matches none of them and leaves cell activation and
            ' DELETE visibility as they were.
            If (m_mode = 2) Then
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
            ElseIf (m_mode = 3 Or (m_mode = 1 And My.Settings.RM_ALLOW_EDIT = True)) Then
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Activation.AllowEdit
                ' DESCRIPTION_ADDITIONAL is not configured by GridSettingsColumns above, yet it is
                ' looked up by key. If the bound data lacks it, the indexer throws into the Catch
                ' and every step below is skipped.
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_VALUTA").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_ZAV").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("MARZA").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PAK_NUM").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PAK_PRICE").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_PRODAJNI").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_PRODAJNI_MPC").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_VALUTA_TOTAL").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False

            ElseIf (m_mode = 1 And My.Settings.RM_ALLOW_EDIT = False) Then

                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PAK_NUM").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PAK_PRICE").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_VALUTA").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_ZAV").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("TOTAL").CellActivation = Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
            End If

            ' The fixed add row appears in modes 1 and 3 whatever RM_ALLOW_EDIT says, so new lines
            ' can be entered even when existing ones are locked.
            If (m_mode = 3 Or m_mode = 1) Then
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
            Else
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
            End If
            ' Two header lines are needed for the captions above that contain vbCrLf; with one
            ' line only their first part would show.
            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2

            'kolona za DELETE uvijek je zadnja 

            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Style = ColumnStyle.Button
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Underline = DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Bold = DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ForeColor = Color.Red
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Header.Caption = "Izbriši"
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = HAlign.Center


            ' OPIS is multi-line and sizes rows freely, so long descriptions make their row taller
            ' instead of being cut off. Its auto-fit follows the same checkbox as the whole grid.
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.AutoFitStyle = If(cbColumnFitWindow.Checked, AutoFitStyle.ResizeAllColumns, AutoFitStyle.None)
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellMultiLine = DefaultableBoolean.True


            ' DESCRIPTION_ADDITIONAL gets the same multi-line, auto-sizing treatment as OPIS.
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").AutoSizeEdit = DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.AutoFitStyle = If(cbColumnFitWindow.Checked, AutoFitStyle.ResizeAllColumns, AutoFitStyle.None)
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellMultiLine = DefaultableBoolean.True

            ' Free row sizing and the checkbox-driven fit are repeated for the three lookup
            ' columns, so their rows can grow with the text.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.AutoFitStyle = If(cbColumnFitWindow.Checked, AutoFitStyle.ResizeAllColumns, AutoFitStyle.None)
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.AutoFitStyle = If(cbColumnFitWindow.Checked, AutoFitStyle.ResizeAllColumns, AutoFitStyle.None)
            grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Layout.AutoFitStyle = If(cbColumnFitWindow.Checked, AutoFitStyle.ResizeAllColumns, AutoFitStyle.None)

            ' Append mode completes the typed text inline, and Contains filtering matches the
            ' typed text anywhere in a value, not only at its start. The same setup is applied to
            ' name, code and bar code.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains
            grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
            grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            ' One pixel after each row and none before keep rows visually separated without
            ' wasting height.
            grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            grdStavke.DisplayLayout.Override.RowSpacingAfter = 1

            ' With OS themes off, the grid draws its own appearance settings, such as the colours
            ' from GridSettingsColors and the red DELETE text, instead of the system theme.
            grdStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.False

        Catch ex As Exception
            ' Only the message is shown. Settings applied before the failing step stay in effect,
            ' and those after it are not applied.
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

End Class
