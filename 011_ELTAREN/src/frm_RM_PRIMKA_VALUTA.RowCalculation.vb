' Recalculates the price, discount, margin, quantity and total cells of one line on a goods
' receipt grid, where the line can be priced in a foreign currency. SetRow can fill a row from an
' article and then derive the dependent cells, and its Boolean flags choose which cell drives the
' rest. SetRow sets IsBussy while it runs, and the list close-up handler checks that flag, so
' writing cells does not re-trigger an article lookup. After the close-up handler loads an article
' into a row, it calls SetRow and then Recalculate_Document_Data to refresh the whole document.
Imports DRATATO.Mod_Main
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_RM_PRIMKA_VALUTA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The steps run in a fixed order. First the article data is loaded, then blank cells get
    ''' defaults, then the unit price is set from a currency, package or total price. Next the cost
    ''' after discount is found, then the selling price and margin. Package count, line totals and
    ''' margin amount come last. Only the first true flag among bProdajna, bProdajna_MPC and bMarza
    ''' is applied. Any exception is shown as a message and is not rethrown, so IsBussy is cleared
    ''' in every case.
    ''' </summary>
    Public Sub SetRow(ByVal oRow As UltraGridRow, ByVal oArticle As FIN_Artical, ByVal bMarza As Boolean, bProdajna As Boolean, bProdajna_MPC As Boolean, ByVal bPakiranje As Boolean, ByVal bPakPrice As Boolean, bTotalValutaStavka As Boolean, Optional ByVal dCount As Double = 1, Optional ByVal bPRICE_VALUTA As Boolean = False, Optional ByVal bPRICE_ZAVISNI As Boolean = False)
        Try
            IsBussy = True

            If Not oArticle Is Nothing Then
                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID
                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                ' The discount is reversed to get the list price before rebate, with the dependent
                ' cost left out. For example, purchase price 90, dependent cost 0 and discount 10
                ' give 90*100/90 = 100.
                oRow.Cells("PRICE").Value = Math.Round(((oArticle.PRICE_NABAVA - oArticle.PRICE_NABAVA_ZAVISNI) * 100) / (100 - oArticle.PRICE_NABAVA_DISCOUNT), 5)

                oRow.Cells("PAK_PRICE").Value = oRow.Cells("PRICE").Value * oArticle.ART_PAKIRANJE
                oRow.Cells("PRICE_JED_PRODAJNI").Value = oArticle.PRICE
                oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value = oArticle.MPC

                oRow.Cells("PAKIRANJE").Value = oArticle.ART_PAKIRANJE
                oRow.Cells("PAK_NUM").Value = dCount
                oRow.Cells("QUANTITY").Value = oArticle.ART_PAKIRANJE * dCount
                oRow.Cells("TOTAL_MPC").Value = oArticle.MPC

                oRow.Cells("RABAT").Value = oArticle.PRICE_NABAVA_DISCOUNT 'RABAT SA CIJENE ARTIKLA PRI NABAVI!
                oRow.Cells("PDV").Value = oArticle.TAX_value
                oRow.Cells("PNP").Value = oArticle.TAX_PNP_VALUE
                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID
                oRow.Cells("PP").Value = oArticle.PP_IZNOS
                oRow.Cells("PN").Value = oArticle.POVRATNA_NAKNADA
                If oArticle.PRICE_NABAVA = 0 Then
                    oRow.Cells("MARZA").Value = 0
                Else
                    ' This margin is measured against the article's purchase price. For example,
                    ' selling price 120 over purchase price 100 gives 20.
                    oRow.Cells("MARZA").Value = Math.Round(((oArticle.PRICE * 100) / oArticle.PRICE_NABAVA) - 100, 2)
                End If

                ' The currency price is the domestic price divided by the rate, so price 15 at
                ' rate 7.5 gives 2. If the rate is not positive, the domestic price is copied
                ' unchanged.
                If neTecaj.Value > 0 Then
                    oRow.Cells("PRICE_JED_VALUTA").Value = Math.Round(oRow.Cells("PRICE").Value / neTecaj.Value, 5)
                Else
                    oRow.Cells("PRICE_JED_VALUTA").Value = (oRow.Cells("PRICE").Value / 1)
                End If

                If oArticle.OPIS.Trim = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If

                ' A cancelled dialog keeps the description set above, and an accepted one replaces
                ' it with the trimmed text.
                If oArticle.ART_ASK_ADDITIONAL_DATA = True Then
                    Dim oFRM As New DRATATO.frm_HELP_EditTxt_ORIG(CStr(oRow.Cells("OPIS").Value), True, "Unesite dodatni opis za artikal!", 500, False, True, True)
                    If oFRM.ShowDialog = Windows.Forms.DialogResult.OK Then
                        oRow.Cells("OPIS").Value = oFRM.CHOSED_VALUE.Trim
                    End If
                    oFRM.Dispose()
                End If

                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"
                oRow.Cells("ART_IS_KOMISIJA").Value = oArticle.IS_KOMISIJA
            End If


            ' Blank cells get neutral defaults so the arithmetic below never reads an empty value.
            ' Quantity and package count default to 1, and the rest default to 0.
            If oRow.Cells("RABAT").Text = "" Then oRow.Cells("RABAT").Value = 0
            If oRow.Cells("MARZA").Text = "" Then oRow.Cells("MARZA").Value = 0
            If oRow.Cells("MARZA_IZNOS").Text = "" Then oRow.Cells("MARZA_IZNOS").Value = 0
            If oRow.Cells("PAK_NUM").Text = "" Then oRow.Cells("PAK_NUM").Value = 1
            If oRow.Cells("QUANTITY").Text = "" Then oRow.Cells("QUANTITY").Value = 1
            If oRow.Cells("PRICE").Text = "" Then oRow.Cells("PRICE").Value = 0
            If oRow.Cells("PRICE_ZAV").Text = "" Then oRow.Cells("PRICE_ZAV").Value = 0
            If oRow.Cells("PAK_PRICE").Text = "" Then oRow.Cells("PAK_PRICE").Value = 0
            If oRow.Cells("PRICE_RABAT").Text = "" Then oRow.Cells("PRICE_RABAT").Value = 0


            ' The domestic unit price is rebuilt from the currency unit price times the rate.
            If bPRICE_VALUTA = True Then
                oRow.Cells("PRICE").Value = Math.Round((oRow.Cells("PRICE_JED_VALUTA").Value * neTecaj.Value), 5)
            End If

            ' The unit price is the package price divided by the package size, so 24 for a package
            ' of 12 gives 2.
            If bPakPrice = True Then
                oRow.Cells("PRICE").Value = Math.Round((oRow.Cells("PAK_PRICE").Value / oRow.Cells("PAKIRANJE").Value), 5)
            End If

            ' Here the currency line total drives the row. For example, currency total 100 at rate
            ' 2 with quantity 10 gives total 200 and unit cost 20. A dependent cost of 2 then
            ' leaves 18 after discount. The setting decides the next step: either the list price
            ' is rebuilt from the discount (10% gives 18/0.9 = 20), or the discount is rebuilt
            ' from the existing list price.
            If bTotalValutaStavka = True Then
                oRow.Cells("TOTAL").Value = Math.Round((oRow.Cells("PRICE_JED_VALUTA_TOTAL").Value * neTecaj.Value), 5)
                oRow.Cells("PRICE_TOT").Value = Math.Round((((oRow.Cells("PRICE_JED_VALUTA_TOTAL").Value * neTecaj.Value)) / oRow.Cells("QUANTITY").Value), 5)
                oRow.Cells("PRICE_RABAT").Value = Math.Round((oRow.Cells("PRICE_TOT").Value - oRow.Cells("PRICE_ZAV").Value), 5)
                If G_RM_POSTAVKE.RECALCULATE_NC_FROM_TOTAL = True Then
                    oRow.Cells("PRICE").Value = oRow.Cells("PRICE_RABAT").Value / (1 - (oRow.Cells("RABAT").Value / 100))
                    oRow.Cells("PRICE_JED_VALUTA").Value = Math.Round((oRow.Cells("PRICE").Value / neTecaj.Value), 5)
                Else
                    oRow.Cells("RABAT").Value = Math.Round(100 * (1 - (oRow.Cells("PRICE_RABAT").Value / oRow.Cells("PRICE").Value)), 2)
                End If

            Else
                ' Forward direction: price 20 with a 10% discount gives 18, and adding a dependent
                ' cost of 2 gives a unit cost of 20.
                oRow.Cells("PRICE_RABAT").Value = Math.Round(oRow.Cells("PRICE").Value * (1 - (oRow.Cells("RABAT").Value / 100)), 5)
                oRow.Cells("PRICE_TOT").Value = Math.Round(oRow.Cells("PRICE_RABAT").Value + oRow.Cells("PRICE_ZAV").Value, 5)

            End If

            If bProdajna Then
                oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value = Math.Round((oRow.Cells("PRICE_JED_PRODAJNI").Value * (1 + (oRow.Cells("PDV").Value / 100) + (oRow.Cells("PNP").Value / 100))), 2) + oRow.Cells("PN").Value ' MPC MORA BITI SA POVRATNOM NAKNADOM jer je prodajna + PDV + povratna
                oRow.Cells("MARZA").Value = Math.Round(((((oRow.Cells("PRICE_JED_PRODAJNI").Value * 100) / oRow.Cells("PRICE_TOT").Value) - 100)), 2)
            ElseIf bProdajna_MPC Then
                oRow.Cells("PRICE_JED_PRODAJNI").Value = Math.Round(((oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value - oRow.Cells("PN").Value) * 100) / (100 + oRow.Cells("PDV").Value + oRow.Cells("PNP").Value), 2)
                oRow.Cells("MARZA").Value = Math.Round(((((oRow.Cells("PRICE_JED_PRODAJNI").Value * 100) / oRow.Cells("PRICE_TOT").Value) - 100)), 2)
            ElseIf bMarza = True Then
                ' The selling price is the unit cost raised by the margin percentage. The retail
                ' price uses the unrounded value of that product, not the rounded cell.
                oRow.Cells("PRICE_JED_PRODAJNI").Value = Math.Round(oRow.Cells("PRICE_TOT").Value * (1 + (oRow.Cells("MARZA").Value / 100)), 2)
                oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value = Math.Round((((oRow.Cells("PRICE_TOT").Value * (1 + (oRow.Cells("MARZA").Value / 100))) * (1 + (oRow.Cells("PDV").Value / 100) + (oRow.Cells("PNP").Value / 100))) + oRow.Cells("PN").Value), 2)
            Else
                ' When the package count was edited, only the quantity is updated, to package
                ' count times package size.
                If bPakiranje = True Then
                    oRow.Cells("QUANTITY").Value = oRow.Cells("PAK_NUM").Value * oRow.Cells("PAKIRANJE").Value
                Else
                    ' In retail mode the retail price is kept and only the margin follows.
                    ' Otherwise the retail price is rebuilt from the selling price.
                    ' A zero purchase price gives zero margin instead of dividing by zero.
                    If Not _IS_MALOPRODAJA Then
                        oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value = Math.Round(((((oRow.Cells("PRICE_JED_PRODAJNI").Value * (1 + (oRow.Cells("PDV").Value / 100) + (oRow.Cells("PNP").Value / 100)))) + oRow.Cells("PN").Value)), 2)
                    End If
                    If oRow.Cells("PRICE_TOT").Value = 0 Then oRow.Cells("MARZA").Value = 0 Else oRow.Cells("MARZA").Value = Math.Round(((((oRow.Cells("PRICE_JED_PRODAJNI").Value * 100) / oRow.Cells("PRICE_TOT").Value) - 100)), 2)
                End If
            End If

            ' A row without a sequence number gets the current count of grid rows.
            If oRow.Cells("RED").Text = "" Then oRow.Cells("RED").Value = grdStavke.Rows.Count


            ' The package count is re-derived from quantity, so quantity 30 with package size 12
            ' gives 2.5.
            oRow.Cells("PAK_NUM").Value = Math.Round(oRow.Cells("QUANTITY").Value / oRow.Cells("PAKIRANJE").Value, 2)
            ' The package price is rebuilt only when it no longer matches the unit price to 5
            ' decimals. This keeps a package price that was typed in and already agrees with the
            ' unit price.
            If Not oRow.Cells("PRICE").Value = Math.Round(oRow.Cells("PAK_PRICE").Value / oRow.Cells("PAKIRANJE").Value, 5) Then
                oRow.Cells("PAK_PRICE").Value = Math.Round(oRow.Cells("PRICE").Value * oRow.Cells("PAKIRANJE").Value, 2)
            End If

            ' When the currency total did not drive the row, the domestic total is unit cost times
            ' quantity. It is then converted back to currency, using a divisor of 1 when the rate
            ' is not positive.
            If bTotalValutaStavka = False Then
                oRow.Cells("TOTAL").Value = oRow.Cells("PRICE_TOT").Value * oRow.Cells("QUANTITY").Value
                oRow.Cells("PRICE_JED_VALUTA_TOTAL").Value = Math.Round(oRow.Cells("TOTAL").Value / If(neTecaj.Value > 0, neTecaj.Value, 1), 5)
            End If

            oRow.Cells("TOTAL_ZAV").Value = oRow.Cells("PRICE_ZAV").Value * oRow.Cells("QUANTITY").Value
            oRow.Cells("TOTAL_MPC").Value = oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value * oRow.Cells("QUANTITY").Value
            ' The margin amount is the selling price minus the unit cost, times the quantity.
            oRow.Cells("MARZA_IZNOS").Value = (oRow.Cells("PRICE_JED_PRODAJNI").Value - oRow.Cells("PRICE_TOT").Value) * oRow.Cells("QUANTITY").Value
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        IsBussy = False

    End Sub

    ''' <summary>
    ''' Only the column layout is built, with no rows. DELETED defaults to False so that new rows
    ''' start as not deleted.
    ''' </summary>
    Public Function CreateZavisniTrosak_DataSource() As DataTable
        Dim oDT As New DataTable
        oDT.Columns.Add("ID", GetType(Integer))
        oDT.Columns.Add("NAZIV", GetType(String))
        oDT.Columns.Add("OPIS", GetType(String))
        oDT.Columns.Add("PRICE", GetType(Double))
        oDT.Columns.Add("PART_OF_BILL", GetType(Boolean))
        oDT.Columns.Add("DELETED", GetType(Boolean))
        oDT.Columns.Add("DELETE", GetType(String))

        oDT.Columns("DELETED").DefaultValue = False
        Return oDT
    End Function

    ''' <summary>
    ''' This is skipped while SetRow is writing cells, so its own changes do not start another
    ''' lookup.
    ''' </summary>
    Private Sub grdStavke_AfterCellListCloseUp(sender As Object, e As CellEventArgs) Handles grdStavke.AfterCellListCloseUp
        If IsBussy = True Then Exit Sub

        Dim oRow As UltraGridRow = e.Cell.Row
        Dim _ID As Integer
        Dim oArticle As FIN_Artical = Nothing
        Dim dVALUE As DRATATO.BASE_IMPUT
        Dim iIndex As Integer

        Dim oValueList As Infragistics.Win.IValueList = e.Cell.Column.ValueList
        ' When a list item is selected, its ID loads the article. When nothing is selected, the
        ' typed text is stored only as the description and no recalculation runs.
        If oValueList.SelectedItemIndex > -1 Then
            dVALUE = CType(oValueList.GetValue(e.Cell.Text, iIndex), DRATATO.BASE_IMPUT)
            If dVALUE Is Nothing Then Exit Sub

            _ID = dVALUE.ID
            ' If the ID is 0, no article is loaded, and SetRow then only recalculates the values
            ' already in the row.
            If _ID <> 0 Then oArticle = New FIN_Artical(_ID)
        ElseIf oValueList.SelectedItemIndex = -1 Then
            oRow.Cells("OPIS").Value = e.Cell.Text
            Exit Sub
        End If
        oValueList = Nothing

        ' With every flag false, SetRow takes its last branch. There the retail price is rebuilt
        ' outside retail mode, and the margin follows from the selling price.
        SetRow(oRow, oArticle, False, False, False, False, False, False)
        Recalculate_Document_Data()
        grdStavke.Focus()


    End Sub


End Class
