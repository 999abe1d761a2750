' Builds and recalculates one line of a receipt grid. It covers purchase price, discount,
' dependent cost, unit cost, selling price, retail price with taxes, margin, package counts and
' totals. When an article is picked from a grid dropdown, the event handler loads it and passes it
' to SetRow, then calls Recalculate_Document_Data. SetRow's boolean flags name the cell the user
' just edited, which decides which values are derived from which. The shared IsBussy flag stops
' the dropdown handler from reacting while SetRow is writing cells. CreateZavisniTrosak_DataSource
' only builds the empty table schema for dependent-cost entries.
Imports DRATATO.Mod_Main
Imports DRATATO.mod_START
Partial Public Class frm_RM_PRIMKA_ORIG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the first true flag among bProdajna, bProdajna_MPC, bMarza and bPakiranje is used, in
    ''' that order, because they sit in one ElseIf chain. bPakPrice and bTotalStavka are handled
    ''' separately beforehand. dCount is only read when oArticle is supplied. Cell values are
    ''' Objects, so the arithmetic below is late-bound.
    ''' </summary>
    Sub SetRow(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow, _
               Optional ByVal oArticle As FIN_Artical = Nothing, Optional ByVal bMarza As Boolean = False, _
               Optional ByVal bProdajna As Boolean = False, _
               Optional ByVal bProdajna_MPC As Boolean = False, _
               Optional ByVal bPakiranje As Boolean = False, _
               Optional ByVal bPakPrice As Boolean = False, _
               Optional ByVal bTotalStavka As Boolean = False, _
                Optional ByVal dCount As Double = 1)
        Try
            ' Stays True while cells are written so grdStavke_AfterCellListCloseUp exits early. It
            ' is reset after the Try block, so it clears even when an exception was caught.
            IsBussy = True
            If oArticle IsNot Nothing Then
                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID

                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA

                oRow.Cells("KPD").Value = oArticle.ART_SIFRA_KPD
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                ' Turns the article's net purchase price back into the gross list price. Example:
                ' PRICE_NABAVA 90, PRICE_NABAVA_ZAVISNI 0, discount 10 gives 90*100/90 = 100.
                oRow.Cells("PRICE").Value = Math.Round(((oArticle.PRICE_NABAVA - oArticle.PRICE_NABAVA_ZAVISNI) * 100) / (100 - oArticle.PRICE_NABAVA_DISCOUNT), 2)
                oRow.Cells("PAK_PRICE").Value = oRow.Cells("PRICE").Value * oArticle.ART_PAKIRANJE
                oRow.Cells("PRICE_JED_PRODAJNI").Value = oArticle.PRICE
                oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value = oArticle.MPC
                oRow.Cells("PAKIRANJE").Value = oArticle.ART_PAKIRANJE
                ' Provisional value only; PAK_NUM is recomputed from QUANTITY and rounded after
                ' the branch logic below.
                oRow.Cells("PAK_NUM").Value = dCount / oArticle.ART_PAKIRANJE
                oRow.Cells("QUANTITY").Value = dCount
                oRow.Cells("TOTAL_MPC").Value = oArticle.MPC
                oRow.Cells("RABAT").Value = oArticle.PRICE_NABAVA_DISCOUNT
                oRow.Cells("PDV").Value = oArticle.TAX_value
                oRow.Cells("PNP").Value = oArticle.TAX_PNP_VALUE
                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID
                oRow.Cells("PP").Value = oArticle.PP_IZNOS
                oRow.Cells("PN").Value = oArticle.POVRATNA_NAKNADA

                ' Margin is a percentage over the purchase price, e.g. PRICE 125 on PRICE_NABAVA
                ' 100 gives 25. A zero purchase price takes margin 0 instead of dividing.
                If oArticle.PRICE_NABAVA = 0 Then
                    oRow.Cells("MARZA").Value = 0
                Else
                    oRow.Cells("MARZA").Value = Math.Round(oArticle.PRICE * 100 / oArticle.PRICE_NABAVA - 100, 2)
                End If

                ' A blank article description falls back to the article name.
                If oArticle.OPIS.Trim = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If

                ' Lets the user extend the description. Only an OK result writes the trimmed text,
                ' and the dialog is disposed either way.
                If oArticle.ART_ASK_ADDITIONAL_DATA = True Then
                    Dim oFrm As New DRATATO.frm_HELP_EditTxt_ORIG(oRow.Cells("OPIS").Value, True, "Unesite dodatni opis za artikal!", 500, False, True, True)
                    If oFrm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        oRow.Cells("OPIS").Value = oFrm.CHOSED_VALUE.Trim
                    End If
                    oFrm.Dispose()
                End If

                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"

                oRow.Cells("ART_IS_KOMISIJA").Value = oArticle.IS_KOMISIJA

                ' Price, discount, margin and total cells are locked for margin-taxed articles and
                ' unlocked otherwise. The default branch later reads this activation before
                ' refreshing the retail price.
                If oArticle.TAX_IS_PP_MARZA = True Then
                    oRow.Cells("PAK_PRICE").Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    oRow.Cells("PRICE_JED_PRODAJNI").Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    oRow.Cells("PRICE_JED_PRODAJNI_MPC").Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled

                    oRow.Cells("RABAT").Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    oRow.Cells("PRICE").Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    oRow.Cells("PRICE_ZAV").Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    oRow.Cells("MARZA").Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled

                    oRow.Cells("TOTAL_MPC").Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    oRow.Cells("PRICE_TOT").Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    oRow.Cells("TOTAL").Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                Else
                    oRow.Cells("PAK_PRICE").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    oRow.Cells("PRICE_JED_PRODAJNI").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    oRow.Cells("PRICE_JED_PRODAJNI_MPC").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit

                    oRow.Cells("RABAT").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    oRow.Cells("PRICE").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    oRow.Cells("PRICE_ZAV").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    oRow.Cells("MARZA").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit

                    oRow.Cells("TOTAL_MPC").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    oRow.Cells("PRICE_TOT").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    oRow.Cells("TOTAL").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                End If
                oRow.Cells("ART_BAR_KOD").Value = oArticle.BAR_KOD


                oRow.Cells("ART_ASK_ADDITIONAL_DATA").Value = oArticle.ART_ASK_ADDITIONAL_DATA
                oRow.Cells("ART_ASK_ADDITIONAL_DATA_NUM").Value = oArticle.ART_ASK_ADDITIONAL_DATA_NUM
                oRow.Cells("SDS_ADDITIONA_DATA").Value = 0
            End If
            ' Blank cells get neutral defaults (0, or 1 for package count and quantity) so the
            ' formulas below always work on numbers.
            If oRow.Cells("RABAT").Text = "" Then oRow.Cells("RABAT").Value = 0
            If oRow.Cells("MARZA").Text = "" Then oRow.Cells("MARZA").Value = 0
            If oRow.Cells("MARZA_IZNOS").Text = "" Then oRow.Cells("MARZA_IZNOS").Value = 0
            If oRow.Cells("PAK_NUM").Text = "" Then oRow.Cells("PAK_NUM").Value = 1
            If oRow.Cells("QUANTITY").Text = "" Then oRow.Cells("QUANTITY").Value = 1
            If oRow.Cells("PRICE").Text = "" Then oRow.Cells("PRICE").Value = 0
            If oRow.Cells("PRICE_ZAV").Text = "" Then oRow.Cells("PRICE_ZAV").Value = 0
            If oRow.Cells("PAK_PRICE").Text = "" Then oRow.Cells("PAK_PRICE").Value = 0
            If oRow.Cells("PNP").Text = "" Then oRow.Cells("PNP").Value = 0
            If oRow.Cells("PRICE_RABAT").Text = "" Then oRow.Cells("PRICE_RABAT").Value = 0

            ' An edited package price drives the unit price, e.g. PAK_PRICE 24 with PAKIRANJE 12
            ' gives PRICE 2.
            If bPakPrice = True Then oRow.Cells("PRICE").Value = Math.Round(oRow.Cells("PAK_PRICE").Value / oRow.Cells("PAKIRANJE").Value, 6)
            ' An edited line total drives everything backwards. Example: TOTAL 90 and QUANTITY 10
            ' give PRICE_TOT 9, and with PRICE_ZAV 0, PRICE_RABAT 9. The setting then either
            ' recomputes PRICE while keeping RABAT, or recomputes RABAT while keeping PRICE (PRICE
            ' 10 gives RABAT 10).
            If bTotalStavka = True Then
                oRow.Cells("PRICE_TOT").Value = Math.Round(oRow.Cells("TOTAL").Value / oRow.Cells("QUANTITY").Value, 6)
                oRow.Cells("PRICE_RABAT").Value = Math.Round(oRow.Cells("PRICE_TOT").Value - oRow.Cells("PRICE_ZAV").Value, 6)
                If G_RM_POSTAVKE.RECALCULATE_NC_FROM_TOTAL = True Then
                    oRow.Cells("PRICE").Value = oRow.Cells("PRICE_RABAT").Value / (1 - (oRow.Cells("RABAT").Value / 100))
                Else
                    oRow.Cells("RABAT").Value = Math.Round(100 * (1 - (oRow.Cells("PRICE_RABAT").Value / oRow.Cells("PRICE").Value)), 2)
                End If
            Else
                ' Forward direction: PRICE 10 with RABAT 10 gives PRICE_RABAT 9, and adding
                ' PRICE_ZAV 0.5 gives unit cost PRICE_TOT 9.5.
                oRow.Cells("PRICE_RABAT").Value = Math.Round(oRow.Cells("PRICE").Value * (1 - (oRow.Cells("RABAT").Value / 100)), 6)
                oRow.Cells("PRICE_TOT").Value = Math.Round(oRow.Cells("PRICE_RABAT").Value + oRow.Cells("PRICE_ZAV").Value, 6)
            End If


            'PRODAJNA -> MPC
            'MARZA -> PRODAJA

            If _IS_MATERIJALNO = True Then
                ' Forces the margin branch with a zero margin, so the selling price becomes the
                ' unit cost. This overrides whatever flag the caller passed.
                bMarza = True
                oRow.Cells("MARZA").Value = 0
            End If
            If bProdajna = True Then
                ' The selling price was edited. Retail price = price * (1 + PDV/100 + PNP/100),
                ' rounded, plus PN, e.g. 100 with PDV 25 and PNP 0 gives 125. Margin is then
                ' measured against PRICE_TOT.
                oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value = Math.Round(oRow.Cells("PRICE_JED_PRODAJNI").Value * (1 + (oRow.Cells("PDV").Value / 100) + (oRow.Cells("PNP").Value / 100)), 2) + oRow.Cells("PN").Value
                oRow.Cells("MARZA").Value = Math.Round(((oRow.Cells("PRICE_JED_PRODAJNI").Value * 100) / oRow.Cells("PRICE_TOT").Value) - 100, 2)
            ElseIf bProdajna_MPC = True Then
                ' Inverse of the retail formula: (125 - PN 0) * 100 / (100 + 25 + 0) gives a
                ' selling price of 100. Margin is then rederived from it.
                oRow.Cells("PRICE_JED_PRODAJNI").Value = Math.Round(((oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value - oRow.Cells("PN").Value) * 100) / (100 + oRow.Cells("PDV").Value + oRow.Cells("PNP").Value), 2)
                oRow.Cells("MARZA").Value = Math.Round(((oRow.Cells("PRICE_JED_PRODAJNI").Value * 100) / oRow.Cells("PRICE_TOT").Value) - 100, 2)
            ElseIf bMarza = True Then
                ' The margin was edited: PRICE_TOT 80 with MARZA 25 gives a selling price of 100
                ' and, with PDV 25, a retail price of 125. The retail price is computed from the
                ' unrounded product, not the rounded selling price.
                oRow.Cells("PRICE_JED_PRODAJNI").Value = Math.Round(oRow.Cells("PRICE_TOT").Value * (1 + oRow.Cells("MARZA").Value / 100), 2)
                oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value = Math.Round(oRow.Cells("PRICE_TOT").Value * (1 + (oRow.Cells("MARZA").Value / 100)) * (1 + (oRow.Cells("PDV").Value / 100) + (oRow.Cells("PNP").Value / 100)) + oRow.Cells("PN").Value, 2)
            ElseIf bPakiranje = True Then
                ' The package count was edited, so quantity = packages * package size, e.g. 3 * 12
                ' = 36.
                oRow.Cells("QUANTITY").Value = oRow.Cells("PAK_NUM").Value * oRow.Cells("PAKIRANJE").Value
            Else
                ' Default path: the retail price is refreshed from the selling price only outside
                ' retail mode and only while that cell is editable. The margin is recomputed with
                ' a guard for zero unit cost.
                If _IS_MALOPRODAJA = False AndAlso oRow.Cells("PRICE_JED_PRODAJNI_MPC").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit Then
                    oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value = Math.Round(oRow.Cells("PRICE_JED_PRODAJNI").Value * (1 + (oRow.Cells("PDV").Value / 100) + (oRow.Cells("PNP").Value / 100)) + oRow.Cells("PN").Value, 2)
                End If
                If oRow.Cells("PRICE_TOT").Value = 0 Then
                    oRow.Cells("MARZA").Value = 0
                Else
                    oRow.Cells("MARZA").Value = Math.Round(((oRow.Cells("PRICE_JED_PRODAJNI").Value * 100) / oRow.Cells("PRICE_TOT").Value) - 100, 2)
                End If

            End If
            ' A blank row number takes the grid's current row count.
            If oRow.Cells("RED").Text = "" Then oRow.Cells("RED").Value = grdStavke.Rows.Count
            ' The package count is always rederived from quantity, so it follows whichever value
            ' changed above.
            oRow.Cells("PAK_NUM").Value = Math.Round(oRow.Cells("QUANTITY").Value / oRow.Cells("PAKIRANJE").Value, 2)

            ' The package price is rewritten only when it no longer matches PRICE at 6 decimals. A
            ' package price the user just typed therefore stays as entered.
            If Not (oRow.Cells("PRICE").Value = Math.Round(oRow.Cells("PAK_PRICE").Value / oRow.Cells("PAKIRANJE").Value, 6)) Then
                oRow.Cells("PAK_PRICE").Value = Math.Round(oRow.Cells("PRICE").Value * oRow.Cells("PAKIRANJE").Value, 2)
            End If

            ' A line total the user typed is kept; otherwise the total is unit cost times
            ' quantity.
            If bTotalStavka = False Then
                oRow.Cells("TOTAL").Value = oRow.Cells("PRICE_TOT").Value * oRow.Cells("QUANTITY").Value
            End If
            oRow.Cells("TOTAL_ZAV").Value = oRow.Cells("PRICE_ZAV").Value * oRow.Cells("QUANTITY").Value

            'TOTAL_MPC
            oRow.Cells("TOTAL_MPC").Value = oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value * oRow.Cells("QUANTITY").Value

            ' Margin amount in money: (selling price - unit cost) * quantity, e.g. (100 - 80) * 10
            ' = 200.
            oRow.Cells("MARZA_IZNOS").Value = (oRow.Cells("PRICE_JED_PRODAJNI").Value - oRow.Cells("PRICE_TOT").Value) * oRow.Cells("QUANTITY").Value
        Catch ex As Exception
            ' The message is shown and the method ends. Cells written before the error keep their
            ' new values.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        IsBussy = False
    End Sub
    ''' <summary>
    ''' Returns an empty schema for dependent-cost rows. DELETED defaults to False so added rows
    ''' start as not deleted.
    ''' </summary>
    Function CreateZavisniTrosak_DataSource() As DataTable
        Dim oTable As DataTable = New DataTable()

        oTable.Columns.Add("ID", GetType(Integer))
        oTable.Columns.Add("NAZIV", GetType(String))
        oTable.Columns.Add("OPIS", GetType(String))
        oTable.Columns.Add("PRICE", GetType(Double))
        oTable.Columns.Add("PART_OF_BILL", GetType(Boolean))
        oTable.Columns.Add("DELETED", GetType(Boolean))
        oTable.Columns.Add("DELETE", GetType(String))

        oTable.Columns("DELETED").DefaultValue = False

        Return oTable


    End Function

    ''' <summary>
    ''' Skips while SetRow is running. With a selected item, it loads the article and refills the
    ''' row. An ID of 0 leaves oArtikal Nothing, so SetRow only recalculates the existing values.
    ''' With no selection, the description text is written back and nothing is recalculated.
    ''' </summary>
    Private Sub grdStavke_AfterCellListCloseUp(sender As System.Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellListCloseUp
        If IsBussy = True Then Exit Sub
        Dim RowColum As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row
        Dim iArtikalID As Integer
        Dim oArtikal As FIN_Artical = Nothing
        Dim iIndex As Integer = 0

        Dim oComboVl As Infragistics.Win.IValueList = e.Cell.Column.ValueList

        If oComboVl.SelectedItemIndex > -1 Then

            ' Looks up the list item by the cell's display text. No match leaves the row
            ' untouched.
            Dim oBi As DRATATO.BASE_IMPUT = oComboVl.GetValue(e.Cell.Text, iIndex)
            If oBi Is Nothing Then Exit Sub
            iArtikalID = oBi.ID
            If iArtikalID <> 0 Then
                oArtikal = New FIN_Artical(iArtikalID)
            End If

        ElseIf oComboVl.SelectedItemIndex = -1 Then
            Dim sNewText As String
            sNewText = RowColum.Cells("OPIS").Text


            RowColum.Cells("OPIS").Value = sNewText


            Exit Sub
        End If
        oComboVl = Nothing


        ' All flags are False, so SetRow takes its default recalculation path. Document totals are
        ' then refreshed and focus returns to the grid.
        SetRow(RowColum, oArtikal, False, False, False, False, False, False)

        Recalculate_Document_Data()
        Me.grdStavke.Focus()


    End Sub

End Class
