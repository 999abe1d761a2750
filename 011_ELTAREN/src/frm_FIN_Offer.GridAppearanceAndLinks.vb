' Sets up the offer items grid grdStavke and wires the form's header labels to detail windows for
' records linked to the offer in m_Offer. SetDataGridAppearence first applies shared colors, then
' locks, right-aligns and hides every column, then reopens editing by m_mode and by whether the
' offer is already linked to a bill or sales order. GridSettingsColumns then gives captions,
' widths, positions and formats, and the grid is finally sorted by ORDER. Band 0 must already hold
' every column named here before the method is called. The label handlers read ids from m_Offer,
' and most of them open a detail view only when the id is set.
Imports DRATATO.Mod_Main
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Functions

Partial Public Class frm_FIN_Offer
    Inherits System.Windows.Forms.Form

#Region "DECLARATION"
    ''' <summary>
    ''' seting up grid view grid
    ''' </summary>
    Public Sub SetDataGridAppearence()
        ' An exception at any step ends setup there and only shows the message, so the grid can be
        ' left with some settings applied and the rest not.
        Try
            ' Shared color settings go first so that the per-column appearance set below is
            ' applied on top of them.
            GridSettingsColors(grdStavke, True)

            grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.Dotted

            ' Baseline for all band-0 columns: read-only, right-aligned and hidden. Later steps
            ' reopen editing per mode. Any column no later step changes keeps these values, so
            ' with an m_mode other than 1, 2 or 3 every column stays NoEdit and DELETE stays
            ' hidden.
            For Each c As Infragistics.Win.UltraWinGrid.UltraGridColumn In grdStavke.DisplayLayout.Bands(0).Columns
                c.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                c.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                c.Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right

                c.Hidden = True
            Next

            grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.Dotted
            ' Mode 2 keeps every listed column NoEdit and hides the DELETE button column.
            ' AllowAddNew is set to Yes here rather than to the fixed add row on top used by the
            ' editable branches.
            If m_mode = 2 Then
                grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
                grdStavke.DisplayLayout.Bands(0).Columns("MPC_RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_NABAVA").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("RUC_TOTAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ElseIf m_mode = 3 Then
                ' Mode 3 makes a click enter edit mode with the cell text selected and pins the
                ' add row on top. It also opens the item columns for editing. RUC_TOTAL is set to
                ' NoEdit in every branch.
                grdStavke.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
                grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                ' PRICE becomes editable only when the database setting FIN_ALLOW_PRICE_CHANGE is
                ' on. Otherwise it keeps the NoEdit given by the initial loop.
                If G_Postavke_DB.FIN_ALLOW_PRICE_CHANGE Then grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                ' Shows DELETE, which is styled below as a red button cell for removing rows.
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False
                grdStavke.DisplayLayout.Bands(0).Columns("MPC_RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_NABAVA").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("RUC_TOTAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            ElseIf m_mode = 1 Then
                ' The offer is locked when it is tied to a bill or a sales order and the setting
                ' forbids changing such offers. For example, BILL_ID=0, SO_ID=12 and
                ' FIN_ALLOW_OFFER_CHANGE=False take this branch, while the same ids with the
                ' setting True take the editable Else branch. Even when locked, OPIS and
                ' PRICE_NABAVA stay editable.
                If (m_Offer.BILL_ID > 0 Or m_Offer.SO_ID > 0) And G_Postavke_DB.FIN_ALLOW_OFFER_CHANGE = False Then
                    grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
                    grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("MPC_RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PDV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
                    grdStavke.DisplayLayout.Bands(0).Columns("PRICE_NABAVA").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("RUC_TOTAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                Else
                    ' Unlinked offers, or offers whose settings allow changes, get the same
                    ' editing setup as mode 3, including the conditional PRICE rule and a visible
                    ' DELETE column.
                    grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
                    grdStavke.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
                    grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    If G_Postavke_DB.FIN_ALLOW_PRICE_CHANGE Then grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False
                    grdStavke.DisplayLayout.Bands(0).Columns("MPC_RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PDV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PRICE_NABAVA").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("RUC_TOTAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                End If
            End If
            ' Two header lines let captions built with vbNewLine, such as "Red." / "br." or "VPC"
            ' / "- rabat", show on two lines instead of being cut.
            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2
            ' DELETE is drawn as a button cell in bold, underlined red text under the caption
            ' "Izbriši". The styling is applied whether or not the column is visible.
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ForeColor = Color.Red
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Header.Caption = "Izbriši"
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center
            ' OPIS and DESCRIPTION_ADDITIONAL are multi-line with auto-sized editors and free row
            ' sizing, so long text grows the row height instead of being clipped. NAZIV and CODE
            ' get free row sizing and auto-fit too, but not multi-line cells.
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            ' RED gets a two-line caption. ORDER gets the single word "Red.", and a fixed width
            ' and the sort key further down.
            grdStavke.DisplayLayout.Bands(0).Columns("RED").Header.Caption = "Red." & vbNewLine & "br."

            grdStavke.DisplayLayout.Bands(0).Columns("ORDER").Header.Caption = "Red."

            ' Only true in mode 2. It is passed as the eighth argument of GridSettingsColumns for
            ' the NAZIV column alone, and every other column passes False or omits that argument.
            Dim ShowDeleteRowCells As Boolean
            If m_mode = 2 Then
                ShowDeleteRowCells = True
            Else
                ShowDeleteRowCells = False
            End If
            ' Each call passes the column key, caption, width and position index, then alignment
            ' and number format. For optional columns, the ninth argument comes from a
            ' G_Postavke_LOCAL Show_* setting. NAZIV, QUANTITY and TOTAL pass a fixed True there
            ' instead. Positions run 0–9, then jump to 20–26.
            GridSettingsColumns(grdStavke, "DESCRIPTION_ADDITIONAL", "Opis grupe stavki", 40, 0, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_OPIS_DODATNI, 0, False, True, False, False)
            GridSettingsColumns(grdStavke, "ART_BAR_KOD", "Bar kod", 100, 1, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.SHOW_BAR_KOD, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "CODE", "Šifra", 100, 2, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_SIFRA, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "KPD", "KPD", 70, 3, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.SHOW_KPD, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "NAZIV", "Artikal", 200, 4, Infragistics.Win.HAlign.Left, Nothing, ShowDeleteRowCells, True, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "OPIS", "Opis", 300, 5, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_OPIS, 0, False, True, False, False)
            ' JED_MJERE, PRICE, MPC, RABAT, PRICE_RABAT and MPC_RABAT use the short form with only
            ' a format, so they get that routine's defaults for the remaining arguments. JED_MJERE
            ' receives a numeric format even though it is left-aligned.
            GridSettingsColumns(grdStavke, "JED_MJERE", "Jed.", 50, 6, Infragistics.Win.HAlign.Left, "#,##0.00")
            GridSettingsColumns(grdStavke, "PRICE_NABAVA", "Nabavna" & vbNewLine & "cijena", 50, 7, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Postavke_LOCAL.Show_MARZA, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "PRICE", "VPC", 50, 8, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "PDV", "PDV", 40, 9, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Postavke_LOCAL.Show_PDV, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "MPC", "MPC", 50, 20, Infragistics.Win.HAlign.Right, "#,##0.00")
            ' Quantity uses "#,##0.00#", so it shows at least two and at most three decimals. For
            ' example, 1.5 shows as 1.50 and 1.125 stays 1.125.
            GridSettingsColumns(grdStavke, "QUANTITY", "Kol.", 50, 21, Infragistics.Win.HAlign.Right, "#,##0.00#", False, True, 0, False, False, True, False)
            GridSettingsColumns(grdStavke, "RABAT", "Rabat", 30, 22, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "PRICE_RABAT", "VPC" & vbNewLine & "- rabat", 80, 23, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "MPC_RABAT", "MPC" & vbNewLine & "- rabat", 50, 24, Infragistics.Win.HAlign.Right, "#,##0.00")
            ' RUC_TOTAL is tied to the same Show_MARZA setting as PRICE_NABAVA, so the two columns
            ' follow that setting together. It differs from the other calls only in its last
            ' argument, which is True.
            GridSettingsColumns(grdStavke, "RUC_TOTAL", "RUC", 80, 25, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Postavke_LOCAL.Show_MARZA, 0, False, False, True, True)
            GridSettingsColumns(grdStavke, "TOTAL", "VP iznos", 80, 26, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, True, False)

            ' Widths for ORDER and DELETE are set directly, since neither goes through
            ' GridSettingsColumns. VisiblePosition 50 is above every position used above (the
            ' highest is 26), which places DELETE after all other columns.
            grdStavke.DisplayLayout.Bands(0).Columns("ORDER").Width = 40
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Width = 40
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Header.VisiblePosition = 50

            ' NAZIV and CODE suggest matches while typing using Contains filtering. Typing "vij"
            ' therefore suggests any value with "vij" anywhere in it, not only values that start
            ' with it.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            ' No spacing above each row and one pixel below it keeps rows visibly separated
            ' without wasting height.
            grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            grdStavke.DisplayLayout.Override.RowSpacingAfter = 1

            ' The existing sort is cleared first so that repeated calls do not pile up sort keys.
            ' ORDER is then added as the only sort key, ascending (descending=False) and not as a
            ' group-by column (groupBy=False).
            grdStavke.DisplayLayout.Bands(0).SortedColumns.Clear()
            grdStavke.DisplayLayout.Bands(0).SortedColumns.Add("ORDER", False, False)
            ' Turning off OS themes makes the grid draw with the appearance settings applied above
            ' rather than with the system theme.
            grdStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the bill linked to the offer only when BILL_ID is positive. Zero or a negative value
    ''' means there is no linked bill, and the click does nothing.
    ''' </summary>
    Private Sub lblBill_Click(sender As Object, e As EventArgs) Handles lblRacun.Click
        If (m_Offer.BILL_ID > 0) Then
            Call ShowBillDetail(m_Offer.BILL_ID)
        End If
    End Sub

    ''' <summary>
    ''' Company details open only for a positive COMPANY_ID. Any exception from ShowCompanyDetail is
    ''' caught and dropped silently, unlike the creator handler, which reports it.
    ''' </summary>
    Private Sub lblCompany_Click(sender As Object, e As EventArgs) Handles lblCompany.Click
        Try
            If (m_Offer.COMPANY_ID > 0) Then
                Call ShowCompanyDetail(m_Offer.COMPANY_ID)

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' CONTACT_ID is a Guid, and Guid.Empty stands for no contact, so nothing opens then. The
    ''' arguments 2 and False are passed to ShowContactDetail as they stand.
    ''' </summary>
    Private Sub lblContact_Click(sender As Object, e As EventArgs) Handles lblContact.Click
        Try
            If Not (m_Offer.CONTACT_ID.Equals(System.Guid.Empty)) Then
                Call ShowContactDetail(m_Offer.CONTACT_ID, 2, False)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it runs only when attached with AddHandler. USR_ID_CREATED is
    ''' passed without a check, and any error is reported through SHOW_EXCEPTION_MESSAGE.
    ''' </summary>
    Private Sub lblUserCreated_Click(sender As Object, e As EventArgs)
        Try
            Call ShowUserDetail(m_Offer.USR_ID_CREATED)
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Passes SO_ID as stored, with no zero check and no Try block here. An exception from
    ''' ShowSellerOrderDetail therefore leaves this handler unhandled.
    ''' </summary>
    Private Sub lblProdajniNalog_Click(sender As Object, e As EventArgs) Handles lblProdajniNalog.Click
        Call ShowSellerOrderDetail(m_Offer.SO_ID)
    End Sub
#End Region
End Class
