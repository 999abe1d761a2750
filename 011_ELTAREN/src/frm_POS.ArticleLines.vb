' Manages the article lines of a point-of-sale bill shown in grdStavke. AddArticle loads a chosen
' article, and SetRow fills a grid row from it and derives the discount, the net price and the
' line totals. Recalculate_Bill_VP adds the rows up into the form totals and labels: from the grid
' when BL_VERSION is 0, otherwise from the bill's tax recap tables. ClearData starts a new
' version-1 bill and empties m_dtDataSource. On its first call ClearData also creates that table
' and binds the grid to it through a view that hides DELETED rows, so rows can only be added after
' that. The methods share m_Bill, m_dtDataSource, m_COMPANY_RABAT, IsBussy and the dTotal, dPDV,
' dPN and dPNP fields.
Imports DRATATO
Imports DRATATO.Mod_Main


Imports System.Deployment.Application
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Math
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices

Partial Public Class frm_POS
    Inherits System.Windows.Forms.Form






    ''' <summary>
    ''' Marks the bill as BILL_VP and rebuilds the form totals. dTotal ends up as the rounded net
    ''' base plus PDV, PNP, deposit (PN) and the bill's PP_IZNOS, and the labels are refreshed from
    ''' these fields.
    ''' </summary>
    Sub Recalculate_Bill_VP()
        Try
            m_Bill.BILL_TYPE_ID = BillType.BILL_VP



            ' UpdateData commits pending cell edits to the data source, and moving focus to a
            ' label takes focus out of the grid, so the sums below see the latest values.
            grdStavke.UpdateData()
            lblTotal.Focus()

            dTotal = 0
            dPDV = 0
            dPN = 0
            dPNP = 0

            Dim x As Integer

            Dim dPopust As Double = 0
            ' Version 0 sums straight from the grid rows and skips any row whose DELETED cell is
            ' true.
            If m_Bill.BL_VERSION = 0 Then
                m_Bill.BL_IS_PP_MARZA = False
                For x = 0 To grdStavke.Rows.Count - 1
                    If Not GetValue(grdStavke.Rows(x), "DELETED") Then
                        dTotal = dTotal + GetValue(grdStavke.Rows(x), "TOTAL")

                        ' Margin-taxed rows add to the total but carry no PDV or PNP here; the
                        ' bill flag is cleared before this loop and set again here.
                        If GetValue(grdStavke.Rows(x), "HAVE_PP_MARZA") Then
                            m_Bill.BL_IS_PP_MARZA = True
                        Else
                            ' Tax per row is TOTAL × rate / 100; for example TOTAL 100 with PDV 25
                            ' adds 25. Amounts are not rounded per row, only once after the loop.
                            dPDV = dPDV + GetValue(grdStavke.Rows(x), "TOTAL") * GetValue(grdStavke.Rows(x), "PDV") / 100
                            dPNP = dPNP + GetValue(grdStavke.Rows(x), "TOTAL") * GetValue(grdStavke.Rows(x), "PNP") / 100
                        End If

                        ' Discount is quantity times the drop from MPC to MPC_RABAT; for example 3
                        ' × (10 − 9) adds 3.
                        dPopust = dPopust + GetValue(grdStavke.Rows(x), "QUANTITY") * (GetValue(grdStavke.Rows(x), "MPC") - GetValue(grdStavke.Rows(x), "MPC_RABAT"))
                        dPN = dPN + (GetValue(grdStavke.Rows(x), "ART_PN") * GetValue(grdStavke.Rows(x), "QUANTITY"))
                    End If
                Next
            Else

                ' Other versions hand the line table to the bill, which fills PDV_DTable and
                ' PNP_DTable. Each tax amount is rounded to cents before it is summed, so results
                ' can differ from the version 0 path by a cent.
                m_Bill.dtImput = m_dtDataSource

                m_Bill.RekapitulacijaPoreza_EDIT_MODE(False)

                dPN = m_Bill.PN_IZNOS

                dPopust = m_Bill.POPUST

                For x = 0 To m_Bill.PDV_DTable.Rows.Count - 1

                    dPDV = dPDV + RoundDecimal(GetValue(m_Bill.PDV_DTable.Rows(x), "PDV_iznos"), 2)

                    ' Only tax bases go into dTotal here; the taxes are added on top further down.
                    dTotal = dTotal + GetValue(m_Bill.PDV_DTable.Rows(x), "PDV_osnovica")

                Next

                For x = 0 To m_Bill.PNP_DTable.Rows.Count - 1
                    dPNP = dPNP + RoundDecimal(GetValue(m_Bill.PNP_DTable.Rows(x), "PNP_iznos"), 2)

                Next

            End If

            dPDV = RoundDecimal(dPDV, 2)
            dPNP = RoundDecimal(dPNP, 2)
            dTotal = RoundDecimal(dTotal, 2)

            ' Example: base 100, PDV 25, PNP 0, deposit 0.50 and PP 0 give a total of 125.50.
            dTotal = dTotal + dPDV + dPNP + dPN + RoundDecimal(m_Bill.PP_IZNOS, 2)

            dPopust = RoundDecimal(dPopust, 2)

            Me.dPopust = dPopust


            lbl_discount.Text = DoubleToString(dPopust)
            lblTotal.Text = DoubleToString(dTotal)
            ' The undiscounted price is rebuilt as discount plus final total.
            lbl_Price_BezPopusta.Text = DoubleToString(dPopust + dTotal)
            lblPDV.Text = DoubleToString(dPDV)
            lblPovratnaNaknada.Text = DoubleToString(dPN)
            CheckBillType()

        Catch ex As Exception
            ' On an exception the shared totals may be left reset or partially summed, because
            ' only a message is shown.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Runs when an article is chosen in the article list form. A dMPC of -1 means the article's
    ''' own MPC is used.
    ''' </summary>
    Sub AddArticle(iID As Integer, dCount As Double, Optional dMPC As Double = -1) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Try
            Dim oArticle As FIN_Artical

            ' With this setting the warehouse ID is passed to the article constructor; SetRow
            ' copies the article's ART_COUNT_ON_SKLADISTE into QUANTITY_SKL.
            If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT Then
                oArticle = New FIN_Artical(iID, G_MP_SKLADISTE.ID)
            Else
                oArticle = New FIN_Artical(iID)
            End If


            ' stvori novi row
            If dMPC = -1 Then
                SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, oArticle, False, dCount)

            Else
                ' When a price is given, IS_MPC is passed as True, so SetRow derives MPC_RABAT and
                ' PRICE from that MPC and the row's rabat.
                SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, oArticle, False, dCount, True, , dMPC)
            End If

            ' Moves to the new last row, marks it as user-modified and commits it before the bill
            ' totals are recalculated.
            grdStavke.PerformAction(UltraGridAction.LastRowInBand)

            grdStavke.Rows.AddRowModifiedByUser = True
            grdStavke.UpdateData()

            Recalculate_Bill()

            grdStavke.Focus()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills oRow from oArticle, when one is given, and then recomputes the derived cells. The
    ''' flags pick which value drives the others: IS_MPC_RABAT derives RABAT from MPC_RABAT, IS_MPC
    ''' derives MPC_RABAT and PRICE from MPC, and otherwise RABAT drives MPC_RABAT. IsBussy stays
    ''' True for the duration of the call.
    ''' </summary>
    Sub SetRow(oRow As UltraGridRow, oArticle As FIN_Artical, Optional IS_MPC_RABAT As Boolean = False, Optional dCount As Double = 1, Optional IS_MPC As Boolean = False, Optional bPakiranje As Boolean = False, Optional dMPC As Double = -1)
        Try
            IsBussy = True
            If oArticle IsNot Nothing Then

                If G_Postavke_DB.FIS_ACTIVE Then
                    ' For articles with packaging usage type code 2 or 3, the customer's usage
                    ' type code must be at least the article's. Customer verification is attempted
                    ' first if no customer OIB is set yet.
                    If oArticle.FISK_PACKAGING_USAGETYPECODE = 2 Or oArticle.FISK_PACKAGING_USAGETYPECODE = 3 Then

                        If m_Bill.BL_FIS_CUST_OIB = "" Then
                            Dim oApi_Fiz As New API_FIS
                            If Not oApi_Fiz.FIS_VERIFIKACIJA_BILL_CUSTOMER(m_Bill) Then
                            End If
                        End If

                        If m_Bill.BL_FIS_CUST_USAGETYPECODE < oArticle.FISK_PACKAGING_USAGETYPECODE Then
                            MessageBox.Show("Kupac nema zahtjevana prava za kupnju SZB-a!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' The Return leaves the Try and skips the reset after End Try, so
                            ' IsBussy is cleared here. The row is left unfilled.
                            IsBussy = False
                            Return


                        End If

                    End If

                End If
                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID

                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                oRow.Cells("ART_BAR_KOD").Value = oArticle.BAR_KOD
                oRow.Cells("PRICE").Value = oArticle.PRICE
                If dMPC = -1 Then
                    oRow.Cells("MPC").Value = oArticle.MPC
                Else
                    oRow.Cells("MPC").Value = dMPC
                End If
                oRow.Cells("QUANTITY").Value = dCount
                oRow.Cells("PAKIRANJE").Value = oArticle.ART_PAKIRANJE
                oRow.Cells("PAK_NUM").Value = dCount
                oRow.Cells("QUANTITY_SKL").Value = oArticle.ART_COUNT_ON_SKLADISTE
                ' With automatic rabat, the company discount is used; ClearData resets it to 0.
                If G_Postavke_DB.FIN_AUTO_RABAT Then
                    oRow.Cells("RABAT").Value = m_COMPANY_RABAT
                Else
                    oRow.Cells("RABAT").Value = 0
                End If
                oRow.Cells("PDV").Value = oArticle.TAX_value

                oRow.Cells("PNP").Value = oArticle.TAX_PNP_VALUE


                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID
                oRow.Cells("ART_PN").Value = oArticle.POVRATNA_NAKNADA
                oRow.Cells("IS_USLUGA").Value = oArticle.IS_USLUGA

                ' A blank article description falls back to the article name.
                If oArticle.OPIS.Trim = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If


                ' Asks for an extra description. Only a confirmed dialog replaces OPIS, with the
                ' text trimmed.
                If oArticle.ART_ASK_ADDITIONAL_DATA Then
                    Dim frmHelp = New frm_HELP_EditTxt_ORIG(oRow.Cells("OPIS").Value, True, "Unesite dodatni opis za artikal!", 500, False, True, True)
                    If frmHelp.ShowDialog = DialogResult.OK Then
                        oRow.Cells("OPIS").Value = frmHelp.CHOSED_VALUE.Trim
                    End If
                    frmHelp.Dispose()
                End If

                If oArticle.PP_IZNOS > 0 Then
                    oRow.Cells("HAVE_PP").Value = True
                End If

                ' Margin-taxed articles keep their purchase price, which the net price calculation
                ' below relies on.
                If oArticle.TAX_IS_PP_MARZA Then
                    oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value = oArticle.PRICE_NABAVA
                    oRow.Cells("HAVE_PP_MARZA").Value = True
                Else
                    oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value = 0
                    oRow.Cells("HAVE_PP_MARZA").Value = False
                End If


                ' MPC stays editable only for services, and only when the local setting allows it.
                ' IgnoreRowColActivation makes this cell setting take priority over row and column
                ' activation.
                If oArticle.IS_USLUGA And G_Postavke_LOCAL.MP_MPC_CHANGE_FOR_USLUGA Then
                    oRow.Cells("MPC").Activation = Activation.AllowEdit
                    oRow.Cells("MPC").IgnoreRowColActivation = True
                Else
                    oRow.Cells("MPC").Activation = Activation.Disabled
                    oRow.Cells("MPC").IgnoreRowColActivation = True

                End If


                ' The warranty note is appended after the description dialog, so it is added even
                ' to text the user typed.
                If oArticle.JAMSTVO > 0 Then
                    oRow.Cells("OPIS").Value = oRow.Cells("OPIS").Value + "  (jamstvo " + DoubleToString(oArticle.JAMSTVO) + " mj.)"
                End If

                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"

                ' Price levels 1 to 3 use MPC2, MPC3 or MPC4 as the discounted price, falling back
                ' to MPC when that price is 0. Any positive level forces the RABAT-from-price
                ' path; a level above 3 sets the flag but leaves MPC_RABAT untouched.
                If G_Postavke_DB.FIN_CIJENE_NIVO_INDEX > 0 Then
                    IS_MPC_RABAT = True
                    If G_Postavke_DB.FIN_CIJENE_NIVO_INDEX = 1 Then
                        If oArticle.MPC2 > 0 Then
                            oRow.Cells("MPC_RABAT").Value = oArticle.MPC2
                        Else
                            oRow.Cells("MPC_RABAT").Value = oArticle.MPC
                        End If
                    ElseIf G_Postavke_DB.FIN_CIJENE_NIVO_INDEX = 2 Then
                        If oArticle.MPC3 > 0 Then
                            oRow.Cells("MPC_RABAT").Value = oArticle.MPC3
                        Else
                            oRow.Cells("MPC_RABAT").Value = oArticle.MPC
                        End If
                    ElseIf G_Postavke_DB.FIN_CIJENE_NIVO_INDEX = 3 Then
                        If oArticle.MPC4 > 0 Then
                            oRow.Cells("MPC_RABAT").Value = oArticle.MPC4
                        Else
                            oRow.Cells("MPC_RABAT").Value = oArticle.MPC
                        End If
                    End If
                End If

                ' On a bill with a membership (MEM_ID > 0), a positive MPC4 overrides the price
                ' level choice above.
                If m_Bill.MEM_ID > 0 Then
                    If oArticle.MPC4 > 0 Then
                        IS_MPC_RABAT = True
                        oRow.Cells("MPC_RABAT").Value = oArticle.MPC4

                    End If
                End If
                If varConfig_FISKALIZACIJA.ARTIKAL_ADDED_SOUND Then
                    PlayArticalAddedAlarm()
                End If


            End If

            ' Blank cells get defaults so the arithmetic below works; this also runs when oArticle
            ' is Nothing and an existing row is only being recalculated.
            If oRow.Cells("PRICE").Text = "" Then
                oRow.Cells("PRICE").Value = 0
            End If

            If oRow.Cells("QUANTITY").Text = "" Then
                oRow.Cells("QUANTITY").Value = 1
            End If



            If oRow.Cells("RABAT").Text = "" Then
                oRow.Cells("RABAT").Value = 0
            End If
            If oRow.Cells("PAK_NUM").Text = "" Then


                oRow.Cells("PAK_NUM").Value = 1

            End If
            If oRow.Cells("MPC_RABAT").Text = "" Then
                oRow.Cells("MPC_RABAT").Value = 0
            End If
            ' Rounding failures are ignored and the values are left as they were.
            Try
                If G_Postavke_DB.FIN_COUNT_THREE_DEC_PLACES Then
                    oRow.Cells("QUANTITY").Value = RoundDecimal(oRow.Cells("QUANTITY").Value, 3)
                Else
                    oRow.Cells("QUANTITY").Value = RoundDecimal(oRow.Cells("QUANTITY").Value, 2)
                End If

                oRow.Cells("RABAT").Value = RoundDecimal(oRow.Cells("RABAT").Value, 2)
                oRow.Cells("MPC_RABAT").Value = RoundDecimal(oRow.Cells("MPC_RABAT").Value, 2)
            Catch ex2 As Exception

            End Try

            Dim iART_PN As Double = GetValue(oRow, "ART_PN")

            If IS_MPC_RABAT Then
                ' promijenjena je bruto cijena po komadu ( MPC ), sada treba promijeniti rabat

                If oRow.Cells("MPC").Value = 0 Then
                    oRow.Cells("RABAT").Value = 0
                    oRow.Cells("MPC_RABAT").Value = 0

                ElseIf oRow.Cells("MPC").Value < oRow.Cells("MPC_RABAT").Value Then
                    oRow.Cells("RABAT").Value = 0
                    oRow.Cells("MPC_RABAT").Value = oRow.Cells("MPC").Value
                Else
                    ' The deposit is kept out of the discount base. Example: MPC 10.50, MPC_RABAT
                    ' 9.50 and ART_PN 0.50 give 100 × (1 − 9 / 10) = 10.
                    oRow.Cells("RABAT").Value = RoundDecimal(100 * (1 - ((oRow.Cells("MPC_RABAT").Value - iART_PN) / (oRow.Cells("MPC").Value - iART_PN))), 2)
                End If

            ElseIf IS_MPC Then

                If oRow.Cells("MPC").Value = 0 Then
                    oRow.Cells("RABAT").Value = 0
                    oRow.Cells("MPC_RABAT").Value = 0
                    oRow.Cells("PRICE").Value = 0

                Else
                    ' Example: RABAT 10, MPC 10.50 and ART_PN 0.50 give 0.9 × 10 + 0.5 = 9.50.
                    oRow.Cells("MPC_RABAT").Value = RoundDecimal((1 - (oRow.Cells("RABAT").Value / 100)) * (oRow.Cells("MPC").Value - iART_PN) + iART_PN, 2)

                    ' Net price strips deposit and taxes from MPC. Example: MPC 125.50, ART_PN
                    ' 0.50, PDV 25 and PNP 0 give 125 × 100 / 125 = 100.
                    oRow.Cells("PRICE").Value = Math.Round(((oRow.Cells("MPC").Value - iART_PN) * 100) / (oRow.Cells("PDV").Value + oRow.Cells("PNP").Value + 100), 2)

                End If


            Else
                ' promijenjen je rabat

                If oRow.Cells("RABAT").Text = "" Then
                    ' Rabat is kept within 0 to 100 before it is applied.
                    oRow.Cells("RABAT").Value = 0
                ElseIf oRow.Cells("RABAT").Text > 100 Then
                    oRow.Cells("RABAT").Value = 100
                ElseIf oRow.Cells("RABAT").Text < 0 Then
                    oRow.Cells("RABAT").Value = 0
                End If
                oRow.Cells("MPC_RABAT").Value = RoundDecimal((1 - (oRow.Cells("RABAT").Value / 100)) * (oRow.Cells("MPC").Value - iART_PN) + iART_PN, 2)

            End If

            If bPakiranje Then
                ' In packaging mode the number of packages drives the quantity; otherwise the
                ' quantity drives it back. Example: quantity 5 with PAKIRANJE 2 gives PAK_NUM 2.5.
                oRow.Cells("QUANTITY").Value = oRow.Cells("PAK_NUM").Value * oRow.Cells("PAKIRANJE").Value
            End If
            oRow.Cells("PAK_NUM").Value = RoundDecimal(oRow.Cells("QUANTITY").Value / oRow.Cells("PAKIRANJE").Value, 2)
            ' A new row is numbered with the grid's row count, which already includes this row.
            If oRow.Cells("RED").Text = "" Then oRow.Cells("RED").Value = grdStavke.Rows.Count


            If oRow.Cells("HAVE_PP_MARZA").Value Then

                If oRow.Cells("MPC_RABAT").Value > oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value + GetValue(oRow, "ART_PN") Then

                    ' Margin-taxed line: the net price is the price less the VAT contained in the
                    ' margin over purchase cost, less deposit. Example: MPC_RABAT 150, cost 100,
                    ' ART_PN 0, PDV 25 gives a VAT of 50 × 25 / 125 = 10 and a net price of 140.
                    oRow.Cells("PRICE_RABAT").Value = oRow.Cells("MPC_RABAT").Value - ((oRow.Cells("MPC_RABAT").Value - oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value - GetValue(oRow, "ART_PN")) * oRow.Cells("PDV").Value) / (oRow.Cells("PDV").Value + 100)
                Else
                    ' When the selling price does not exceed cost plus deposit, there is no margin,
                    ' so the discounted price is used as it stands.
                    oRow.Cells("PRICE_RABAT").Value = oRow.Cells("MPC_RABAT").Value
                End If


            Else

                ' Non-margin rows discount the net price. Example: PRICE 100 with RABAT 10 gives
                ' 90.
                oRow.Cells("PRICE_RABAT").Value = oRow.Cells("PRICE").Value * (1 - (oRow.Cells("RABAT").Value / 100))
            End If

            ' TOTAL is the net line amount that Recalculate_Bill_VP adds taxes to, while TOTAL_MPC
            ' is the gross line amount after discount.
            oRow.Cells("TOTAL").Value = RoundDecimal(oRow.Cells("PRICE_RABAT").Value * oRow.Cells("QUANTITY").Value, 2)

            oRow.Cells("TOTAL_MPC").Value = oRow.Cells("MPC_RABAT").Value * oRow.Cells("QUANTITY").Value
            oRow.Cells("TOTAL_MPC").Value = RoundDecimal(oRow.Cells("TOTAL_MPC").Value, 2)


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        IsBussy = False

    End Sub


    ''' <summary>
    ''' Resets the form to a new, empty bill. BL_VERSION 1 makes Recalculate_Bill_VP use the bill's
    ''' tax recap path.
    ''' </summary>
    Sub ClearData()
        Try
            lblPDV.Text = "0,00"
            lblTotal.Text = "0,00"
            lbl_discount.Text = "0,00"
            lbl_Price_BezPopusta.Text = "0,00"
            lblPovratnaNaknada.Text = "0,00"


            m_COMPANY_RABAT = 0

            lblCompany.Text = ""
            lblContact.Text = ""
            lblMembershipCard.Text = ""

            m_Bill = New FIN_Bill
            m_Bill.BL_VERSION = 1
            m_Bill.BS_ID = G_Postavke_DB.BILL_VRSTA_ID

            ' The table is created and bound only once. The view's DELETED=FALSE filter hides rows
            ' marked deleted while they stay in the table; later calls only clear the rows.
            If m_dtDataSource Is Nothing Then
                m_dtDataSource = CreateAccount_DataSource()
                Dim dv As DataView = New DataView(m_dtDataSource)

                dv.RowFilter = "DELETED=FALSE"
                grdStavke.DataSource = dv

            End If
            m_dtDataSource.Rows.Clear()


            ' Payment type and its fiscal sign start from the fiscalisation settings.
            lblPaymentType.Text = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA
            m_Bill.PAYMENT_TYPE = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA
            m_Bill.PAYMENT_TYPE_ID = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_ID
            m_Bill.Fisk_fis_np = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_PTF
            m_Bill.PAYMENT_TYPE_FISKAL_SIGN = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_PTF


            ' The profit centre is set only when the local default is positive.
            If Not G_Postavke_LOCAL.FIN_MT_ID_DEFAULT <= 0 Then
                m_Bill.PROFITNI_CENTAR_ID = G_Postavke_LOCAL.FIN_MT_ID_DEFAULT
            End If


            ' Each new bill gets a fresh UUID and starts as an unfinished bill.
            m_Bill.Fisk_uuid = Guid.NewGuid().ToString
            m_Bill.BILL_TYPE_ID = BillType.nezavrsen_racun

            lbl_napomena.Text = ""

            EnterEditModeOnAddRow()

            grdStavke.UpdateData()
            ' The form totals are zeroed here and rebuilt on the next recalculation.
            dTotal = 0
            dPDV = 0
            dPN = 0

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub






End Class
