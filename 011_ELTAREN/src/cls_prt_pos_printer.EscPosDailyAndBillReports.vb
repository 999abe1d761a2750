' Prints two financial reports from a FIN_REPORT object on a POS printer, each following the same
' sequence: open and reset the print interface, print the shared header, the title and the filter
' text, then the report body, a print-date line, an optional web footer, end lines and a cut, then
' close the interface. The daily cash report reads DS_IMPUT tables by position: table 3 row 0 for
' cash-drawer figures, table 0 for the payment-method recap, table 1 for turnover per cashier and
' table 2 for the tax recap. The bill list walks the rows of the DV_IMPUT view. Both routines
' catch any exception, close the interface and do not rethrow it.
Imports Infragistics.Win.UltraWinGrid
Imports System.Drawing.Printing
Imports DRATATO
Imports DRATATO.mod_Global

Partial Public Class cls_prt_pos_printer
    ''' <summary>
    ''' Daily cash report. The sections for tables 0, 1 and 2 are each skipped when their table is
    ''' empty, but table 3 row 0 is read with no check, so a missing row throws, the Catch runs and
    ''' nothing after the header is printed.
    ''' </summary>
    Public Sub ISPIS_IZVJ_FINANCIJSKO_OSNOVNO(in_OBJ As FIN_REPORT)
        Try
            PRINT_INTERFACE_OPEN()
            PRINT_RESET()

            'GLAVA
            If Not OLD_Print_HEADER() Then PRINT_INTERFACE_CLOSE() : Exit Sub
            'NASLOV
            Dim BL_PLZ_IZNOS_U As Double
            Dim BL_PLZ_IZNOS_I As Double
            Dim BL_TOTAL_PRICE As Double

            PRINT_NORMAL_ENTER()
            PRINT_BOLD_2_Centered("DNEVNI BLAGAJNIČKI")
            PRINT_NORMAL_ENTER()
            PRINT_BOLD_2_Centered("IZVJEŠTAJ-OSNOVNO")
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_ENTER()

            PRINT_NORMAL(in_OBJ.FILTER_ISPIS)
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_ENTER()

            ' PRINT blagajna prepostavke
            If True Then
                'IZRAČUN BLAGAJNE

                BL_PLZ_IZNOS_U = GetValue(in_OBJ.DS_IMPUT.Tables(3).Rows(0), "PLZ_IZNOS_U")
                BL_PLZ_IZNOS_I = GetValue(in_OBJ.DS_IMPUT.Tables(3).Rows(0), "PLZ_IZNOS_I")

                ' The payout is turned into a positive magnitude, so the subtraction on the
                ' Blagajna line works whatever sign the source row uses.
                BL_PLZ_IZNOS_I = Math.Abs(BL_PLZ_IZNOS_I)

                BL_TOTAL_PRICE = GetValue(in_OBJ.DS_IMPUT.Tables(3).Rows(0), "TOTAL_PRICE")

                'Print
                PRINT_NORMAL_ENTER()
                ' The format "####,##0.00" groups thousands and always shows two decimals, with
                ' separators taken from the current culture, so 1234.5 prints as 1,234.50 under a
                ' culture that uses comma grouping.
                PRINT_NORMAL_LeftAndRight("Polog gotovine:", BL_PLZ_IZNOS_U.ToString("####,##0.00"))
                PRINT_NORMAL_ENTER()
                PRINT_NORMAL_LeftAndRight("Isplata iz blagajne:", BL_PLZ_IZNOS_I.ToString("####,##0.00"))
                PRINT_NORMAL_ENTER()
                PRINT_NORMAL_LeftAndRight("Uplata gotovina:", BL_TOTAL_PRICE.ToString("####,##0.00"))
                PRINT_NORMAL_ENTER()
                ' Drawer balance = deposit + cash sales - payout. For example, a deposit of 100, a
                ' stored payout of -30 (30 after Abs) and sales of 250 give 320.00.
                PRINT_BOLD_1_LeftAndRight("Blagajna:", ((BL_PLZ_IZNOS_U + BL_TOTAL_PRICE) - BL_PLZ_IZNOS_I).ToString("####,##0.00"))
                PRINT_NORMAL_ENTER()
            End If

            If in_OBJ.DS_IMPUT.Tables(0).Rows.Count <> 0 Then

                'NASLOV
                PRINT_NORMAL_FULLLINE_DOUBLE()
                PRINT_NORMAL_ENTER()
                PRINT_NORMAL_Centered("REKAPITULACIJA PO NAČINIMA PLAĆANJA")
                PRINT_NORMAL_ENTER()
                PRINT_NORMAL_FULLLINE_DOUBLE()
                PRINT_NORMAL_ENTER()

                Dim totalna_kolicina As Integer
                Dim total_pdv As Double
                Dim total_osnovica As Double
                Dim total_price As Double
                Dim nacin_placanja As String

                Dim principal As Integer = 0
                Dim total_sum As Double = 0

                Dim THIS_ROW_COUNT As Integer = in_OBJ.DS_IMPUT.Tables(0).Rows.Count
                Dim I_x As Integer

                'HEADER 2
                PRINT_NO_DELAY_NORMAL_LeftAndRight("Nač. plaćanja", SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                PRINT_NORMAL_ENTER()

                Dim STR_ptf_name As String = ""
                Dim STR_ptf_name2 As String = ""
                Dim COUNT_ROW_PTF As Integer = 0
                Dim TOTAL_ROW_PTF As Double = 0
                ' Rows are grouped by consecutive runs of equal PTF_NAME. When the name changes,
                ' the previous run's subtotal is printed, but only if that run had more than one
                ' row, and it is printed before the current row's line. For example, A 10, A 5, B
                ' 7 prints the A 10 and A 5 lines, then "A: 15.00", then the B 7 line. Names that
                ' repeat but are not adjacent form separate runs.
                For I_x = 0 To THIS_ROW_COUNT - 1
                    total_pdv = GetValue(in_OBJ.DS_IMPUT.Tables(0).Rows(I_x), "TOTAL_PDV")
                    total_price = GetValue(in_OBJ.DS_IMPUT.Tables(0).Rows(I_x), "TOTAL_PRICE")
                    total_osnovica = total_price - total_pdv
                    totalna_kolicina = GetValue(in_OBJ.DS_IMPUT.Tables(0).Rows(I_x), "BILL_COUNT")

                    STR_ptf_name2 = GetStringValue(in_OBJ.DS_IMPUT.Tables(0).Rows(I_x), "PTF_NAME")

                    nacin_placanja = GetValue(in_OBJ.DS_IMPUT.Tables(0).Rows(I_x), "PAY_NAME")

                    principal = principal + GetValue(in_OBJ.DS_IMPUT.Tables(0).Rows(I_x), "BILL_COUNT")
                    ' total_sum adds every row's TOTAL_PRICE, whatever its group, and is the only
                    ' accumulated value printed, on the Ukupno line.
                    total_sum = total_sum + GetValue(in_OBJ.DS_IMPUT.Tables(0).Rows(I_x), "TOTAL_PRICE")

                    If STR_ptf_name = STR_ptf_name2 Then
                        COUNT_ROW_PTF = COUNT_ROW_PTF + 1
                        TOTAL_ROW_PTF = TOTAL_ROW_PTF + total_price
                    Else
                        If COUNT_ROW_PTF > 1 Then
                            PRINT_NORMAL(STR_ptf_name & ": " & TOTAL_ROW_PTF.ToString("####,##0.00"))
                            PRINT_NORMAL_ENTER()
                        End If
                        COUNT_ROW_PTF = 1
                        TOTAL_ROW_PTF = total_price
                        STR_ptf_name = STR_ptf_name2
                    End If

                    PRINT_NO_DELAY_NORMAL_LeftAndRight(nacin_placanja, total_price.ToString("####,##0.00"))
                    PRINT_NORMAL_ENTER()
                Next

                ' The last run has no following name change to trigger its subtotal, so it is
                ' closed here using the same more-than-one-row rule.
                If COUNT_ROW_PTF > 1 Then
                    PRINT_NORMAL(STR_ptf_name & ": " & TOTAL_ROW_PTF.ToString("####,##0.00"))
                    PRINT_NORMAL_ENTER()
                End If

                PRINT_NORMAL_FULLLINE()
                PRINT_NORMAL_ENTER()
                PRINT_BOLD_1_LeftAndRight(SetControlStatic("Ukupno:", "POS_PRINT_UKUPNO", False), total_sum.ToString("####,##0.00"))
                PRINT_NORMAL_ENTER()

            End If

            ' The condition uses And rather than AndAlso, so both sides are evaluated. The section
            ' prints only when table 1 has rows and the FIN_PRINT_PROMET_BLAGAJNICI setting is on.
            If in_OBJ.DS_IMPUT.Tables(1).Rows.Count <> 0 And G_Postavke_DB.FIN_PRINT_PROMET_BLAGAJNICI Then

                'NASLOV
                PRINT_NORMAL_FULLLINE_DOUBLE()
                PRINT_NORMAL_ENTER()
                PRINT_NORMAL_Centered("PROMET PO BLAGAJNICIMA")
                PRINT_NORMAL_ENTER()
                PRINT_NORMAL_FULLLINE_DOUBLE()
                PRINT_NORMAL_ENTER()

                Dim totalna_kolicina As Integer
                Dim total_pdv As Double
                Dim total_osnovica As Double
                Dim total_price As Double
                Dim USR_FACTURED As String
                Dim nacin_placanja As String

                Dim THIS_ROW_COUNT As Integer = in_OBJ.DS_IMPUT.Tables(1).Rows.Count
                Dim I_x As Integer

                For I_x = 0 To THIS_ROW_COUNT - 1
                    total_pdv = GetValue(in_OBJ.DS_IMPUT.Tables(1).Rows(I_x), "TOTAL_PDV")
                    total_price = GetValue(in_OBJ.DS_IMPUT.Tables(1).Rows(I_x), "TOTAL_PRICE")
                    total_osnovica = total_price - total_pdv
                    totalna_kolicina = GetValue(in_OBJ.DS_IMPUT.Tables(1).Rows(I_x), "BILL_COUNT")


                    USR_FACTURED = GetValue(in_OBJ.DS_IMPUT.Tables(1).Rows(I_x), "USER_FACTURED")
                    nacin_placanja = GetValue(in_OBJ.DS_IMPUT.Tables(1).Rows(I_x), "PAY_NAME")


                    ' Each row goes out as three columns: cashier, payment method and amount. This
                    ' section prints no subtotal or total.
                    PRINT_NORMAL_3_COLUMNS(USR_FACTURED, nacin_placanja, total_price.ToString("####,##0.00"))
                    PRINT_NORMAL_ENTER()

                Next

            End If

            'PRINT Porez
            If in_OBJ.DS_IMPUT.Tables(2).Rows.Count <> 0 Then

                'NASLOV
                PRINT_NORMAL_FULLLINE_DOUBLE()
                PRINT_NORMAL_ENTER()
                PRINT_NORMAL_Centered("REKAPITULACIJA POREZA")
                PRINT_NORMAL_ENTER()
                PRINT_NORMAL_FULLLINE_DOUBLE()
                PRINT_NORMAL_ENTER()

                'HEDER 
                PRINT_NORMAL_LeftAndRight_Smart(SetControlStatic("Porez  (Osnovica)", "POS_PRINT_POREZ_OSNOVICA", False), SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                PRINT_NORMAL_ENTER()


                Dim total_pdv_tax As Double
                Dim total_osnovica As Double
                Dim total_price As Double
                Dim tax_val As String

                Dim THIS_ROW_COUNT As Integer = in_OBJ.DS_IMPUT.Tables(2).Rows.Count
                Dim I_x As Integer

                For I_x = 0 To THIS_ROW_COUNT - 1
                    total_pdv_tax = GetValue(in_OBJ.DS_IMPUT.Tables(2).Rows(I_x), "TOTAL_PDV")
                    total_price = GetValue(in_OBJ.DS_IMPUT.Tables(2).Rows(I_x), "TOTAL_PRICE")
                    total_osnovica = GetValue(in_OBJ.DS_IMPUT.Tables(2).Rows(I_x), "TOTAL_OSNOVICA")
                    tax_val = GetValue(in_OBJ.DS_IMPUT.Tables(2).Rows(I_x), "TAX_VALUE")

                    ' Each line shows the rate and base on the left and the tax amount on the
                    ' right. For example, TAX_VALUE "25", a base of 100 and tax of 25 print "25%
                    ' (100.00)" against "25.00".
                    PRINT_NORMAL_LeftAndRight_Smart(tax_val & "%  (" & total_osnovica.ToString("####,##0.00") & ")", total_pdv_tax.ToString("####,##0.00"))
                    PRINT_NORMAL_ENTER()

                Next
            End If

            ' The date printed is the current clock time when printing, not a date taken from the
            ' report data.
            PRINT_NO_DELAY_NORMAL(SetControlStatic("Ispis dana:", "POS_PRINT_ISPIS_DANA", False) & " " & DateToString(Now, True))
            PRINT_NO_DELAY_NORMAL_ENTER()


            If G_Postavke_DB.SET_SHOW_FOOTER_IK = True Then
                PRINT_NO_DELAY_NORMAL_Centered("www.pos-vendor.example")
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            ' The end lines are fed before PRINT_REZAC is called.
            PRINT_NORMAL_END_LINES()
            PRINT_REZAC()
            PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            ' Any failure only closes the interface, so callers get no error signal.
            PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

    ''' <summary>
    ''' Bill list report. It reads each row of DV_IMPUT, so the view's current filter and sort
    ''' decide which bills appear and in what order.
    ''' </summary>
    Public Sub ISPIS_RACUNI_LISTA_OSNOVNO(in_OBJ As FIN_REPORT)
        Try
            PRINT_INTERFACE_OPEN()
            PRINT_RESET()

            'GLAVA
            If Not OLD_Print_HEADER() Then PRINT_INTERFACE_CLOSE() : Exit Sub
            'NASLOV
            PRINT_NORMAL_ENTER()
            PRINT_BOLD_2_Centered("LISTA RAČUNA")
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_ENTER()

            PRINT_NORMAL(in_OBJ.FILTER_ISPIS)
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_ENTER()

            ' A DataView's Count counts only the rows that pass its filter. With no rows, the
            ' whole list, including the totals, is skipped.
            If in_OBJ.DV_IMPUT.Count <> 0 Then

                Dim BL_DATE_DOCUMENT As DateTime
                Dim BL_PDV As Double
                Dim BL_FIS_TOTAL As Double
                Dim total_pdv As Double = 0
                Dim total_price As Double = 0
                Dim LI_label As String
                Dim line_print As String
                Dim i As Integer

                Dim THIS_ROW_COUNT As Integer = in_OBJ.DV_IMPUT.Count

                ''NASLOV
                PRINT_NORMAL_FULLLINE_DOUBLE()
                PRINT_NORMAL_ENTER()
                'HEADER
                If mod_Global_FIN.varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = False Then
                    PRINT_NORMAL_LeftAndRight_Smart("Br. računa / Datum / Oznaka oper.", SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                    PRINT_NORMAL_ENTER()
                Else
                    PRINT_NORMAL("Br. računa / Datum")
                    PRINT_NORMAL_ENTER()
                    PRINT_NORMAL_LeftAndRight_RightAlign("Porez", SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                    PRINT_NORMAL_ENTER()
                End If


                PRINT_NORMAL_FULLLINE_DOUBLE()
                PRINT_NORMAL_ENTER()

                For i = 0 To THIS_ROW_COUNT - 1

                    BL_DATE_DOCUMENT = GetValue(in_OBJ.DV_IMPUT.Item(i).Row, "BL_DATE_DOCUMENT")
                    BL_PDV = GetValue(in_OBJ.DV_IMPUT.Item(i).Row, "BL_PDV")
                    BL_FIS_TOTAL = GetValue(in_OBJ.DV_IMPUT.Item(i).Row, "BL_FIS_TOTAL")
                    LI_label = GetValue(in_OBJ.DV_IMPUT.Item(i).Row, "BL_LABEL")
                    ' VAT is summed in both layouts but printed only in the two-line total.
                    total_pdv = total_pdv + BL_PDV
                    ' The description joins label, date and operator code with " / ". The date
                    ' uses two-digit day, month and year plus 24-hour time.
                    line_print = LI_label & " / " & BL_DATE_DOCUMENT.ToString("dd.MM.yy HH:mm") & " / " & GetStringValue(in_OBJ.DV_IMPUT.Item(i).Row, "USR_OZNAKA")

                    total_price = total_price + BL_FIS_TOTAL

                    If mod_Global_FIN.varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = False Then
                        PRINT_NORMAL_LeftAndRight_Smart(line_print, BL_FIS_TOTAL.ToString("####,##0.00"))
                        PRINT_NORMAL_ENTER()
                    Else
                        PRINT_NORMAL(line_print)
                        PRINT_NORMAL_ENTER()
                        PRINT_NORMAL_LeftAndRight_RightAlign(BL_PDV.ToString("####,##0.00"), BL_FIS_TOTAL.ToString("####,##0.00"))
                        PRINT_NORMAL_ENTER()
                    End If
                Next


                PRINT_NORMAL_FULLLINE()
                PRINT_NORMAL_ENTER()
                If mod_Global_FIN.varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = False Then
                    PRINT_NORMAL_LeftAndRight_RightAlign(SetControlStatic("Ukupno:", "POS_PRINT_UKUPNO", False), total_price.ToString("####,##0.00"))
                Else
                    ' In two-line mode the total line puts the VAT sum on the left, under the
                    ' Porez header, and the grand total on the right.
                    PRINT_NORMAL_LeftAndRight_RightAlign("UKUPNO: " & total_pdv.ToString("####,##0.00"), total_price.ToString("####,##0.00"))
                End If
                PRINT_NORMAL_ENTER()

            End If

            PRINT_NO_DELAY_NORMAL(SetControlStatic("Ispis dana:", "POS_PRINT_ISPIS_DANA", False) & " " & DateToString(Now, True))
            PRINT_NO_DELAY_NORMAL_ENTER()


            If G_Postavke_DB.SET_SHOW_FOOTER_IK = True Then
                PRINT_NO_DELAY_NORMAL_Centered("www.pos-vendor.example")
                PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            PRINT_NORMAL_END_LINES()
            PRINT_REZAC()
            PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            ' As in the daily report, an exception only closes the interface and is not rethrown.
            PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

End Class
