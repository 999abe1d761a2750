' Recomputes the bill totals shown on the vertical touch POS form from the rows of grdStavke, and
' adds chosen articles to that grid. Retail and wholesale bills each have their own recalculation
' routine. Each one resets the shared form fields dTotal, dPDV, dPN and dPNP, then reads either
' the non-deleted grid rows or the bill's tax recap. It writes the discount, total, undiscounted
' price and VAT into labels and calls CheckBillType. AddArticle runs on the article list's
' ArticleChosed event: it may ask for a quantity, appends a row through SetRow, commits the grid
' and then calls Recalculate_Bill.
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Partial Public Class frm_POS_TOUCH_VERTIKAL
    Inherits System.Windows.Forms.Form

#Region "RECALCULATE BILL"
    Sub Recalculate_Bill_MP()
        Try
            ' Retail pricing sets bill type 7, but a bill that is already type 8 keeps that type.
            If m_Bill.BILL_TYPE_ID <> 8 Then m_Bill.BILL_TYPE_ID = 7
            ' The flag is reset here and set again only if some non-deleted row has HAVE_PP_MARZA,
            ' so it follows the current rows.
            m_Bill.BL_IS_PP_MARZA = False

            dTotal = 0
            dPDV = 0
            dPN = 0
            dPNP = 0
            Dim dDiff As Double = 0

            Dim dNabavna As Double

            Dim i As Integer

            ' Commits any pending cell edit so the loop reads the values just entered.
            grdStavke.UpdateData()
            For i = 0 To CInt(grdStavke.Rows.Count - 1)
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then
                    dNabavna = CDbl(GetValue(grdStavke.Rows(i), "ART_PN"))

                    ' Retail prices already include tax, so the total is the sum of each row's
                    ' TOTAL_MPC, each rounded to two decimals before adding.
                    dTotal += RoundDecimal(CDbl(GetValue(grdStavke.Rows(i), "TOTAL_MPC")), 2)

                    If CBool(GetValue(grdStavke.Rows(i), "HAVE_PP_MARZA")) Then
                        m_Bill.BL_IS_PP_MARZA = True
                        'ako je popust veci od MARZE PDV se obracunava ras nije nego se prenosi na kupca
                        If GetValue(grdStavke.Rows(i), "MPC_RABAT") > GetValue(grdStavke.Rows(i), "PP_MARZA_NABAVNA_CIJENA") + dNabavna Then
                            ' Margin-scheme line: VAT is taken out of the gross amount only for
                            ' the part of the discounted price above PP_MARZA_NABAVNA_CIJENA and
                            ' ART_PN. E.g. qty 1, MPC_RABAT 150, margin cost 100, ART_PN 0, PDV 25
                            ' gives 50*25/125 = 10. If the price does not exceed the margin cost
                            ' plus ART_PN, the line adds no VAT.
                            dPDV += RoundDecimal((GetValue(grdStavke.Rows(i), "QUANTITY") * (GetValue(grdStavke.Rows(i), "MPC_RABAT") - GetValue(grdStavke.Rows(i), "PP_MARZA_NABAVNA_CIJENA") - dNabavna) * GetValue(grdStavke.Rows(i), "PDV")) / (GetValue(grdStavke.Rows(i), "PDV") + 100), 2)
                        End If
                    Else
                        ' On a normal line, VAT and PNP are both extracted from the gross amount
                        ' by rate/(PDV+PNP+100). For example, qty 2, MPC_RABAT 130, ART_PN 0, PDV
                        ' 25 and PNP 5 give 2*130*25/130 = 50 VAT and 10 PNP, each rounded per
                        ' row.
                        dPDV += RoundDecimal((GetValue(grdStavke.Rows(i), "QUANTITY") * (GetValue(grdStavke.Rows(i), "MPC_RABAT") - dNabavna) * GetValue(grdStavke.Rows(i), "PDV")) / (GetValue(grdStavke.Rows(i), "PDV") + GetValue(grdStavke.Rows(i), "PNP") + 100), 2)
                        dPNP += RoundDecimal((GetValue(grdStavke.Rows(i), "QUANTITY") * (GetValue(grdStavke.Rows(i), "MPC_RABAT") - dNabavna) * GetValue(grdStavke.Rows(i), "PNP")) / (GetValue(grdStavke.Rows(i), "PDV") + GetValue(grdStavke.Rows(i), "PNP") + 100), 2)

                    End If
                    ' The discount is the gap between list price MPC and discounted MPC_RABAT,
                    ' times quantity. It is reported separately and is not subtracted from dTotal.
                    dDiff += (GetValue(grdStavke.Rows(i), "QUANTITY") * (GetValue(grdStavke.Rows(i), "MPC") - GetValue(grdStavke.Rows(i), "MPC_RABAT")))

                    dPN += dNabavna * GetValue(grdStavke.Rows(i), "QUANTITY")
                End If
            Next
            dPDV = RoundDecimal(dPDV, 2)
            dPNP = RoundDecimal(dPNP, 2)
            dTotal = RoundDecimal(dTotal, 2)
            ' PP_IZNOS from the bill header is added after rounding, so it enters the total but
            ' not the VAT.
            dTotal += RoundDecimal(m_Bill.PP_IZNOS, 2)
            dDiff = RoundDecimal(dDiff, 2)

            lbl_discount.Text = DoubleToString(dDiff)
            lblTotal.Text = DoubleToString(dTotal)
            ' The price before discount is total plus discount, e.g. 90 + 10 = 100.
            lbl_Price_BezPopusta.Text = DoubleToString(dDiff + dTotal)
            lblPDV.Text = DoubleToString(dPDV)
            CheckBillType()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Sub Recalculate_Bill_VP()
        Try

            ' Wholesale always sets bill type 11, whatever the previous type was.
            m_Bill.BILL_TYPE_ID = 11
            grdStavke.UpdateData()

            dTotal = 0
            dPDV = 0
            dPN = 0
            dPNP = 0

            Dim i As Integer
            Dim dDiff As Double = 0
            ' Version 0 bills are summed directly from the grid; other versions take their figures
            ' from the bill's own tax recapitulation.
            If m_Bill.BL_VERSION = 0 Then
                m_Bill.BL_IS_PP_MARZA = False


                For i = 0 To CInt(grdStavke.Rows.Count - 1)
                    If Not GetValue(grdStavke.Rows(i), "DELETED") Then
                        dTotal += GetValue(grdStavke.Rows(i), "TOTAL")
                        If CBool(GetValue(grdStavke.Rows(i), "HAVE_PP_MARZA")) Then
                            m_Bill.BL_IS_PP_MARZA = True
                        Else
                            ' Wholesale TOTAL is net, so VAT and PNP are added on top at rate/100
                            ' and rounded only after the loop. Margin-scheme rows add neither.
                            dPDV += (GetValue(grdStavke.Rows(i), "TOTAL") * GetValue(grdStavke.Rows(i), "PDV")) / 100
                            dPNP += (GetValue(grdStavke.Rows(i), "TOTAL") * GetValue(grdStavke.Rows(i), "PNP")) / 100
                        End If
                        dDiff += (GetValue(grdStavke.Rows(i), "QUANTITY") * (GetValue(grdStavke.Rows(i), "MPC") - GetValue(grdStavke.Rows(i), "MPC_RABAT")))

                        dPN += GetValue(grdStavke.Rows(i), "ART_PN") * GetValue(grdStavke.Rows(i), "QUANTITY")
                    End If
                Next
            Else
                ' Hands the grid's data source to the bill before the recap runs; PN, discount and
                ' the PDV and PNP tables are then read back from the bill.
                m_Bill.dtImput = m_dtDataSource
                m_Bill.RekapitulacijaPoreza_EDIT_MODE(False)
                dPN = m_Bill.PN_IZNOS
                dDiff = m_Bill.POPUST
                For i = 0 To m_Bill.PDV_DTable.Rows.Count - 1
                    dPDV += RoundDecimal(GetValue(m_Bill.PDV_DTable.Rows(i), "PDV_iznos"), 2)
                    ' Here dTotal collects the PDV bases, that is, the net amount.
                    dTotal += GetValue(m_Bill.PDV_DTable.Rows(i), "PDV_osnovica")
                Next
                For i = 0 To m_Bill.PNP_DTable.Rows.Count - 1
                    dPNP += RoundDecimal(GetValue(m_Bill.PNP_DTable.Rows(i), "PNP_iznos"), 2)
                Next
            End If
            dPDV = RoundDecimal(dPDV, 2)
            dPNP = RoundDecimal(dPNP, 2)
            dTotal = RoundDecimal(dTotal, 2)
            ' The gross total is net plus VAT, PNP, ART_PN and PP_IZNOS. For example, net 100 at
            ' PDV 25 with no PNP, ART_PN or PP_IZNOS gives 100 + 25 = 125.
            dTotal = (dTotal + dPDV + dPNP + dPN) + RoundDecimal(m_Bill.PP_IZNOS, 2)
            dDiff = RoundDecimal(dDiff, 2)
            lbl_discount.Text = DoubleToString(dDiff)
            lblTotal.Text = DoubleToString(dTotal)
            lbl_Price_BezPopusta.Text = DoubleToString(dDiff + dTotal)
            lblPDV.Text = DoubleToString(dPDV)
            CheckBillType()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "ARTICLE INSERT"
    ''' <summary>
    ''' A dMPC of -1 means no price was supplied by the caller.
    ''' </summary>
    Public Sub AddArticle(ByVal iID As Integer, ByVal dCount As Double, Optional ByVal bCheckAskQuantity As Boolean = False, Optional ByVal dMPC As Double = -1) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Try
            Dim art As FIN_Artical
            ' With this setting on, the article is loaded together with the retail warehouse ID
            ' G_MP_SKLADISTE.ID.
            If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT Then
                art = New FIN_Artical(iID, G_MP_SKLADISTE.ID)
            Else
                art = New FIN_Artical(iID)
            End If
            Dim dCount2 As Double = dCount
            If bCheckAskQuantity Then
                If art.ART_ASK_QUANTITY Then
                    Dim iNumOfDec As Integer = 2

                    Dim bTakeValueFromBalance As Boolean = False
                    If G_Postavke_DB.FIN_COUNT_THREE_DEC_PLACES Then iNumOfDec = 3
                    ' The dialog may take its value from a scale only when both a scale type and
                    ' its COM port are configured.
                    If G_Postavke_LOCAL.PERIFERIJA_VAGA_TYPE <> enm_PERIFERIJA_VAGA_TYPE.enm_NONE And G_Postavke_LOCAL.PERIFERIJA_VAGA_COM_PORT_NUM <> enm_ComPort.enm_COM_NONE Then bTakeValueFromBalance = True

                    Dim frm_Help As New frm_HELP_NUMERIC_orig("Unesite željenu količinu!", 1, True, iNumOfDec, bTakeValueFromBalance)

                    If frm_Help.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                        dCount2 = frm_Help.CHOSED_VALUE
                    Else
                        ' Cancelling the quantity dialog adds no row and skips the recalculation.
                        frm_Help.Dispose()
                        Exit Sub
                    End If
                    frm_Help.Dispose()
                End If
            End If

            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
            If dMPC = -1 Then
                ' The -1 sentinel passes False and -1 to SetRow. Any other dMPC is passed with
                ' True as the row's price.
                SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, art, False, dCount2, False, False, -1)
            Else
                SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, art, False, dCount2, True, False, dMPC)

            End If
            ' Marks the new row as user-added before UpdateData commits it to the grid's data
            ' source.
            grdStavke.Rows.AddRowModifiedByUser = True
            grdStavke.UpdateData()

            ' Runs after the commit so the recalculation sees the newly added row; focus then
            ' returns to the search box for the next article.
            Recalculate_Bill()
            txtSearch.Focus()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

End Class
