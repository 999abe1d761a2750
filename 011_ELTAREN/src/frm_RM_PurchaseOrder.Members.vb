Imports DRATATO
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' The row filling and wholesale totals that frm_RM_PurchaseOrder's parts call (AddArticle, Recalculate,
''' Check_DOC_MV_Type). An order to a supplier is priced at the article's purchase price.
''' </summary>
Partial Public Class frm_RM_PurchaseOrder

    ''' <summary>
    ''' Fills a line from the article (when given) with quantity dCount and recomputes the line.
    ''' bPrice: PRICE was edited; bMPC: MPC was edited; bMPC_RABAT: the discounted MPC was edited
    ''' (the discount is worked back from it).
    ''' </summary>
    Public Sub SetRow(oRow As UltraGridRow, oArticle As FIN_Artical, dCount As Double, bPrice As Boolean, bMPC As Boolean, bMPC_RABAT As Boolean)
        ' IsBussy keeps the grid handlers from reacting to the cells written here.
        IsBussy = True
        Try
            If Not (oArticle Is Nothing) Then
                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID
                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("ART_BAR_KOD").Value = oArticle.BAR_KOD
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                If oArticle.OPIS.Trim = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If
                oRow.Cells("PRICE").Value = oArticle.PRICE_NABAVA
                oRow.Cells("PRICE_NABAVA").Value = oArticle.PRICE_NABAVA
                oRow.Cells("MPC").Value = oArticle.MPC
                oRow.Cells("RABAT").Value = 0
                oRow.Cells("QUANTITY").Value = dCount
                oRow.Cells("PDV").Value = oArticle.TAX_value
                oRow.Cells("PNP").Value = oArticle.TAX_PNP_VALUE
                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID
                oRow.Cells("ART_PN").Value = oArticle.POVRATNA_NAKNADA
                oRow.Cells("HAVE_PP_MARZA").Value = oArticle.TAX_IS_PP_MARZA
                oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value = oArticle.PRICE_NABAVA
                oRow.Cells("IS_USLUGA").Value = oArticle.IS_USLUGA
                oRow.Cells("GROUP_ID").Value = oArticle.GROUP_ID
                oRow.Cells("GROUP").Value = oArticle.GROUP
                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"
            End If
            If oRow.Cells("QUANTITY").Text = "" Then oRow.Cells("QUANTITY").Value = 1
            If oRow.Cells("PRICE").Text = "" Then oRow.Cells("PRICE").Value = 0
            If oRow.Cells("MPC").Text = "" Then oRow.Cells("MPC").Value = 0
            If oRow.Cells("RABAT").Text = "" Then oRow.Cells("RABAT").Value = 0
            If oRow.Cells("PDV").Text = "" Then oRow.Cells("PDV").Value = 0
            If oRow.Cells("PNP").Text = "" Then oRow.Cells("PNP").Value = 0
            If oRow.Cells("ART_PN").Text = "" Then oRow.Cells("ART_PN").Value = 0
            If oRow.Cells("RED").Text = "" Then oRow.Cells("RED").Value = grdStavke.Rows.Count

            Dim dTaxes As Double = 1 + (oRow.Cells("PDV").Value + oRow.Cells("PNP").Value) / 100
            If bMPC Then
                ' A new retail price gives the net price back (deposit taken out first).
                oRow.Cells("PRICE").Value = RoundDecimal((oRow.Cells("MPC").Value - oRow.Cells("ART_PN").Value) / dTaxes, 4)
            ElseIf bMPC_RABAT And oRow.Cells("MPC").Value <> 0 Then
                oRow.Cells("RABAT").Value = RoundDecimal((1 - oRow.Cells("MPC_RABAT").Value / oRow.Cells("MPC").Value) * 100, 4)
            ElseIf bPrice Or Not (oArticle Is Nothing) Then
                oRow.Cells("MPC").Value = RoundDecimal(oRow.Cells("PRICE").Value * dTaxes + oRow.Cells("ART_PN").Value, 2)
            End If

            oRow.Cells("PRICE_RABAT").Value = oRow.Cells("PRICE").Value * (1 - oRow.Cells("RABAT").Value / 100)
            oRow.Cells("MPC_RABAT").Value = RoundDecimal(oRow.Cells("PRICE_RABAT").Value * dTaxes + oRow.Cells("ART_PN").Value, 2)
            oRow.Cells("TOTAL").Value = RoundDecimal(oRow.Cells("PRICE_RABAT").Value * oRow.Cells("QUANTITY").Value, 2)
            oRow.Cells("TOTAL_MPC").Value = RoundDecimal(oRow.Cells("MPC_RABAT").Value * oRow.Cells("QUANTITY").Value, 2)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        IsBussy = False
    End Sub

    ''' <summary>Wholesale totals: VAT and excise are added on top of the lines' net totals.</summary>
    Public Sub Recalculate_VP()
        Try
            grdStavke.UpdateData()
            dTotal = 0
            dPDV = 0
            dPNP = 0
            dPN = 0
            Dim i As Integer
            For i = 0 To m_dtDataSource.Rows.Count - 1
                If Not GetValue(m_dtDataSource.Rows(i), "DELETED") Then
                    If GetValue(m_dtDataSource.Rows(i), "HAVE_PP_MARZA") Then
                        ' A margin line makes Check_DOC_MV_Type switch the order to margin pricing.
                        m_IS_PP_MARZA = True
                    End If
                    dTotal += GetValue(m_dtDataSource.Rows(i), "TOTAL")
                    dPDV += GetValue(m_dtDataSource.Rows(i), "TOTAL") * GetValue(m_dtDataSource.Rows(i), "PDV") / 100
                    dPNP += GetValue(m_dtDataSource.Rows(i), "TOTAL") * GetValue(m_dtDataSource.Rows(i), "PNP") / 100
                    dPN += GetValue(m_dtDataSource.Rows(i), "ART_PN") * GetValue(m_dtDataSource.Rows(i), "QUANTITY")
                End If
            Next
            dTotal = RoundDecimal(dTotal, 2)
            dPDV = RoundDecimal(dPDV, 2)
            dPNP = RoundDecimal(dPNP, 2)

            lblNetto.Text = DoubleToString(dTotal)
            lblPDV.Text = DoubleToString(dPDV)
            ' The labels show the gross like Recalculate_MP does: net plus VAT, excise and deposits.
            dTotal = dTotal + dPDV + dPNP + dPN
            lblTotal.Text = DoubleToString(dTotal)
            If dPN <> 0 Then
                lblPovratnaNaknada.Text = DoubleToString(dPN)
                panPN.Visible = True
            Else
                panPN.Visible = False
            End If
            Check_DOC_MV_Type()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
