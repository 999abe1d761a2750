' Draws three receipt-style pages onto a PrintPageEventArgs with the class's WIN_DRIVER_PRINT_*
' line helpers: an advance-payment bill, a basic daily cash report and a delivery note. Each
' method first calls WIN_PRINT_HEADER and stops if it returns False, then issues its helper calls
' in the order the lines appear on the page. What gets printed is decided by the shared settings
' objects G_Postavke_DB, G_Postavke_LOCAL and varConfig_FISKALIZACIJA, together with the bill,
' report tables or document passed in. Failures are handled differently: the bill has no handler,
' the report rethrows, and the delivery note calls PRINT_INTERFACE_CLOSE and returns normally.
Imports Infragistics.Win.UltraWinSchedule
Imports System.ComponentModel
Imports System.Timers
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports DRATATO


Partial Public Class cls_prt_pos_printer

    ''' <summary>
    ''' Prints a bill for an advance payment: header, optional IBAN and copy mark, buyer and
    ''' contact, bill data, the statement tied to an offer or order, net/VAT/total amounts, optional
    ''' currency conversion, fiscal codes with QR image, and the footer.
    ''' </summary>
    Public Sub WIN_PRINT_KONOBAR_TISAK_RACUNA_NO_DELAY_AVANS(ByVal e As Printing.PrintPageEventArgs, ByVal InObj As FIN_Bill)

        ' If the header cannot be printed, nothing else is drawn on this page.
        If WIN_PRINT_HEADER(e) = False Then Exit Sub

        ' The IBAN is printed only when the payment's fiscal sign is "T" and an account number is
        ' set.
        If InObj.PAYMENT_TYPE_FISKAL_SIGN = "T" And G_Postavke_DB.COMPANY.ACCOUNT_NUMBER <> "" Then
            ' It is skipped when the configured POS header text already contains the account
            ' number, so the number is not printed twice.
            If varConfig_FISKALIZACIJA.MP_POS_HEADER.IndexOf(G_Postavke_DB.COMPANY.ACCOUNT_NUMBER) = -1 Then
                WIN_DRIVER_PRINT_NORMAL(e, "IBAN: " & G_Postavke_DB.COMPANY.ACCOUNT_NUMBER)
            End If

        End If

        WIN_DRIVER_PRINT_NORMAL_ENTER(e)
        If varConfig_FISKALIZACIJA.POS_BILL_PRINT_COPPY = True Then
            ' The KOPIJA mark is printed only when copies are enabled in the config and IsLastBill
            ' returns False for this bill's ID.
            If IsLastBill(InObj.ID) = False Then
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                WIN_DRIVER_PRINT_BOLD_1_Centered(e, SetControlStatic("KOPIJA", "POS_PRINT_KOPIJA"))
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            End If
        End If

        ' The buyer block needs a positive COMPANY_ID. Address and OIB lines are each left out
        ' when empty.
        If InObj.COMPANY_ID > 0 Then 'PRINTAMO KUPCA
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, SetControlStatic("Kupac:", "POS_PRINT_KUPAC"))
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, InObj.COMPANY_NAME)
            If InObj.COMPANY_ADDRESS <> "" Then WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, InObj.COMPANY_ADDRESS)
            If InObj.COMPANY_OIB <> "" Then WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, SetControlStatic("OIB:", "POS_PRINT_OIB") & " " & InObj.COMPANY_OIB)
        End If

        If G_Postavke_DB.FIN_ALLOW_PRINT_CONTACT_BILL = True Then
            If InObj.CONTACT_NAME <> "" Then 'PRINTAMO KONTAKT OSOBU
                ' The contact is loaded by CONTACT_ID, while the name printed comes from the bill
                ' itself.
                Dim dr As New BASE_Contact(InObj.CONTACT_ID)
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, SetControlStatic("Osoba:", "POS_PRINT_OSOBA") & " " & InObj.CONTACT_NAME)
                ' The contact's street and town are printed only when there is no buyer company,
                ' so the buyer's address is not followed by a second address.
                If dr.Street <> "" And InObj.COMPANY_ID = 0 Then WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, dr.Street & ", " & dr.Town)
                If dr.OIB <> "" Then WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, SetControlStatic("OIB:", "POS_PRINT_OIB") & " " & dr.OIB)

            End If
        End If

        If InObj.MEM_IDENTIFICATION <> "" Then
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, SetControlStatic("Iskaznica:", "POS_PRINT_ISKAZNICA") & " " & InObj.MEM_IDENTIFICATION)
        End If

        WIN_DRIVER_PRINT_NORMAL_ENTER(e)

        Dim strtmp As String = ""
        ' strtmp stays empty unless the bill-type setting is on, and then adds the configured type
        ' text after the bill number.
        If G_Postavke_DB.FIN_BILL_PRINT_BILL_TYPE = True Then strtmp = G_Postavke_DB.BILL_VRSTA_ISPIS
        WIN_DRIVER_PRINT_NORMAL(e, SetControlStatic(SetControlStatic("Račun:", "POS_PRINT_RACUN"), "POS_PRINT_RACUN") & " " & InObj.BROJRACUNA & "        " & strtmp)

        WIN_DRIVER_PRINT_NORMAL(e, SetControlStatic(SetControlStatic("Nadnevak:", "POS_PRINT_DATUM"), "POS_PRINT_DATUM") & " " & InObj.DATE_DOCUMENT.ToString("dd.MM.yyyy. HH:mm:ss"))

        ' The due date is printed only for payment sign "T", the same case that prints the IBAN.
        If InObj.PAYMENT_TYPE_FISKAL_SIGN = "T" Then
            WIN_DRIVER_PRINT_NORMAL(e, SetControlStatic("Datum valute:", "POS_PRINT_DATUM_VALUTE") & " " & InObj.DATE_VALUTA.ToString("dd.MM.yyyy"))
        End If


        ' The operator's mark is preferred. When it is blank or only whitespace, USER_FACTURED is
        ' printed instead.
        If InObj.USER_FACTURED_OZNAKA.Trim <> "" Then
            WIN_DRIVER_PRINT_NORMAL(e, SetControlStatic(SetControlStatic("Operater:", "POS_PRINT_OPERATER"), "POS_PRINT_OPERATER") & " " & InObj.USER_FACTURED_OZNAKA)
        Else
            WIN_DRIVER_PRINT_NORMAL(e, SetControlStatic(SetControlStatic("Operater:", "POS_PRINT_OPERATER"), "POS_PRINT_OPERATER") & " " & InObj.USER_FACTURED)
        End If


        WIN_DRIVER_PRINT_NORMAL(e, SetControlStatic("Plaćanje:", "POS_PRINT_NACIN_PLACANJA") & " " & InObj.PAYMENT_TYPE)


        WIN_DRIVER_PRINT_NORMAL(e, "")
        ' The offer label takes priority over the sales-order label. At most one statement is
        ' printed, and none when both labels are empty.
        If InObj.OFFER_LABEL <> "" Then 'PRINTAMO PONUDU
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "Temeljem ponude za narudžbu pod brojem " & InObj.OFFER_LABEL & " zaprimili smo Vašu uplatu predujma.")
            WIN_DRIVER_PRINT_NORMAL(e, "")
        ElseIf InObj.SO_LABEL <> "" Then
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "Temeljem narudžbe pod brojem " & InObj.SO_LABEL & " zaprimili smo Vašu uplatu predujma.")
            WIN_DRIVER_PRINT_NORMAL(e, "")
        End If
        ' The net amount is derived as AVANS minus PDV; for example, AVANS 125.00 with PDV 25.00
        ' prints 100.00.
        WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, "Ukupno bez PDV-a:", DoubleToString(InObj.AVANS - InObj.PDV))
        ' The label shows TAX_AVANS with two decimals, so a rate of 25 appears as 25.00 followed
        ' by %.
        WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, "PDV (" & Format(InObj.TAX_AVANS, "#,##0.00") & "%):", DoubleToString(InObj.PDV))

        WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
        WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, SetControlStatic("Ukupno", "POS_PRINT_UKUPNO") & " " & G_Postavke_DB.VALUTA & ":", DoubleToString(InObj.AVANS))

        If G_Postavke_DB.CONVERSION_SHOW_INFO Then
            ' The second total is AVANS divided by CONVERSION_FIX_VALUE, e.g. 75.345 / 7.5345
            ' prints 10.00. Because the division is in Double, a zero fix value gives Infinity
            ' rather than an exception.
            WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, SetControlStatic("Ukupno", "POS_PRINT_UKUPNO") & " " & G_Postavke_DB.CONVERSION_VALUTA & ":", DoubleToString(InObj.AVANS / G_Postavke_DB.CONVERSION_FIX_VALUE))
            WIN_DRIVER_PRINT_NORMAL(e, "")
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, G_Postavke_DB.CONVERSION_FIX_DESCRIPTION)
        End If

        If InObj.DESCRIPTION <> "" Then
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, SetControlStatic("Napomena:", "POS_PRINT_NAPOMENA") & " " & InObj.DESCRIPTION)
        End If
        WIN_DRIVER_PRINT_NORMAL_ENTER(e)

        ' For fiscalised bills, ZKI is always printed. JIR falls back to the text NIJE DOBAVLJIV
        ' when empty, and the QR image is built from the bill's QR text.
        If InObj.IS_FISKAL1 = True Then
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "ZKI: " & InObj.Fisk_zastitni_kod)
            If InObj.Fisk_fis_jir <> "" Then
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "JIR: " & InObj.Fisk_fis_jir)
            Else
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "JIR: NIJE DOBAVLJIV")
            End If
            WIN_PRINT_QR_CODE(e, Get_QR_CodeImage(InObj.Get_QR_CODE_TXT))
        End If

        ' The paragon number does not depend on IS_FISKAL1 and is printed whenever it is set.
        If InObj.Fisk_fis_paragon_broj <> "" Then
            WIN_DRIVER_PRINT_NORMAL(e, "Paragon: " & InObj.Fisk_fis_paragon_broj)
        End If


        WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, varConfig_FISKALIZACIJA.MP_POS_FOOTER)
        If G_Postavke_DB.SET_SHOW_FOOTER_IK = True Then WIN_DRIVER_PRINT_NORMAL_Centered(e, "www.pos-vendor.example")
        ' Closing lines are drawn after the configured footer and the optional vendor line.
        WIN_DRIVER_PRINT_NORMAL_END_LINES(e)

    End Sub

    ''' <summary>
    ''' Prints the basic daily cash report. It uses four tables of DS_IMPUT: Tables(3) as a one-row
    ''' cash summary, Tables(0) for the payment-type recap, Tables(1) for per-cashier turnover and
    ''' Tables(2) for the tax recap. Sections whose table is empty are left out.
    ''' </summary>
    Public Sub WIN_PRINT__IZVJ_FINANCIJSKO_OSNOVNO(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal in_OBJ As FIN_REPORT)
        Try


            If WIN_PRINT_HEADER(e) = False Then Exit Sub

            WIN_DRIVER_PRINT_BOLD_2_Centered(e, "DNEVNI BLAGAJNIČKI")
            WIN_DRIVER_PRINT_BOLD_2_Centered(e, "IZVJEŠTAJ-OSNOVNO")
            WIN_DRIVER_PRINT_NORMAL(e, in_OBJ.FILTER_ISPIS)

            Dim dr_IZNOS_U As Double
            Dim dr_IZNOS_I As Double
            Dim dr_NAPONJICE As Double
            Dim dr_UP_total_uplata_gotoven As Double

            ' Tables(3) must hold at least one row; any exception inside the Try ends the report,
            ' leaves what was already drawn on the page and is rethrown to the page handler, which
            ' reports it through ErrorFileWrite.
            dr_IZNOS_U = GetValue(in_OBJ.DS_IMPUT.Tables(3).Rows(0), "PLZ_IZNOS_U")
            dr_IZNOS_I = GetValue(in_OBJ.DS_IMPUT.Tables(3).Rows(0), "PLZ_IZNOS_I")
            dr_NAPONJICE = GetValue(in_OBJ.DS_IMPUT.Tables(3).Rows(0), "NAPOJNICE_GOT")
            ' Withdrawals are made positive, so a stored -200 becomes 200 and can be subtracted
            ' below whatever sign it was stored with.
            dr_IZNOS_I = Math.Abs(dr_IZNOS_I)

            dr_UP_total_uplata_gotoven = GetValue(in_OBJ.DS_IMPUT.Tables(3).Rows(0), "TOTAL_PRICE")

            WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, "Polog gotovine:", dr_IZNOS_U.ToString("####,##0.00"))
            WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, "Isplata:", dr_IZNOS_I.ToString("####,##0.00"))
            WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, "Uplata gotovina:", dr_UP_total_uplata_gotoven.ToString("####,##0.00"))
            ' Cash in the drawer is deposits plus cash payments minus withdrawals, e.g. 500 + 1200
            ' - 200 = 1500. Tips are left out here and added in the last total.
            WIN_DRIVER_PRINT_BOLD_1_LeftAndRight(e, "Blagajna:", (dr_IZNOS_U + dr_UP_total_uplata_gotoven - dr_IZNOS_I).ToString("####,##0.00"))


            'PRINT PREGLED PO NACINIMA PLACANJA
            If in_OBJ.DS_IMPUT.Tables(0).Rows.Count Then


                ' The section is drawn only when Tables(0) has rows, because a nonzero Integer
                ' count converts to True.
                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                WIN_DRIVER_PRINT_NORMAL_Centered(e, "REKAPITULACIJA PO NAČINIMA PLAĆANJA")
                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                Dim dr_NAZIV_BLAGAJNE As String = ""
                Dim dr_NAZIV_BLAGAJNE_TMP As String = ""
                Dim dr_BR_RACUNA As Integer = 0
                Dim dr_COLLECT_PRICE As Double = 0
                Dim row_BILL_COUNT As Integer
                Dim dr_number As Integer
                Dim row_PAY_NAME As String
                Dim row_TOTAL_PDV As Double
                Dim row_TOTAL_PRICE As Double
                Dim row_TOTAL_OSNOVICA As Double

                Dim dr_TOTAL_BILL_COUNT As Integer = 0
                Dim dr_TOTAL_BILL_ALL_PRICE As Double = 0

                'SET FORM
                dr_number = in_OBJ.DS_IMPUT.Tables(0).Rows.Count

                ' This is the column heading row for the recap lines that follow.
                WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, "Nač. plaćanja", SetControlStatic("IZNOS", "POS_PRINT_IZNOS"))

                ' Rows must arrive sorted by PTF_NAME so each group is contiguous. A group's
                ' running sum is written when a different name follows or the rows end, and only
                ' if the group had more than one row, so the subtotal appears right after the
                ' group's last row.
                For r As Integer = 0 To dr_number - 1
                    row_TOTAL_PDV = GetValue(in_OBJ.DS_IMPUT.Tables(0).Rows(r), "TOTAL_PDV")
                    row_TOTAL_PRICE = GetValue(in_OBJ.DS_IMPUT.Tables(0).Rows(r), "TOTAL_PRICE")
                    row_TOTAL_OSNOVICA = row_TOTAL_PRICE - row_TOTAL_PDV
                    row_BILL_COUNT = GetValue(in_OBJ.DS_IMPUT.Tables(0).Rows(r), "BILL_COUNT")

                    dr_NAZIV_BLAGAJNE_TMP = GetStringValue(in_OBJ.DS_IMPUT.Tables(0).Rows(r), "PTF_NAME")
                    row_PAY_NAME = GetValue(in_OBJ.DS_IMPUT.Tables(0).Rows(r), "PAY_NAME")

                    ' The grand count and total add every row, whatever its group, and are read
                    ' again from the row rather than taken from the variables above.
                    dr_TOTAL_BILL_COUNT += GetValue(in_OBJ.DS_IMPUT.Tables(0).Rows(r), "BILL_COUNT")
                    dr_TOTAL_BILL_ALL_PRICE += GetValue(in_OBJ.DS_IMPUT.Tables(0).Rows(r), "TOTAL_PRICE")

                    ' The group name starts empty, so the first row usually goes to Else with
                    ' count 0 and prints no subtotal. Trace for PTF_NAME rows A, A, B: A resets to
                    ' count 1; the second A makes count 2; B finds count 2 and prints "A: sum",
                    ' then resets. At the end, B's count is 1, so no subtotal is printed for B.
                    If dr_NAZIV_BLAGAJNE = dr_NAZIV_BLAGAJNE_TMP Then
                        dr_BR_RACUNA += 1
                        dr_COLLECT_PRICE += row_TOTAL_PRICE
                    Else

                        If dr_BR_RACUNA > 1 Then
                            WIN_DRIVER_PRINT_NORMAL(e, dr_NAZIV_BLAGAJNE & ": " & dr_COLLECT_PRICE.ToString("####,##0.00"))
                        End If


                        dr_BR_RACUNA = 1
                        dr_COLLECT_PRICE = row_TOTAL_PRICE
                        dr_NAZIV_BLAGAJNE = dr_NAZIV_BLAGAJNE_TMP

                    End If

                    ' Every row prints its payment name and price, whether or not it belongs to a
                    ' group.
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, row_PAY_NAME, row_TOTAL_PRICE.ToString("####,##0.00"))

                Next

                ' This flushes the last group, which no following name could close inside the
                ' loop.
                If dr_BR_RACUNA > 1 Then
                    WIN_DRIVER_PRINT_NORMAL(e, dr_NAZIV_BLAGAJNE & ": " & dr_COLLECT_PRICE.ToString("####,##0.00"))
                End If

                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                ' The bold total is the sum of TOTAL_PRICE over all rows of Tables(0).
                WIN_DRIVER_PRINT_BOLD_1_LeftAndRight(e, SetControlStatic("Ukupno", "POS_PRINT_UKUPNO") & ":", dr_TOTAL_BILL_ALL_PRICE.ToString("####,##0.00"))
            End If

            ' Both conditions are evaluated, because And does not short-circuit. The cashier
            ' section appears only when Tables(1) has rows and the setting is on.
            If in_OBJ.DS_IMPUT.Tables(1).Rows.Count <> 0 And G_Postavke_DB.FIN_PRINT_PROMET_BLAGAJNICI = True Then


                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                WIN_DRIVER_PRINT_NORMAL_Centered(e, "PROMET PO BLAGAJNICIMA")
                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)


                'SET FORM
                Dim dr_User_count As Integer
                Dim dr_User_FULL_name As String
                Dim dr_pay_name As String

                Dim row_TOTAL_PDV As Double
                Dim row_TOTAL_PRICE As Double
                Dim row_TOTAL_OSNOVICA As Double

                Dim dr_number As Integer

                dr_number = in_OBJ.DS_IMPUT.Tables(1).Rows.Count
                For r As Integer = 0 To dr_number - 1
                    row_TOTAL_PDV = GetValue(in_OBJ.DS_IMPUT.Tables(1).Rows(r), "TOTAL_PDV")
                    row_TOTAL_PRICE = GetValue(in_OBJ.DS_IMPUT.Tables(1).Rows(r), "TOTAL_PRICE")

                    row_TOTAL_OSNOVICA = row_TOTAL_PRICE - row_TOTAL_PDV
                    dr_User_count = GetValue(in_OBJ.DS_IMPUT.Tables(1).Rows(r), "BILL_COUNT")
                    dr_User_FULL_name = GetValue(in_OBJ.DS_IMPUT.Tables(1).Rows(r), "USER_FACTURED")
                    dr_pay_name = GetValue(in_OBJ.DS_IMPUT.Tables(1).Rows(r), "PAY_NAME")

                    ' Each row becomes one three-column line: cashier, payment name and total
                    ' price.
                    WIN_DRIVER_PRINT_NORMAL_3_COLUMNS(e, dr_User_FULL_name, dr_pay_name, row_TOTAL_PRICE.ToString("####,##0.00"))

                Next

            End If

            ' The tax recap prints one line per row of Tables(2), with the rate and base on the
            ' left and the tax amount on the right.
            If in_OBJ.DS_IMPUT.Tables(2).Rows.Count <> 0 Then


                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                WIN_DRIVER_PRINT_NORMAL_Centered(e, "REKAPITULACIJA POREZA")
                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, "Porez (Osnovica)", SetControlStatic("IZNOS", "POS_PRINT_IZNOS"))


                'SET FORM
                Dim row_TOTAL_PDV As Double
                Dim row_TOTAL_PRICE As Double
                Dim row_TOTAL_OSNOVICA As Double
                Dim row_TAX_VALUE As String

                Dim dr_number As Integer

                dr_number = in_OBJ.DS_IMPUT.Tables(2).Rows.Count
                For r As Integer = 0 To dr_number - 1
                    row_TOTAL_PDV = GetValue(in_OBJ.DS_IMPUT.Tables(2).Rows(r), "TOTAL_PDV")
                    row_TOTAL_PRICE = GetValue(in_OBJ.DS_IMPUT.Tables(2).Rows(r), "TOTAL_PRICE")
                    row_TOTAL_OSNOVICA = GetValue(in_OBJ.DS_IMPUT.Tables(2).Rows(r), "TOTAL_OSNOVICA")
                    ' TAX_VALUE is kept as a String and printed as stored. A row with rate 25,
                    ' base 100 and tax 25 shows "25%  (100.00 )" with 25.00 on the right.
                    row_TAX_VALUE = GetValue(in_OBJ.DS_IMPUT.Tables(2).Rows(r), "TAX_VALUE")

                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, row_TAX_VALUE & "%  (" & row_TOTAL_OSNOVICA.ToString("####,##0.00") & " )", row_TOTAL_PDV.ToString("####,##0.00"))
                Next

            End If

            WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, "Napojnice gotovina:", dr_NAPONJICE.ToString("####,##0.00"))
            ' The drawer total with tips extends the earlier total, e.g. 1500 + 50 tips = 1550.
            WIN_DRIVER_PRINT_BOLD_1_LeftAndRight(e, "Blagajna s napojnicama:", (dr_IZNOS_U + dr_UP_total_uplata_gotoven + dr_NAPONJICE - dr_IZNOS_I).ToString("####,##0.00"))

            ' The print time is taken from Now at the moment of drawing, not from the report data.
            WIN_DRIVER_PRINT_NORMAL(e, SetControlStatic("Ispis dana:", "POS_PRINT_ISPIS_DANA") & " " & DateToString(Now, True))
            If G_Postavke_DB.SET_SHOW_FOOTER_IK = True Then WIN_DRIVER_PRINT_NORMAL_Centered(e, "www.pos-vendor.example")

        Catch ex As Exception
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' PRINT OTPREMNICE
    ''' </summary>
    Public Sub WIN_PRINT__ISPIS_OTPREMNICA(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal in_OBJ As FIN_REPORT)
        ' Any exception in this method calls PRINT_INTERFACE_CLOSE and is not rethrown, so the
        ' caller sees a normal return with whatever was already drawn.
        Try

            Dim RMLot_Document As RM_Document = in_OBJ.RM_DOKUMENT
            ' Without an attached document, the method returns before even the header is printed.
            If RMLot_Document Is Nothing Then Exit Sub

            ' The fiscal config is loaded if it has not been loaded yet, before the header and
            ' footer lines are printed.
            If varConfig_FISKALIZACIJA Is Nothing Then Init_Config_Fiskalizacija()

            If WIN_PRINT_HEADER(e) = False Then Exit Sub

            WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            WIN_DRIVER_PRINT_BOLD_2_Centered(e, "OTPREMNICA " & RMLot_Document.DOC_ZAGLAVLJE_LABEL)


            If RMLot_Document.COMPANY_ID > 0 Then
                ' The partner is loaded by COMPANY_ID, and the text built by
                ' CreateCompanyDetailPrint is passed to the helper in a single call.
                Dim dr_company As New BASE_Company(RMLot_Document.COMPANY_ID, "")
                WIN_DRIVER_PRINT_NORMAL(e, "PARTNER: ")
                WIN_DRIVER_PRINT_NORMAL(e, CreateCompanyDetailPrint(False, dr_company, Nothing, False))
            End If
            If RMLot_Document.CONTACT_NAME <> "" Then WIN_DRIVER_PRINT_NORMAL(e, RMLot_Document.CONTACT_NAME)
            WIN_DRIVER_PRINT_NORMAL(e, "SKLADIŠTE: " & RMLot_Document.SKLADISTE_NAME)
            WIN_DRIVER_PRINT_NORMAL(e, "DATUM: " & DateToString(RMLot_Document.DATE_DOCUMENT, False))
            ' The sales-order label is printed only when SO_ID is positive.
            If RMLot_Document.SO_ID > 0 Then WIN_DRIVER_PRINT_NORMAL(e, "PRODAJNI NALOG: " & RMLot_Document.SO_LABEL)


            ' The item list, note and PREUZEO signature block are all inside this check, so a
            ' document without items prints only its heading data and the closing notice.
            If RMLot_Document.dtStavke.Rows.Count Then


                Dim row_Stavkr_ART_NAZIV As String
                Dim row_Stavkr_ART_SIFRA As String
                Dim row_Stavkr_SDS_COUNT As Double

                Dim dr_Total_Kol_col As Double = 0

                Dim dr_number As Integer
                'SET FORM
                dr_number = RMLot_Document.dtStavke.Rows.Count

                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                ' Show_SIFRA picks the layout. With codes, quantities show up to five decimals, so
                ' 0.12345 prints as 0.12345. Without codes, only two decimals are shown, so the
                ' same quantity prints as 0.12.
                If G_Postavke_LOCAL.Show_SIFRA = True Then
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, "Šifra - Artikal", "Kol.")
                    WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                    For r As Integer = 0 To dr_number - 1
                        row_Stavkr_ART_NAZIV = GetValue(RMLot_Document.dtStavke.Rows(r), "ART_NAZIV")
                        row_Stavkr_ART_SIFRA = GetValue(RMLot_Document.dtStavke.Rows(r), "ART_SIFRA")
                        row_Stavkr_SDS_COUNT = GetValue(RMLot_Document.dtStavke.Rows(r), "SDS_COUNT")
                        dr_Total_Kol_col += row_Stavkr_SDS_COUNT

                        WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, row_Stavkr_ART_SIFRA & " - " & row_Stavkr_ART_NAZIV, row_Stavkr_SDS_COUNT.ToString("####,##0.00###"))

                    Next
                Else
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, "Artikal", "Kol.")
                    WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                    For r As Integer = 0 To dr_number - 1
                        row_Stavkr_ART_NAZIV = GetValue(RMLot_Document.dtStavke.Rows(r), "ART_NAZIV")
                        row_Stavkr_ART_SIFRA = GetValue(RMLot_Document.dtStavke.Rows(r), "ART_SIFRA")
                        row_Stavkr_SDS_COUNT = GetValue(RMLot_Document.dtStavke.Rows(r), "SDS_COUNT")

                        dr_Total_Kol_col += row_Stavkr_SDS_COUNT

                        WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, row_Stavkr_ART_NAZIV, row_Stavkr_SDS_COUNT.ToString("####,##0.00"))
                    Next
                End If

                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)

                If RMLot_Document.DESCRIPTION <> "" Then
                    WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "NAPOMENA: " & RMLot_Document.DESCRIPTION)
                End If


                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                WIN_DRIVER_PRINT_NORMAL(e, "PREUZEO: ")

                ' These blank lines leave room under PREUZEO for a signature.
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)

            End If


            ' The non-fiscal notice is printed on every delivery note that passes the header, with
            ' or without items.
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "OVO NIJE FISKALIZIRANI RAČUN!")
            If G_Postavke_DB.SET_SHOW_FOOTER_IK = True Then WIN_DRIVER_PRINT_NORMAL_Centered(e, "www.pos-vendor.example")


        Catch ex As Exception
            PRINT_INTERFACE_CLOSE()
        End Try
    End Sub


End Class
