' These methods fill the bill form from a FIN_Bill object in three ways. LoadData shows an
' existing bill read-only. StornBill prepares a new reversing bill in insert mode, with
' quantities, totals and advances negated. DuplicateBill prepares a new bill whose lines copy the
' source, with line totals recomputed from price, discount and quantity. After StornBill's
' closed-year check, each method clears the controls, sets the edit mode and empties
' m_dtDataSource, then adds one grid row per source article row and finishes with Recalculate_Bill
' and grdStavke.UpdateData. A line that throws is reported and skipped, so the other lines still
' load.
Imports DRATATO.mod_Language
Imports DRATATO.mod_Global
Imports DRATATO.modGUI_Language
Imports DRATATO.Mod_Main


Partial Public Class frm_FIN_Bill_VP
    Inherits Form

    ''' <summary>
    ''' m_Bill is replaced by the passed bill before anything else, so the later label and grid
    ''' steps all read from it.
    ''' </summary>
    Public Sub LoadData(ByVal myOffer As FIN_Bill)
        Try
            m_Bill = myOffer
            ClearControls()
            ' Read-only mode, because this path only displays a saved bill; StornBill and
            ' DuplicateBill use INSERT instead.
            SetMode(EditMode.READONLY, Nothing)
            m_dtDataSource.Rows.Clear()
            Me.Text = "ID: " & m_Bill.ID.ToString
            ' Only when BS_ID is 19 does the title take its prefix from BS_ISPIS; every other bill
            ' type gets the fixed "Račun broj:" prefix.
            If m_Bill.BS_ID = 19 Then
                lblTitle.Text = m_Bill.BS_ISPIS & " broj:" & m_Bill.BROJRACUNA
            Else
                lblTitle.Text = "Račun broj:" & m_Bill.BROJRACUNA
            End If
            lblBROJ_RACUNA.Text = m_Bill.BROJRACUNA
            lblSellerOrder.Text = m_Bill.SO_LABEL
            lblPonuda.Text = m_Bill.OFFER_LABEL
            lblServisniNalog.Text = m_Bill.SERVICE_NALOG_LABEL
            lblUserFactured.Text = m_Bill.USER_FACTURED
            lblRezervacija.Text = m_Bill.REZERVACIJA
            dtDateDocument.Value = m_Bill.DATE_DOCUMENT
            dtDateValuta.Value = m_Bill.DATE_VALUTA
            dtDateDelivered.Value = m_Bill.DATE_DELIVERED
            lblCompany.Text = m_Bill.COMPANY_NAME
            lblContact.Text = m_Bill.CONTACT_NAME
            ' With no delivery-note rows the label is left as ClearControls set it. With one row
            ' it shows that row's SDZ_LABEL. With several it shows only the count, e.g. three rows
            ' give "LISTA (3)".
            If m_Bill.dtOtpremnice.Rows.Count > 0 Then
                If m_Bill.dtOtpremnice.Rows.Count = 1 Then
                    lblOtpremnica.Text = GetValue(m_Bill.dtOtpremnice.Rows(0), "SDZ_LABEL")
                Else
                    lblOtpremnica.Text = "LISTA (" & m_Bill.dtOtpremnice.Rows.Count.ToString & ")"
                End If
            End If
            txtDescription.Text = m_Bill.DESCRIPTION
            txtParagon.Text = m_Bill.Fisk_fis_paragon_broj
            lblBL_FISK2_ID.Text = m_Bill.BL_FISK2_ID.ToString
            lblBL_FISK2_STATUS.Text = m_Bill.BL_FISK2_STATUS
            txtPartnerNarudzbaBroj.Text = m_Bill.BL_PARTNER_NARUDZBA_BR
            txtGLN.Text = m_Bill.BL_GLN
            txtUGOVOR.Text = m_Bill.BL_UGOVOR
            txtPROJEKT.Text = m_Bill.BL_PROJEKT
            txtOtpremnica.Text = m_Bill.BL_OTPREMNICA
            ' Totals start at zero. Recalculate_Bill runs below only when dtArticals exists, so a
            ' bill with no article table keeps these zeros.
            lblPDV.Text = "0"
            lblTotal.Text = "0"
            lblPaymentType.Text = m_Bill.PAYMENT_TYPE
            lblPonuda.Text = m_Bill.OFFER_LABEL
            lblJIR.Text = m_Bill.Fisk_fis_jir
            lblZastitniKod.Text = m_Bill.Fisk_zastitni_kod
            lblBilSpec.Text = m_Bill.BS_ISPIS
            lblProfitniCentar.Text = m_Bill.PROFITNI_CENTAR
            cmbPoslProc.Value = m_Bill.BL_FISK2_PROCES
            ' The exception label shows when the flag is non-zero. A non-empty tax-authority
            ' request ID then replaces its text and forces it visible, even when the flag is zero.
            Me.lblBL_FISK2_IS_EXEPTION.Visible = (m_Bill.BL_FISK2_IS_EXEPTION <> 0)
            If m_Bill.BL_FISK2_ID_POREZNA_EVID_DOC <> "" Then
                lblBL_FISK2_IS_EXEPTION.Text = "Poslan na eizvještavanje! ID zahtjeva Porezne uprave: " & m_Bill.BL_FISK2_ID_POREZNA_EVID_DOC
                Me.lblBL_FISK2_IS_EXEPTION.Visible = True
            End If
            ' With no article table, the grid stays empty and the recalculation, grid refresh and
            ' SetBillLabel steps are skipped.
            If m_Bill.dtArticals Is Nothing = False Then
                Dim i As Integer
                For i = 0 To m_Bill.dtArticals.Rows.Count - 1
                    Try
                        ' Rows.Add() puts the empty row into the table before its columns are
                        ' filled. If a later assignment throws, that row stays with only the
                        ' columns set before the failure.
                        Dim row As DataRow = m_dtDataSource.Rows.Add()
                        row("ID") = m_Bill.dtArticals.Rows(i)("BA_ID")
                        row("NAZIV") = m_Bill.dtArticals.Rows(i)("ART_NAZIV")
                        row("OPIS") = m_Bill.dtArticals.Rows(i)("BA_ART_OPIS")
                        row("ARTIKAL_ID") = m_Bill.dtArticals.Rows(i)("BA_ART_ID")
                        row("CODE") = m_Bill.dtArticals.Rows(i)("ART_SIFRA")
                        row("ART_BAR_KOD") = GetValue(m_Bill.dtArticals.Rows(i), "ART_BAR_KOD")
                        row("QUANTITY") = m_Bill.dtArticals.Rows(i)("BA_COUNT")
                        row("PAKIRANJE") = GetValue(m_Bill.dtArticals.Rows(i), "ART_PAKIRANJE")
                        ' PAK_NUM is the number of packages, e.g. quantity 12 with package size 4
                        ' gives 3.
                        row("PAK_NUM") = row("QUANTITY") / row("PAKIRANJE")
                        row("RABAT") = m_Bill.dtArticals.Rows(i)("BA_DISCOUNT")
                        row("JED_MJERE") = m_Bill.dtArticals.Rows(i)("BA_MJERA")
                        row("PRICE") = GetValue(m_Bill.dtArticals.Rows(i), "BA_PRICE")
                        row("ART_PN") = GetValue(m_Bill.dtArticals.Rows(i), "BA_PN")
                        ' PRICE_RABAT is the unit price less the discount percent, e.g. price 100
                        ' with discount 15 gives 100 - (100 * 15) / 100 = 85.
                        row("PRICE_RABAT") = GetValue(m_Bill.dtArticals.Rows(i), "BA_PRICE") - ((GetValue(m_Bill.dtArticals.Rows(i), "BA_PRICE") * GetValue(m_Bill.dtArticals.Rows(i), "BA_DISCOUNT")) / 100)
                        ' TOTAL is taken from the stored line value, not recomputed, so the grid
                        ' shows what was saved with the bill.
                        row("TOTAL") = GetValue(m_Bill.dtArticals.Rows(i), "BA_STAVKA_VP")
                        row("PDV") = GetValue(m_Bill.dtArticals.Rows(i), "TAX_VALUE")
                        row("PDV_ID") = GetValue(m_Bill.dtArticals.Rows(i), "BA_TAX_ID")
                        row("DESCRIPTION_ADDITIONAL") = GetValue(m_Bill.dtArticals.Rows(i), "BA_ART_OPIS2")
                        row("IS_USLUGA") = GetValue(m_Bill.dtArticals.Rows(i), "ART_IS_USLUGA")
                        row("DELETED") = False
                        row("DELETE") = "BRIŠI"
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
                ' Recalculation runs once after all rows are in, then the grid is refreshed from
                ' the table and the bill label is set.
                Recalculate_Bill()
                grdStavke.UpdateData()
                SetBillLabel()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a new reversing document from oBill in the current form. Fields are written into the
    ''' existing m_Bill rather than replacing it, and BILLL_ID_STORNED links the new bill to the
    ''' original's ID.
    ''' </summary>
    Public Sub StornBill(ByVal oBill As FIN_Bill)
        Try
            ' When the year is closed, the method shows the message and returns before any control
            ' or m_Bill field changes.
            If G_Postavke_DB.SYS_YEAR_CLOSED = True Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ClearControls()
            SetMode(EditMode.INSERT, Nothing)
            m_dtDataSource.Rows.Clear()
            dtDateDocument.Value = Now
            ' The due date is today plus the configured number of days, e.g. a setting of 30 gives
            ' a date 30 days from now.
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
            m_Bill.REZERVACIJA_ID = oBill.REZERVACIJA_ID
            m_Bill.BL_NP1_ID = oBill.BL_NP1_ID
            m_Bill.BL_NP2_ID = oBill.BL_NP2_ID
            m_Bill.BL_NP3_ID = oBill.BL_NP3_ID
            ' Header totals change sign, so an original total of 250 becomes -250 on the reversal.
            m_Bill.BL_TOTAL1 = -oBill.BL_TOTAL1
            m_Bill.BL_TOTAL2 = -oBill.BL_TOTAL2
            m_Bill.BL_TOTAL3 = -oBill.BL_TOTAL3
            m_Bill.BILLL_ID_STORNED = oBill.ID
            m_Bill.SO_ID = oBill.SO_ID
            lblCompany.Text = oBill.COMPANY_NAME
            lblContact.Text = oBill.CONTACT_NAME
            lblSellerOrder.Text = oBill.SO_LABEL
            lblPonuda.Text = oBill.OFFER_LABEL
            ' The description names the original bill number so the reversal can be traced to it.
            txtDescription.Text = "Storno računa: " & oBill.BROJRACUNA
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
            ' The base and amount change sign while the percentage is kept, so percentage times
            ' base still matches the negated amount.
            m_Bill.PP_OSNOVICA = -oBill.PP_OSNOVICA
            m_Bill.PP_PERCENTAGE = oBill.PP_PERCENTAGE
            m_Bill.PP_IZNOS = -oBill.PP_IZNOS
            lblPDV.Text = "0"
            lblTotal.Text = "0"
            Dim i As Integer
            For i = 0 To oBill.dtArticals.Rows.Count - 1
                Try
                    ' NewRow only adds the row to the table at the end of the Try, so a line that
                    ' throws is left out entirely, unlike in LoadData.
                    Dim row As DataRow = m_dtDataSource.NewRow()
                    ' ID 0 marks the line as new rather than an existing saved line.
                    row("ID") = 0
                    row("NAZIV") = oBill.dtArticals.Rows(i)("ART_NAZIV")
                    row("OPIS") = oBill.dtArticals.Rows(i)("BA_ART_OPIS")
                    row("ARTIKAL_ID") = oBill.dtArticals.Rows(i)("BA_ART_ID")
                    row("CODE") = oBill.dtArticals.Rows(i)("ART_SIFRA")
                    ' Only quantity and TOTAL change sign. Price, discount and PRICE_RABAT stay
                    ' positive, e.g. quantity 2 with total 170 becomes -2 and -170.
                    row("QUANTITY") = -oBill.dtArticals.Rows(i)("BA_COUNT")
                    row("RABAT") = oBill.dtArticals.Rows(i)("BA_DISCOUNT")
                    row("JED_MJERE") = oBill.dtArticals.Rows(i)("BA_MJERA")
                    row("PRICE") = GetValue(oBill.dtArticals.Rows(i), "BA_PRICE")
                    row("ART_PN") = GetValue(oBill.dtArticals.Rows(i), "BA_PN")
                    row("ART_BAR_KOD") = GetValue(oBill.dtArticals.Rows(i), "ART_BAR_KOD")
                    row("PRICE_RABAT") = GetValue(oBill.dtArticals.Rows(i), "BA_PRICE") - ((GetValue(oBill.dtArticals.Rows(i), "BA_PRICE") * GetValue(oBill.dtArticals.Rows(i), "BA_DISCOUNT")) / 100)
                    row("TOTAL") = -GetValue(oBill.dtArticals.Rows(i), "BA_STAVKA_VP")
                    row("PDV") = GetValue(oBill.dtArticals.Rows(i), "TAX_VALUE")
                    row("PDV_ID") = GetValue(oBill.dtArticals.Rows(i), "BA_TAX_ID")
                    row("DESCRIPTION_ADDITIONAL") = GetValue(oBill.dtArticals.Rows(i), "BA_ART_OPIS2")
                    row("IS_USLUGA") = GetValue(oBill.dtArticals.Rows(i), "ART_IS_USLUGA")
                    row("DELETED") = False
                    row("DELETE") = "BRIŠI"
                    m_dtDataSource.Rows.Add(row)
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            'UPiši avanse
            m_Bill.dtAVANSI = oBill.dtAVANSI.Copy()
            'Mjenjaj predznak za avanse
            For i = 0 To m_Bill.dtAVANSI.Rows.Count - 1
                ' dtAVANSI is a DataTable.Copy of the source table, so changing the sign of VAT
                ' and price here leaves oBill's advance rows unchanged.
                m_Bill.dtAVANSI.Rows(i).Item("BAV_PDV") = -m_Bill.dtAVANSI.Rows(i).Item("BAV_PDV")
                m_Bill.dtAVANSI.Rows(i).Item("BAV_PRICE") = -m_Bill.dtAVANSI.Rows(i).Item("BAV_PRICE")
            Next

            ' A non-empty business-process value is replaced with "P10"; an empty one stays empty.
            If Not cmbPoslProc.Value = "" Then
                cmbPoslProc.Value = "P10"
            End If
            ' Totals are recomputed from the negated lines before the grid is refreshed.
            Recalculate_Bill()
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies oBill into a new bill in insert mode. Unlike StornBill, it makes no closed-year check
    ''' and keeps the original signs. The fiscal JIR and protection-code labels are cleared because
    ''' the copy has not been fiscalised.
    ''' </summary>
    Public Sub DuplicateBill(ByVal oBill As FIN_Bill)
        Try
            ClearControls()
            SetMode(EditMode.INSERT, Nothing)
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
            For i = 0 To oBill.dtArticals.Rows.Count - 1
                Try
                    Dim iArticalID As Integer = oBill.dtArticals.Rows(i)("BA_ART_ID")


                    Dim oArtical As FIN_Artical
                    ' When the local setting is on, the article is loaded for m_Bill.SKLADISTE_ID,
                    ' so QUANTITY_SKL reflects stock in that warehouse.
                    If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT = True Then
                        oArtical = New FIN_Artical(iArticalID, m_Bill.SKLADISTE_ID)
                    Else
                        oArtical = New FIN_Artical(iArticalID)
                    End If


                    Dim row As DataRow = m_dtDataSource.NewRow()
                    ' The IS_USLUGA value set here from the article is overwritten further down by
                    ' the source row's ART_IS_USLUGA.
                    If oArtical.IS_USLUGA = True Then
                        row("IS_USLUGA") = True
                    Else
                        row("IS_USLUGA") = False
                    End If
                    row("QUANTITY_SKL") = oArtical.ART_COUNT_ON_SKLADISTE
                    row("ID") = 0
                    row("ART_BAR_KOD") = GetValue(oBill.dtArticals.Rows(i), "ART_BAR_KOD")
                    row("NAZIV") = oBill.dtArticals.Rows(i)("ART_NAZIV")
                    row("OPIS") = oBill.dtArticals.Rows(i)("BA_ART_OPIS")
                    row("ARTIKAL_ID") = oBill.dtArticals.Rows(i)("BA_ART_ID")
                    row("CODE") = oBill.dtArticals.Rows(i)("ART_SIFRA")
                    row("QUANTITY") = oBill.dtArticals.Rows(i)("BA_COUNT")
                    row("RABAT") = oBill.dtArticals.Rows(i)("BA_DISCOUNT")
                    row("JED_MJERE") = oBill.dtArticals.Rows(i)("BA_MJERA")
                    row("PRICE") = GetValue(oBill.dtArticals.Rows(i), "BA_PRICE")
                    row("ART_PN") = GetValue(oBill.dtArticals.Rows(i), "BA_PN")
                    row("IS_USLUGA") = GetValue(oBill.dtArticals.Rows(i), "ART_IS_USLUGA")
                    row("PRICE_RABAT") = GetValue(oBill.dtArticals.Rows(i), "BA_PRICE") - ((GetValue(oBill.dtArticals.Rows(i), "BA_PRICE") * GetValue(oBill.dtArticals.Rows(i), "BA_DISCOUNT")) / 100)
                    ' TOTAL is recomputed rather than copied, e.g. PRICE_RABAT 85 times quantity 3
                    ' gives 255, rounded to two decimals.
                    row("TOTAL") = RoundDecimal(row("PRICE_RABAT") * row("QUANTITY"), 2)
                    row("PDV") = GetValue(oBill.dtArticals.Rows(i), "TAX_VALUE")
                    row("PDV_ID") = GetValue(oBill.dtArticals.Rows(i), "BA_TAX_ID")
                    row("DESCRIPTION_ADDITIONAL") = GetValue(oBill.dtArticals.Rows(i), "BA_ART_OPIS2")
                    row("DELETED") = False
                    row("DELETE") = "BRIŠI"
                    m_dtDataSource.Rows.Add(row)
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next
            ' Header totals are rebuilt from the recomputed lines, then the grid shows the new
            ' table contents.
            Recalculate_Bill()
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
