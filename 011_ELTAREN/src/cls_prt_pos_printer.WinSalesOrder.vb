' Draws a sales order slip (PRODAJNI NALOG) for a POS printer onto the page of a
' PrintPageEventArgs, in two variants: one priced from the rows' retail columns, and one priced
' from the stored price and discount percentage, with tax and a return fee added. Both methods
' follow the same path: load the fiscal configuration if needed, print the shared header, order
' label, partner, contact and date, then a column header and one block per article row, then
' totals, optional currency conversion, the note and a fixed notice that the slip isn't a
' fiscalized bill. Two shared settings choose the layout: the two-line bill flag in
' varConfig_FISKALIZACIJA and SET_SIFRA_ISPIS in G_Postavke_DB. An exception closes the print
' interface and is then rethrown.
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

Partial Public Class cls_prt_pos_printer

    ''' <summary>
    ''' Retail variant. Each line shows the undiscounted amount count × SOA_MPC, plus a discount
    ''' line when SOA_DISCOUNT isn't zero. The bold total is the sum of count × SOA_MPC_RABAT, so it
    ''' already reflects the discounts. When in_OBJ is Nothing the method returns at once and prints
    ''' nothing.
    ''' </summary>
    Sub WIN_PRINT__ISPIS_SO_NALOG_MP(e As PrintPageEventArgs, in_OBJ As FIN_SellerOrder)

        Dim OBJ As FIN_SellerOrder

        Try

            OBJ = in_OBJ
            If OBJ Is Nothing Then
                Exit Sub
            End If

            ' The configuration is loaded on first use because MP_POS_PRINT_TWO_LINES_BILL is read
            ' below, both for the column header and for every row; reading it while the
            ' configuration is still Nothing would throw.
            If varConfig_FISKALIZACIJA Is Nothing Then
                Init_Config_Fiskalizacija()
            End If

            ' The header's return value is not used here, so the body follows in every case.
            WIN_PRINT_HEADER(e)

            WIN_DRIVER_PRINT_BOLD_2_Centered(e, "PRODAJNI NALOG")
            WIN_DRIVER_PRINT_BOLD_2_Centered(e, OBJ.SO_LABELA)

            ' The partner block is printed only for a positive company id. The company is loaded
            ' from that id and formatted by CreateCompanyDetailPrint.
            If OBJ.COMPANY_ID > 0 Then

                Dim COMP As New BASE_Company(OBJ.COMPANY_ID, "")

                WIN_DRIVER_PRINT_NORMAL(e, "PARTNER: ")
                WIN_DRIVER_PRINT_NORMAL(e, CreateCompanyDetailPrint(False, COMP, Nothing, False))
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)

            End If

            If OBJ.CONTACT_NAME <> "" Then
                WIN_DRIVER_PRINT_NORMAL(e, OBJ.CONTACT_NAME)
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            End If

            WIN_DRIVER_PRINT_NORMAL(e, "DATUM: " & DateToString(OBJ.DATE_DOCUMENT, False))
            WIN_DRIVER_PRINT_NORMAL_ENTER(e)

            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

            ' With no article rows, the column header, rows, totals and note are all skipped, and
            ' the slip goes straight from the date and separator to the closing notice.
            If OBJ.dtArticals.Rows.Count <> 0 Then

                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)


                ' Two-line layout: a caption line for the article text, then a right-aligned
                ' price/quantity/amount row. Otherwise a single four-column row also carries the
                ' article text. The row loop tests the same two flags, so the rows always match
                ' the header printed here.
                If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL = True Then

                    WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                    ' With SET_SIFRA_ISPIS the article code is put before the name, both in the
                    ' header caption and in each row.
                    If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                        WIN_DRIVER_PRINT_NORMAL(e, SetControlStatic("ŠIFRA-NAZIV ARTIKLA-MJERA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA_JM", False))
                    Else
                        WIN_DRIVER_PRINT_NORMAL(e, SetControlStatic("NAZIV ARTIKLA-MJERA", "POS_PRINT_NAZIV_ARTIKLA_JM", False))
                    End If

                    WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e, SetControlStatic("MP CIJENA", "POS_PRINT_CIJENA_MP", False),
                                                SetControlStatic("KOL", "POS_PRINT_KOL", False), SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))

                    WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                Else

                    WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                    If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                        WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, SetControlStatic("ŠIFRA-NAZIV ARTIKLA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA", False),
                                                SetControlStatic("MP CIJENA", "POS_PRINT_CIJENA_MP", False), SetControlStatic("KOL", "POS_PRINT_KOL", False),
                                                SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                    Else
                        WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, SetControlStatic("NAZIV ARTIKLA", "POS_PRINT_NAZIV_ARTIKLA", False),
                                                SetControlStatic("MP CIJENA", "POS_PRINT_CIJENA_MP", False), SetControlStatic("KOL", "POS_PRINT_KOL", False),
                                                SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                    End If

                    WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                End If


                Dim ti As Integer
                Dim ART_SIFRA As String
                Dim ART_OPIS As String

                Dim ROW_COUNT As Double
                Dim PRICE As Double
                Dim PRICE_WITH_DISCOUNT As Double
                Dim DISCOUNT As Double

                Dim NEPOPUSTENI_iznos As Double
                Dim UKUPNO_BEZPOPUSTA As Double
                Dim POPUST_iznos As Double
                Dim POVRATNA_NAKNADA As Double
                Dim ART_JM As String

                Dim SUM_POVRATNA_NAKNADA As Double = 0
                Dim SUM_NEPOPUSTENI_iznos_ALL_ROWS As Double = 0

                ' Each row is printed as soon as its values are read, and the grand total is added
                ' up in the same pass.
                For ti = 0 To OBJ.dtArticals.Rows.Count - 1

                    ART_SIFRA = mod_Global.GetStringValue(OBJ.dtArticals.Rows(ti), "ART_SIFRA")
                    ART_OPIS = mod_Global.GetStringValue(OBJ.dtArticals.Rows(ti), "SOA_ART_OPIS")
                    ' Row values are converted to Double on assignment. Quantities are printed
                    ' with ####,##0.00#, which gives two or three decimals: 1.5 prints as 1.50 and
                    ' 1.255 as 1.255.
                    ROW_COUNT = mod_Global.GetStringValue(OBJ.dtArticals.Rows(ti), "SOA_COUNT")
                    PRICE = mod_Global.GetStringValue(OBJ.dtArticals.Rows(ti), "SOA_MPC")
                    ' UKUPNO_BEZPOPUSTA holds count × SOA_MPC_RABAT rounded to cents, and it is
                    ' the value that feeds the grand total. Example: count 3 and SOA_MPC_RABAT
                    ' 9.00 give 27.00.
                    UKUPNO_BEZPOPUSTA = Math.Round(ROW_COUNT * mod_Global.GetStringValue(OBJ.dtArticals.Rows(ti), "SOA_MPC_RABAT"), 2)
                    PRICE_WITH_DISCOUNT = mod_Global.GetStringValue(OBJ.dtArticals.Rows(ti), "SOA_MPC_RABAT")
                    ' DISCOUNT is SOA_DISCOUNT negated, so a 10 percent discount prints as POPUST
                    ' (-10%). The value decides whether a discount line appears and supplies its
                    ' label.
                    DISCOUNT = -mod_Global.GetStringValue(OBJ.dtArticals.Rows(ti), "SOA_DISCOUNT")

                    ' The printed amount is count × SOA_MPC rounded to cents. The discount amount
                    ' is the discounted total minus that amount, so a reduction comes out
                    ' negative. Example: count 3, SOA_MPC 10.00 and SOA_MPC_RABAT 9.00 give 30.00,
                    ' and 27.00 − 30.00 = −3.00.
                    NEPOPUSTENI_iznos = Math.Round(ROW_COUNT * PRICE, 2)
                    POPUST_iznos = Math.Round(UKUPNO_BEZPOPUSTA - NEPOPUSTENI_iznos, 2)

                    POVRATNA_NAKNADA = mod_Global.GetStringValue(OBJ.dtArticals.Rows(ti), "ART_POVRATNA_NAKNADA")
                    ART_JM = mod_Global.GetStringValue(OBJ.dtArticals.Rows(ti), "SOA_MJERA")

                    SUM_POVRATNA_NAKNADA = SUM_POVRATNA_NAKNADA + (POVRATNA_NAKNADA * ROW_COUNT)

                    ' The grand total adds each line's already rounded discounted total, so it
                    ' equals the sum of the cent-rounded lines.
                    SUM_NEPOPUSTENI_iznos_ALL_ROWS = SUM_NEPOPUSTENI_iznos_ALL_ROWS + Math.Round(UKUPNO_BEZPOPUSTA, 2)

                    ' The same flag as in the column header, so each row's shape matches its
                    ' caption.
                    If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL = True Then

                        If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, ART_SIFRA & "-" & ART_OPIS & "-" & ART_JM)
                        Else
                            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, ART_OPIS & "-" & ART_JM)
                        End If

                        WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e, PRICE.ToString("####,##0.00"),
                                                    ROW_COUNT.ToString("####,##0.00#"), NEPOPUSTENI_iznos.ToString("####,##0.00"))

                        ' In the two-line layout the discount takes its own pair of lines: the
                        ' article name, then a right-aligned label with the percentage and amount,
                        ' for example POPUST (-10%)  -3.00.
                        If DISCOUNT <> 0 Then

                            WIN_DRIVER_PRINT_NORMAL(e, ART_OPIS)
                            WIN_DRIVER_PRINT_NORMAL_RightAlign(e, "POPUST (" & DISCOUNT.ToString("####,##0.##") & "%)  " & POPUST_iznos.ToString("####,##0.00"))

                        End If

                    Else

                        If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                            WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, ART_SIFRA & "-" & ART_OPIS,
                                                    PRICE.ToString("####,##0.00"), ROW_COUNT.ToString("####,##0.00#"), NEPOPUSTENI_iznos.ToString("####,##0.00"))
                        Else
                            WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, ART_OPIS,
                                                    PRICE.ToString("####,##0.00"), ROW_COUNT.ToString("####,##0.00#"), NEPOPUSTENI_iznos.ToString("####,##0.00"))
                        End If

                        ' In the column layout the discount shares one three-column row with the
                        ' article name and the POPUST caption.
                        If DISCOUNT <> 0 Then
                            WIN_DRIVER_PRINT_NORMAL_3_COLUMNS(e, ART_OPIS, SetControlStatic("POPUST", "POS_PRINT_POPUST", False), POPUST_iznos.ToString("####,##0.00"))
                        End If

                    End If

                Next

                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                ' The total is printed in the configured currency. With the example row alone it
                ' reads 27.00, which is the discounted sum and not the sum of the printed line
                ' amounts.
                WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, "Ukupno " & G_Postavke_DB.VALUTA & ":", SUM_NEPOPUSTENI_iznos_ALL_ROWS.ToString("####,##0.00"))

                ' The conversion line divides the same total by CONVERSION_FIX_VALUE: 27.00 with a
                ' fixed value of 2 shows 13.50. The conversion description follows it.
                If G_Postavke_DB.CONVERSION_SHOW_INFO = True Then

                    WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, "Ukupno " & G_Postavke_DB.CONVERSION_VALUTA & ":", DoubleToString(SUM_NEPOPUSTENI_iznos_ALL_ROWS / G_Postavke_DB.CONVERSION_FIX_VALUE))
                    WIN_DRIVER_PRINT_NORMAL(e, "") : WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, G_Postavke_DB.CONVERSION_FIX_DESCRIPTION)

                End If

                WIN_DRIVER_PRINT_NORMAL_ENTER(e)

                If OBJ.DESCRIPTION <> "" Then
                    WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "NAPOMENA: " & OBJ.DESCRIPTION)
                End If

                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)

            End If

            ' This notice, and the optional footer line below it, are printed in every case,
            ' including an order with no rows.
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "OVO NIJE FISKALIZIRANI RAČUN!")

            If G_Postavke_DB.SET_SHOW_FOOTER_IK = True Then
                WIN_DRIVER_PRINT_NORMAL_Centered(e, "www.pos-vendor.example")
            End If

        Catch ex As Exception
            ' Any exception while drawing closes the print interface and is rethrown, so the
            ' caller sees the error.
            PRINT_INTERFACE_CLOSE()
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Wholesale variant. Each line shows the undiscounted amount count × SOA_PRICE, plus a
    ''' discount line when SOA_DISCOUNT isn't zero. The totals then list the net sum after
    ''' discounts, the return fee if there is one, the order's stored PDV, and the sum of those.
    ''' When in_OBJ is Nothing the method returns at once and prints nothing.
    ''' </summary>
    Sub WIN_PRINT__ISPIS_SO_NALOG_VP(e As PrintPageEventArgs, in_OBJ As FIN_SellerOrder)

        Dim OBJ As FIN_SellerOrder

        Try

            OBJ = in_OBJ
            If OBJ Is Nothing Then
                Exit Sub
            End If

            If varConfig_FISKALIZACIJA Is Nothing Then
                Init_Config_Fiskalizacija()
            End If

            ' Here the body is drawn only if WIN_PRINT_HEADER returns True. On False the method
            ' returns, leaving only what the header drew.
            If WIN_PRINT_HEADER(e) = False Then Exit Sub

            WIN_DRIVER_PRINT_BOLD_2_Centered(e, "PRODAJNI NALOG")
            WIN_DRIVER_PRINT_BOLD_2_Centered(e, OBJ.SO_LABELA)

            If OBJ.COMPANY_ID > 0 Then

                Dim COMP As New BASE_Company(OBJ.COMPANY_ID, "")

                WIN_DRIVER_PRINT_NORMAL(e, "PARTNER: ")
                WIN_DRIVER_PRINT_NORMAL(e, CreateCompanyDetailPrint(False, COMP, Nothing, False))
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)

            End If

            If OBJ.CONTACT_NAME <> "" Then
                WIN_DRIVER_PRINT_NORMAL(e, OBJ.CONTACT_NAME)
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            End If

            WIN_DRIVER_PRINT_NORMAL(e, "DATUM: " & DateToString(OBJ.DATE_DOCUMENT, False))
            WIN_DRIVER_PRINT_NORMAL_ENTER(e)

            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

            ' An order without rows skips the whole price section, totals and PDV included.
            If OBJ.dtArticals.Rows.Count <> 0 Then

                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL = True Then

                    WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                    If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                        WIN_DRIVER_PRINT_NORMAL(e, SetControlStatic("ŠIFRA-NAZIV ARTIKLA-MJERA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA_JM", False))
                    Else
                        WIN_DRIVER_PRINT_NORMAL(e, SetControlStatic("NAZIV ARTIKLA-MJERA", "POS_PRINT_NAZIV_ARTIKLA_JM", False))
                    End If

                    WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e, SetControlStatic("VP CIJENA", "POS_PRINT_CIJENA_VP", False),
                                                SetControlStatic("KOL", "POS_PRINT_KOL", False), SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))

                    WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                Else

                    WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                    If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                        WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, SetControlStatic("ŠIFRA-NAZIV ARTIKLA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA", False),
                                                SetControlStatic("VP CIJENA", "POS_PRINT_CIJENA_VP", False), SetControlStatic("KOL", "POS_PRINT_KOL", False), SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                    Else
                        WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, SetControlStatic("NAZIV ARTIKLA", "POS_PRINT_NAZIV_ARTIKLA", False),
                                                SetControlStatic("VP CIJENA", "POS_PRINT_CIJENA_VP", False), SetControlStatic("KOL", "POS_PRINT_KOL", False), SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                    End If

                    WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                End If

                Dim I As Integer
                Dim ART_SIFRA As String
                Dim ART_OPIS As String

                Dim COUNT As Double
                Dim PRICE As Double
                Dim UKUPNO_PRICE As Double
                Dim PRICE_WITH_DISCOUNT As Double
                Dim DISCOUNT As Double

                Dim NEPOPUSTENI_IZNOS As Double
                Dim POPUST_iznos As Double
                Dim POVRATNA_NAKNADA As Double
                Dim ART_JM As String

                Dim SUM_POVRATNA_NAKNADA As Double = 0
                Dim SUM_POPUSTI As Double = 0

                For I = 0 To OBJ.dtArticals.Rows.Count - 1

                    ART_SIFRA = mod_Global.GetStringValue(OBJ.dtArticals.Rows(I), "ART_SIFRA")
                    ART_OPIS = mod_Global.GetStringValue(OBJ.dtArticals.Rows(I), "SOA_ART_OPIS")
                    ' PRICE_WITH_DISCOUNT holds SOA_PRICE as stored, which is the price before the
                    ' row's percentage discount. This is the price shown in the price column.
                    PRICE_WITH_DISCOUNT = mod_Global.GetStringValue(OBJ.dtArticals.Rows(I), "SOA_PRICE")
                    COUNT = mod_Global.GetStringValue(OBJ.dtArticals.Rows(I), "SOA_COUNT")
                    ' UKUPNO_PRICE is the net line total count × SOA_PRICE × (1 −
                    ' SOA_DISCOUNT/100), left unrounded. Example: count 2, SOA_PRICE 50 and
                    ' SOA_DISCOUNT 10 give 2 × 50 × 0.9 = 90. PRICE is the matching discounted
                    ' unit price.
                    UKUPNO_PRICE = COUNT * PRICE_WITH_DISCOUNT * (1 - GetValue(OBJ.dtArticals.Rows(I), "SOA_DISCOUNT") / 100)
                    PRICE = PRICE_WITH_DISCOUNT * (1 - mod_Global.GetStringValue(OBJ.dtArticals.Rows(I), "SOA_DISCOUNT") / 100)
                    DISCOUNT = -mod_Global.GetStringValue(OBJ.dtArticals.Rows(I), "SOA_DISCOUNT")

                    ' The printed amount is count × SOA_PRICE rounded to cents, and the discount
                    ' amount is the net total minus that amount, rounded. In the example this
                    ' gives 100.00, and 90 − 100.00 = −10.00.
                    NEPOPUSTENI_IZNOS = Math.Round(COUNT * PRICE_WITH_DISCOUNT, 2)
                    POPUST_iznos = Math.Round(UKUPNO_PRICE - NEPOPUSTENI_IZNOS, 2)

                    POVRATNA_NAKNADA = mod_Global.GetStringValue(OBJ.dtArticals.Rows(I), "ART_POVRATNA_NAKNADA")
                    ART_JM = mod_Global.GetStringValue(OBJ.dtArticals.Rows(I), "SOA_MJERA")

                    ' The return fee is per unit, so it is multiplied by the quantity: a fee of
                    ' 0.10 with count 2 adds 0.20.
                    SUM_POVRATNA_NAKNADA = SUM_POVRATNA_NAKNADA + (POVRATNA_NAKNADA * COUNT)

                    ' SUM_POPUSTI collects the unrounded net line totals, so cent fractions from
                    ' the percentage are kept until formatting rounds the total to two decimals.
                    SUM_POPUSTI = SUM_POPUSTI + UKUPNO_PRICE

                    ' The same flag as in the column header above, so each row's shape matches its
                    ' caption.
                    If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL = True Then

                        If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, ART_SIFRA & "-" & ART_OPIS & "-" & ART_JM)
                        Else
                            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, ART_OPIS & "-" & ART_JM)
                        End If

                        WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e, PRICE_WITH_DISCOUNT.ToString("####,##0.00"),
                                                    COUNT.ToString("####,##0.00#"), NEPOPUSTENI_IZNOS.ToString("####,##0.00"))

                        If DISCOUNT <> 0 Then
                            WIN_DRIVER_PRINT_NORMAL(e, ART_OPIS)
                            WIN_DRIVER_PRINT_NORMAL_RightAlign(e, "POPUST (" & DISCOUNT.ToString("####,##0.##") & "%)  " & POPUST_iznos.ToString("####,##0.00"))
                        End If

                    Else

                        If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                            WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, ART_SIFRA & "-" & ART_OPIS,
                                                    PRICE_WITH_DISCOUNT.ToString("####,##0.00"), COUNT.ToString("####,##0.00#"), NEPOPUSTENI_IZNOS.ToString("####,##0.00"))
                        Else
                            WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, ART_OPIS, PRICE_WITH_DISCOUNT.ToString("####,##0.00"),
                                                    COUNT.ToString("####,##0.00#"), NEPOPUSTENI_IZNOS.ToString("####,##0.00"))
                        End If

                        If DISCOUNT <> 0 Then
                            WIN_DRIVER_PRINT_NORMAL_3_COLUMNS(e, ART_OPIS, SetControlStatic("POPUST", "POS_PRINT_POPUST", False), POPUST_iznos.ToString("####,##0.00"))
                        End If

                    End If

                Next

                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                ' Totals section: the net sum, then the return fee only when it is nonzero, then
                ' the tax taken directly from OBJ.PDV instead of being worked out from the rows.
                WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, str_PRINT_UKUPNO_VP, SUM_POPUSTI.ToString("####,##0.00"))

                If Not SUM_POVRATNA_NAKNADA = 0 Then
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, SetControlStatic("Povratna naknada:", "POS_PRINT_POVRATNA_NAKNADA", False), SUM_POVRATNA_NAKNADA.ToString("####,##0.00"))
                End If

                '' + PDV
                WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, str_PRINT_UKUPNO_POREZ, OBJ.PDV.ToString("####,##0.00"))

                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                ' The bold grand total is net sum + return fee + PDV. With the example row, no fee
                ' and a PDV of 22.50, it prints 112.50.
                WIN_DRIVER_PRINT_BOLD_2_LeftAndRight_Smart(e, SetControlStatic("Ukupno", "POS_PRINT_UKUPNO", False) & " " & mod_Global.G_Postavke_DB.VALUTA & ":", (SUM_POPUSTI + SUM_POVRATNA_NAKNADA + OBJ.PDV).ToString("####,##0.00"))

                If mod_Global.G_Postavke_DB.CONVERSION_SHOW_INFO = True Then
                    ' The converted total divides that same three-part sum by
                    ' CONVERSION_FIX_VALUE, so it always agrees with the bold total above.
                    WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, "Ukupno " & mod_Global.G_Postavke_DB.CONVERSION_VALUTA & ":", mod_Global.DoubleToString((SUM_POPUSTI + SUM_POVRATNA_NAKNADA + OBJ.PDV) / mod_Global.G_Postavke_DB.CONVERSION_FIX_VALUE))
                    WIN_DRIVER_PRINT_NORMAL(e, "") : WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, mod_Global.G_Postavke_DB.CONVERSION_FIX_DESCRIPTION)
                End If


                WIN_DRIVER_PRINT_NORMAL_ENTER(e)

                If OBJ.DESCRIPTION <> "" Then
                    WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "NAPOMENA: " & OBJ.DESCRIPTION)
                End If

                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)

            End If

            ' Printed whether or not the order has rows, and followed by the footer line when
            ' SET_SHOW_FOOTER_IK is set.
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "OVO NIJE FISKALIZIRANI RAČUN!")

            If G_Postavke_DB.SET_SHOW_FOOTER_IK = True Then
                WIN_DRIVER_PRINT_NORMAL_Centered(e, "www.pos-vendor.example")
            End If

        Catch ex As Exception
            ' Any exception while drawing closes the print interface and is rethrown, so the
            ' caller sees the error.
            PRINT_INTERFACE_CLOSE()
            Throw
        End Try

    End Sub

End Class
