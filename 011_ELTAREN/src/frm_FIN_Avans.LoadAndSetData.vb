' Moves advance-payment bill data between the FIN_Bill held in m_Bill and the form's controls.
' LoadData shows a saved bill in mode 2. The four Load...Data methods each start a new bill in
' mode 3, copying company, contact and source-document links from an offer, seller order, service
' order or reservation and building a default description. SetData runs the other way: it reads
' the controls back into m_Bill and settles the payment split, the fiscal process marker and, for
' new bills, the invoicing user. Its False result means a conversion, dialog or user check failed
' or was cancelled.
Imports DRATATO

Partial Public Class frm_FIN_Avans
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the controls from a saved bill and switches the form to mode 2; the passed bill
    ''' becomes m_Bill, so later SetData calls work on that same object.
    ''' </summary>
    Public Sub LoadData(ByVal oBill As FIN_Bill)
      
        Try
            ' Reset and mode switch come first, and every field below is then filled on top of
            ' that cleared state.
            ClearControls()
            SetMode(2)
            Me.m_Bill = oBill
            Me.Text = "ID: " & Me.m_Bill.ID.ToString
            lblTitle.Text = "Račun broj:" & Me.m_Bill.BROJRACUNA
            lblBROJ_RACUNA.Text = Me.m_Bill.BROJRACUNA
            Me.lblSellerOrder.Text = m_Bill.SO_LABEL
            Me.lblServisniNalog.Text = m_Bill.SERVICE_NALOG_LABEL
            Me.lblPonuda.Text = m_Bill.OFFER_LABEL
            Me.lblPaymentType.Text = Me.m_Bill.PAYMENT_TYPE
            Me.lblRezervacija.Text = m_Bill.REZERVACIJA
            Me.lblUserFactured.Text = m_Bill.USER_FACTURED
            Me.lblUserCreated.Text = m_Bill.USER_CREATED
            dtDateDocument.Value = m_Bill.DATE_DOCUMENT
            dtDateValuta.Value = m_Bill.DATE_VALUTA
            dtDateDelivered.Value = m_Bill.DATE_DELIVERED
            Me.lblUserCreated.Text = Me.m_Bill.USER_CREATED
            Me.lblDateCreated.Text = DateToString(m_Bill.DATE_CREATED, False)
            Me.lblCompany.Text = m_Bill.COMPANY_NAME
            Me.lblContact.Text = m_Bill.CONTACT_NAME
            'IZ TIPA RACUNA
            Me.lblProfitniCentar.Text = Me.m_Bill.PROFITNI_CENTAR

            Me.lblBillPaidBy.Text = Me.m_Bill.BILL_PAID_BY_AVANS
            ' The advance tax rate is kept in the form's d_pdv field, while the combo is set to
            ' the matching tax ID.
            d_pdv = m_Bill.TAX_AVANS
            cmbTAX.Value = m_Bill.TAX_ID_AVANS
            Me.lblJIR.Text = m_Bill.Fisk_fis_jir
            Me.lblZastitniKod.Text = m_Bill.Fisk_zastitni_kod
            lblBilSpec.Text = m_Bill.BS_ISPIS

            txtDescription.Text = m_Bill.DESCRIPTION
            txtParagon.Text = m_Bill.Fisk_fis_paragon_broj
            txtTOTAL.Text = m_Bill.AVANS
            txtPDV.Text = m_Bill.PDV
            Me.lblBL_FISK2_ID.Text = m_Bill.BL_FISK2_ID.ToString
            Me.lblBL_FISK2_STATUS.Text = m_Bill.BL_FISK2_STATUS

            txtPartnerNarudzbaBroj.Text = m_Bill.BL_PARTNER_NARUDZBA_BR
            Me.txtUGOVOR.Text = m_Bill.BL_UGOVOR
            Me.txtPROJEKT.Text = m_Bill.BL_PROJEKT

            ' The label shows only when the exception flag is True, since Not (x = False) reads
            ' the same as x.
            Me.lblBL_FISK2_IS_EXEPTION.Visible = Not (m_Bill.BL_FISK2_IS_EXEPTION = False)
            ' A non-empty tax-authority document ID takes over the same label, replacing its text
            ' and forcing it visible whatever the flag was.
            If m_Bill.BL_FISK2_ID_POREZNA_EVID_DOC <> "" Then
                lblBL_FISK2_IS_EXEPTION.Text = "Poslan na eizvještavanje! ID zahtjeva Porezne uprave: " & m_Bill.BL_FISK2_ID_POREZNA_EVID_DOC
                Me.lblBL_FISK2_IS_EXEPTION.Visible = True
            End If

            ' Called only after the amount, VAT and tax fields are filled, so it works from the
            ' loaded bill's values rather than cleared ones.
            CalculateAvans(False)
            ' The tax rate is converted to Decimal through its string form; for example, 25 gives
            ' the caption PDV (25.00%):.
            Set_PDV_label(CDec(Me.m_Bill.TAX_AVANS.ToString))

            SetBillLabel()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Picks one status text by precedence: a bill cancelled by another bill wins over a bill that
    ''' is itself a cancellation, which wins over a bill with nothing open (paid); otherwise the
    ''' text is blank.
    ''' </summary>
    Public Sub SetBillLabel()
        Try
            If m_Bill.BILLL_ID_STORNED_BY > 0 Then
                Me.lbl_RACUN_INFO.Text = "STORNIRAN RAČUNOM BR. " & m_Bill.BILL_STORNED_BY_BROJ
                Me.lbl_RACUN_INFO.Appearance.ForeColor = Color.Red
            ElseIf m_Bill.BILLL_ID_STORNED > 0 Then
                Me.lbl_RACUN_INFO.Text = "STORNO RAČUNA BR. " & m_Bill.BILL_STORN_BILL_BROJ
                Me.lbl_RACUN_INFO.Appearance.ForeColor = Color.Red
            ElseIf Me.m_Bill.BILL_OTVORENO = 0 Then
                Me.lbl_RACUN_INFO.Text = "PLAĆENO"
                Me.lbl_RACUN_INFO.Appearance.ForeColor = Color.Green
            Else
                Me.lbl_RACUN_INFO.Text = ""
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Starts a new bill in mode 3 from an offer, putting the offer's company, contact and label
    ''' links into m_Bill; SO_ID is zeroed because no seller order is involved.
    ''' </summary>
    Public Sub LoadOfferData(ByVal oOffer As FIN_Offer)
        Try
            ClearControls()
            SetMode(3)
            dtDateDocument.Value = Now()
            ' The due date is today plus the configured number of days; for example, a setting of
            ' 15 makes the bill due 15 days from now.
            dtDateValuta.Value = Now().AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
            dtDateDelivered.Value = Now()
            m_Bill.COMPANY_ID = oOffer.COMPANY_ID
            m_Bill.CONTACT_ID = oOffer.CONTACT_ID
            m_Bill.OFFER_ID = oOffer.ID
            m_Bill.OFFER_LABEL = oOffer.OFFER_LABEL
            m_Bill.SO_ID = 0

            lblCompany.Text = oOffer.COMPANY_NAME
            lblContact.Text = oOffer.CONTACT_NAME
            lblPonuda.Text = oOffer.OFFER_LABEL
            If G_Postavke_LOCAL.FIN_COPPY_OFFER_DESC_TO_BILL Then
                txtDescription.Text = oOffer.DESCRIPTION
            End If
            Dim sDesc As String = ""
            sDesc = "Predujam za robu i usluge iz ponude: " & oOffer.OFFER_LABEL
            ' The fixed advance text always comes first, followed on separate lines by the
            ' optional offer description and any description already on m_Bill; Trim drops the
            ' extra line breaks when those parts are empty.
            txtDescription.Text = (sDesc & vbCrLf & txtDescription.Text & vbCrLf & m_Bill.DESCRIPTION).Trim
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Works like LoadOfferData but from a seller order, and also carries the order's profit
    ''' centre; the description lists the order's articles.
    ''' </summary>
    Public Sub LoadSellerOrderData(ByVal oSellerOrder As FIN_SellerOrder)
        Try
            ClearControls()
            SetMode(3)
            dtDateDocument.Value = Now()
            dtDateValuta.Value = Now().AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
            dtDateDelivered.Value = Now()
            m_Bill.COMPANY_ID = oSellerOrder.COMPANY_ID
            m_Bill.CONTACT_ID = oSellerOrder.CONTACT_ID
            m_Bill.OFFER_ID = oSellerOrder.OFFER_ID
            m_Bill.OFFER_LABEL = oSellerOrder.OFFER_LABEL
            m_Bill.SO_ID = oSellerOrder.ID
            m_Bill.PROFITNI_CENTAR_ID = oSellerOrder.PROFITNI_CENTAR_ID
            lblProfitniCentar.Text = oSellerOrder.PROFITNI_CENTAR_NAZIV
            lblCompany.Text = oSellerOrder.COMPANY_NAME
            lblContact.Text = oSellerOrder.CONTACT_NAME
            lblSellerOrder.Text = oSellerOrder.SO_LABELA
            If G_Postavke_LOCAL.FIN_COPPY_OFFER_DESC_TO_BILL Then
                txtDescription.Text = oSellerOrder.DESCRIPTION
            End If
            Dim sDesc As String = ""

            Dim i As Integer = 0
            Dim sArticals As String = ""
            ' Joins article descriptions with comma separators, each passed through
            ' SetDateFormatIfExists with the bill's document date; for example, rows A and B give
            ' A, B.
            For i = 0 To oSellerOrder.dtArticals.Rows.Count - 1
                If sArticals.Trim <> "" Then
                    sArticals = sArticals & ", "
                End If
                sArticals = sArticals & SetDateFormatIfExists(oSellerOrder.dtArticals.Rows(i).Item("SOA_ART_OPIS"), m_Bill.DATE_DOCUMENT)
            Next
            ' With no articles, the text falls back to the order label instead of an empty list.
            If sArticals = "" Then
                sDesc = "Predujam za nalog " & oSellerOrder.SO_LABELA
            Else
                sDesc = "Predujam za: " & sArticals
            End If

            ' Unlike the offer case, any copied order description comes before the advance text.
            txtDescription.Text = (txtDescription.Text & vbCrLf & sDesc & vbCrLf & m_Bill.DESCRIPTION).Trim
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills a new bill from a service order, which also supplies offer and seller-order links; the
    ''' profit centre comes from configuration rather than from the order.
    ''' </summary>
    Public Sub LoadSN_Data(ByVal oSN As SER_Nalog)
        Try
            ClearControls()
            SetMode(3)
            dtDateDocument.Value = Now()
            dtDateValuta.Value = Now().AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
            dtDateDelivered.Value = Now()
            m_Bill.COMPANY_ID = oSN.COMPANY_ID
            m_Bill.CONTACT_ID = oSN.CONTACT_ID
            m_Bill.OFFER_ID = oSN.OFFER_ID
            m_Bill.OFFER_LABEL = oSN.OFFER_LABEL
            m_Bill.SO_ID = oSN.SO_ID
            m_Bill.SO_LABEL = oSN.SO_LABEL
            m_Bill.SERVICE_NALOG_ID = oSN.ID
            m_Bill.SERVICE_NALOG_LABEL = oSN.BROJNALOGA
            lblCompany.Text = oSN.COMPANY_NAME
            lblContact.Text = oSN.CONTACT_NAME
            lblSellerOrder.Text = oSN.SO_LABEL
            lblServisniNalog.Text = oSN.BROJNALOGA

            ' PROMET-type orders use one configured profit centre and every other type uses the
            ' other; the label shows the name looked up by that ID.
            If oSN.TIP_ID = SerNal_Tip.PROMET Then
                m_Bill.PROFITNI_CENTAR_ID = G_Postavke_DB.SER_MT_ID_SN_PRO
                lblProfitniCentar.Text = GetMjestaTroska_By_ID(G_Postavke_DB.SER_MT_ID_SN_PRO)
            Else
                m_Bill.PROFITNI_CENTAR_ID = G_Postavke_DB.SER_MT_ID_SN
                lblProfitniCentar.Text = GetMjestaTroska_By_ID(G_Postavke_DB.SER_MT_ID_SN)
            End If

            Dim sDesc As String = ""
            Dim i As Integer = 0
            Dim sArticals As String = ""
            For i = 0 To oSN.dtArticals.Rows.Count - 1
                If sArticals.Trim <> "" Then
                    sArticals = sArticals & ", "
                End If
                sArticals = sArticals & SetDateFormatIfExists(oSN.dtArticals.Rows(i).Item("SNA_ART_OPIS"), m_Bill.DATE_DOCUMENT)
            Next
            ' There is no empty-list fallback here, so with no articles the text is just the
            ' prefix Predujam za:.
            sDesc = "Predujam za: " & sArticals.Trim

            txtDescription.Text = (txtDescription.Text & vbCrLf & sDesc & vbCrLf & m_Bill.DESCRIPTION).Trim
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills a new bill from a reservation and stores its ID both as a number and as display text.
    ''' </summary>
    Public Sub LoadRezervationData(ByVal oReservation As REZ_ResoutceRezervacija)
        Try
            ClearControls()
            SetMode(3)
            dtDateDocument.Value = Now()
            dtDateValuta.Value = Now().AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
            dtDateDelivered.Value = Now()
            m_Bill.COMPANY_ID = oReservation.COMPANY_ID
            m_Bill.CONTACT_ID = oReservation.CONTACT_ID
            m_Bill.REZERVACIJA = oReservation.ID.ToString
            m_Bill.REZERVACIJA_ID = oReservation.ID
            lblCompany.Text = oReservation.COMPANY
            lblContact.Text = oReservation.CONTACT
            txtDescription.Text = m_Bill.DESCRIPTION

            Dim sArticals As String = ""
            Dim i As Integer = 0
            For i = 0 To oReservation.DT_ARTIKLI.Rows.Count - 1
                If sArticals.Trim <> "" Then
                    sArticals = sArticals & ", "
                End If
                sArticals = sArticals & SetDateFormatIfExists(oReservation.DT_ARTIKLI.Rows(i).Item("RA_ART_OPIS"), m_Bill.DATE_DOCUMENT)
            Next
            Dim sDesc As String = ""
            ' The setting chooses between a detailed text (reservation ID, reservation data and
            ' articles, each on its own line) and the plain article list.
            If G_Postavke_LOCAL.REZ_COPY_DATE_TO_DESC Then
                sDesc = "Predujam za rezervaciju: " & oReservation.ID.ToString & vbCrLf & oReservation.GetReservationData & vbCrLf & sArticals
            Else
                sDesc = "Predujam za: " & sArticals
            End If

            txtDescription.Text = (sDesc & vbCrLf & m_Bill.DESCRIPTION).Trim
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the controls back into m_Bill and completes the fields a bill needs. Most failure
    ''' paths still run to the end, so the paragon number is stored even when False is returned;
    ''' cancelling the split dialog or an exception skips it.
    ''' </summary>
    Public Function SetData() As Boolean
        Try
            ' Starts as success; each failing branch below only ever sets it to False.
            SetData = True
            m_Bill.USR_ID_CREATED = G_Korisnik_Logged.ID
            m_Bill.DATE_CREATED = Now()
            m_Bill.DATE_DOCUMENT = dtDateDocument.Value
            m_Bill.DATE_VALUTA = dtDateValuta.Value
            m_Bill.DATE_DELIVERED = dtDateDelivered.Value
            m_Bill.DESCRIPTION = txtDescription.Text
            ' CDbl throws on text that isn't a number, and the outer handler turns that into a
            ' message and a False result.
            m_Bill.PRICE = CDbl(txtNETTO.Text)
            m_Bill.PDV = CDbl(txtPDV.Text)
            m_Bill.TAX_ID_AVANS = CInt(cmbTAX.SelectedItem.DataValue)
            m_Bill.AVANS = CDbl(txtTOTAL.Text)
            m_Bill.BL_IS_PP_MARZA = IS_TAX_PP_MARZA(CInt(cmbTAX.Value))
            ' The fiscal total is the advance rounded to two decimals, so 125.456 becomes 125.46;
            ' the payment split below is compared against this value.
            m_Bill.Fisk_total = Math.Round(m_Bill.AVANS, 2)
            m_Bill.BL_PARTNER_NARUDZBA_BR = txtPartnerNarudzbaBroj.Text
            m_Bill.BL_UGOVOR = txtUGOVOR.Text
            m_Bill.BL_PROJEKT = txtPROJEKT.Text


            ' For margin-scheme tax, the default margin note must appear in the description: it is
            ' set when the description is Nothing, appended on a new line when absent, and left
            ' alone when already present.
            If m_Bill.BL_IS_PP_MARZA Then
                If m_Bill.DESCRIPTION Is Nothing Then
                    m_Bill.DESCRIPTION = G_Postavke_DB.SYS_PP_MARZA_DEFAULT_DESC
                Else
                    If m_Bill.DESCRIPTION.IndexOf(G_Postavke_DB.SYS_PP_MARZA_DEFAULT_DESC) = -1 Then
                        m_Bill.DESCRIPTION = m_Bill.DESCRIPTION & vbCrLf & G_Postavke_DB.SYS_PP_MARZA_DEFAULT_DESC
                        m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Trim
                    End If
                End If
            End If
            'UPISIVANJE TEKSTA IZUZECA POREZNE UPRAVE
            If m_Bill.SetExeptionsDescriptions Then
                ' The textbox is refreshed only when SetExeptionsDescriptions returns True.
                txtDescription.Text = m_Bill.DESCRIPTION
            End If
            If m_Bill.BILLL_ID_STORNED > 0 Then
                m_Bill.BILL_TYPE_ID = BillType.Avans
            Else
                m_Bill.BILL_TYPE_ID = BillType.Avans
            End If

            ' Payment types that allow several payments, or fiscal sign O, keep the three-part
            ' split. The split dialog opens only when the rounded parts don't match the fiscal
            ' total; for example, 100 + 25.46 + 0 against 125.46 skips it.
            If GetPayment_OpenMultiPaymentOption_ByID(m_Bill.PAYMENT_TYPE_ID) Or m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "O" Then
                If Math.Round(m_Bill.BL_TOTAL1 + m_Bill.BL_TOTAL2 + m_Bill.BL_TOTAL3, 2) <> m_Bill.Fisk_total Then
                    Using fMP As New frm_FIN_PaymentTypeMulty(m_Bill)
                    fMP.SetMode(1)
                    ' Closing the split dialog without OK abandons the whole save before any user
                    ' check runs.
                    If fMP.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                        SetData = False
                        Exit Function
                    End If
                    End Using
                End If
            Else
                ' Any other payment type puts the full fiscal total on the bill's own payment type
                ' and clears slots two and three.
                m_Bill.BL_TOTAL1 = m_Bill.Fisk_total
                m_Bill.BL_NP1_ID = m_Bill.PAYMENT_TYPE_ID
                m_Bill.BL_TOTAL2 = 0
                m_Bill.BL_NP2_ID = 0
                m_Bill.BL_TOTAL3 = 0
                m_Bill.BL_NP3_ID = 0
            End If

            ' Bills dated on or after G_DATE_FISKAL2 that have a company and fiscal sign T are
            ' marked with process P4.
            If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" Then
                m_Bill.BL_FISK2_PROCES = "P4"
            End If

            ' Only new bills (mode 3) get an invoicing user assigned here.
            If m_mode = 3 Then 'PROVJERA AKO JE KOD NOVOG RAČUNA
                If varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE Then
                    Try
                        ' When configured, a password prompt identifies who closes the bill. That
                        ' user, not the logged-in one, becomes both the invoicing and the creating
                        ' user, but only if the login succeeds, the account is active and it may
                        ' administer bills.
                        Using FrPWD As New frm_HELP_EditTxt_ORIG("", False, "Unesite šifru korisnika", 50, True, True, False)
                        If FrPWD.ShowDialog = Windows.Forms.DialogResult.OK Then
                            Dim f As New DRATATO.frm_BASE_DB_Get
                            f.SetAction(123, FrPWD.CHOSED_VALUE.Trim)
                            f.ShowDialog()
                            If f.isOK Then
                                Dim oUSR = f.ResObj
                                If oUSR.CanUserLogin Then
                                    If oUSR.USR_IS_ACTIVE Then
                                        If oUSR.USR_CAN_ADMINISTRATE_BILLS Then
                                            m_Bill.USR_ID_FACTURED = oUSR.ID
                                            m_Bill.USR_ID_CREATED = oUSR.ID
                                        Else
                                            MessageBox.Show("Korisnik nema pravo administracije računa!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            SetData = False
                                        End If
                                    Else
                                        MessageBox.Show("Neaktivan korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        SetData = False
                                    End If
                                Else
                                    MessageBox.Show("Neispravna šifra!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    SetData = False
                                End If
                            Else
                                MessageBox.Show(f.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                SetData = False
                            End If
                            f.Dispose()
                        Else
                            SetData = False
                        End If
                        End Using

                    Catch ex As Exception
                        ' Any exception inside the authentication dialogs rejects the save without
                        ' a message.
                        SetData = False
                    End Try
                Else
                    ' Without authentication, the logged-in user is set only when no invoicing
                    ' user exists yet, so an already assigned one is kept.
                    If m_Bill.USR_ID_FACTURED = 0 Then
                        m_Bill.USR_ID_FACTURED = G_Korisnik_Logged.ID
                        m_Bill.USR_ID_CREATED = G_Korisnik_Logged.ID
                    End If
                End If
            End If
            m_Bill.Fisk_fis_paragon_broj = txtParagon.Text


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            SetData = False
        End Try
    End Function
    ''' <summary>
    ''' Shows the tax rate with two decimals in the VAT caption; for example, 13 gives PDV
    ''' (13.00%):.
    ''' </summary>
    Public Sub Set_PDV_label(ByVal value As Decimal)
        Try
            lblPDV_static.Text = "PDV (" & value.ToString("#0.00") & "%):"
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
