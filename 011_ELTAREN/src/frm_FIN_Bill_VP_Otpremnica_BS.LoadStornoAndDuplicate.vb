' Fills the bill form from a FIN_Bill in three ways: LoadData shows an existing bill, StornBill
' builds a reversal of one, and DuplicateBill builds a fresh copy of one. Each path clears the
' controls and sets a mode. It then copies header fields from the source bill into m_Bill and the
' labels. Next it turns every row of the source's dtArticals into a row of m_dtDataSource, the
' table bound to grdStavke. It ends with Recalculate_Bill and grdStavke.UpdateData so the form's
' totals follow the rows. Each article row has its own Try, so a bad row shows an error and the
' loop goes on with the next one.
Imports DRATATO.Mod_Main
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.mod_Global
Imports DRATATO.frm_PopUp_Select_ARTIKAL

Partial Public Class frm_FIN_Bill_VP_Otpremnica_BS
    Inherits Form
#Region "LoadData"

    ''' <summary>
    ''' Builds a new data table on every call and binds it to the grid before clearing, so no rows
    ''' from an earlier bill remain. This path uses mode 2, while the storno and duplicate paths use
    ''' mode 3.
    ''' </summary>
    Public Sub LoadData(ByVal myOffer As FIN_Bill)
        Try
            m_dtDataSource = CreateAccount_DataSource()
            grdStavke.DataSource = m_dtDataSource
            ClearControls()
            SetMode(2)
            m_dtDataSource.Rows.Clear()

            ' From here on m_Bill is the object passed in, and every later read in this class goes
            ' through it.
            m_Bill = myOffer
            Me.Text = "ID: " & m_Bill.ID.ToString

            ' Only bill specification 19 takes its title from the specification's own print text.
            ' Every other specification gets the fixed delivery-invoice title.
            If m_Bill.BS_ID = 19 Then
                lblTitle.Text = m_Bill.BS_ISPIS & " broj:" & m_Bill.BROJRACUNA
            Else
                lblTitle.Text = "Račun-otpremnica broj:" & m_Bill.BROJRACUNA
            End If
            lblBROJ_RACUNA.Text = m_Bill.BROJRACUNA
            lblSellerOrder.Text = m_Bill.SO_LABEL
            lblPonuda.Text = m_Bill.OFFER_LABEL
            lblUserFactured.Text = m_Bill.USER_FACTURED

            lblSkladiste.Text = m_Bill.SKLADISTE
            lblRezervacija.Text = m_Bill.REZERVACIJA
            dtDateDocument.Value = m_Bill.DATE_DOCUMENT
            dtDateValuta.Value = m_Bill.DATE_VALUTA
            dtDateDelivered.Value = m_Bill.DATE_DELIVERED
            lblProfitniCentar.Text = m_Bill.PROFITNI_CENTAR
            lblServisniNalog.Text = m_Bill.SERVICE_NALOG_LABEL
            lblCompany.Text = m_Bill.COMPANY_NAME
            lblContact.Text = m_Bill.CONTACT_NAME

            txtDescription.Text = m_Bill.DESCRIPTION
            txtParagon.Text = m_Bill.Fisk_fis_paragon_broj
            ' These zeros stay on screen when dtArticals is Nothing, because the loop,
            ' Recalculate_Bill and SetBillLabel below run only inside the If.
            lblPDV.Text = "0"
            lblTotal.Text = "0"
            lblPaymentType.Text = m_Bill.PAYMENT_TYPE
            lblPonuda.Text = m_Bill.OFFER_LABEL
            lblJIR.Text = m_Bill.Fisk_fis_jir

            lblBL_FISK2_ID.Text = m_Bill.BL_FISK2_ID.ToString
            lblBL_FISK2_STATUS.Text = m_Bill.BL_FISK2_STATUS

            txtPartnerNarudzbaBroj.Text = m_Bill.BL_PARTNER_NARUDZBA_BR
            txtGLN.Text = m_Bill.BL_GLN
            txtUGOVOR.Text = m_Bill.BL_UGOVOR
            txtPROJEKT.Text = m_Bill.BL_PROJEKT

            txtOtpremnica.Text = m_Bill.BL_OTPREMNICA

            lblZastitniKod.Text = m_Bill.Fisk_zastitni_kod
            lblBilSpec.Text = m_Bill.BS_ISPIS
            lblProfitniCentar.Text = m_Bill.PROFITNI_CENTAR
            cmbPoslProc.Value = m_Bill.BL_FISK2_PROCES
            ' The exception label first follows the bill's flag. A non-empty tax authority request
            ' ID then replaces its text and forces it visible, whatever the flag says.
            lblBL_FISK2_IS_EXEPTION.Visible = m_Bill.BL_FISK2_IS_EXEPTION

            If m_Bill.BL_FISK2_ID_POREZNA_EVID_DOC <> "" Then
                lblBL_FISK2_IS_EXEPTION.Text = "Poslan na eizvještavanje! ID zahtjeva Porezne uprave: " & m_Bill.BL_FISK2_ID_POREZNA_EVID_DOC
                lblBL_FISK2_IS_EXEPTION.Visible = True
            End If
            Dim myRow As DataRow
            Dim i As Integer


            ' With no article table, the grid stays empty and the status label is not refreshed.
            If Not m_Bill.dtArticals Is Nothing Then


                For i = 0 To m_Bill.dtArticals.Rows.Count - 1
                    Try
                        ' Rows.Add with no arguments appends an empty row at once. If any
                        ' assignment below throws, the partly filled row stays in the grid after
                        ' the error is shown.
                        myRow = m_dtDataSource.Rows.Add

                        ' The stored line ID BA_ID is kept here, whereas the storno and duplicate
                        ' paths write 0.
                        myRow("ID") = m_Bill.dtArticals.Rows(i)("BA_ID")
                        myRow("NAZIV") = m_Bill.dtArticals.Rows(i)("ART_NAZIV")
                        myRow("ART_BAR_KOD") = GetValue(m_Bill.dtArticals.Rows(i), "ART_BAR_KOD")
                        myRow("OPIS") = m_Bill.dtArticals.Rows(i)("BA_ART_OPIS")
                        myRow("ARTIKAL_ID") = m_Bill.dtArticals.Rows(i)("BA_ART_ID")
                        myRow("CODE") = m_Bill.dtArticals.Rows(i)("ART_SIFRA")
                        myRow("QUANTITY") = m_Bill.dtArticals.Rows(i)("BA_COUNT")
                        myRow("RABAT") = m_Bill.dtArticals.Rows(i)("BA_DISCOUNT")
                        myRow("JED_MJERE") = m_Bill.dtArticals.Rows(i)("BA_MJERA")
                        myRow("PRICE") = GetValue(m_Bill.dtArticals.Rows(i), "BA_PRICE")
                        myRow("ART_PN") = GetValue(m_Bill.dtArticals.Rows(i), "BA_PN")
                        myRow("PAKIRANJE") = GetValue(m_Bill.dtArticals.Rows(i), "ART_PAKIRANJE")
                        ' Number of packages is quantity divided by pack size, for example 12 / 4
                        ' = 3.
                        myRow("PAK_NUM") = myRow("QUANTITY") / myRow("PAKIRANJE")
                        ' Discounted unit price is price minus the discount percent of price, for
                        ' example 200 - (200 * 15) / 100 = 170.
                        myRow("PRICE_RABAT") = GetValue(m_Bill.dtArticals.Rows(i), "BA_PRICE") - (GetValue(m_Bill.dtArticals.Rows(i), "BA_PRICE") * GetValue(m_Bill.dtArticals.Rows(i), "BA_DISCOUNT")) / 100
                        ' The line total is taken as stored in BA_STAVKA_VP, not recomputed from
                        ' price and quantity as DuplicateBill does.
                        myRow("TOTAL") = GetValue(m_Bill.dtArticals.Rows(i), "BA_STAVKA_VP")
                        myRow("PDV") = GetValue(m_Bill.dtArticals.Rows(i), "TAX_VALUE")
                        myRow("PDV_ID") = GetValue(m_Bill.dtArticals.Rows(i), "BA_TAX_ID")

                        myRow("DESCRIPTION_ADDITIONAL") = GetValue(m_Bill.dtArticals.Rows(i), "BA_ART_OPIS2")
                        myRow("IS_USLUGA") = GetValue(m_Bill.dtArticals.Rows(i), "ART_IS_USLUGA")

                        myRow("DELETED") = False
                        myRow("DELETE") = "BRIŠI"
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try

                Next
                ' Runs once after all rows are in, so the bill totals are computed over the
                ' complete line set.
                Recalculate_Bill()
                grdStavke.UpdateData()
                SetBillLabel()

            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks in priority order. A bill that another bill has reversed shows that first, then a
    ''' bill that is itself a reversal, then a fully paid bill (open amount 0). Otherwise the label
    ''' is blank. A reversed bill with zero open amount therefore still shows the reversal text. Any
    ''' exception is silently ignored.
    ''' </summary>
    Public Sub SetBillLabel()
        Try


            If m_Bill.BILLL_ID_STORNED_BY > 0 Then
                lbl_RACUN_INFO.Text = "STORNIRAN RAČUNOM BR. " & m_Bill.BILL_STORNED_BY_BROJ
                lbl_RACUN_INFO.Appearance.ForeColor = Color.Red
            ElseIf m_Bill.BILLL_ID_STORNED > 0 Then
                lbl_RACUN_INFO.Text = "STORNO RAČUNA BR. " & m_Bill.BILL_STORN_BILL_BROJ
                lbl_RACUN_INFO.Appearance.ForeColor = Color.Red
            ElseIf m_Bill.BILL_OTVORENO = 0 Then
                lbl_RACUN_INFO.Text = "PLAĆENO"
                lbl_RACUN_INFO.Appearance.ForeColor = Color.Green
            Else
                lbl_RACUN_INFO.Text = ""
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Writes into the existing m_Bill rather than replacing it, so m_Bill must already be set.
    ''' Dates are reset to now, and the due date is now plus FIN_BILL_VALUTA days from the database
    ''' settings.
    ''' </summary>
    Public Sub StornBill(ByVal oBill As FIN_Bill)
        Try
            ClearControls()
            SetMode(3)
            m_dtDataSource.Rows.Clear()
            dtDateDocument.Value = Now
            dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
            dtDateDelivered.Value = Now
            '-------------------------------- OVO JE KLJUČ ZA STORNO
            m_Bill.BS_ID = oBill.BS_ID
            m_Bill.BS_ISPIS = oBill.BS_ISPIS
            lblBilSpec.Text = oBill.BS_ISPIS

            m_Bill.COMPANY_ID = oBill.COMPANY_ID
            m_Bill.CONTACT_ID = oBill.CONTACT_ID
            m_Bill.OFFER_ID = oBill.OFFER_ID
            m_Bill.OFFER_LABEL = oBill.OFFER_LABEL
            m_Bill.PAYMENT_TYPE_ID = oBill.PAYMENT_TYPE_ID

            m_Bill.REZERVACIJA_ID = oBill.REZERVACIJA_ID
            m_Bill.BL_NP1_ID = oBill.BL_NP1_ID
            m_Bill.BL_NP2_ID = oBill.BL_NP2_ID
            m_Bill.BL_NP3_ID = oBill.BL_NP3_ID


            ' Payment totals are negated so the reversal mirrors the original, for example 150
            ' becomes -150.
            m_Bill.BL_TOTAL1 = -oBill.BL_TOTAL1
            m_Bill.BL_TOTAL2 = -oBill.BL_TOTAL2
            m_Bill.BL_TOTAL3 = -oBill.BL_TOTAL3


            ' Links the new bill to the original's ID. Once saved and reloaded, SetBillLabel uses
            ' this value being above 0 to show the storno text.
            m_Bill.BILLL_ID_STORNED = oBill.ID
            m_Bill.SO_ID = oBill.SO_ID

            lblCompany.Text = oBill.COMPANY_NAME
            lblContact.Text = oBill.CONTACT_NAME

            lblSellerOrder.Text = oBill.SO_LABEL
            lblPonuda.Text = oBill.OFFER_LABEL

            txtDescription.Text = "Storno Račun-otpremnica: " & oBill.BROJRACUNA
            lblPaymentType.Text = oBill.PAYMENT_TYPE
            m_Bill.PAYMENT_TYPE_FISKAL_SIGN = oBill.PAYMENT_TYPE_FISKAL_SIGN
            m_Bill.BL_NP1_ID = oBill.BL_NP1_ID
            m_Bill.BL_NP2_ID = oBill.BL_NP2_ID
            m_Bill.BL_NP3_ID = oBill.BL_NP3_ID
            m_Bill.BL_TOTAL1 = -oBill.BL_TOTAL1
            m_Bill.BL_TOTAL2 = -oBill.BL_TOTAL2
            m_Bill.BL_TOTAL3 = -oBill.BL_TOTAL3
            m_Bill.BL_NP1_NAZIV = oBill.BL_NP1_NAZIV
            m_Bill.BL_NP2_NAZIV = oBill.BL_NP2_NAZIV
            m_Bill.BL_NP3_NAZIV = oBill.BL_NP3_NAZIV



            lblPDV.Text = "0"
            lblTotal.Text = "0"
            ' Base and amount flip sign while the rate stays, for example base 1000 at 5% with
            ' amount 50 becomes -1000, 5, -50.
            m_Bill.PP_OSNOVICA = -oBill.PP_OSNOVICA
            m_Bill.PP_PERCENTAGE = oBill.PP_PERCENTAGE
            m_Bill.PP_IZNOS = -oBill.PP_IZNOS
            Dim myRow As DataRow
            Dim i As Integer

            ' dtArticals is not checked for Nothing here. A missing table jumps to the outer
            ' Catch, leaving the header filled and the grid empty.
            For i = 0 To oBill.dtArticals.Rows.Count - 1
                Try
                    myRow = m_dtDataSource.NewRow()
                    ' ID 0 instead of the original BA_ID, so no grid row points at the original
                    ' bill's stored lines.
                    myRow("ID") = 0
                    myRow("NAZIV") = oBill.dtArticals.Rows(i)("ART_NAZIV")
                    myRow("OPIS") = oBill.dtArticals.Rows(i)("BA_ART_OPIS")
                    myRow("ARTIKAL_ID") = oBill.dtArticals.Rows(i)("BA_ART_ID")
                    myRow("CODE") = oBill.dtArticals.Rows(i)("ART_SIFRA")
                    ' Only quantity and line total change sign, while price and discount stay
                    ' positive. For example, 3 at 170 giving 510 becomes quantity -3 with total
                    ' -510.
                    myRow("QUANTITY") = -oBill.dtArticals.Rows(i)("BA_COUNT")
                    myRow("RABAT") = oBill.dtArticals.Rows(i)("BA_DISCOUNT")
                    myRow("JED_MJERE") = oBill.dtArticals.Rows(i)("BA_MJERA")
                    myRow("PRICE") = GetValue(oBill.dtArticals.Rows(i), "BA_PRICE")
                    myRow("ART_PN") = GetValue(oBill.dtArticals.Rows(i), "BA_PN")
                    myRow("ART_BAR_KOD") = GetValue(oBill.dtArticals.Rows(i), "ART_BAR_KOD")
                    myRow("PRICE_RABAT") = GetValue(oBill.dtArticals.Rows(i), "BA_PRICE") - (GetValue(oBill.dtArticals.Rows(i), "BA_PRICE") * GetValue(oBill.dtArticals.Rows(i), "BA_DISCOUNT")) / 100
                    myRow("TOTAL") = -GetValue(oBill.dtArticals.Rows(i), "BA_STAVKA_VP")
                    myRow("PDV") = GetValue(oBill.dtArticals.Rows(i), "TAX_VALUE")
                    myRow("PDV_ID") = GetValue(oBill.dtArticals.Rows(i), "BA_TAX_ID")

                    myRow("DESCRIPTION_ADDITIONAL") = GetValue(oBill.dtArticals.Rows(i), "BA_ART_OPIS2")
                    myRow("IS_USLUGA") = GetValue(oBill.dtArticals.Rows(i), "ART_IS_USLUGA")

                    myRow("DELETED") = False
                    myRow("DELETE") = "BRIŠI"
                    ' The row is appended only after every field is set, so a row that throws is
                    ' left out entirely.
                    m_dtDataSource.Rows.Add(myRow)
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try

            Next

            ' OSTALO JE SEVE UPISANO
            'STORNO AVANSA NA BILU
            m_Bill.dtAVANSI = If(oBill.dtAVANSI Is Nothing, Nothing, oBill.dtAVANSI.Copy())

            ' The advances were copied above, so negating VAT and price here leaves the original
            ' bill's table unchanged. If the original had no advances, the table is Nothing and
            ' this loop jumps to the outer Catch, which skips the process code and
            ' Recalculate_Bill.
            For i = 0 To m_Bill.dtAVANSI.Rows.Count - 1
                m_Bill.dtAVANSI.Rows(i)("BAV_PDV") = -m_Bill.dtAVANSI.Rows(i)("BAV_PDV")
                m_Bill.dtAVANSI.Rows(i)("BAV_PRICE") = -m_Bill.dtAVANSI.Rows(i)("BAV_PRICE")

            Next
            ' P10 is set only when the combo already holds a value; an empty process code stays
            ' empty.
            If Not cmbPoslProc.Value = "" Then
                cmbPoslProc.Value = "P10"
            End If

            Recalculate_Bill()
            grdStavke.UpdateData()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies header and lines with their original signs into the existing m_Bill. Dates are reset
    ''' to now, the fiscal JIR and protective code labels are cleared, and no link to the source
    ''' bill is stored.
    ''' </summary>
    Public Sub DuplicateBill(ByVal oBill As FIN_Bill)
        Try
            ClearControls()
            SetMode(3)
            m_dtDataSource.Rows.Clear()
            dtDateDocument.Value = Now
            dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
            dtDateDelivered.Value = Now
            m_Bill.BS_ID = oBill.BS_ID
            m_Bill.BS_ISPIS = oBill.BS_ISPIS
            lblBilSpec.Text = oBill.BS_ISPIS
            m_Bill.COMPANY_ID = oBill.COMPANY_ID
            m_Bill.CONTACT_ID = oBill.CONTACT_ID
            m_Bill.OFFER_ID = oBill.OFFER_ID
            m_Bill.OFFER_LABEL = oBill.OFFER_LABEL
            m_Bill.PAYMENT_TYPE_ID = oBill.PAYMENT_TYPE_ID
            m_Bill.SO_ID = oBill.SO_ID
            lblCompany.Text = oBill.COMPANY_NAME
            lblContact.Text = oBill.CONTACT_NAME

            lblPonuda.Text = oBill.OFFER_LABEL
            lblSellerOrder.Text = oBill.SO_LABEL
            txtDescription.Text = oBill.DESCRIPTION
            lblPaymentType.Text = oBill.PAYMENT_TYPE
            txtPartnerNarudzbaBroj.Text = oBill.BL_PARTNER_NARUDZBA_BR

            m_Bill.PAYMENT_TYPE_FISKAL_SIGN = oBill.PAYMENT_TYPE_FISKAL_SIGN
            m_Bill.BL_NP1_ID = oBill.BL_NP1_ID
            m_Bill.BL_NP2_ID = oBill.BL_NP2_ID
            m_Bill.BL_NP3_ID = oBill.BL_NP3_ID
            m_Bill.BL_TOTAL1 = oBill.BL_TOTAL1
            m_Bill.BL_TOTAL2 = oBill.BL_TOTAL2
            m_Bill.BL_TOTAL3 = oBill.BL_TOTAL3
            m_Bill.BL_NP1_NAZIV = oBill.BL_NP1_NAZIV
            m_Bill.BL_NP2_NAZIV = oBill.BL_NP2_NAZIV
            m_Bill.BL_NP3_NAZIV = oBill.BL_NP3_NAZIV
            lblJIR.Text = ""
            lblZastitniKod.Text = ""

            lblPDV.Text = "0"
            lblTotal.Text = "0"
            Dim i As Integer
            Dim myArtical As FIN_Artical
            Dim ID As Integer
            For i = 0 To oBill.dtArticals.Rows.Count - 1
                Try
                    ID = oBill.dtArticals.Rows(i)("BA_ART_ID")
                    ' With the local setting on, each article is loaded for m_Bill.SKLADISTE_ID,
                    ' so QUANTITY_SKL reflects stock in that warehouse. SKLADISTE_ID is not copied
                    ' from oBill, so the value m_Bill already holds is the one used.
                    If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT = True Then
                        myArtical = New FIN_Artical(ID, m_Bill.SKLADISTE_ID)
                    Else
                        myArtical = New FIN_Artical(ID)
                    End If
                    Dim myRow As DataRow
                    myRow = m_dtDataSource.NewRow()
                    If myArtical.IS_USLUGA = True Then
                        myRow("IS_USLUGA") = True
                    Else
                        myRow("IS_USLUGA") = False
                    End If
                    myRow("QUANTITY_SKL") = myArtical.ART_COUNT_ON_SKLADISTE

                    myRow("ID") = 0
                    myRow("NAZIV") = oBill.dtArticals.Rows(i)("ART_NAZIV")
                    myRow("OPIS") = oBill.dtArticals.Rows(i)("BA_ART_OPIS")
                    myRow("ARTIKAL_ID") = oBill.dtArticals.Rows(i)("BA_ART_ID")
                    myRow("CODE") = oBill.dtArticals.Rows(i)("ART_SIFRA")
                    myRow("QUANTITY") = oBill.dtArticals.Rows(i)("BA_COUNT")
                    myRow("RABAT") = oBill.dtArticals.Rows(i)("BA_DISCOUNT")
                    myRow("JED_MJERE") = oBill.dtArticals.Rows(i)("BA_MJERA")

                    myRow("PRICE") = GetValue(oBill.dtArticals.Rows(i), "BA_PRICE")
                    myRow("ART_PN") = GetValue(oBill.dtArticals.Rows(i), "BA_PN")
                    myRow("ART_BAR_KOD") = GetValue(oBill.dtArticals.Rows(i), "ART_BAR_KOD")
                    myRow("PRICE_RABAT") = GetValue(oBill.dtArticals.Rows(i), "BA_PRICE") - (GetValue(oBill.dtArticals.Rows(i), "BA_PRICE") * GetValue(oBill.dtArticals.Rows(i), "BA_DISCOUNT")) / 100
                    ' Unlike the other paths, the line total is recomputed as discounted price
                    ' times quantity, rounded to 2 decimals, for example 170 * 3 = 510.
                    myRow("TOTAL") = RoundDecimal(myRow("PRICE_RABAT") * myRow("QUANTITY"), 2)
                    myRow("PDV") = GetValue(oBill.dtArticals.Rows(i), "TAX_VALUE")
                    myRow("PDV_ID") = GetValue(oBill.dtArticals.Rows(i), "BA_TAX_ID")

                    myRow("DESCRIPTION_ADDITIONAL") = GetValue(oBill.dtArticals.Rows(i), "BA_ART_OPIS2")
                    myRow("DELETED") = False
                    ' This replaces the service flag taken from the loaded article above, so the
                    ' grid keeps the source line's value.
                    myRow("IS_USLUGA") = GetValue(oBill.dtArticals.Rows(i), "ART_IS_USLUGA")

                    myRow("DELETE") = "BRIŠI"
                    m_dtDataSource.Rows.Add(myRow)
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            ' Recalculates once all copied rows are present, then pushes pending grid edits into
            ' the bound table.
            Recalculate_Bill()
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region
End Class
