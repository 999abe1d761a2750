' Loads an existing FIN_Bill into the bill editor, shows how its payment is split, and prepares a
' reversing copy of another bill. LoadData stores the passed bill in m_Bill, copies its header
' fields into the labels and maps each row of its dtArticals into m_dtDataSource, the grid's
' backing table. StornBill does the same mapping from a source bill but flips the sign of
' quantities, item totals, payment amounts and advance rows, and links to the source through
' BILLL_ID_STORNED. Both clear the controls, set the form mode and rebuild m_dtDataSource, then
' call Recalculate_Bill and refresh grdStavke once the rows are in place. SetNacinePlacanja reads
' m_Bill together with the form-level dTotal and dAvans, so its remainder reflects whatever those
' fields hold when it is called.
Imports System.Math
Imports Microsoft.Reporting.WinForms
Imports Newtonsoft.Json.Linq
Imports System.Net.Http
Imports System.Web.Script.Serialization
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v2
Imports ELTAREN.FiskalProces2
Imports System.Xml.XPath
Imports DRATATO

Partial Public Class frm_FIN_Bill_MP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any exception outside the per-row handler is shown and ends the load, which can leave the
    ''' controls partly filled.
    ''' </summary>
    Public Sub LoadData(ByVal myOffer As FIN_Bill)
        Try
            m_Bill = myOffer
            ClearControls()
            SetMode(FormMode.FormModeEdit, Nothing)
            ' The backing table is emptied before refilling, so rows from a previously shown bill
            ' do not remain.
            m_dtDataSource.Rows.Clear()
            Me.Text = "ID: " & m_Bill.ID.ToString
            lblTitle.Text = "Račun broj:" & m_Bill.BROJRACUNA
            lblBROJ_RACUNA.Text = m_Bill.BROJRACUNA
            lblUserFactured.Text = m_Bill.USER_FACTURED
            lblSkladiste.Text = m_Bill.SKLADISTE

            dtDateDocument.Value = m_Bill.DATE_DOCUMENT
            dtDateValuta.Value = m_Bill.DATE_VALUTA
            dtDateDelivered.Value = m_Bill.DATE_DELIVERED

            lblCompany.Text = m_Bill.COMPANY_NAME
            lblContact.Text = m_Bill.CONTACT_NAME

            lblMembershipCard.Text = m_Bill.MEM_IDENTIFICATION

            lblRezervacija.Text = m_Bill.REZERVACIJA

            txtDescription.Text = m_Bill.DESCRIPTION

            txtParagon.Text = m_Bill.Fisk_fis_paragon_broj

            ' Both totals reset to "0" here; no stored total is copied from the bill, only the
            ' item rows below.
            lblPDV.Text = "0"
            lblTotal.Text = "0"

            lblPaymentType.Text = m_Bill.PAYMENT_TYPE
            lblJIR.Text = m_Bill.Fisk_fis_jir
            lblZastitniKod.Text = m_Bill.Fisk_zastitni_kod

            lblBL_FISK2_ID.Text = m_Bill.BL_FISK2_ID.ToString
            lblBL_FISK2_STATUS.Text = m_Bill.BL_FISK2_STATUS

            txtPartnerNarudzbaBroj.Text = m_Bill.BL_PARTNER_NARUDZBA_BR
            txtGLN.Text = m_Bill.BL_GLN
            txtUGOVOR.Text = m_Bill.BL_UGOVOR
            txtPROJEKT.Text = m_Bill.BL_PROJEKT
            txtOtpremnica.Text = m_Bill.BL_OTPREMNICA

            lblSellerOrder.Text = m_Bill.SO_LABEL
            lblPonuda.Text = m_Bill.OFFER_LABEL
            lblServisniNalog.Text = m_Bill.SERVICE_NALOG_LABEL
            lblProfitniCentar.Text = m_Bill.PROFITNI_CENTAR
            cmbPoslProc.Value = m_Bill.BL_FISK2_PROCES

            ' The flag label shows when the exception flag is nonzero; a non-empty Porezna request
            ' ID then replaces its text and forces it visible even when the flag is 0.
            lblBL_FISK2_IS_EXEPTION.Visible = (m_Bill.BL_FISK2_IS_EXEPTION <> 0)
            If m_Bill.BL_FISK2_ID_POREZNA_EVID_DOC <> "" Then
                lblBL_FISK2_IS_EXEPTION.Text = "Poslan na eizvještavanje! ID zahtjeva Porezne uprave: " & m_Bill.BL_FISK2_ID_POREZNA_EVID_DOC
                lblBL_FISK2_IS_EXEPTION.Visible = True
            End If

            Dim iCount As Integer
            ' When dtArticals is Nothing the grid stays empty and Recalculate_Bill, UpdateData and
            ' SetBillLabel are not called.
            If Not m_Bill.dtArticals Is Nothing Then
                For iCount = 0 To m_Bill.dtArticals.Rows.Count - 1
                    Try
                        ' Rows.Add() adds the row before it is filled, so a row that fails partway
                        ' stays in the table with only the columns set before the failure.
                        Dim newRow As DataRow = m_dtDataSource.Rows.Add()
                        newRow("ID") = m_Bill.dtArticals.Rows(iCount)("BA_ID")
                        newRow("NAZIV") = m_Bill.dtArticals.Rows(iCount)("ART_NAZIV")
                        newRow("OPIS") = m_Bill.dtArticals.Rows(iCount)("BA_ART_OPIS")
                        newRow("ARTIKAL_ID") = m_Bill.dtArticals.Rows(iCount)("BA_ART_ID")
                        newRow("CODE") = m_Bill.dtArticals.Rows(iCount)("ART_SIFRA")
                        newRow("ART_BAR_KOD") = GetValue(m_Bill.dtArticals.Rows(iCount), "ART_BAR_KOD")
                        newRow("QUANTITY") = m_Bill.dtArticals.Rows(iCount)("BA_COUNT")

                        newRow("PAKIRANJE") = GetValue(m_Bill.dtArticals.Rows(iCount), "ART_PAKIRANJE")
                        ' Number of packages, for example quantity 12 with ART_PAKIRANJE 6 gives
                        ' PAK_NUM 2.
                        newRow("PAK_NUM") = newRow("QUANTITY") / newRow("PAKIRANJE")

                        newRow("RABAT") = m_Bill.dtArticals.Rows(iCount)("BA_DISCOUNT")
                        newRow("JED_MJERE") = m_Bill.dtArticals.Rows(iCount)("BA_MJERA")
                        newRow("PRICE") = GetValue(m_Bill.dtArticals.Rows(iCount), "BA_PRICE")
                        newRow("MPC") = GetValue(m_Bill.dtArticals.Rows(iCount), "BA_MPC")
                        newRow("ART_PN") = GetValue(m_Bill.dtArticals.Rows(iCount), "BA_PN")
                        newRow("PP_MARZA_NABAVNA_CIJENA") = GetValue(m_Bill.dtArticals.Rows(iCount), "BA_PP_MARZA_NABAVNA_CIJENA")

                        ' The column value is converted to Boolean by VB; a DBNull here throws and
                        ' is handled by the per-row catch.
                        If (m_Bill.dtArticals.Rows(iCount)("TAX_IS_PP_MARZA")) Then
                            newRow("HAVE_PP_MARZA") = True
                        Else
                            newRow("HAVE_PP_MARZA") = False
                        End If

                        ' Unit price after the percentage discount: BA_PRICE 100 with BA_DISCOUNT
                        ' 15 gives 100 - 1500/100 = 85.
                        newRow("PRICE_RABAT") = GetValue(m_Bill.dtArticals.Rows(iCount), "BA_PRICE") - ((GetValue(m_Bill.dtArticals.Rows(iCount), "BA_PRICE") * GetValue(m_Bill.dtArticals.Rows(iCount), "BA_DISCOUNT")) / 100)
                        ' TOTAL is taken from the stored BA_STAVKA_VP rather than computed from
                        ' price, discount and quantity.
                        newRow("TOTAL") = GetValue(m_Bill.dtArticals.Rows(iCount), "BA_STAVKA_VP")
                        newRow("PDV") = GetValue(m_Bill.dtArticals.Rows(iCount), "TAX_VALUE")
                        newRow("PNP") = GetValue(m_Bill.dtArticals.Rows(iCount), "TAX_PNP_VALUE")
                        newRow("PDV_ID") = GetValue(m_Bill.dtArticals.Rows(iCount), "BA_TAX_ID")
                        newRow("DESCRIPTION_ADDITIONAL") = GetValue(m_Bill.dtArticals.Rows(iCount), "BA_ART_OPIS2")
                        newRow("MPC_RABAT") = GetValue(m_Bill.dtArticals.Rows(iCount), "BA_MPC_WITH_DISCOUNT")

                        ' The small offset away from zero before Math.Round counters its default
                        ' round-half-to-even: 0.125 would round to 0.12, but 0.125001 gives 0.13,
                        ' and -0.125 becomes -0.125001, giving -0.13.
                        newRow("TOTAL_MPC") = newRow("MPC_RABAT") * newRow("QUANTITY")
                        If newRow("TOTAL_MPC") > 0 Then
                            newRow("TOTAL_MPC") = Math.Round(newRow("TOTAL_MPC") + 0.000001, 2)
                        Else
                            newRow("TOTAL_MPC") = Math.Round(newRow("TOTAL_MPC") - 0.000001, 2)
                        End If
                        newRow("IS_USLUGA") = m_Bill.dtArticals.Rows(iCount)("ART_IS_USLUGA")

                        newRow("DELETED") = False
                        newRow("DELETE") = "BRIŠI"
                    Catch ex As Exception
                        ' A failing row is reported and the loop continues with the next row.
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next

                ' These calls run once after all rows are in the table, not per row.
                Recalculate_Bill()
                grdStavke.UpdateData()
                SetBillLabel()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the payment summary text for lbl_PLACANJA from the three split payment slots of
    ''' m_Bill.
    ''' </summary>
    Public Sub SetNacinePlacanja()
        Dim sPlacanje As String = ""
        Try
            ' When RCPT_NP_HZZO_ID is 0 nothing is built and the label is set to an empty string.
            If (G_Postavke_DB.RCPT_NP_HZZO_ID <> 0) Then
                If GetPayment_OpenMultiPaymentOption_ByID(m_Bill.PAYMENT_TYPE_ID) Then

                    ' Each slot with a nonzero ID adds "name: amount"; the Trim check decides
                    ' whether a separating space is needed, so empty slots leave no gaps.
                    If m_Bill.BL_NP1_ID <> 0 Then
                        sPlacanje = m_Bill.BL_NP1_NAZIV & ": " & DoubleToString(m_Bill.BL_TOTAL1)
                    End If
                    If m_Bill.BL_NP2_ID <> 0 Then
                        If sPlacanje.Trim = "" Then
                            sPlacanje = m_Bill.BL_NP2_NAZIV & ": " & DoubleToString(m_Bill.BL_TOTAL2)
                        Else
                            sPlacanje = sPlacanje & " " & m_Bill.BL_NP2_NAZIV & ": " & DoubleToString(m_Bill.BL_TOTAL2)
                        End If
                    End If
                    If m_Bill.BL_NP3_ID <> 0 Then
                        If sPlacanje.Trim = "" Then
                            sPlacanje = m_Bill.BL_NP3_NAZIV & ": " & DoubleToString(m_Bill.BL_TOTAL3)
                        Else
                            sPlacanje = sPlacanje & " " & m_Bill.BL_NP3_NAZIV & ": " & DoubleToString(m_Bill.BL_TOTAL3)
                        End If
                    End If

                    Dim nNERASPoREDENO As Double
                    ' Remainder not covered by the slots: dTotal 100, dAvans 20 and slot totals
                    ' 50, 25, 0 give 5, which is appended; rounding to 2 decimals keeps tiny
                    ' floating-point leftovers from showing.
                    nNERASPoREDENO = dTotal - dAvans - (m_Bill.BL_TOTAL3 + m_Bill.BL_TOTAL2 + m_Bill.BL_TOTAL1)
                    nNERASPoREDENO = System.Math.Round(nNERASPoREDENO, 2)
                    If nNERASPoREDENO <> 0 Then
                        If sPlacanje.Trim = "" Then
                            sPlacanje = "NERASPOREĐENO: " & DoubleToString(nNERASPoREDENO)
                        Else
                            sPlacanje = sPlacanje & " NERASPOREĐENO: " & DoubleToString(nNERASPoREDENO)
                        End If
                    End If
                Else
                    ' Without the multi-payment option, ID 0 shows the fixed NERASPOREĐENO text
                    ' and any other ID shows the bill's payment type name.
                    If m_Bill.PAYMENT_TYPE_ID = 0 Then
                        sPlacanje = "NERASPOREĐENO"
                    Else
                        sPlacanje = m_Bill.PAYMENT_TYPE
                    End If
                End If
            End If

        Catch ex As Exception

        End Try

        ' Exceptions above are swallowed, so the label still receives whatever text was built
        ' before the failure.
        lbl_PLACANJA.Text = sPlacanje

    End Sub
    ''' <summary>
    ''' Fills the form in storno mode with a sign-reversed copy of oBill, writing the header values
    ''' into m_Bill and the items into m_dtDataSource.
    ''' </summary>
    Public Sub StornBill(ByVal oBill As FIN_Bill)
        Try
            If G_Postavke_DB.SYS_YEAR_CLOSED = True Then 'ukoliko su knjige zaključane
                System.Windows.Forms.MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ClearControls()
            SetMode(FormMode.FormModeStorno, Nothing)

            m_dtDataSource.Rows.Clear()
            dtDateDocument.Value = Now
            ' Due date is today plus the configured FIN_BILL_VALUTA days, for example 15 gives
            ' today + 15.
            dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
            dtDateDelivered.Value = Now

            ' Values are written into the form's current m_Bill; oBill's fields are only read.
            m_Bill.COMPANY_ID = oBill.COMPANY_ID
            m_Bill.CONTACT_ID = oBill.CONTACT_ID
            m_Bill.OFFER_ID = oBill.OFFER_ID
            m_Bill.OFFER_LABEL = oBill.OFFER_LABEL
            m_Bill.PAYMENT_TYPE_ID = oBill.PAYMENT_TYPE_ID
            m_Bill.PAYMENT_TYPE_FISKAL_SIGN = oBill.PAYMENT_TYPE_FISKAL_SIGN
            m_Bill.BL_NP1_ID = oBill.BL_NP1_ID
            m_Bill.BL_NP2_ID = oBill.BL_NP2_ID
            m_Bill.BL_NP3_ID = oBill.BL_NP3_ID
            ' Slot amounts are negated, so a 50 paid in slot 1 becomes -50, matching the negated
            ' item totals.
            m_Bill.BL_TOTAL1 = -oBill.BL_TOTAL1
            m_Bill.BL_TOTAL2 = -oBill.BL_TOTAL2
            m_Bill.BL_TOTAL3 = -oBill.BL_TOTAL3

            m_Bill.BL_NP1_NAZIV = oBill.BL_NP1_NAZIV
            m_Bill.BL_NP2_NAZIV = oBill.BL_NP2_NAZIV
            m_Bill.BL_NP3_NAZIV = oBill.BL_NP3_NAZIV

            m_Bill.SKLADISTE_ID = oBill.SKLADISTE_ID

            ' Links the new bill to the source bill's ID.
            m_Bill.BILLL_ID_STORNED = oBill.ID

            m_Bill.SO_ID = oBill.SO_ID   'povezivanje racuna sa S/O

            m_Bill.REZERVACIJA_ID = oBill.REZERVACIJA_ID    'povezivanje racuna sa rezervacijom

            lblCompany.Text = oBill.COMPANY_NAME
            lblContact.Text = oBill.CONTACT_NAME

            txtDescription.Text = "Storno računa: " & oBill.BROJRACUNA

            lblPaymentType.Text = oBill.PAYMENT_TYPE

            ' The base and amount change sign while the percentage stays the same.
            m_Bill.PP_OSNOVICA = -oBill.PP_OSNOVICA
            m_Bill.PP_PERCENTAGE = oBill.PP_PERCENTAGE
            m_Bill.PP_IZNOS = -oBill.PP_IZNOS

            lblPDV.Text = "0"
            lblTotal.Text = "0"

            Dim iCount As Integer
            ' Unlike LoadData, dtArticals is not checked for Nothing; an exception here goes to
            ' the outer handler and the rest of the method is skipped.
            For iCount = 0 To oBill.dtArticals.Rows.Count - 1
                Try
                    ' NewRow is added to the table only at the end of the block, so a row that
                    ' throws partway is left out entirely.
                    Dim newRow As DataRow = m_dtDataSource.NewRow()
                    ' ID 0 is used instead of the source BA_ID, so the new rows carry no line ID
                    ' from the source bill.
                    newRow("ID") = 0
                    newRow("NAZIV") = oBill.dtArticals.Rows(iCount)("ART_NAZIV")
                    newRow("OPIS") = oBill.dtArticals.Rows(iCount)("BA_ART_OPIS")
                    newRow("ARTIKAL_ID") = oBill.dtArticals.Rows(iCount)("BA_ART_ID")
                    newRow("CODE") = oBill.dtArticals.Rows(iCount)("ART_SIFRA")

                    ' Only quantity and TOTAL change sign; price, MPC and discount stay positive,
                    ' so the sign of derived amounts comes from the quantity.
                    newRow("QUANTITY") = -oBill.dtArticals.Rows(iCount)("BA_COUNT")
                    newRow("RABAT") = oBill.dtArticals.Rows(iCount)("BA_DISCOUNT")
                    newRow("JED_MJERE") = oBill.dtArticals.Rows(iCount)("BA_MJERA")
                    newRow("PRICE") = GetValue(oBill.dtArticals.Rows(iCount), "BA_PRICE")
                    newRow("MPC") = GetValue(oBill.dtArticals.Rows(iCount), "BA_MPC")
                    newRow("ART_PN") = GetValue(oBill.dtArticals.Rows(iCount), "BA_PN")
                    newRow("ART_BAR_KOD") = GetValue(oBill.dtArticals.Rows(iCount), "ART_BAR_KOD")

                    newRow("PRICE_RABAT") = GetValue(oBill.dtArticals.Rows(iCount), "BA_PRICE") - ((GetValue(oBill.dtArticals.Rows(iCount), "BA_PRICE") * GetValue(oBill.dtArticals.Rows(iCount), "BA_DISCOUNT")) / 100)
                    newRow("TOTAL") = -GetValue(oBill.dtArticals.Rows(iCount), "BA_STAVKA_VP")
                    newRow("PDV") = GetValue(oBill.dtArticals.Rows(iCount), "TAX_VALUE")
                    newRow("PNP") = GetValue(oBill.dtArticals.Rows(iCount), "TAX_PNP_VALUE")
                    newRow("PDV_ID") = GetValue(oBill.dtArticals.Rows(iCount), "BA_TAX_ID")
                    newRow("DESCRIPTION_ADDITIONAL") = GetValue(oBill.dtArticals.Rows(iCount), "BA_ART_OPIS2")
                    newRow("MPC_RABAT") = GetValue(oBill.dtArticals.Rows(iCount), "BA_MPC_WITH_DISCOUNT")

                    ' Example: MPC_RABAT 12.5 and quantity -3 give -37.5, which takes the negative
                    ' branch and rounds -37.5001 to -37.5.
                    newRow("TOTAL_MPC") = newRow("MPC_RABAT") * newRow("QUANTITY")
                    If newRow("TOTAL_MPC") > 0 Then
                        newRow("TOTAL_MPC") = Math.Round(newRow("TOTAL_MPC") + 0.0001, 2)
                    Else
                        newRow("TOTAL_MPC") = Math.Round(newRow("TOTAL_MPC") - 0.0001, 2)
                    End If
                    newRow("DELETED") = False
                    newRow("DELETE") = "BRIŠI"

                    Dim nArtID As Integer = newRow("ARTIKAL_ID")
                    ' The article is loaded by ID for every row, so the PP, margin purchase price
                    ' and service flags below reflect the article's current data, not what the
                    ' source row stored.
                    Dim oArtical As New FIN_Artical(nArtID)
                    ' HAVE_PP is only ever set to True here; otherwise it keeps the column's
                    ' default.
                    If oArtical.PP_IZNOS > 0 Then
                        newRow("HAVE_PP") = True
                    End If
                    If oArtical.TAX_IS_PP_MARZA = True Then
                        ' The purchase price comes from the article's PRICE_NABAVA, whereas
                        ' LoadData reads BA_PP_MARZA_NABAVNA_CIJENA from the bill row.
                        newRow("PP_MARZA_NABAVNA_CIJENA") = oArtical.PRICE_NABAVA

                        newRow("HAVE_PP_MARZA") = True
                    Else
                        newRow("PP_MARZA_NABAVNA_CIJENA") = 0
                        newRow("HAVE_PP_MARZA") = False
                    End If

                    If oArtical.IS_USLUGA = True Then
                        newRow("IS_USLUGA") = True
                    Else
                        newRow("IS_USLUGA") = False
                    End If
                    m_dtDataSource.Rows.Add(newRow)

                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            ' This assigns a copy of the DataTable, so negating the advance rows below leaves
            ' oBill.dtAVANSI as it was.
            m_Bill.dtAVANSI = oBill.dtAVANSI.Copy()

            ' Each advance row has its BAV_PDV and BAV_PRICE negated, so an advance of 200 becomes
            ' -200 on the reversing bill.
            For iCount = 0 To m_Bill.dtAVANSI.Rows.Count - 1
                m_Bill.dtAVANSI.Rows(iCount)("BAV_PDV") = -m_Bill.dtAVANSI.Rows(iCount)("BAV_PDV")
                m_Bill.dtAVANSI.Rows(iCount)("BAV_PRICE") = -m_Bill.dtAVANSI.Rows(iCount)("BAV_PRICE")
            Next

            If Not (cmbPoslProc.Value = "") Then 'ako je poslovni proces odabran
                ' Any selected business process is replaced with "P10"; an empty selection stays
                ' empty.
                cmbPoslProc.Value = "P10"
            End If

            ' Runs after items and advances are in place, so both are available to it; if copying
            ' dtAVANSI throws, this call and the grid refresh are skipped.
            Recalculate_Bill()

            grdStavke.UpdateData()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

End Class
