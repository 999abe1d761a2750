' Prints one retail receipt onto a Windows print page in a single fixed top-to-bottom pass:
' header, optional IBAN and copy marker, buyer and contact details, bill data, item table, totals,
' advance deductions, payment split, tax recap, fiscal codes and footer. Every print helper
' receives the same page event args e, so output order is simply call order. Switches in
' G_Postavke_DB and varConfig_FISKALIZACIJA choose the layout and which sections appear. Running
' sums built in the item loop (dblTotalForPay, dblTotalPopusti) feed the later total and discount
' lines, so that loop must run before them.
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_Language
Imports System.Drawing.Printing

Partial Public Class cls_prt_pos_printer

    ''' <summary>
    ''' Reads the bill's scalar fields and its dtArticals, dtAVANSI, PDV_DTable and PNP_DTable
    ''' tables; the bill is also changed by the RekapitulacijaPoreza_RecalculateAll call made before
    ''' the tax recap is read.
    ''' </summary>
    Sub WIN_PRINT_KONOBAR_TISAK_RACUNA_NO_DELAY_MP(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal InObj As FIN_Bill)


        ' When WIN_PRINT_HEADER returns False, nothing after the header is printed for this bill.
        If Not WIN_PRINT_HEADER(e) Then Return

        ' The IBAN line needs a payment fiscal sign of "T" and a non-empty account number; the
        ' inner check then skips it when the configured POS header text already contains that
        ' number, so it is not printed twice.
        If InObj.PAYMENT_TYPE_FISKAL_SIGN = "T" And G_Postavke_DB.COMPANY.ACCOUNT_NUMBER <> "" Then
            If varConfig_FISKALIZACIJA.MP_POS_HEADER.IndexOf(G_Postavke_DB.COMPANY.ACCOUNT_NUMBER) = -1 Then
                WIN_DRIVER_PRINT_NORMAL(e, "IBAN: " & G_Postavke_DB.COMPANY.ACCOUNT_NUMBER)
            End If
        End If


        WIN_DRIVER_PRINT_NORMAL_ENTER(e)

        ' The copy label appears only when copy printing is enabled and IsLastBill reports that
        ' this bill ID is not the last bill.
        If varConfig_FISKALIZACIJA.POS_BILL_PRINT_COPPY Then
            If Not IsLastBill(InObj.ID) Then
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                WIN_DRIVER_PRINT_BOLD_1_Centered(e, SetControlStatic("KOPIJA", "POS_PRINT_KOPIJA", False))
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            End If
        End If
        ' The buyer block needs a positive COMPANY_ID; the address and OIB lines are each dropped
        ' when their field is empty.
        If InObj.COMPANY_ID > 0 Then
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, SetControlStatic("Kupac:", "POS_PRINT_KUPAC", False))
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, InObj.COMPANY_NAME)
            If InObj.COMPANY_ADDRESS <> "" Then WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, InObj.COMPANY_ADDRESS)
            If InObj.COMPANY_OIB <> "" Then WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, SetControlStatic("OIB:", "POS_PRINT_OIB", False) & " " & InObj.COMPANY_OIB)
        End If
        If G_Postavke_DB.FIN_ALLOW_PRINT_CONTACT_BILL Then
            If InObj.CONTACT_NAME <> "" Then
                ' The contact is loaded by CONTACT_ID, but only after CONTACT_NAME is found
                ' non-empty; the name printed comes from the bill, not from the loaded contact.
                Dim LKontakt As New BASE_Contact(InObj.CONTACT_ID)
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, SetControlStatic("Osoba:", "POS_PRINT_OSOBA", False) & " " & InObj.CONTACT_NAME)
                ' The contact's street and town are printed only when there is no buyer company
                ' (COMPANY_ID = 0), while the contact's OIB is printed either way.
                If LKontakt.Street <> "" And InObj.COMPANY_ID = 0 Then WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, LKontakt.Street & ", " & LKontakt.Town)
                If LKontakt.OIB <> "" Then WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, SetControlStatic("OIB:", "POS_PRINT_OIB", False) & " " & LKontakt.OIB)
            End If
        End If

        If InObj.MEM_IDENTIFICATION <> "" Then
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, SetControlStatic("Iskaznica:", "POS_PRINT_ISKAZNICA", False) & " " & InObj.MEM_IDENTIFICATION)
        End If

        WIN_DRIVER_PRINT_NORMAL_ENTER(e)

        Dim s_Vrsta As String = ""
        ' s_Vrsta stays empty unless bill-type printing is enabled; it is appended after the bill
        ' number with fixed spacing.
        If G_Postavke_DB.FIN_BILL_PRINT_BILL_TYPE Then s_Vrsta = G_Postavke_DB.BILL_VRSTA_ISPIS

        WIN_DRIVER_PRINT_NORMAL(e, SetControlStatic("Račun:", "POS_PRINT_RACUN", False) & " " & InObj.BROJRACUNA & "        " & s_Vrsta)
        WIN_DRIVER_PRINT_NORMAL(e, SetControlStatic("Nadnevak:", "POS_PRINT_DATUM", False) & " " & InObj.DATE_DOCUMENT.ToString("dd.MM.yyyy. HH:mm:ss"))


        ' The due date uses the same "T" payment-sign rule as the IBAN line.
        If InObj.PAYMENT_TYPE_FISKAL_SIGN = "T" Then
            WIN_DRIVER_PRINT_NORMAL(e, SetControlStatic("Datum valute:", "POS_PRINT_DATUM_VALUTE", False) & " " & InObj.DATE_VALUTA.ToString("dd.MM.yyyy"))
        End If
        ' OZNAKA is preferred; USER_FACTURED is used only when OZNAKA is blank or whitespace.
        If InObj.USER_FACTURED_OZNAKA.Trim <> "" Then
            WIN_DRIVER_PRINT_NORMAL(e, SetControlStatic("Operater:", "POS_PRINT_OPERATER", False) & " " & InObj.USER_FACTURED_OZNAKA)
        Else
            WIN_DRIVER_PRINT_NORMAL(e, SetControlStatic("Operater:", "POS_PRINT_OPERATER", False) & " " & InObj.USER_FACTURED)
        End If
        WIN_DRIVER_PRINT_NORMAL(e, SetControlStatic("Plaćanje:", "POS_PRINT_NACIN_PLACANJA", False) & " " & InObj.PAYMENT_TYPE)
        WIN_DRIVER_PRINT_NORMAL_ENTER(e)

        ' The column header chosen here must match the branch taken at the item loop: two-line
        ' mode prints the name on its own line followed by three right-aligned columns, and
        ' single-line mode prints four columns on one row.
        If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL Then
            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

            If G_Postavke_DB.SET_SIFRA_ISPIS Then
                WIN_DRIVER_PRINT_NORMAL(e, SetControlStatic("ŠIFRA-NAZIV ARTIKLA-MJERA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA_JM", False))
            Else
                WIN_DRIVER_PRINT_NORMAL(e, SetControlStatic("NAZIV ARTIKLA-MJERA", "POS_PRINT_NAZIV_ARTIKLA_JM", False))
            End If

            WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e, SetControlStatic("CIJENA", "POS_PRINT_CIJENA", False), SetControlStatic("KOL", "POS_PRINT_KOL", False), SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
        Else
            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
            If G_Postavke_DB.SET_SIFRA_ISPIS Then
                WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, SetControlStatic("ŠIFRA-NAZIV ARTIKLA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA", False), SetControlStatic("CIJENA", "POS_PRINT_CIJENA", False), SetControlStatic("KOL", "POS_PRINT_KOL", False), SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
            Else
                WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, SetControlStatic("NAZIV ARTIKLA", "POS_PRINT_NAZIV_ARTIKLA", False), SetControlStatic("CIJENA", "POS_PRINT_CIJENA", False), SetControlStatic("KOL", "POS_PRINT_KOL", False), SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
            End If

            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
        End If

        Dim dblTotalPopusti As Double = 0
        Dim iNumOfDT As Integer = InObj.dtArticals.Rows.Count
        Dim i As Integer
        Dim dblTotalForPay As Double = 0
        Dim sOZNAKA As String
        Dim sNAZIV As String
        Dim sJM As String
        Dim dblCijena As Double
        Dim dblTotal2 As Double
        Dim dblTotal As Double
        Dim dblUmanjeno As Double
        Dim dbPop As Double
        Dim dblGross As Double
        Dim dblPopust As Double

        ' With the three-decimal setting the third digit is optional, so a quantity of 2.5 prints
        ' as "2.50" and 1.125 prints as "1.125".
        Dim sCOUNT_FORMAT As String = "####,##0.00"
        If G_Postavke_DB.FIN_COUNT_THREE_DEC_PLACES Then sCOUNT_FORMAT = "####,##0.00#"

        For i = 0 To iNumOfDT - 1
            sOZNAKA = GetStringValue(InObj.dtArticals.Rows(i), "ART_SIFRA")
            sNAZIV = GetStringValue(InObj.dtArticals.Rows(i), "BA_ART_OPIS")

            ' Values are fetched as strings and converted with CDbl, which parses with the current
            ' culture; an empty or non-numeric cell raises a conversion exception and stops the
            ' print.
            dblCijena = CDbl(GetStringValue(InObj.dtArticals.Rows(i), "BA_MPC"))
            dblTotal2 = CDbl(GetStringValue(InObj.dtArticals.Rows(i), "BA_COUNT"))
            dblTotal = CDbl(GetStringValue(InObj.dtArticals.Rows(i), "BA_TOTAL"))
            dblUmanjeno = CDbl(GetStringValue(InObj.dtArticals.Rows(i), "BA_MPC_WITH_DISCOUNT"))
            dblPopust = CDbl(GetStringValue(InObj.dtArticals.Rows(i), "BA_DISCOUNT"))

            ' The amount column shows the gross line value, and dbPop is the signed difference to
            ' the stored total. Example: 3 × 10.00 gives a gross of 30.00; with BA_TOTAL 27.00,
            ' dbPop is -3.00.
            dblGross = dblTotal2 * dblCijena
            dbPop = dblTotal - dblGross

            sJM = GetStringValue(InObj.dtArticals.Rows(i), "BA_MJERA")


            ' The payable total sums BA_TOTAL, which is the discounted value, not the gross shown
            ' in the amount column.
            dblTotalForPay = dblTotalForPay + (dblTotal)

            If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL Then
                If G_Postavke_DB.SET_SIFRA_ISPIS Then
                    WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, sOZNAKA & "-" & sNAZIV & "-" & sJM)
                Else
                    WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, sNAZIV & "-" & sJM)
                End If
                WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e, dblCijena.ToString("####,##0.00"), dblTotal2.ToString(sCOUNT_FORMAT), dblGross.ToString("####,##0.00"))

                ' The discount line and its addition to dblTotalPopusti depend only on BA_DISCOUNT
                ' being non-zero; a row whose total differs from gross while its discount is 0
                ' adds nothing here.
                If dblPopust <> 0 Then
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, SetControlStatic(" POPUST", "POS_PRINT_POPUST", False) & "  (" & dblPopust.ToString("####,##0.##") & "%)  ", dbPop.ToString("####,##0.00"))
                    dblTotalPopusti += dbPop
                End If

            Else
                If G_Postavke_DB.SET_SIFRA_ISPIS Then
                    WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, sOZNAKA & "-" & sNAZIV, dblCijena.ToString("####,##0.00"), dblTotal2.ToString(sCOUNT_FORMAT), dblGross.ToString("####,##0.00"))
                Else
                    WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, sNAZIV, dblCijena.ToString("####,##0.00"), dblTotal2.ToString(sCOUNT_FORMAT), dblGross.ToString("####,##0.00"))
                End If

                If dblPopust <> 0 Then
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, SetControlStatic(" POPUST", "POS_PRINT_POPUST", False) & "  (" & dblPopust.ToString("####,##0.##") & "%)  ", dbPop.ToString("####,##0.00"))
                    dblTotalPopusti += dbPop
                End If
            End If

        Next

        WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
        ' When advance rows exist, this first total is labelled as items plus VAT, and the payable
        ' total follows after the deductions below; otherwise it is the final total in the home
        ' currency. Both versions add PP_IZNOS.
        If InObj.dtAVANSI IsNot Nothing AndAlso InObj.dtAVANSI.Rows.Count > 0 Then
            WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, SetControlStatic("Stavke + PDV:", "POS_PRINT_STAVKE_I_PDV", False), (dblTotalForPay + InObj.PP_IZNOS).ToString("#,##0.00"))
        Else
            WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, SetControlStatic("Ukupno", "POS_PRINT_UKUPNO", False) & " " & G_Postavke_DB.VALUTA & ":", (dblTotalForPay + InObj.PP_IZNOS).ToString("#,##0.00"))
            'Konverzija
            If G_Postavke_DB.CONVERSION_SHOW_INFO Then
                ' The converted amount divides by the fixed rate, e.g. 100.00 / 2 = 50.00; a rate
                ' of 0 gives an infinite Double rather than an exception.
                WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, SetControlStatic("Ukupno", "POS_PRINT_UKUPNO", False) & " " & G_Postavke_DB.CONVERSION_VALUTA & ":", DoubleToString((dblTotalForPay + InObj.PP_IZNOS) / G_Postavke_DB.CONVERSION_FIX_VALUE))
                WIN_DRIVER_PRINT_NORMAL(e, "")
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, G_Postavke_DB.CONVERSION_FIX_DESCRIPTION)
            End If
        End If


        Dim j As Integer
        'Novi ispis avansa
        iNumOfDT = 0
        ' iNumOfDT is reused for the advance row count and reset to 0 first, so a missing dtAVANSI
        ' table skips the whole deduction block.
        If InObj.dtAVANSI IsNot Nothing Then
            iNumOfDT = InObj.dtAVANSI.Rows.Count
        End If

        Dim AVANS_OZNAKA As String
        Dim dbPDVavans As Double
        Dim dbTotalAvans As Double
        Dim dblPostotakPDV As Double
        Dim UkupnoOdbijeno As Double

        If iNumOfDT > 0 Then

            For j = 0 To iNumOfDT - 1
                ' Each advance prints its base as price minus VAT. Example: BAV_PRICE 125.00 with
                ' BAV_PDV 25.00 at TAX_VALUE 25 gives a base of 100.00 and a VAT of 25.00, and
                ' -125.00 is printed on the right.
                AVANS_OZNAKA = GetValue(InObj.dtAVANSI.Rows(j), "AVANS_LABEL")
                dbTotalAvans = GetValue(InObj.dtAVANSI.Rows(j), "BAV_PRICE")
                dbPDVavans = GetValue(InObj.dtAVANSI.Rows(j), "BAV_PDV")
                dblPostotakPDV = GetValue(InObj.dtAVANSI.Rows(j), "TAX_VALUE")

                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "Uplaćen predujam po računu: " & AVANS_OZNAKA & vbCrLf &
                                                 "Osnovica iz predujma: " & DoubleToString(dbTotalAvans - dbPDVavans) & vbCrLf &
                                                 "PDV (" & Format(dblPostotakPDV, "#,##0.00") & "%) iz predujma: " & DoubleToString(dbPDVavans))

                WIN_DRIVER_PRINT_BOLD_2_RIGHT(e, DoubleToString(-dbTotalAvans))

                ' UkupnoOdbijeno starts at the Double default of 0 and collects the gross advance
                ' prices subtracted in the final total.
                UkupnoOdbijeno += dbTotalAvans
            Next
            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
            ' Payable amount is items plus PP_IZNOS minus the advances; with items 500.00, PP 0
            ' and one 125.00 advance, it prints 375.00.
            WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, "Ukupno " & G_Postavke_DB.VALUTA & ":", DoubleToString(dblTotalForPay + InObj.PP_IZNOS - UkupnoOdbijeno))
            'Konverzija
            If G_Postavke_DB.CONVERSION_SHOW_INFO Then
                WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, SetControlStatic("Ukupno", "POS_PRINT_UKUPNO", False) & " " & G_Postavke_DB.CONVERSION_VALUTA & ":", DoubleToString((dblTotalForPay + InObj.PP_IZNOS - UkupnoOdbijeno) / G_Postavke_DB.CONVERSION_FIX_VALUE))
                WIN_DRIVER_PRINT_NORMAL(e, "")
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, G_Postavke_DB.CONVERSION_FIX_DESCRIPTION)
            End If

            WIN_DRIVER_PRINT_NORMAL_Centered(e, " ")
        End If

        '/Novi ispis avansa

        If InObj.BL_NP2_ID <> 0 Or InObj.BL_NP3_ID <> 0 Or InObj.BL_NP1_ID <> InObj.PAYMENT_TYPE_ID Or (InObj.BL_NP1_ID = G_Postavke_DB.RCPT_NP_HZZO_ID Or InObj.BL_NP2_ID = G_Postavke_DB.RCPT_NP_HZZO_ID Or InObj.BL_NP3_ID = G_Postavke_DB.RCPT_NP_HZZO_ID) Then
            ' Because the conditions are joined with Or, the first payment line prints for any
            ' non-zero BL_NP1_ID, not only when it differs from the bill's payment type or matches
            ' the HZZO ID. The second and third lines print only for non-zero IDs.
            If InObj.BL_NP1_ID <> 0 Or InObj.BL_NP1_ID <> InObj.PAYMENT_TYPE_ID Or InObj.BL_NP1_ID = G_Postavke_DB.RCPT_NP_HZZO_ID Then WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, InObj.BL_NP1_NAZIV & ": ", DoubleToString(InObj.BL_TOTAL1))
            If InObj.BL_NP2_ID <> 0 Then WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, InObj.BL_NP2_NAZIV & ": ", DoubleToString(InObj.BL_TOTAL2))
            If InObj.BL_NP3_ID <> 0 Then WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, InObj.BL_NP3_NAZIV & ": ", DoubleToString(InObj.BL_TOTAL3))
        End If

        WIN_DRIVER_PRINT_NORMAL_Centered(e, " ")
        ' The recap is skipped for margin bills and when the company is outside the VAT system and
        ' the bill's VAT is zero.
        If Not (G_Postavke_DB.FIN_IS_IN_PDV = False And InObj.PDV = 0) And Not InObj.BL_IS_PP_MARZA Then

            ' This call is made immediately before PDV_DTable and PNP_DTable are read, so the
            ' printed recap uses the tables as they stand after it.
            InObj.RekapitulacijaPoreza_RecalculateAll(True)

            ' The whole recap depends on PDV_DTable having rows; PNP and PP rows are not printed
            ' when it is empty.
            If InObj.PDV_DTable.Rows.Count <> 0 Then
                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, SetControlStatic("Porez (Osnovica)", "POS_PRINT_POREZ_OSNOVICA", False), SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                Dim iR As Integer
                Dim dPostotak As String
                Dim dOsnovica As Double
                Dim dIznos As Double
                Dim dBruto As Double

                Dim PDV_Pop As Double
                Dim PDV_Isp As Double
                Dim PDV_Bruto As Double
                Dim NetoDoc As Double
                'Porezi
                iR = InObj.PDV_DTable.Rows.Count
                For j = 0 To iR - 1
                    ' The rate is kept as a string and printed as read. Each VAT row adds its base
                    ' to PDV_Pop and its tax to PDV_Isp.
                    dPostotak = GetValue(InObj.PDV_DTable.Rows(j), "PDV_postotak")
                    dOsnovica = GetValue(InObj.PDV_DTable.Rows(j), "PDV_osnovica")
                    dIznos = GetValue(InObj.PDV_DTable.Rows(j), "PDV_iznos")
                    dBruto = dOsnovica + dIznos

                    PDV_Pop = PDV_Pop + dOsnovica
                    PDV_Isp = PDV_Isp + dIznos
                    PDV_Bruto = PDV_Bruto + dBruto

                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, dPostotak & "%  (" & dOsnovica.ToString("####,##0.00") & " )", dIznos.ToString("####,##0.00"))
                Next

                'PNP
                iR = InObj.PNP_DTable.Rows.Count
                ' PNP rows add only their tax to PDV_Isp; their base is printed but not added to
                ' PDV_Pop, so the base total counts only VAT and PP bases.
                For j = 0 To iR - 1
                    dPostotak = GetValue(InObj.PNP_DTable.Rows(j), "PNP_postotak")
                    dOsnovica = GetValue(InObj.PNP_DTable.Rows(j), "PNP_osnovica")
                    dIznos = GetValue(InObj.PNP_DTable.Rows(j), "PNP_iznos")
                    dBruto = dOsnovica + dIznos

                    PDV_Isp = PDV_Isp + dIznos
                    PDV_Bruto = PDV_Bruto + dBruto

                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, "PNP " & dPostotak & "%  (" & dOsnovica.ToString("####,##0.00") & " )", dIznos.ToString("####,##0.00"))
                Next

                ' The PP row is printed only when its amount is non-zero; its base and amount then
                ' join the recap totals.
                If InObj.PP_IZNOS <> 0 Then
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, DoubleToString(InObj.PP_PERCENTAGE) & "%  (" & InObj.PP_OSNOVICA.ToString("####,##0.00") & " )", InObj.PP_IZNOS.ToString("####,##0.00"))
                    PDV_Pop += InObj.PP_OSNOVICA
                    PDV_Isp += InObj.PP_IZNOS
                    PDV_Bruto += InObj.PP_IZNOS
                End If

                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                ' The totals row places the summed bases and summed tax amounts under the header
                ' printed above the loops.
                WIN_DRIVER_PRINT_NORMAL_3_COLUMNS(e, SetControlStatic("Ukupno:", "POS_PRINT_UKUPNO", False), PDV_Pop.ToString("####,##0.00"), PDV_Isp.ToString("####,##0.00"))
                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

            End If
        End If

        If InObj.PN_IZNOS <> 0 Then
            WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, SetControlStatic("Povratna naknada:", "POS_PRINT_POVRATNA_NAKNADA", False), InObj.PN_IZNOS.ToString("####,##0.00"))
        End If

        ' dbPop is negative for reductions, so negating the sum prints the total discount as a
        ' positive number.
        If dblTotalPopusti <> 0 Then
            WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, SetControlStatic("Ukupni popust:", "POS_PRINT_DISCOUNT_TOTAL", False), (-dblTotalPopusti).ToString("####,##0.00"))
        End If

        WIN_DRIVER_PRINT_NORMAL_ENTER(e)

        ' For fiscalized bills ZKI is always printed; JIR falls back to fixed text when empty, and
        ' the QR image is built from the bill's QR text.
        If InObj.IS_FISKAL1 Then
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "ZKI: " & InObj.Fisk_zastitni_kod)
            If InObj.Fisk_fis_jir <> "" Then
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "JIR: " & InObj.Fisk_fis_jir)
            Else
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "JIR: NIJE DOBAVLJIV")
            End If
            WIN_PRINT_QR_CODE(e, Get_QR_CodeImage(InObj.Get_QR_CODE_TXT))
        End If
        ' The paragon number does not depend on IS_FISKAL1 and prints whenever it is non-empty.
        If InObj.Fisk_fis_paragon_broj <> "" Then WIN_DRIVER_PRINT_NORMAL(e, "Paragon: " & InObj.Fisk_fis_paragon_broj)
        If InObj.DESCRIPTION <> "" Then WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, SetControlStatic("Napomena:", "POS_PRINT_NAPOMENA", False) & " " & InObj.DESCRIPTION)
        ' The configured footer text is always printed, after the optional note and before the
        ' closing lines.
        WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, varConfig_FISKALIZACIJA.MP_POS_FOOTER)
        If G_Postavke_DB.SET_SHOW_FOOTER_IK Then
            WIN_DRIVER_PRINT_NORMAL_Centered(e, "www.vendor.example")
        End If
        WIN_DRIVER_PRINT_NORMAL_END_LINES(e)



    End Sub

End Class
