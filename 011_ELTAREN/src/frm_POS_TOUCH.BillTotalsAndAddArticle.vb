' Recomputes a touch POS bill's totals from the item grid grdStavke and adds chosen articles to
' that grid. Recalculate_Bill_MP treats each row's amount as already including tax and pulls PDV
' and PNP out of it, while Recalculate_Bill_VP sums net amounts and adds tax on top, or reads a
' tax recap from m_Bill when BL_VERSION is not 0. Both reset the shared form fields dTotal, dPDV,
' dPN and dPNP, fill the total, discount and PDV labels, and finish with CheckBillType. AddArticle
' loads one article, may ask for a quantity, appends a grid row through SetRow and then calls
' Recalculate_Bill.
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_POS_TOUCH
    Inherits System.Windows.Forms.Form

    Sub Recalculate_Bill_MP()
        Try
            ' Type 8 is kept; any other type becomes 7.
            If m_Bill.BILL_TYPE_ID <> 8 Then m_Bill.BILL_TYPE_ID = 7
            ' The flag is cleared first so that it ends up True only if a row still on the bill
            ' has HAVE_PP_MARZA set.
            m_Bill.BL_IS_PP_MARZA = False
            txtSearch.Focus()

            dTotal = 0
            dPDV = 0
            dPN = 0
            dPNP = 0

            Dim i As Integer
            Dim dPopust As Double = 0
            Dim _artCijena As Double
            ' UpdateData commits pending cell edits, so the loop reads current values.
            grdStavke.UpdateData()
            For i = 0 To grdStavke.Rows.Count - 1
                If Not mod_Global.GetValue(grdStavke.Rows(i), "DELETED") Then
                    _artCijena = mod_Global.GetValue(grdStavke.Rows(i), "ART_PN")

                    ' Each TOTAL_MPC is rounded before it is added, so the total is a sum of
                    ' rounded row amounts.
                    dTotal += mod_Functions.RoundDecimal(mod_Global.GetValue(grdStavke.Rows(i), "TOTAL_MPC"), 2)

                    If mod_Global.GetValue(grdStavke.Rows(i), "HAVE_PP_MARZA") Then
                        m_Bill.BL_IS_PP_MARZA = True

                        ' When the discounted price does not exceed the purchase price plus
                        ' ART_PN, the row adds no tax.
                        If mod_Global.GetValue(grdStavke.Rows(i), "MPC_RABAT") > mod_Global.GetValue(grdStavke.Rows(i), "PP_MARZA_NABAVNA_CIJENA") + mod_Global.GetValue(grdStavke.Rows(i), "ART_PN") Then
                            ' Tax is taken out of the margin only, with a PDV+100 divisor and no
                            ' PNP. Example: QUANTITY 1, MPC_RABAT 150, purchase price 100, ART_PN
                            ' 0, PDV 25 gives 50*25/125 = 10.
                            dPDV += mod_Functions.RoundDecimal((mod_Global.GetValue(grdStavke.Rows(i), "QUANTITY") * (mod_Global.GetValue(grdStavke.Rows(i), "MPC_RABAT") - mod_Global.GetValue(grdStavke.Rows(i), "PP_MARZA_NABAVNA_CIJENA") - mod_Global.GetValue(grdStavke.Rows(i), "ART_PN")) * mod_Global.GetValue(grdStavke.Rows(i), "PDV") / (mod_Global.GetValue(grdStavke.Rows(i), "PDV") + 100)), 2)
                        End If
                    Else
                        ' The gross price less ART_PN is split in proportion to PDV : PNP : 100.
                        ' Example: QUANTITY 2, MPC_RABAT 125, ART_PN 0, PDV 25, PNP 0 gives
                        ' 2*125*25/125 = 50.
                        dPDV += mod_Functions.RoundDecimal((mod_Global.GetValue(grdStavke.Rows(i), "QUANTITY") * (mod_Global.GetValue(grdStavke.Rows(i), "MPC_RABAT") - _artCijena) * mod_Global.GetValue(grdStavke.Rows(i), "PDV") / (mod_Global.GetValue(grdStavke.Rows(i), "PDV") + mod_Global.GetValue(grdStavke.Rows(i), "PNP") + 100)), 2)
                        dPNP += mod_Functions.RoundDecimal((mod_Global.GetValue(grdStavke.Rows(i), "QUANTITY") * (mod_Global.GetValue(grdStavke.Rows(i), "MPC_RABAT") - _artCijena) * mod_Global.GetValue(grdStavke.Rows(i), "PNP") / (mod_Global.GetValue(grdStavke.Rows(i), "PDV") + mod_Global.GetValue(grdStavke.Rows(i), "PNP") + 100)), 2)
                    End If
                    ' The discount is QUANTITY times (MPC - MPC_RABAT), and it is not rounded per
                    ' row.
                    dPopust += (mod_Global.GetValue(grdStavke.Rows(i), "QUANTITY") * (mod_Global.GetValue(grdStavke.Rows(i), "MPC") - mod_Global.GetValue(grdStavke.Rows(i), "MPC_RABAT")))
                    dPN += (_artCijena * mod_Global.GetValue(grdStavke.Rows(i), "QUANTITY"))
                End If
            Next

            dPDV = mod_Functions.RoundDecimal(dPDV, 2)
            dPNP = mod_Functions.RoundDecimal(dPNP, 2)
            dTotal = mod_Functions.RoundDecimal(dTotal, 2)

            ' PP_IZNOS is added after the row sum is rounded and is not counted in the discount.
            dTotal += mod_Functions.RoundDecimal(m_Bill.PP_IZNOS, 2)
            dPopust = mod_Functions.RoundDecimal(dPopust, 2)

            lbl_discount.Text = mod_Global.DoubleToString(dPopust)
            lblTotal.Text = mod_Global.DoubleToString(dTotal)

            ' The undiscounted price is the discount added back onto the total.
            lbl_Price_BezPopusta.Text = mod_Global.DoubleToString(dPopust + dTotal)
            lblPDV.Text = mod_Global.DoubleToString(dPDV)

            '' check bill type
            CheckBillType()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets bill type 11. BL_VERSION 0 builds the totals from the grid rows, and any other version
    ''' takes them from m_Bill's tax recap.
    ''' </summary>
    Sub Recalculate_Bill_VP()
        Try
            m_Bill.BILL_TYPE_ID = 11
            grdStavke.UpdateData()
            txtSearch.Focus()

            dTotal = 0
            dPDV = 0
            dPN = 0
            dPNP = 0

            Dim i As Integer
            Dim dPopust As Double = 0
            '''''''' UKUPAN PDV IZ STAVKI 

            If m_Bill.BL_VERSION = 0 Then
                m_Bill.BL_IS_PP_MARZA = False
                For i = 0 To grdStavke.Rows.Count - 1
                    If Not mod_Global.GetValue(grdStavke.Rows(i), "DELETED") Then


                        ' Here TOTAL is a net base; tax and ART_PN amounts are added to it in the
                        ' line that builds the final total.
                        dTotal += mod_Global.GetValue(grdStavke.Rows(i), "TOTAL")
                        If mod_Global.GetValue(grdStavke.Rows(i), "HAVE_PP_MARZA") Then
                            m_Bill.BL_IS_PP_MARZA = True
                        Else
                            ' Example: TOTAL 200, PDV 25 adds 200*25/100 = 50. Rows with
                            ' HAVE_PP_MARZA add to the base but no PDV or PNP here.
                            dPDV += (mod_Global.GetValue(grdStavke.Rows(i), "TOTAL") * mod_Global.GetValue(grdStavke.Rows(i), "PDV")) / 100
                            dPNP += (mod_Global.GetValue(grdStavke.Rows(i), "TOTAL") * mod_Global.GetValue(grdStavke.Rows(i), "PNP")) / 100
                        End If
                        dPopust += (mod_Global.GetValue(grdStavke.Rows(i), "QUANTITY") * (mod_Global.GetValue(grdStavke.Rows(i), "MPC") - mod_Global.GetValue(grdStavke.Rows(i), "MPC_RABAT")))
                        dPN += mod_Global.GetValue(grdStavke.Rows(i), "ART_PN") * mod_Global.GetValue(grdStavke.Rows(i), "QUANTITY")
                    End If
                Next
            Else
                ' The grid's data table is handed to the bill before the recap call, whose results
                ' PN_IZNOS, POPUST and the PDV and PNP tables are read next.
                m_Bill.dtImput = m_dtDataSource
                m_Bill.RekapitulacijaPoreza_EDIT_MODE(False)
                dPN = m_Bill.PN_IZNOS

                dPopust = m_Bill.POPUST


                For i = 0 To m_Bill.PDV_DTable.Rows.Count - 1
                    ' Each PDV_iznos is rounded to 2 places, and the PDV_osnovica bases are summed
                    ' into dTotal.
                    dPDV += mod_Functions.RoundDecimal(mod_Global.GetValue(m_Bill.PDV_DTable.Rows(i), "PDV_iznos"), 2)
                    dTotal += mod_Global.GetValue(m_Bill.PDV_DTable.Rows(i), "PDV_osnovica")
                Next


                For i = 0 To m_Bill.PNP_DTable.Rows.Count - 1
                    dPNP += mod_Functions.RoundDecimal(mod_Global.GetValue(m_Bill.PNP_DTable.Rows(i), "PNP_iznos"), 2)
                Next
            End If


            dPDV = mod_Functions.RoundDecimal(dPDV, 2)
            dPNP = mod_Functions.RoundDecimal(dPNP, 2)
            dTotal = mod_Functions.RoundDecimal(dTotal, 2)

            ' Example: base 200, PDV 50, PNP 0, PN 10, PP_IZNOS 0 gives 260.
            dTotal = dTotal + dPDV + dPNP + dPN + mod_Functions.RoundDecimal(m_Bill.PP_IZNOS, 2)

            dPopust = mod_Functions.RoundDecimal(dPopust, 2)

            lbl_discount.Text = mod_Global.DoubleToString(dPopust)
            lblTotal.Text = mod_Global.DoubleToString(dTotal)
            lbl_Price_BezPopusta.Text = mod_Global.DoubleToString(dPopust + dTotal)
            lblPDV.Text = mod_Global.DoubleToString(dPDV)

            '' check bill type
            CheckBillType()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Also runs on the list form's ArticleChosed event. A dMPC of -1 means no price is supplied.
    ''' </summary>
    Public Sub AddArticle(iID As Integer,
                                  dCount As Double,
                                  Optional bCheckAskQuantity As Boolean = False,
                                  Optional dMPC As Double = -1) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Try
            Dim _ckClass As FIN_Artical

            ' With this local setting the article is loaded together with the retail warehouse ID.
            If mod_Global.G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT Then
                _ckClass = New FIN_Artical(iID, G_MP_SKLADISTE.ID)

            Else
                _ckClass = New FIN_Artical(iID)
            End If

            Dim dKolicina As Double = dCount

            ' A quantity is asked for only when the caller requests it and the article has
            ' ART_ASK_QUANTITY set.
            If bCheckAskQuantity Then
                If _ckClass.ART_ASK_QUANTITY Then
                    Dim dec = 2
                    Dim bIsEnable = False

                    ' Input uses 2 decimals, or 3 when the database setting asks for them.
                    If mod_Global.G_Postavke_DB.FIN_COUNT_THREE_DEC_PLACES Then
                        dec = 3
                    End If

                    '' check if vaga is on/active
                    If DRATATO.mod_Global.G_Postavke_LOCAL.PERIFERIJA_VAGA_TYPE <> DRATATO.mod_Global.G_PERIFERIJA_TYPE.NONE And DRATATO.mod_Global.G_Postavke_LOCAL.PERIFERIJA_VAGA_COM_PORT_NUM <> DRATATO.mod_Global.G_PERIFERIJA_TYPE.NONE Then bIsEnable = True


                    ' bIsEnable is True only when both the vaga type and its COM port number
                    ' differ from NONE.
                    Dim _frmHelp As New DRATATO.frm_HELP_NUMERIC_orig("Unesite željenu količinu!", 1, True, dec, bIsEnable)
                    With _frmHelp
                        If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                            dKolicina = .CHOSED_VALUE
                        Else
                            .Dispose()
                            ' Cancelling disposes the dialog and leaves without adding a row or
                            ' recalculating.
                            Exit Sub
                        End If
                        .Dispose()
                    End With

                End If
            End If


            ' Leaving the active cell ends any edit in progress before the new row is added.
            grdStavke.PerformAction(UltraGridAction.DeactivateCell)

            ' For -1 the row keeps the article's own price; otherwise True and dMPC are passed to
            ' SetRow.
            If dMPC = -1 Then
                SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, _ckClass, False, dKolicina, False, False, -1)

            Else
                SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, _ckClass, False, dKolicina, True, False, dMPC)

            End If


            ' After the new row is committed, the bill totals are recomputed so the labels include
            ' it.
            grdStavke.Rows.AddRowModifiedByUser = True
            grdStavke.UpdateData()
            Recalculate_Bill()
            txtSearch.Focus()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
