' Renders three receipt-printer layouts onto a Windows print page: a retail offer, a list of
' per-receipt discounts and a basic list of receipts. Each routine first calls WIN_PRINT_HEADER
' and stops if it returns False. It then emits lines through the WIN_DRIVER_PRINT_* helpers in the
' exact order they appear on paper, so reordering calls reorders the printout. Layout choices come
' from shared state: varConfig_FISKALIZACIJA, created by Init_Config_Fiskalizacija when it is
' Nothing, selects one- or two-line layouts, and G_Postavke_DB controls code printing, currency
' conversion and the footer. Input arrives in a FIN_REPORT, either as its OFFER object or as the
' DV_IMPUT view with FILTER_ISPIS text.
Imports System
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml.Serialization
Imports System.Security.Cryptography.Xml
Imports System.Security.Cryptography
Imports System.Linq
Imports Newtonsoft.Json
Imports System.Security.Cryptography.Pkcs
Imports System.Web.Script.Serialization
Imports DRATATO

Partial Public Class cls_prt_pos_printer

    ''' <summary>
    ''' Prints one offer from in_OBJ.OFFER: a partner and contact block, dates, one row per article
    ''' with optional discount lines, the special-tax amount, the grand total with optional
    ''' converted total, notes, and a closing line saying the document is not a fiscalized receipt.
    ''' </summary>
    Public Sub WIN_PRINT__ISPIS_PONUDA_MP(ByVal e As System.Drawing.Printing.PrintPageEventArgs, in_OBJ As FIN_REPORT)

        Try

            Dim objOFFER As FIN_Offer = in_OBJ.OFFER

            ' Without an offer nothing is printed at all, not even the header.
            If objOFFER Is Nothing Then Exit Sub

            ' The configuration must exist before the layout flag is read below, both for the
            ' column headers and inside the article loop.
            If varConfig_FISKALIZACIJA Is Nothing Then Call Init_Config_Fiskalizacija()

            If Not WIN_PRINT_HEADER(e) Then Exit Sub


            Call WIN_DRIVER_PRINT_BOLD_2_Centered(e, "PONUDA " & objOFFER.OFFER_LABEL)

            ' The partner block is printed only for a positive company ID; zero or negative IDs
            ' skip it entirely.
            If objOFFER.COMPANY_ID > 0 Then

                Dim objPARTNER As New BASE_Company(objOFFER.COMPANY_ID, "")

                Call WIN_DRIVER_PRINT_NORMAL(e, "PARTNER: ")
                Call WIN_DRIVER_PRINT_NORMAL(e, CreateCompanyDetailPrint(False, objPARTNER, Nothing, False))
                Call WIN_DRIVER_PRINT_NORMAL_ENTER(e)

            End If

            If objOFFER.CONTACT_NAME <> "" Then

                Call WIN_DRIVER_PRINT_NORMAL(e, objOFFER.CONTACT_NAME)
                Call WIN_DRIVER_PRINT_NORMAL_ENTER(e)

            End If

            Call WIN_DRIVER_PRINT_NORMAL(e, "DATUM: " & DateToString(objOFFER.DATE_DOCUMENT, False))

            Call WIN_DRIVER_PRINT_NORMAL(e, "DATUM VALJANOSTI: " & DateToString(objOFFER.DATE_VALID, False))
            Call WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            Call WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

            ' An empty article table skips the column headers, rows, totals and both notes, but
            ' the not-fiscalized line and footer are still printed.
            If objOFFER.dtArticals.Rows.Count <> 0 Then

                Call WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                ' The two-line layout puts the article text on its own line and the price,
                ' quantity and amount in three right-aligned columns below it; otherwise all four
                ' fit on one row.
                If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL Then

                    Call WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                    If G_Postavke_DB.SET_SIFRA_ISPIS Then
                        Call WIN_DRIVER_PRINT_NORMAL(e, DRATATO.mod_Language.SetControlStatic("ŠIFRA-NAZIV ARTIKLA-MJERA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA_JM", False))
                    Else
                        Call WIN_DRIVER_PRINT_NORMAL(e, DRATATO.mod_Language.SetControlStatic("NAZIV ARTIKLA-MJERA", "POS_PRINT_NAZIV_ARTIKLA_JM", False))
                    End If


                    Call WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e, DRATATO.mod_Language.SetControlStatic("MP CIJENA", "POS_PRINT_CIJENA_MP", False), DRATATO.mod_Language.SetControlStatic("KOL", "POS_PRINT_KOL", False), DRATATO.mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))

                    Call WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                Else

                    Call WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                    If G_Postavke_DB.SET_SIFRA_ISPIS Then
                        Call WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, DRATATO.mod_Language.SetControlStatic("ŠIFRA-NAZIV ARTIKLA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA", False), DRATATO.mod_Language.SetControlStatic("MP CIJENA", "POS_PRINT_CIJENA_MP", False), DRATATO.mod_Language.SetControlStatic("KOL", "POS_PRINT_KOL", False), DRATATO.mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                    Else
                        Call WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, DRATATO.mod_Language.SetControlStatic("NAZIV ARTIKLA", "POS_PRINT_NAZIV_ARTIKLA", False), DRATATO.mod_Language.SetControlStatic("MP CIJENA", "POS_PRINT_CIJENA_MP", False), DRATATO.mod_Language.SetControlStatic("KOL", "POS_PRINT_KOL", False), DRATATO.mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                    End If

                    Call WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                End If

                Dim i_SignRN As Integer
                Dim strSIFRA As String
                Dim strART_OPIS As String

                Dim iMPC As Double

                Dim iNABAVNA_PRODAJNA As Double
                Dim iUCJENA_WITH_VEK_DISCOUNT As Double
                Dim iNALAZ As Double
                Dim iUNUTARNJI_RABAT As Double

                Dim iMPV As Double
                Dim iMPV_WITH_DISCOUNT As Double
                Dim iPOREZ As Double
                Dim OA_MJERA As String

                Dim iUKUPNO_POREZ As Double = 0

                Dim iTOTAL As Double = 0

                ' Each article row is read as strings and converted with CType, so an empty or
                ' non-numeric value throws and lands in the Catch, leaving the page printed only
                ' up to that row.
                For i_SignRN = 0 To objOFFER.dtArticals.Rows.Count - 1

                    strSIFRA = GetStringValue(objOFFER.dtArticals.Rows(i_SignRN), "ART_SIFRA")
                    strART_OPIS = GetStringValue(objOFFER.dtArticals.Rows(i_SignRN), "OA_ART_OPIS")

                    iMPC = CType(GetStringValue(objOFFER.dtArticals.Rows(i_SignRN), "OA_MPC"), Double)

                    ' OA_COUNT is the quantity; it multiplies both the discounted unit price and
                    ' the list price below.
                    iMPV = CType(GetStringValue(objOFFER.dtArticals.Rows(i_SignRN), "OA_COUNT"), Double)
                    ' Discounted line total, unrounded; for example a quantity of 3 at a
                    ' discounted unit price of 8.00 gives 24.00.
                    iMPV_WITH_DISCOUNT = iMPV * CType(GetStringValue(objOFFER.dtArticals.Rows(i_SignRN), "OA_MPC_WITH_DISCOUNT"), Double)
                    iUCJENA_WITH_VEK_DISCOUNT = CType(GetStringValue(objOFFER.dtArticals.Rows(i_SignRN), "OA_MPC_WITH_DISCOUNT"), Double)

                    ' The stored discount is negated for display, so a stored 10 prints as -10.
                    iUNUTARNJI_RABAT = -CType(GetStringValue(objOFFER.dtArticals.Rows(i_SignRN), "OA_DISCOUNT"), Double)

                    ' Undiscounted amount rounded to two decimals; with a quantity of 3 and OA_MPC
                    ' 10.00 this is 30.00, and it is the amount shown in the article row.
                    iNABAVNA_PRODAJNA = Math.Round(iMPV * iMPC, 2)
                    ' Discount amount as discounted minus undiscounted total; from the figures
                    ' above, 24.00 - 30.00 gives -6.00.
                    iNALAZ = Math.Round(iMPV_WITH_DISCOUNT - iNABAVNA_PRODAJNA, 2)
                    iPOREZ = CType(GetStringValue(objOFFER.dtArticals.Rows(i_SignRN), "OA_PN"), Double)
                    OA_MJERA = GetStringValue(objOFFER.dtArticals.Rows(i_SignRN), "OA_MJERA")

                    iUKUPNO_POREZ += iPOREZ * iMPV
                    ' The grand total sums the discounted line totals, not the printed
                    ' undiscounted amounts, so the printed rows plus the discount lines add up to
                    ' it.
                    iTOTAL += iMPV_WITH_DISCOUNT

                    If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_BILL = True Then

                        If G_Postavke_DB.SET_SIFRA_ISPIS Then
                            Call WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, strSIFRA & "-" & strART_OPIS & "-" & OA_MJERA)
                        Else
                            Call WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, strART_OPIS & "-" & OA_MJERA)
                        End If

                        Call WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e, iMPC.ToString("####,##0.00"), iMPV.ToString("####,##0.00#"), iNABAVNA_PRODAJNA.ToString("####,##0.00"))

                        ' A discount line is added only when OA_DISCOUNT is nonzero, so
                        ' undiscounted articles take a single row.
                        If iUNUTARNJI_RABAT <> 0 Then

                            Call WIN_DRIVER_PRINT_NORMAL(e, strART_OPIS)
                            ' The "##" format drops trailing zeros from the percentage, so -10
                            ' prints as "-10" and -12.5 as "-12.5".
                            Call WIN_DRIVER_PRINT_NORMAL_RightAlign(e, "POPUST (" & iUNUTARNJI_RABAT.ToString("####,##0.##") & "%)  " & iNALAZ.ToString("####,##0.00"))

                        End If

                    Else

                        If G_Postavke_DB.SET_SIFRA_ISPIS Then
                            Call WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, strSIFRA & "-" & strART_OPIS, iMPC.ToString("####,##0.00"), iMPV.ToString("####,##0.00#"), iNABAVNA_PRODAJNA.ToString("####,##0.00"))
                        Else
                            Call WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, strART_OPIS, iMPC.ToString("####,##0.00"), iMPV.ToString("####,##0.00#"), iNABAVNA_PRODAJNA.ToString("####,##0.00"))
                        End If

                        If iUNUTARNJI_RABAT <> 0 Then

                            Call WIN_DRIVER_PRINT_NORMAL_3_COLUMNS(e, strART_OPIS, DRATATO.mod_Language.SetControlStatic("POPUST", "POS_PRINT_POPUST", False), iNALAZ.ToString("####,##0.00"))

                        End If

                    End If

                Next

                Call WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                ' The special-tax amount is printed only when nonzero, yet it is always added to
                ' the grand total below.
                If objOFFER.PP_IZNOS <> 0 Then

                    Call WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, str_PRINT_POSEB_POREZ, objOFFER.PP_IZNOS.ToString("####,##0.00"))

                End If

                Call WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                ' Printed total is the discounted sum plus PP_IZNOS; for example 24.00 + 1.50
                ' prints 25.50.
                Call WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, DRATATO.mod_Language.SetControlStatic("Ukupno", "POS_PRINT_UKUPNO", False) & " " & G_Postavke_DB.VALUTA & ":", (iTOTAL + objOFFER.PP_IZNOS).ToString("####,##0.00"))

                If G_Postavke_DB.CONVERSION_SHOW_INFO Then

                    ' The converted total divides by the configured fixed rate; as a Double
                    ' division, a zero rate yields Infinity rather than an exception.
                    Call WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, DRATATO.mod_Language.SetControlStatic("Ukupno", "POS_PRINT_UKUPNO", False) & " " & G_Postavke_DB.CONVERSION_VALUTA & ":", DoubleToString((iTOTAL + objOFFER.PP_IZNOS) / G_Postavke_DB.CONVERSION_FIX_VALUE))

                    Call WIN_DRIVER_PRINT_NORMAL(e, "")
                    Call WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, G_Postavke_DB.CONVERSION_FIX_DESCRIPTION)

                End If

                Call WIN_DRIVER_PRINT_NORMAL_ENTER(e)

                If objOFFER.DESCRIPTION <> "" Then Call WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "NAPOMENA: " & objOFFER.DESCRIPTION)

                Call WIN_DRIVER_PRINT_NORMAL_ENTER(e)


                ' The configured general offer text follows the offer's own note, after an extra
                ' blank line.
                If G_Postavke_DB.OFFER_DESCRIPTION <> "" Then
                    Call WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                    Call WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, G_Postavke_DB.OFFER_DESCRIPTION)

                End If


                Call WIN_DRIVER_PRINT_NORMAL_ENTER(e)

            End If

            ' Printed for every offer that passes the header, whether or not it has articles.
            Call WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "OVO NIJE FISKALIZIRANI RAČUN!")

            If G_Postavke_DB.SET_SHOW_FOOTER_IK Then Call WIN_DRIVER_PRINT_NORMAL_Centered(e, "www.pos-vendor.example")


        Catch ex As Exception

            ' Any failure closes the print interface, so nothing after the failing step reaches
            ' the page.
            Call PRINT_INTERFACE_CLOSE()

        End Try

    End Sub

    ''' <summary>
    ''' Prints a discount list: the title, the filter text, then each receipt label with its
    ''' discount amount and a summed total.
    ''' </summary>
    Public Sub WIN_PRINT__RACUNI_POPUST(ByVal e As System.Drawing.Printing.PrintPageEventArgs, in_OBJ As FIN_REPORT)

        ' Exceptions here are swallowed without calling PRINT_INTERFACE_CLOSE, unlike the offer
        ' routine.
        Try

            If Not WIN_PRINT_HEADER(e) Then Exit Sub

            Call WIN_DRIVER_PRINT_BOLD_2_Centered(e, "LISTA POPUSTA")

            Call WIN_DRIVER_PRINT_NORMAL(e, in_OBJ.FILTER_ISPIS)

            ' With an empty view only the header, title, filter text and footer are printed.
            If in_OBJ.DV_IMPUT.Count <> 0 Then

                Dim POPUST As Double
                Dim UKUPNO As Double = 0
                Dim BL_LABEL As String
                Dim i As Integer

                Dim c_imete As Integer = in_OBJ.DV_IMPUT.Count

                Call WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                Call WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, "Br. računa", DRATATO.mod_Language.SetControlStatic("POPUST", "POS_PRINT_POPUST", False))

                Call WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                For i = 0 To c_imete - 1

                    POPUST = CType(GetValue(in_OBJ.DV_IMPUT.Item(i).Row, "POPUST"), Double)
                    BL_LABEL = CType(GetValue(in_OBJ.DV_IMPUT.Item(i).Row, "BL_LABEL"), String)

                    ' Running total of the discounts, for example 5.00 and 2.50 give 7.50 on the
                    ' Ukupno line.
                    UKUPNO += POPUST

                    Call WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, BL_LABEL, POPUST.ToString("####,##0.00"))

                Next i

                Call WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                Call WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, DRATATO.mod_Language.SetControlStatic("Ukupno:", "POS_PRINT_UKUPNO", False), UKUPNO.ToString("####,##0.00"))

            End If

            If G_Postavke_DB.SET_SHOW_FOOTER_IK Then Call WIN_DRIVER_PRINT_NORMAL_Centered(e, "www.pos-vendor.example")

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Prints a receipt list: each receipt's label, date and time and operator mark with its
    ''' amount, optionally its tax, then totals and the print time.
    ''' </summary>
    Public Sub WIN_PRINT__RACUNI_LISTA_OSNOVNO(ByVal e As System.Drawing.Printing.PrintPageEventArgs, in_OBJ As FIN_REPORT)

        Try

            If Not WIN_PRINT_HEADER(e) Then Exit Sub

            Call WIN_DRIVER_PRINT_BOLD_2_Centered(e, "LISTA RAČUNA")

            Call WIN_DRIVER_PRINT_NORMAL(e, in_OBJ.FILTER_ISPIS)

            If in_OBJ.DV_IMPUT.Count <> 0 Then

                Dim POREZ As Double
                Dim IZNOS As Double
                Dim POREZ_ZBROJ As Double = 0

                Dim VRIJEME As Date
                Dim VRIJEME_IZNOS As Double = 0

                Dim BL_LABEL As String
                Dim BL_LABEL_VRIJEME As String
                Dim i As Integer

                Dim c_imete As Integer = in_OBJ.DV_IMPUT.Count

                Call WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                ' The configuration is created here only when there are rows, because the layout
                ' flag is read just below.
                If varConfig_FISKALIZACIJA Is Nothing Then Call Init_Config_Fiskalizacija()

                ' The one-line layout shows label, date and operator on the left with the amount
                ' right-aligned; the two-line layout puts that text on its own line and tax and
                ' amount on the next.
                If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = False Then

                    Call WIN_DRIVER_PRINT_NORMAL_LeftAndRight_RightAlign(e, "Br. računa / Datum / Oznaka oper.", DRATATO.mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))

                Else

                    Call WIN_DRIVER_PRINT_NORMAL(e, "Br. računa / Datum")
                    Call WIN_DRIVER_PRINT_NORMAL_LeftAndRight_RightAlign(e, "Porez", DRATATO.mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))

                End If

                Call WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                For i = 0 To c_imete - 1

                    ' The date is later formatted as day.month.two-digit year followed by 24-hour
                    ' time, and USR_OZNAKA is appended after another slash.
                    VRIJEME = CType(GetValue(in_OBJ.DV_IMPUT.Item(i).Row, "BL_DATE_DOCUMENT"), Date)
                    POREZ = CType(GetValue(in_OBJ.DV_IMPUT.Item(i).Row, "BL_PDV"), Double)
                    IZNOS = CType(GetValue(in_OBJ.DV_IMPUT.Item(i).Row, "BL_FIS_TOTAL"), Double)
                    BL_LABEL = CType(GetValue(in_OBJ.DV_IMPUT.Item(i).Row, "BL_LABEL"), String)

                    ' Tax is summed in every layout, but only the two-line totals line prints it.
                    POREZ_ZBROJ += POREZ
                    BL_LABEL_VRIJEME = BL_LABEL & " / " & VRIJEME.ToString("dd.MM.yy HH:mm") & " / " & GetStringValue(in_OBJ.DV_IMPUT.Item(i).Row, "USR_OZNAKA")

                    ' Sum of BL_FIS_TOTAL across all rows; it is the amount shown in both total
                    ' variants.
                    VRIJEME_IZNOS += IZNOS

                    If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = False Then

                        Call WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, BL_LABEL_VRIJEME, IZNOS.ToString("####,##0.00"))

                    Else

                        Call WIN_DRIVER_PRINT_NORMAL(e, BL_LABEL_VRIJEME)
                        Call WIN_DRIVER_PRINT_NORMAL_LeftAndRight_RightAlign(e, POREZ.ToString("####,##0.00"), IZNOS.ToString("####,##0.00"))

                    End If

                Next i

                Call WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

                If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = False Then

                    Call WIN_DRIVER_PRINT_NORMAL_LeftAndRight_RightAlign(e, DRATATO.mod_Language.SetControlStatic("Ukupno:", "POS_PRINT_UKUPNO", False), VRIJEME_IZNOS.ToString("####,##0.00"))

                Else

                    ' The two-line total shows the summed tax in the left text and the summed
                    ' amount on the right, matching the columns of the rows above.
                    Call WIN_DRIVER_PRINT_NORMAL_LeftAndRight_RightAlign(e, "UKUPNO: " & POREZ_ZBROJ.ToString("####,##0.00"), VRIJEME_IZNOS.ToString("####,##0.00"))

                End If

            End If

            ' The print date and time is printed even when the list is empty.
            Call WIN_DRIVER_PRINT_NORMAL(e, DRATATO.mod_Language.SetControlStatic("Ispis dana:", "POS_PRINT_ISPIS_DANA", False) & " " & DateToString(Now(), True))

            If G_Postavke_DB.SET_SHOW_FOOTER_IK Then Call WIN_DRIVER_PRINT_NORMAL_Centered(e, "www.pos-vendor.example")

        Catch ex As Exception

        End Try

    End Sub


End Class
