' Loads one bill by its ID into this object's fields and data tables, and updates its description
' text from tax descriptions. New(iID) stores the ID and then calls Refresh, which needs ID to be
' set before it queries the finance data layer. Refresh reads a multi-table DataSet: the first
' table supplies the scalar fields, and the later tables, taken by position, become the detail
' tables. After loading, Refresh works out whether the payment type needs fiscalisation and can
' complete a missing Fisk_zastitni_kod. SetExeptionsDescriptions adds tax descriptions for
' zero-PDV lines in m_dtImput, and for certain bill types, to DESCRIPTION.
Imports System.Data.SqlClient
Imports System.Collections.Generic

Imports DRATATO.mod_Global

Partial Public Class FIN_Bill

    '-----------------------------------------------------------------------------------------------------------
    Sub Refresh()
        ' A new data-layer object is built on every Refresh call from the global connection
        ' string, so nothing is shared between calls.
        Dim DAL_FIN As New DAL_DB_FINANCE(DRATATO.mod_Global.G_ConString)
        Try
            Dim ds As DataSet
            ' The query is keyed only by the current ID. The result holds the bill header in table
            ' 0 and the articles in table 1, and may hold up to five more tables that are read by
            ' position further down.
            ds = DAL_FIN.BILL_GetByID(ID)
            ' When the header table is empty, no field or table is touched and no error is raised,
            ' so the object keeps whatever values it had, for example only the ID set by the
            ' constructor.
            If ds.Tables(0).Rows.Count > 0 Then
                ' ID is overwritten from the header row, so it matches the stored BL_ID once
                ' Refresh returns.
                ID = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_ID")
                BROJRACUNA = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "BL_LABEL")
                BROJ = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_BROJ")
                GODINA = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_GODINA")
                SKLADISTE = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "SKL_NAME")
                SKLADISTE_ID = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_SKLADISTE_ID")
                PAYMENT_TYPE_FISKAL_SIGN = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "PTF_OZNAKA")
                OFFER_ID = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_OFF_ID")
                OFFER_LABEL = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "OFF_LABEL")
                SO_ID = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_SO_ID")
                SO_LABEL = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "SO_LABEL")
                SO_PARTNER_NARUDZBA_BR = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "SO_PARTNER_NARUDZBA_BR")
                SO_DATE_DOCUMENT = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "SO_DATE_DOCUMENT")
                ' The two storno ID fields and their matching number and date fields are filled
                ' from separate columns, so each direction of the storno link loads on its own.
                BILLL_ID_STORNED = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_ID_STORNED")
                BILL_STORN_BILL_BROJ = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BILL_STORN_BILL_BROJ")
                BILL_STORNED_BY_BROJ = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BILL_STORNED_BY_BROJ")
                BILLL_ID_STORNED_BY = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BILLL_ID_STORNED_BY")
                BILL_STORN_BILL_DATE = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BILL_STORN_BILL_DATE")
                PAYMENT_TYPE_ID = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_PAY_ID")
                PAYMENT_TYPE = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "PAY_NAME")
                DESCRIPTION = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "BL_DESCRIPTION")
                COMPANY_OIB = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "COMPANY_OIB")

                COMPANY_ADDRESS = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "COMPANY_ADDRESS")
                COMPANY_COUNTRY = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "COMPANY_COUNTRY")
                COMPANY_ID = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_COMPANY_ID")
                CONTACT_ID = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_CONTACT_ID")
                COMPANY_NAME = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "COMPANY_NAME")
                CONTACT_NAME = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "CONTACT_NAME")
                DATE_CREATED = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_DATE_CREATED")
                DATE_DOCUMENT = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_DATE_DOCUMENT")
                DATE_VALUTA = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_DATE_VALUTA")
                DATE_DELIVERED = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_DATE_DELIVERED")
                PRICE = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_PRICE")
                PDV = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_PDV")
                PNP = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_PNP")
                AVANS = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_AVANS")
                BILL_TYPE_ID = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_BT_ID")
                BILL_TYPE = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BT_NAME")
                TAX_ID_AVANS = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_TAX_ID_AVANS")
                TAX_AVANS = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "TAX_VALUE")

                USR_ID_CREATED = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_USR_ID_CREATED")
                USER_CREATED = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "USER_CREATED")

                USR_ID_FACTURED = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_USR_ID_FACTURED")
                USER_FACTURED = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "USER_FACTURED")
                USER_FACTURED_OZNAKA = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "USR_OZNAKA")
                USER_FACTURED_OIB = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "USR_OIB")
                USER_FACTURED_MAIL = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "USER_FACTURED_MAIL")

                BILL_OTVORENO = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BILL_OTVOREN")
                BILL_PLACENO = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BILL_PLACEN")
                SERVICE_NALOG_ID = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "SN_ID")
                SERVICE_NALOG_LABEL = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "SN_LABEL")


                ' This group fills the fiscal state from the header row: send and processing
                ' times, UUID, JIR, paragon number, business-premises and device IDs with their
                ' labels, the sequence setting, late-delivery flag, NP and total.
                ' PAYMENT_TYPE_NEED_FISKAL below and the check before the end of the method both
                ' depend on these values.
                Fisk_fis_vrijeme_slanja = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_FIS_VRIJEME_SLANJA")

                Fisk_fis_vrijeme_obrade = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_FIS_VRIJEME_OBRADE")
                Fisk_uuid = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "BL_FIS_UUID")
                Fisk_zastitni_kod = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "BL_FIS_ZASTITNI_KOD")
                Fisk_fis_jir = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "BL_FIS_JIR")
                Fisk_fis_paragon_broj = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_FIS_PARAGON_BROJ")

                Fisk_ozn_pos_pros_ID = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_FIS_OZN_POS_PROS_ID")
                Fisk_ozn_nap_uredaja_ID = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_FIS_OZN_NAP_UREDAJA_ID")

                Fisk_ozn_pos_pros = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "PP_OZNAKA")
                Fisk_ozn_nap_uredaja = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "NU_NAME")
                Fisk_sljednost = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "PP_SLJEDIVOST")
                Fisk_naknadna_dostava = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_FIS_NAKNADNA_DOSTAVA")
                Fisk_fis_np = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_FIS_NP")
                Fisk_total = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_FIS_TOTAL")
                ' There are three payment slots, and each gets its own ID from BL_NPn_ID, its name
                ' from PAY_NAMEn and its amount from BL_TOTALn.
                BL_NP1_ID = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_NP1_ID")
                BL_NP1_NAZIV = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "PAY_NAME1")
                BL_TOTAL1 = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_TOTAL1")
                BL_NP2_ID = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_NP2_ID")
                BL_NP2_NAZIV = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "PAY_NAME2")
                BL_TOTAL2 = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_TOTAL2")
                BL_NP3_ID = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_NP3_ID")
                BL_NP3_NAZIV = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "PAY_NAME3")
                BL_TOTAL3 = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_TOTAL3")
                MEM_ID = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_MEM_ID")
                MEM_IDENTIFICATION = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_IDENTIFICATION")
                PP_PERCENTAGE = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_PP_PERCENTAGE")
                PP_OSNOVICA = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_PP_OSNOVICA")
                PP_IZNOS = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_PP_IZNOS")
                PN_IZNOS = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_PN_IZNOS")
                REZERVACIJA_ID = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_RR_ID")
                ' REZERVACIJA is read from the same BL_RR_ID column as REZERVACIJA_ID, but as
                ' text.
                REZERVACIJA = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "BL_RR_ID")
                POZIV_NA_BROJ = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "BL_POZIV_NA_BROJ")
                BS_ID = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BS_ID")
                BS_ISPIS = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BS_ISPIS")
                BL_IS_PP_MARZA = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_IS_PP_MARZA")
                BL_EUR_TECAJ = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_EUR_TECAJ")
                OTPREMNICA_ID = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "SDZ_ID")
                OTPREMNICA_LABEL = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "SDZ_LABEL")
                PROFITNI_CENTAR_ID = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_PROFITNI_CENTAR_ID")
                PROFITNI_CENTAR = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "MT_NAZIV")
                BL_DESC_NO_PRINT = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "BL_DESC_NO_PRINT")
                PLATITELJ_LONG = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "PLATITELJ_LONG")
                BL_VERSION = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_VERSION")
                PP_NAZIV = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "PP_NAZIV")
                PP_ADR_ULICA = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "PP_ADR_ULICA")
                PP_ADR_NASELJE = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "PP_ADR_NASELJE")

                BL_FIS_LEVEL = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_FIS_LEVEL")
                BL_FIS_CUST_OIB = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "BL_FIS_OIB_CUST")
                BL_FISK2_ID = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "BL_FISK2_ID")
                BL_FISK2_DATE = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_FISK2_DATE")
                BL_FISK2_STATUS = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "BL_FISK2_STATUS")
                BL_PARTNER_NARUDZBA_BR = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "BL_PARTNER_NARUDZBA_BR")
                BL_FISK2_PROCES = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "BL_FISK2_PROCES")
                BL_ID_PAIDBYAVANS = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_ID_PAIDBYAVANS")
                BILL_PAID_BY_AVANS = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "BILL_PAID_BY_AVANS")
                BL_FISK2_IS_EXEPTION = DRATATO.mod_Global.GetValue(ds.Tables(0).Rows(0), "BL_FISK2_IS_EXEPTION")
                BL_FISK2_ID_POREZNA_EVID_DOC = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "BL_FISK2_ID_POREZNA_EVID_DOC")

                BL_GLN = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "BL_GLN")
                BL_UGOVOR = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "BL_UGOVOR")
                BL_PROJEKT = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "BL_PROJEKT")
                BL_OTPREMNICA = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "BL_OTPREMNICA")

                ' DATE_DOCUMENT was filled above, so the rule is chosen by the stored document
                ' date. On or after the cutoff, the flag is decided here: it is False only when
                ' COMPANY_ID is positive and the fiscal sign is "T". For example, COMPANY_ID 12
                ' with "T" gives False, while COMPANY_ID 0 with "T", or 12 with any other sign,
                ' gives True. Before the cutoff, the value comes from a lookup by PAYMENT_TYPE_ID.
                If DATE_DOCUMENT >= CDate("2026-1-1") Then
                    If COMPANY_ID > 0 And PAYMENT_TYPE_FISKAL_SIGN = "T" Then
                        PAYMENT_TYPE_NEED_FISKAL = False
                    Else
                        PAYMENT_TYPE_NEED_FISKAL = True
                    End If
                Else
                    PAYMENT_TYPE_NEED_FISKAL = DRATATO.mod_Functions.GetPaymentType_IS_FISKAL_ByID(PAYMENT_TYPE_ID)
                End If

                ' Table 1 is read with no count check, so the result must contain at least two
                ' tables. dtZaglavlje keeps the whole header table as well as the fields copied
                ' out of it.
                dtArticals = ds.Tables(1)
                dtZaglavlje = ds.Tables(0)
                ' Each optional table is assigned only when the result has enough tables. With
                ' four tables, for example, dtAVANSI and dtAmbalaza are set, while
                ' dtMonriTransactions, dtReferenceAvansi and dtOtpremnice keep their earlier
                ' values.
                If ds.Tables.Count > 2 Then
                    dtAVANSI = ds.Tables(2)
                End If
                If ds.Tables.Count > 3 Then
                    dtAmbalaza = ds.Tables(3)
                End If
                If ds.Tables.Count > 4 Then
                    dtMonriTransactions = ds.Tables(4)
                End If

                If ds.Tables.Count > 5 Then
                    dtReferenceAvansi = ds.Tables(5)
                End If

                If ds.Tables.Count > 6 Then
                    dtOtpremnice = ds.Tables(6)
                End If



                ' The security code is completed only for a bill that already has a JIR but has no
                ' stored code. FixBillToFiskal runs first, and UpdateZastitnikod runs after it. A
                ' failed code generation must not stop the bill from loading; the code then stays
                ' empty.
                If Fisk_zastitni_kod = "" And Fisk_fis_jir <> "" Then
                    'OSVJEZI STATUS
                    Try
                        ' The empty Catch discards any exception from FixBillToFiskal, so Refresh
                        ' carries on to UpdateZastitnikod whatever the outcome.
                        FixBillToFiskal()
                    Catch
                    End Try
                    UpdateZastitnikod()
                End If

            End If
        Catch ex As Exception

            ' Every exception in Refresh ends here and is rethrown as a new Exception with the
            ' same message and the original's inner exception. Fields assigned before the failure
            ' stay set.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    '-----------------------------------------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------------------------------
    Public Sub New(ByVal iID As Integer)
        ' ID has to be assigned before Refresh, because Refresh loads the bill by this value.
        ID = iID
        Refresh()
    End Sub

    '-----------------------------------------------------------------------------------------------------------

    Function IS_MALOPRODAJA() As Boolean
        Dim bReturn As Boolean
        Try
            ' The result is True only for BILL_TYPE_ID 7 or 8; every other value, including 0 on
            ' an unloaded bill, gives False.
            If BILL_TYPE_ID = 7 Or BILL_TYPE_ID = 8 Then
                bReturn = True
            Else
                bReturn = False
            End If


        Catch ex As Exception
            ' The fallback value of False is returned if anything in the Try throws.
            bReturn = False
        End Try

        Return bReturn
    End Function

    '-----------------------------------------------------------------------------------------------------------
    Public Function IS_BILL_OK() As Boolean


        Try

        Catch ex As Exception

        End Try

    End Function

    '-----------------------------------------------------------------------------------------------------------
    Sub New()
        ' The parameterless constructor reads nothing from the database. It sets the JIR and
        ' zastitni kod fields to empty text and copies the BS_ID and BS_ISPIS defaults from
        ' G_Postavke_DB.
        Fisk_fis_jir = ""
        Fisk_zastitni_kod = ""
        BS_ID = G_Postavke_DB.BILL_VRSTA_ID
        BS_ISPIS = G_Postavke_DB.BILL_VRSTA_ISPIS

    End Sub
    '-----------------------------------------------------------------------------------------------------------

    Function SetExeptionsDescriptions() As Boolean
        ' The result is True only when at least one description was actually appended to
        ' DESCRIPTION during this call.
        Dim bReturn As Boolean = False
        Try
            ' The dictionary makes sure each PDV_ID is looked up and considered only once per
            ' call, even when many rows share it. An ID is recorded even when its description
            ' turns out to be present already, so later rows with that ID are skipped.
            Dim dict As New Dictionary(Of Integer, String)

            ' When m_dtImput is Nothing, the row pass is skipped and only the bill-type check
            ' below runs.
            If Not m_dtImput Is Nothing Then
                For Each dtr As DataRow In m_dtImput.Rows
                    Dim nPDV As Double = DRATATO.mod_Global.GetValue(dtr, "PDV")
                    ' Only rows whose PDV value is exactly 0 lead to a description lookup; rows
                    ' with any other rate are ignored.
                    If nPDV = 0 Then
                        Dim PDV_ID As Integer = DRATATO.mod_Global.GetValue(dtr, "PDV_ID")
                        If Not dict.ContainsKey(PDV_ID) Then
                            Dim sDesc As String = DRATATO.mod_Functions.GetTaxDescription_by_TaxID(PDV_ID)
                            dict.Add(PDV_ID, sDesc)
                            'DONJI SCOPE 
                            If DESCRIPTION.IndexOf(sDesc) = -1 And G_Postavke_DB.BILL_DESCRIPTION.IndexOf(sDesc) = -1 Then
                                DESCRIPTION = DESCRIPTION & vbNewLine & sDesc
                                ' Trim removes the leading line break that is left when
                                ' DESCRIPTION was empty. For example, an empty DESCRIPTION plus
                                ' "X" becomes vbNewLine & "X", which Trim turns into "X", while
                                ' "Note" plus "X" keeps the break between the two.
                                DESCRIPTION = DESCRIPTION.Trim()
                                bReturn = True
                            End If
                        End If
                    End If
                Next
            End If
            '-------------------------------------------------------------

            If BILL_TYPE_ID = 2 Or BILL_TYPE_ID = 5 Then
                If TAX_AVANS = 0 Then
                    Dim sDesc As String = DRATATO.mod_Functions.GetTaxDescription_by_TaxID(TAX_ID_AVANS)

                    ' This lookup does not go through the dictionary, so the description is
                    ' appended even if the same tax ID was already handled in the row pass, unless
                    ' its text is already in DESCRIPTION.
                    If DESCRIPTION.IndexOf(sDesc) = -1 And G_Postavke_DB.BILL_DESCRIPTION.IndexOf(sDesc) = -1 Then
                        DESCRIPTION = DESCRIPTION & vbNewLine & sDesc
                        DESCRIPTION = DESCRIPTION.Trim()
                        bReturn = True
                    End If
                End If
            End If
        Catch ex As Exception

        End Try


        ' Exceptions are swallowed above, so the method returns the flag as it stood at the
        ' failure, and any text already appended to DESCRIPTION stays in place.
        Return bReturn
    End Function

End Class
