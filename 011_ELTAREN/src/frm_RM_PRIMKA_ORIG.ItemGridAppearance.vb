' Configures the item grid grdStavke for the current form mode. It sets column captions, formats,
' footer sums, which cells can be edited and whether new rows can be added. Inputs are the form
' mode m_mode, the warehouse of m_DODUMENT and the G_Postavke_LOCAL and G_Postavke_DB settings.
' Footer sums are added first, and only when missing, so running the routine again on the same
' grid does not pile up duplicate summaries. The shared _IS_MALOPRODAJA and _IS_MATERIJALNO flags
' are then refreshed, and they decide which of three setting sets the margin and sale-price
' columns get. Per-mode cell activation comes last, and any exception stops the remaining setup
' and is reported through SHOW_EXCEPTION_MESSAGE.
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports DRATATO

Partial Public Class frm_RM_PRIMKA_ORIG
    Inherits System.Windows.Forms.Form

#Region "PRIVATE"

    ''' <summary>
    ''' The grid must already have its columns bound. Summaries quietly skip absent columns, but the
    ''' direct Columns("...") lookups further down (DELETE, RABAT, DESCRIPTION_ADDITIONAL and
    ''' others) fail for a missing key, which jumps to the Catch and leaves every later setting
    ''' unapplied. The method also writes _IS_MALOPRODAJA and _IS_MATERIJALNO, which keep their
    ''' values after the call.
    ''' </summary>
    Sub SetDataGridAppearence_STAVKE()
        Try
            With grdStavke
                ' The shared colour helper runs first, so any of its settings that the assignments
                ' below also touch are replaced by them.
                Call DRATATO.mod_GUI.GridSettingsColors(grdStavke, True)

                Dim StrColumn As String = ""

                grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.InsetSoft
                ' Clicking a cell enters edit mode with its text selected, so a typed value
                ' replaces the old one at once. SelectTypeRow None keeps those clicks from
                ' selecting whole rows.
                grdStavke.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
                grdStavke.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
                ' Assigning Nothing drops any active-row or active-cell highlight set earlier, for
                ' example by GridSettingsColors. Reading ActiveRowAppearance two lines below then
                ' works on a fresh appearance, so the active row differs only by its bold font.
                grdStavke.DisplayLayout.Override.ActiveRowAppearance = Nothing ' Set selected row color in grid
                grdStavke.DisplayLayout.Override.ActiveCellAppearance = Nothing ' Set selected cellss color in grid
                grdStavke.DisplayLayout.Override.ActiveRowAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

                ' Each of the five summary blocks adds a Sum under its own column, keyed by the
                ' column name. The Summaries.Exists test stops a second call from adding the same
                ' key again. The Columns.Exists test skips columns missing from the bound data,
                ' and Columns(StrColumn) is only indexed inside the If, so an absent column causes
                ' no error.
                StrColumn = "TOTAL"
                If ((Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(StrColumn)) And (grdStavke.DisplayLayout.Bands(0).Columns.Exists(StrColumn))) Then
                    grdStavke.DisplayLayout.Bands(0).Summaries.Add(StrColumn, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(StrColumn), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                    ' Example: rows with TOTAL 1000 and 234.5 give a footer of 1234.5, shown as
                    ' 1,234.50; the group and decimal separators follow the current culture.
                    grdStavke.DisplayLayout.Bands(0).Summaries(StrColumn).DisplayFormat = "{0:#,##0.00}"
                    grdStavke.DisplayLayout.Bands(0).Summaries(StrColumn).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    grdStavke.DisplayLayout.Bands(0).Summaries(StrColumn).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                End If

                ' Same pattern as TOTAL, applied to the dependent-cost total.
                StrColumn = "TOTAL_ZAV"
                If ((Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(StrColumn)) And (grdStavke.DisplayLayout.Bands(0).Columns.Exists(StrColumn))) Then
                    grdStavke.DisplayLayout.Bands(0).Summaries.Add(StrColumn, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(StrColumn), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                    grdStavke.DisplayLayout.Bands(0).Summaries(StrColumn).DisplayFormat = "{0:#,##0.00}"
                    grdStavke.DisplayLayout.Bands(0).Summaries(StrColumn).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    grdStavke.DisplayLayout.Bands(0).Summaries(StrColumn).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                End If

                ' The footer keeps two decimals while the cell format set later allows three. A
                ' quantity sum of 1.126 therefore shows as 1.13 in the footer but 1.126 in a cell.
                StrColumn = "QUANTITY"
                If ((Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(StrColumn)) And (grdStavke.DisplayLayout.Bands(0).Columns.Exists(StrColumn))) Then
                    grdStavke.DisplayLayout.Bands(0).Summaries.Add(StrColumn, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(StrColumn), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                    grdStavke.DisplayLayout.Bands(0).Summaries(StrColumn).DisplayFormat = "{0:#,##0.00}"
                    grdStavke.DisplayLayout.Bands(0).Summaries(StrColumn).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    grdStavke.DisplayLayout.Bands(0).Summaries(StrColumn).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                End If

                ' TOTAL_MPC and MARZA_IZNOS get footers whenever their columns exist, regardless
                ' of which margin branch below runs or what flag it passes for them.
                StrColumn = "TOTAL_MPC"
                If ((Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(StrColumn)) And (grdStavke.DisplayLayout.Bands(0).Columns.Exists(StrColumn))) Then
                    grdStavke.DisplayLayout.Bands(0).Summaries.Add(StrColumn, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(StrColumn), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                    grdStavke.DisplayLayout.Bands(0).Summaries(StrColumn).DisplayFormat = "{0:#,##0.00}"
                    grdStavke.DisplayLayout.Bands(0).Summaries(StrColumn).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    grdStavke.DisplayLayout.Bands(0).Summaries(StrColumn).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                End If

                StrColumn = "MARZA_IZNOS"
                If ((Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(StrColumn)) And (grdStavke.DisplayLayout.Bands(0).Columns.Exists(StrColumn))) Then
                    grdStavke.DisplayLayout.Bands(0).Summaries.Add(StrColumn, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(StrColumn), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                    grdStavke.DisplayLayout.Bands(0).Summaries(StrColumn).DisplayFormat = "{0:#,##0.00}"
                    grdStavke.DisplayLayout.Bands(0).Summaries(StrColumn).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    grdStavke.DisplayLayout.Bands(0).Summaries(StrColumn).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                End If

#Region "GRID SET COLUMNS"

                ' True only in ModeShowData. It is passed as the eighth argument for NAZIV, and
                ' its negation is ANDed into the bar-code and PDV flags. So in show mode those two
                ' flags are False whatever the settings say.
                Dim DisableInsert_Bar = (m_mode = FORM_MODE.ModeShowData)

                ' Without a document the two flags are not recomputed and keep whatever values
                ' they held before this call.
                If Not m_DODUMENT Is Nothing Then
                    Me._IS_MALOPRODAJA = IsSkladisteMaloprodaja_BySklad_ID(m_DODUMENT.SKLADISTE_ID)
                    Me._IS_MATERIJALNO = IsSkladisteMaterijalno_BySklad_ID(m_DODUMENT.SKLADISTE_ID)
                End If

                ' This setting overrides the warehouse lookup for the retail flag only. Example: a
                ' retail, non-material warehouse with this setting True falls through to the Else
                ' branch below, while _IS_MATERIJALNO is left unchanged.
                If G_Postavke_LOCAL.RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI = True Then Me._IS_MALOPRODAJA = False

                ' Optional columns pass a G_Postavke_LOCAL or G_Postavke_DB flag as the ninth
                ' argument. Calls with fewer arguments, such as PRICE or QUANTITY, leave the rest
                ' to the helper's defaults.
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "ART_BAR_KOD", "Bar kod", 100, 0, Infragistics.Win.HAlign.Left,, False, G_Postavke_LOCAL.SHOW_BAR_KOD And Not DisableInsert_Bar, 0, False, False, False, False)
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "CODE", "Šifra", 150, 1, Infragistics.Win.HAlign.Left,, False, G_Postavke_LOCAL.Show_SIFRA, 0, False, False, False, False)
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "KPD", "KPD", 70, 2, Infragistics.Win.HAlign.Left,, False, G_Postavke_LOCAL.SHOW_KPD, 0, False, False, False, False)
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "NAZIV", "Artikal", 200, 3, Infragistics.Win.HAlign.Left,, DisableInsert_Bar)
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "OPIS", "Opis", 200, 4, Infragistics.Win.HAlign.Left,, False, G_Postavke_LOCAL.Show_OPIS, 0, False, False, False, False)
                ' Both the caption and the flag of this column come from database settings
                ' (RM_OBLIGATORY_FILD_NAME and RM_OBLIGATORY_FILD_INSERT), so its header text is
                ' not fixed in code.
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "SDS_ADDITIONA_DATA", G_Postavke_DB.RM_OBLIGATORY_FILD_NAME, 100, 5, Infragistics.Win.HAlign.Right, , False, G_Postavke_DB.RM_OBLIGATORY_FILD_INSERT, 0, False, False, False, False)
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PDV", "PDV", 100, 6, Infragistics.Win.HAlign.Left,, False, G_Postavke_LOCAL.Show_PDV And Not DisableInsert_Bar, 0, False, False, False, False)

                ' Captions joined with vbCrLf span two lines. They rely on ColHeaderLines being
                ' set to 2 further down.
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PAK_PRICE", "Cijena" & vbCrLf & "pakiranja", 80, 7, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_PRIMKA, 0, False, False, False, False)
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PRICE", "Cijena", 80, 8, Infragistics.Win.HAlign.Right, "#,##0.00")
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "JED_MJERE", "Jed.", 40, 9, Infragistics.Win.HAlign.Left, Nothing)
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PAK_NUM", "Pakiranja", 50, 10, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_PRIMKA, 0, False, False, False, False)
                ' The format "#,##0.00#" shows at least two and at most three decimals. So 2.5
                ' shows as 2.50, 1.126 as 1.126, and 1.12345 as 1.123.
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "QUANTITY", "Kol.", 50, 11, Infragistics.Win.HAlign.Right, "#,##0.00#")
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "RABAT", "Rabat" & vbCrLf & "(%)", 50, 12, Infragistics.Win.HAlign.Right)
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PRICE_RABAT", "Jedinična" & vbCrLf & "cijena", 80, 13, Infragistics.Win.HAlign.Right, "#,##0.00")
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PRICE_ZAV", "Jed. zavisni" & vbCrLf & "trošak", 80, 14, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Postavke_LOCAL.Show_ZavisniTrosak, 0, False, False, False, False)
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "TOTAL_ZAV", "Iznos" & vbCrLf & "zavisni trošak", 80, 15, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Postavke_LOCAL.Show_ZavisniTrosak, 0, False, False, False, False)
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PRICE_TOT", "Jed. cijena" & vbCrLf & "ukupno", 80, 16, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Postavke_LOCAL.Show_ZavisniTrosak, 0, False, False, False, False)
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "TOTAL", "Nabavna" & vbCrLf & "vrijednost", 80, 17, Infragistics.Win.HAlign.Right, "#,##0.00")

                ' Exactly one of three setting sets applies to the columns numbered 25 to 29. The
                ' material test comes first, so a warehouse flagged both material and retail takes
                ' this branch. Here every one of the five columns gets False as its ninth
                ' argument.
                If _IS_MATERIJALNO Then
                    DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "MARZA", "Marža" & vbCrLf & "%", 80, 25, Infragistics.Win.HAlign.Right, "#,##0.00", False, False, 0, False, False, False, False)
                    DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "MARZA_IZNOS", "Marža" & vbCrLf & "iznos", 80, 26, Infragistics.Win.HAlign.Right, "#,##0.00", False, False, 0, False, False, False, False)
                    DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI", "Veleprodajna" & vbCrLf & "cijena", 80, 27, Infragistics.Win.HAlign.Right, "#,##0.00", False, False, 0, False, False, False, False)
                    DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI_MPC", "Maloprodajna" & vbCrLf & "cijena", 80, 28, Infragistics.Win.HAlign.Right, "#,##0.00", False, False, 0, False, False, False, False)
                    DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "TOTAL_MPC", "MP" & vbCrLf & "vrijednost", 80, 29, Infragistics.Win.HAlign.Right, "#,##0.00", False, False, 0, False, False, False, False)
                ElseIf _IS_MALOPRODAJA Then
                    ' Retail branch: the two retail price columns get True, margin amount follows
                    ' Show_MARZA, and the wholesale price gets False.
                    DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "MARZA", "Marža" & vbCrLf & "%", 80, 25, Infragistics.Win.HAlign.Right, "#,##0.00")
                    DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "MARZA_IZNOS", "Marža" & vbCrLf & "iznos", 80, 26, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Postavke_LOCAL.Show_MARZA, 0, False, False, False, False)
                    DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI", "Veleprodajna" & vbCrLf & "cijena", 80, 27, Infragistics.Win.HAlign.Right, "#,##0.00", False, False, 0, False, False, False, False)
                    DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI_MPC", "Maloprodajna" & vbCrLf & "cijena", 80, 28, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)
                    DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "TOTAL_MPC", "MP" & vbCrLf & "vrijednost", 80, 29, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)
                Else
                    ' Neither flag is set: MARZA and PRICE_JED_PRODAJNI use the short call with
                    ' helper defaults, margin amount follows Show_MARZA, and both retail columns
                    ' get False.
                    DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "MARZA", "Marža" & vbCrLf & "%", 80, 25, Infragistics.Win.HAlign.Right, "#,##0.00")
                    DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "MARZA_IZNOS", "Marža" & vbCrLf & "iznos", 80, 26, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Postavke_LOCAL.Show_MARZA, 0, False, False, False, False)
                    DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI", "Veleprodajna" & vbCrLf & "cijena", 80, 27, Infragistics.Win.HAlign.Right, "#,##0.00")
                    DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI_MPC", "Maloprodajna" & vbCrLf & "cijena", 80, 28, Infragistics.Win.HAlign.Right, "#,##0.00", False, False, 0, False, False, False, False)
                    DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "TOTAL_MPC", "MP" & vbCrLf & "vrijednost", 80, 29, Infragistics.Win.HAlign.Right, "#,##0.00", False, False, 0, False, False, False, False)
                End If

                ' DELETE is created with a blank caption. Its visibility, link style and real
                ' caption are set afterwards.
                DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "DELETE", " ", 40, 40, Infragistics.Win.HAlign.Center, Nothing)

                ' Show mode only hides DELETE and changes no activation, so cells keep whatever
                ' activation they already had.
                If (m_mode = FORM_MODE.ModeShowData) Then
                    grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True

                ElseIf (m_mode = FORM_MODE.ModeInsertData) Or (m_mode = FORM_MODE.ModeUpdateData And My.Settings.RM_ALLOW_EDIT) Then
                    ' Applies in insert mode, or in update mode when My.Settings.RM_ALLOW_EDIT is
                    ' True. MARZA and both sale-price columns are opened here, but the read-only
                    ' update branch below does not set them at all.
                    grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PRICE_ZAV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("MARZA").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PAK_NUM").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PAK_PRICE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_PRODAJNI").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_PRODAJNI_MPC").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("TOTAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("SDS_ADDITIONA_DATA").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False

                ElseIf (m_mode = FORM_MODE.ModeUpdateData And My.Settings.RM_ALLOW_EDIT = False) Then
                    ' Update mode without RM_ALLOW_EDIT locks identity, quantity and price cells
                    ' and hides DELETE. PAK_PRICE and OPIS stay editable. A mode matching none of
                    ' the three conditions skips this whole If, and activation and DELETE stay as
                    ' they were.
                    grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PAK_NUM").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PAK_PRICE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PRICE_ZAV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("TOTAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("SDS_ADDITIONA_DATA").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
                End If

#End Region

                ' The add-row template depends only on the mode, not on RM_ALLOW_EDIT. So in
                ' update mode a template row appears even when the branch above has locked the
                ' existing cells.
                If (m_mode = FORM_MODE.ModeInsertData) Or (m_mode = FORM_MODE.ModeUpdateData) Then
                    grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
                Else
                    grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
                End If

                ' Two header lines give room for the captions built with vbCrLf, such as "Cijena"
                ' over "pakiranja".
                grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2

                'linkovi za Selekciju
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Link
                ' The Link style, together with bold, underlined red text, makes DELETE cells look
                ' clickable. The caption set below replaces the blank one given to
                ' GridSettingsColumns.
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ForeColor = Color.Red
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Header.Caption = "Izbriši"
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center
                ' Column.Layout is the grid's own layout, so these RowSizing and AutoFitStyle
                ' writes apply to the whole grid, not only to OPIS. AutoFree with multi-line OPIS
                ' and DESCRIPTION_ADDITIONAL cells lets a row grow in height to fit wrapped text,
                ' and ResizeAllColumns fits the columns to the grid's width.
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

                ' The same layout-wide values are written again through NAZIV, CODE and
                ' ART_BAR_KOD. Since every value matches the OPIS lines, the result does not
                ' change.
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

                ' With the Contains filter, typing "abc" suggests any entry that has "abc"
                ' anywhere in it, not only entries that start with it.
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

                ' Rows get one pixel of space after them and none before.
                grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
                grdStavke.DisplayLayout.Override.RowSpacingAfter = 1
                ' With OS themes off, the grid draws with its own appearance settings, including
                ' those applied by GridSettingsColors, instead of the system visual style.
                grdStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.False

            End With


        Catch ex As Exception
            ' Only the message text is shown and the method then returns normally. Everything set
            ' before the failing statement stays applied, and nothing after it is.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

End Class
