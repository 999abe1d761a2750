Imports DRATATO
Imports DRATATO.mod_Global
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Item rows of the offer and seller-order grids (columns of CreateAccount_DataSource): fills a row from an
''' article and recomputes its prices after an edit, the way frm_FIN_Bill_VP / frm_FIN_Bill_MP do for bills.
''' </summary>
Friend Module FIN_StavkaCijene

    ''' <summary>Copies the article's data into the row; dRabat is the discount to start from.</summary>
    Friend Sub SetRowArticle(ByVal oRow As UltraGridRow, ByVal oArticle As FIN_Artical, ByVal dCount As Double, ByVal dRabat As Double)
        oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID
        oRow.Cells("JED_MJERE").Value = oArticle.MJERA
        oRow.Cells("CODE").Value = oArticle.SIFRA
        oRow.Cells("ART_BAR_KOD").Value = oArticle.BAR_KOD
        oRow.Cells("NAZIV").Value = oArticle.NAZIV
        oRow.Cells("OPIS").Value = If(oArticle.OPIS Is Nothing OrElse oArticle.OPIS.Trim = "", oArticle.NAZIV, oArticle.OPIS)
        If oArticle.JAMSTVO > 0 Then oRow.Cells("OPIS").Value = oRow.Cells("OPIS").Value + "  (jamstvo " + DoubleToString(oArticle.JAMSTVO) + " mj.)"
        oRow.Cells("PRICE").Value = oArticle.PRICE
        oRow.Cells("MPC").Value = oArticle.MPC
        oRow.Cells("QUANTITY").Value = dCount
        oRow.Cells("QUANTITY_SKL").Value = oArticle.ART_COUNT_ON_SKLADISTE
        oRow.Cells("PAKIRANJE").Value = oArticle.ART_PAKIRANJE
        oRow.Cells("PAK_NUM").Value = dCount
        oRow.Cells("RABAT").Value = dRabat
        oRow.Cells("PDV").Value = oArticle.TAX_value
        oRow.Cells("PNP").Value = oArticle.TAX_PNP_VALUE
        oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID
        oRow.Cells("ART_PN").Value = oArticle.POVRATNA_NAKNADA
        oRow.Cells("IS_USLUGA").Value = oArticle.IS_USLUGA
        oRow.Cells("GROUP_ID").Value = oArticle.GROUP_ID
        oRow.Cells("PRICE_NABAVA").Value = oArticle.PRICE_NABAVA
        oRow.Cells("KPD").Value = oArticle.ART_SIFRA_KPD
        oRow.Cells("HAVE_PP").Value = oArticle.PP_IZNOS > 0
        oRow.Cells("HAVE_PP_MARZA").Value = oArticle.TAX_IS_PP_MARZA
        oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value = If(oArticle.TAX_IS_PP_MARZA, oArticle.PRICE_NABAVA, 0)
        oRow.Cells("DELETED").Value = False
        oRow.Cells("DELETE").Value = "BRIŠI"
    End Sub

    ''' <summary>
    ''' Recomputes one row after an edit. The flag names the edited price: IS_MPC_RABAT (discounted retail price,
    ''' the discount follows), IS_PRICE (net price, retail follows), IS_MPC (retail price, net follows); with none
    ''' set the discount and quantity give the rest. Totals: TOTAL = net with discount x quantity, TOTAL_MPC = retail
    ''' with discount x quantity, RUC_TOTAL = (net with discount - purchase price) x quantity, each rounded to 2.
    ''' </summary>
    Friend Sub SetRowPrices(ByVal oRow As UltraGridRow, ByVal IS_MPC_RABAT As Boolean, ByVal IS_PRICE As Boolean, ByVal IS_MPC As Boolean)
        For Each sKey As String In New String() {"PRICE", "MPC", "RABAT", "PDV", "PNP", "ART_PN", "MPC_RABAT", "PRICE_NABAVA", "PP_MARZA_NABAVNA_CIJENA"}
            If oRow.Cells(sKey).Text = "" Then oRow.Cells(sKey).Value = 0
        Next
        If oRow.Cells("QUANTITY").Text = "" Then oRow.Cells("QUANTITY").Value = 1
        oRow.Cells("QUANTITY").Value = RoundDecimal(CDbl(oRow.Cells("QUANTITY").Value), If(G_Postavke_DB.FIN_COUNT_THREE_DEC_PLACES, 3, 2))
        If CDbl(oRow.Cells("RABAT").Value) > 100 Then oRow.Cells("RABAT").Value = 100

        Dim dPN As Double = GetValue(oRow, "ART_PN")
        Dim dTax As Double = 100 + CDbl(GetValue(oRow, "PDV")) + CDbl(GetValue(oRow, "PNP"))

        If IS_PRICE Then
            oRow.Cells("MPC").Value = Math.Round(CDbl(oRow.Cells("PRICE").Value) * dTax / 100 + dPN, 2)
        ElseIf IS_MPC Then
            oRow.Cells("PRICE").Value = Math.Round((CDbl(oRow.Cells("MPC").Value) - dPN) * 100 / dTax, 2)
        End If

        Dim dMPC As Double = oRow.Cells("MPC").Value
        If IS_MPC_RABAT Then
            If dMPC - dPN = 0 Then
                oRow.Cells("RABAT").Value = 0
                oRow.Cells("MPC_RABAT").Value = 0
            Else
                oRow.Cells("RABAT").Value = Math.Round(100 * (1 - ((CDbl(oRow.Cells("MPC_RABAT").Value) - dPN) / (dMPC - dPN))), 2)
            End If
        Else
            oRow.Cells("MPC_RABAT").Value = RoundDecimal((1 - (CDbl(oRow.Cells("RABAT").Value) / 100)) * (dMPC - dPN) + dPN, 2)
        End If

        Dim dQty As Double = oRow.Cells("QUANTITY").Value
        If CBool(GetValue(oRow, "HAVE_PP_MARZA")) AndAlso CDbl(oRow.Cells("MPC_RABAT").Value) > CDbl(oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value) Then
            ' margin scheme: tax only on the margin over the purchase price
            oRow.Cells("PRICE_RABAT").Value = CDbl(oRow.Cells("MPC_RABAT").Value) - (CDbl(oRow.Cells("MPC_RABAT").Value) - CDbl(oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value) - dPN) * CDbl(oRow.Cells("PDV").Value) / (CDbl(oRow.Cells("PDV").Value) + 100)
        Else
            oRow.Cells("PRICE_RABAT").Value = CDbl(oRow.Cells("PRICE").Value) * (1 - (CDbl(oRow.Cells("RABAT").Value) / 100))
        End If
        oRow.Cells("TOTAL").Value = RoundDecimal(CDbl(oRow.Cells("PRICE_RABAT").Value) * dQty, 2)
        oRow.Cells("TOTAL_MPC").Value = RoundDecimal(CDbl(oRow.Cells("MPC_RABAT").Value) * dQty, 2)
        oRow.Cells("RUC_TOTAL").Value = RoundDecimal((CDbl(oRow.Cells("PRICE_RABAT").Value) - CDbl(oRow.Cells("PRICE_NABAVA").Value)) * dQty, 2)
        If Not IsDBNull(oRow.Cells("PAKIRANJE").Value) AndAlso oRow.Cells("PAKIRANJE").Text <> "" AndAlso CDbl(oRow.Cells("PAKIRANJE").Value) <> 0 Then
            oRow.Cells("PAK_NUM").Value = Math.Round(dQty / CDbl(oRow.Cells("PAKIRANJE").Value), 2)
        End If
    End Sub

End Module
