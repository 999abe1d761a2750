' Prints non-fiscal slips on a receipt printer from a FIN_REPORT. ISPIS_PONUDA_MP prints the offer
' in OFFER, ISPIS_RACUNI_POPUSTI prints the rows of DV_IMPUT, and ISPIS_OTPREMNICA and
' ISPIS_OTKUPNI_BLOK print the RM_DOKUMENT. Every method runs the same sequence: open the print
' interface, reset, print the shared header through OLD_Print_HEADER, then write body lines with
' the PRINT_* helpers, each followed by an explicit ENTER, and finish with end lines, a cut and a
' close. Body rows are read column by column from a DataTable or DataView, with running totals
' kept in the loop and printed after it. Labels pass through SetControlStatic with a key and
' default text, and layout switches come from G_Postavke_DB and varConfig_FISKALIZACIJA. Any
' exception closes the interface and logs the method name with the exception instead of
' propagating.
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports System.Printing
Imports DRATATO

Partial Public Class cls_prt_pos_printer

    ''' <summary>
    ''' Prints the offer attached to InObj as a retail-price slip: optional customer and contact
    ''' block, offer label, date and creator, an item table in one of two layouts, the total plus
    ''' OFS.PP_IZNOS, notes, and the non-fiscal notice; returns without printing when the report has
    ''' no offer.
    ''' </summary>
    Public Sub ISPIS_PONUDA_MP(ByVal InObj As FIN_REPORT)

        Dim OFS As FIN_Offer
        OFS = Nothing

        Try
            OFS = InObj.OFFER
            ' A missing offer leaves before the interface is opened, so there is nothing to close
            ' at this point.
            If OFS Is Nothing Then Exit Sub
            PRINT_INTERFACE_OPEN()
            PRINT_NO_DELAY_RESET()

            ' When the header step reports failure the interface is closed before leaving; any new
            ' early exit after the open must do the same, because apart from the end of the method
            ' only the Catch closes it.
            If OLD_Print_HEADER() = False Then PRINT_INTERFACE_CLOSE() : Exit Sub

            PRINT_NO_DELAY_NORMAL_ENTER()

            ' The customer name block appears only for a linked company; the same test further
            ' down adds a blank line so the company case keeps a gap before the offer label.
            If OFS.COMPANY_ID > 0 Then
                PRINT_NO_DELAY_NORMAL_RightAlign(SetControlStatic("Kupac:", "POS_PRINT_KUPAC", False))
                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_RightAlign(OFS.COMPANY_NAME)
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            If G_Postavke_DB.FIN_ALLOW_PRINT_CONTACT_BILL Then
                If OFS.CONTACT_NAME <> "" Then

                    ' CONT is loaded from OFS.CONTACT_ID only when contact printing is enabled and
                    ' the offer has a contact name; the street, town and OIB printed below come
                    ' from that record, not from the offer.
                    Dim CONT As New BASE_Contact(OFS.CONTACT_ID)

                    PRINT_NO_DELAY_NORMAL_RightAlign(SetControlStatic("Osoba:", "POS_PRINT_OSOBA", False) & " " & OFS.CONTACT_NAME)
                    PRINT_NO_DELAY_NORMAL_ENTER()

                    ' The address is printed only for a contact without a linked company, since a
                    ' company offer already shows the company name above.
                    If CONT.Street <> "" And OFS.COMPANY_ID = 0 Then
                        PRINT_NO_DELAY_NORMAL_RightAlign(CONT.Street & ", " & CONT.Town)
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    End If

                    If CONT.OIB <> "" Then
                        PRINT_NO_DELAY_NORMAL_RightAlign(SetControlStatic("OIB:", "POS_PRINT_OIB", False) & " " & CONT.OIB)
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    End If

                End If
            End If

            If OFS.COMPANY_ID > 0 Then
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            PRINT_NO_DELAY_NORMAL("PONUDA: " & OFS.OFFER_LABEL)
            PRINT_NO_DELAY_NORMAL_ENTER()
            ' The date uses a fixed day.month.year. hour:minute:second pattern rather than the
            ' culture's default date format.
            PRINT_NO_DELAY_NORMAL(SetControlStatic("Nadnevak:", "POS_PRINT_DATUM", False) & " " & OFS.DATE_DOCUMENT.ToString("dd.MM.yyyy. HH:mm:ss"))
            PRINT_NO_DELAY_NORMAL_ENTER()

            PRINT_NO_DELAY_NORMAL("Kreirao: " & OFS.USER_CREATED)
            PRINT_NO_DELAY_NORMAL_ENTER()
            PRINT_NO_DELAY_NORMAL_ENTER()


            ' The header chosen here must match the row layout chosen inside the loop by the same
            ' flag: in two-line mode the name gets its own line and price, quantity and amount sit
            ' in three right-aligned columns beneath it; otherwise all four share one row.
            If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL = True Then
                PRINT_NO_DELAY_NORMAL_FULLLINE()
                PRINT_NO_DELAY_NORMAL_ENTER()
                ' SET_SIFRA_ISPIS_PON decides whether the item code is prefixed to the name, both
                ' in this header text and in every row.
                If G_Postavke_DB.SET_SIFRA_ISPIS_PON Then
                    PRINT_NO_DELAY_NORMAL(SetControlStatic("ŠIFRA-NAZIV ARTIKLA-MJERA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA_JM", False))
                Else
                    PRINT_NO_DELAY_NORMAL(SetControlStatic("NAZIV ARTIKLA-MJERA", "POS_PRINT_NAZIV_ARTIKLA_JM", False))
                End If
                PRINT_NO_DELAY_NORMAL_ENTER()

                PRINT_NO_DELAY_NORMAL_3_COLUMNS_RightAlign(SetControlStatic("MP CIJENA", "POS_PRINT_CIJENA_MP", False), SetControlStatic("KOL", "POS_PRINT_KOL", False), SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_FULLLINE()
                PRINT_NO_DELAY_NORMAL_ENTER()

            Else
                PRINT_NO_DELAY_NORMAL_FULLLINE()
                PRINT_NO_DELAY_NORMAL_ENTER()
                If G_Postavke_DB.SET_SIFRA_ISPIS_PON Then
                    PRINT_NO_DELAY_NORMAL_4_COLUMNS(SetControlStatic("ŠIFRA-NAZIV ARTIKLA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA", False), SetControlStatic("MP CIJENA", "POS_PRINT_CIJENA_MP", False), SetControlStatic("KOL", "POS_PRINT_KOL", False), SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                Else
                    PRINT_NO_DELAY_NORMAL_4_COLUMNS(SetControlStatic("NAZIV ARTIKLA", "POS_PRINT_NAZIV_ARTIKLA", False), SetControlStatic("MP CIJENA", "POS_PRINT_CIJENA_MP", False), SetControlStatic("KOL", "POS_PRINT_KOL", False), SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                End If
                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_FULLLINE()
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            Dim c, cnt As Integer
            Dim TMP_STR_NAZIV_A As String
            Dim TMP_STR_NAZIV_SIFRA As String
            Dim TMP_DOUBLE_CIJENA As Double
            Dim TMP_DOUBLE_KOLICINA As Double
            Dim TMP_DOUBLE_OSNOVICA As Double
            Dim TMP_DOUBLE_IZNOS_POPUSTA_BEZ_RBT As Double
            Dim TMP_DOUBLE_IZNOS_BEZ_POPUSTA As Double
            Dim TMP_DOUBLE_IZNOS_POPUSTA As Double
            Dim TMP_DOUBLE_IZNOS_RABATA As Double
            Dim TMP_DOUBLE_POREZ As Double
            Dim TMP_STR_MJERA As String

            ' Rows are read by column name from OFS.dtArticals; GetStringValue yields text that is
            ' implicitly converted to Double, so a non-numeric cell throws, the slip stops
            ' partway, and the Catch closes the interface and logs it.
            c = OFS.dtArticals.Rows.Count
            Dim TOTAL_IZNOS As Double
            TOTAL_IZNOS = 0
            Dim TOTAL_POREZ As Double
            For cnt = 0 To c - 1
                TMP_STR_NAZIV_A = GetStringValue(OFS.dtArticals.Rows(cnt), "OA_ART_OPIS")
                TMP_STR_NAZIV_SIFRA = GetStringValue(OFS.dtArticals.Rows(cnt), "ART_SIFRA")
                TMP_DOUBLE_CIJENA = GetStringValue(OFS.dtArticals.Rows(cnt), "OA_MPC")
                TMP_DOUBLE_KOLICINA = GetStringValue(OFS.dtArticals.Rows(cnt), "OA_COUNT")
                ' OSNOVICA is the discounted line amount, quantity times OA_MPC_WITH_DISCOUNT,
                ' left unrounded; it is what accumulates into TOTAL_IZNOS.
                TMP_DOUBLE_OSNOVICA = TMP_DOUBLE_KOLICINA * GetStringValue(OFS.dtArticals.Rows(cnt), "OA_MPC_WITH_DISCOUNT")
                TMP_DOUBLE_IZNOS_POPUSTA_BEZ_RBT = GetStringValue(OFS.dtArticals.Rows(cnt), "OA_MPC_WITH_DISCOUNT")
                ' The sign-flipped OA_DISCOUNT is used only as the switch for printing a discount
                ' line; the printed discount amount is derived from the prices below.
                TMP_DOUBLE_IZNOS_RABATA = -CDbl(GetStringValue(OFS.dtArticals.Rows(cnt), "OA_DISCOUNT"))
                ' Worked example: OA_MPC 10.00, OA_COUNT 3 and OA_MPC_WITH_DISCOUNT 9.50 give
                ' IZNOS_BEZ_POPUSTA 30.00, OSNOVICA 28.50 and IZNOS_POPUSTA -1.50; the item row
                ' shows 30.00, the discount line shows -1.50, and 28.50 is added to the total.
                TMP_DOUBLE_IZNOS_BEZ_POPUSTA = Math.Round(TMP_DOUBLE_KOLICINA * TMP_DOUBLE_CIJENA, 2)
                TMP_DOUBLE_IZNOS_POPUSTA = Math.Round(TMP_DOUBLE_OSNOVICA - TMP_DOUBLE_IZNOS_BEZ_POPUSTA, 2)

                TMP_DOUBLE_POREZ = GetStringValue(OFS.dtArticals.Rows(cnt), "OA_PN")
                TMP_STR_MJERA = GetStringValue(OFS.dtArticals.Rows(cnt), "OA_MJERA")

                TOTAL_IZNOS = TOTAL_IZNOS + TMP_DOUBLE_OSNOVICA
                TOTAL_POREZ = TOTAL_POREZ + TMP_DOUBLE_POREZ * TMP_DOUBLE_KOLICINA

                If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL = True Then

                    If G_Postavke_DB.SET_SIFRA_ISPIS_PON Then
                        PRINT_NO_DELAY_NORMAL_MULTILINE(TMP_STR_NAZIV_SIFRA & "-" & TMP_STR_NAZIV_A)
                    Else
                        PRINT_NO_DELAY_NORMAL_MULTILINE(TMP_STR_NAZIV_A)
                    End If


                    PRINT_NO_DELAY_NORMAL_ENTER()

                    ' The quantity keeps one optional third decimal: 1.5 prints as 1.50 and 0.125
                    ' as 0.125; group and decimal separators follow the current culture.
                    PRINT_NO_DELAY_NORMAL_3_COLUMNS_RightAlign(TMP_DOUBLE_CIJENA.ToString("####,##0.00"), TMP_DOUBLE_KOLICINA.ToString("####,##0.00#"), TMP_DOUBLE_IZNOS_BEZ_POPUSTA.ToString("####,##0.00"))
                    PRINT_NO_DELAY_NORMAL_ENTER()

                    ' The discount line depends on OA_DISCOUNT being non-zero, not on the price
                    ' difference, so a row with differing prices but OA_DISCOUNT 0 shows no
                    ' discount line.
                    If TMP_DOUBLE_IZNOS_RABATA <> 0 Then
                        PRINT_NO_DELAY_NORMAL_MULTILINE(TMP_STR_NAZIV_A)
                        PRINT_NO_DELAY_NORMAL_ENTER()
                        ' The name is repeated, then the percentage divides IZNOS_POPUSTA by the
                        ' undiscounted amount less OA_PN times quantity. With the example above
                        ' and OA_PN 1.90: -1.50 / (30.00 - 5.70) * 100 = -6.17, printed as -6.17%.
                        ' A zero denominator gives Infinity or NaN in Double arithmetic, not an
                        ' exception.
                        PRINT_NORMAL_RightAlign(SetControlStatic("POPUST", "POS_PRINT_POPUST", False) & " (" & ((TMP_DOUBLE_IZNOS_POPUSTA / (TMP_DOUBLE_IZNOS_BEZ_POPUSTA - (TMP_DOUBLE_POREZ * TMP_DOUBLE_KOLICINA))) * 100).ToString("####,##0.##") & "%)  " & TMP_DOUBLE_IZNOS_POPUSTA.ToString("####,##0.00"))
                        PRINT_NO_DELAY_NORMAL_ENTER()

                    End If

                Else
                    If G_Postavke_DB.SET_SIFRA_ISPIS_PON Then
                        PRINT_NO_DELAY_NORMAL_4_COLUMNS(TMP_STR_NAZIV_SIFRA & "-" & TMP_STR_NAZIV_A, TMP_DOUBLE_CIJENA.ToString("####,##0.00"), TMP_DOUBLE_KOLICINA.ToString("####,##0.00#"), TMP_DOUBLE_IZNOS_BEZ_POPUSTA.ToString("####,##0.00"))
                    Else
                        PRINT_NO_DELAY_NORMAL_4_COLUMNS(TMP_STR_NAZIV_A, TMP_DOUBLE_CIJENA.ToString("####,##0.00"), TMP_DOUBLE_KOLICINA.ToString("####,##0.00#"), TMP_DOUBLE_IZNOS_BEZ_POPUSTA.ToString("####,##0.00"))
                    End If


                    PRINT_NO_DELAY_NORMAL_ENTER()
                    If TMP_DOUBLE_IZNOS_RABATA <> 0 Then
                        ' In one-line mode the discount row puts the name, the POPUST label and
                        ' the discount amount into three columns.
                        PRINT_NO_DELAY_NORMAL_3_COLUMNS(TMP_STR_NAZIV_A, SetControlStatic("POPUST", "POS_PRINT_POPUST", False), TMP_DOUBLE_IZNOS_POPUSTA.ToString("####,##0.00"))
                        PRINT_NO_DELAY_NORMAL_ENTER()

                    End If
                End If
            Next

            PRINT_NO_DELAY_NORMAL_FULLLINE_DOUBLE()
            PRINT_NO_DELAY_NORMAL_ENTER()
            ' PP_IZNOS gets its own line only when non-zero, but it is always added to the grand
            ' total below.
            If OFS.PP_IZNOS <> 0 Then
                PRINT_NO_DELAY_NORMAL_LeftAndRight(str_PRINT_POSEB_POREZ, OFS.PP_IZNOS.ToString("####,##0.00"))
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If
            PRINT_NO_DELAY_NORMAL_FULLLINE_DOUBLE()

            PRINT_NO_DELAY_NORMAL_ENTER()
            ' The grand total is TOTAL_IZNOS, the unrounded sum of discounted line amounts, plus
            ' PP_IZNOS, rounded only by the two-decimal format, so it can differ by a cent from
            ' adding up the printed rounded row and discount amounts.
            PRINT_NO_DELAY_BOLD_2_LeftAndRight(SetControlStatic("Ukupno " & G_Postavke_DB.VALUTA & ":", "POS_PRINT_UKUPNO", False), (TOTAL_IZNOS + OFS.PP_IZNOS).ToString("####,##0.00"))
            PRINT_NO_DELAY_NORMAL_ENTER()
            PRINT_NO_DELAY_NORMAL_ENTER()

            ' The offer's own note comes first, then the general offer text from settings with
            ' extra spacing; both go through the multi-line call.
            If OFS.DESCRIPTION <> "" Then
                PRINT_NO_DELAY_NORMAL_MULTILINE(SetControlStatic("Napomena:", "POS_PRINT_NAPOMENA", False) & " " & OFS.DESCRIPTION)
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            If G_Postavke_DB.OFFER_DESCRIPTION <> "" Then
                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_MULTILINE(G_Postavke_DB.OFFER_DESCRIPTION)
                PRINT_NO_DELAY_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            ' The notice is always printed; END_LINES and then REZAC feed and cut before the
            ' interface is closed.
            PRINT_NO_DELAY_NORMAL_MULTILINE("OVO NIJE FISKALIZIRANI RAČUN!")
            PRINT_NO_DELAY_NORMAL_ENTER()
            If G_Postavke_DB.SET_SHOW_FOOTER_IK Then
                PRINT_NO_DELAY_NORMAL_Centered("www.posvendor.example")
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If
            PRINT_NO_DELAY_NORMAL_END_LINES()
            PRINT_NO_DELAY_REZAC()
            PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' Closing here keeps every open paired with a close even when a row conversion or a
            ' printer call failed partway through.
            PRINT_INTERFACE_CLOSE()
            mod_Log.ErrorFileWrite("ISPIS_PONUDA_MP" & vbNewLine & ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Prints the title, the FILTER_ISPIS text and then one line per entry of in_OBJ.DV_IMPUT with
    ''' its BL_LABEL and discount amount, followed by the sum. With an empty view only the title,
    ''' the filter text, the footer and the cut are printed.
    ''' </summary>
    Public Sub ISPIS_RACUNI_POPUSTI(ByVal in_OBJ As FIN_REPORT)
        Try

            PRINT_INTERFACE_OPEN()
            PRINT_RESET()

            If OLD_Print_HEADER() = False Then PRINT_INTERFACE_CLOSE() : Exit Sub

            PRINT_NORMAL_ENTER()
            PRINT_BOLD_2_Centered("LISTA POPUSTA")
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL(in_OBJ.FILTER_ISPIS)
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_ENTER()
            If in_OBJ.DV_IMPUT.Count = 0 Then

            Else
                Dim BL_LABEL As String
                Dim POPUST As Double
                Dim POPUST_UKUPNO As Double
                POPUST_UKUPNO = 0
                Dim i As Integer
                Dim cnt As Integer = in_OBJ.DV_IMPUT.Count


                PRINT_NORMAL_FULLLINE_DOUBLE()
                PRINT_NORMAL_ENTER()
                PRINT_NORMAL_LeftAndRight_Smart("Br. računa", SetControlStatic("POPUST", "POS_PRINT_POPUST", False))
                PRINT_NORMAL_ENTER()

                PRINT_NORMAL_FULLLINE_DOUBLE()
                PRINT_NORMAL_ENTER()

                For i = 0 To cnt - 1

                    BL_LABEL = GetValue(in_OBJ.DV_IMPUT(i).Row, "BL_LABEL")
                    ' The amount column is looked up by the text SetControlStatic returns for
                    ' POS_PRINT_POPUST, the same text shown in the header, so the view needs a
                    ' column named exactly like that label.
                    POPUST = GetValue(in_OBJ.DV_IMPUT(i).Row, SetControlStatic("POPUST", "POS_PRINT_POPUST", False))

                    ' The running sum adds each amount as read; for example rows of 12.50 and 7.25
                    ' print a total of 19.75.
                    POPUST_UKUPNO = POPUST_UKUPNO + POPUST
                    PRINT_NORMAL_LeftAndRight(BL_LABEL, POPUST.ToString("####,##0.00"))
                    PRINT_NORMAL_ENTER()
                Next i

                PRINT_NORMAL_FULLLINE()
                PRINT_NORMAL_ENTER()

                PRINT_BOLD_1_LeftAndRight(SetControlStatic("Ukupno:", "POS_PRINT_UKUPNO", False), POPUST_UKUPNO.ToString("####,##0.00"))
                PRINT_NORMAL_ENTER()
            End If

            If G_Postavke_DB.SET_SHOW_FOOTER_IK Then
                PRINT_NO_DELAY_NORMAL_Centered("www.posvendor.example")
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            PRINT_NORMAL_END_LINES()
            PRINT_REZAC()
            PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            PRINT_INTERFACE_CLOSE()
            mod_Log.ErrorFileWrite("ISPIS_RACUNI_POPUSTI" & vbNewLine & ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Prints an RM_Document without prices: a title with DOC_ZAGLAVLJE_LABEL, partner details when
    ''' a company is linked, the contact, SKLADISTE_NAME, the date and SO_LABEL when SO_ID is
    ''' positive, then one line per row with code, name and quantity, and a signature area. Returns
    ''' without printing when RM_DOKUMENT is Nothing.
    ''' </summary>
    Public Sub ISPIS_OTPREMNICA(ByVal in_OBJ As FIN_REPORT)

        Dim RMD As RM_Document

        Try
            RMD = in_OBJ.RM_DOKUMENT
            If RMD Is Nothing Then Exit Sub
            PRINT_INTERFACE_OPEN()

            PRINT_RESET()

            If OLD_Print_HEADER() = False Then PRINT_INTERFACE_CLOSE() : Exit Sub

            PRINT_NORMAL_ENTER()
            PRINT_BOLD_2_Centered("OTPREMNICA " & RMD.DOC_ZAGLAVLJE_LABEL)
            PRINT_NORMAL_ENTER()

            If RMD.COMPANY_ID > 0 Then
                ' The partner block is built by CreateCompanyDetailPrint from a BASE_Company
                ' loaded by COMPANY_ID, and the resulting text is written in one call.
                Dim COMPANY As New BASE_Company(RMD.COMPANY_ID, "")
                PRINT_NORMAL_ENTER()
                PRINT_NORMAL("PARTNER: ")
                PRINT_NORMAL_ENTER()
                PRINT_NO_DELAY_NORMAL(CreateCompanyDetailPrint(False, COMPANY, Nothing, False))
                PRINT_NORMAL_ENTER()
            End If


            If RMD.CONTACT_NAME <> "" Then
                PRINT_NORMAL(RMD.CONTACT_NAME)
                PRINT_NORMAL_ENTER()
            End If

            PRINT_NORMAL_ENTER()
            PRINT_NORMAL("SKLADIŠTE: " & RMD.SKLADISTE_NAME)
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL("DATUM: " & DateToString(RMD.DATE_DOCUMENT, False))
            PRINT_NORMAL_ENTER()
            If RMD.SO_ID > 0 Then
                PRINT_NORMAL("PRODAJNI NALOG: " & RMD.SO_LABEL)
                PRINT_NORMAL_ENTER()
            End If

            PRINT_NORMAL_ENTER()

            ' With no rows the table, the description and the signature area are all skipped; only
            ' the notice, footer and cut follow the document details.
            If RMD.dtStavke.Rows.Count = 0 Then
            Else
                Dim NAZIV As String
                Dim SIFRA As String
                Dim KOL As Double
                Dim UKUPNO_KOL As Double
                UKUPNO_KOL = 0
                Dim i As Integer
                Dim cnt As Integer = RMD.dtStavke.Rows.Count
                PRINT_NORMAL_FULLLINE_DOUBLE()

                ' The header text follows SET_SIFRA_ISPIS, but each row below is printed as code,
                ' dash and name regardless of that setting.
                If G_Postavke_DB.SET_SIFRA_ISPIS Then
                    PRINT_NORMAL(SetControlStatic("ŠIFRA-NAZIV ARTIKLA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA", False))
                Else
                    PRINT_NORMAL(SetControlStatic("NAZIV ARTIKLA", "POS_PRINT_NAZIV_ARTIKLA", False))
                End If
                PRINT_NORMAL_ENTER()

                PRINT_NORMAL_FULLLINE_DOUBLE()
                PRINT_NORMAL_ENTER()

                For i = 0 To cnt - 1
                    NAZIV = GetValue(RMD.dtStavke.Rows(i), "ART_NAZIV")
                    SIFRA = GetValue(RMD.dtStavke.Rows(i), "ART_SIFRA")
                    KOL = GetValue(RMD.dtStavke.Rows(i), "SDS_COUNT")
                    UKUPNO_KOL = UKUPNO_KOL + KOL


                    ' Each row puts the item text on the left and SDS_COUNT, with two decimals, on
                    ' the right.
                    PRINT_NORMAL_LeftAndRight(SIFRA & " - " & NAZIV, KOL.ToString("####,##0.00"))
                    PRINT_NORMAL_ENTER()
                Next
                PRINT_NORMAL_FULLLINE_DOUBLE()
                PRINT_NORMAL_ENTER()
                PRINT_NORMAL_FULLLINE()
                PRINT_NORMAL_ENTER()

                PRINT_NORMAL_ENTER()
                If RMD.DESCRIPTION <> "" Then
                    PRINT_NORMAL_ENTER()
                    ' The description uses the multi-line call, as notes do on the other slips.
                    PRINT_NO_DELAY_NORMAL_MULTILINE("NAPOMENA: " & RMD.DESCRIPTION)
                    PRINT_NORMAL_ENTER()
                End If


                PRINT_NORMAL_ENTER()
                ' The blank lines after this label leave room for a handwritten signature before
                ' the notice.
                PRINT_NORMAL("PREUZEO: ")
                PRINT_NORMAL_ENTER()
                PRINT_NORMAL_ENTER()
                PRINT_NORMAL_ENTER()
            End If

            PRINT_NO_DELAY_NORMAL_MULTILINE("OVO NIJE FISKALIZIRANI RAČUN!")
            PRINT_NO_DELAY_NORMAL_ENTER()
            If G_Postavke_DB.SET_SHOW_FOOTER_IK Then
                PRINT_NO_DELAY_NORMAL_Centered("www.posvendor.example")
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            PRINT_NORMAL_END_LINES()
            PRINT_REZAC()
            PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            PRINT_INTERFACE_CLOSE()
            mod_Log.ErrorFileWrite("ISPIS_OTPREMNICA" & vbNewLine & ex.ToString())
        End Try

    End Sub
    ''' <summary>
    ''' Prints an RM_Document with prices: a title, PARTNER_DOCUMENT_NAZIV with DOC_ZAGLAVLJE_LABEL,
    ''' a seller line, the date and optional SO_LABEL, then per row a name line and a price,
    ''' quantity and amount line, the summed amount, the settings text RM_OB_IZJAVA_PRODAVATELJA and
    ''' a signature area.
    ''' </summary>
    Public Sub ISPIS_OTKUPNI_BLOK(ByVal in_OBJ As FIN_REPORT)

        Dim RMD As RM_Document

        Try
            RMD = in_OBJ.RM_DOKUMENT
            If RMD Is Nothing Then Exit Sub
            PRINT_INTERFACE_OPEN()

            PRINT_RESET()

            If OLD_Print_HEADER() = False Then PRINT_INTERFACE_CLOSE() : Exit Sub

            PRINT_NORMAL_ENTER()
            PRINT_BOLD_2_Centered("OTKUPNI BLOK")
            PRINT_NORMAL_ENTER()

            PRINT_BOLD_2_Centered(RMD.PARTNER_DOCUMENT_NAZIV & "  /  " & RMD.DOC_ZAGLAVLJE_LABEL)
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_ENTER()

            ' The seller line prefers the contact name; the company name is used only when there
            ' is no contact name and COMPANY_ID is positive, and with neither the line is left
            ' out.
            If RMD.CONTACT_NAME <> "" Then
                PRINT_NORMAL("Prodavatelj: " & RMD.CONTACT_NAME)
                PRINT_NORMAL_ENTER()
            ElseIf RMD.COMPANY_ID > 0 Then
                PRINT_NORMAL("Prodavatelj: " & RMD.COMPANY_NAME)
                PRINT_NORMAL_ENTER()
            End If

            PRINT_NORMAL("DATUM: " & DateToString(RMD.DATE_DOCUMENT, False))
            PRINT_NORMAL_ENTER()
            If RMD.SO_ID > 0 Then
                PRINT_NORMAL("PRODAJNI NALOG: " & RMD.SO_LABEL)
                PRINT_NORMAL_ENTER()
            End If

            PRINT_NORMAL_ENTER()

            ' With no rows the table, total, declaration and signature area are skipped, leaving
            ' only the notice, footer and cut.
            If RMD.dtStavke.Rows.Count = 0 Then
            Else
                Dim NAZIV As String
                Dim SIFRA As String
                Dim KOL, CIJENA, IZNOS As Double
                Dim UKUPNO_IZNOS As Double
                UKUPNO_IZNOS = 0
                Dim i As Integer
                Dim cnt As Integer = RMD.dtStavke.Rows.Count
                PRINT_NORMAL_FULLLINE_DOUBLE()
                PRINT_NORMAL_ENTER()
                If G_Postavke_DB.SET_SIFRA_ISPIS Then
                    PRINT_NORMAL(SetControlStatic("ŠIFRA-NAZIV ARTIKLA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA", False))
                Else
                    PRINT_NORMAL(SetControlStatic("NAZIV ARTIKLA", "POS_PRINT_NAZIV_ARTIKLA", False))
                End If
                PRINT_NORMAL_ENTER()

                PRINT_NORMAL_3_COLUMNS_RightAlign("Cijena", "Količina", "Iznos")
                PRINT_NORMAL_ENTER()
                PRINT_NORMAL_FULLLINE_DOUBLE()
                PRINT_NORMAL_ENTER()

                For i = 0 To cnt - 1
                    NAZIV = GetValue(RMD.dtStavke.Rows(i), "ART_NAZIV")
                    SIFRA = GetValue(RMD.dtStavke.Rows(i), "ART_SIFRA")
                    KOL = GetValue(RMD.dtStavke.Rows(i), "SDS_COUNT")
                    ' Price and line amount are both read from the row rather than recomputed, so
                    ' the total is the sum of SDS_PRICE_STAVKA_TOTAL and need not equal price
                    ' times quantity if the stored values differ.
                    CIJENA = GetValue(RMD.dtStavke.Rows(i), "SDS_PRICE_JED_TOTAL")
                    IZNOS = GetValue(RMD.dtStavke.Rows(i), "SDS_PRICE_STAVKA_TOTAL")
                    UKUPNO_IZNOS = UKUPNO_IZNOS + IZNOS

                    ' Here the row text follows SET_SIFRA_ISPIS, the same as the header above.
                    If G_Postavke_DB.SET_SIFRA_ISPIS Then
                        PRINT_NORMAL(SIFRA & " - " & NAZIV)
                    Else
                        PRINT_NORMAL(NAZIV)
                    End If
                    PRINT_NORMAL_ENTER()
                    ' Quantity uses exactly two decimals on this slip, so 1.2345 prints as 1.23,
                    ' unlike the offer's optional third decimal.
                    PRINT_NORMAL_3_COLUMNS_RightAlign(CIJENA.ToString("####,##0.00"), KOL.ToString("####,##0.00"), IZNOS.ToString("####,##0.00"))
                    PRINT_NORMAL_ENTER()
                Next
                PRINT_NORMAL_FULLLINE()
                PRINT_NORMAL_ENTER()
                PRINT_NO_DELAY_BOLD_2_LeftAndRight("Iznos " & G_Postavke_DB.VALUTA & " :", UKUPNO_IZNOS.ToString("####,##0.00"))
                PRINT_NORMAL_ENTER()
                PRINT_NORMAL_ENTER()

                If RMD.DESCRIPTION <> "" Then
                    PRINT_NORMAL_ENTER()
                    PRINT_NO_DELAY_NORMAL_MULTILINE("NAPOMENA: " & RMD.DESCRIPTION)
                    PRINT_NORMAL_ENTER()
                End If

                ' The declaration text from settings is printed only when rows exist, ahead of the
                ' space left for the seller's signature.
                PRINT_NO_DELAY_NORMAL_MULTILINE(G_Postavke_DB.RM_OB_IZJAVA_PRODAVATELJA)
                PRINT_NORMAL_ENTER()
                PRINT_NORMAL_ENTER()
                PRINT_NORMAL("Potpis prodavatelja: ")
                PRINT_NORMAL_ENTER()
                PRINT_NORMAL_ENTER()
                PRINT_NORMAL_ENTER()
                PRINT_NORMAL_ENTER()
                PRINT_NORMAL_ENTER()
            End If

            PRINT_NO_DELAY_NORMAL_MULTILINE("OVO NIJE FISKALIZIRANI RAČUN!")
            PRINT_NO_DELAY_NORMAL_ENTER()
            If G_Postavke_DB.SET_SHOW_FOOTER_IK Then
                PRINT_NO_DELAY_NORMAL_Centered("www.posvendor.example")
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            PRINT_NORMAL_END_LINES()
            PRINT_REZAC()
            PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            PRINT_INTERFACE_CLOSE()
            mod_Log.ErrorFileWrite("ISPIS_OTKUPNI_BLOK" & vbNewLine & ex.ToString())
        End Try

    End Sub

End Class
