' Lays out three receipt documents on a PrintPageEventArgs page: a bus departure coupon for a
' bill, a purchase block for a document, and a wholesale offer. Each method first calls
' WIN_PRINT_HEADER and stops if it returns False, then builds the page by calling the
' WIN_DRIVER_PRINT_* helpers in the order the lines should appear. Settings in G_Postavke_DB
' decide whether item codes are shown, how many quantity decimals appear, whether a
' converted-currency total is added, and whether a footer is printed. The two document methods
' load the fiscalisation config if it is not yet set, and on any exception they close the print
' interface and rethrow.
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports DRATATO
Partial Public Class cls_prt_pos_printer


#Region "MP ISPISI PLUGIN"

    ''' <summary>
    ''' Prints the bus departure coupon for a bill: title, optional ID-card line, bill number and
    ''' date, the item table, totals reduced by any advance payments, an optional converted total,
    ''' the note, and the instruction to hand the coupon to the driver.
    ''' </summary>
    Public Sub WIN_PRINT__ISPIS_KUPON_BUS(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal InObj As FIN_Bill)

        ' When the header cannot be printed, nothing else is printed on this page.
        If Not (WIN_PRINT_HEADER(e)) Then
            Exit Sub
        End If
        WIN_DRIVER_PRINT_NORMAL_ENTER(e)
        WIN_DRIVER_PRINT_NORMAL_ENTER(e)

        WIN_DRIVER_PRINT_BOLD_1_Centered(e, "KUPON ZA POLAZAK")
        WIN_DRIVER_PRINT_NORMAL_ENTER(e)
        WIN_DRIVER_PRINT_NORMAL_ENTER(e)


        ' The ID-card line appears only for a non-empty identification, but the blank line after
        ' it is always printed.
        If Not (InObj.MEM_IDENTIFICATION = "") Then
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, DRATATO.mod_Language.SetControlStatic("Iskaznica:", "POS_PRINT_ISKAZNICA", False) & " " & InObj.MEM_IDENTIFICATION)
        End If
        WIN_DRIVER_PRINT_NORMAL_ENTER(e)


        Dim str_BILL_VRSTA_ISPIS As String = ""
        If G_Postavke_DB.FIN_BILL_PRINT_BILL_TYPE = True Then
            str_BILL_VRSTA_ISPIS = G_Postavke_DB.BILL_VRSTA_ISPIS
        End If
        ' The document date is written as day.month.year with a trailing dot, after the bill
        ' number and a slash.
        WIN_DRIVER_PRINT_NORMAL(e, DRATATO.mod_Language.SetControlStatic("Račun:", "POS_PRINT_RACUN", False) & " " & InObj.BROJRACUNA & " / " & InObj.DATE_DOCUMENT.ToString("dd.MM.yyyy."))
        WIN_DRIVER_PRINT_NORMAL_ENTER(e)

        WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
        ' This header must match the per-item line chosen at the same setting inside the loop,
        ' with or without the item code.
        If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
            WIN_DRIVER_PRINT_NORMAL(e, DRATATO.mod_Language.SetControlStatic("ŠIFRA-NAZIV ARTIKLA-MJERA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA_JM", False))
        Else
            WIN_DRIVER_PRINT_NORMAL(e, DRATATO.mod_Language.SetControlStatic("NAZIV ARTIKLA-MJERA", "POS_PRINT_NAZIV_ARTIKLA_JM", False))
        End If
        ' The column captions are localized through SetControlStatic, which falls back to the
        ' given Croatian text.
        WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e, DRATATO.mod_Language.SetControlStatic("CIJENA", "POS_PRINT_CIJENA", False), DRATATO.mod_Language.SetControlStatic("KOL", "POS_PRINT_KOL", False), DRATATO.mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
        WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)


        Dim naziv_articla As String
        Dim sifra_artikla As String
        Dim mpc As Double
        Dim mjera As String
        Dim Kolicina As Double
        Dim Popust As Double
        Dim StanardUkupno As Double
        Dim rabat As Double
        Dim ukupnoSaRabatom As Double
        Dim TotalRabat As Double = 0
        Dim ukupnoBezRabata As Double
        Dim total As Double
        Dim br_artika As Integer
        Dim i_artikal As Integer
        Dim str_format_count As String

        ' With no rows the loop does not run, and total stays 0.
        br_artika = InObj.dtArticals.Rows.Count
        total = 0
        ' Quantities get two decimals, plus an optional third when FIN_COUNT_THREE_DEC_PLACES is
        ' set. For example, 1.234 prints as 1.23 by default and as 1.234 with the setting, while
        ' 1.5 prints as 1.50 either way. Group and decimal separators follow the current culture.
        str_format_count = "####,##0.00"
        If G_Postavke_DB.FIN_COUNT_THREE_DEC_PLACES = True Then
            str_format_count = "####,##0.00#"
        End If

        For i_artikal = 0 To br_artika - 1
            sifra_artikla = mod_Global.GetStringValue(InObj.dtArticals.Rows(i_artikal), "ART_SIFRA")
            naziv_articla = mod_Global.GetStringValue(InObj.dtArticals.Rows(i_artikal), "BA_ART_OPIS")
            mpc = mod_Global.GetStringValue(InObj.dtArticals.Rows(i_artikal), "BA_MPC")
            Kolicina = mod_Global.GetStringValue(InObj.dtArticals.Rows(i_artikal), "BA_COUNT")
            StanardUkupno = mod_Global.GetStringValue(InObj.dtArticals.Rows(i_artikal), "BA_TOTAL")
            ukupnoSaRabatom = mod_Global.GetStringValue(InObj.dtArticals.Rows(i_artikal), "BA_MPC_WITH_DISCOUNT")
            Popust = mod_Global.GetStringValue(InObj.dtArticals.Rows(i_artikal), "BA_DISCOUNT")
            ' The amount column shows quantity times unit price before any discount. rabat is the
            ' stored line total minus that figure, so it is negative for a discount. For example,
            ' 2 × 10.00 = 20.00 is printed, and a BA_TOTAL of 18.00 gives a rabat of -2.00.
            ukupnoBezRabata = Kolicina * mpc
            rabat = StanardUkupno - ukupnoBezRabata
            mjera = mod_Global.GetStringValue(InObj.dtArticals.Rows(i_artikal), "BA_MJERA")
            ' The running total adds the stored line totals (BA_TOTAL), not the undiscounted
            ' amounts printed in the table, so the grand total already includes discounts.
            total += StanardUkupno

            If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, sifra_artikla & "-" & naziv_articla & "-" & mjera)
            Else
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, naziv_articla & "-" & mjera)
            End If

            WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e, mpc.ToString("####,##0.00"), Kolicina.ToString(str_format_count), ukupnoBezRabata.ToString("####,##0.00"))
            ' A discount line is printed only for a non-zero BA_DISCOUNT. The percentage shows up
            ' to two optional decimals, so 10 prints as 10 and 12.5 prints as 12.5.
            If Not Popust = 0 Then
                WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, DRATATO.mod_Language.SetControlStatic(" POPUST", "POS_PRINT_POPUST", False) & "  (" & Popust.ToString("####,##0.##") & "%)  ", rabat.ToString("####,##0.00"))
                TotalRabat += rabat
            End If
        Next

        WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
        ' Both branches print items plus PP_IZNOS; for example, 100.00 + 5.00 gives 105.00. With
        ' advances present this is only a subtotal, and the payable total and its conversion
        ' follow the advance lines. Without advances it is the final total, with its conversion
        ' printed here.
        If Not (InObj.dtAVANSI Is Nothing) AndAlso InObj.dtAVANSI.Rows.Count > 0 Then
            WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, DRATATO.mod_Language.SetControlStatic("Stavke + PDV:", "POS_PRINT_STAVKE_I_PDV", False), (total + InObj.PP_IZNOS).ToString("#,##0.00"))
        Else
            WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, DRATATO.mod_Language.SetControlStatic("Ukupno", "POS_PRINT_UKUPNO", False) & " " & G_Postavke_DB.VALUTA & ":", (total + InObj.PP_IZNOS).ToString("#,##0.00"))

            If G_Postavke_DB.CONVERSION_SHOW_INFO Then
                ' The converted amount is the total divided by CONVERSION_FIX_VALUE. For example,
                ' 105.00 with a fix value of 7.5 gives 14.00.
                WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, DRATATO.mod_Language.SetControlStatic("Ukupno", "POS_PRINT_UKUPNO", False) & " " & G_Postavke_DB.CONVERSION_VALUTA & ":", DoubleToString((total + InObj.PP_IZNOS) / G_Postavke_DB.CONVERSION_FIX_VALUE))
                WIN_DRIVER_PRINT_NORMAL(e, "")
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, G_Postavke_DB.CONVERSION_FIX_DESCRIPTION)
            End If
        End If

        ' br_artika is reused as the advance-row count and stays 0 when dtAVANSI is Nothing, which
        ' skips the whole advance block.
        br_artika = 0
        If Not (InObj.dtAVANSI Is Nothing) Then
            br_artika = InObj.dtAVANSI.Rows.Count
        End If

        Dim str_Avans_LABEL As String
        Dim dbl_Avans_PDV As Double
        Dim dbl_Avans_TOTAL As Double
        Dim dbl_Avans_TAX_VALUE As Double
        Dim dbl_Total_AVANS As Double

        If br_artika > 0 Then

            For i_artikal = 0 To br_artika - 1

                str_Avans_LABEL = mod_Global.GetValue(InObj.dtAVANSI.Rows(i_artikal), "AVANS_LABEL")
                dbl_Avans_TOTAL = mod_Global.GetValue(InObj.dtAVANSI.Rows(i_artikal), "BAV_PRICE")
                dbl_Avans_PDV = mod_Global.GetValue(InObj.dtAVANSI.Rows(i_artikal), "BAV_PDV")
                dbl_Avans_TAX_VALUE = mod_Global.GetValue(InObj.dtAVANSI.Rows(i_artikal), "TAX_VALUE")
                ' Each advance prints its label, its base (price minus VAT) and its VAT with the
                ' rate. For example, BAV_PRICE 125.00 and BAV_PDV 25.00 at 25% give a base of
                ' 100.00.
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "Uplaćen predujam po računu: " & str_Avans_LABEL & vbNewLine & _
                                             "Osnovica iz predujma: " & mod_Global.DoubleToString(dbl_Avans_TOTAL - dbl_Avans_PDV) & vbNewLine & _
                                             "PDV (" & Format(dbl_Avans_TAX_VALUE, "#,##0.00") & "%) iz predujma: " & mod_Global.DoubleToString(dbl_Avans_PDV))

                ' The advance is printed as a negative amount to show the deduction, and its
                ' positive value is added to dbl_Total_AVANS. That Double starts at 0 by default.
                WIN_DRIVER_PRINT_BOLD_2_RIGHT(e, mod_Global.DoubleToString(-1 * dbl_Avans_TOTAL))
                dbl_Total_AVANS += dbl_Avans_TOTAL

            Next i_artikal
            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
            ' The payable total is items plus PP_IZNOS minus all advances. For example, 200.00 + 0
            ' − 125.00 gives 75.00.
            WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, "Ukupno " & G_Postavke_DB.VALUTA & ":", mod_Global.DoubleToString(total + InObj.PP_IZNOS - dbl_Total_AVANS))


            If G_Postavke_DB.CONVERSION_SHOW_INFO Then
                WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, DRATATO.mod_Language.SetControlStatic("Ukupno", "POS_PRINT_UKUPNO", False) & " " & G_Postavke_DB.CONVERSION_VALUTA & ":", DoubleToString((total + InObj.PP_IZNOS - dbl_Total_AVANS) / G_Postavke_DB.CONVERSION_FIX_VALUE))
                WIN_DRIVER_PRINT_NORMAL(e, "")
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, G_Postavke_DB.CONVERSION_FIX_DESCRIPTION)
            End If

            WIN_DRIVER_PRINT_NORMAL_Centered(e, " ")
        End If

        ' This centered blank line is printed whether or not there were advances, so the note
        ' always starts after a gap.
        WIN_DRIVER_PRINT_NORMAL_Centered(e, " ")
        If Not (InObj.DESCRIPTION = "") Then
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, DRATATO.mod_Language.SetControlStatic("Napomena:", "POS_PRINT_NAPOMENA", False) & " " & InObj.DESCRIPTION)
        End If
        ' The blank end lines before and after the driver instruction set it apart at the bottom
        ' of the coupon.
        WIN_DRIVER_PRINT_NORMAL_END_LINES(e)
        WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "Ovaj kupon dužni ste predati vozaču!")
        WIN_DRIVER_PRINT_NORMAL_END_LINES(e)
        WIN_DRIVER_PRINT_NORMAL_END_LINES(e)

    End Sub

#End Region

#Region "ISPISI"

    ''' <summary>
    ''' Prints a purchase block for the RM_Document held by the report: title, partner document and
    ''' header label, seller lines, date, optional sales order, the item table with total and seller
    ''' signature area, then the non-fiscal notice and an optional footer.
    ''' </summary>
    Public Sub WIN_PRINT__ISPIS_OTKUPNI_BLOK(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal in_OBJ As FIN_REPORT)
        ' Any exception closes the print interface and is then passed on to the caller.
        Try

            Dim InObj As RM_Document = in_OBJ.RM_DOKUMENT
            ' Without an attached document the method returns before printing anything, including
            ' the header.
            If InObj Is Nothing Then
                Exit Sub
            End If

            ' The fiscalisation config is loaded here if it has not been loaded yet.
            If varConfig_FISKALIZACIJA Is Nothing Then
                mod_CONFIG.Init_Config_Fiskalizacija()
            End If

            If Not (WIN_PRINT_HEADER(e)) Then
                Exit Sub
            End If

            WIN_DRIVER_PRINT_BOLD_2_Centered(e, "OTKUPNI BLOK")
            WIN_DRIVER_PRINT_BOLD_2_Centered(e, InObj.PARTNER_DOCUMENT_NAZIV & "  /  " & InObj.DOC_ZAGLAVLJE_LABEL)

            WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            ' Both the company name and the contact name can be printed, each with the seller
            ' label, when both are present.
            If InObj.COMPANY_ID > 0 Then
                WIN_DRIVER_PRINT_NORMAL(e, "Prodavatelj: " & InObj.COMPANY_NAME)
            End If
            If Not (InObj.CONTACT_NAME = "") Then
                WIN_DRIVER_PRINT_NORMAL(e, "Prodavatelj: " & InObj.CONTACT_NAME)
            End If
            WIN_DRIVER_PRINT_NORMAL(e, "DATUM: " & Mod_Main.DateToString(InObj.DATE_DOCUMENT, False))

            If InObj.SO_ID > 0 Then
                WIN_DRIVER_PRINT_NORMAL(e, "PRODAJNI NALOG: " & InObj.SO_LABEL)
            End If
            WIN_DRIVER_PRINT_NORMAL_ENTER(e)

            ' With no item rows, the table, totals, statement and signature area are all skipped,
            ' and only the notice and footer print.
            If InObj.dtStavke.Rows.Count = 0 Then
            Else

                Dim str_ART_NAZIV As String
                Dim str_ART_SIFRA As String
                Dim db_price_total As Double
                Dim db_COUNT As Double
                Dim db_price As Double

                Dim db_total_artikli As Double = 0
                Dim i_item_id As Integer
                Dim count_Artikli As Integer

                count_Artikli = InObj.dtStavke.Rows.Count

                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                    WIN_DRIVER_PRINT_NORMAL(e, DRATATO.mod_Language.SetControlStatic("ŠIFRA-NAZIV ARTIKLA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA", False))
                Else
                    WIN_DRIVER_PRINT_NORMAL(e, DRATATO.mod_Language.SetControlStatic("NAZIV ARTIKLA", "POS_PRINT_NAZIV_ARTIKLA", False))
                End If
                WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e, "Cijena", "Količina", "Iznos")

                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                For i_item_id = 0 To count_Artikli - 1
                    str_ART_NAZIV = mod_Global.GetValue(InObj.dtStavke.Rows(i_item_id), "ART_NAZIV")
                    str_ART_SIFRA = mod_Global.GetValue(InObj.dtStavke.Rows(i_item_id), "ART_SIFRA")
                    ' Quantity, unit price and line total come from the row. The document total
                    ' adds the stored line totals, not price times quantity.
                    db_COUNT = mod_Global.GetValue(InObj.dtStavke.Rows(i_item_id), "SDS_COUNT")
                    db_price = mod_Global.GetValue(InObj.dtStavke.Rows(i_item_id), "SDS_PRICE_JED_TOTAL")
                    db_price_total = mod_Global.GetValue(InObj.dtStavke.Rows(i_item_id), "SDS_PRICE_STAVKA_TOTAL")

                    db_total_artikli += db_price_total
                    If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                        WIN_DRIVER_PRINT_NORMAL(e, str_ART_SIFRA & " - " & str_ART_NAZIV)
                    Else
                        WIN_DRIVER_PRINT_NORMAL(e, str_ART_NAZIV)
                    End If
                    ' Here the quantity always uses two decimals, whatever
                    ' FIN_COUNT_THREE_DEC_PLACES is set to.
                    WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e, db_price.ToString("####,##0.00"), db_COUNT.ToString("####,##0.00"), db_price_total.ToString("####,##0.00"))
                Next

                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, "Iznos " & G_Postavke_DB.VALUTA & " :", db_total_artikli.ToString("####,##0.00"))
                If G_Postavke_DB.CONVERSION_SHOW_INFO Then
                    ' The converted amount is the item total divided by CONVERSION_FIX_VALUE,
                    ' followed by a blank line and the configured explanation text.
                    WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, DRATATO.mod_Language.SetControlStatic("Iznos", "POS_PRINT_UKUPNO", False) & " " & G_Postavke_DB.CONVERSION_VALUTA & ":", DoubleToString(db_total_artikli / G_Postavke_DB.CONVERSION_FIX_VALUE))
                    WIN_DRIVER_PRINT_NORMAL(e, "")
                    WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, G_Postavke_DB.CONVERSION_FIX_DESCRIPTION)
                End If

                WIN_DRIVER_PRINT_NORMAL_ENTER(e)

                If Not (InObj.DESCRIPTION = "") Then
                    WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "NAPOMENA: " & InObj.DESCRIPTION)
                End If
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                ' The seller statement from the settings is followed by the signature label and
                ' three blank lines, which leave space to sign.
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, G_Postavke_DB.RM_OB_IZJAVA_PRODAVATELJA)
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                WIN_DRIVER_PRINT_NORMAL(e, "Potpis prodavatelja: ")

                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)

            End If


            ' The notice is printed even when the document has no items.
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "OVO NIJE FISKALIZIRANI RAČUN!")

            If G_Postavke_DB.SET_SHOW_FOOTER_IK = True Then
                WIN_DRIVER_PRINT_NORMAL_Centered(e, "www.pos-software.example")
            End If

        Catch ex As Exception
            ' The bare Throw rethrows the same exception with its original stack trace after the
            ' interface is closed.
            PRINT_INTERFACE_CLOSE()
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Prints a wholesale offer from the report's FIN_Offer: label, partner details, contact,
    ''' document and validity dates, the item table in a one-line or two-line layout, the summary
    ''' totals, the notes, then the non-fiscal notice and an optional footer.
    ''' </summary>
    Public Sub WIN_PRINT__ISPIS_PONUDA_VP(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal in_OBJ As FIN_REPORT)

        ' Any exception closes the print interface and is then passed on to the caller.
        Try
            Dim InObj As FIN_Offer = in_OBJ.OFFER
            If InObj Is Nothing Then
                Exit Sub
            End If

            If varConfig_FISKALIZACIJA Is Nothing Then
                mod_CONFIG.Init_Config_Fiskalizacija()
            End If

            If Not (WIN_PRINT_HEADER(e)) Then
                Exit Sub
            End If
            WIN_DRIVER_PRINT_BOLD_2_Centered(e, "PONUDA " & InObj.OFFER_LABEL)

            If InObj.COMPANY_ID > 0 Then
                ' The partner block is the text built by CreateCompanyDetailPrint from a
                ' BASE_Company created with the offer's COMPANY_ID.
                Dim c_Company As New BASE_Company(InObj.COMPANY_ID, "")
                WIN_DRIVER_PRINT_NORMAL(e, "PARTNER: ")
                WIN_DRIVER_PRINT_NORMAL(e, mod_Functions.CreateCompanyDetailPrint(False, c_Company, Nothing, False))
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            End If

            If Not (InObj.CONTACT_NAME = "") Then
                WIN_DRIVER_PRINT_NORMAL(e, InObj.CONTACT_NAME)
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            End If

            WIN_DRIVER_PRINT_NORMAL(e, "DATUM: " & Mod_Main.DateToString(InObj.DATE_DOCUMENT, False))
            WIN_DRIVER_PRINT_NORMAL(e, "DATUM VALJANOSTI: " & Mod_Main.DateToString(InObj.DATE_VALID, False))
            WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)


            ' With no offer items, the table, totals and descriptions are skipped, and only the
            ' notice and footer follow.
            If InObj.dtArticals.Rows.Count = 0 Then
            Else
                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                ' MP_POS_PRINT_TWO_LINES_BILL chooses the layout. Two-line mode prints the name on
                ' its own line above three right-aligned columns. Otherwise name, price, quantity
                ' and amount share one four-column line. The loop checks the same flag, so its
                ' rows match this header.
                If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL = True Then
                    WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                    If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                        WIN_DRIVER_PRINT_NORMAL(e, DRATATO.mod_Language.SetControlStatic("ŠIFRA-NAZIV ARTIKLA-MJERA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA_JM", False))
                    Else
                        WIN_DRIVER_PRINT_NORMAL(e, DRATATO.mod_Language.SetControlStatic("NAZIV ARTIKLA-MJERA", "POS_PRINT_NAZIV_ARTIKLA_JM", False))
                    End If
                    WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e, DRATATO.mod_Language.SetControlStatic("VP CIJENA", "POS_PRINT_CIJENA_VP", False), DRATATO.mod_Language.SetControlStatic("KOL", "POS_PRINT_KOL", False), DRATATO.mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                    WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                Else
                    WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                    If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                        WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, DRATATO.mod_Language.SetControlStatic("ŠIFRA-NAZIV ARTIKLA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA", False), DRATATO.mod_Language.SetControlStatic("VP CIJENA", "POS_PRINT_CIJENA_VP", False), DRATATO.mod_Language.SetControlStatic("KOL", "POS_PRINT_KOL", False), DRATATO.mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                    Else
                        WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, DRATATO.mod_Language.SetControlStatic("NAZIV ARTIKLA", "POS_PRINT_NAZIV_ARTIKLA", False), DRATATO.mod_Language.SetControlStatic("VP CIJENA", "POS_PRINT_CIJENA_VP", False), DRATATO.mod_Language.SetControlStatic("KOL", "POS_PRINT_KOL", False), DRATATO.mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                    End If
                    WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                End If
                Dim naziv_articla As String
                Dim sifra_artikla As String
                Dim mpc As Double
                Dim mjera As String
                Dim Kolicina As Double
                Dim Popust As Double
                Dim rabat As Double
                Dim StanardUkupno As Double
                Dim ukupnoSaRabatom As Double
                Dim TotalNaknada As Double
                Dim TotalRabat As Double
                Dim total As Double
                Dim TotalPovratnaNaknada As Double = 0
                Dim br_artika As Integer
                Dim i_artikal As Integer


                br_artika = InObj.dtArticals.Rows.Count

                total = 0
                For i_artikal = 0 To br_artika - 1
                    sifra_artikla = mod_Global.GetStringValue(InObj.dtArticals.Rows(i_artikal), "ART_SIFRA")
                    naziv_articla = mod_Global.GetStringValue(InObj.dtArticals.Rows(i_artikal), "OA_ART_OPIS")
                    mpc = mod_Global.GetStringValue(InObj.dtArticals.Rows(i_artikal), "OA_PRICE")
                    Kolicina = mod_Global.GetStringValue(InObj.dtArticals.Rows(i_artikal), "OA_COUNT")
                    ' For each item, the discounted amount is quantity × price × (1 −
                    ' discount/100). rabat holds the undiscounted amount rounded to cents and is
                    ' what the amount column prints. TotalRabat is the difference for this line
                    ' only, because it is reassigned on each row. For example, 3 × 10.00 at 20%
                    ' gives 24.00 and 30.00, so the difference is -6.00. Popust holds the negated
                    ' percentage, so it prints as -20.
                    ukupnoSaRabatom = Kolicina * mpc * (1 - mod_Global.GetStringValue(InObj.dtArticals.Rows(i_artikal), "OA_DISCOUNT") / 100)
                    StanardUkupno = mpc * (1 - mod_Global.GetStringValue(InObj.dtArticals.Rows(i_artikal), "OA_DISCOUNT") / 100)
                    Popust = -1 * mod_Global.GetStringValue(InObj.dtArticals.Rows(i_artikal), "OA_DISCOUNT")
                    rabat = Math.Round(Kolicina * mpc, 2)
                    TotalRabat = Math.Round(ukupnoSaRabatom - rabat, 2)
                    ' OA_PN is a per-unit return fee, so the fee total adds quantity × OA_PN. For
                    ' example, 3 × 0.10 adds 0.30.
                    TotalNaknada = mod_Global.GetStringValue(InObj.dtArticals.Rows(i_artikal), "OA_PN")
                    mjera = mod_Global.GetStringValue(InObj.dtArticals.Rows(i_artikal), "OA_MJERA")
                    TotalPovratnaNaknada += TotalNaknada * Kolicina
                    ' The net total adds the unrounded discounted amounts, not the rounded
                    ' undiscounted figures printed per line.
                    total += ukupnoSaRabatom


                    If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL = True Then
                        If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, sifra_artikla & "-" & naziv_articla & "-" & mjera)
                        Else
                            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, naziv_articla & "-" & mjera)
                        End If

                        ' Quantity always allows an optional third decimal here, regardless of
                        ' FIN_COUNT_THREE_DEC_PLACES.
                        WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e, mpc.ToString("####,##0.00"), Kolicina.ToString("####,##0.00#"), rabat.ToString("####,##0.00"))

                        ' In two-line mode a discount repeats the item name, then prints the
                        ' percentage and this line's discount amount right-aligned.
                        If Not Popust = 0 Then
                            WIN_DRIVER_PRINT_NORMAL(e, naziv_articla)
                            WIN_DRIVER_PRINT_NORMAL_RightAlign(e, "POPUST (" & Popust.ToString("####,##0.##") & "%)  " & TotalRabat.ToString("####,##0.00"))
                        End If

                    Else
                        If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                            WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, sifra_artikla & "-" & naziv_articla, mpc.ToString("####,##0.00"), Kolicina.ToString("####,##0.00#"), rabat.ToString("####,##0.00"))
                        Else
                            WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, naziv_articla, mpc.ToString("####,##0.00"), Kolicina.ToString("####,##0.00#"), rabat.ToString("####,##0.00"))
                        End If

                        If Not Popust = 0 Then
                            ' In one-line mode the discount goes in three columns: name, the
                            ' localized discount label, and this line's discount amount.
                            WIN_DRIVER_PRINT_NORMAL_3_COLUMNS(e, naziv_articla, DRATATO.mod_Language.SetControlStatic("POPUST", "POS_PRINT_POPUST", False), TotalRabat.ToString("####,##0.00"))
                        End If

                    End If

                Next


                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                ' The summary lists the net total and then VAT from InObj.PDV. The return fee and
                ' PP_IZNOS lines appear only when they are non-zero.
                WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, mod_Language.str_PRINT_UKUPNO_VP, total.ToString("####,##0.00"))
                If Not TotalPovratnaNaknada = 0 Then
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, DRATATO.mod_Language.SetControlStatic("Povratna naknada:", "POS_PRINT_POVRATNA_NAKNADA", False), TotalPovratnaNaknada.ToString("####,##0.00"))
                End If
                If Not InObj.PP_IZNOS = 0 Then
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, mod_Language.str_PRINT_POSEB_POREZ, InObj.PP_IZNOS.ToString("####,##0.00"))
                End If
                WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, mod_Language.str_PRINT_UKUPNO_POREZ, InObj.PDV.ToString("####,##0.00"))

                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                ' The grand total comes from Get_TOTAL_MPC on the offer, not from the amounts
                ' added up in the loop above.
                Dim Total_MPC As Double = InObj.Get_TOTAL_MPC
                WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, DRATATO.mod_Language.SetControlStatic("Ukupno", "POS_PRINT_UKUPNO", False) & " " & G_Postavke_DB.VALUTA & ":", Total_MPC.ToString("####,##0.00"))
                If G_Postavke_DB.CONVERSION_SHOW_INFO Then
                    WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, DRATATO.mod_Language.SetControlStatic("Ukupno", "POS_PRINT_UKUPNO", False) & " " & G_Postavke_DB.CONVERSION_VALUTA & ":", DoubleToString(Total_MPC / G_Postavke_DB.CONVERSION_FIX_VALUE))
                    WIN_DRIVER_PRINT_NORMAL(e, "")
                    WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, G_Postavke_DB.CONVERSION_FIX_DESCRIPTION)
                End If

                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                If Not (InObj.DESCRIPTION = "") Then
                    WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "NAPOMENA: " & InObj.DESCRIPTION)
                End If
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                ' The standard offer text from the settings is added after an extra blank line,
                ' only when it is set.
                If Not (G_Postavke_DB.OFFER_DESCRIPTION = "") Then
                    WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                    WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, G_Postavke_DB.OFFER_DESCRIPTION)
                End If

                WIN_DRIVER_PRINT_NORMAL_ENTER(e)

            End If

            ' The notice is printed whether or not the offer had items.
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "OVO NIJE FISKALIZIRANI RAČUN!")

            If G_Postavke_DB.SET_SHOW_FOOTER_IK = True Then
                WIN_DRIVER_PRINT_NORMAL_Centered(e, "www.pos-software.example")
            End If

        Catch ex As Exception
            PRINT_INTERFACE_CLOSE()
            Throw
        End Try


    End Sub

#End Region

End Class
