' Prints three sales recap reports to the POS printer from the rows of a FIN_REPORT's DV_IMPUT. It
' also has two short routines that either run PRINT_LADICA directly or pass code 12 to
' WIN_PRINT____START_MAIN. Each report runs in a fixed order: open the printer interface, reset,
' print the header (and give up if that fails), then the title and FILTER_ISPIS, then a body built
' from rows read with GetValue or GetStringValue. After that come the print timestamp, an optional
' footer, the end lines, PRINT_REZAC and the close. The interface opened by PRINT_INTERFACE_OPEN
' is closed on every exit path, including the Catch blocks. Layout is chosen per call from the
' global settings MP_POS_PRINT_TWO_LINES_IZVJESTAJ and SET_SIFRA_ISPIS.
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Language
Imports IzracunKamata

Partial Public Class cls_prt_pos_printer

    ''' <summary>
    ''' Prints the item sales list. GROUP_LEVEL 0 gives a flat list, 1 adds subtotals per AG_NAME
    ''' and 2 adds subtotals per AGM_NAME. The grouped modes assume rows arrive ordered by that
    ''' name, because a group is closed whenever a row's name differs from the previous row's. Any
    ''' other GROUP_LEVEL prints the column headings and zero grand totals but no rows.
    ''' </summary>
    Public Sub ISPIS_REKAPITULACIJA_ARTIKLI(ByVal in_OBJ As FIN_REPORT)
        Try


            ' Opened before anything is sent; both the header-failure branch and the Catch below
            ' close it again, so no path leaves it open.
            Call PRINT_INTERFACE_OPEN()
            Call PRINT_RESET()

            ' If the header cannot be printed, the report is abandoned before the title, and the
            ' interface is closed first.
            If Not OLD_Print_HEADER() Then
                Call PRINT_INTERFACE_CLOSE()
                Exit Sub
            End If

            Call PRINT_NORMAL_ENTER()
            Call PRINT_BOLD_2_Centered("LISTA PRODAJE")
            Call PRINT_NORMAL_ENTER()
            Call PRINT_BOLD_1_Centered("- ARTIKLI -")
            Call PRINT_NORMAL_ENTER()
            Call PRINT_NORMAL_ENTER()
            Call PRINT_NORMAL(in_OBJ.FILTER_ISPIS)
            Call PRINT_NORMAL_ENTER()
            Call PRINT_NORMAL_ENTER()

            Dim iCount As Integer

            ' With no rows, the table and both grand totals are skipped entirely; only the
            ' timestamp, optional footer and end sequence follow.
            If in_OBJ.DV_IMPUT.Count = 0 Then
                'nema nista
            Else



                Dim iCount_table As Integer = in_OBJ.DV_IMPUT.Count

                Dim str_IMPUT_NAME As String
                Dim str_IMPUT_AG_NAME As String
                Dim str_IMPUT_AGM_NAME As String

                Dim DBL_IMPUT_ZA_KOLICINA As Double
                Dim DBL_IMPUT_ZA_IZNOS As Double
                Dim DBL_IMPUT_ZA_MPC As Double

                '--ukupno
                Dim dbl_SUM_OF_KOLICINA As Double = 0
                ' These grand totals span all rows whatever the grouping. In the grouped branches
                ' they are added to only after that row's subtotal handling, so they never mix
                ' into group sums.
                Dim dbl_SUM_OF_IZNOS As Double = 0

                '--grupe
                Dim GROUP_CONVERT As String = "-"

                Call PRINT_NO_DELAY_NORMAL_FULLLINE()
                Call PRINT_NO_DELAY_NORMAL_ENTER()

                ' Running subtotals for the group being printed. GROUP_CONVERT holds the current
                ' group name and starts as "-", so the first row always opens a group unless its
                ' name is exactly "-".
                Dim SUM_KOL_BY_GROUP As Double = 0
                Dim SUM_IZNOS_BY_GROUP As Double = 0
                Dim STR_SIFRA As String

                ' The heading layout must match the row layout below. Either one line of four
                ' columns, or, in two-line mode, the name alone on a line with price, quantity and
                ' amount right-aligned under it.
                If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = False Then

                    ' With SET_SIFRA_ISPIS the name column also carries ART_SIFRA. In two-line
                    ' mode with codes, the heading text is printed literally instead of going
                    ' through SetControlStatic.
                    If G_Postavke_DB.SET_SIFRA_ISPIS Then
                        Call PRINT_NORMAL_4_COLUMNS(SetControlStatic("ŠIFRA-NAZIV ARTIKLA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA"), SetControlStatic("CIJENA", "POS_PRINT_CIJENA"), SetControlStatic("KOL", "POS_PRINT_KOL"), SetControlStatic("IZNOS", "POS_PRINT_IZNOS"))
                    Else
                        Call PRINT_NORMAL_4_COLUMNS(SetControlStatic("NAZIV ARTIKLA", "POS_PRINT_NAZIV_ARTIKLA"), SetControlStatic("CIJENA", "POS_PRINT_CIJENA"), SetControlStatic("KOL", "POS_PRINT_KOL"), SetControlStatic("IZNOS", "POS_PRINT_IZNOS"))
                    End If

                    Call PRINT_NO_DELAY_NORMAL_ENTER()
                Else
                    If G_Postavke_DB.SET_SIFRA_ISPIS Then
                        Call PRINT_NORMAL("ŠIFRA-NAZIV ARTIKLA")
                    Else
                        Call PRINT_NORMAL(SetControlStatic("NAZIV ARTIKLA", "POS_PRINT_NAZIV_ARTIKLA"))
                    End If

                    Call PRINT_NO_DELAY_NORMAL_ENTER()
                    Call PRINT_NORMAL_3_COLUMNS_RightAlign(SetControlStatic("CIJENA", "POS_PRINT_CIJENA"), SetControlStatic("KOL", "POS_PRINT_KOL"), SetControlStatic("IZNOS", "POS_PRINT_IZNOS"))
                    Call PRINT_NO_DELAY_NORMAL_ENTER()
                End If


                Call PRINT_NO_DELAY_NORMAL_FULLLINE()
                Call PRINT_NO_DELAY_NORMAL_ENTER()

                ' Flat mode: every row is counted into the grand totals and then printed in order,
                ' with no group headings or subtotals.
                If in_OBJ.GROUP_LEVEL = 0 Then
                    '--gprupa 1
                    For iCount = 0 To iCount_table - 1

                        ' Unit price comes from BA_MPC_WITH_DISCOUNT and the line amount from
                        ' PRODAJNI_IZNOS. The printed amount is taken from the row, not computed
                        ' as price times quantity.
                        DBL_IMPUT_ZA_MPC = GetValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "BA_MPC_WITH_DISCOUNT")
                        DBL_IMPUT_ZA_KOLICINA = GetValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "KOLICINA")
                        DBL_IMPUT_ZA_IZNOS = GetValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "PRODAJNI_IZNOS")
                        str_IMPUT_NAME = GetValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "ART_NAZIV")
                        str_IMPUT_AG_NAME = GetValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "AG_NAME")
                        str_IMPUT_AGM_NAME = GetValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "AGM_NAME")
                        STR_SIFRA = GetStringValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "ART_SIFRA")

                        dbl_SUM_OF_IZNOS += DBL_IMPUT_ZA_IZNOS
                        dbl_SUM_OF_KOLICINA += DBL_IMPUT_ZA_KOLICINA
                        If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = False Then

                            If G_Postavke_DB.SET_SIFRA_ISPIS Then
                                ' "####,##0.00" gives thousands grouping and exactly two decimals,
                                ' e.g. 1234.5 prints as 1,234.50, with separators taken from the
                                ' current culture.
                                Call PRINT_NORMAL_4_COLUMNS(STR_SIFRA & "-" & str_IMPUT_NAME, DBL_IMPUT_ZA_MPC.ToString("####,##0.00"), DBL_IMPUT_ZA_KOLICINA.ToString("####,##0.00"), DBL_IMPUT_ZA_IZNOS.ToString("####,##0.00"))
                            Else
                                Call PRINT_NORMAL_4_COLUMNS(str_IMPUT_NAME, DBL_IMPUT_ZA_MPC.ToString("####,##0.00"), DBL_IMPUT_ZA_KOLICINA.ToString("####,##0.00"), DBL_IMPUT_ZA_IZNOS.ToString("####,##0.00"))
                            End If
                            Call PRINT_NO_DELAY_NORMAL_ENTER()
                        Else
                            ' Two-line mode: the optional code and the name go on their own line,
                            ' and the three numbers follow right-aligned on the next.
                            If G_Postavke_DB.SET_SIFRA_ISPIS Then
                                Call PRINT_NORMAL(STR_SIFRA & "-" & str_IMPUT_NAME)
                            Else
                                Call PRINT_NORMAL(str_IMPUT_NAME)
                            End If
                            Call PRINT_NO_DELAY_NORMAL_ENTER()
                            Call PRINT_NORMAL_3_COLUMNS_RightAlign(DBL_IMPUT_ZA_MPC.ToString("####,##0.00"), DBL_IMPUT_ZA_KOLICINA.ToString("####,##0.00"), DBL_IMPUT_ZA_IZNOS.ToString("####,##0.00"))
                            Call PRINT_NO_DELAY_NORMAL_ENTER()

                        End If

                    Next
                ElseIf in_OBJ.GROUP_LEVEL = 1 Then

                    '--gprupa 1
                    For iCount = 0 To iCount_table - 1

                        ' Grouping by AG_NAME, traced for the groups A, A, B. Row 1 (A) differs
                        ' from "-" and the sums are 0, so no subtotal prints; header A prints, the
                        ' row prints and the sums become row 1. Row 2 (A) matches and is added.
                        ' Row 3 (B) prints A's subtotal, then header B and the row, and resets the
                        ' sums to row 3. Being last, it then prints B's subtotal.
                        DBL_IMPUT_ZA_MPC = GetValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "BA_MPC_WITH_DISCOUNT")
                        DBL_IMPUT_ZA_KOLICINA = GetValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "KOLICINA")
                        DBL_IMPUT_ZA_IZNOS = GetValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "PRODAJNI_IZNOS")
                        str_IMPUT_NAME = GetValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "ART_NAZIV")
                        str_IMPUT_AG_NAME = GetStringValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "AG_NAME")
                        str_IMPUT_AGM_NAME = GetStringValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "AGM_NAME")
                        STR_SIFRA = GetStringValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "ART_SIFRA")


                        '--
                        If GROUP_CONVERT.Equals(str_IMPUT_AG_NAME) = True Then
                            ' Same group as the previous row: add to the subtotal and print only
                            ' the item line.
                            SUM_KOL_BY_GROUP += DBL_IMPUT_ZA_KOLICINA
                            SUM_IZNOS_BY_GROUP += DBL_IMPUT_ZA_IZNOS

                            If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = False Then

                                If G_Postavke_DB.SET_SIFRA_ISPIS Then
                                    Call PRINT_NORMAL_4_COLUMNS(STR_SIFRA & "-" & str_IMPUT_NAME, DBL_IMPUT_ZA_MPC.ToString("####,##0.00"), DBL_IMPUT_ZA_KOLICINA.ToString("####,##0.00"), DBL_IMPUT_ZA_IZNOS.ToString("####,##0.00"))
                                Else
                                    Call PRINT_NORMAL_4_COLUMNS(str_IMPUT_NAME, DBL_IMPUT_ZA_MPC.ToString("####,##0.00"), DBL_IMPUT_ZA_KOLICINA.ToString("####,##0.00"), DBL_IMPUT_ZA_IZNOS.ToString("####,##0.00"))
                                End If
                                Call PRINT_NO_DELAY_NORMAL_ENTER()
                            Else
                                If G_Postavke_DB.SET_SIFRA_ISPIS Then
                                    Call PRINT_NORMAL(STR_SIFRA & "-" & str_IMPUT_NAME)
                                Else
                                    Call PRINT_NORMAL(str_IMPUT_NAME)
                                End If
                                Call PRINT_NO_DELAY_NORMAL_ENTER()
                                Call PRINT_NORMAL_3_COLUMNS_RightAlign(DBL_IMPUT_ZA_MPC.ToString("####,##0.00"), DBL_IMPUT_ZA_KOLICINA.ToString("####,##0.00"), DBL_IMPUT_ZA_IZNOS.ToString("####,##0.00"))
                                Call PRINT_NO_DELAY_NORMAL_ENTER()

                            End If


                        Else

                            ' The previous group is closed only if its sums are not both zero. On
                            ' the first row this suppresses an empty subtotal before the first
                            ' header, and a group whose quantity and amount both total zero also
                            ' gets no subtotal line.
                            If Not (SUM_KOL_BY_GROUP = 0 And SUM_IZNOS_BY_GROUP = 0) Then

                                'ispis grupe--------------------------------------------
                                Call PRINT_NO_DELAY_NORMAL_FULLLINE()
                                Call PRINT_NO_DELAY_NORMAL_ENTER()
                                Call PRINT_NORMAL_3_COLUMNS_RightAlign("  UKUPNO:", SUM_KOL_BY_GROUP.ToString("####,##0.00"), SUM_IZNOS_BY_GROUP.ToString("####,##0.00"))
                                Call PRINT_NO_DELAY_NORMAL_ENTER()


                            End If

                            ' The group name is printed in bold, then stored in GROUP_CONVERT so
                            ' that following rows with the same name join this group.
                            Call PRINT_NO_DELAY_BOLD_1(str_IMPUT_AG_NAME)

                            GROUP_CONVERT = str_IMPUT_AG_NAME

                            If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = False Then

                                If G_Postavke_DB.SET_SIFRA_ISPIS Then
                                    Call PRINT_NORMAL_4_COLUMNS(STR_SIFRA & "-" & str_IMPUT_NAME, DBL_IMPUT_ZA_MPC.ToString("####,##0.00"), DBL_IMPUT_ZA_KOLICINA.ToString("####,##0.00"), DBL_IMPUT_ZA_IZNOS.ToString("####,##0.00"))
                                Else
                                    Call PRINT_NORMAL_4_COLUMNS(str_IMPUT_NAME, DBL_IMPUT_ZA_MPC.ToString("####,##0.00"), DBL_IMPUT_ZA_KOLICINA.ToString("####,##0.00"), DBL_IMPUT_ZA_IZNOS.ToString("####,##0.00"))
                                End If
                                Call PRINT_NO_DELAY_NORMAL_ENTER()
                            Else
                                If G_Postavke_DB.SET_SIFRA_ISPIS Then
                                    Call PRINT_NORMAL(STR_SIFRA & "-" & str_IMPUT_NAME)
                                Else
                                    Call PRINT_NORMAL(str_IMPUT_NAME)
                                End If
                                Call PRINT_NO_DELAY_NORMAL_ENTER()
                                Call PRINT_NORMAL_3_COLUMNS_RightAlign(DBL_IMPUT_ZA_MPC.ToString("####,##0.00"), DBL_IMPUT_ZA_KOLICINA.ToString("####,##0.00"), DBL_IMPUT_ZA_IZNOS.ToString("####,##0.00"))
                                Call PRINT_NO_DELAY_NORMAL_ENTER()


                            End If


                            ' The subtotal restarts from the opening row's own values rather than
                            ' from zero, so the row that starts a group is counted in it.
                            SUM_IZNOS_BY_GROUP = 0
                            SUM_KOL_BY_GROUP = 0
                            SUM_IZNOS_BY_GROUP += DBL_IMPUT_ZA_IZNOS
                            SUM_KOL_BY_GROUP += DBL_IMPUT_ZA_KOLICINA

                        End If

                        ' After the last row has been printed and counted, the still-open group is
                        ' closed here. This is the only place the final group's subtotal is
                        ' printed, and it prints even when that subtotal is zero.
                        If iCount = iCount_table - 1 Then
                            'ispis grupe----------------------------------------------------
                            Call PRINT_NO_DELAY_NORMAL_FULLLINE()
                            Call PRINT_NO_DELAY_NORMAL_ENTER()
                            Call PRINT_NORMAL_3_COLUMNS_RightAlign("  UKUPNO:", SUM_KOL_BY_GROUP.ToString("####,##0.00"), SUM_IZNOS_BY_GROUP.ToString("####,##0.00"))
                            Call PRINT_NO_DELAY_NORMAL_ENTER()

                        End If

                        ' Grand totals take every row exactly once, after the subtotal logic for
                        ' that row.
                        dbl_SUM_OF_IZNOS += DBL_IMPUT_ZA_IZNOS
                        dbl_SUM_OF_KOLICINA += DBL_IMPUT_ZA_KOLICINA


                    Next


                ElseIf in_OBJ.GROUP_LEVEL = 2 Then

                    '--gprupa 1
                    For iCount = 0 To iCount_table - 1
                        ' Same scheme as level 1, but keyed on AGM_NAME. Item lines here print
                        ' only ART_NAZIV, without ART_SIFRA, whatever SET_SIFRA_ISPIS says,
                        ' although the column heading above still follows that setting.
                        DBL_IMPUT_ZA_MPC = GetValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "BA_MPC_WITH_DISCOUNT")
                        DBL_IMPUT_ZA_KOLICINA = GetValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "KOLICINA")
                        DBL_IMPUT_ZA_IZNOS = GetValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "PRODAJNI_IZNOS")
                        str_IMPUT_NAME = GetValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "ART_NAZIV")
                        str_IMPUT_AG_NAME = GetStringValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "AG_NAME")
                        str_IMPUT_AGM_NAME = GetStringValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "AGM_NAME")
                        STR_SIFRA = GetStringValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "ART_SIFRA")

                        '--
                        If GROUP_CONVERT.Equals(str_IMPUT_AGM_NAME) = True Then
                            ' Row stays in the current AGM_NAME group: accumulate and print the
                            ' item line only.
                            SUM_KOL_BY_GROUP += DBL_IMPUT_ZA_KOLICINA
                            SUM_IZNOS_BY_GROUP += DBL_IMPUT_ZA_IZNOS


                            If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = False Then
                                Call PRINT_NORMAL_4_COLUMNS(str_IMPUT_NAME, DBL_IMPUT_ZA_MPC.ToString("####,##0.00"), DBL_IMPUT_ZA_KOLICINA.ToString("####,##0.00"), DBL_IMPUT_ZA_IZNOS.ToString("####,##0.00"))
                                Call PRINT_NO_DELAY_NORMAL_ENTER()
                            Else
                                Call PRINT_NORMAL(str_IMPUT_NAME)
                                Call PRINT_NO_DELAY_NORMAL_ENTER()
                                Call PRINT_NORMAL_3_COLUMNS_RightAlign(DBL_IMPUT_ZA_MPC.ToString("####,##0.00"), DBL_IMPUT_ZA_KOLICINA.ToString("####,##0.00"), DBL_IMPUT_ZA_IZNOS.ToString("####,##0.00"))
                                Call PRINT_NO_DELAY_NORMAL_ENTER()

                            End If

                        Else

                            ' Closes the previous AGM_NAME group under the same nonzero rule as
                            ' level 1.
                            If Not (SUM_KOL_BY_GROUP = 0 And SUM_IZNOS_BY_GROUP = 0) Then

                                'ispis grupe--------------------------------------------
                                Call PRINT_NO_DELAY_NORMAL_FULLLINE()
                                Call PRINT_NO_DELAY_NORMAL_ENTER()
                                Call PRINT_NORMAL_3_COLUMNS_RightAlign("  UKUPNO:", SUM_KOL_BY_GROUP.ToString("####,##0.00"), SUM_IZNOS_BY_GROUP.ToString("####,##0.00"))
                                Call PRINT_NO_DELAY_NORMAL_ENTER()

                            End If

                            ' Opens the new group with its AGM_NAME in bold and makes it the name
                            ' the following rows are compared against.
                            Call PRINT_NO_DELAY_BOLD_1(str_IMPUT_AGM_NAME)

                            GROUP_CONVERT = str_IMPUT_AGM_NAME

                            If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = False Then
                                Call PRINT_NORMAL_4_COLUMNS(str_IMPUT_NAME, DBL_IMPUT_ZA_MPC.ToString("####,##0.00"), DBL_IMPUT_ZA_KOLICINA.ToString("####,##0.00"), DBL_IMPUT_ZA_IZNOS.ToString("####,##0.00"))
                                Call PRINT_NO_DELAY_NORMAL_ENTER()
                            Else
                                Call PRINT_NORMAL(str_IMPUT_NAME)
                                Call PRINT_NO_DELAY_NORMAL_ENTER()
                                Call PRINT_NORMAL_3_COLUMNS_RightAlign(DBL_IMPUT_ZA_MPC.ToString("####,##0.00"), DBL_IMPUT_ZA_KOLICINA.ToString("####,##0.00"), DBL_IMPUT_ZA_IZNOS.ToString("####,##0.00"))
                                Call PRINT_NO_DELAY_NORMAL_ENTER()
                            End If


                            ' Subtotal restarts with this row's values, as at level 1.
                            SUM_IZNOS_BY_GROUP = 0
                            SUM_KOL_BY_GROUP = 0
                            SUM_IZNOS_BY_GROUP += DBL_IMPUT_ZA_IZNOS
                            SUM_KOL_BY_GROUP += DBL_IMPUT_ZA_KOLICINA

                        End If

                        ' Final subtotal for the last AGM_NAME group, printed after the last row.
                        If iCount = iCount_table - 1 Then
                            'ispis grupe----------------------------------------------------
                            Call PRINT_NO_DELAY_NORMAL_FULLLINE()
                            Call PRINT_NO_DELAY_NORMAL_ENTER()
                            Call PRINT_NORMAL_3_COLUMNS_RightAlign("  UKUPNO:", SUM_KOL_BY_GROUP.ToString("####,##0.00"), SUM_IZNOS_BY_GROUP.ToString("####,##0.00"))
                            Call PRINT_NO_DELAY_NORMAL_ENTER()

                        End If

                        dbl_SUM_OF_IZNOS += DBL_IMPUT_ZA_IZNOS
                        dbl_SUM_OF_KOLICINA += DBL_IMPUT_ZA_KOLICINA


                    Next

                End If

                ' Grand totals are printed for every group level. The amount label includes the
                ' currency from G_Postavke_DB.VALUTA.
                Call PRINT_NO_DELAY_NORMAL_FULLLINE()
                Call PRINT_NO_DELAY_NORMAL_ENTER()
                Call PRINT_NO_DELAY_BOLD_1_LeftAndRight("Ukupno količina:", dbl_SUM_OF_KOLICINA.ToString("####,##0.00"))
                Call PRINT_NO_DELAY_NORMAL_ENTER()
                Call PRINT_NO_DELAY_BOLD_1_LeftAndRight("Ukupno iznos " & G_Postavke_DB.VALUTA & ":", dbl_SUM_OF_IZNOS.ToString("####,##0.00"))
                Call PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            ' The print timestamp comes from Now through DateToString and appears even when the
            ' report had no rows.
            Call PRINT_NO_DELAY_NORMAL(SetControlStatic("Ispis dana:", "POS_PRINT_ISPIS_DANA") & " " & DateToString(Now, True))
            Call PRINT_NO_DELAY_NORMAL_ENTER()

            ' Optional centered footer line, preceded by a blank line.
            If G_Postavke_DB.SET_SHOW_FOOTER_IK Then
                Call PRINT_NORMAL_ENTER()
                Call PRINT_NO_DELAY_NORMAL_Centered("www.pos-vendor.example")
                Call PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            ' Closing order shared by all three reports: end lines, then PRINT_REZAC, then the
            ' interface is closed.
            Call PRINT_NORMAL_END_LINES()
            Call PRINT_REZAC()
            Call PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            ' Any exception closes the interface and returns silently. The caller gets no error,
            ' and whatever was already sent stays printed.
            PRINT_INTERFACE_CLOSE()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Prints one line per DV_IMPUT row under its AG_NAME, with quantity, VP amount (PRODAJNI_VPC)
    ''' and MP amount (PRODAJNI_MPC). Rows are not merged here, so a name supplied on several rows
    ''' appears several times. Only GROUP_LEVEL 0 produces rows.
    ''' </summary>
    Public Sub ISPIS_REKAPITULACIJA_ARTIKLI_PO_GRUPAMA(ByVal in_OBJ As FIN_REPORT)
        Try


            Call PRINT_INTERFACE_OPEN()
            Call PRINT_RESET()

            If Not OLD_Print_HEADER() Then
                Call PRINT_INTERFACE_CLOSE()
                Exit Sub
            End If

            Call PRINT_NORMAL_ENTER()
            Call PRINT_BOLD_2_Centered("LISTA PRODAJE")
            Call PRINT_NORMAL_ENTER()
            Call PRINT_BOLD_1_Centered("- ARTIKLI PO GRUPAMA -")
            Call PRINT_NORMAL_ENTER()
            Call PRINT_NORMAL_ENTER()
            Call PRINT_NORMAL(in_OBJ.FILTER_ISPIS)
            Call PRINT_NORMAL_ENTER()
            Call PRINT_NORMAL_ENTER()

            ' With no rows, the table and all three totals are skipped; the timestamp and end
            ' sequence still print.
            If in_OBJ.DV_IMPUT.Count = 0 Then
                'nema nista
            Else



                Dim iCount_table As Integer = in_OBJ.DV_IMPUT.Count

                Dim str_IMPUT_AG_NAME As String
                Dim str_IMPUT_AGM_NAME As String

                Dim DBL_IMPUT_ZA_KOLICINA As Double
                Dim DBL_IMPUT_ZA_IZNOS_MPC As Double
                Dim DBL_IMPUT_ZA_IZNOS_VPC As Double

                '--ukupno
                Dim dbl_SUM_OF_KOLICINA As Double = 0
                Dim dbl_SUM_OF_IZNOS As Double = 0
                Dim dbl_SUM_OF_IZNOS_VPC As Double = 0

                '--grupe
                Dim GROUP_CONVERT As String = "-"

                Dim icount_GG As Integer

                Call PRINT_NO_DELAY_NORMAL_FULLLINE()
                Call PRINT_NO_DELAY_NORMAL_ENTER()

                Dim SUM_KOL_BY_GROUP As Double = 0
                Dim SUM_IZNOS_BY_GROUP As Double = 0

                ' The headings are literal text, not localized through SetControlStatic. Their
                ' order (quantity, VP, MP) matches the order of the row output below.
                If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = False Then
                    Call PRINT_NORMAL_4_COLUMNS("GRUPA", "Količina", "VP iznos", "MP iznos")
                    Call PRINT_NO_DELAY_NORMAL_ENTER()
                Else
                    Call PRINT_NORMAL("GRUPA")
                    Call PRINT_NO_DELAY_NORMAL_ENTER()
                    Call PRINT_NORMAL_3_COLUMNS_RightAlign("Količina", "VP iznos", "MP iznos")
                    Call PRINT_NO_DELAY_NORMAL_ENTER()
                End If

                Call PRINT_NO_DELAY_NORMAL_FULLLINE()
                Call PRINT_NO_DELAY_NORMAL_ENTER()

                ' Only level 0 has a body. For any other level, the heading and rules still print,
                ' followed by totals of 0.00.
                If in_OBJ.GROUP_LEVEL = 0 Then
                    '--gprupa 1
                    For icount_GG = 0 To iCount_table - 1
                        DBL_IMPUT_ZA_IZNOS_MPC = GetValue(in_OBJ.DV_IMPUT.Item(icount_GG).Row, "PRODAJNI_MPC")

                        DBL_IMPUT_ZA_IZNOS_VPC = GetValue(in_OBJ.DV_IMPUT.Item(icount_GG).Row, "PRODAJNI_VPC")
                        DBL_IMPUT_ZA_KOLICINA = GetValue(in_OBJ.DV_IMPUT.Item(icount_GG).Row, "KOLICINA")
                        str_IMPUT_AG_NAME = GetStringValue(in_OBJ.DV_IMPUT.Item(icount_GG).Row, "AG_NAME")
                        str_IMPUT_AGM_NAME = GetStringValue(in_OBJ.DV_IMPUT.Item(icount_GG).Row, "AGM_NAME")

                        ' All three totals are accumulated before the row is printed, so each row
                        ' is counted once.
                        dbl_SUM_OF_IZNOS += DBL_IMPUT_ZA_IZNOS_MPC
                        dbl_SUM_OF_IZNOS_VPC += DBL_IMPUT_ZA_IZNOS_VPC
                        dbl_SUM_OF_KOLICINA += DBL_IMPUT_ZA_KOLICINA
                        If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = False Then
                            Call PRINT_NORMAL_4_COLUMNS(str_IMPUT_AG_NAME, DBL_IMPUT_ZA_KOLICINA.ToString("####,##0.00"), DBL_IMPUT_ZA_IZNOS_VPC.ToString("####,##0.00"), DBL_IMPUT_ZA_IZNOS_MPC.ToString("####,##0.00"))
                            Call PRINT_NO_DELAY_NORMAL_ENTER()
                        Else
                            ' Two-line mode: the group name on its own line, with the three
                            ' numbers right-aligned beneath.
                            Call PRINT_NORMAL(str_IMPUT_AG_NAME)
                            Call PRINT_NO_DELAY_NORMAL_ENTER()
                            Call PRINT_NORMAL_3_COLUMNS_RightAlign(DBL_IMPUT_ZA_KOLICINA.ToString("####,##0.00"), DBL_IMPUT_ZA_IZNOS_VPC.ToString("####,##0.00"), DBL_IMPUT_ZA_IZNOS_MPC.ToString("####,##0.00"))
                            Call PRINT_NO_DELAY_NORMAL_ENTER()

                        End If

                    Next

                End If

                ' The totals print in the order VPC, quantity, MPC, which differs from the column
                ' order above.
                Call PRINT_NO_DELAY_NORMAL_FULLLINE()
                Call PRINT_NO_DELAY_NORMAL_ENTER()
                Call PRINT_NO_DELAY_BOLD_1_LeftAndRight("Ukupno VPC (" & G_Postavke_DB.VALUTA & "):", dbl_SUM_OF_IZNOS_VPC.ToString("####,##0.00"))
                Call PRINT_NO_DELAY_NORMAL_ENTER()
                Call PRINT_NO_DELAY_BOLD_1_LeftAndRight("Ukupno količina:", dbl_SUM_OF_KOLICINA.ToString("####,##0.00"))
                Call PRINT_NO_DELAY_NORMAL_ENTER()
                Call PRINT_NO_DELAY_BOLD_1_LeftAndRight("Ukupno MPC (" & G_Postavke_DB.VALUTA & "):", dbl_SUM_OF_IZNOS.ToString("####,##0.00"))
                Call PRINT_NO_DELAY_NORMAL_ENTER()


            End If

            ' Timestamp and footer follow the same pattern as the item list.
            Call PRINT_NO_DELAY_NORMAL(SetControlStatic("Ispis dana:", "POS_PRINT_ISPIS_DANA") & " " & DateToString(Now, True))
            Call PRINT_NO_DELAY_NORMAL_ENTER()

            If G_Postavke_DB.SET_SHOW_FOOTER_IK Then
                Call PRINT_NORMAL_ENTER()
                Call PRINT_NO_DELAY_NORMAL_Centered("www.pos-vendor.example")
                Call PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            ' Same closing sequence as the other reports.
            Call PRINT_NORMAL_END_LINES()
            Call PRINT_REZAC()
            Call PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            ' Errors end the report silently after closing the interface.
            PRINT_INTERFACE_CLOSE()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Prints sales per day from rows carrying DATUM_RACUNA, BILL_COUNT and TOTAL_SUM, then a
    ''' summary block. The averages in that summary come from COUNT_TOTAL, COUNT_WORKED and
    ''' VALUE_TOTAL already set on in_OBJ, not from the printed rows.
    ''' </summary>
    Public Sub ISPIS_PRODAJA_PO_DANIMA(ByVal in_OBJ As FIN_REPORT)
        Try
            Call PRINT_INTERFACE_OPEN()
            Call PRINT_RESET()

            If Not OLD_Print_HEADER() Then
                Call PRINT_INTERFACE_CLOSE()
                Exit Sub
            End If

            Call PRINT_NORMAL_ENTER()
            Call PRINT_BOLD_2_Centered("PRODAJA PO DANIMA")
            Call PRINT_NORMAL_ENTER()
            Call PRINT_NORMAL_ENTER()
            Call PRINT_NORMAL(in_OBJ.FILTER_ISPIS)
            Call PRINT_NORMAL_ENTER()
            Call PRINT_NORMAL_ENTER()

            Dim iCount As Integer

            Dim dbl_TOTAL_AMOUNT_TEMP As Double
            Dim dblSUM_TOTAL_AMOUNT As Double = 0
            Dim int_BILL_COUNT As Integer
            Dim dblSUM_BILL_COUNT As Double = 0
            Dim str_DAY_NAME As String
            Dim dbl_PROSJEK_DAY As Double

            Dim dat As Date

            ' The daily table and its total line print only when rows exist; the summary block
            ' below prints in every case.
            If in_OBJ.DV_IMPUT.Count = 0 Then
                'nema nista
            Else

                Dim iCount_table As Integer = in_OBJ.DV_IMPUT.Count

                ' This table uses double rules and the PRINT_NORMAL_* variants throughout.
                Call PRINT_NORMAL_FULLLINE_DOUBLE()
                Call PRINT_NORMAL_ENTER()
                Call PRINT_NORMAL_3_COLUMNS("Datum", "Br. računa", SetControlStatic("IZNOS", "POS_PRINT_IZNOS"))
                Call PRINT_NORMAL_ENTER()
                Call PRINT_NORMAL_FULLLINE_DOUBLE()
                Call PRINT_NORMAL_ENTER()

                For iCount = 0 To iCount_table - 1

                    ' DATUM_RACUNA is converted to Date. The format "dd.MM.yy --> ddd" gives day,
                    ' month and two-digit year, then the abbreviated day name in the current
                    ' culture.
                    dat = GetValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "DATUM_RACUNA")
                    dbl_TOTAL_AMOUNT_TEMP = GetValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "TOTAL_SUM")
                    int_BILL_COUNT = GetValue(in_OBJ.DV_IMPUT.Item(iCount).Row, "BILL_COUNT")
                    str_DAY_NAME = dat.ToString("dd.MM.yy --> ddd")

                    dblSUM_TOTAL_AMOUNT += dbl_TOTAL_AMOUNT_TEMP
                    ' Bill counts are summed into a Double but printed with "####,##0", so no
                    ' decimals appear.
                    dblSUM_BILL_COUNT += int_BILL_COUNT
                    Call PRINT_NORMAL_3_COLUMNS(str_DAY_NAME, int_BILL_COUNT.ToString("####,##0"), dbl_TOTAL_AMOUNT_TEMP.ToString("####,##0.00"))
                    Call PRINT_NORMAL_ENTER()
                Next

                '------ukupan pomak
                Call PRINT_NORMAL_FULLLINE()
                Call PRINT_NORMAL_ENTER()
                ' The table total is the sum of the printed rows only.
                Call PRINT_NORMAL_3_COLUMNS("    UKUPNO:", dblSUM_BILL_COUNT.ToString("####,##0"), dblSUM_TOTAL_AMOUNT.ToString("####,##0.00"))
                Call PRINT_NORMAL_ENTER()

            End If

            ' With no rows, both "Utrženi iznos" lines below show 0.00 because dblSUM_TOTAL_AMOUNT
            ' is never added to.
            Call PRINT_NO_DELAY_NORMAL_ENTER()
            Call PRINT_NO_DELAY_NORMAL_ENTER()

            Call PRINT_NORMAL_LeftAndRight_Smart("Ukupan broj dana:", in_OBJ.COUNT_TOTAL.ToString("####,##0"))
            Call PRINT_NORMAL_ENTER()
            Call PRINT_NORMAL_LeftAndRight_Smart("Utrženi iznos:", dblSUM_TOTAL_AMOUNT.ToString("####,##0.00"))
            Call PRINT_NORMAL_ENTER()

            ' Divides VALUE_TOTAL by COUNT_TOTAL, e.g. 3000 / 30 = 100.00. The guard prints 0.00
            ' when the count is zero or negative instead of dividing.
            If in_OBJ.COUNT_TOTAL > 0 Then
                dbl_PROSJEK_DAY = in_OBJ.VALUE_TOTAL / in_OBJ.COUNT_TOTAL
            Else
                dbl_PROSJEK_DAY = 0
            End If

            Call PRINT_NORMAL_LeftAndRight_Smart("Prosjek po danu:", dbl_PROSJEK_DAY.ToString("####,##0.00"))
            Call PRINT_NORMAL_ENTER()
            Call PRINT_NORMAL_FULLLINE()

            Call PRINT_NORMAL_LeftAndRight_Smart("Broj radnih dana:", in_OBJ.COUNT_WORKED.ToString("####,##0"))
            Call PRINT_NORMAL_ENTER()
            Call PRINT_NORMAL_LeftAndRight_Smart("Utrženi iznos:", dblSUM_TOTAL_AMOUNT.ToString("####,##0.00"))
            Call PRINT_NORMAL_ENTER()

            ' Same average over worked days. With VALUE_TOTAL 3000 and COUNT_WORKED 25 it gives
            ' 120.00, higher than the calendar average whenever fewer days were worked.
            If in_OBJ.COUNT_WORKED > 0 Then
                dbl_PROSJEK_DAY = in_OBJ.VALUE_TOTAL / in_OBJ.COUNT_WORKED
            Else
                dbl_PROSJEK_DAY = 0
            End If

            Call PRINT_NORMAL_LeftAndRight_Smart("Prosjek po danu:", dbl_PROSJEK_DAY.ToString("####,##0.00"))
            Call PRINT_NORMAL_ENTER()

            Call PRINT_NO_DELAY_NORMAL(SetControlStatic("Ispis dana:", "POS_PRINT_ISPIS_DANA") & " " & DateToString(Now, True))
            Call PRINT_NO_DELAY_NORMAL_ENTER()

            ' The footer here has no blank line before it, unlike the other two reports.
            If G_Postavke_DB.SET_SHOW_FOOTER_IK Then
                Call PRINT_NO_DELAY_NORMAL_Centered("www.pos-vendor.example")
                Call PRINT_NO_DELAY_NORMAL_ENTER()
            End If

            ' End lines, then PRINT_REZAC, then close, in the same order as the other reports.
            Call PRINT_NORMAL_END_LINES()
            Call PRINT_REZAC()
            Call PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            PRINT_INTERFACE_CLOSE()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Passes code 12 with no other arguments to WIN_PRINT____START_MAIN. On an exception it still
    ''' calls PRINT_INTERFACE_CLOSE and returns silently.
    ''' </summary>
    Public Sub WIN_PRINT__LADICA()
        Try

            Call WIN_PRINT____START_MAIN(12, Nothing, Nothing, Nothing)

        Catch ex As Exception
            PRINT_INTERFACE_CLOSE()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Runs PRINT_LADICA alone between open and close, with no reset, header or end lines. Errors
    ''' close the interface and return silently.
    ''' </summary>
    Public Sub OLD_PRINT__LADICA()
        Try

            Call PRINT_INTERFACE_OPEN()
            Call PRINT_LADICA()
            Call PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            PRINT_INTERFACE_CLOSE()
            Exit Sub
        End Try
    End Sub

End Class
