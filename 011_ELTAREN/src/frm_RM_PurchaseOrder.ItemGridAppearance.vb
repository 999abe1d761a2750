' Configures the purchase-order item grid grdStavke from a single method: colors, the image
' column, per-mode cell editing, captions, visibility, column order, widths, number formats,
' auto-suggest, alignment and sorting. The form field m_mode picks the editing rules. Mode 1 also
' checks the m_SellerOrder IDs, so a document that has already been issued locks most columns.
' Display choices come from the shared settings objects G_Postavke_LOCAL, G_Postavke_DB and
' mod_Global_FIN.G_RM_POSTAVKE. Every column is looked up by key in band 0, so the grid must
' already be bound to a source that has those columns before this runs.
Imports DRATATO.BarcodeManagerClass
Imports System.Data.SqlClient
Imports DRATATO
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Partial Public Class frm_RM_PurchaseOrder
    Inherits System.Windows.Forms.Form


#Region "SetDataGridAppearence"
    ''' <summary>
    ''' Applies settings one after another, so a later assignment to the same column property wins.
    ''' For example, NAZIV is configured by hand and then again through mod_GUI.GridSettingsColumns
    ''' at the very end.
    ''' </summary>
    Public Sub SetDataGridAppearence()
        ' Any exception, such as a column key that band 0 lacks, jumps to the Catch. Settings made
        ' before that point stay applied and everything after it is skipped.
        Try

            ' Base colors are set first so that the per-column appearance settings below are
            ' applied on top of them.
            Call mod_GUI.GridSettingsColors(Me.grdStavke, True)
            ' Gives the add-new row an inset border in every mode, including modes where the add
            ' row sits fixed on top.
            Me.grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.Inset

            ' The image column goes through the shared helper with caption "Slika". The global
            ' purchase-order picture setting is one of the flags handed to it.
            Call mod_GUI.GridSettingsColumns(Me.grdStavke, "IMAGE_DATA", "Slika", 300, 3, 1, Nothing, True, mod_Global_FIN.G_RM_POSTAVKE.HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA, 0, False, False, False, False)
            ' AutoSizeEdit, AutoFree row sizing and multiline cells let a row grow to fit its
            ' image when the column is shown.
            Me.grdStavke.DisplayLayout.Bands(0).Columns("IMAGE_DATA").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            Me.grdStavke.DisplayLayout.Bands(0).Columns("IMAGE_DATA").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            Me.grdStavke.DisplayLayout.Bands(0).Columns("IMAGE_DATA").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            Me.grdStavke.DisplayLayout.Bands(0).Columns("IMAGE_DATA").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            ' Mode 2 lets rows be added but disables every listed column and hides DELETE.
            ' CellClickAction is not set here, so it keeps whatever value it already had.
            If m_mode = 2 Then
                '// Data sheet

                Me.grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes

                ' Disabled cells cannot be activated at all, so none of these columns can be
                ' edited in this mode.
                Me.grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                Me.grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                Me.grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                Me.grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                Me.grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                Me.grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                ' Hiding DELETE here is what stops users removing lines in this mode; the button
                ' styling further down is still applied to the hidden column.
                Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden() = True


            ElseIf m_mode = 3 Then
                '// CENOVNIK
                Me.grdStavke.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
                ' Mode 3 keeps a fixed add row on top, and clicking a cell enters edit mode with
                ' its text selected, so typing replaces the value.
                Me.grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
                Me.grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                Me.grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                Me.grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                Me.grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                Me.grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                ' PRICE becomes editable only when the database setting allows price changes.
                ' Otherwise this method leaves PRICE activation as it was, which is why no Else
                ' branch appears here.
                If G_Postavke_DB.FIN_ALLOW_PRICE_CHANGE Then Me.grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden() = False

            ElseIf m_mode = 1 Then

                ' Either ID above zero counts as an issued document; for example, BILL_ID 0 with
                ' SO_ID 15 takes the locked branch. VB's Or evaluates both sides, which is
                ' harmless because both are plain property reads.
                If m_SellerOrder.BILL_ID > 0 Or m_SellerOrder.SO_ID > 0 Then
                    '// Izdat dokument SELLER_ORDER
                    Me.grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
                    Me.grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    Me.grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    ' In the issued state OPIS is the only column left editable, so the
                    ' description can still be corrected after the document exists.
                    Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    Me.grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    Me.grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    Me.grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    Me.grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    ' As in mode 2, hiding DELETE keeps lines of an issued document from being
                    ' removed through the grid.
                    Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden() = True
                Else

                    ' A draft document in mode 1 gets exactly the same editing rules as mode 3,
                    ' including the price-change setting check.
                    Me.grdStavke.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
                    Me.grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
                    Me.grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    Me.grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    Me.grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    Me.grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    Me.grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    If G_Postavke_DB.FIN_ALLOW_PRICE_CHANGE Then Me.grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    ' Any m_mode other than 1, 2 or 3 skips all three branches, leaving activation
                    ' and DELETE visibility untouched while the shared styling below still runs.
                    Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden() = False
                End If
            End If
            ' DELETE is drawn as a red, bold, underlined button with the caption "Izbriši",
            ' whatever the mode.
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ForeColor = Color.Red
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Header.Caption = "Izbriši"
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center
            ' OPIS wraps onto several lines and lets its row grow, so long descriptions stay
            ' readable without widening the column.
            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            ' DESCRIPTION_ADDITIONAL gets the same free row sizing, auto-fit and multiline
            ' behavior as OPIS.
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            ' NAZIV and CODE get free row sizing and auto-fit but are not set multiline here.
            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            ' Captions are fixed strings, so they replace whatever header text the data source
            ' supplied.
            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Header.Caption = "Artikal"
            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").Header.Caption = "Šifra"
            Me.grdStavke.DisplayLayout.Bands(0).Columns("JED_MJERE").Header.Caption = "Jed."
            Me.grdStavke.DisplayLayout.Bands(0).Columns("PRICE").Header.Caption = "Cijena"
            Me.grdStavke.DisplayLayout.Bands(0).Columns("RABAT").Header.Caption = "Rabat"
            Me.grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").Header.Caption = "Kol."
            Me.grdStavke.DisplayLayout.Bands(0).Columns("TOTAL").Header.Caption = "Iznos"
            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Header.Caption = "Opis"
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Header.Caption = "Šifra dobavljača"
            ' vbCrLf splits this header over two lines, keeping the narrow RED column from
            ' widening to fit its caption.
            Me.grdStavke.DisplayLayout.Bands(0).Columns("RED").Header.Caption = "Red." & vbCrLf & "br."
            Me.grdStavke.DisplayLayout.Bands(0).Columns("ORDER").Header.Caption = "Red."

            ' PDV, CODE and OPIS follow the local display settings, while the core pricing columns
            ' are always forced visible.
            Me.grdStavke.DisplayLayout.Bands(0).Columns("PDV").Hidden = Not G_Postavke_LOCAL.Show_PDV
            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Hidden = False
            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").Hidden = Not G_Postavke_LOCAL.Show_SIFRA
            Me.grdStavke.DisplayLayout.Bands(0).Columns("JED_MJERE").Hidden = False
            Me.grdStavke.DisplayLayout.Bands(0).Columns("PRICE").Hidden = False
            Me.grdStavke.DisplayLayout.Bands(0).Columns("RABAT").Hidden = False
            Me.grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").Hidden = False
            Me.grdStavke.DisplayLayout.Bands(0).Columns("TOTAL").Hidden = False
            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Hidden = Not G_Postavke_LOCAL.Show_OPIS
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Hidden = False

            ' Bar-code visibility and caption are handled by the shared helper, driven by the
            ' local SHOW_BAR_KOD setting.
            Call mod_GUI.GridSettingsColumns(Me.grdStavke, "ART_BAR_KOD", "Bar kod", 100, 0, 1, Nothing, False, G_Postavke_LOCAL.SHOW_BAR_KOD, 0, False, False, False, False)

            ' Positions 1 through 10 fix the left-to-right order of the main columns. Columns not
            ' listed here, such as RED, ORDER, DELETE and IMAGE_DATA, keep whatever position they
            ' already had.
            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").Header.VisiblePosition = 1
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Header.VisiblePosition = 2
            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Header.VisiblePosition = 3
            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Header.VisiblePosition = 4
            Me.grdStavke.DisplayLayout.Bands(0).Columns("JED_MJERE").Header.VisiblePosition = 5
            Me.grdStavke.DisplayLayout.Bands(0).Columns("PRICE").Header.VisiblePosition = 6
            Me.grdStavke.DisplayLayout.Bands(0).Columns("PDV").Header.VisiblePosition = 7
            Me.grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").Header.VisiblePosition = 8
            Me.grdStavke.DisplayLayout.Bands(0).Columns("RABAT").Header.VisiblePosition = 9
            Me.grdStavke.DisplayLayout.Bands(0).Columns("TOTAL").Header.VisiblePosition = 10

            ' The custom format shows two decimals with digit grouping, so 1234.5 is displayed as
            ' 1,234.50; the actual separators depend on the current culture.
            Me.grdStavke.DisplayLayout.Bands(0).Columns("TOTAL").Format = "#,##0.00"
            Me.grdStavke.DisplayLayout.Bands(0).Columns("PRICE").Format = "#,##0.00"
            Me.grdStavke.DisplayLayout.Bands(0).Columns("PRICE_RABAT").Format = "#,##0.00"


            ' Widths are set before the Show_OPIS branch below, which then sizes NAZIV, CODE and
            ' OPIS.
            Me.grdStavke.DisplayLayout.Bands(0).Columns("JED_MJERE").Width = 40
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Width = 60
            Me.grdStavke.DisplayLayout.Bands(0).Columns("PRICE").Width = 50
            Me.grdStavke.DisplayLayout.Bands(0).Columns("RABAT").Width = 30
            Me.grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").Width = 30
            Me.grdStavke.DisplayLayout.Bands(0).Columns("TOTAL").Width = 80
            Me.grdStavke.DisplayLayout.Bands(0).Columns("PDV").Width = 40
            Me.grdStavke.DisplayLayout.Bands(0).Columns("RED").Width = 40
            Me.grdStavke.DisplayLayout.Bands(0).Columns("ORDER").Width = 40
            Me.grdStavke.DisplayLayout.Bands(0).Columns("PDV").Width = 40


            ' Both layouts give the text columns the same total width. With OPIS shown, 100 + 100
            ' + 200 = 400; without it, NAZIV and CODE take 200 + 200 = 400.
            If G_Postavke_LOCAL.Show_OPIS Then
                Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Width = 100
                Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").Width = 100
                Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Width = 200
            Else
                Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Width = 200
                Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").Width = 200
            End If

            ' Suggest mode with the Contains filter offers any value that contains the typed text
            ' anywhere, not just values that start with it.
            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains
            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            '// setting row sizes and spaces
            Me.grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            ' No spacing above each row and one unit below it gives a thin gap between rows.
            Me.grdStavke.DisplayLayout.Override.RowSpacingAfter = 1

            ' // text
            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            ' Text columns are left-aligned so that codes and names line up.
            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            Me.grdStavke.DisplayLayout.Bands(0).Columns("RED").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            Me.grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left

            '// header
            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            ' Header captions are aligned the same way as their cells, so each header sits above
            ' its text.
            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            Me.grdStavke.DisplayLayout.Bands(0).Columns("RED").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            Me.grdStavke.DisplayLayout.Bands(0).Columns("ORDER").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left


            'sorting
            Me.grdStavke.DisplayLayout.Bands(0).SortedColumns.Clear()
            ' Clearing first stops sort columns from piling up if the layout is applied more than
            ' once. Add(key, False, False) sorts ascending by ORDER without grouping rows.
            Me.grdStavke.DisplayLayout.Bands(0).SortedColumns.Add("ORDER", False, False)

            ' Turning off OS themes lets the grid draw with its own appearance settings, such as
            ' the colors applied at the start, instead of system theme visuals.
            Me.grdStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
            ' NAZIV is passed through the helper last, with a width that matches the Show_OPIS
            ' branch above and a flag that is True only in mode 2. Anything the helper sets on
            ' NAZIV overrides the manual NAZIV settings made earlier.
            Call mod_GUI.GridSettingsColumns(Me.grdStavke, "NAZIV", "Artikal", IIf(G_Postavke_LOCAL.Show_OPIS, 100, 200), 3, 1, Nothing, (m_mode = 2), True, 0, False, False, False, False)

        Catch ex As Exception
            ' Only the message is shown and nothing is rethrown, so the caller carries on with a
            ' grid that may be only partly configured.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
#End Region

End Class
