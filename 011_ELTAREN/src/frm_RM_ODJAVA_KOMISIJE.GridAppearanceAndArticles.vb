' Sets up the items grid grdStavke and adds articles to it. SetDataGridAppearence_STAVKE builds
' sum rows, captions, column sets and edit rights from m_mode, G_RM_POSTAVKE.ODJAVA_WITH_DISCOUNT
' and My.Settings.RM_ALLOW_EDIT. Its choice of AllowAddNew decides how AddArticle must open a new
' row. AddArticle goes through the grid's add row, commits it, then calls
' Recalculate_Document_Data. AddArticleToGrid writes straight into m_ds_Stavke and computes the
' price and total fields itself. frm_KeyDown maps Escape, F3, F5, F6 and F9 to form actions, gated
' by the same m_mode that drives the grid rules.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

Partial Public Class frm_RM_ODJAVA_KOMISIJE
    Inherits System.Windows.Forms.Form

    Public Sub SetDataGridAppearence_STAVKE()
        Try
            GridSettingsColors(grdStavke, True)
            grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.Inset
            grdStavke.DisplayLayout.Override.CellClickAction = CellClickAction.EditAndSelectText
            ' Two header lines leave room for the captions below that are split with vbNewLine.
            grdStavke.DisplayLayout.Bands.Item(0).ColHeaderLines = 2
            ' Because every summary is removed here, the Summaries.Exists tests below are always
            ' false, so only the column test decides whether a sum row is added. Calling this
            ' method again therefore rebuilds the sums instead of duplicating them.
            grdStavke.DisplayLayout.Bands.Item(0).Summaries.Clear()

            'Grid First Total
            Dim S As String = "TOTAL"

            ' A sum is only added when the data actually has a TOTAL column. The same three-step
            ' block repeats for QUANTITY and VP_IZNOS_RABAT with the same format and styling.
            If Not grdStavke.DisplayLayout.Bands.Item(0).Summaries.Exists(S) And grdStavke.DisplayLayout.Bands.Item(0).Columns.Exists(S) Then
                grdStavke.DisplayLayout.Bands.Item(0).Summaries.Add(S, SummaryType.Sum, grdStavke.DisplayLayout.Bands.Item(0).Columns(S), SummaryPosition.UseSummaryPositionColumn)
                grdStavke.DisplayLayout.Bands.Item(0).Summaries.Item(S).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands.Item(0).Summaries.Item(S).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.[True]
                grdStavke.DisplayLayout.Bands.Item(0).Summaries.Item(S).Appearance.TextHAlign = HAlign.Right
            End If
            S = "QUANTITY"
            If Not grdStavke.DisplayLayout.Bands.Item(0).Summaries.Exists(S) And grdStavke.DisplayLayout.Bands.Item(0).Columns.Exists(S) Then
                grdStavke.DisplayLayout.Bands.Item(0).Summaries.Add(S, SummaryType.Sum, grdStavke.DisplayLayout.Bands.Item(0).Columns(S), SummaryPosition.UseSummaryPositionColumn)
                grdStavke.DisplayLayout.Bands.Item(0).Summaries.Item(S).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands.Item(0).Summaries.Item(S).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.[True]
                grdStavke.DisplayLayout.Bands.Item(0).Summaries.Item(S).Appearance.TextHAlign = HAlign.Right
            End If

            S = "VP_IZNOS_RABAT"
            If Not grdStavke.DisplayLayout.Bands.Item(0).Summaries.Exists(S) And grdStavke.DisplayLayout.Bands.Item(0).Columns.Exists(S) Then
                grdStavke.DisplayLayout.Bands.Item(0).Summaries.Add(S, SummaryType.Sum, grdStavke.DisplayLayout.Bands.Item(0).Columns(S), SummaryPosition.UseSummaryPositionColumn)
                grdStavke.DisplayLayout.Bands.Item(0).Summaries.Item(S).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands.Item(0).Summaries.Item(S).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.[True]
                grdStavke.DisplayLayout.Bands.Item(0).Summaries.Item(S).Appearance.TextHAlign = HAlign.Right
            End If

            Dim CanEditPrice As Boolean
            ' Prices and the article name are editable only in mode 2. Modes 1 and 3 get read-only
            ' price columns here.
            If m_mode = 2 Then CanEditPrice = True Else CanEditPrice = False

            GridSettingsColumns(grdStavke, "CODE", "Šifra", 100, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdStavke, "NAZIV", "Artikal", 100, 1, HAlign.Left, Nothing, CanEditPrice, True, 0, False, False, False, False)

            GridSettingsColumns(grdStavke, "JED_MJERE", "Jed.", 40, 3, HAlign.Left, Nothing)
            ' With the discount setting on, the grid shows RABAT, PRICE, PRICE_RABAT, VP_RABAT and
            ' VP_IZNOS_RABAT. Otherwise PRICE_TOT takes PRICE's caption and those discount columns
            ' are left unconfigured. Inside this branch the flag is already true, so "CanEditPrice
            ' And ODJAVA_WITH_DISCOUNT" equals CanEditPrice.
            If G_RM_POSTAVKE.ODJAVA_WITH_DISCOUNT Then
                ' The stock quantity column gets the m_mode = 3 flag, so its setting differs only
                ' in mode 3.
                GridSettingsColumns(grdStavke, "QUANTITY_SKL", "Kol." + vbNewLine + "na skladištu", 30, 4, HAlign.Right, "#,##0.00", False, m_mode = 3, 0, False, False, False, False)
                GridSettingsColumns(grdStavke, "QUANTITY", "Kol.", 30, 5, HAlign.Right, "#,##0.00")
                GridSettingsColumns(grdStavke, "RABAT", "Rabat (%)", 80, 6, HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)
                GridSettingsColumns(grdStavke, "PRICE", "Prosječna jed." + vbNewLine + "nab. cijena", 80, 7, HAlign.Right, "#,##0.00", False, CanEditPrice, 0, False, False, False, False)
                GridSettingsColumns(grdStavke, "PRICE_RABAT", "Nab. cijena" + vbNewLine + "s popustom", 80, 8, HAlign.Right, "#,##0.00", False, CanEditPrice And G_RM_POSTAVKE.ODJAVA_WITH_DISCOUNT, 0, False, False, False, False)
                GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI", "Veleprodajna" + vbNewLine + "cijena", 80, 9, HAlign.Right, "#,##0.00")
                GridSettingsColumns(grdStavke, "VP_RABAT", "VPC" + vbNewLine + "s popustom", 80, 10, HAlign.Right, "#,##0.00", False, CanEditPrice And G_RM_POSTAVKE.ODJAVA_WITH_DISCOUNT, 0, False, False, False, False)
                GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI_MPC", "Maloprodajna" + vbNewLine + "cijena", 80, 11, HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)
                GridSettingsColumns(grdStavke, "TOTAL", "Iznos" + vbNewLine + "nabave", 80, 12, HAlign.Right, "#,##0.00", False, CanEditPrice, 0, False, False, False, False)
                GridSettingsColumns(grdStavke, "VP_IZNOS_RABAT", "VPI" + vbNewLine + "s popustom", 80, 13, HAlign.Right, "#,##0.00", False, CanEditPrice And G_RM_POSTAVKE.ODJAVA_WITH_DISCOUNT, 0, False, False, False, False)
            Else

                GridSettingsColumns(grdStavke, "QUANTITY_SKL", "Kol." + vbNewLine + "na skladištu", 30, 4, HAlign.Right, "#,##0.00", False, m_mode = 3, 0, False, False, False, False)
                GridSettingsColumns(grdStavke, "QUANTITY", "Kol.", 30, 5, HAlign.Right, "#,##0.00")
                GridSettingsColumns(grdStavke, "PRICE_TOT", "Prosječna jed." + vbNewLine + "nab. cijena", 80, 7, HAlign.Right, "#,##0.00", False, CanEditPrice, 0, False, False, False, False)
                GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI", "Veleprodajna" + vbNewLine + "cijena", 80, 8, HAlign.Right, "#,##0.00")
                GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI_MPC", "Maloprodajna" + vbNewLine + "cijena", 80, 9, HAlign.Right, "#,##0.00", False, True, 0, False, False, False, False)
                GridSettingsColumns(grdStavke, "TOTAL", "Iznos" + vbNewLine + "nabave", 80, 10, HAlign.Right, "#,##0.00", False, CanEditPrice, 0, False, False, False, False)
            End If


            GridSettingsColumns(grdStavke, "DELETE", " ", 40, 14, HAlign.Center, Nothing)

            ' Each column key below is looked up by name. A key missing from the bound data
            ' throws, jumps to the Catch, and skips every setting after that point. Modes other
            ' than 1, 2 and 3 match none of these branches.
            If m_mode = 2 Then
                grdStavke.DisplayLayout.Bands.Item(0).Columns.Item("DELETE").Hidden = True
            ElseIf (m_mode = 3 Or m_mode = 1 And My.Settings.RM_ALLOW_EDIT) Then
                grdStavke.DisplayLayout.Override.CellClickAction = CellClickAction.EditAndSelectText
                grdStavke.DisplayLayout.Bands.Item(0).Columns.Item("QUANTITY").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands.Item(0).Columns.Item("DESCRIPTION_ADDITIONAL").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands.Item(0).Columns.Item("OPIS").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands.Item(0).Columns.Item("NAZIV").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands.Item(0).Columns.Item("CODE").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands.Item(0).Columns.Item("DELETE").Hidden = False
            ElseIf (m_mode = 1 And Not My.Settings.RM_ALLOW_EDIT) Then

                ' In mode 1 without edit rights, only OPIS stays editable. Codes, names,
                ' quantities, discount and prices are locked, and the delete button is hidden.
                grdStavke.DisplayLayout.Bands.Item(0).Columns.Item("RABAT").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands.Item(0).Columns.Item("QUANTITY").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands.Item(0).Columns.Item("OPIS").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands.Item(0).Columns.Item("NAZIV").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands.Item(0).Columns.Item("CODE").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands.Item(0).Columns.Item("DESCRIPTION_ADDITIONAL").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands.Item(0).Columns.Item("PRICE_JED_PRODAJNI").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands.Item(0).Columns.Item("PRICE_ZAV").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands.Item(0).Columns.Item("DELETE").Hidden = True
            End If

            ' Only mode 3 shows a permanent add row at the top. Every other mode has adding
            ' switched off, which AddArticle has to work around.
            If m_mode = 3 Then
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
            Else
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
            End If


            grdStavke.DisplayLayout.Bands.Item(0).ColHeaderLines = 2

            ' DELETE is drawn as a red, bold, underlined button captioned "Izbriši". Its cell text
            ' comes from the row data, for example the "BRIŠI" set in AddArticleToGrid.
            grdStavke.DisplayLayout.Bands.Item(0).Columns("DELETE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            grdStavke.DisplayLayout.Bands.Item(0).Columns("DELETE").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands.Item(0).Columns("DELETE").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True


            grdStavke.DisplayLayout.Bands.Item(0).Columns("DELETE").CellAppearance.ForeColor = Color.Red
            grdStavke.DisplayLayout.Bands.Item(0).Columns("DELETE").Header.Caption = "Izbriši"
            grdStavke.DisplayLayout.Bands.Item(0).Columns("DELETE").CellAppearance.ImageHAlign = HAlign.Center


            ' OPIS and DESCRIPTION_ADDITIONAL wrap onto several lines, and rows grow to fit them
            ' through AutoFree row sizing.
            grdStavke.DisplayLayout.Bands.Item(0).Columns("OPIS").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands.Item(0).Columns("OPIS").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands.Item(0).Columns("OPIS").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands.Item(0).Columns("OPIS").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            grdStavke.DisplayLayout.Bands.Item(0).Columns("DESCRIPTION_ADDITIONAL").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands.Item(0).Columns("DESCRIPTION_ADDITIONAL").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands.Item(0).Columns("DESCRIPTION_ADDITIONAL").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands.Item(0).Columns("DESCRIPTION_ADDITIONAL").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            grdStavke.DisplayLayout.Bands.Item(0).Columns("NAZIV").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands.Item(0).Columns("NAZIV").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands.Item(0).Columns("CODE").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands.Item(0).Columns("CODE").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            ' Typing part of a name or code suggests matching entries. The Contains filter matches
            ' anywhere in the text, not only the beginning.
            grdStavke.DisplayLayout.Bands.Item(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands.Item(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains
            grdStavke.DisplayLayout.Bands.Item(0).Columns("CODE").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands.Item(0).Columns("CODE").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            grdStavke.DisplayLayout.Override.RowSpacingAfter = 1
            ' OS themes are turned off so the colours and styles set above are not replaced by the
            ' system theme.
            grdStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Handles the article chosen in the article list. It appends a row filled from the article
    ''' with quantity dCount, commits it, then recalculates the document. An error is shown to the
    ''' user.
    ''' </summary>
    Public Sub AddArticle(ByVal iID As Integer, ByVal dCount As Double) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Try
            ' The grid is first asked to append a row, and then the band's AddNew below creates
            ' the row that SetRow fills.
            grdStavke.PerformAction(UltraGridAction.AppendRow)

            ' The article is loaded for the document's warehouse, so per-warehouse values such as
            ' stock come from m_DODUMENT.SKLADISTE_ID.
            Dim oArticle As New FIN_Artical(iID, m_DODUMENT.SKLADISTE_ID)
            ' AddNew needs adding to be enabled. When the current mode has it off, it is switched
            ' on just for this insert and set back to No afterwards. That restores the state
            ' SetDataGridAppearence_STAVKE left, since that method only ever uses FixedAddRowOnTop
            ' or No.
            If Not grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop Then
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
                SetRow(grdStavke.DisplayLayout.Bands.Item(0).AddNew(), oArticle, False, False, dCount)
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
            Else
                SetRow(grdStavke.DisplayLayout.Bands.Item(0).AddNew(), oArticle, False, False, dCount)
            End If
            ' The add row is marked as modified by the user, so UpdateData treats it as a real row
            ' to commit rather than an untouched template.
            grdStavke.Rows.AddRowModifiedByUser = True

            ' The commit happens before the recalculation so that Recalculate_Document_Data works
            ' on data that already contains the new row.
            grdStavke.UpdateData()
            Recalculate_Document_Data()
            grdStavke.Focus()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Shows details of the user who created the document. Any error is shown as a message instead
    ''' of being raised.
    ''' </summary>
    Private Sub lblUserCreated_Click(sender As Object, e As EventArgs)
        Try
            ShowUserDetail(m_DODUMENT.USR_ID_CREATED)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the form. F3 opens the article list. Any other key goes to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F6 Then 'edit record'
            ' F6 editing is allowed only in mode 2, the read-only mode, whereas saving below is
            ' refused in that mode. In practice mode 2 can be switched to editing but not saved
            ' directly.
            If Not m_mode = 2 Then Exit Sub
            btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            btnArticleList_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F5 Then 'save
            If m_mode = 2 Then Exit Sub
            btnSave_Click(Nothing, Nothing)
        Else
            ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' A price argument left at the -1.0 default means "take it from the article". Because of this,
    ''' a caller cannot pass an actual price of -1 through these parameters. Unlike AddArticle, this
    ''' method does not recalculate the document, and it does not touch the grid directly.
    ''' </summary>
    Public Sub AddArticleToGrid(ByVal iID As Integer, ByVal dCount As Double, ByVal dDiscount As Double, Optional ByVal dPRICE_NABAVA As Double = -1.0, Optional ByVal dPRICE_VPC As Double = -1.0, Optional ByVal dPRICE_MPC As Double = -1.0)
        Try
            Dim oArticle As New FIN_Artical(iID, m_DODUMENT.SKLADISTE_ID)
            Dim NewRow As DataRow
            ' The row is added to the table immediately and then filled field by field. If a later
            ' assignment throws, the partly filled row stays in m_ds_Stavke.
            NewRow = m_ds_Stavke.Rows.Add()

            NewRow.Item("NAZIV") = oArticle.NAZIV
            NewRow.Item("OPIS") = oArticle.NAZIV
            NewRow.Item("ARTIKAL_ID") = oArticle.ArticleID
            NewRow.Item("CODE") = oArticle.SIFRA
            ' Quantities are stored negated. For example, dCount 5 is saved as QUANTITY -5, which
            ' makes TOTAL negative as well.
            NewRow.Item("QUANTITY") = -1 * dCount
            NewRow.Item("QUANTITY_SKL") = oArticle.ART_COUNT_ON_SKLADISTE
            NewRow.Item("RABAT") = dDiscount
            NewRow.Item("JED_MJERE") = oArticle.MJERA
            If dPRICE_NABAVA = -1.0 Then
                NewRow.Item("PRICE") = oArticle.PRICE_NABAVA
            Else
                NewRow.Item("PRICE") = dPRICE_NABAVA
            End If

            ' PRICE_RABAT is the price minus a percentage discount. For example, PRICE 10 with
            ' RABAT 20 gives 10 - (10 * 20) / 100 = 8. The arithmetic runs on Object-typed row
            ' items.
            NewRow.Item("PRICE_RABAT") = NewRow.Item("PRICE") - ((NewRow.Item("PRICE") * NewRow.Item("RABAT")) / 100)
            ' With the surcharge fixed at 0 here, PRICE_TOT below always equals PRICE_RABAT, and
            ' TOTAL_ZAV is 0.
            NewRow.Item("PRICE_ZAV") = 0
            If dPRICE_MPC = -1.0 Then
                NewRow.Item("PRICE_JED_PRODAJNI_MPC") = oArticle.MPC
            Else
                NewRow.Item("PRICE_JED_PRODAJNI_MPC") = dPRICE_MPC
            End If
            If dPRICE_VPC = -1.0 Then
                NewRow.Item("PRICE_JED_PRODAJNI") = oArticle.PRICE
            Else
                NewRow.Item("PRICE_JED_PRODAJNI") = dPRICE_VPC
            End If

            NewRow.Item("PRICE_TOT") = NewRow.Item("PRICE_RABAT") + NewRow.Item("PRICE_ZAV")
            NewRow.Item("MARZA") = 0
            ' Continuing the example, PRICE_TOT 8 times QUANTITY -5 gives TOTAL -40.
            NewRow.Item("TOTAL") = NewRow.Item("PRICE_TOT") * NewRow.Item("QUANTITY")
            NewRow.Item("TOTAL_ZAV") = NewRow.Item("PRICE_ZAV") * NewRow.Item("QUANTITY")

            NewRow.Item("DELETED") = False
            ' DELETED starts false. "BRIŠI" is the text shown on the row's DELETE button.
            NewRow.Item("DELETE") = "BRIŠI"


        Catch ex As Exception

        End Try
    End Sub
End Class
