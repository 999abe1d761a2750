' Prints a sales order (ISPIS_SO_MP) or an offer (ISPIS_PONUDA_VP) as a non-fiscal slip through
' the class's PRINT_* output helpers. Both methods follow the same sequence: open the print
' interface, reset, print the shared header, then the customer and contact block, the document
' title, a column header, one row per article from the document's dtArticals table, totals, notes
' and footer, and finally feed, cut and close. One setting,
' varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL, picks the column layout for each print, and
' the column header and every article row follow that same choice. Any exception is logged and the
' interface is closed without a cut.
Imports System.Drawing.Printing
Imports DRATATO
Partial Public Class cls_prt_pos_printer
    ''' <summary>
    ''' Prints a sales order. The order total is built from per-line discounted prices
    ''' (SOA_MPC_RABAT), while each article row shows quantity times the undiscounted SOA_MPC; the
    ''' difference is printed as a separate discount line. A Nothing order returns at once without
    ''' touching the printer.
    ''' </summary>
    Public Sub ISPIS_SO_MP(ByVal InObj As FIN_SellerOrder)
        Try
            Dim PP_povratna_naknada As Double
            Dim FP As FIN_SellerOrder = InObj
            ' Exits before PRINT_INTERFACE_OPEN, so this path needs no close.
            If FP Is Nothing Then Exit Sub
            PRINT_INTERFACE_OPEN()
            PRINT_NO_DELAY_RESET()
            'PRINTAJ HEADER
            If OLD_Print_HEADER() = False Then
                PRINT_INTERFACE_CLOSE()
                Exit Sub
            End If
            PRINT_NO_DELAY_NORMAL_ENTER()
            'IME KUPCA
            If FP.COMPANY_ID > 0 Then
                PRINT_NO_DELAY_NORMAL_RightAlign(mod_Language.SetControlStatic("Kupac:", "POS_PRINT_KUPAC", False))
                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_RightAlign(FP.COMPANY_NAME)
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If
            ' Contact details need both the setting and a non-empty contact name; the contact
            ' record is built from CONTACT_ID, not from the name.
            If mod_Global.G_Postavke_DB.FIN_ALLOW_PRINT_CONTACT_BILL = True Then
                If FP.CONTACT_NAME <> "" Then
                    Dim kontakt As New BASE_Contact(FP.CONTACT_ID)
                    PRINT_NO_DELAY_NORMAL_RightAlign(mod_Language.SetControlStatic("Osoba:", "POS_PRINT_OSOBA", False) & " " & FP.CONTACT_NAME)
                    PRINT_NO_DELAY_NORMAL_ENTER()
                    ' The address is printed only when there is no company, so a company slip
                    ' shows the person and OIB but not the person's address. Both operands of And
                    ' are evaluated, whatever the first one yields.
                    If kontakt.Street <> "" And FP.COMPANY_ID = 0 Then
                        PRINT_NO_DELAY_NORMAL_RightAlign(kontakt.Street & ", " & kontakt.Town)
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    End If
                    If kontakt.OIB <> "" Then
                        PRINT_NO_DELAY_NORMAL_RightAlign(mod_Language.SetControlStatic("OIB:", "POS_PRINT_OIB", False) & " " & kontakt.OIB)
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    End If
                End If
            End If
            ' Adds a blank line after the customer block, only when that block was printed.
            If FP.COMPANY_ID > 0 Then PRINT_NO_DELAY_NORMAL_ENTER()
            'NASLOV I BROJ RACUNA
            PRINT_NO_DELAY_BOLD_2_Centered("PRODAJNI NALOG")
            PRINT_NO_DELAY_NORMAL_ENTER()
            PRINT_NO_DELAY_BOLD_2_Centered(FP.SO_LABELA)
            PRINT_NO_DELAY_NORMAL_ENTER()
            PRINT_NO_DELAY_NORMAL_ENTER()
            PRINT_NO_DELAY_NORMAL(mod_Language.SetControlStatic("Nadnevak:", "POS_PRINT_DATUM", False) & " " & FP.DATE_DOCUMENT.ToString("dd.MM.yyyy. HH:mm:ss"))
            PRINT_NO_DELAY_NORMAL_ENTER()
            PRINT_NO_DELAY_NORMAL_ENTER()

            ' Decides whether the article code is prefixed to the name; orders read
            ' SET_SIFRA_ISPIS while offers read SET_SIFRA_ISPIS_PON.
            Dim SET_SIFRU As Boolean = G_Postavke_DB.SET_SIFRA_ISPIS

            'PRINTAJ ARTIKLE
            If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL = True Then
                PRINT_NO_DELAY_NORMAL_FULLLINE()
                PRINT_NO_DELAY_NORMAL_ENTER()
                If SET_SIFRU = True Then
                    PRINT_NO_DELAY_NORMAL(mod_Language.SetControlStatic("ŠIFRA-NAZIV ARTIKLA-MJERA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA_JM", False))
                Else
                    PRINT_NO_DELAY_NORMAL(mod_Language.SetControlStatic("NAZIV ARTIKLA-MJERA", "POS_PRINT_NAZIV_ARTIKLA_JM", False))
                End If
                PRINT_NO_DELAY_NORMAL_ENTER()

                PRINT_NO_DELAY_NORMAL_3_COLUMNS_RightAlign(mod_Language.SetControlStatic("MP CIJENA", "POS_PRINT_CIJENA_MP", False), mod_Language.SetControlStatic("KOL", "POS_PRINT_KOL", False), mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_FULLLINE()
                PRINT_NO_DELAY_NORMAL_ENTER()
            Else
                PRINT_NO_DELAY_NORMAL_FULLLINE()
                PRINT_NO_DELAY_NORMAL_ENTER()
                If SET_SIFRU = True Then
                    PRINT_NO_DELAY_NORMAL_4_COLUMNS(mod_Language.SetControlStatic("ŠIFRA-NAZIV ARTIKLA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA", False), mod_Language.SetControlStatic("MP CIJENA", "POS_PRINT_CIJENA_MP", False), mod_Language.SetControlStatic("KOL", "POS_PRINT_KOL", False), mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                Else
                    PRINT_NO_DELAY_NORMAL_4_COLUMNS(mod_Language.SetControlStatic("NAZIV ARTIKLA", "POS_PRINT_NAZIV_ARTIKLA", False), mod_Language.SetControlStatic("MP CIJENA", "POS_PRINT_CIJENA_MP", False), mod_Language.SetControlStatic("KOL", "POS_PRINT_KOL", False), mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                End If

                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_FULLLINE()
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            ' Rows are read by column name. An empty or non-numeric value in a numeric column
            ' makes CType throw, which ends the print in the Catch with no cut.
            Dim BROJ_UK As Integer = FP.dtArticals.Rows.Count
            Dim ukupno As Double = 0
            For jj As Integer = 0 To BROJ_UK - 1
                Dim naziv_art As String
                Dim sifra_Art As String

                naziv_art = mod_Global.GetStringValue(FP.dtArticals.Rows(jj), "SOA_ART_OPIS")
                sifra_Art = mod_Global.GetStringValue(FP.dtArticals.Rows(jj), "ART_SIFRA")
                Dim cijena As Double
                Dim cijena_2 As Double
                Dim kolicina As Double
                Dim iznos_2 As Double
                Dim NK As Double
                Dim Popust As Double

                Dim iznos_popusta As Double
                Dim iznos_sPopustom_bezNP As Double

                ' cijena is the unit price before discount and kolicina the quantity, both parsed
                ' from their string form.
                cijena = CType(mod_Global.GetStringValue(FP.dtArticals.Rows(jj), "SOA_MPC"), Double)
                kolicina = CType(mod_Global.GetStringValue(FP.dtArticals.Rows(jj), "SOA_COUNT"), Double)
                ' The discounted unit price is rounded to cents before multiplying, so the line
                ' total is quantity times the rounded price.
                cijena_2 = Math.Round(mod_Global.GetValue(FP.dtArticals.Rows(jj), "SOA_MPC_RABAT"), 2)
                iznos_2 = kolicina * cijena_2
                ' Negated so that a discount is negative; here it only decides whether a discount
                ' line is printed, because the percent shown is derived from the amounts.
                Popust = -CType(mod_Global.GetStringValue(FP.dtArticals.Rows(jj), "SOA_DISCOUNT"), Double)

                ' This is the gross line amount before discount, and it is the amount the article
                ' row prints.
                iznos_popusta = Math.Round(kolicina * cijena, 2)
                ' Discount amount as a negative number. Example: price 10.00, quantity 3 and
                ' discounted price 9.00 give iznos_2 27.00, a gross amount of 30.00 and -3.00
                ' here.
                iznos_sPopustom_bezNP = Math.Round(iznos_2 - iznos_popusta, 2)

                ' Per-unit return fee. It is multiplied by quantity both for the running fee sum
                ' and for the base of the discount percent below.
                NK = CType(mod_Global.GetStringValue(FP.dtArticals.Rows(jj), "ART_POVRATNA_NAKNADA"), Double)
                Dim jm As String = mod_Global.GetStringValue(InObj.dtArticals.Rows(jj), "SOA_MJERA")

                ' The printed total accumulates the discounted line amounts, not the gross amounts
                ' shown in the rows.
                ukupno = ukupno + iznos_2
                PP_povratna_naknada = PP_povratna_naknada + (NK * kolicina)
                If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL = True Then


                    If SET_SIFRU = True Then
                        PRINT_NO_DELAY_NORMAL_MULTILINE(sifra_Art & "-" & naziv_art & "-" & jm)
                    Else
                        PRINT_NO_DELAY_NORMAL_MULTILINE(naziv_art & "-" & jm)
                    End If

                    PRINT_NO_DELAY_NORMAL_ENTER()
                    PRINT_NO_DELAY_NORMAL_3_COLUMNS_RightAlign(cijena.ToString("####,##0.00"), kolicina.ToString("####,##0.00"), iznos_popusta.ToString("####,##0.00"))
                    PRINT_NO_DELAY_NORMAL_ENTER()
                    ' A discount line follows the article only when SOA_DISCOUNT is non-zero.
                    If Popust <> 0 Then
                        PRINT_NO_DELAY_NORMAL_MULTILINE(naziv_art)
                        PRINT_NO_DELAY_NORMAL_ENTER()
                        ' The percent is the discount amount divided by the gross amount less the
                        ' line's return fee. With the example above and no fee, -3.00 / 30.00 ×
                        ' 100 prints "(-10%)" followed by -3.00.
                        PRINT_NORMAL_RightAlign(mod_Language.SetControlStatic("POPUST", "POS_PRINT_POPUST", False) & " " & "(" & (iznos_sPopustom_bezNP / (iznos_popusta - NK * kolicina) * 100).ToString("####,##0.##") & "%)  " & iznos_sPopustom_bezNP.ToString("####,##0.00"))
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    End If
                Else

                    If SET_SIFRU = True Then
                        PRINT_NO_DELAY_NORMAL_4_COLUMNS(sifra_Art & "-" & naziv_art, cijena.ToString("####,##0.00"), kolicina.ToString("####,##0.00"), iznos_popusta.ToString("####,##0.00"))
                    Else
                        PRINT_NO_DELAY_NORMAL_4_COLUMNS(naziv_art, cijena.ToString("####,##0.00"), kolicina.ToString("####,##0.00"), iznos_popusta.ToString("####,##0.00"))
                    End If
                    PRINT_NO_DELAY_NORMAL_ENTER()
                    ' In the one-row layout the discount line shows the name, the label and the
                    ' amount, with no percent.
                    If Popust <> 0 Then
                        PRINT_NO_DELAY_NORMAL_3_COLUMNS(naziv_art, mod_Language.SetControlStatic("POPUST", "POS_PRINT_POPUST", False), iznos_sPopustom_bezNP.ToString("####,##0.00"))
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    End If
                End If

            Next
            ' Two double rules separate the articles from the total.
            PRINT_NO_DELAY_NORMAL_FULLLINE_DOUBLE()
            PRINT_NO_DELAY_NORMAL_ENTER()

            PRINT_NO_DELAY_NORMAL_FULLLINE_DOUBLE()
            PRINT_NO_DELAY_NORMAL_ENTER()

            ' The currency from settings is part of the default label text. The amount is ukupno,
            ' the sum of discounted lines, formatted with thousands grouping and two decimals.
            PRINT_NO_DELAY_BOLD_2_LeftAndRight(mod_Language.SetControlStatic("Ukupno " & mod_Global.G_Postavke_DB.VALUTA & ":", "POS_PRINT_UKUPNO", False), ukupno.ToString("####,##0.00"))
            PRINT_NO_DELAY_NORMAL_ENTER()
            PRINT_NO_DELAY_NORMAL_ENTER()
            ' The free-text note is printed only when the document has a description; MULTILINE
            ' wraps long text.
            If FP.DESCRIPTION <> "" Then
                PRINT_NO_DELAY_NORMAL_MULTILINE(mod_Language.SetControlStatic("Napomena:", "POS_PRINT_NAPOMENA", False) & " " & FP.DESCRIPTION)
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If
            'END NAPOMENA
            'FOOTER


            PRINT_NO_DELAY_NORMAL_MULTILINE("OVO NIJE FISKALIZIRANI RAČUN!")
            PRINT_NO_DELAY_NORMAL_ENTER()

            ' The fixed notice above is always printed, while the centered footer line below
            ' depends on SET_SHOW_FOOTER_IK.
            If G_Postavke_DB.SET_SHOW_FOOTER_IK Then
                PRINT_NO_DELAY_NORMAL_Centered("www.dranoro.hr")
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If
            ' End lines feed the paper before REZAC cuts it. The cut is sent only on this
            ' successful path; the early header exit and the Catch close without it.
            PRINT_NO_DELAY_NORMAL_END_LINES()

            PRINT_NO_DELAY_REZAC()

            PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' Any exception ends printing without cutting the paper. The interface is still
            ' closed, and the error is logged.
            PRINT_INTERFACE_CLOSE()
            mod_Log.ErrorFileWrite("ISPIS_SO_MP" & vbNewLine & ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Prints an offer taken from InObj.OFFER. Unlike an order, each line total is computed from
    ''' OA_PRICE and the OA_DISCOUNT percent, and the totals section adds the return fee, special
    ''' tax, VAT and a grand total from Get_TOTAL_MPC.
    ''' </summary>
    Public Sub ISPIS_PONUDA_VP(ByVal InObj As FIN_REPORT)
        Try
            Dim PP_povratna_naknada As Double

            ' A Nothing OFFER exits before the interface is opened; a Nothing InObj throws here
            ' and is handled by the Catch.
            Dim FP As FIN_Offer = InObj.OFFER
            If FP Is Nothing Then Exit Sub
            PRINT_INTERFACE_OPEN()
            PRINT_NO_DELAY_RESET()
            'PRINTAJ HEADER
            If OLD_Print_HEADER() = False Then
                PRINT_INTERFACE_CLOSE()
                Exit Sub
            End If
            PRINT_NO_DELAY_NORMAL_ENTER()
            'IME KUPCA
            If FP.COMPANY_ID > 0 Then
                PRINT_NO_DELAY_NORMAL_RightAlign(mod_Language.SetControlStatic("Kupac:", "POS_PRINT_KUPAC", False))
                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_RightAlign(FP.COMPANY_NAME)
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If
            If mod_Global.G_Postavke_DB.FIN_ALLOW_PRINT_CONTACT_BILL = True Then
                If FP.CONTACT_NAME <> "" Then
                    Dim kontakt As New BASE_Contact(FP.CONTACT_ID)
                    PRINT_NO_DELAY_NORMAL_RightAlign(mod_Language.SetControlStatic("Osoba:", "POS_PRINT_OSOBA", False) & " " & FP.CONTACT_NAME)
                    PRINT_NO_DELAY_NORMAL_ENTER()
                    If kontakt.Street <> "" And FP.COMPANY_ID = 0 Then
                        PRINT_NO_DELAY_NORMAL_RightAlign(kontakt.Street & ", " & kontakt.Town)
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    End If
                    If kontakt.OIB <> "" Then
                        PRINT_NO_DELAY_NORMAL_RightAlign(mod_Language.SetControlStatic("OIB:", "POS_PRINT_OIB", False) & " " & kontakt.OIB)
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    End If
                End If
            End If
            If FP.COMPANY_ID > 0 Then PRINT_NO_DELAY_NORMAL_ENTER()
            'NASLOV I BROJ RACUNA
            PRINT_NO_DELAY_NORMAL("PONUDA: " & FP.OFFER_LABEL)
            PRINT_NO_DELAY_NORMAL_ENTER()
            PRINT_NO_DELAY_NORMAL(mod_Language.SetControlStatic("Nadnevak:", "POS_PRINT_DATUM", False) & " " & FP.DATE_DOCUMENT.ToString("dd.MM.yyyy. HH:mm:ss"))
            PRINT_NO_DELAY_NORMAL_ENTER()
            PRINT_NO_DELAY_NORMAL("Kreirao: " & FP.USER_CREATED)
            PRINT_NO_DELAY_NORMAL_ENTER()
            PRINT_NO_DELAY_NORMAL_ENTER()

            Dim SET_SIFRU As Boolean = G_Postavke_DB.SET_SIFRA_ISPIS_PON

            'PRINTAJ ARTIKLE
            If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL = True Then
                PRINT_NO_DELAY_NORMAL_FULLLINE()
                PRINT_NO_DELAY_NORMAL_ENTER()
                If SET_SIFRU = True Then
                    PRINT_NO_DELAY_NORMAL(mod_Language.SetControlStatic("ŠIFRA-NAZIV ARTIKLA-MJERA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA_JM", False))
                Else
                    PRINT_NO_DELAY_NORMAL(mod_Language.SetControlStatic("NAZIV ARTIKLA-MJERA", "POS_PRINT_NAZIV_ARTIKLA_JM", False))
                End If
                PRINT_NO_DELAY_NORMAL_ENTER()

                PRINT_NO_DELAY_NORMAL_3_COLUMNS_RightAlign(mod_Language.SetControlStatic("VP CIJENA", "POS_PRINT_CIJENA_VP", False), mod_Language.SetControlStatic("KOL", "POS_PRINT_KOL", False), mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_FULLLINE()
                PRINT_NO_DELAY_NORMAL_ENTER()
            Else
                PRINT_NO_DELAY_NORMAL_FULLLINE()
                PRINT_NO_DELAY_NORMAL_ENTER()
                If SET_SIFRU = True Then
                    PRINT_NO_DELAY_NORMAL_4_COLUMNS(mod_Language.SetControlStatic("ŠIFRA-NAZIV ARTIKLA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA", False), mod_Language.SetControlStatic("VP CIJENA", "POS_PRINT_CIJENA_VP", False), mod_Language.SetControlStatic("KOL", "POS_PRINT_KOL", False), mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                Else
                    PRINT_NO_DELAY_NORMAL_4_COLUMNS(mod_Language.SetControlStatic("NAZIV ARTIKLA", "POS_PRINT_NAZIV_ARTIKLA", False), mod_Language.SetControlStatic("VP CIJENA", "POS_PRINT_CIJENA_VP", False), mod_Language.SetControlStatic("KOL", "POS_PRINT_KOL", False), mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                End If

                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_FULLLINE()
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            ' The per-row flow matches the order's, but columns carry the OA_ prefix and the
            ' return fee comes from OA_PN.
            Dim BROJ_UK As Integer = FP.dtArticals.Rows.Count
            Dim ukupno As Double = 0
            For jj As Integer = 0 To BROJ_UK - 1
                Dim naziv_art As String
                Dim sifra_Art As String

                naziv_art = mod_Global.GetStringValue(FP.dtArticals.Rows(jj), "OA_ART_OPIS")
                sifra_Art = mod_Global.GetStringValue(FP.dtArticals.Rows(jj), "ART_SIFRA")
                Dim cijena As Double
                Dim cijena_2 As Double
                Dim kolicina As Double
                Dim iznos_2 As Double
                Dim NK As Double
                Dim Popust As Double

                Dim iznos_popusta As Double
                Dim iznos_sPopustom_bezNP As Double

                cijena = CType(mod_Global.GetStringValue(FP.dtArticals.Rows(jj), "OA_PRICE"), Double)
                kolicina = CType(mod_Global.GetStringValue(FP.dtArticals.Rows(jj), "OA_COUNT"), Double)
                ' OA_DISCOUNT is a percent. Example: price 10.00, quantity 2 and discount 15 give
                ' 2 × 10 × 0.85 = 17.00, with no rounding here.
                iznos_2 = kolicina * cijena * (1 - (CType(mod_Global.GetStringValue(FP.dtArticals.Rows(jj), "OA_DISCOUNT"), Double) / 100))

                cijena_2 = cijena * (1 - (CType(mod_Global.GetStringValue(FP.dtArticals.Rows(jj), "OA_DISCOUNT"), Double) / 100))
                ' The negated percent is printed directly in the discount line, so a discount of
                ' 15 shows as "(-15%)".
                Popust = -CType(mod_Global.GetStringValue(FP.dtArticals.Rows(jj), "OA_DISCOUNT"), Double)

                ' Gross amount before discount, printed in the row. With the example it is 20.00,
                ' which makes the discount amount below -3.00.
                iznos_popusta = Math.Round(kolicina * cijena, 2)
                iznos_sPopustom_bezNP = Math.Round(iznos_2 - iznos_popusta, 2)

                NK = CType(mod_Global.GetStringValue(FP.dtArticals.Rows(jj), "OA_PN"), Double)
                Dim jm As String = mod_Global.GetStringValue(FP.dtArticals.Rows(jj), "OA_MJERA")

                ukupno = ukupno + iznos_2
                PP_povratna_naknada = PP_povratna_naknada + (NK * kolicina)
                If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL = True Then


                    If SET_SIFRU = True Then
                        PRINT_NO_DELAY_NORMAL_MULTILINE(sifra_Art & "-" & naziv_art & "-" & jm)
                    Else
                        PRINT_NO_DELAY_NORMAL_MULTILINE(naziv_art & "-" & jm)
                    End If

                    PRINT_NO_DELAY_NORMAL_ENTER()
                    ' Offer quantities may show a third decimal through the optional digit in
                    ' "0.00#"; prices and amounts keep two.
                    PRINT_NO_DELAY_NORMAL_3_COLUMNS_RightAlign(cijena.ToString("####,##0.00"), kolicina.ToString("####,##0.00#"), iznos_popusta.ToString("####,##0.00"))
                    PRINT_NO_DELAY_NORMAL_ENTER()
                    If Popust <> 0 Then
                        PRINT_NO_DELAY_NORMAL_MULTILINE(naziv_art)
                        PRINT_NO_DELAY_NORMAL_ENTER()
                        PRINT_NORMAL_RightAlign("POPUST (" & Popust.ToString("####,##0.##") & "%)  " & iznos_sPopustom_bezNP.ToString("####,##0.00"))
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    End If
                Else

                    If SET_SIFRU = True Then
                        PRINT_NO_DELAY_NORMAL_4_COLUMNS(sifra_Art & "-" & naziv_art, cijena.ToString("####,##0.00"), kolicina.ToString("####,##0.00#"), iznos_popusta.ToString("####,##0.00"))
                    Else
                        PRINT_NO_DELAY_NORMAL_4_COLUMNS(naziv_art, cijena.ToString("####,##0.00"), kolicina.ToString("####,##0.00#"), iznos_popusta.ToString("####,##0.00"))
                    End If
                    PRINT_NO_DELAY_NORMAL_ENTER()
                    If Popust <> 0 Then
                        PRINT_NO_DELAY_NORMAL_3_COLUMNS(naziv_art, mod_Language.SetControlStatic("POPUST", "POS_PRINT_POPUST", False), iznos_sPopustom_bezNP.ToString("####,##0.00"))
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    End If
                End If

            Next
            PRINT_NO_DELAY_NORMAL_FULLLINE_DOUBLE()
            PRINT_NO_DELAY_NORMAL_ENTER()
            'UKUPNO

            PRINT_NO_DELAY_NORMAL_LeftAndRight_Smart(mod_Language.str_PRINT_UKUPNO_VP, ukupno.ToString("####,##0.00"))
            PRINT_NO_DELAY_NORMAL_ENTER()
            ' The return fee sum across lines (OA_PN × quantity) is printed only when it is
            ' non-zero.
            If PP_povratna_naknada <> 0 Then
                PRINT_NO_DELAY_NORMAL_LeftAndRight_Smart(mod_Language.SetControlStatic("Povratna naknada:", "POS_PRINT_POVRATNA_NAKNADA", False), PP_povratna_naknada.ToString("####,##0.00"))
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If
            ' The special tax and the VAT come from the offer object itself, not from the rows.
            If FP.PP_IZNOS <> 0 Then
                PRINT_NO_DELAY_NORMAL_LeftAndRight(mod_Language.str_PRINT_POSEB_POREZ, FP.PP_IZNOS.ToString("####,##0.00"))
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If
            PRINT_NO_DELAY_NORMAL_LeftAndRight_Smart(mod_Language.str_PRINT_UKUPNO_POREZ, FP.PDV.ToString("####,##0.00"))
            PRINT_NORMAL_ENTER()
            PRINT_NO_DELAY_NORMAL_FULLLINE_DOUBLE()
            PRINT_NO_DELAY_NORMAL_ENTER()

            ' The bold grand total comes from Get_TOTAL_MPC on the offer, not from the amounts
            ' summed in the loop.
            Dim ukupno_iznos As Double = FP.Get_TOTAL_MPC()
            PRINT_NO_DELAY_BOLD_2_LeftAndRight(mod_Language.SetControlStatic("Ukupno " & mod_Global.G_Postavke_DB.VALUTA & ":", "POS_PRINT_UKUPNO", False), ukupno_iznos.ToString("####,##0.00"))
            PRINT_NO_DELAY_NORMAL_ENTER()
            PRINT_NO_DELAY_NORMAL_ENTER()
            If FP.DESCRIPTION <> "" Then
                PRINT_NO_DELAY_NORMAL_MULTILINE(mod_Language.SetControlStatic("Napomena:", "POS_PRINT_NAPOMENA", False) & " " & FP.DESCRIPTION)
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If
            ' A global offer text from settings follows the document's own note, framed by blank
            ' lines.
            If G_Postavke_DB.OFFER_DESCRIPTION <> "" Then
                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_MULTILINE(G_Postavke_DB.OFFER_DESCRIPTION)
                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If
            'END NAPOMENA
            'FOOTER


            PRINT_NO_DELAY_NORMAL_MULTILINE("OVO NIJE FISKALIZIRANI RAČUN!")
            PRINT_NO_DELAY_NORMAL_ENTER()

            If G_Postavke_DB.SET_SHOW_FOOTER_IK Then
                PRINT_NO_DELAY_NORMAL_Centered("www.dranoro.hr")
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If
            PRINT_NO_DELAY_NORMAL_END_LINES()

            ' The cut is sent last, just before the close. The early exits and any failure close
            ' the interface without cutting.
            PRINT_NO_DELAY_REZAC()

            PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            ' As with sales orders, a failure leaves the paper uncut but still closes the
            ' interface, and the error is logged.
            PRINT_INTERFACE_CLOSE()
            mod_Log.ErrorFileWrite("ISPIS_PONUDA_VP" & vbNewLine & ex.ToString())
        End Try
    End Sub
End Class
