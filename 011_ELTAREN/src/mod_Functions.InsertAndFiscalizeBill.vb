' Validates a bill, fills in missing payment details through dialogs, saves it, and then
' fiscalizes it and reports its items to the FIS service when those features are switched on.
' InsertAndFiskalBill runs its checks in a fixed order: currency against document year, FIS
' product verification, work-hours login, shift, payment type, closing rules, items, company and
' due date, payment split, then premises and device labels. A failed check shows a message and
' returns False before m_Bill.Insert, so nothing is stored. Once Insert has run, the bill stays
' saved even if later steps fail. StartECHO is called before each real-time fiscal request, and
' the shared G_ECHO_PASS flag keeps it sending echoes only until one succeeds.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Reporting.WinForms
Imports System.Windows.Forms
Imports BarcodeControl
Imports System.Web.Script.Serialization
Imports VT.Fiskalizacija
Imports DRATATO

Partial Public Module mod_Functions

    ''' <summary>
    ''' Returns True only when the bill was inserted and every step after Insert finished without an
    ''' early return. Fiscalization errors reported by the wait form are shown as messages but do
    ''' not make the result False. m_Bill is ByRef because the fiscal wait form can hand back a
    ''' replacement bill object, and the caller then receives that object. When AskForDateValute is
    ''' set and the payment sign is "T", the user is asked for the due date.
    ''' </summary>
    Public Function InsertAndFiskalBill(ByRef m_Bill As FIN_Bill, Optional AskForDateValute As Boolean = False) As Boolean
        Dim res As Boolean = False
        Dim atr_ID As Integer
        Dim iReturn As Integer
        Dim deleted As Boolean
        Dim bl_verifyAaccounts As Boolean
        Try
            ' Cleared first so that the FIS send block near the end runs only when this call
            ' itself found FIS products on the bill and raised the level to 1.
            m_Bill.BL_FIS_LEVEL = 0

            ' The document year must match the base currency. HRK rejects years after the switch
            ' year and EUR rejects years before it, so a bill cannot be issued in a currency that
            ' does not apply to its date.
            If m_Bill.DATE_DOCUMENT.Year > 2022 And G_Postavke_DB.BASE_VALUTA_ISO = "HRK" Then
                MessageBox.Show("Datum dokumenta nije podržan za valutu HRK!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return res
            ElseIf m_Bill.DATE_DOCUMENT.Year < 2023 And G_Postavke_DB.BASE_VALUTA_ISO = "EUR" Then
                MessageBox.Show("Datum dokumenta nije podržan za valutu EUR!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return res
            End If

            If G_Postavke_DB.FIS_ACTIVE Then
                If m_Bill.BILL_TYPE_ID <> 2 And m_Bill.BILL_TYPE_ID <> 5 Then 'NE POTICAT STORNO I PONUDU
                    Dim drFIS As New API_FIS
                    Dim prod As FIS_PRODUCT
                    Dim verif As New FIS_VERIFIKACIJA

                    'PROVJERA ajkoveMjestaKojaIzdajuRoben 
                    bl_verifyAaccounts = False
                    ' Only rows that are not deleted and have a positive article ID are looked up,
                    ' and each one with a FIS product joins the verification list. An iReturn
                    ' above 1 for any article marks the whole bill as needing customer
                    ' verification, and no later article resets the flag to False.
                    For i As Integer = 0 To m_Bill.dtImput.Rows.Count - 1
                        atr_ID = GetValue(m_Bill.dtImput.Rows(i), "ARTIKAL_ID")
                        deleted = GetValue(m_Bill.dtImput.Rows(i), "DELETED")
                        If Not deleted And atr_ID > 0 Then
                            If verif.products Is Nothing Then verif.products = New List(Of FIS_PRODUCT)
                            prod = drFIS.GetFIS_Product_by_Artical_ID(atr_ID, iReturn)
                            If iReturn > 1 Then bl_verifyAaccounts = True
                            If prod IsNot Nothing Then verif.products.Add(prod)
                        End If
                    Next
                    ' When no FIS products were found, the level stays 0 and no customer OIB is
                    ' required.
                    If verif.products IsNot Nothing AndAlso verif.products.Count > 0 Then
                        m_Bill.BL_FIS_LEVEL = 1
                        ' With no customer OIB set and no article demanding verification, the bill
                        ' falls back to the company's own OIB with usage type 1. Otherwise the
                        ' customer verification must succeed, or the bill is abandoned.
                        If m_Bill.BL_FIS_CUST_OIB = "" Then
                            If bl_verifyAaccounts = False Then
                                m_Bill.BL_FIS_CUST_OIB = G_Postavke_DB.COMPANY.OIB
                                m_Bill.BL_FIS_CUST_USAGETYPECODE = 1
                            Else
                                If drFIS.FIS_VERIFIKACIJA_BILL_CUSTOMER(m_Bill) = False Then
                                    Return res
                                End If
                            End If
                        End If
                        verif.customerOib = m_Bill.BL_FIS_CUST_OIB

                        ' The whole product list is verified against the customer OIB in one call,
                        ' and a False result abandons the bill before anything is saved.
                        If drFIS.FIS_VERIFIKACIJA_PRODUCT_LIST(verif) = True Then
                        Else
                            Return res
                        End If
                    End If
                End If
            End If

            If G_Postavke_DB.RS_MODULE_ACTIVE Then
                If G_Postavke_DB.RS_BILL_BLOCK_IF_NOT_LOGGRD Then
                    ' The logged-in user table is cached in G_RS_LOGIRANI_KORISNICI and fetched
                    ' only while it is Nothing. If the fetch fails, an error is shown and
                    ' execution continues with the table still Nothing, so the loop below runs
                    ' zero times and the bill is blocked.
                    If G_RS_LOGIRANI_KORISNICI Is Nothing Then
                        Dim filter As New BASE_FILTER
                        Dim db As New frm_BASE_DB_Get
                        db.SetAction(211, filter)
                        db.ShowDialog()
                        If db.isOK Then
                            Try
                                G_RS_LOGIRANI_KORISNICI = db.ResObj
                            Catch ex As Exception
                                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try
                        Else
                            MessageBox.Show(db.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                        db.Dispose()
                    End If

                    Dim bl_verify As Boolean = False
                    ' A missing table gives an upper bound of -1, so the loop does not run and
                    ' bl_verify stays False. The first row whose RS_USER_ID matches the invoicing
                    ' user decides the outcome, and later rows for the same user are not examined.
                    For add As Integer = 0 To If(G_RS_LOGIRANI_KORISNICI Is Nothing, -1, G_RS_LOGIRANI_KORISNICI.Rows.Count - 1)
                        If m_Bill.USR_ID_FACTURED = GetValue(G_RS_LOGIRANI_KORISNICI.Rows(add), "RS_USER_ID") Then
                            bl_verify = True
                            If G_Postavke_DB.RS_BILL_BLOCK_IF_EXPECTED_DATE_REACHED Then
                                Dim DateExpectedEND As Date = GetValue(G_RS_LOGIRANI_KORISNICI.Rows(add), "RS_DATE_EXPECTED_END")
                                ' The expected end is compared with the current time, so a user
                                ' whose expected end has already passed is blocked even while
                                ' still logged in.
                                If DateExpectedEND < Now Then
                                    MessageBox.Show("Korisnikov 'Očekivani završetak rada' je prekoračen. Molimo odjavite se iz modula 'RADNI SATI'!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Return res
                                End If
                            End If
                            Exit For
                        End If
                    Next
                    If bl_verify = False Then
                        MessageBox.Show("Korisnik nije prijavljen u modulu 'RADNI SATI'!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return res
                    End If
                End If
            End If

            If G_Postavke_DB.RS_MODULE_SMJENE_ACTIVE Then
                If G_Postavke_DB.RS_BILL_BLOCK_IF_NOT_IN_SMJENA Then
                    ' The shift table is reloaded when it was never loaded or when the cached
                    ' start-of-day differs from today's start-of-day. A session that runs past
                    ' midnight therefore fetches the new day's shifts.
                    If G_RS_SMJENE_DT Is Nothing Or Not G_RS_SMJENE_DATE = DateToMinHour(Now) Then
                        Dim filter As New BASE_FILTER
                        filter.TYPE_ID = 2
                        filter.DateFrom = DateToMinHour(Now)
                        filter.DateTo = DateToMaxHour(Now)
                        Dim db As New frm_BASE_DB_Get
                        db.SetAction(210, filter)
                        db.ShowDialog()
                        If db.isOK Then
                            Try
                                G_RS_SMJENE_DT = db.ResObj
                                ' The cached day is taken from the filter, so the next call
                                ' compares against the same start-of-day value.
                                G_RS_SMJENE_DATE = filter.DateFrom
                            Catch ex As Exception
                                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try
                        Else
                            MessageBox.Show(db.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                        db.Dispose()
                    End If

                    Dim bl_verify As Boolean = False
                    ' A matching user passes only if now lies strictly between RS_DATE_START and
                    ' RS_DATE_STOP. A user with several shift rows passes if any one of them
                    ' covers the current moment; for example, with rows 06:00–14:00 and
                    ' 14:00–22:00 at 15:00, the second row passes.
                    For add As Integer = 0 To If(G_RS_SMJENE_DT Is Nothing, -1, G_RS_SMJENE_DT.Rows.Count - 1)
                        If m_Bill.USR_ID_FACTURED = GetValue(G_RS_SMJENE_DT.Rows(add), "RS_USER_ID") Then
                            Dim DateExpectedStart As Date = GetValue(G_RS_SMJENE_DT.Rows(add), "RS_DATE_START")
                            Dim DateExpectedEND As Date = GetValue(G_RS_SMJENE_DT.Rows(add), "RS_DATE_STOP")
                            If DateExpectedStart < Now And DateExpectedEND > Now Then
                                bl_verify = True
                                Exit For
                            End If
                        End If
                    Next
                    If bl_verify = False Then
                        MessageBox.Show("Korisnik nije u 'SMJENI'!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return res
                    End If
                End If
            End If

            ' A bill without a payment type gets one from the chooser. A positive ID copies the
            ' name, ID and fiscal sign. ID -1 opens the payment connector for a sale of
            ' Fisk_total, and that connector must set PAYMENT_TYPE_ID on the bill itself. Any
            ' other choice, or a cancelled dialog, abandons the bill.
            If m_Bill.PAYMENT_TYPE_ID = 0 Then
                Dim disc As New frm_BASE_PaymentTypeista(True, False, False, False, G_Postavke_DB.FIN_MONRY_PAYMENT_ACTIVE)
                If disc.ShowDialog = DialogResult.OK Then
                    If disc.CHOSED_PT_ID > 0 Then
                        m_Bill.PAYMENT_TYPE = disc.CHOSED_PT_NAME
                        m_Bill.PAYMENT_TYPE_ID = disc.CHOSED_PT_ID
                        m_Bill.PAYMENT_TYPE_FISKAL_SIGN = disc.CHOSED_PT_FISKAL_SIGN
                    ElseIf disc.CHOSED_PT_ID = -1 Then
                        Dim mon As New frm_MONRY_CONNECTOR(MONRY_COMMAND_INDEX.SALE, m_Bill.Fisk_total, m_Bill, 0, Nothing)
                        mon.ShowDialog()
                        mon.Dispose()

                        If m_Bill.PAYMENT_TYPE_ID = 0 Then
                            Return res
                        End If
                    Else
                        Return res
                    End If
                Else : Return res
                End If
            End If

            Dim verif_string As String
            ' IsAlowedToCloseBill returns a blocking reason as text, and an empty string lets the
            ' bill be closed.
            verif_string = IsAlowedToCloseBill(m_Bill)
            If verif_string <> "" Then
                MessageBox.Show(verif_string, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return res
            End If

            If m_Bill.BILL_TYPE_ID <> 2 And m_Bill.BILL_TYPE_ID <> 5 Then 'NE GENERIRA STAVKE NA STORNO VELJEPRODAJA
                ' Rows are counted through a DataView filtered on DELETED = 0, so a bill whose
                ' rows are all marked deleted counts as empty and is refused.
                Dim dv As New DataView(m_Bill.dtImput)
                dv.RowFilter = "DELETED =0"
                If dv.Count = 0 Then
                    MessageBox.Show(str_pageKonobarTouch_Msg_NoArticles, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If
            End If

            ' The same chooser as above, reached only if PAYMENT_TYPE_ID is still 0 at this point.
            If m_Bill.PAYMENT_TYPE_ID = 0 Then
                Dim disc As New frm_BASE_PaymentTypeista(True, False, False, False, G_Postavke_DB.FIN_MONRY_PAYMENT_ACTIVE)
                If disc.ShowDialog = DialogResult.OK Then
                    If disc.CHOSED_PT_ID > 0 Then
                        m_Bill.PAYMENT_TYPE = disc.CHOSED_PT_NAME
                        m_Bill.PAYMENT_TYPE_ID = disc.CHOSED_PT_ID
                        m_Bill.PAYMENT_TYPE_FISKAL_SIGN = disc.CHOSED_PT_FISKAL_SIGN
                    ElseIf disc.CHOSED_PT_ID = -1 Then
                        Dim mon As New frm_MONRY_CONNECTOR(MONRY_COMMAND_INDEX.SALE, m_Bill.Fisk_total, m_Bill, 0, Nothing)
                        mon.ShowDialog()
                        mon.Dispose()

                        If m_Bill.PAYMENT_TYPE_ID = 0 Then
                            Return res
                        End If
                    Else
                        Return res
                    End If
                Else : Return res
                End If
            End If

            ' When this setting is on, a payment sign of "T" requires a company on the bill.
            If G_Postavke_DB.FIN_BILL_COMPANY_MANDATORY Then
                If m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" Then
                    If m_Bill.COMPANY_ID = 0 Then
                        MessageBox.Show("Za odabrani način plaćanja potrebno je unijeti firmu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return res
                    End If
                End If
            End If
            ' The block-list and payment-delay checks apply only to bill types other than 1, 2, 4
            ' and 5, and only when a company is set.
            If m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" And Not m_Bill.BILL_TYPE_ID = 2 And Not m_Bill.BILL_TYPE_ID = 5 And Not m_Bill.BILL_TYPE_ID = 1 And Not m_Bill.BILL_TYPE_ID = 4 Then 'NE TRIBA NA STONRO DOBAVLJEVALIS I PONUDE
                If m_Bill.COMPANY_ID <> 0 Then
                    Dim comp As New BASE_Company(m_Bill.COMPANY_ID, "")
                    If comp.COMP_IS_BLOCKED Then
                        MessageBox.Show("Firma je na blok listi i nije dozvoljeno izdavanje robe!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return res
                    ElseIf G_Postavke_DB.FIN_STOP_TRANSACTION_WITHOUT_DELAY Then
                        ' A company with zero payment delay may only have a due date on the same
                        ' calendar day as the document. Both dates pass through DateToMaxHour, so
                        ' the time of day does not matter.
                        If comp.ODGODA_PLACANJA = 0 And Not DateToMaxHour(m_Bill.DATE_VALUTA) = DateToMaxHour(m_Bill.DATE_DOCUMENT) Then
                            MessageBox.Show("Firma nema odgodu plaćanja te nije dozvoljeno odobrenje valute plaćanja veće od datuma računa!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Return res
                        End If
                    End If
                End If

            End If

            If m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" Then
                If AskForDateValute Then
                    Dim frm As New frm_HELP_Date_ENTER("Unesite željeni datum valute", m_Bill.DATE_VALUTA)
                    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        ' The chosen due date is accepted when its day is not before the
                        ' document's day, so the same day is accepted. If the date dialog is
                        ' cancelled, the existing due date is kept and processing continues.
                        If Not DateToMinHour(m_Bill.DATE_DOCUMENT) > DateToMinHour(frm.CHOSED_VALUE) Then
                            m_Bill.DATE_VALUTA = frm.CHOSED_VALUE
                        Else
                            MessageBox.Show("Datum valute mora viti veći od datuma računa!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Return res
                        End If
                    End If
                End If
            ElseIf m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "G" Or m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "K" Then
                ' For signs "G" and "K", the due date is forced to the document date.
                m_Bill.DATE_VALUTA = m_Bill.DATE_DOCUMENT
            End If

            ' For payment types with the multi-payment option, the split dialog opens when the
            ' three parts, summed and rounded to two decimals, differ from Fisk_total, or when no
            ' first payment type is set. For example, parts 60.004, 40 and 0 sum to 100.004, which
            ' rounds to 100.00 and matches a total of 100.00, so with BL_NP1_ID set no dialog
            ' appears.
            If DRATATO.mod_Functions.GetPayment_OpenMultiPaymentOption_ByID(m_Bill.PAYMENT_TYPE_ID) Then
                If Math.Round(m_Bill.BL_TOTAL1 + m_Bill.BL_TOTAL2 + m_Bill.BL_TOTAL3, 2) <> m_Bill.Fisk_total Or m_Bill.BL_NP1_ID = 0 Then
                    Dim typeMany As New frm_FIN_PaymentTypeMulty(m_Bill)
                    typeMany.LoadData(m_Bill, 1)
                    If typeMany.ShowDialog <> Windows.Forms.DialogResult.OK Then
                        Return res
                    End If
                End If

                ' When only one part is non-zero, its payment type becomes the bill's payment
                ' type; for example, totals 0, 100, 0 give BL_NP2_ID. All three parts being zero
                ' also takes the first branch. With two or three non-zero parts, PAYMENT_TYPE_ID
                ' keeps its current value.
                If m_Bill.BL_TOTAL2 = 0 And m_Bill.BL_TOTAL3 = 0 Then
                    m_Bill.PAYMENT_TYPE_ID = m_Bill.BL_NP1_ID
                ElseIf m_Bill.BL_TOTAL1 = 0 And m_Bill.BL_TOTAL3 = 0 Then
                    m_Bill.PAYMENT_TYPE_ID = m_Bill.BL_NP2_ID
                ElseIf m_Bill.BL_TOTAL1 = 0 And m_Bill.BL_TOTAL2 = 0 Then
                    m_Bill.PAYMENT_TYPE_ID = m_Bill.BL_NP3_ID
                End If
            Else
                ' A single payment type puts the whole Fisk_total in slot 1 with this payment type
                ' and zeroes slots 2 and 3.
                m_Bill.BL_TOTAL1 = m_Bill.Fisk_total
                m_Bill.BL_NP1_ID = m_Bill.PAYMENT_TYPE_ID
                m_Bill.BL_TOTAL2 = 0
                m_Bill.BL_NP2_ID = 0
                m_Bill.BL_TOTAL3 = 0
                m_Bill.BL_NP3_ID = 0
            End If


            ' With fiscalization on, the document time is reset to the moment of saving, after all
            ' validations above. This is the time that goes into the protective code and the FIS
            ' sale date.
            If G_Postavke_DB.FIN_FISKAL_ACTIVE Then
                m_Bill.DATE_DOCUMENT = Now
            End If

            ' Types 7, 8 and 11 take the premises and device labels and IDs from the _MP globals.
            ' Types 2 and 5 do the same when G_LicenceStruct.IS_Prodaja_Registered is False. Every
            ' other case takes them from the _VP globals.
            If m_Bill.BILL_TYPE_ID = 7 Or m_Bill.BILL_TYPE_ID = 8 Or m_Bill.BILL_TYPE_ID = 11 Or ((m_Bill.BILL_TYPE_ID = 2 Or m_Bill.BILL_TYPE_ID = 5) And Not G_LicenceStruct.IS_Prodaja_Registered) Then
                m_Bill.Fisk_ozn_pos_pros = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
                m_Bill.Fisk_ozn_nap_uredaja = G_NAPLATNI_UREDJAJ_MP.OZNAKA
                m_Bill.Fisk_ozn_pos_pros_ID = G_POSLOVNI_PROSTOR_MP.ID
                m_Bill.Fisk_ozn_nap_uredaja_ID = G_NAPLATNI_UREDJAJ_MP.ID
            Else
                m_Bill.Fisk_ozn_pos_pros = G_POSLOVNI_PROSTOR_VP.v_oznaka_poslovnog_prostora
                m_Bill.Fisk_ozn_nap_uredaja = G_NAPLATNI_UREDJAJ_VP.OZNAKA
                m_Bill.Fisk_ozn_pos_pros_ID = G_POSLOVNI_PROSTOR_VP.ID
                m_Bill.Fisk_ozn_nap_uredaja_ID = G_NAPLATNI_UREDJAJ_VP.ID
            End If

            ' A bill whose specification differs from the default one can override the premises
            ' and device with those stored on its specification. Any error while loading the
            ' specification is ignored, and the labels chosen above stay in place.
            If m_Bill.BS_ID <> G_Postavke_DB.BILL_VRSTA_ID Then
                Try
                    Dim bs As New FIN_BillSpecification(m_Bill.BS_ID)
                    If bs.NU_ID > 0 And bs.PP_ID Then
                        m_Bill.Fisk_ozn_pos_pros = bs.PP_OZNAKA
                        m_Bill.Fisk_ozn_nap_uredaja = bs.NU_NAME
                        m_Bill.Fisk_ozn_pos_pros_ID = bs.PP_ID
                        m_Bill.Fisk_ozn_nap_uredaja_ID = bs.NU_ID
                    End If
                Catch ex As Exception

                End Try
            End If

            ' From the cutoff date on, only bills with a company and payment sign "T" skip
            ' fiscalization, and every other bill needs it. Before the cutoff, the flag comes from
            ' the payment type's own setting.
            If m_Bill.DATE_DOCUMENT >= CDate("2026-1-1") Then
                If m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" Then
                    m_Bill.PAYMENT_TYPE_NEED_FISKAL = False
                Else
                    m_Bill.PAYMENT_TYPE_NEED_FISKAL = True
                End If
            Else
                m_Bill.PAYMENT_TYPE_NEED_FISKAL = DRATATO.mod_Functions.GetPaymentType_IS_FISKAL_ByID(m_Bill.PAYMENT_TYPE_ID)
            End If

            ' The delivery flags are cleared before Insert, so the stored row starts as not yet
            ' sent. They are set again only if a fiscal request is made below.
            m_Bill.Fisk_naknadna_dostava = False
            m_Bill.Fisk_fis_vrijeme_slanja = Nothing
            m_Bill.Insert()

            ' Recorded right after Insert, so the global holds this bill's ID even if
            ' fiscalization later fails.
            G_LAST_BILL_ID = m_Bill.ID

            If m_Bill.PAYMENT_TYPE_NEED_FISKAL = True And G_Postavke_DB.FIN_FISKAL_ACTIVE = True Then
                ' The echo check runs before the real request and sends nothing once an echo has
                ' already passed.
                StartECHO()
                ' The protective code is computed after Insert from the company OIB, document
                ' time, bill number, premises, device and total, so it reflects the values as
                ' saved.
                m_Bill.Fisk_zastitni_kod = G_CERTIFIKAT.Dohvati_ZASTITNI_KOD(G_Postavke_DB.COMPANY.OIB, m_Bill.DATE_DOCUMENT, m_Bill.BROJ, m_Bill.Fisk_ozn_pos_pros, m_Bill.Fisk_ozn_nap_uredaja, m_Bill.Fisk_total)
                ' A UUID is generated only when the field is blank, so a bill that already carries
                ' one keeps it.
                If m_Bill.Fisk_uuid.Trim = "" Then
                    m_Bill.Fisk_uuid = System.Guid.NewGuid.ToString()
                End If

                m_Bill.Fisk_naknadna_dostava = False
                m_Bill.Fisk_fis_vrijeme_slanja = Now

                Dim fis As New frm_PUBLIC_fiskalizacija_please_wait(varConfig_FISKALIZACIJA.v_HostName, G_CERTIFIKAT, WebService_Info.RACUN_REALTIME, m_Bill)
                fis.ShowDialog()

                ' When the wait form returns a bill object, it replaces m_Bill, and the caller
                ' sees it through ByRef. Without a returned object, the send time is cleared again
                ' so the bill is stored as not sent.
                Dim mb As FIN_Bill = fis.var_ResultObject
                If mb IsNot Nothing Then
                    m_Bill = mb
                Else
                    m_Bill.Fisk_naknadna_dostava = False
                    m_Bill.Fisk_fis_vrijeme_slanja = Nothing
                End If

                ' An error description from the wait form is shown in preference to the server
                ' error held in Fisk_greska, and only one of the two is displayed.
                If Not fis.Var_ErrorDescription = "" Then
                    MessageBox.Show(str_UC_Touch_Kon_FiskError_SYS_ERROR & " : " & fis.Var_ErrorDescription, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ElseIf Not m_Bill.Fisk_greska = "" Then
                    MessageBox.Show(str_UC_Touch_Kon_FiskError_SERVER_ERROR & " : " & str_UC_Touch_Kon_FiskError_VijemeObrade & " " & m_Bill.Fisk_fis_vrijeme_obrade.ToString("dd.MM.yyyy. HH:mm:ss") & " - " & m_Bill.Fisk_greska, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                fis.Dispose()
                ' The fiscal fields are written back whether or not the request succeeded.
                m_Bill.UpdateFiskal()
            End If


            If G_Postavke_DB.FIS_ACTIVE Then
                ' This sending pass reads the saved item table dtArticals with its BA_ columns,
                ' not the input table used for verification. It also carries over the verification
                ' flag set during the first pass.
                If m_Bill.BL_FIS_LEVEL = 1 Then
                    Try
                        Dim drFIS As New API_FIS
                        Dim prod As FIS_PRODUCT
                        Dim arts As New List(Of FIS_BILL_ITEM_SEND)
                        Dim LocalPrice As Double
                        Dim LocalCount As Double
                        deleted = False
                        For i As Integer = 0 To m_Bill.dtArticals.Rows.Count - 1
                            LocalPrice = GetValue(m_Bill.dtArticals.Rows(i), "BA_MPC_WITH_DISCOUNT")
                            LocalCount = GetValue(m_Bill.dtArticals.Rows(i), "BA_COUNT")
                            atr_ID = GetValue(m_Bill.dtArticals.Rows(i), "BA_ART_ID")
                            If Not deleted And atr_ID > 0 Then
                                prod = drFIS.GetFIS_Product_by_Artical_ID(atr_ID, iReturn)

                                If Not prod Is Nothing Then
                                    Dim bis As New FIS_BILL_ITEM_SEND
                                    bis.oibCustomer = m_Bill.BL_FIS_CUST_OIB
                                    bis.oibSeller = DRATATO.mod_Functions.GetUser_OIB_ByID(m_Bill.USR_ID_FACTURED)
                                    bis.packagingId = prod.packagingId
                                    bis.pppId = prod.pppId
                                    bis.dateOfSale = m_Bill.DATE_DOCUMENT.ToString("yyyy-MM-dd")
                                    bis.pricePerPackage = LocalPrice
                                    bis.quantityPerPackage = LocalCount
                                    ' The transaction ID joins the bill number and the document
                                    ' year with a hyphen, so equal bill numbers in different years
                                    ' stay distinct.
                                    bis.transactionId = m_Bill.BROJRACUNA & "-" & m_Bill.DATE_DOCUMENT.Year.ToString
                                    arts.Add(bis) 'ima pravo preuzimanja

                                    If iReturn > 1 Then bl_verifyAaccounts = True
                                End If
                            End If
                        Next

                        If arts.Count > 0 Then
                            m_Bill.BL_FIS_LEVEL = 1
                            If m_Bill.BL_FIS_CUST_OIB = "" Then
                                If bl_verifyAaccounts = False Then
                                    m_Bill.BL_FIS_CUST_OIB = G_Postavke_DB.COMPANY.OIB
                                    m_Bill.BL_FIS_CUST_USAGETYPECODE = 1
                                Else
                                    ' A failed customer verification here returns False, although
                                    ' the bill has already been inserted and, where required,
                                    ' fiscalized.
                                    If drFIS.FIS_VERIFIKACIJA_BILL_CUSTOMER(m_Bill) = False Then
                                        Return res
                                    End If
                                End If
                            End If
                        End If

                        ' The bill's send flag is updated only when the FIS service accepts the
                        ' item list. An exception anywhere in this block is swallowed, leaving the
                        ' saved bill in place and the result True.
                        If drFIS.FIS_SEND_BILL_DATA(arts) = True Then
                            m_Bill.BILL_UpdateFIS_BILL_SEND()
                        End If

                    Catch ex As Exception

                    End Try
                End If
            End If

            ' The debt note is added last, after all fiscal steps.
            If G_Postavke_DB.FIN_AUTO_DEBT_ON_BILL Then
                m_Bill.Update_Napomena_With_Debt()
            End If

            res = True
        Catch ex As Exception
            res = False
            ' Any exception is rethrown with the same message and inner exception, so callers
            ' receive an exception rather than a False result.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return res
    End Function

    ''' <summary>
    ''' Sends a single echo request through the fiscal wait form and sets G_ECHO_PASS only when no
    ''' error description comes back, so a failed echo is retried on the next call. All exceptions
    ''' are swallowed, so a failed echo never stops billing.
    ''' </summary>
    Public Sub StartECHO()
        Try
            If G_ECHO_PASS = False Then
                Dim echo As New cls_fis_ws_echo
                echo.EchoMessage = "TELRAVO ECHO"
                Dim hostname As String = varConfig_FISKALIZACIJA.v_HostName
                Dim ifis As New frm_PUBLIC_fiskalizacija_please_wait(hostname, Nothing, WebService_Info.ECHO, echo)
                ifis.ShowDialog()

                echo = ifis.var_ResultObject
                If ifis.Var_ErrorDescription = "" Then
                    G_ECHO_PASS = True
                End If
                ifis.Dispose()
            End If
        Catch ex As Exception

        End Try
    End Sub


End Module
