Imports DRATATO
Imports DRATATO.mod_Global
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_FIN_Offer

    ''' <summary>
    ''' Fills an item row from an article (and/or a chosen tax) and recomputes it. The flag names the price the
    ''' user edited: IS_MPC_RABAT the discounted retail price, IS_PRICE the net price, IS_MPC the retail price.
    ''' </summary>
    Public Sub SetRow(ByVal oRow As UltraGridRow, ByVal oArticle As FIN_Artical, ByVal oTax As BASE_TAX, Optional ByVal dCount As Double = 1,
                      Optional ByVal IS_MPC_RABAT As Boolean = False, Optional ByVal IS_PRICE As Boolean = False, Optional ByVal IS_MPC As Boolean = False)
        Try
            IsBussy = True
            If oArticle IsNot Nothing Then
                SetRowArticle(oRow, oArticle, dCount, If(G_Postavke_DB.FIN_AUTO_RABAT, m_COMPANY_RABAT, 0))
                ' a partner's price list: 1 and 3 give the discount, 2 the price, 0 the partner's discount
                If m_dt_CompanyCjenik IsNot Nothing AndAlso m_dt_CompanyCjenik.Rows.Count > 0 Then
                    Dim CCItem As FIN_CjenikItem = GetCompanyArticalData(oArticle.ArticleID, m_dt_CompanyCjenik, oArticle.GROUP_ID)
                    If CCItem.TYPE_ID = 1 Or CCItem.TYPE_ID = 3 Then
                        oRow.Cells("RABAT").Value = CCItem.DISCOUNT
                    ElseIf CCItem.TYPE_ID = 2 And CCItem.PRICE > 0 Then
                        oRow.Cells("PRICE").Value = CCItem.PRICE
                        IS_PRICE = True
                    End If
                End If
                If oArticle.TAX_IS_PP_MARZA Then m_IS_PP_MARZA = True
            End If
            If oTax IsNot Nothing Then
                ' a new tax keeps the net price and moves the retail price
                oRow.Cells("PDV").Value = oTax.IZNOS_PDV
                oRow.Cells("PNP").Value = oTax.IZNOS_PNP
                oRow.Cells("PDV_ID").Value = oTax.ID
                IS_PRICE = True
            End If
            SetRowPrices(oRow, IS_MPC_RABAT, IS_PRICE, IS_MPC)
            If oRow.Cells("RED").Text = "" Then oRow.Cells("RED").Value = grdStavke.Rows.Count
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        Finally
            IsBussy = False
        End Try
    End Sub

    ''' <summary>
    ''' Sets the offer's goods-movement type (1 wholesale, 2 retail, 3 margin scheme) from its partner and items,
    ''' recalculating when it changes, and shows it. A read-only offer keeps its stored type.
    ''' </summary>
    Public Sub Check_DOC_MV_Type()
        Try
            If m_mode <> 2 Then
                Dim iType As Integer
                If m_IS_PP_MARZA Then
                    iType = 3
                ElseIf m_Offer.COMPANY_ID > 0 Then
                    iType = If(G_Postavke_DB.FIN_NO_VP_IN_MP And Not G_LicenceStruct.IS_Prodaja_Registered, 2, 1)
                Else
                    iType = If(G_LicenceStruct.IS_Maloprodaja_Registered, 2, 1)
                End If
                If m_Offer.MV_TYPE_ID <> iType Then
                    m_Offer.MV_TYPE_ID = iType
                    If iType = 1 Then Recalculate_VP() Else Recalculate_MP()
                End If
            End If

            If m_Offer.MV_TYPE_ID = 2 Then
                lbl_DOC_MV_Type.Text = "-M-"
            ElseIf m_Offer.MV_TYPE_ID = 1 Then
                lbl_DOC_MV_Type.Text = "-V-"
            ElseIf m_Offer.MV_TYPE_ID = 3 Then
                lbl_DOC_MV_Type.Text = "-MARŽA-"
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
