' Fills this bill form with a new bill built from an existing bill, a seller order or a membership
' card. Each entry point calls ClearControls, SetMode(3, Nothing) and clears m_dtDataSource, then
' copies header fields into m_Bill and the labels, then builds item rows in m_dtDataSource. The
' bill and seller-order paths rebuild each row from the source data and the article's current
' FIN_Artical values, then call Recalculate_Bill and grdStavke.UpdateData. SetRecept_NacinPlacanja
' switches the payment to a split payment when a seller order carries a recipe. Every error is
' shown with SHOW_EXCEPTION_MESSAGE and not rethrown.
Imports System.Linq
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports Newtonsoft.Json
Imports DRATATO

Partial Public Class frm_FIN_Bill_MP
    Inherits System.Windows.Forms.Form

    Public Sub DuplicateBill(oBill As FIN_Bill)
        Try
            ClearControls()
            SetMode(3, Nothing)
            m_dtDataSource.Rows.Clear()

            ' The copy gets today's dates instead of the source bill's. The due date is today plus
            ' FIN_BILL_VALUTA days, so a setting of 15 gives a due date 15 days from now.
            Me.dtDateDocument.Value = Now
            Me.dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
            Me.dtDateDelivered.Value = Now

            Me.m_Bill.COMPANY_ID = oBill.COMPANY_ID
            Me.m_Bill.CONTACT_ID = oBill.CONTACT_ID
            Me.m_Bill.OFFER_ID = oBill.OFFER_ID
            Me.m_Bill.OFFER_LABEL = oBill.OFFER_LABEL
            Me.m_Bill.PAYMENT_TYPE_ID = oBill.PAYMENT_TYPE_ID
            Me.m_Bill.PAYMENT_TYPE = oBill.PAYMENT_TYPE
            Me.m_Bill.SO_ID = oBill.SO_ID
            m_Bill.PP_OSNOVICA = oBill.PP_OSNOVICA
            m_Bill.PP_PERCENTAGE = oBill.PP_PERCENTAGE
            m_Bill.PP_IZNOS = oBill.PP_IZNOS
            Me.lblCompany.Text = oBill.COMPANY_NAME
            Me.lblContact.Text = oBill.CONTACT_NAME
            ' JIR and protective code are blanked, so the copy does not show the source bill's
            ' fiscal identifiers.
            Me.lblJIR.Text = ""
            Me.lblZastitniKod.Text = ""
            Me.txtDescription.Text = oBill.DESCRIPTION
            Me.lblPaymentType.Text = oBill.PAYMENT_TYPE
            m_Bill.PAYMENT_TYPE_FISKAL_SIGN = oBill.PAYMENT_TYPE_FISKAL_SIGN

            ' Up to three split-payment slots, with their IDs, names and amounts, are copied as
            ' they stand on the source bill.
            m_Bill.BL_NP1_ID = oBill.BL_NP1_ID
            m_Bill.BL_NP2_ID = oBill.BL_NP2_ID
            m_Bill.BL_NP3_ID = oBill.BL_NP3_ID
            m_Bill.BL_TOTAL1 = oBill.BL_TOTAL1
            m_Bill.BL_TOTAL2 = oBill.BL_TOTAL2
            m_Bill.BL_TOTAL3 = oBill.BL_TOTAL3
            m_Bill.BL_NP1_NAZIV = oBill.BL_NP1_NAZIV
            m_Bill.BL_NP2_NAZIV = oBill.BL_NP2_NAZIV
            m_Bill.BL_NP3_NAZIV = oBill.BL_NP3_NAZIV

            lblPDV.Text = 0
            lblTotal.Text = 0

            For i = 0 To oBill.dtArticals.Rows.Count - 1
                ' A failing row only shows a message and the loop goes on. Rows.Add comes after
                ' the columns are filled, so a row that fails midway is not added.
                Try
                    Dim ART_ID As Integer = oBill.dtArticals.Rows(i).Item("BA_ART_ID")
                    Dim oArt As FIN_Artical
                    If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT Then
                        ' When warehouse stock display is on, the article is built with the bill's
                        ' SKLADISTE_ID as well, and its ART_COUNT_ON_SKLADISTE fills QUANTITY_SKL.
                        oArt = New FIN_Artical(ART_ID, m_Bill.SKLADISTE_ID)
                    Else
                        oArt = New FIN_Artical(ART_ID)
                    End If

                    Dim dtRow As DataRow = m_dtDataSource.NewRow()
                    If oArt.IS_USLUGA Then
                        dtRow("IS_USLUGA") = True
                    Else
                        dtRow("IS_USLUGA") = False
                    End If
                    dtRow("QUANTITY_SKL") = oArt.ART_COUNT_ON_SKLADISTE
                    ' Every copied row gets ID 0, so no row keeps the source item's ID.
                    dtRow("ID") = 0
                    dtRow("NAZIV") = oBill.dtArticals.Rows(i).Item("ART_NAZIV")
                    dtRow("OPIS") = oBill.dtArticals.Rows(i).Item("BA_ART_OPIS")
                    dtRow("ARTIKAL_ID") = ART_ID
                    dtRow("CODE") = oBill.dtArticals.Rows(i).Item("ART_SIFRA")
                    dtRow("QUANTITY") = oBill.dtArticals.Rows(i).Item("BA_COUNT")
                    dtRow("RABAT") = oBill.dtArticals.Rows(i).Item("BA_DISCOUNT")
                    dtRow("JED_MJERE") = oBill.dtArticals.Rows(i).Item("BA_MJERA")
                    Dim fMPC As Double = GetValue(oBill.dtArticals.Rows(i), "BA_MPC")
                    dtRow("ART_BAR_KOD") = GetValue(oBill.dtArticals.Rows(i), "ART_BAR_KOD")
                    ' Only a service with a positive stored MPC keeps the source bill's prices.
                    ' Goods, and services with zero MPC, are repriced from the article's current
                    ' PRICE and MPC.
                    If oArt.IS_USLUGA And fMPC > 0 Then
                        dtRow("PRICE") = GetValue(oBill.dtArticals.Rows(i), "BA_PRICE")
                        dtRow("MPC") = fMPC
                        dtRow("MPC_RABAT") = GetValue(oBill.dtArticals.Rows(i), "BA_MPC_WITH_DISCOUNT")
                        dtRow("PRICE_RABAT") = GetValue(oBill.dtArticals.Rows(i), "BA_PRICE") - GetValue(oBill.dtArticals.Rows(i), "BA_PRICE") * GetValue(oBill.dtArticals.Rows(i), "BA_DISCOUNT") / 100
                    Else
                        dtRow("PRICE") = oArt.PRICE
                        dtRow("MPC") = oArt.MPC
                        ' The discount applies only to the retail price less the return fee, and
                        ' the fee is added back in full. For MPC 10.00, fee 0.10 and RABAT 10: 0.9
                        ' × 9.90 + 0.10 = 9.01.
                        dtRow("MPC_RABAT") = System.Math.Round((1 - dtRow("RABAT") / 100) * (dtRow("MPC") - oArt.POVRATNA_NAKNADA) + oArt.POVRATNA_NAKNADA, 2, MidpointRounding.AwayFromZero)
                        ' For PRICE 8.00 and RABAT 10 this gives 7.20, and with QUANTITY 3 the
                        ' TOTAL below is 21.60.
                        dtRow("PRICE_RABAT") = dtRow("PRICE") - (dtRow("PRICE") * dtRow("RABAT") / 100)
                    End If
                    If oArt.PP_IZNOS > 0 Then dtRow.Item("HAVE_PP") = True
                    If oArt.TAX_IS_PP_MARZA = True Then
                        dtRow("PP_MARZA_NABAVNA_CIJENA") = oArt.PRICE_NABAVA
                        dtRow("HAVE_PP_MARZA") = True
                    Else
                        dtRow("PP_MARZA_NABAVNA_CIJENA") = 0
                        dtRow("HAVE_PP_MARZA") = False
                    End If
                    ' The return fee here comes from the source row's BA_PN, not from the current
                    ' article.
                    dtRow("ART_PN") = GetValue(oBill.dtArticals.Rows(i), "BA_PN")

                    dtRow("TOTAL") = RoundDecimal(dtRow("PRICE_RABAT") * dtRow("QUANTITY"), 2)

                    dtRow("PDV") = oArt.TAX_value
                    dtRow("PNP") = oArt.TAX_PNP_VALUE
                    dtRow("PDV_ID") = oArt.TAXES_ID
                    dtRow("DESCRIPTION_ADDITIONAL") = GetValue(oBill.dtArticals.Rows(i), "BA_ART_OPIS2")


                    dtRow("TOTAL_MPC") = dtRow("MPC_RABAT") * dtRow("QUANTITY")
                    ' Math.Round defaults to rounding half to even, so the value is nudged away
                    ' from zero first. 2.125 becomes 2.1251 and then 2.13 instead of 2.12, and
                    ' -2.125 becomes -2.13. A zero total takes the second branch and still rounds
                    ' to 0.
                    If dtRow("TOTAL_MPC") > 0 Then
                        dtRow("TOTAL_MPC") = System.Math.Round(dtRow("TOTAL_MPC") + 0.0001, 2)
                    Else
                        dtRow("TOTAL_MPC") = System.Math.Round(dtRow("TOTAL_MPC") - 0.0001, 2)
                    End If


                    dtRow("DELETED") = False
                    dtRow("DELETE") = "BRIŠI"

                    dtRow("IS_USLUGA") = oArt.IS_USLUGA

                    dtRow("DELETED") = False
                    dtRow("DELETE") = "BRIŠI"
                    m_dtDataSource.Rows.Add(dtRow)
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next
            ' Totals are recomputed once after all rows are added. UpdateData then commits
            ' pending grid edits.
            Recalculate_Bill()
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub SetRecept_NacinPlacanja(iRcpt_id As Integer)
        Try
            Dim oRecept As FIN_Recept = New FIN_Recept(iRcpt_id)

            ' A recipe turns the bill into a split payment. The first slot is the HZZO share,
            ' equal to the basic plus supplementary recipe amounts, so 40 + 10 gives BL_TOTAL1 50.
            m_Bill.PAYMENT_TYPE_ID = G_Postavke_DB.RCPT_NP_VISE_ID
            lblPaymentType.Text = G_Postavke_DB.RCPT_NP_VISE

            m_Bill.BL_NP1_ID = G_Postavke_DB.RCPT_NP_HZZO_ID
            m_Bill.BL_NP1_NAZIV = G_Postavke_DB.RCPT_NP_HZZO
            m_Bill.BL_TOTAL1 = oRecept.IZNOS_OSNOVNO + oRecept.IZNOS_DOPUNSKO

            ' The label styling and the description text are changed only when m_mode is 3.
            ' SetNacinePlacanja below runs in any mode.
            If m_mode = 3 Then
                ' The payment label is shown as a link when the multi-payment option opens for
                ' this payment type, and as a plain value otherwise.
                If GetPayment_OpenMultiPaymentOption_ByID(m_Bill.PAYMENT_TYPE_ID) Then
                    SET_GUI_LABEL_LINK(lblPaymentType, False)
                Else
                    SET_GUI_LABEL_VALUE(lblPaymentType, False)
                End If

                Me.txtDescription.Text = Me.txtDescription.Text & vbCrLf & "Iznos recepta: " & DoubleToString(oRecept.IZNOS_TOTAL) & vbCrLf & _
                                        "Iznos sudjelovanja: " & DoubleToString(oRecept.IZNOS_OSIURANE_OSOBE)
                ' Trim removes the leading line break that the append leaves when the description
                ' was empty.
                Me.txtDescription.Text = Me.txtDescription.Text.Trim()
            End If
            SetNacinePlacanja()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub LoadSellerOrderArticles(oSellerOrder As FIN_SellerOrder)
        Try
            ClearControls()
            SetMode(3, Nothing)
            m_dtDataSource.Rows.Clear()

            Me.m_Bill.COMPANY_ID = oSellerOrder.COMPANY_ID
            Me.m_Bill.CONTACT_ID = oSellerOrder.CONTACT_ID
            Me.m_Bill.OFFER_ID = oSellerOrder.OFFER_ID
            Me.m_Bill.OFFER_LABEL = oSellerOrder.OFFER_LABEL
            Me.m_Bill.SO_ID = oSellerOrder.ID
            Me.m_Bill.SO_LABEL = oSellerOrder.SO_LABELA

            Me.lblCompany.Text = oSellerOrder.COMPANY_NAME
            Me.lblContact.Text = oSellerOrder.CONTACT_NAME
            Me.lblServisniNalog.Text = m_Bill.SERVICE_NALOG_LABEL
            Me.lblPonuda.Text = m_Bill.OFFER_LABEL
            Me.lblSellerOrder.Text = m_Bill.SO_LABEL

            Dim iOdgodaPlacanja As Integer
            ' The payment delay comes from the head company when there is one, and from the
            ' company itself otherwise. Without a company, iOdgodaPlacanja stays 0.
            If m_Bill.COMPANY_ID > 0 Then
                Dim oComp As BASE_Company = New BASE_Company(m_Bill.COMPANY_ID, "")
                If oComp.HEAD_COMPANY_ID > 0 Then
                    iOdgodaPlacanja = oComp.HeadCompany_ODGODA_PLACANJA
                Else
                    iOdgodaPlacanja = oComp.ODGODA_PLACANJA
                End If
            End If

            ' With a delay, the due date is the delivered date plus that many days, so a 30-day
            ' delay gives a due date 30 days after delivery. Otherwise all three dates are reset
            ' to today and the default FIN_BILL_VALUTA.
            If m_Bill.COMPANY_ID > 0 And iOdgodaPlacanja > 0 Then
                Dim dtOdgoda As DateTime = CDate(dtDateDelivered.Value)
                dtOdgoda = dtOdgoda.AddDays(iOdgodaPlacanja)
                dtDateValuta.Value = dtOdgoda
            Else
                Me.dtDateDocument.Value = Now
                Me.dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
                Me.dtDateDelivered.Value = Now
            End If


            If G_Postavke_LOCAL.FIN_COPPY_OFFER_DESC_TO_BILL Then
                Me.txtDescription.Text = oSellerOrder.DESCRIPTION
            End If

            ' SetRecept_NacinPlacanja runs after the description copy, so its recipe lines are
            ' appended to the seller order's description.
            If oSellerOrder.RECEPT_ID > 0 Then
                SetRecept_NacinPlacanja(oSellerOrder.RECEPT_ID)
            End If

            cmbPoslProc.Value = oSellerOrder.SO_FISK2_PROCES
            txtPartnerNarudzbaBroj.Text = oSellerOrder.SO_PARTNER_NARUDZBA_BR

            lblPDV.Text = 0
            lblTotal.Text = 0

            ' As in DuplicateBill, a row that fails midway is not added, and the loop goes on to
            ' the next row.
            For i = 0 To oSellerOrder.dtArticals.Rows.Count - 1
                Try
                    Dim ART_ID As Integer = oSellerOrder.dtArticals.Rows(i).Item("SOA_ART_ID")
                    ' Unlike DuplicateBill, the article is always built without a warehouse, and
                    ' QUANTITY_SKL is not set.
                    Dim oArt As FIN_Artical = New FIN_Artical(ART_ID)

                    Dim dtRow As DataRow = m_dtDataSource.NewRow()
                    dtRow("ID") = 0
                    dtRow("NAZIV") = oSellerOrder.dtArticals.Rows(i).Item("ART_NAZIV")
                    dtRow("OPIS") = SetDateFormatIfExists(Convert.ToString(oSellerOrder.dtArticals.Rows(i).Item("SOA_ART_OPIS")), Now)
                    dtRow("ARTIKAL_ID") = oSellerOrder.dtArticals.Rows(i).Item("SOA_ART_ID")
                    dtRow("CODE") = oSellerOrder.dtArticals.Rows(i).Item("ART_SIFRA")
                    dtRow("ART_BAR_KOD") = oSellerOrder.dtArticals.Rows(i).Item("ART_BAR_KOD")
                    dtRow("QUANTITY") = oSellerOrder.dtArticals.Rows(i).Item("SOA_COUNT")
                    dtRow("RABAT") = oSellerOrder.dtArticals.Rows(i).Item("SOA_DISCOUNT")
                    dtRow("JED_MJERE") = oSellerOrder.dtArticals.Rows(i).Item("SOA_MJERA")
                    dtRow("PAKIRANJE") = oArt.ART_PAKIRANJE
                    ' PAK_NUM is the number of packages. For QUANTITY 12 and PAKIRANJE 6 it is 2.
                    dtRow("PAK_NUM") = dtRow("QUANTITY") / dtRow("PAKIRANJE")

                    Dim fMPC As Double = GetValue(oSellerOrder.dtArticals.Rows(i), "SOA_MPC")
                    ' Services keep the seller order's price and its MPC values rounded to 2
                    ' decimals. Goods take the article's current PRICE and MPC.
                    If oArt.IS_USLUGA Then
                        dtRow("PRICE") = oSellerOrder.dtArticals.Rows(i).Item("SOA_PRICE")
                        dtRow("MPC") = System.Math.Round(GetValue(oSellerOrder.dtArticals.Rows(i), "SOA_MPC"), 2)
                        dtRow("MPC_RABAT") = System.Math.Round(GetValue(oSellerOrder.dtArticals.Rows(i), "SOA_MPC_RABAT"), 2)
                        dtRow("IS_USLUGA") = True
                    Else
                        dtRow("PRICE") = oArt.PRICE
                        dtRow("MPC") = oArt.MPC
                        ' The stored discounted MPC is kept only when the stored MPC exactly
                        ' equals the current one. Otherwise it is recomputed, so MPC 12.00 with a
                        ' 25 discount gives 9.00.
                        If fMPC = oArt.MPC Then
                            dtRow("MPC_RABAT") = GetValue(oSellerOrder.dtArticals.Rows(i), "SOA_MPC_RABAT")
                        Else
                            dtRow("MPC_RABAT") = dtRow("MPC") * (1 - GetValue(oSellerOrder.dtArticals.Rows(i), "SOA_DISCOUNT") / 100)
                        End If
                        dtRow("IS_USLUGA") = False
                    End If
                    If oArt.PP_IZNOS > 0 Then dtRow.Item("HAVE_PP") = True
                    If oArt.TAX_IS_PP_MARZA = True Then
                        dtRow("PP_MARZA_NABAVNA_CIJENA") = oArt.PRICE_NABAVA
                        dtRow("HAVE_PP_MARZA") = True
                    Else
                        dtRow("PP_MARZA_NABAVNA_CIJENA") = 0
                        dtRow("HAVE_PP_MARZA") = False
                    End If
                    ' Here the return fee comes from the current article, not from the seller
                    ' order row.
                    dtRow("ART_PN") = oArt.POVRATNA_NAKNADA
                    dtRow("DELETED") = False
                    dtRow("DELETE") = "BRIŠI"
                    dtRow("PRICE_RABAT") = dtRow("PRICE") - dtRow("PRICE") * GetValue(oSellerOrder.dtArticals.Rows(i), "SOA_DISCOUNT") / 100

                    ' The count is read from the source row again. It matches QUANTITY, which was
                    ' copied from the same column.
                    dtRow("TOTAL") = RoundDecimal(dtRow("PRICE_RABAT") * GetValue(oSellerOrder.dtArticals.Rows(i), "SOA_COUNT"), 2)
                    dtRow("PDV") = oArt.TAX_value
                    dtRow("PNP") = oArt.TAX_PNP_VALUE
                    dtRow("PDV_ID") = oArt.TAXES_ID
                    dtRow("DESCRIPTION_ADDITIONAL") = GetValue(oSellerOrder.dtArticals.Rows(i), "SOA_ART_OPIS2")
                    dtRow("TOTAL_MPC") = RoundDecimal(dtRow("MPC_RABAT") * dtRow("QUANTITY"), 2)
                    m_dtDataSource.Rows.Add(dtRow)

                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            ' Unbilled advances for the seller order, offer, reservation and service order are
            ' loaded onto m_Bill before Recalculate_Bill runs.
            m_Bill.dtAVANSI = GetUnfacturedAvansi(m_Bill.SO_ID, m_Bill.OFFER_ID, m_Bill.REZERVACIJA_ID, m_Bill.SERVICE_NALOG_ID)

            Recalculate_Bill()
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub LoadClanskaIskaznica(oClanskIskaznica As MEM_MembershipCard)
        Try
            ClearControls()
            SetMode(3, Nothing)
            m_dtDataSource.Rows.Clear()
            Me.dtDateDocument.Value = Now
            Me.dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
            Me.dtDateDelivered.Value = Now

            Me.m_Bill.CONTACT_ID = oClanskIskaznica.CONTACT_ID
            Me.m_Bill.MEM_ID = oClanskIskaznica.ID
            Me.m_Bill.MEM_IDENTIFICATION = oClanskIskaznica.IDENTIFICATION

            Me.lblContact.Text = oClanskIskaznica.ContactName
            lblPDV.Text = 0
            lblTotal.Text = 0

            ' The membership type's article, if it has one, is added as the single item with
            ' quantity 1. Otherwise the bill is left with no items.
            Dim oTip As MEM_ClanarinaTip = GetMembershipTypeByID_ID(oClanskIskaznica.TYPE_ID)
            If oTip.ARTIKL_ID > 0 Then
                AddArticle(oTip.ARTIKL_ID, 1, -1)
            End If
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
