' Prints three kinds of POS slips on this printer class: an advance-payment bill, a cash-in or
' cash-out transaction slip, and a sales order priced at wholesale. Every routine follows the same
' order: PRINT_INTERFACE_OPEN, PRINT_NO_DELAY_RESET, then OLD_Print_HEADER, whose False result
' closes the interface and stops the print. Then come body lines, each ended by an ENTER call, and
' finally the end lines, the cut (PRINT_NO_DELAY_REZAC) and PRINT_INTERFACE_CLOSE. What appears on
' each slip is driven by settings shared through G_Postavke_DB, varConfig_FISKALIZACIJA and
' varConfig_IZGLED_RACUNA. In each routine the Catch block closes the interface, but only the
' advance-bill routine logs the exception.
Imports System.Drawing.Printing
Imports System.IO.IsolatedStorage
Imports System.Resources
Imports DRATATO

Partial Public Class cls_prt_pos_printer

#Region "AVANS"

    ''' <summary>
    ''' Prints an advance-payment invoice: header, buyer and contact, bill data, the tax split of
    ''' the advance, fiscal codes, footer, then cut and optional drawer. Any exception ends printing
    ''' and goes to ErrorFileWrite (the error log, or a message while logging is off); callers get
    ''' no error back.
    ''' </summary>
    Public Sub OLD_PRINT_KONOBAR_TISAK_RACUNA_NO_DELAY_AVANS(ByVal InObj As FIN_Bill)
        Try

            PRINT_INTERFACE_OPEN()
            PRINT_NO_DELAY_RESET()


            ' A False header result closes the interface and returns quietly, with no log entry
            ' and nothing after the header printed.
            If Not OLD_Print_HEADER() Then
                PRINT_INTERFACE_CLOSE()
                Exit Sub
            End If

            ' The account line needs payment sign "T" and a non-empty account number. VB's And
            ' evaluates both sides, which is harmless here because both are plain string
            ' comparisons.
            If InObj.PAYMENT_TYPE_FISKAL_SIGN = "T" And G_Postavke_DB.COMPANY.ACCOUNT_NUMBER <> "" Then
                ' IndexOf returning -1 means the configured header text does not already contain
                ' the account number, so the number is never printed twice. If the header already
                ' holds it, IndexOf returns a position of 0 or more and this line is skipped.
                If varConfig_FISKALIZACIJA.MP_POS_HEADER.IndexOf(G_Postavke_DB.COMPANY.ACCOUNT_NUMBER) = -1 Then
                    PRINT_NO_DELAY_NORMAL_MULTILINE("Račun za predujam: " & G_Postavke_DB.COMPANY.ACCOUNT_NUMBER)
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If
            End If

            PRINT_NO_DELAY_NORMAL_ENTER()

            If varConfig_FISKALIZACIJA.POS_BILL_PRINT_COPPY Then
                ' The copy marker is printed only when copy marking is configured and IsLastBill
                ' returns False for this bill's ID.
                If mod_Functions.IsLastBill(InObj.ID) = False Then
                    PRINT_NO_DELAY_NORMAL_ENTER()
                    PRINT_NO_DELAY_BOLD_1_Centered(SetControlStatic("KOPIJA", "POS_PRINT_KOPIJA"))
                    PRINT_NO_DELAY_NORMAL_ENTER()
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If
            End If


            ' The buyer block is printed only for bills linked to a company (COMPANY_ID > 0). The
            ' address and OIB lines inside it are each skipped when empty.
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

            If G_Postavke_DB.FIN_ALLOW_PRINT_CONTACT_BILL Then
                If InObj.CONTACT_NAME <> "" Then
                    PRINT_NO_DELAY_NORMAL_ENTER()
                    ' A BASE_Contact is built from CONTACT_ID only to read the street, town and
                    ' OIB. The name itself comes from the bill.
                    Dim contact As BASE_Contact = New BASE_Contact(InObj.CONTACT_ID)
                    PRINT_NO_DELAY_NORMAL_RightAlign(SetControlStatic("Osoba:", "POS_PRINT_OSOBA") & " " & InObj.CONTACT_NAME)
                    PRINT_NO_DELAY_NORMAL_ENTER()


                    ' The contact's street and town are printed only when the bill has no company,
                    ' that is, when the company address block above was not printed. The contact
                    ' OIB below is printed in both cases.
                    If contact.Street <> "" And InObj.COMPANY_ID = 0 Then
                        PRINT_NO_DELAY_NORMAL_RightAlign(contact.Street & ", " & contact.Town)
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    End If


                    If contact.OIB <> "" Then
                        PRINT_NO_DELAY_NORMAL_RightAlign(SetControlStatic("OIB:", "POS_PRINT_OIB") & " " & contact.OIB)
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    End If


                End If
            End If

            If InObj.MEM_IDENTIFICATION <> "" Then
                PRINT_NO_DELAY_NORMAL_RightAlign(SetControlStatic("Iskaznica:", "POS_PRINT_ISKAZNICA") & " " & InObj.MEM_IDENTIFICATION)
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If


            ' This blank line separates the buyer block from the bill data, and only when that
            ' block was printed.
            If InObj.COMPANY_ID > 0 Then
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            Dim BILL_VRSTA As String
            BILL_VRSTA = ""


            ' BILL_VRSTA stays empty unless bill-type printing is enabled. Either way it follows
            ' the bill number after eight spaces.
            If G_Postavke_DB.FIN_BILL_PRINT_BILL_TYPE Then
                BILL_VRSTA = G_Postavke_DB.BILL_VRSTA_ISPIS
            End If

            PRINT_NO_DELAY_NORMAL(SetControlStatic("Račun:", "POS_PRINT_RACUN") & " " & InObj.BROJRACUNA & "        " & BILL_VRSTA)
            PRINT_NO_DELAY_NORMAL_ENTER()
            PRINT_NO_DELAY_NORMAL(SetControlStatic("Nadnevak:", "POS_PRINT_DATUM") & " " & InObj.DATE_DOCUMENT.ToString("dd.MM.yyyy. HH:mm:ss"))
            PRINT_NO_DELAY_NORMAL_ENTER()

            ' The due date appears only for payment sign "T", the same sign that triggers the
            ' account line near the top.
            If InObj.PAYMENT_TYPE_FISKAL_SIGN = "T" Then
                PRINT_NO_DELAY_NORMAL(SetControlStatic("Datum valute:", "POS_PRINT_DATUM_VALUTE") & " " & InObj.DATE_VALUTA.ToString("dd.MM.yyyy"))
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            ' The short operator mark is preferred when it is non-blank after trimming; otherwise
            ' the full USER_FACTURED value is used. The mark is printed untrimmed.
            If InObj.USER_FACTURED_OZNAKA.Trim <> "" Then
                PRINT_NO_DELAY_NORMAL(SetControlStatic("Operater:", "POS_PRINT_OPERATER") & " " & InObj.USER_FACTURED_OZNAKA)
            Else
                PRINT_NO_DELAY_NORMAL(SetControlStatic("Operater:", "POS_PRINT_OPERATER") & " " & InObj.USER_FACTURED)
            End If
            PRINT_NO_DELAY_NORMAL_ENTER()

            PRINT_NO_DELAY_NORMAL(SetControlStatic("Plaćanje:", "POS_PRINT_NACIN_PLACANJA") & " " & InObj.PAYMENT_TYPE)
            PRINT_NO_DELAY_NORMAL_ENTER()


            PRINT_NO_DELAY_NORMAL_ENTER()


            ' Only one reference sentence is printed. An offer label wins over a sales-order
            ' label, and with neither the section is skipped.
            If InObj.OFFER_LABEL <> "" Then
                PRINT_NO_DELAY_NORMAL_MULTILINE("Temeljem ponude za narudžbu pod brojem " & InObj.OFFER_LABEL & " zaprimili smo Vašu uplatu predujma.")
                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_ENTER()
            ElseIf InObj.SO_LABEL <> "" Then
                PRINT_NO_DELAY_NORMAL_MULTILINE("Temeljem narudžbe pod brojem " & InObj.SO_LABEL & " zaprimili smo Vašu uplatu predujma.")
                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If


            ' The net amount is derived as AVANS minus PDV. For example, AVANS 125.00 and PDV
            ' 25.00 print a net of 100.00. The tax amount is taken from the bill as stored, not
            ' recomputed from TAX_AVANS.
            PRINT_NO_DELAY_NORMAL_LeftAndRight("Ukupno bez PDV-a:", DoubleToString(InObj.AVANS - InObj.PDV))
            PRINT_NO_DELAY_NORMAL_ENTER()
            ' TAX_AVANS is shown as a percentage with two decimals, so 25 prints as "25.00%",
            ' using the current culture's separators.
            PRINT_NO_DELAY_NORMAL_LeftAndRight("PDV (" & Format(InObj.TAX_AVANS, "#,##0.00") & "%):", DoubleToString(InObj.PDV))
            PRINT_NO_DELAY_NORMAL_ENTER()
            ' These two calls use the PRINT_NORMAL_ variants rather than the PRINT_NO_DELAY_
            ' variants used for the rest of the slip.
            PRINT_NORMAL_FULLLINE_DOUBLE()
            PRINT_NORMAL_ENTER()
            ' The bold total is the full advance amount, meaning net plus tax from the lines
            ' above.
            PRINT_NO_DELAY_BOLD_2_LeftAndRight(SetControlStatic("Ukupno " & G_Postavke_DB.VALUTA & ":", "POS_PRINT_UKUPNO"), DoubleToString(InObj.AVANS))
            PRINT_NO_DELAY_NORMAL_ENTER()
            PRINT_NO_DELAY_NORMAL_ENTER()


            If InObj.DESCRIPTION <> "" Then
                PRINT_NO_DELAY_NORMAL_MULTILINE(SetControlStatic("Napomena:", "POS_PRINT_NAPOMENA") & " " & InObj.DESCRIPTION)
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If


            ' Fiscal codes are printed only when both the payment type requires fiscalisation and
            ' fiscalisation is active. In that case the ZKI line always prints, even if empty.
            If InObj.PAYMENT_TYPE_NEED_FISKAL And G_Postavke_DB.FIN_FISKAL_ACTIVE Then

                'zastitni kod
                PRINT_NO_DELAY_NORMAL_MULTILINE("ZKI:  " & InObj.Fisk_zastitni_kod)
                PRINT_NO_DELAY_NORMAL_ENTER()

                'jedinstveni br.racuna
                If InObj.Fisk_fis_jir <> "" Then
                    PRINT_NO_DELAY_NORMAL_MULTILINE("JIR:  " & InObj.Fisk_fis_jir)
                    PRINT_NO_DELAY_NORMAL_ENTER()
                Else
                    PRINT_NO_DELAY_NORMAL_MULTILINE("JIR:  NIJE DOBAVLJIV")
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If

            End If

            ' The paragon number is independent of the fiscal condition above and prints whenever
            ' it is non-empty.
            If InObj.Fisk_fis_paragon_broj <> "" Then
                PRINT_NO_DELAY_NORMAL_MULTILINE("Paragon: " & InObj.Fisk_fis_paragon_broj)
                PRINT_NO_DELAY_NORMAL_ENTER()

            End If


            PRINT_NO_DELAY_NORMAL_ENTER()
            ' The configured footer goes through the single-line print call, not the multiline one
            ' used for other free text.
            PRINT_NO_DELAY_NORMAL(varConfig_FISKALIZACIJA.MP_POS_FOOTER)
            PRINT_NO_DELAY_NORMAL_ENTER()


            If G_Postavke_DB.SET_SHOW_FOOTER_IK Then
                PRINT_NO_DELAY_NORMAL_Centered("www.vendor.example")
                PRINT_NO_DELAY_NORMAL_ENTER()

            End If

            ' End lines feed the paper out before the cut.
            PRINT_NO_DELAY_NORMAL_END_LINES()


            PRINT_NO_DELAY_REZAC()

            ' The drawer is opened only after the cut, and only when configured. The other two
            ' routines in this file never open it.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_OpenLadica Then
                PRINT_NO_DELAY_LADICA()
            End If


            PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' The interface is closed before logging, so a failure mid-print still releases it.
            ' The log entry carries a fixed tag plus the full exception text.
            PRINT_INTERFACE_CLOSE()
            mod_Log.ErrorFileWrite("ISPIS_RACUN_AVANS" & vbNewLine & ex.ToString())
        End Try
    End Sub

