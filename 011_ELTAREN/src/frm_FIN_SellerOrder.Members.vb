Imports DRATATO
Imports DRATATO.mod_Global
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_FIN_SellerOrder

    ''' <summary>
    ''' Fills an item row from an article and recomputes it. The flag names the edited price: IS_MPC_RABAT the
    ''' discounted retail price, IS_PRICE the net price, IS_MPC the retail price, IS_VPC_VALUTA the net price in
    ''' the order's currency. sOpis (when not empty) replaces the article's description; dDiscount -200 means
    ''' "no discount given" (the partner's / price list's applies).
    ''' </summary>
    Public Sub SetRow(ByVal oRow As UltraGridRow, ByVal oArticle As FIN_Artical, ByVal dCount As Double,
                      ByVal IS_MPC_RABAT As Boolean, ByVal IS_PRICE As Boolean, ByVal IS_MPC As Boolean, ByVal IS_VPC_VALUTA As Boolean,
                      ByVal sOpis As String, ByVal dDiscount As Double)
        Try
            IsBussy = True
            Dim dTecaj As Double = If(m_SellerOrder.VALUTA_TECAJ > 0, m_SellerOrder.VALUTA_TECAJ, 1)
            If oArticle IsNot Nothing Then
                SetRowArticle(oRow, oArticle, dCount, If(G_Postavke_DB.FIN_AUTO_RABAT, m_COMPANY_RABAT, 0))
                If m_dt_CompanyCjenik IsNot Nothing AndAlso m_dt_CompanyCjenik.Rows.Count > 0 Then
                    Dim CCItem As FIN_CjenikItem = GetCompanyArticalData(oArticle.ArticleID, m_dt_CompanyCjenik, oArticle.GROUP_ID)
                    If CCItem.TYPE_ID = 1 Or CCItem.TYPE_ID = 3 Then
                        oRow.Cells("RABAT").Value = CCItem.DISCOUNT
                    ElseIf CCItem.TYPE_ID = 2 And CCItem.PRICE > 0 Then
                        oRow.Cells("PRICE").Value = CCItem.PRICE
                        IS_PRICE = True
                    End If
                End If
                If sOpis IsNot Nothing AndAlso sOpis.Trim <> "" Then oRow.Cells("OPIS").Value = sOpis
                If dDiscount <> -200 Then oRow.Cells("RABAT").Value = dDiscount
                If oArticle.TAX_IS_PP_MARZA Then m_IS_PP_MARZA = True
            End If
            If IS_VPC_VALUTA Then
                If oRow.Cells("VPC_VALUTA").Text = "" Then oRow.Cells("VPC_VALUTA").Value = 0
                oRow.Cells("PRICE").Value = Math.Round(CDbl(oRow.Cells("VPC_VALUTA").Value) * dTecaj, 2)
                IS_PRICE = True
            End If
            SetRowPrices(oRow, IS_MPC_RABAT, IS_PRICE, IS_MPC)
            If Not IS_VPC_VALUTA Then oRow.Cells("VPC_VALUTA").Value = Math.Round(CDbl(oRow.Cells("PRICE").Value) / dTecaj, 2)
            oRow.Cells("VPC_VALUTA_STAVKA_TOTAL").Value = Math.Round(CDbl(oRow.Cells("VPC_VALUTA").Value) * (1 - CDbl(oRow.Cells("RABAT").Value) / 100) * CDbl(oRow.Cells("QUANTITY").Value), 2)
            If oRow.Cells("RED").Text = "" Then oRow.Cells("RED").Value = grdStavke.Rows.Count
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        Finally
            IsBussy = False
        End Try
    End Sub

End Class
