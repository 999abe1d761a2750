' Prints one retail receipt to a POS printer from a FIN_Bill. It reads the bill's fields and its
' article, advance, VAT and PNP tables, together with the global settings in G_Postavke_DB and
' varConfig_FISKALIZACIJA. The printer interface is opened first and closed on every exit path.
' Output goes through the class's PRINT_* helpers in one pass from top to bottom. The article loop
' builds the running total that the grand total and the advance remainder then use. All labels
' pass through SetControlStatic, which takes a default text and a key.
Imports DRATATO.mod_Language
Imports DRATATO.mod_Global

Partial Public Class cls_prt_pos_printer

    ''' <summary>
    ''' Prints one retail receipt in a fixed order: header, customer, bill data, item lines, totals,
    ''' advances, payment split, tax summary, fiscal codes and footer. Any exception goes from the
    ''' Catch to ErrorFileWrite (the error log, or a message while logging is off), so printing stops
    ''' at the failing step and the caller gets no error.
    ''' </summary>
    Public Sub OLD_PRINT_KONOBAR_TISAK_RACUNA_NO_DELAY_MP(ByVal InObj As FIN_Bill)


        ' Per-row article values. They are reassigned on every pass of the item loop, so nothing
        ' carries over from one row to the next.
        Dim ArtName As String
        Dim ArtCode As String
        Dim ArtPrice As Double
        Dim ArtQuan As Double
        Dim ArtSum As Double
        Dim ArtDiscount As Double
        Dim ArtDiscountSum As Double
        Dim ArtJM As String
        Try
            ' The interface must be open before the reset and before any print call. The Catch
            ' closes it again on failure.
            PRINT_INTERFACE_OPEN()

            'OTVORImo interface prije SVEGA!!
            PRINT_NO_DELAY_RESET()

            ' If the header fails, the interface is closed before leaving, so it is not left open.
            ' Nothing else is printed.
            If OLD_Print_HEADER() = False Then
                PRINT_INTERFACE_CLOSE()
                Exit Sub
            End If


            ' The IBAN is printed only for bills whose fiscal payment sign is "T" and only when an
            ' account number is configured. It is skipped when the configured header text already
            ' contains the account number (IndexOf returns -1 only when it is absent), so it never
            ' appears twice.
            If InObj.PAYMENT_TYPE_FISKAL_SIGN = "T" And G_Postavke_DB.COMPANY.ACCOUNT_NUMBER <> "" Then
                If varConfig_FISKALIZACIJA.MP_POS_HEADER.IndexOf(G_Postavke_DB.COMPANY.ACCOUNT_NUMBER) = -1 Then
                    PRINT_NO_DELAY_NORMAL("IBAN: " & G_Postavke_DB.COMPANY.ACCOUNT_NUMBER)
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If

            End If

            PRINT_NO_DELAY_NORMAL_ENTER()

            ' When copy marking is on, any bill that IsLastBill reports as not the latest one gets
            ' a centred bold copy label.
            If varConfig_FISKALIZACIJA.POS_BILL_PRINT_COPPY = True Then
                If IsLastBill(InObj.ID) = False Then
                    PRINT_NO_DELAY_NORMAL_ENTER()
                    PRINT_NO_DELAY_BOLD_1_Centered(SetControlStatic("KOPIJA", "POS_PRINT_KOPIJA"))
                    PRINT_NO_DELAY_NORMAL_ENTER()
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If

            End If

            ' The customer block is printed only for bills linked to a company (COMPANY_ID > 0).
            ' Empty address and OIB fields are left out.
            If InObj.COMPANY_ID > 0 Then
                PRINT_NO_DELAY_NORMAL_RightAlign(SetControlStatic("Kupac:", "POS_PRINT_KUPAC"))
                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_RightAlign(InObj.COMPANY_NAME)
                PRINT_NO_DELAY_NORMAL_ENTER()

                If InObj.COMPANY_ADDRESS <> "" Then
                    PRINT_NO_DELAY_NORMAL_RightAlign(InObj.COMPANY_ADDRESS)
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If

                If InObj.COMPANY_OIB <> "" Then
                    PRINT_NO_DELAY_NORMAL_RightAlign(SetControlStatic("OIB:", "POS_PRINT_OIB") & " " & InObj.COMPANY_OIB)
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If

            End If

            If G_Postavke_DB.FIN_ALLOW_PRINT_CONTACT_BILL = True Then


                If InObj.CONTACT_NAME <> "" Then
                    ' The contact is loaded by CONTACT_ID only when the bill has a contact name.
                    ' Its street and town are printed only when the bill has no company, so a
                    ' company bill shows only the company address.
                    Dim varcontact As New DRATATO.BASE_Contact(InObj.CONTACT_ID)
                    PRINT_NO_DELAY_NORMAL_RightAlign(SetControlStatic("Osoba:", "POS_PRINT_OSOBA") & " " & InObj.CONTACT_NAME)
                    PRINT_NO_DELAY_NORMAL_ENTER()
                    If varcontact.Street <> "" And InObj.COMPANY_ID = 0 Then
                        PRINT_NO_DELAY_NORMAL_RightAlign(varcontact.Street + ", " + varcontact.Town)
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    End If

                    If varcontact.OIB <> "" Then
                        PRINT_NO_DELAY_NORMAL_RightAlign(SetControlStatic("OIB:", "POS_PRINT_OIB") & " " & varcontact.OIB)
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    End If
                End If

            End If


            If InObj.MEM_IDENTIFICATION <> "" Then
                PRINT_NO_DELAY_NORMAL_RightAlign(SetControlStatic("Iskaznica:", "POS_PRINT_ISKAZNICA") & " " & InObj.MEM_IDENTIFICATION)
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            ' For company bills, a blank line separates the customer block from the bill data.
            If InObj.COMPANY_ID > 0 Then PRINT_NO_DELAY_NORMAL_ENTER()

            Dim stmpname_type_print As String = ""

            ' When the bill-type setting is on, the configured bill-type text is appended after
            ' the bill number. Otherwise it stays empty.
            If G_Postavke_DB.FIN_BILL_PRINT_BILL_TYPE Then
                stmpname_type_print = G_Postavke_DB.BILL_VRSTA_ISPIS
            End If
            PRINT_NO_DELAY_NORMAL(SetControlStatic("Račun:", "POS_PRINT_RACUN") & " " & InObj.BROJRACUNA & "        " & stmpname_type_print)
            PRINT_NO_DELAY_NORMAL_ENTER()

            PRINT_NO_DELAY_NORMAL(SetControlStatic("Nadnevak:", "POS_PRINT_DATUM") & " " & InObj.DATE_DOCUMENT.ToString("dd.MM.yyyy. HH:mm:ss"))
            PRINT_NO_DELAY_NORMAL_ENTER()

            ' The due date is printed under the same "T" payment sign condition as the IBAN.
            If InObj.PAYMENT_TYPE_FISKAL_SIGN = "T" Then
                PRINT_NO_DELAY_NORMAL(SetControlStatic("Datum valute:", "POS_PRINT_DATUM_VALUTE") & " " & InObj.DATE_VALUTA.ToString("dd.MM.yyyy"))
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            ' The operator mark is preferred. A blank or whitespace-only mark falls back to the
            ' USER_FACTURED value.
            If InObj.USER_FACTURED_OZNAKA.Trim() <> "" Then
                PRINT_NO_DELAY_NORMAL(SetControlStatic("Operater:", "POS_PRINT_OPERATER") & " " & InObj.USER_FACTURED_OZNAKA)
                PRINT_NO_DELAY_NORMAL_ENTER()
            Else
                PRINT_NO_DELAY_NORMAL(SetControlStatic("Operater:", "POS_PRINT_OPERATER") & " " & InObj.USER_FACTURED)
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            PRINT_NO_DELAY_NORMAL(SetControlStatic("Plaćanje:", "POS_PRINT_NACIN_PLACANJA") & " " & InObj.PAYMENT_TYPE)
            PRINT_NO_DELAY_NORMAL_ENTER()

            ' This flag chooses between two layouts: name on its own line with price, quantity and
            ' amount on a second right-aligned row, or four columns on one line. The item loop
            ' tests the same flag, so the column header and the rows stay in the same layout.
            If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL = True Then
                PRINT_NO_DELAY_NORMAL_FULLLINE()
                PRINT_NO_DELAY_NORMAL_ENTER()

                If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                    PRINT_NO_DELAY_NORMAL(SetControlStatic("ŠIFRA-NAZIV ARTIKLA-MJERA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA_JM"))
                Else
                    PRINT_NO_DELAY_NORMAL(SetControlStatic("NAZIV ARTIKLA-MJERA", "POS_PRINT_NAZIV_ARTIKLA_JM"))
                End If

                PRINT_NO_DELAY_NORMAL_ENTER()

                PRINT_NO_DELAY_NORMAL_3_COLUMNS_RightAlign(SetControlStatic("CIJENA", "POS_PRINT_CIJENA"), SetControlStatic("KOL", "POS_PRINT_KOL"), SetControlStatic("IZNOS", "POS_PRINT_IZNOS")) 'preko cjelog ekrana
                PRINT_NO_DELAY_NORMAL_ENTER()

                PRINT_NO_DELAY_NORMAL_FULLLINE()
                PRINT_NO_DELAY_NORMAL_ENTER()
            Else
                PRINT_NO_DELAY_NORMAL_FULLLINE()
                PRINT_NO_DELAY_NORMAL_ENTER()
                If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                    PRINT_NO_DELAY_NORMAL_4_COLUMNS(SetControlStatic("ŠIFRA-NAZIV ARTIKLA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA"), SetControlStatic("CIJENA", "POS_PRINT_CIJENA"), SetControlStatic("KOL", "POS_PRINT_KOL"), SetControlStatic("IZNOS", "POS_PRINT_IZNOS")) 'preko cjelog ekrana
                Else
                    PRINT_NO_DELAY_NORMAL_4_COLUMNS(SetControlStatic("NAZIV ARTIKLA", "POS_PRINT_NAZIV_ARTIKLA"), SetControlStatic("CIJENA", "POS_PRINT_CIJENA"), SetControlStatic("KOL", "POS_PRINT_KOL"), SetControlStatic("IZNOS", "POS_PRINT_IZNOS")) 'preko cjelog ekrana
                End If

                PRINT_NO_DELAY_NORMAL_ENTER()

                PRINT_NO_DELAY_NORMAL_FULLLINE()
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            Dim i As Integer

            Dim iRowsCount As Integer
            Dim d_TOTAL_SUM As Double
            Dim d_TOTAL_aling As String

            iRowsCount = InObj.dtArticals.Rows.Count

            d_TOTAL_SUM = 0

            ' Quantities use this format. With three decimal places enabled, an optional third
            ' decimal is shown: 1.5 prints as 1.50 and 1.125 as 1.125.
            d_TOTAL_aling = "####,##0.00"

            If G_Postavke_DB.FIN_COUNT_THREE_DEC_PLACES = True Then
                d_TOTAL_aling = "####,##0.00#"
            End If

            For i = 0 To (iRowsCount - 1) Step 1


                ArtName = GetStringValue(InObj.dtArticals.Rows(i), "BA_ART_OPIS")
                ArtCode = GetStringValue(InObj.dtArticals.Rows(i), "ART_SIFRA")
                ' The fields are read as strings and converted with CDbl under the current
                ' culture. A value that cannot convert throws, and the Catch stops printing at
                ' this row.
                ArtPrice = CDbl(GetStringValue(InObj.dtArticals.Rows(i), "BA_MPC"))

                ArtQuan = CDbl(GetStringValue(InObj.dtArticals.Rows(i), "BA_COUNT"))

                ArtSum = CDbl(GetStringValue(InObj.dtArticals.Rows(i), "BA_TOTAL"))

                ArtDiscountSum = CDbl(GetStringValue(InObj.dtArticals.Rows(i), "BA_MPC_WITH_DISCOUNT"))

                ArtDiscount = (CDbl(GetStringValue(InObj.dtArticals.Rows(i), "BA_DISCOUNT"))) * -1

                ArtJM = GetStringValue(InObj.dtArticals.Rows(i), "BA_MJERA")

                Dim varPriceOne As Double = 0
                Dim varBeforeDiscount As Double = 0

                ' The printed line amount is quantity times unit price before any discount. The
                ' discount amount is the stored line total minus that value. Example: quantity 3
                ' at 2.50 gives 7.50; a stored total of 6.75 gives -0.75.
                varBeforeDiscount = Math.Round(ArtQuan * ArtPrice, 2)
                varPriceOne = Math.Round(((ArtSum - varBeforeDiscount)), 2)


                ' The running total adds the stored discounted line totals, not the pre-discount
                ' amounts printed on each row.
                d_TOTAL_SUM += ArtSum

                If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL = True Then

                    If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                        PRINT_NO_DELAY_NORMAL_MULTILINE(ArtCode & "-" & ArtName & "-" & ArtJM)    'preko cjelog ekrana
                    Else
                        PRINT_NO_DELAY_NORMAL_MULTILINE(ArtName & "-" & ArtJM)
                    End If

                    PRINT_NO_DELAY_NORMAL_ENTER()
                    PRINT_NO_DELAY_NORMAL_3_COLUMNS_RightAlign(ArtPrice.ToString("####,##0.00"), ArtQuan.ToString(d_TOTAL_aling), varBeforeDiscount.ToString("####,##0.00")) 'preko cjelog ekrana
                    PRINT_NO_DELAY_NORMAL_ENTER()

                    ' In the two-line layout, the percentage shown is the row's BA_DISCOUNT value
                    ' negated. The amount shown is the difference computed above.
                    If ArtDiscount <> 0 Then
                        PRINT_NO_DELAY_NORMAL_MULTILINE(ArtName)
                        PRINT_NO_DELAY_NORMAL_ENTER()
                        PRINT_NORMAL_RightAlign("POPUST (" & ArtDiscount.ToString("####,##0.##") & "%)  " & varPriceOne.ToString("####,##0.00"))
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    End If
                Else
                    If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                        PRINT_NO_DELAY_NORMAL_4_COLUMNS(ArtCode & "-" & ArtName, ArtPrice.ToString("####,##0.00"), ArtQuan.ToString(d_TOTAL_aling), varBeforeDiscount.ToString("####,##0.00")) 'preko cjelog ekrana
                    Else
                        PRINT_NO_DELAY_NORMAL_4_COLUMNS(ArtName, ArtPrice.ToString("####,##0.00"), ArtQuan.ToString(d_TOTAL_aling), varBeforeDiscount.ToString("####,##0.00")) 'preko cjelog ekrana
                    End If

                    PRINT_NO_DELAY_NORMAL_ENTER()

                    If ArtDiscount <> 0 Then
                        ' In the one-line layout, the percentage is derived from the amounts
                        ' instead: -0.75 / 7.50 * 100 = -10, printed with up to two decimals.
                        PRINT_NO_DELAY_NORMAL_3_COLUMNS(ArtName, " " & SetControlStatic("POPUST", "POS_PRINT_POPUST") & " (" & ((varPriceOne / varBeforeDiscount) * 100).ToString("####,##0.##") & "%)  ", varPriceOne.ToString("####,##0.00"))
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    End If

                End If


            Next i

            ' A special tax amount, if present, gets its own line before the total and is added
            ' into the grand total below.
            If InObj.PP_IZNOS <> 0 Then
                PRINT_NO_DELAY_NORMAL_LeftAndRight(str_PRINT_POSEB_POREZ, InObj.PP_IZNOS.ToString("####,##0.00"))
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            PRINT_NO_DELAY_NORMAL_FULLLINE_DOUBLE()
            PRINT_NO_DELAY_NORMAL_ENTER()


            ' The grand total is the sum of the discounted line totals plus PP_IZNOS.
            PRINT_NO_DELAY_BOLD_2_LeftAndRight(SetControlStatic("Ukupno", "POS_PRINT_UKUPNO") & " " & G_Postavke_DB.VALUTA & ":", DoubleToString(d_TOTAL_SUM + InObj.PP_IZNOS))
            PRINT_NO_DELAY_NORMAL_ENTER()

            iRowsCount = 0

            ' The advances table may be Nothing. The count was reset to 0 just above, so in that
            ' case the advance block is skipped.
            If Not InObj.dtAVANSI Is Nothing Then
                iRowsCount = InObj.dtAVANSI.Rows.Count
            End If

            If iRowsCount > 0 Then
                Dim iUplate As Double = 0, sUpalte_label As String
                Dim varPriceAval As Double, VarPDVAval As Double, varTaxVal As Double
                For i = 0 To (iRowsCount - 1) Step 1

                    sUpalte_label = GetValue(InObj.dtAVANSI.Rows(i), "AVANS_LABEL")
                    varPriceAval = GetValue(InObj.dtAVANSI.Rows(i), "BAV_PRICE")
                    VarPDVAval = GetValue(InObj.dtAVANSI.Rows(i), "BAV_PDV")
                    varTaxVal = GetValue(InObj.dtAVANSI.Rows(i), "TAX_VALUE")

                    PRINT_NO_DELAY_NORMAL_MULTILINE("Uplaćen predujam po računu: " & sUpalte_label)
                    PRINT_NO_DELAY_NORMAL_ENTER()

                    PRINT_NO_DELAY_BOLD_2_LeftAndRight("", DoubleToString(varPriceAval))
                    PRINT_NO_DELAY_NORMAL_ENTER()

                    ' The base is the advance amount minus its VAT. Example: an advance of 125.00
                    ' with 25.00 VAT prints a base of 100.00.
                    PRINT_NO_DELAY_NORMAL_LeftAndRight("Osnovica iz predujma:", DoubleToString(varPriceAval - VarPDVAval))
                    PRINT_NO_DELAY_NORMAL_ENTER()


                    PRINT_NO_DELAY_NORMAL_LeftAndRight("PDV (" & Format(varTaxVal, "#,##0.00") & "%) iz predujma:", DoubleToString(VarPDVAval))
                    PRINT_NO_DELAY_NORMAL_ENTER()

                    ' Advance amounts are summed so the remainder can be printed after the loop.
                    iUplate = iUplate + varPriceAval

                Next i

                PRINT_NO_DELAY_NORMAL_FULLLINE_DOUBLE()
                PRINT_NO_DELAY_NORMAL_ENTER()

                ' The remainder is the grand total minus all advances. Example: a total of 200.00
                ' with 125.00 paid in advance prints 75.00.
                PRINT_NO_DELAY_BOLD_2_LeftAndRight("Razlika " & G_Postavke_DB.VALUTA & ":", DoubleToString(d_TOTAL_SUM + InObj.PP_IZNOS - iUplate))

                PRINT_NO_DELAY_NORMAL_ENTER()

                PRINT_NO_DELAY_NORMAL_ENTER()

            End If

            ' The payment split is printed when a second or third payment method is set, when the
            ' first method differs from the bill's payment type, or when any of the three equals
            ' the configured HZZO method id.
            If InObj.BL_NP2_ID <> 0 Or InObj.BL_NP3_ID <> 0 Or InObj.BL_NP1_ID <> InObj.PAYMENT_TYPE_ID Or InObj.BL_NP1_ID = G_Postavke_DB.RCPT_NP_HZZO_ID Or InObj.BL_NP2_ID = G_Postavke_DB.RCPT_NP_HZZO_ID Or InObj.BL_NP3_ID = G_Postavke_DB.RCPT_NP_HZZO_ID Then

                If InObj.BL_NP1_ID <> 0 Or InObj.BL_NP1_ID <> InObj.PAYMENT_TYPE_ID Or InObj.BL_NP1_ID = G_Postavke_DB.RCPT_NP_HZZO_ID Then
                    PRINT_NO_DELAY_NORMAL(InObj.BL_NP1_NAZIV & ":  " & DoubleToString(InObj.BL_TOTAL1))
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If

                ' The second and third methods are printed only when their ids are non-zero.
                If InObj.BL_NP2_ID <> 0 Then
                    PRINT_NO_DELAY_NORMAL(InObj.BL_NP2_NAZIV & ":  " & DoubleToString(InObj.BL_TOTAL2))
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If

                If InObj.BL_NP3_ID <> 0 Then
                    PRINT_NO_DELAY_NORMAL(InObj.BL_NP3_NAZIV & ":  " & DoubleToString(InObj.BL_TOTAL3))
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If

            End If

            ' The tax summary is skipped only when the company is outside VAT and the bill's PDV
            ' is zero. Margin-scheme bills (BL_IS_PP_MARZA) never print it.
            If (G_Postavke_DB.FIN_IS_IN_PDV = False And InObj.PDV = 0) = False Then
                If InObj.BL_IS_PP_MARZA <> True Then

                    ' The tax recapitulation is recalculated before reading PDV_DTable and
                    ' PNP_DTable, so the summary reflects the bill's current rows.
                    InObj.RekapitulacijaPoreza_RecalculateAll(True) 'Reacunum druga, drzavi da treba znati koji je iznos realan ali i ovo printamo jer je potrebno.

                    ' An empty VAT table suppresses the whole summary, including the PNP rows and
                    ' the special tax rows.
                    If InObj.PDV_DTable.Rows.Count <> 0 Then


                        PRINT_NORMAL_ENTER()

                        PRINT_NORMAL_FULLLINE()

                        PRINT_NORMAL_ENTER()

                        PRINT_NORMAL_LeftAndRight_Smart(SetControlStatic("Porez  (Osnovica)", "POS_PRINT_POREZ_OSNOVICA"), SetControlStatic("IZNOS", "POS_PRINT_IZNOS"))
                        PRINT_NORMAL_ENTER()

                        PRINT_NORMAL_FULLLINE()

                        PRINT_NORMAL_ENTER()

                        Dim Artc_PdvPostotak As String
                        Dim iOsnovica As Double
                        Dim iIznos As Double

                        Dim iOsnovica_total As Double = 0
                        Dim iIznos_total As Double = 0
                        Dim isum_total As Double = 0

                        iRowsCount = InObj.PDV_DTable.Rows.Count

                        For i = 0 To (iRowsCount - 1) Step 1

                            ' GetValue results are converted implicitly to the declared String and
                            ' Double types.
                            Artc_PdvPostotak = GetValue(InObj.PDV_DTable.Rows(i), "PDV_postotak")
                            iOsnovica = GetValue(InObj.PDV_DTable.Rows(i), "PDV_osnovica")
                            iIznos = GetValue(InObj.PDV_DTable.Rows(i), "PDV_iznos")

                            Dim isum As Double = iOsnovica + iIznos
                            iOsnovica_total += iOsnovica
                            iIznos_total += iIznos
                            isum_total += isum


                            PRINT_NORMAL_LeftAndRight_Smart(Artc_PdvPostotak + "%  (" + iOsnovica.ToString("####,##0.00") + ")", iIznos.ToString("####,##0.00"))

                            PRINT_NORMAL_ENTER()
                        Next

                        iRowsCount = InObj.PNP_DTable.Rows.Count

                        For i = 0 To (iRowsCount - 1) Step 1

                            ' PNP rows add their amounts to the amount total. Their bases are
                            ' printed but not added to the base total.
                            Artc_PdvPostotak = GetValue(InObj.PNP_DTable.Rows(i), "PNP_postotak")
                            iOsnovica = GetValue(InObj.PNP_DTable.Rows(i), "PNP_osnovica")
                            iIznos = GetValue(InObj.PNP_DTable.Rows(i), "PNP_iznos")

                            Dim isum As Double = iOsnovica + iIznos
                            iIznos_total += iIznos
                            isum_total += isum

                            PRINT_NORMAL_LeftAndRight_Smart("PNP" + Artc_PdvPostotak + "%  (" + iOsnovica.ToString("####,##0.00") + ")", iIznos.ToString("####,##0.00"))

                            PRINT_NORMAL_ENTER()
                        Next

                        ' A special tax adds its base and amount to the running totals. Its amount
                        ' is also added to the combined sum.
                        If InObj.PP_IZNOS <> 0 Then
                            PRINT_NO_DELAY_NORMAL_LeftAndRight(str_PRINT_POSEB_POREZ, InObj.PP_IZNOS.ToString("####,##0.00"))
                            PRINT_NO_DELAY_NORMAL_3_COLUMNS(DoubleToString(InObj.PP_PERCENTAGE) & "%", InObj.PP_OSNOVICA.ToString("####,##0.00"), InObj.PP_IZNOS.ToString("####,##0.00"))

                            PRINT_NO_DELAY_NORMAL_ENTER()

                            iOsnovica_total += InObj.PP_OSNOVICA
                            iIznos_total += InObj.PP_IZNOS
                            isum_total += InObj.PP_IZNOS
                        End If


                        PRINT_NORMAL_FULLLINE_DOUBLE()
                        PRINT_NORMAL_ENTER()

                        ' The totals row shows the VAT and special-tax bases and the combined VAT,
                        ' PNP and special-tax amounts.
                        PRINT_NO_DELAY_NORMAL_3_COLUMNS(SetControlStatic("Ukupno:", "POS_PRINT_UKUPNO"), iOsnovica_total.ToString("####,##0.00"), iIznos_total.ToString("####,##0.00"))
                        PRINT_NORMAL_ENTER()

                    End If

                End If
            End If

            If InObj.PN_IZNOS <> 0 Then

                PRINT_NO_DELAY_NORMAL_MULTILINE(SetControlStatic("Povratna naknada:", "POS_PRINT_POVRATNA_NAKNADA") & InObj.PN_IZNOS.ToString("####,##0.00"))
                PRINT_NO_DELAY_NORMAL_ENTER()

            End If


            ' The ZKI and JIR are printed only when the payment type needs fiscalization and
            ' fiscalization is active. An empty JIR prints a fixed placeholder instead.
            If InObj.PAYMENT_TYPE_NEED_FISKAL = True And G_Postavke_DB.FIN_FISKAL_ACTIVE = True Then


                PRINT_NO_DELAY_NORMAL_MULTILINE("ZKI:  " & InObj.Fisk_zastitni_kod)
                PRINT_NO_DELAY_NORMAL_ENTER()


                If InObj.Fisk_fis_jir <> "" Then
                    PRINT_NO_DELAY_NORMAL_MULTILINE("JIR:  " & InObj.Fisk_fis_jir)
                    PRINT_NO_DELAY_NORMAL_ENTER()
                Else
                    PRINT_NO_DELAY_NORMAL_MULTILINE("JIR:  NIJE DOBAVLJIV")
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If

            End If
            ' The paragon number does not depend on the fiscal condition above. It is printed
            ' whenever it is non-empty.
            If InObj.Fisk_fis_paragon_broj <> "" Then
                PRINT_NO_DELAY_NORMAL_MULTILINE("Paragon: " & InObj.Fisk_fis_paragon_broj)
                PRINT_NO_DELAY_NORMAL_ENTER()

            End If

            If InObj.DESCRIPTION <> "" Then
                PRINT_NO_DELAY_NORMAL_MULTILINE(SetControlStatic("Napomena:", "POS_PRINT_NAPOMENA") & " " & InObj.DESCRIPTION)
                PRINT_NO_DELAY_NORMAL_ENTER()

            End If

            PRINT_NO_DELAY_NORMAL_ENTER()
            ' The configured footer text is printed as one plain line.
            PRINT_NO_DELAY_NORMAL(varConfig_FISKALIZACIJA.MP_POS_FOOTER)
            PRINT_NO_DELAY_NORMAL_ENTER()

            If G_Postavke_DB.SET_SHOW_FOOTER_IK = True Then
                PRINT_NO_DELAY_NORMAL_Centered("www.software-vendor.example")
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            'OVO JE KRAJ, ZATVORIMO INTERFACE I SPUSTIMO

            PRINT_NO_DELAY_NORMAL_END_LINES()
            ' The cutter runs after the end lines. The drawer opens after the cut, and only when
            ' that is configured.
            PRINT_NO_DELAY_REZAC()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_OpenLadica = True Then
                PRINT_NO_DELAY_LADICA()
            End If

            PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' On any exception, the interface is closed first so the printer is not left open. The
            ' log entry carries a fixed tag followed by the full exception text, including the
            ' stack trace.
            PRINT_INTERFACE_CLOSE()
            DRATATO.mod_Log.ErrorFileWrite("ISPIS_RACUN_MP" & vbNewLine & ex.ToString())
        End Try

    End Sub


End Class