#End Region

#Region "TRANSACTION"

    ''' <summary>
    ''' Prints a deposit or withdrawal slip for one cash transaction. It is marked as non-fiscal,
    ''' with no drawer opening and no error logging.
    ''' </summary>
    Public Sub ISPIS_TRANSACTION(ByVal InObj As FIN_Transaction)
        Try

            With InObj

                ' A Nothing transaction returns before the interface is opened. The With block has
                ' not yet touched any member at this point, so the check is reached without an
                ' exception.
                If InObj Is Nothing Then
                    Exit Sub
                End If

                PRINT_INTERFACE_OPEN()
                PRINT_NO_DELAY_RESET()

                'Header
                If Not OLD_Print_HEADER() Then
                    PRINT_INTERFACE_CLOSE()
                    Exit Sub
                End If



                PRINT_NO_DELAY_NORMAL_ENTER()
                Dim naziv As String
                ' IS_UPLATA alone chooses between the two slip titles.
                If .IS_UPLATA Then
                    naziv = "UPLATNICA"
                Else
                    naziv = "ISPLATNICA"
                End If

                PRINT_NO_DELAY_BOLD_2_Centered(naziv)
                PRINT_NO_DELAY_NORMAL_ENTER()

                PRINT_NO_DELAY_BOLD_2_Centered("Broj: " & .TR_LABEL)

                PRINT_NO_DELAY_NORMAL_ENTER()

                PRINT_NO_DELAY_NORMAL("Blagajna: " & .BLAGAJNA.ToString)
                PRINT_NO_DELAY_NORMAL_ENTER()
                ' DATE_VALUTA is turned into text and parsed back with CDate before formatting.
                ' Both steps follow the current culture.
                PRINT_NO_DELAY_NORMAL("Nadnevak: " & DateToString(CDate(.DATE_VALUTA.ToString), True))
                PRINT_NO_DELAY_NORMAL_ENTER()

                ' Unlike the bill routines, the company and contact lines here print only names.
                ' No BASE_Contact lookup is done and no address or OIB is printed.
                If (.COMPANY_ID > 0) Then
                    PRINT_NO_DELAY_NORMAL_MULTILINE("Firma:" & .COMPANY_NAME)
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If

                If (.CONTACT_NAME <> "") Then
                    PRINT_NO_DELAY_NORMAL_MULTILINE("Osoba: " & .CONTACT_NAME)
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If

                PRINT_NO_DELAY_NORMAL_FULLLINE_DOUBLE()
                PRINT_NO_DELAY_NORMAL_ENTER()

                ' The line break after the label makes the transaction description start on its
                ' own line.
                PRINT_NO_DELAY_NORMAL_MULTILINE("Svrha: " & vbNewLine & .OPIS_TRANSAKCIJE)
                PRINT_NO_DELAY_NORMAL_ENTER()
                ' The amount uses the "####,##0.00" pattern, so 1234.5 prints as 1,234.50 under a
                ' culture with comma grouping and point decimals.
                PRINT_NO_DELAY_NORMAL_LeftAndRight_Smart("Iznos " & G_Postavke_DB.VALUTA & ":", .IZNOS.ToString("####,##0.00"))
                PRINT_NO_DELAY_NORMAL_ENTER()

                If G_Postavke_DB.CONVERSION_SHOW_INFO Then
                    ' The second-currency amount is derived by dividing by the fixed conversion
                    ' value. For example, an amount of 75.345 with a value of 7.5345 prints 10.00.
                    PRINT_NO_DELAY_NORMAL_LeftAndRight_Smart(SetControlStatic("Iznos", "POS_PRINT_UKUPNO") & " " & G_Postavke_DB.CONVERSION_VALUTA & ":", DoubleToString(.IZNOS / G_Postavke_DB.CONVERSION_FIX_VALUE))
                    PRINT_NO_DELAY_NORMAL_ENTER()
                    ' The conversion description has no ENTER after it. The double rule that
                    ' follows starts the next line.
                    PRINT_NO_DELAY_NORMAL_MULTILINE(G_Postavke_DB.CONVERSION_FIX_DESCRIPTION)
                End If

                PRINT_NO_DELAY_NORMAL_FULLLINE_DOUBLE()
                PRINT_NO_DELAY_NORMAL_ENTER()

                PRINT_NO_DELAY_NORMAL_MULTILINE("OVO NIJE FISKALIZIRANI RAČUN!")
                PRINT_NO_DELAY_NORMAL_ENTER()

                If G_Postavke_DB.SET_SHOW_FOOTER_IK Then
                    PRINT_NO_DELAY_NORMAL_Centered("www.vendor.example")
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If

                PRINT_NO_DELAY_NORMAL_END_LINES()
                PRINT_NO_DELAY_REZAC()
                PRINT_INTERFACE_CLOSE()

            End With

        Catch ex As Exception
            ' The interface is closed, but the exception is neither logged nor returned, so a
            ' failed slip leaves no trace.
            PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

