' Prints one bill on a Windows print page, from its header down to its footer, using
' PrintPageEventArgs. Every output line goes through the class's WIN_DRIVER_PRINT_* helpers with
' the same e, so the order on paper is the order of the calls. The bill's data comes from the
' FIN_Bill passed in, and settings from G_Postavke_DB and varConfig_FISKALIZACIJA. The blocks run
' in this order: customer and contact, bill data, the item table in one of two layouts, totals,
' advance-payment deductions, the payment split, a tax recap, fiscal codes with a QR image, and
' the footer.
Imports System.Drawing.Printing
Imports DRATATO

Partial Public Class cls_prt_pos_printer


    ''' <summary>
    ''' Builds the whole bill on one page in a single pass over InObj. Nothing is returned; the only
    ''' output is what is drawn through e. Later blocks reuse sums built by earlier ones: the
    ''' discount total comes from the item loop, and the advance sums are reused by the totals.
    ''' </summary>
    Public Sub WIN_PRINT_KONOBAR_TISAK_RACUNA_NO_DELAY_VP(ByVal e As PrintPageEventArgs, ByVal InObj As ELTAREN.FIN_Bill)
        ' If the header helper reports failure, the method returns at once and nothing else is
        ' printed for this page.
        If Not WIN_PRINT_HEADER(e) Then Exit Sub
        ' The IBAN line appears only for bills whose payment fiscal sign is "T" and only when an
        ' account number is set. VB's And evaluates both sides here; there is no short-circuit.
        If InObj.PAYMENT_TYPE_FISKAL_SIGN = "T" And G_Postavke_DB.COMPANY.ACCOUNT_NUMBER <> "" Then
            ' The IBAN is skipped when the configured header text already contains the account
            ' number, so it is not printed twice.
            If varConfig_FISKALIZACIJA.MP_POS_HEADER.IndexOf(G_Postavke_DB.COMPANY.ACCOUNT_NUMBER) = -1 Then
                WIN_DRIVER_PRINT_NORMAL(e, "IBAN: " & G_Postavke_DB.COMPANY.ACCOUNT_NUMBER)
            End If
        End If
        WIN_DRIVER_PRINT_NORMAL_ENTER(e)

        ' When copy printing is enabled, the copy label is printed for every bill except the one
        ' IsLastBill reports for this ID.
        If varConfig_FISKALIZACIJA.POS_BILL_PRINT_COPPY Then
            If Not mod_Functions.IsLastBill(InObj.ID) Then
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                WIN_DRIVER_PRINT_BOLD_1_Centered(e, DRATATO.mod_Language.SetControlStatic("KOPIJA", "POS_PRINT_KOPIJA", False))
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            End If
        End If

        ' The customer block needs a positive COMPANY_ID. A zero or negative ID leaves it out,
        ' even if name fields are filled.
        If InObj.COMPANY_ID > 0 Then
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, DRATATO.mod_Language.SetControlStatic("Kupac:", "POS_PRINT_KUPAC", False))
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, InObj.COMPANY_NAME)
            If InObj.COMPANY_ADDRESS <> "" Then WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, InObj.COMPANY_ADDRESS)
            If InObj.COMPANY_OIB <> "" Then WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, DRATATO.mod_Language.SetControlStatic("OIB:", "POS_PRINT_OIB", False) & " " & InObj.COMPANY_OIB)
        End If
        ' Contact data is printed only when the setting allows it and the bill carries a contact
        ' name. The contact is then loaded by CONTACT_ID to get its street, town and OIB.
        If G_Postavke_DB.FIN_ALLOW_PRINT_CONTACT_BILL Then
            If InObj.CONTACT_NAME <> "" Then
                Dim objCONTACT As DRATATO.BASE_Contact
                objCONTACT = New DRATATO.BASE_Contact(InObj.CONTACT_ID)
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, DRATATO.mod_Language.SetControlStatic("Osoba:", "POS_PRINT_OSOBA", False) & " " & InObj.CONTACT_NAME)
                ' The contact's street and town are printed only when there is no company on the
                ' bill, since the company address above already stands in for it.
                If objCONTACT.Street <> "" And InObj.COMPANY_ID = 0 Then WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, objCONTACT.Street & ", " & objCONTACT.Town)
                If objCONTACT.OIB <> "" Then WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, DRATATO.mod_Language.SetControlStatic("OIB:", "POS_PRINT_OIB", False) & " " & objCONTACT.OIB)
            End If
        End If
        If InObj.MEM_IDENTIFICATION <> "" Then
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, DRATATO.mod_Language.SetControlStatic("Iskaznica:", "POS_PRINT_ISKAZNICA", False) & " " & InObj.MEM_IDENTIFICATION)
        End If

        WIN_DRIVER_PRINT_NORMAL_ENTER(e)
        Dim strVRSTA As String = ""
        ' When the setting is on, the bill-type text is appended after the bill number with fixed
        ' spacing. Otherwise it stays empty.
        If G_Postavke_DB.FIN_BILL_PRINT_BILL_TYPE Then strVRSTA = G_Postavke_DB.BILL_VRSTA_ISPIS

        WIN_DRIVER_PRINT_NORMAL(e, DRATATO.mod_Language.SetControlStatic("Račun:", "POS_PRINT_RACUN", False) & " " & InObj.BROJRACUNA & "        " & strVRSTA)
        WIN_DRIVER_PRINT_NORMAL(e, DRATATO.mod_Language.SetControlStatic("Nadnevak:", "POS_PRINT_DATUM", False) & " " & InObj.DATE_DOCUMENT.ToString("dd.MM.yyyy. HH:mm:ss"))
        ' The due date is printed only for the "T" payment sign, the same case that prints the
        ' IBAN.
        If InObj.PAYMENT_TYPE_FISKAL_SIGN = "T" Then
            WIN_DRIVER_PRINT_NORMAL(e, DRATATO.mod_Language.SetControlStatic("Datum valute:", "POS_PRINT_DATUM_VALUTE", False) & " " & InObj.DATE_VALUTA.ToString("dd.MM.yyyy"))
        End If
        ' The operator line prefers the short operator mark when it is non-blank after trimming.
        ' Otherwise it falls back to the full user value.
        If InObj.USER_FACTURED_OZNAKA.Trim <> "" Then
            WIN_DRIVER_PRINT_NORMAL(e, DRATATO.mod_Language.SetControlStatic("Operater:", "POS_PRINT_OPERATER", False) & " " & InObj.USER_FACTURED_OZNAKA)
        Else
            WIN_DRIVER_PRINT_NORMAL(e, DRATATO.mod_Language.SetControlStatic("Operater:", "POS_PRINT_OPERATER", False) & " " & InObj.USER_FACTURED)
        End If

        WIN_DRIVER_PRINT_NORMAL(e, DRATATO.mod_Language.SetControlStatic("Plaćanje:", "POS_PRINT_NACIN_PLACANJA", False) & " " & InObj.PAYMENT_TYPE)
        WIN_DRIVER_PRINT_NORMAL_ENTER(e)


        ' There are two table layouts. The two-line form prints the name and unit on their own
        ' line, then price, quantity and amount right-aligned. The single-line form puts all four
        ' columns on one line. The item loop below branches on the same setting, so rows match
        ' this header.
        If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL Then
            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

            If G_Postavke_DB.SET_SIFRA_ISPIS Then
                WIN_DRIVER_PRINT_NORMAL(e, DRATATO.mod_Language.SetControlStatic("ŠIFRA-NAZIV ARTIKLA-MJERA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA_JM", False))
            Else
                WIN_DRIVER_PRINT_NORMAL(e, DRATATO.mod_Language.SetControlStatic("NAZIV ARTIKLA-MJERA", "POS_PRINT_NAZIV_ARTIKLA_JM", False))
            End If
            WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e, DRATATO.mod_Language.SetControlStatic("VP CIJENA", "POS_PRINT_CIJENA_VP", False), "KOL", DRATATO.mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
        Else
            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
            If G_Postavke_DB.SET_SIFRA_ISPIS Then
                WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, DRATATO.mod_Language.SetControlStatic("ŠIFRA-NAZIV ARTIKLA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA", False), DRATATO.mod_Language.SetControlStatic("VP CIJENA", "POS_PRINT_CIJENA_VP", False), DRATATO.mod_Language.SetControlStatic("KOL", "POS_PRINT_KOL", False), DRATATO.mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
            Else
                WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, DRATATO.mod_Language.SetControlStatic("NAZIV ARTIKLA", "POS_PRINT_NAZIV_ARTIKLA", False), DRATATO.mod_Language.SetControlStatic("VP CIJENA", "POS_PRINT_CIJENA_VP", False), DRATATO.mod_Language.SetControlStatic("KOL", "POS_PRINT_KOL", False), DRATATO.mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
            End If
            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
        End If

        Dim intCOUNT As Integer = InObj.dtArticals.Rows.Count, i As Integer
        Dim dblTOTALNOVAC_BEZ_POPUSTA As Double = 0
        Dim dblTOTALNOVAC_Popust As Double = 0
        Dim dblTOTAL_AVANS_PDV As Double = 0
        Dim strNAZIV_ARTIKLA As String, strSIFRA As String, dblCIJENA As Double, dblKOLICINA As Double, dblUKUPNO_CIJENA_BEZ_POPUSTA As Double, dblPOPUST_CIJENA As Double
        Dim strJM As String, dblPOPUST As Double, dblUKUPNO_STV_S_PDV As Double, dblPOPUST_S_PDV As Double

        ' Quantities may show a third decimal when three-decimal counting is on. Prices and
        ' amounts always use two decimals.
        Dim strMaksBroj As String = "####,##0.00"
        If G_Postavke_DB.FIN_COUNT_THREE_DEC_PLACES Then strMaksBroj = "####,##0.00#"

        For i = 0 To intCOUNT - 1
            strNAZIV_ARTIKLA = GetStringValue(InObj.dtArticals.Rows(i), "BA_ART_OPIS")
            strSIFRA = GetStringValue(InObj.dtArticals.Rows(i), "ART_SIFRA")
            ' Row values are read as strings and converted with CDbl, which follows the current
            ' culture. A value that is not numeric throws, and the rest of the page is not
            ' printed.
            dblCIJENA = CDbl(GetStringValue(InObj.dtArticals.Rows(i), "BA_PRICE"))
            dblKOLICINA = CDbl(GetStringValue(InObj.dtArticals.Rows(i), "BA_COUNT"))
            ' Despite its name, this holds the line total after the discount. For quantity 2,
            ' price 10.00 and discount 15, it is 2 × 10 × 0.85 = 17.00.
            dblUKUPNO_CIJENA_BEZ_POPUSTA = dblKOLICINA * dblCIJENA * (1 - (CDbl(GetStringValue(InObj.dtArticals.Rows(i), "BA_DISCOUNT")) / 100))
            dblPOPUST_CIJENA = dblCIJENA * (1 - (CDbl(GetStringValue(InObj.dtArticals.Rows(i), "BA_DISCOUNT")) / 100))
            ' The discount percent is negated for display. A 15 percent discount prints as (-15%),
            ' and a zero discount skips the discount line.
            dblPOPUST = -CDbl(GetStringValue(InObj.dtArticals.Rows(i), "BA_DISCOUNT"))
            ' The amount column shows the undiscounted line total, rounded to two decimals. For
            ' the example above it is 20.00.
            dblUKUPNO_STV_S_PDV = Math.Round(dblKOLICINA * dblCIJENA, 2)
            ' The discount amount is the discounted total minus the undiscounted one, so it is
            ' negative. For the example, 17.00 − 20.00 = −3.00.
            dblPOPUST_S_PDV = Math.Round(dblUKUPNO_CIJENA_BEZ_POPUSTA - dblUKUPNO_STV_S_PDV, 2)
            strJM = GetStringValue(InObj.dtArticals.Rows(i), "BA_MJERA")

            dblTOTALNOVAC_BEZ_POPUSTA = dblTOTALNOVAC_BEZ_POPUSTA + dblUKUPNO_CIJENA_BEZ_POPUSTA

            If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL Then
                If G_Postavke_DB.SET_SIFRA_ISPIS Then
                    WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, strSIFRA & "-" & strNAZIV_ARTIKLA & "-" & strJM)
                Else
                    WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, strNAZIV_ARTIKLA & "-" & strJM)
                End If
                WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e, dblCIJENA.ToString("####,##0.00"), dblKOLICINA.ToString(strMaksBroj), dblUKUPNO_STV_S_PDV.ToString("####,##0.00"))
                ' A discount row follows its item only when the item has a discount. The negative
                ' amounts are summed for the total-discount line.
                If dblPOPUST <> 0 Then
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, DRATATO.mod_Language.SetControlStatic(" POPUST", "POS_PRINT_POPUST", False) & "  (" & dblPOPUST.ToString("####,##0.##") & "%)  ", dblPOPUST_S_PDV.ToString("####,##0.00"))
                    dblTOTALNOVAC_Popust = dblTOTALNOVAC_Popust + dblPOPUST_S_PDV
                End If
            Else
                If G_Postavke_DB.SET_SIFRA_ISPIS Then
                    WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, strSIFRA & "-" & strNAZIV_ARTIKLA, dblCIJENA.ToString("####,##0.00"), dblKOLICINA.ToString(strMaksBroj), dblUKUPNO_STV_S_PDV.ToString("####,##0.00"))
                Else
                    WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, strNAZIV_ARTIKLA, dblCIJENA.ToString("####,##0.00"), dblKOLICINA.ToString(strMaksBroj), dblUKUPNO_STV_S_PDV.ToString("####,##0.00"))
                End If
                If dblPOPUST <> 0 Then
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, DRATATO.mod_Language.SetControlStatic(" POPUST", "POS_PRINT_POPUST", False) & "  (" & dblPOPUST.ToString("####,##0.##") & "%)  ", dblPOPUST_S_PDV.ToString("####,##0.00"))
                    dblTOTALNOVAC_Popust = dblTOTALNOVAC_Popust + dblPOPUST_S_PDV
                End If
            End If

        Next
        WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

        Dim intAVANSCOUNT As Integer = 0
        ' A missing advances table counts as zero rows, so the advance sums below stay zero.
        If Not InObj.dtAVANSI Is Nothing Then intAVANSCOUNT = InObj.dtAVANSI.Rows.Count

        Dim dblAvansPDV As Double = 0
        Dim dblAvansVP As Double = 0
        Dim dblAvansVP_PDV As Double = 0

        If intAVANSCOUNT > 0 Then
            For i = 0 To intAVANSCOUNT - 1
                ' Each advance adds its gross price and its tax to separate sums. The totals use
                ' both: the gross-minus-tax part goes into the net line, and the tax part goes
                ' into the tax line.
                dblAvansVP = GetValue(InObj.dtAVANSI.Rows(i), ("BAV_PRICE"))
                dblAvansPDV = GetValue(InObj.dtAVANSI.Rows(i), ("BAV_PDV"))

                dblAvansVP_PDV += dblAvansVP
                dblTOTAL_AVANS_PDV += dblAvansPDV
            Next
        End If

        ' The summed discounts are negative, so they are negated here to print a positive total
        ' discount. An item sum of −3.00 prints as 3.00.
        If dblTOTALNOVAC_Popust <> 0 Then WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, DRATATO.mod_Language.SetControlStatic("Ukupni popust:", "POS_PRINT_DISCOUNT_TOTAL", False), (-dblTOTALNOVAC_Popust).ToString("####,##0.00"))

        ' The net line is the fiscal total minus PDV, PNP and special tax, plus the advances' net
        ' part. With a total of 75, PDV of 15 and one advance of 25 including 5 tax, it prints 60
        ' + 20 = 80.
        WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_UKUPNO_VP, (InObj.Fisk_total - InObj.PDV - InObj.PNP - InObj.PP_IZNOS + (dblAvansVP_PDV - dblTOTAL_AVANS_PDV)).ToString("####,##0.00"))
        ' The tax line adds the advances' tax to the bill's PDV and PNP. For the same example it
        ' prints 15 + 5 = 20, so net plus tax equals the gross 100 when there is no special tax.
        WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_UKUPNO_POREZ, (InObj.PDV + InObj.PNP + dblTOTAL_AVANS_PDV).ToString("####,##0.00"))

        If InObj.PP_IZNOS <> 0 Then
            WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_POSEB_POREZ, InObj.PP_IZNOS.ToString("####,##0.00"))
        End If
        If InObj.PN_IZNOS <> 0 Then
            WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, DRATATO.mod_Language.SetControlStatic("Povratna naknada:", "POS_PRINT_POVRATNA_NAKNADA", False), InObj.PN_IZNOS.ToString("####,##0.00"))
        End If

        WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
        ' With advances, this line shows the gross before deduction, Fisk_total plus the advance
        ' gross, for example 75 + 25 = 100. The payable total and its currency conversion are
        ' printed after the deduction block instead.
        If intAVANSCOUNT > 0 Then
            WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, DRATATO.mod_Language.SetControlStatic("Stavke + PDV:", "POS_PRINT_STAVKE_I_PDV", False), (InObj.Fisk_total + dblAvansVP_PDV).ToString("####,##0.00"))
        Else
            ' Without advances, the advance gross is zero, so this prints Fisk_total in the main
            ' currency.
            WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, DRATATO.mod_Language.SetControlStatic("Ukupno", "POS_PRINT_UKUPNO", False) & " " & G_Postavke_DB.VALUTA & ":", (InObj.Fisk_total + dblAvansVP_PDV).ToString("####,##0.00"))
            If G_Postavke_DB.CONVERSION_SHOW_INFO Then
                ' The converted total divides by a fixed rate. A rate of zero gives an infinite
                ' Double rather than an exception.
                WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, DRATATO.mod_Language.SetControlStatic("Ukupno", "POS_PRINT_UKUPNO", False) & " " & G_Postavke_DB.CONVERSION_VALUTA & ":", DoubleToString((InObj.Fisk_total + dblAvansVP_PDV) / G_Postavke_DB.CONVERSION_FIX_VALUE))
                WIN_DRIVER_PRINT_NORMAL(e, "")
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, G_Postavke_DB.CONVERSION_FIX_DESCRIPTION)
            End If
        End If


        WIN_DRIVER_PRINT_NORMAL_Centered(e, " ")

        intAVANSCOUNT = 0

        If Not InObj.dtAVANSI Is Nothing Then intAVANSCOUNT = InObj.dtAVANSI.Rows.Count

        ' For each advance, the block prints its label, its base (price minus tax), its tax rate
        ' and tax, and then the advance as a negative bold amount. The example prints base 20.00,
        ' tax 5.00 and −25.00.
        If intAVANSCOUNT > 0 Then
            dblAvansPDV = 0
            dblAvansVP = 0
            Dim strAVANS_LABEL As String
            For i = 0 To intAVANSCOUNT - 1
                Dim dblTAX_VALUE As Double

                strAVANS_LABEL = GetValue(InObj.dtAVANSI.Rows(i), ("AVANS_LABEL"))
                dblAvansVP = GetValue(InObj.dtAVANSI.Rows(i), ("BAV_PRICE"))
                dblAvansPDV = GetValue(InObj.dtAVANSI.Rows(i), ("BAV_PDV"))
                dblTAX_VALUE = GetValue(InObj.dtAVANSI.Rows(i), ("TAX_VALUE"))

                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "Uplaćen predujam po računu: " & strAVANS_LABEL & vbNewLine & _
                                  "Osnovica iz predujma: " & DoubleToString(dblAvansVP - dblAvansPDV) & vbNewLine & _
                                   "PDV (" & Format(dblTAX_VALUE, "#,##0.00") & "%) iz predujma: " & DoubleToString(dblAvansPDV))

                WIN_DRIVER_PRINT_BOLD_2_RIGHT(e, DoubleToString(-dblAvansVP))


            Next
            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
            ' After the deductions, the payable total is Fisk_total itself, 75.00 in the example,
            ' followed by the optional conversion.
            WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, "Ukupno" & " " & G_Postavke_DB.VALUTA & ":", DoubleToString(InObj.Fisk_total))

            If G_Postavke_DB.CONVERSION_SHOW_INFO Then
                WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, DRATATO.mod_Language.SetControlStatic("Ukupno", "POS_PRINT_UKUPNO", False) & " " & G_Postavke_DB.CONVERSION_VALUTA & ":", DoubleToString(InObj.Fisk_total / G_Postavke_DB.CONVERSION_FIX_VALUE))
                WIN_DRIVER_PRINT_NORMAL(e, "")
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, G_Postavke_DB.CONVERSION_FIX_DESCRIPTION)
            End If

            WIN_DRIVER_PRINT_NORMAL_Centered(e, " ")

        End If


        ' The payment split is printed when the bill has a second or third payment method, when
        ' the first method differs from the bill's payment type, or when any method equals the
        ' configured HZZO payment ID.
        If InObj.BL_NP2_ID <> 0 Or InObj.BL_NP3_ID <> 0 Or (Not (InObj.BL_NP1_ID = InObj.PAYMENT_TYPE_ID)) Or (InObj.BL_NP1_ID = G_Postavke_DB.RCPT_NP_HZZO_ID Or InObj.BL_NP2_ID = G_Postavke_DB.RCPT_NP_HZZO_ID Or InObj.BL_NP3_ID = G_Postavke_DB.RCPT_NP_HZZO_ID) Then
            ' The first method's row appears when its ID is non-zero, when it differs from the
            ' bill's payment type, or when it equals the HZZO ID. The second and third rows need
            ' only a non-zero ID.
            If InObj.BL_NP1_ID <> 0 Or (Not (InObj.BL_NP1_ID = InObj.PAYMENT_TYPE_ID)) Or InObj.BL_NP1_ID = G_Postavke_DB.RCPT_NP_HZZO_ID Then
                WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, InObj.BL_NP1_NAZIV & ":", DoubleToString(InObj.BL_TOTAL1))
            End If

            If InObj.BL_NP2_ID <> 0 Then
                WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, InObj.BL_NP2_NAZIV & ":", DoubleToString(InObj.BL_TOTAL2))
            End If
            If InObj.BL_NP3_ID <> 0 Then
                WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, InObj.BL_NP3_NAZIV & ":", DoubleToString(InObj.BL_TOTAL3))
            End If
        End If


        ' The tax recap is skipped in two cases: the company is not in the PDV system and the bill
        ' has no PDV, or the bill is flagged BL_IS_PP_MARZA.
        If Not (((Not (G_Postavke_DB.FIN_IS_IN_PDV)) And (InObj.PDV = 0)) Or InObj.BL_IS_PP_MARZA) Then
            ' The recalculation runs before PDV_DTable and PNP_DTable are read, so the recap lists
            ' the tables as that call leaves them.
            InObj.RekapitulacijaPoreza_RecalculateAll(True)
            ' With no PDV rows, the whole recap, including the PNP and special-tax rows, is left
            ' out.
            If InObj.PDV_DTable.Rows.Count <> 0 Then
                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, "Porez (Osnovica)", DRATATO.mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                Dim br As Integer

                Dim dblPDV_OSNOVICA, dblPDV_POREZ, dblPDV_UKUPNO As Double

                Dim dblPDV_OSNOVICA_UKUPNO, dblPDV_POREZ_UKUPNO, dblPDV_UKUPNO_UKUPNO As Double
                Dim strPDV_POSTOTAK As String
                br = InObj.PDV_DTable.Rows.Count
                For i = 0 To br - 1
                    strPDV_POSTOTAK = GetValue(InObj.PDV_DTable.Rows(i), "PDV_postotak")
                    dblPDV_OSNOVICA = GetValue(InObj.PDV_DTable.Rows(i), "PDV_osnovica")
                    dblPDV_POREZ = GetValue(InObj.PDV_DTable.Rows(i), "PDV_iznos")
                    dblPDV_UKUPNO = dblPDV_OSNOVICA + dblPDV_POREZ

                    dblPDV_OSNOVICA_UKUPNO = dblPDV_OSNOVICA_UKUPNO + dblPDV_OSNOVICA
                    dblPDV_POREZ_UKUPNO = dblPDV_POREZ_UKUPNO + dblPDV_POREZ
                    dblPDV_UKUPNO_UKUPNO = dblPDV_UKUPNO_UKUPNO + dblPDV_UKUPNO
                    ' Each rate prints as its percent, with the base in parentheses on the left
                    ' and the tax amount on the right, for example "25%  (100.00 )" with 25.00.
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, strPDV_POSTOTAK & "%  (" & dblPDV_OSNOVICA.ToString("####,##0.00") & " )", dblPDV_POREZ.ToString("####,##0.00"))
                Next

                br = InObj.PNP_DTable.Rows.Count
                For i = 0 To br - 1
                    strPDV_POSTOTAK = GetValue(InObj.PNP_DTable.Rows(i), "PNP_postotak")
                    dblPDV_OSNOVICA = GetValue(InObj.PNP_DTable.Rows(i), "PNP_osnovica")
                    dblPDV_POREZ = GetValue(InObj.PNP_DTable.Rows(i), "PNP_iznos")
                    dblPDV_UKUPNO = dblPDV_OSNOVICA + dblPDV_POREZ

                    dblPDV_POREZ_UKUPNO = dblPDV_POREZ_UKUPNO + dblPDV_POREZ
                    dblPDV_UKUPNO_UKUPNO = dblPDV_UKUPNO_UKUPNO + dblPDV_UKUPNO
                    ' PNP rows use the same layout as the PDV rows, with a "PNP" prefix to tell
                    ' them apart.
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, "PNP " & strPDV_POSTOTAK & "%  (" & dblPDV_OSNOVICA.ToString("####,##0.00") & " )", dblPDV_POREZ.ToString("####,##0.00"))
                Next

                ' The special tax gets its own recap row only when its amount is non-zero. This
                ' matches the condition for the special-tax total line above.
                If InObj.PP_IZNOS <> 0 Then
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, DoubleToString(InObj.PP_PERCENTAGE) & "%  (" & InObj.PP_OSNOVICA.ToString("####,##0.00") & " )", InObj.PP_IZNOS.ToString("####,##0.00"))

                    dblPDV_OSNOVICA_UKUPNO = dblPDV_OSNOVICA_UKUPNO + InObj.PP_OSNOVICA
                    dblPDV_POREZ_UKUPNO = dblPDV_POREZ_UKUPNO + InObj.PP_IZNOS
                    dblPDV_UKUPNO_UKUPNO = dblPDV_UKUPNO_UKUPNO + InObj.PP_IZNOS
                End If

                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

            End If
        End If



        WIN_DRIVER_PRINT_NORMAL_ENTER(e)

        ' For fiscalized bills, the protective code is always printed. The JIR line falls back to
        ' fixed text when no JIR is stored. The QR image is built from the bill's own QR text.
        If InObj.IS_FISKAL1 Then
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "ZKI: " & InObj.Fisk_zastitni_kod)
            If InObj.Fisk_fis_jir <> "" Then
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "JIR: " & InObj.Fisk_fis_jir)
            Else
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "JIR: " & "NIJE DOBAVLJIV")
            End If

            WIN_PRINT_QR_CODE(e, DRATATO.mod_Functions.Get_QR_CodeImage(InObj.Get_QR_CODE_TXT))
        End If

        If InObj.Fisk_fis_paragon_broj <> "" Then WIN_DRIVER_PRINT_NORMAL(e, "Paragon: " & InObj.Fisk_fis_paragon_broj)
        If InObj.DESCRIPTION <> "" Then WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, DRATATO.mod_Language.SetControlStatic("Napomena:", "POS_PRINT_NAPOMENA", False) & " " & InObj.DESCRIPTION)
        ' The configured footer text is printed on every bill, after the optional paragon number
        ' and note.
        WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, varConfig_FISKALIZACIJA.MP_POS_FOOTER)
        ' A fixed, centered web address is added only when the footer setting is enabled.
        If G_Postavke_DB.SET_SHOW_FOOTER_IK Then WIN_DRIVER_PRINT_NORMAL_Centered(e, "www.vendor-site.example")

        ' The closing call comes last, after all content has been drawn.
        WIN_DRIVER_PRINT_NORMAL_END_LINES(e)

    End Sub


End Class
