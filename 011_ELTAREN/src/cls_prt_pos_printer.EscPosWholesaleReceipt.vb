' Prints one bill as a receipt on a POS printer by streaming its sections in a fixed order through
' the class's PRINT_NO_DELAY_* and PRINT_* helpers: header, IBAN and copy marker, buyer and
' contact, bill data, items, advances, totals, payment split, tax recapitulation, fiscal codes and
' footer. The printer interface is opened first and closed on every exit path: after a failed
' header, at the end of the receipt, and in the exception handler. Layout comes from settings in
' G_Postavke_DB and varConfig_FISKALIZACIJA, chiefly whether items take two lines or four columns
' and whether item codes are shown. Item lines show net prices, while the totals are rebuilt from
' the bill's fiscal total, tax fields and advance rows.
Imports DRATATO
Imports DRATATO.BASE_ExtensionMethods


Partial Public Class cls_prt_pos_printer

#Region "ESCPOS OLD PRINT ROUTINES"
    ''' <summary>
    ''' InObj.dtArticals must be set, because its rows are read directly. dtAVANSI may be Nothing.
    ''' Any exception is logged and swallowed, so the caller gets no signal that printing failed.
    ''' </summary>
    Public Sub OLD_PRINT_KONOBAR_TISAK_RACUNA_NO_DELAY_VP(ByVal InObj As FIN_Bill)
        Try
            Dim i As Integer
            Dim poruka As String

            ' Opening and resetting must come before any print call. If the header fails, the
            ' interface is closed before leaving, so it is not left open.
            PRINT_INTERFACE_OPEN()
            PRINT_NO_DELAY_RESET()
            If OLD_Print_HEADER() = False Then
                PRINT_INTERFACE_CLOSE()
                Exit Sub
            End If

            '---IBAN---
            If InObj.PAYMENT_TYPE_FISKAL_SIGN = "T" And G_Postavke_DB.COMPANY.ACCOUNT_NUMBER <> "" Then
                ' The IBAN is added only for payment sign "T" and only when the configured header
                ' text does not already contain the account number, so it is never printed twice.
                If varConfig_FISKALIZACIJA.MP_POS_HEADER.IndexOf(G_Postavke_DB.COMPANY.ACCOUNT_NUMBER) = -1 Then
                    PRINT_NO_DELAY_NORMAL("IBAN: " & G_Postavke_DB.COMPANY.ACCOUNT_NUMBER)
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If
            End If

            PRINT_NO_DELAY_NORMAL_ENTER()
            If varConfig_FISKALIZACIJA.POS_BILL_PRINT_COPPY Then
                ' The copy marker appears when copy printing is enabled and IsLastBill returns
                ' False for this bill's ID.
                If Not IsLastBill(InObj.ID) Then
                    PRINT_NO_DELAY_NORMAL_ENTER()
                    PRINT_NO_DELAY_BOLD_1_Centered(SetControlStatic("KOPIJA", "POS_PRINT_KOPIJA"))
                    PRINT_NO_DELAY_NORMAL_ENTER()
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If
            End If

            'KUPAC
            If InObj.COMPANY_ID > 0 Then
                ' The buyer block is printed only when a company is attached (COMPANY_ID > 0). The
                ' address and OIB lines are skipped when empty.
                PRINT_NO_DELAY_NORMAL_RightAlign(SetControlStatic("Kupac:", "POS_PRINT_KUPAC"))
                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_RightAlign(InObj.COMPANY_NAME)
                PRINT_NO_DELAY_NORMAL_ENTER()
                If InObj.COMPANY_ADDRESS <> "" Then
                    PRINT_NO_DELAY_NORMAL_RightAlign(InObj.COMPANY_ADDRESS)
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If
                If InObj.COMPANY_OIB <> "" Then
                    PRINT_NO_DELAY_NORMAL_RightAlign("OIB: " & InObj.COMPANY_OIB)
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If
            End If

            'Osoba
            If G_Postavke_DB.FIN_ALLOW_PRINT_CONTACT_BILL Then
                If InObj.CONTACT_NAME <> "" Then
                    PRINT_NO_DELAY_NORMAL_ENTER()
                    ' BCX is loaded from CONTACT_ID only when a contact name is present. Its
                    ' street is printed only when no company buyer was printed above.
                    Dim BCX As New BASE_Contact(InObj.CONTACT_ID)
                    PRINT_NO_DELAY_NORMAL_RightAlign(SetControlStatic("Osoba:", "POS_PRINT_OSOBA") & " " & InObj.CONTACT_NAME)
                    PRINT_NO_DELAY_NORMAL_ENTER()
                    If BCX.Street <> "" And (InObj.COMPANY_ID = 0) Then
                        PRINT_NO_DELAY_NORMAL_RightAlign(BCX.Street & ", " & BCX.Town)
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    End If
                    If BCX.OIB <> "" Then
                        PRINT_NO_DELAY_NORMAL_RightAlign(SetControlStatic("OIB:", "POS_PRINT_OIB") & " " & BCX.OIB)
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    End If
                End If
            End If

            If InObj.MEM_IDENTIFICATION <> "" Then
                PRINT_NO_DELAY_NORMAL_RightAlign(SetControlStatic("Iskaznica:", "POS_PRINT_ISKAZNICA") & " " & InObj.MEM_IDENTIFICATION)
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            ' A blank separator line follows the buyer block only when that block was printed.
            If InObj.COMPANY_ID > 0 Then PRINT_NO_DELAY_NORMAL_ENTER()

            'BROJ RACUNA
            poruka = ""
            ' With the bill-type setting off, poruka stays empty. The bill number line then ends
            ' with eight trailing spaces and nothing after them.
            If G_Postavke_DB.FIN_BILL_PRINT_BILL_TYPE Then poruka = G_Postavke_DB.BILL_VRSTA_ISPIS
            PRINT_NO_DELAY_NORMAL(SetControlStatic("Račun:", "POS_PRINT_RACUN") & " " & InObj.BROJRACUNA & "        " & poruka)
            PRINT_NO_DELAY_NORMAL_ENTER()

            PRINT_NO_DELAY_NORMAL(SetControlStatic("Nadnevak:", "POS_PRINT_DATUM") & " " & InObj.DATE_DOCUMENT.ToString("dd.MM.yyyy. HH:mm:ss"))
            PRINT_NO_DELAY_NORMAL_ENTER()

            ' The due date uses the same "T" payment-sign test as the IBAN line.
            If InObj.PAYMENT_TYPE_FISKAL_SIGN = "T" Then
                'Datum valute
                PRINT_NO_DELAY_NORMAL(SetControlStatic("Datum valute:", "POS_PRINT_DATUM_VALUTE") & " " & InObj.DATE_VALUTA.ToString("dd.MM.yyyy"))
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            'OPERATER
            If InObj.USER_FACTURED_OZNAKA.Trim() <> "" Then
                ' A non-blank USER_FACTURED_OZNAKA (after trimming) is preferred. Otherwise the
                ' line falls back to USER_FACTURED.
                PRINT_NO_DELAY_NORMAL(SetControlStatic("Operater:", "POS_PRINT_OPERATER") & " " & InObj.USER_FACTURED_OZNAKA)
                PRINT_NO_DELAY_NORMAL_ENTER()
            Else
                PRINT_NO_DELAY_NORMAL(SetControlStatic("Operater:", "POS_PRINT_OPERATER") & " " & InObj.USER_FACTURED)
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            PRINT_NO_DELAY_NORMAL(SetControlStatic("Plaćanje:", "POS_PRINT_NACIN_PLACANJA") & " " & InObj.PAYMENT_TYPE)
            PRINT_NO_DELAY_NORMAL_ENTER()

            'NASLOV ARTIKALA
            If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL Then


                ' This column header must match the item layout chosen by the same setting in the
                ' loop below: a wrapped name line followed by a three-column price/quantity/amount
                ' line.
                PRINT_NO_DELAY_NORMAL_FULLLINE()
                PRINT_NO_DELAY_NORMAL_ENTER()

                If G_Postavke_DB.SET_SIFRA_ISPIS Then
                    PRINT_NO_DELAY_NORMAL(SetControlStatic("ŠIFRA-NAZIV ARTIKLA-MJERA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA_JM"))
                Else
                    PRINT_NO_DELAY_NORMAL(SetControlStatic("NAZIV ARTIKLA-MJERA", "POS_PRINT_NAZIV_ARTIKLA_JM"))
                End If

                PRINT_NO_DELAY_NORMAL_ENTER()

                PRINT_NO_DELAY_NORMAL_3_COLUMNS_RightAlign(SetControlStatic("VP CIJENA", "POS_PRINT_CIJENA_VP"), SetControlStatic("KOL", "POS_PRINT_KOL"), SetControlStatic("IZNOS", "POS_PRINT_IZNOS"))
                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_FULLLINE()
                PRINT_NO_DELAY_NORMAL_ENTER()


            Else
                ' In the four-column layout, name, price, quantity and amount share one line. The
                ' header here mirrors the item rows printed below.
                PRINT_NO_DELAY_NORMAL_FULLLINE()
                PRINT_NO_DELAY_NORMAL_ENTER()
                If G_Postavke_DB.SET_SIFRA_ISPIS Then
                    PRINT_NO_DELAY_NORMAL_4_COLUMNS(SetControlStatic("ŠIFRA-NAZIV ARTIKLA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA"), SetControlStatic("VP CIJENA", "POS_PRINT_CIJENA_VP"), SetControlStatic("KOL", "POS_PRINT_KOL"), SetControlStatic("IZNOS", "POS_PRINT_IZNOS"))
                Else
                    PRINT_NO_DELAY_NORMAL_4_COLUMNS(SetControlStatic("NAZIV ARTIKLA", "POS_PRINT_NAZIV_ARTIKLA"), SetControlStatic("VP CIJENA", "POS_PRINT_CIJENA_VP"), SetControlStatic("KOL", "POS_PRINT_KOL"), SetControlStatic("IZNOS", "POS_PRINT_IZNOS"))
                End If
                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_FULLLINE()
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If


            'ITEMS
            Dim Last As Integer, ART_Name As String, ART_CODE As String
            Dim ART_PRICE As Double, ART_COUNT As Double, ART_TOTAL As Double

            Dim ART_DISCOUNT As Double
            Dim ART_MEASURE As String, ART_TOTAL_RAW As Double
            Dim ART_BROJ As String, ART_TOTAL_DISCOUNT As Double


            Last = InObj.dtArticals.Rows.Count

            Dim TOTAL As Double = 0
            ' Povratna_Poruka is the quantity format. The three-decimal setting adds an optional
            ' third digit, so 1.5 prints as "1.50" and 1.125 as "1.125". Prices and amounts always
            ' keep two decimals.
            Dim Povratna_Poruka As String = "####,##0.00"

            If G_Postavke_DB.FIN_COUNT_THREE_DEC_PLACES Then Povratna_Poruka = "####,##0.00#"
            ' With zero article rows the loop does not run, and only the header and separator
            ' lines surround an empty item section.
            For i = 0 To Last - 1
                ART_Name = GetStringValue(InObj.dtArticals.Rows(i), "BA_ART_OPIS")
                ART_CODE = GetStringValue(InObj.dtArticals.Rows(i), "ART_SIFRA")
                ' Price and count arrive as strings and are converted to Double implicitly by VB
                ' on assignment.
                ART_PRICE = GetStringValue(InObj.dtArticals.Rows(i), "BA_PRICE")
                ART_COUNT = GetStringValue(InObj.dtArticals.Rows(i), "BA_COUNT")
                ' The discounted line total is count × price × (1 − discount/100). For example,
                ' count 2, price 10.00 and discount 15 give 17.00.
                ART_TOTAL = ART_COUNT * ART_PRICE * (1 - (GetStringValue(InObj.dtArticals.Rows(i), "BA_DISCOUNT") / 100))
                ART_TOTAL_DISCOUNT = ART_PRICE * (1 - (GetStringValue(InObj.dtArticals.Rows(i), "BA_DISCOUNT") / 100))

                ' The discount is negated so it prints as a negative percentage. The nonzero test
                ' below catches any discount, positive or negative.
                ART_DISCOUNT = -GetStringValue(InObj.dtArticals.Rows(i), "BA_DISCOUNT")
                ART_MEASURE = GetStringValue(InObj.dtArticals.Rows(i), "BA_MJERA")

                ' The item line shows the undiscounted amount: 2 × 10.00 = 20.00. The discount is
                ' then the rounded difference, 17.00 − 20.00 = −3.00, printed on its own line.
                ART_TOTAL_RAW = Math.Round(ART_COUNT * ART_PRICE, 2) ' sve za prikaz - round
                Dim ART_Total_PopustIznos As Double = Math.Round(ART_TOTAL - ART_TOTAL_RAW, 2)

                ' TOTAL accumulates the unrounded discounted line totals.
                TOTAL += ART_TOTAL

                ' In the two-line layout the name wraps on its own line(s), followed by price,
                ' quantity and undiscounted amount aligned right.
                If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL Then

                    If G_Postavke_DB.SET_SIFRA_ISPIS Then
                        PRINT_NO_DELAY_NORMAL_MULTILINE(ART_CODE & "-" & ART_Name & "-" & ART_MEASURE)
                    Else
                        PRINT_NO_DELAY_NORMAL_MULTILINE(ART_Name & "-" & ART_MEASURE)
                    End If

                    PRINT_NO_DELAY_NORMAL_ENTER()
                    PRINT_NO_DELAY_NORMAL_3_COLUMNS_RightAlign(ART_PRICE.ToString("####,##0.00"), ART_COUNT.ToString(Povratna_Poruka), ART_TOTAL_RAW.ToString("####,##0.00"))
                    PRINT_NO_DELAY_NORMAL_ENTER()
                    'POPUST
                    If Not ART_DISCOUNT = 0 Then
                        PRINT_NO_DELAY_NORMAL_MULTILINE(ART_Name)
                        PRINT_NO_DELAY_NORMAL_ENTER()
                        ' With the example values this prints "POPUST (-15%)  -3.00" under a
                        ' repeat of the item name.
                        PRINT_NORMAL_RightAlign("POPUST (" & ART_DISCOUNT.ToString("####,##0.##") & "%)  " & ART_Total_PopustIznos.ToString("####,##0.00"))
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    End If
                Else

                    If G_Postavke_DB.SET_SIFRA_ISPIS Then
                        PRINT_NO_DELAY_NORMAL_4_COLUMNS(ART_CODE & "-" & ART_Name, ART_PRICE.ToString("####,##0.00"), ART_COUNT.ToString(Povratna_Poruka), ART_TOTAL_RAW.ToString("####,##0.00"))
                    Else
                        PRINT_NO_DELAY_NORMAL_4_COLUMNS(ART_Name, ART_PRICE.ToString("####,##0.00"), ART_COUNT.ToString(Povratna_Poruka), ART_TOTAL_RAW.ToString("####,##0.00"))
                    End If
                    PRINT_NO_DELAY_NORMAL_ENTER()
                    'POPUST
                    If Not ART_DISCOUNT = 0 Then
                        ' In the four-column layout the discount line reuses the item name and
                        ' prints the same negative difference in the amount column.
                        PRINT_NO_DELAY_NORMAL_3_COLUMNS(ART_Name, SetControlStatic("POPUST", "POS_PRINT_POPUST"), ART_Total_PopustIznos.ToString("####,##0.00"))
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    End If
                End If

            Next i
            PRINT_NO_DELAY_NORMAL_FULLLINE_DOUBLE()
            PRINT_NO_DELAY_NORMAL_ENTER()

            'AVANSI
            Dim Last_A As Integer
            Last_A = 0
            ' A missing advance table counts as zero advances, so both sums stay 0.
            If Not InObj.dtAVANSI Is Nothing Then Last_A = InObj.dtAVANSI.Rows.Count
            Dim ART_AVANS As Double, ART_AVANS_TOTAL As Double
            Dim ART_AVANS_SUM As Double = 0D, ART_AVANS_TOTAL_SUM As Double = 0D
            ' Both sums feed the totals below. The net line is Fisk_total − PDV − PNP − PP_IZNOS +
            ' (advance gross − advance tax), and the tax line is PDV + PNP + advance tax. For
            ' example, Fisk_total 80.00, PDV 16.00 and one advance of 25.00 carrying 5.00 tax give
            ' a net of 84.00, tax of 21.00 and a grand total of 105.00.
            If Last_A > 0 Then
                For i = 0 To Last_A - 1
                    ' BAV_PRICE includes tax and BAV_PDV is its tax part. The base printed later
                    ' is their difference.
                    ART_AVANS_TOTAL = GetValue(InObj.dtAVANSI.Rows(i), "BAV_PRICE")
                    ART_AVANS = GetValue(InObj.dtAVANSI.Rows(i), "BAV_PDV")
                    ART_AVANS_TOTAL_SUM += ART_AVANS_TOTAL
                    ART_AVANS_SUM += ART_AVANS
                Next i
            End If

            'UKUPNO VP
            PRINT_NO_DELAY_NORMAL_LeftAndRight(str_PRINT_UKUPNO_VP, (InObj.Fisk_total - InObj.PDV - InObj.PNP - InObj.PP_IZNOS + (ART_AVANS_TOTAL_SUM - ART_AVANS_SUM)).ToString("####,##0.00"))
            PRINT_NO_DELAY_NORMAL_ENTER()

            'UKUPNO POREZ
            PRINT_NO_DELAY_NORMAL_LeftAndRight(str_PRINT_UKUPNO_POREZ, (InObj.PDV + InObj.PNP + ART_AVANS_SUM).ToString("####,##0.00"))
            PRINT_NO_DELAY_NORMAL_ENTER()

            'POSEBNI POREZ
            If InObj.PP_IZNOS <> 0D Then
                ' The special tax line is printed only when nonzero. It is the same amount
                ' subtracted from the net total above.
                PRINT_NO_DELAY_NORMAL_LeftAndRight(str_PRINT_POSEB_POREZ, InObj.PP_IZNOS.ToString("####,##0.00"))
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            'POREZNA NAKNADA NP
            If InObj.PN_IZNOS <> 0D Then
                ' The deposit fee line is printed only when PN_IZNOS is nonzero.
                PRINT_NO_DELAY_NORMAL_LeftAndRight(SetControlStatic("Povratna naknada:", "POS_PRINT_POVRATNA_NAKNADA"), InObj.PN_IZNOS.ToString("####,##0.00"))
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If


            PRINT_NO_DELAY_NORMAL_FULLLINE_DOUBLE()
            PRINT_NO_DELAY_NORMAL_ENTER()
            ' The grand total adds the gross advances back onto Fisk_total. In the example it
            ' shows 105.00, while the "Razlika" line further down shows Fisk_total alone (80.00).
            PRINT_NO_DELAY_BOLD_2_LeftAndRight(SetControlStatic("Ukupno", "POS_PRINT_UKUPNO") & " " & G_Postavke_DB.VALUTA & ":", (InObj.Fisk_total + ART_AVANS_TOTAL_SUM).ToString("####,##0.00"))
            PRINT_NO_DELAY_NORMAL_ENTER()

            'UPLAĆENI PREDUJMI 

            Last_A = 0
            ' A second pass over the advance rows prints each advance: its label, its gross amount
            ' in bold, its base, and its tax with the rate.
            If Not InObj.dtAVANSI Is Nothing Then Last_A = InObj.dtAVANSI.Rows.Count
            If Last_A > 0 Then
                ART_AVANS = 0D
                ART_AVANS_TOTAL = 0D
                Dim AVANS_ZADNJA As String
                Dim AVANS_POSTOTAK As Double
                For i = 0 To Last_A - 1

                    AVANS_ZADNJA = GetValue(InObj.dtAVANSI.Rows(i), "AVANS_LABEL")
                    ART_AVANS_TOTAL = GetValue(InObj.dtAVANSI.Rows(i), "BAV_PRICE")
                    ART_AVANS = GetValue(InObj.dtAVANSI.Rows(i), "BAV_PDV")
                    AVANS_POSTOTAK = GetValue(InObj.dtAVANSI.Rows(i), "TAX_VALUE")

                    PRINT_NO_DELAY_NORMAL_MULTILINE("Uplaćen predujam po računu: " & AVANS_ZADNJA)
                    PRINT_NO_DELAY_NORMAL_ENTER()

                    PRINT_NO_DELAY_BOLD_2_LeftAndRight("", DoubleToString(ART_AVANS_TOTAL))
                    PRINT_NO_DELAY_NORMAL_ENTER()

                    PRINT_NO_DELAY_NORMAL_LeftAndRight("Osnovica iz predujma:", DoubleToString(ART_AVANS_TOTAL - ART_AVANS))
                    PRINT_NO_DELAY_NORMAL_ENTER()

                    ' Format renders the rate with two decimals, so 25 becomes "25.00%".
                    PRINT_NO_DELAY_NORMAL_LeftAndRight("PDV (" & Format(AVANS_POSTOTAK, "#,##0.00") & "%) iz predujma:", DoubleToString(ART_AVANS))
                    PRINT_NO_DELAY_NORMAL_ENTER()

                Next
                PRINT_NO_DELAY_NORMAL_FULLLINE_DOUBLE()
                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_BOLD_2_LeftAndRight("Razlika " & G_Postavke_DB.VALUTA & ":", DoubleToString(InObj.Fisk_total))
                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            'SKLAD NAČIN PLAĆANJA
            If InObj.BL_NP2_ID = 0 And InObj.BL_NP3_ID = 0 And InObj.BL_NP1_ID = InObj.PAYMENT_TYPE_ID And Not (InObj.BL_NP1_ID = G_Postavke_DB.RCPT_NP_HZZO_ID Or InObj.BL_NP2_ID = G_Postavke_DB.RCPT_NP_HZZO_ID Or InObj.BL_NP3_ID = G_Postavke_DB.RCPT_NP_HZZO_ID) Then
            Else
                ' This branch runs when a second or third payment method is set, when NP1 differs
                ' from the bill's payment type, or when any method equals RCPT_NP_HZZO_ID. NP1 is
                ' still skipped when its ID is 0, equals PAYMENT_TYPE_ID and is not the HZZO ID.
                If InObj.BL_NP1_ID = 0 And InObj.BL_NP1_ID = InObj.PAYMENT_TYPE_ID And Not (InObj.BL_NP1_ID = G_Postavke_DB.RCPT_NP_HZZO_ID) Then
                Else
                    PRINT_NO_DELAY_NORMAL(InObj.BL_NP1_NAZIV & ":  " & DoubleToString(InObj.BL_TOTAL1))
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If
                ' The NP2 and NP3 lines each appear only when their method ID is nonzero.
                If InObj.BL_NP2_ID <> 0 Then
                    PRINT_NO_DELAY_NORMAL(InObj.BL_NP2_NAZIV & ":  " & DoubleToString(InObj.BL_TOTAL2))
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If
                If InObj.BL_NP3_ID <> 0 Then
                    PRINT_NO_DELAY_NORMAL(InObj.BL_NP3_NAZIV & ":  " & DoubleToString(InObj.BL_TOTAL3))
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If
            End If

            ' The recapitulation is skipped in two cases: when the company is outside VAT and the
            ' bill has no PDV, or when the bill is flagged BL_IS_PP_MARZA. The tables are
            ' recalculated first, because PDV_DTable and PNP_DTable are read right after.
            If (G_Postavke_DB.FIN_IS_IN_PDV = False And InObj.PDV = 0D) = False And InObj.BL_IS_PP_MARZA = False Then
                InObj.RekapitulacijaPoreza_RecalculateAll(True)
                ' The Integer row count converts to Boolean, so the section prints only when at
                ' least one VAT row exists. PNP rows alone do not trigger it.
                If InObj.PDV_DTable.Rows.Count Then
                    PRINT_NORMAL_ENTER()
                    PRINT_NORMAL_FULLLINE()
                    PRINT_NORMAL_ENTER()
                    PRINT_NORMAL_LeftAndRight_Smart(SetControlStatic("Porez  (Osnovica)", "POS_PRINT_POREZ_OSNOVICA"), SetControlStatic("IZNOS", "POS_PRINT_IZNOS"))
                    PRINT_NORMAL_ENTER()
                    PRINT_NORMAL_FULLLINE()
                    PRINT_NORMAL_ENTER()

                    Dim PDVL As Integer
                    PDVL = InObj.PDV_DTable.Rows.Count
                    Dim PDV_Posto As String
                    Dim PDV_Osnovica As Double
                    Dim PDV_Iznos As Double
                    Dim PDV_Ukupno As Double
                    Dim PDV_Ukupno_osnovica As Double = 0D
                    Dim PDV_Ukupno_iznos As Double = 0D
                    Dim PDV_Total_ALL As Double = 0D

                    ' Each VAT rate prints as rate and base on the left and tax on the right. For
                    ' example, rate "25", base 80 and tax 20 print "25%  (80.00)" and "20.00".
                    For i = 0 To PDVL - 1
                        PDV_Posto = GetValue(InObj.PDV_DTable.Rows(i), "PDV_postotak")
                        PDV_Osnovica = GetValue(InObj.PDV_DTable.Rows(i), "PDV_osnovica")
                        PDV_Iznos = GetValue(InObj.PDV_DTable.Rows(i), "PDV_iznos")
                        PDV_Ukupno = PDV_Osnovica + PDV_Iznos
                        PDV_Ukupno_osnovica += PDV_Osnovica
                        PDV_Ukupno_iznos += PDV_Iznos
                        PDV_Total_ALL += PDV_Ukupno

                        PRINT_NORMAL_LeftAndRight_Smart(PDV_Posto & "%  (" & PDV_Osnovica.ToString("####,##0.00") & ")", PDV_Iznos.ToString("####,##0.00"))
                        PRINT_NORMAL_ENTER()
                    Next


                    ' PNP rows add their tax to the summary amount but not their base. The summary
                    ' base therefore covers VAT bases and the special-tax base only.
                    PDVL = InObj.PNP_DTable.Rows.Count

                    For i = 0 To PDVL - 1
                        PDV_Posto = GetValue(InObj.PNP_DTable.Rows(i), "PNP_postotak")
                        PDV_Osnovica = GetValue(InObj.PNP_DTable.Rows(i), "PNP_osnovica")
                        PDV_Iznos = GetValue(InObj.PNP_DTable.Rows(i), "PNP_iznos")
                        PDV_Ukupno = PDV_Osnovica + PDV_Iznos
                        PDV_Ukupno_iznos += PDV_Iznos
                        PDV_Total_ALL += PDV_Ukupno

                        PRINT_NORMAL_LeftAndRight_Smart("PNP" & PDV_Posto & "%  (" & PDV_Osnovica.ToString("####,##0.00") & ")", PDV_Iznos.ToString("####,##0.00"))
                        PRINT_NORMAL_ENTER()
                    Next

                    'posebni porez
                    If InObj.PP_IZNOS <> 0D Then
                        ' The special tax row adds both its base and its amount to the summary
                        ' totals printed below.
                        PRINT_NORMAL_LeftAndRight_Smart(DoubleToString(InObj.PP_PERCENTAGE) & "%  (" & InObj.PP_OSNOVICA.ToString("####,##0.00") & ")", InObj.PP_IZNOS.ToString("####,##0.00"))
                        PRINT_NO_DELAY_NORMAL_ENTER()
                        PDV_Ukupno_osnovica += InObj.PP_OSNOVICA
                        PDV_Ukupno_iznos += InObj.PP_IZNOS
                        PDV_Total_ALL += InObj.PP_IZNOS
                    End If

                    PRINT_NORMAL_FULLLINE_DOUBLE()
                    PRINT_NORMAL_ENTER()
                    ' The summary line shows the label, the summed base and the summed tax in
                    ' three columns.
                    PRINT_NO_DELAY_NORMAL_3_COLUMNS("UKUPNO POREZ", PDV_Ukupno_osnovica.ToString("####,##0.00"), PDV_Ukupno_iznos.ToString("####,##0.00"))
                    PRINT_NORMAL_ENTER()
                End If
            End If

            'print fisk
            If InObj.PAYMENT_TYPE_NEED_FISKAL And G_Postavke_DB.FIN_FISKAL_ACTIVE Then

                ' The fiscal block requires both a payment type that needs fiscalization and
                ' active fiscalization. ZKI is always printed inside it, and an empty JIR is
                ' replaced by the text "NIJE DOBAVLJIV".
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

            'print fisk paragon
            If InObj.Fisk_fis_paragon_broj <> "" Then
                ' The paragon number is printed whenever present, regardless of the fiscal flags.
                PRINT_NO_DELAY_NORMAL_MULTILINE("Paragon: " & InObj.Fisk_fis_paragon_broj)
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            If InObj.DESCRIPTION <> "" Then
                PRINT_NO_DELAY_NORMAL_MULTILINE(SetControlStatic("Napomena:", "POS_PRINT_NAPOMENA") & " " & InObj.DESCRIPTION)
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            PRINT_NO_DELAY_NORMAL_ENTER()


            ' The configured footer text is printed even when empty, followed by a line feed.
            PRINT_NO_DELAY_NORMAL(varConfig_FISKALIZACIJA.MP_POS_FOOTER)
            PRINT_NO_DELAY_NORMAL_ENTER()

            If G_Postavke_DB.SET_SHOW_FOOTER_IK Then
                PRINT_NO_DELAY_NORMAL_Centered("www.vendor.example")
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            ' The finishing order is feed lines, cut, optionally open the drawer, then close the
            ' interface.
            PRINT_NO_DELAY_NORMAL_END_LINES()
            PRINT_NO_DELAY_REZAC()
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_OpenLadica Then PRINT_NO_DELAY_LADICA()

            PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' Closing here keeps the interface from staying open after a mid-receipt failure. The
            ' log entry carries the "ISPIS_RACUN_VP" prefix and the full exception text.
            PRINT_INTERFACE_CLOSE()
            mod_Log.ErrorFileWrite("ISPIS_RACUN_VP" & vbNewLine & ex.ToString())
        End Try
    End Sub


#End Region

End Class