#End Region

#Region "VIRMANSKI PLAN"


    ''' <summary>
    ''' Prints a sales order at wholesale prices. Each article row adds to running totals for net
    ''' value, tax and refundable deposit, and these feed the closing summary.
    ''' </summary>
    Public Sub ISPIS_SO_VP(ByVal InObj As FIN_SellerOrder)

        Try

            With InObj

                ' As in the transaction slip, a Nothing order exits before any printer call.
                If InObj Is Nothing Then
                    Exit Sub
                End If

                PRINT_INTERFACE_OPEN()
                PRINT_NO_DELAY_RESET()


                ' Print Header
                If Not OLD_Print_HEADER() Then
                    PRINT_INTERFACE_CLOSE()
                    Exit Sub
                End If

                PRINT_NO_DELAY_NORMAL_ENTER()

                ' Only the company name is printed for the buyer. Company address and OIB are not
                ' printed on this slip.
                If .COMPANY_ID > 0 Then
                    PRINT_NO_DELAY_NORMAL_RightAlign(SetControlStatic("Kupac:", "POS_PRINT_KUPAC"))
                    PRINT_NO_DELAY_NORMAL_ENTER()
                    PRINT_NO_DELAY_NORMAL_RightAlign(.COMPANY_NAME)
                    PRINT_NO_DELAY_NORMAL_ENTER()

                End If

                If G_Postavke_DB.FIN_ALLOW_PRINT_CONTACT_BILL Then
                    If .CONTACT_NAME <> "" Then
                        Dim contact As BASE_Contact = New BASE_Contact(.CONTACT_ID)
                        PRINT_NO_DELAY_NORMAL_RightAlign(SetControlStatic("Osoba:", "POS_PRINT_OSOBA") & " " & .CONTACT_NAME)
                        PRINT_NO_DELAY_NORMAL_ENTER()

                        ' The contact street appears only when the order has no company, mirroring
                        ' the advance-bill rule.
                        If contact.Street <> "" And .COMPANY_ID = 0 Then
                            PRINT_NO_DELAY_NORMAL_RightAlign(contact.Street & ", " & contact.Town)
                            PRINT_NO_DELAY_NORMAL_ENTER()
                        End If

                        If contact.OIB <> "" Then
                            PRINT_NO_DELAY_NORMAL_RightAlign(SetControlStatic("OIB:", "POS_PRINT_OIB") & " " & contact.OIB)
                            PRINT_NO_DELAY_NORMAL_ENTER()
                        End If

                    End If
                End If
                If .COMPANY_ID > 0 Then
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If

                PRINT_NO_DELAY_BOLD_2_Centered("PRODAJNI NALOG")
                PRINT_NO_DELAY_NORMAL_ENTER()

                PRINT_NO_DELAY_BOLD_2_Centered(.SO_LABELA)
                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_ENTER()

                PRINT_NO_DELAY_NORMAL(SetControlStatic("Nadnevak:", "POS_PRINT_DATUM") & " " & .DATE_DOCUMENT.ToString("dd.MM.yyyy. HH:mm:ss"))
                PRINT_NO_DELAY_NORMAL_ENTER()

                PRINT_NO_DELAY_NORMAL_ENTER()

                ' The column header chosen here must match the row layout picked by the same flag
                ' inside the loop. The two-line layout puts the article text on one line and
                ' price, quantity and amount on the next, while the other layout uses four columns
                ' on one line.
                If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL Then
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


                Dim nazivArtikla As String
                Dim sifraArtikla As String
                Dim vpNetoBezPopusta As Double
                Dim vpCijena As Double
                Dim iznos As Double
                Dim vpIznosBezPopusta As Double
                Dim vrijednostPopusta As Double
                Dim vpSaPopustom As Double
                Dim znakPopusta As Double
                Dim povratnaNaknada As Double
                Dim povratnaNakanadaUkupno As Double
                Dim mjera As String

                Dim vpUkupno As Double = 0
                Dim PDVUkupno As Double = 0

                ' Each row of dtArticals is printed once and added to the totals. An empty table
                ' prints only headers and zero totals.
                For i As Integer = 0 To .dtArticals.Rows.Count - 1
                    nazivArtikla = GetStringValue(.dtArticals.Rows(i), "SOA_ART_OPIS")
                    sifraArtikla = GetStringValue(.dtArticals.Rows(i), "ART_SIFRA")
                    ' Row values are assigned to Double variables, so each read value is converted
                    ' implicitly. A value that cannot be converted throws, which ends the print
                    ' through the Catch.
                    vpCijena = GetStringValue(.dtArticals.Rows(i), "SOA_PRICE")
                    iznos = GetStringValue(.dtArticals.Rows(i), "SOA_COUNT")
                    ' This is the discounted line total, left unrounded. For example, price 10,
                    ' count 3 and discount 10 give 3 × 10 × 0.9 = 27.
                    vpSaPopustom = iznos * vpCijena * (1 - (GetStringValue(.dtArticals.Rows(i), "SOA_DISCOUNT") / 100))
                    vpNetoBezPopusta = vpCijena * (1 - (GetStringValue(.dtArticals.Rows(i), "SOA_DISCOUNT") / 100))
                    ' The discount is stored with its sign flipped. A 10 percent discount becomes
                    ' -10, which is printed in the discount line and tested against zero.
                    znakPopusta = -GetStringValue(.dtArticals.Rows(i), "SOA_DISCOUNT")
                    ' The undiscounted line amount is rounded to two decimals, 30.00 in the
                    ' example above, and is what the article row shows.
                    vpIznosBezPopusta = Math.Round(iznos * vpCijena, 2)
                    ' The discount value comes out negative: round(27 - 30, 2) = -3.00, printed as
                    ' a separate line under the article.
                    vrijednostPopusta = Math.Round(vpSaPopustom - vpIznosBezPopusta, 2)
                    ' The refundable deposit is read per unit. It is multiplied by the count when
                    ' added to its total.
                    povratnaNaknada = GetStringValue(.dtArticals.Rows(i), "ART_POVRATNA_NAKNADA")
                    mjera = GetStringValue(InObj.dtArticals.Rows(i), "SOA_MJERA")

                    ' Totals accumulate the unrounded discounted amounts. Rounding happens only
                    ' when they are formatted for printing.
                    vpUkupno += vpSaPopustom
                    ' Tax per row is the discounted total times TAX_PNP_VALUE percent. For
                    ' example, 27 at 25 gives 6.75.
                    PDVUkupno += vpSaPopustom * (GetValue(.dtArticals.Rows(i), "TAX_PNP_VALUE") / 100)
                    povratnaNakanadaUkupno += povratnaNaknada * iznos


                    If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL Then
                        If G_Postavke_DB.SET_SIFRA_ISPIS Then
                            PRINT_NO_DELAY_NORMAL_MULTILINE(sifraArtikla & "-" & nazivArtikla & "-" & mjera)
                        Else
                            PRINT_NO_DELAY_NORMAL_MULTILINE(nazivArtikla & "-" & mjera)
                        End If
                        PRINT_NO_DELAY_NORMAL_ENTER()
                        PRINT_NO_DELAY_NORMAL_3_COLUMNS_RightAlign(vpCijena.ToString("####,##0.00"), iznos.ToString("####,##0.00"), vpIznosBezPopusta.ToString("####,##0.00"))
                        PRINT_NO_DELAY_NORMAL_ENTER()

                        If znakPopusta <> 0 Then
                            PRINT_NO_DELAY_NORMAL_MULTILINE(nazivArtikla)
                            PRINT_NO_DELAY_NORMAL_ENTER()
                            ' The discount percent uses "####,##0.##", so -10 prints without
                            ' decimals and -7.5 prints as -7.5.
                            PRINT_NORMAL_RightAlign("POPUST (" & znakPopusta.ToString("####,##0.##") & "%)  " & vrijednostPopusta.ToString("####,##0.00"))
                            PRINT_NO_DELAY_NORMAL_ENTER()
                        End If

                    Else

                        If G_Postavke_DB.SET_SIFRA_ISPIS Then
                            PRINT_NO_DELAY_NORMAL_4_COLUMNS(sifraArtikla & "-" & nazivArtikla, vpCijena.ToString("####,##0.00"), iznos.ToString("####,##0.00"), vpIznosBezPopusta.ToString("####,##0.00"))
                        Else
                            PRINT_NO_DELAY_NORMAL_4_COLUMNS(nazivArtikla, vpCijena.ToString("####,##0.00"), iznos.ToString("####,##0.00"), vpIznosBezPopusta.ToString("####,##0.00"))

                        End If
                        PRINT_NO_DELAY_NORMAL_ENTER()

                        If znakPopusta <> 0 Then
                            PRINT_NO_DELAY_NORMAL_3_COLUMNS(nazivArtikla, SetControlStatic("POPUST", "POS_PRINT_POPUST"), vrijednostPopusta.ToString("####,##0.00"))
                            PRINT_NO_DELAY_NORMAL_ENTER()
                        End If

                    End If


                Next

                'TOTAL
                PRINT_NO_DELAY_NORMAL_FULLLINE_DOUBLE()
                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_LeftAndRight_Smart(str_PRINT_UKUPNO_VP, vpUkupno.ToString("####,##0.00"))
                PRINT_NO_DELAY_NORMAL_ENTER()

                If povratnaNakanadaUkupno <> 0 Then
                    PRINT_NO_DELAY_NORMAL_LeftAndRight_Smart(SetControlStatic("Povratna naknada:", "POS_PRINT_POVRATNA_NAKNADA"), povratnaNakanadaUkupno.ToString("####,##0.00"))
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If

                ' The printed tax adds the order-level PDV to the per-row tax summed in the loop.
                PRINT_NO_DELAY_NORMAL_LeftAndRight_Smart(str_PRINT_UKUPNO_POREZ, (PDVUkupno + .PDV).ToString("####,##0.00"))
                PRINT_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_FULLLINE_DOUBLE()
                PRINT_NO_DELAY_NORMAL_ENTER()
                ' The grand total is net, plus deposit, plus order PDV, plus row tax. The example
                ' row gives 27 + 0 + 0 + 6.75 = 33.75.
                PRINT_NO_DELAY_BOLD_2_LeftAndRight(SetControlStatic("Ukupno " & G_Postavke_DB.VALUTA & ":", "POS_PRINT_UKUPNO"), (vpUkupno + povratnaNakanadaUkupno + .PDV + PDVUkupno).ToString("####,##0.00"))
                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_ENTER()

                If .DESCRIPTION <> "" Then
                    PRINT_NO_DELAY_NORMAL_MULTILINE(SetControlStatic("Napomena:", "POS_PRINT_NAPOMENA") & " " & .DESCRIPTION)
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If

                ' A non-fiscal notice is printed, since this slip carries no ZKI or JIR codes.
                PRINT_NO_DELAY_NORMAL_MULTILINE("OVO NIJE FISKALIZIRANI RAČUN!")
                PRINT_NO_DELAY_NORMAL_ENTER()

                If G_Postavke_DB.SET_SHOW_FOOTER_IK Then
                    PRINT_NO_DELAY_NORMAL_Centered("www.vendor.example")
                    PRINT_NO_DELAY_NORMAL_ENTER()
                End If

                PRINT_NO_DELAY_NORMAL_END_LINES()
                PRINT_NO_DELAY_REZAC()

                PRINT_INTERFACE_CLOSE()
            End With


        Catch ex As Exception
            ' As in the transaction slip, failures close the interface without logging or
            ' rethrowing.
            PRINT_INTERFACE_CLOSE()
        End Try
    End Sub


#End Region




End Class
