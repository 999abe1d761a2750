' Draws three sales recap reports onto a Windows print page: sales per article, sales per article
' group and sales per day. It also holds the low-level text drawing helpers those reports use.
' Each report runs the same sequence: header through WIN_PRINT_HEADER, titles, the FIN_REPORT
' filter text, a table built from the rows of DV_IMPUT, totals, the print timestamp and an
' optional footer. Every WIN_DRIVER_PRINT_* helper draws at the shared vertical cursor
' Cur_Position_Y and then moves it down by the height it used, so the order of calls is the
' top-to-bottom order on the page.
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports DRATATO
Imports DRATATO.mod_Global

Partial Public Class cls_prt_pos_printer

    'WinPrint

    'Default print settings


    Public Sub WIN_PRINT__REKAPITULACIJA_ARTIKLI(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal in_OBJ As FIN_REPORT)
        ' Any exception in the report is caught and discarded, so a failure keeps whatever was
        ' already drawn and silently drops the rest of the report, including the print date and
        ' footer.
        Try
            '--------
            If WIN_PRINT_HEADER(e) = False Then Exit Sub
            '--------
            WIN_DRIVER_PRINT_BOLD_2_Centered(e, "LISTA PRODAJE")
            ' Both title lines are fixed literals, unlike the column headings, which go through
            ' mod_Language.
            WIN_DRIVER_PRINT_BOLD_1_Centered(e, "- ARTIKLI -")
            '---
            WIN_DRIVER_PRINT_NORMAL(e, in_OBJ.FILTER_ISPIS)
            '---
            If in_OBJ.DV_IMPUT.Count <> 0 Then
                Dim i As Integer
                Dim oArtSifra As String
                Dim aArtName As String
                Dim aArtMpc As Double
                Dim aArtPKol As Double
                Dim aArtPIznos As Double
                ' Both group names are read for every row, but only the two grouped branches below
                ' compare or print them.
                Dim aGroupName As String
                Dim aSubGroupName As String
                '--------
                'suma
                Dim SumTotalKol As Double = 0
                ' Grand totals are kept apart from the group subtotals and printed once after the
                ' loop, whatever grouping mode ran.
                Dim SumTotalMPVrijednost As Double = 0
                ' The row count is read once, and both the loops and the last-row test in the
                ' grouped modes use it. If GROUP_LEVEL matches none of the three branches, no rows
                ' are drawn but the grand totals still print as 0.00.
                Dim dv_Count As Integer = in_OBJ.DV_IMPUT.Count
                '---
                Dim GroupNameCheck As String = "-"
                '------
                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                '------
                Dim SumGr_Kol As Double = 0
                ' SumGr_Kol and SumGr_PIznos hold the running subtotal of the group now being
                ' printed. GroupNameCheck starts as "-" and both sums start at zero, so the first
                ' row always opens a group header (unless its name is literally "-"), and no
                ' subtotal is printed before it.
                Dim SumGr_PIznos As Double = 0
                ' The heading layout mirrors the row layout below: either one four-column line, or
                ' a name line followed by a line of three right-aligned number columns.
                If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = False Then
                    ' With SET_SIFRA_ISPIS on, the first heading announces the code-name form that
                    ' each row then prints as code, dash, name.
                    If G_Postavke_DB.SET_SIFRA_ISPIS Then
                        ' Each heading is obtained from mod_Language.SetControlStatic, given the
                        ' literal text as default and a POS_PRINT_* key.
                        WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e,
                                                          mod_Language.SetControlStatic("ŠIFRA-NAZIV ARTIKLA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA", False),
                                                          mod_Language.SetControlStatic("CIJENA", "POS_PRINT_CIJENA", False),
                                                          mod_Language.SetControlStatic("KOL", "POS_PRINT_KOL", False),
                                                          mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                    Else
                        WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e,
                                                          mod_Language.SetControlStatic("NAZIV ARTIKLA", "POS_PRINT_NAZIV_ARTIKLA", False),
                                                          mod_Language.SetControlStatic("CIJENA", "POS_PRINT_CIJENA", False),
                                                          mod_Language.SetControlStatic("KOL", "POS_PRINT_KOL", False),
                                                          mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                    End If    'SET_SIFRA_ISPIS
                    '-
                Else
                    If G_Postavke_DB.SET_SIFRA_ISPIS Then
                        WIN_DRIVER_PRINT_NORMAL(e,
                                                mod_Language.SetControlStatic("ŠIFRA-NAZIV ARTIKLA", "POS_PRINT_SIFRA_NAZIV_ARTIKLA", False))
                    Else
                        WIN_DRIVER_PRINT_NORMAL(e,
                                                mod_Language.SetControlStatic("NAZIV ARTIKLA", "POS_PRINT_NAZIV_ARTIKLA", False))
                    End If

                    ' In two-line mode the number headings get their own right-aligned line, so
                    ' they sit over the numbers on each row's second line.
                    WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e,
                                                                 mod_Language.SetControlStatic("CIJENA", "POS_PRINT_CIJENA", False),
                                                                 mod_Language.SetControlStatic("KOL", "POS_PRINT_KOL", False),
                                                                 mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))

                End If
                '------
                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                '======
                ''------------------------------
                If in_OBJ.GROUP_LEVEL = enGroupLevel.Dive_1_Grupa Then
                    '----------------------
                    For i = 0 To dv_Count - 1
                        '----------------------
                        oArtSifra = GetStringValue(in_OBJ.DV_IMPUT(i).Row, "ART_SIFRA")
                        ' The price column shows BA_MPC_WITH_DISCOUNT and the amount column shows
                        ' PRODAJNI_IZNOS as read. Nothing here multiplies price by quantity, so
                        ' the printed amount is whatever the row holds.
                        aArtMpc = GetValue(in_OBJ.DV_IMPUT(i).Row, "BA_MPC_WITH_DISCOUNT")
                        aArtPKol = GetValue(in_OBJ.DV_IMPUT(i).Row, "KOLICINA")
                        aArtPIznos = GetValue(in_OBJ.DV_IMPUT(i).Row, "PRODAJNI_IZNOS")
                        aArtName = GetValue(in_OBJ.DV_IMPUT(i).Row, "ART_NAZIV")
                        aGroupName = GetValue(in_OBJ.DV_IMPUT(i).Row, "AG_NAME")
                        aSubGroupName = GetValue(in_OBJ.DV_IMPUT(i).Row, "AGM_NAME")
                        ' In the flat list the grand totals are added before drawing. The grouped
                        ' branches add them at the end of each pass instead, which gives the same
                        ' sums.
                        SumTotalMPVrijednost = SumTotalMPVrijednost + aArtPIznos
                        SumTotalKol = SumTotalKol + aArtPKol
                        '
                        If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = False Then
                            If G_Postavke_DB.SET_SIFRA_ISPIS Then
                                ' The format "####,##0.00" gives group separators, at least one
                                ' integer digit and exactly two decimals. For example, 1234.5
                                ' prints as 1,234.50 in a culture with comma grouping and point
                                ' decimals; the separators follow the current culture.
                                WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e,
                                                                  (oArtSifra & "-" & aArtName),
                                                                  aArtMpc.ToString("####,##0.00"),
                                                                  aArtPKol.ToString("####,##0.00"),
                                                                  aArtPIznos.ToString("####,##0.00"))
                            Else
                                WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e,
                                                                  (aArtName),
                                                                  aArtMpc.ToString("####,##0.00"),
                                                                  aArtPKol.ToString("####,##0.00"),
                                                                  aArtPIznos.ToString("####,##0.00"))
                            End If
                            '-
                        Else
                            '1. red NAZIV ARTIKLA
                            If G_Postavke_DB.SET_SIFRA_ISPIS Then
                                ' In two-line mode the first line carries only the (optionally
                                ' code-prefixed) name, and the three numbers follow on their own
                                ' right-aligned line.
                                WIN_DRIVER_PRINT_NORMAL(e,
                                                        (oArtSifra & "-" & aArtName))
                            Else
                                WIN_DRIVER_PRINT_NORMAL(e,
                                                        (aArtName))
                            End If

                            '2. red CIJENA---KOLICINA---IZNOS
                            WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e,
                                                                         aArtMpc.ToString("####,##0.00"),
                                                                         aArtPKol.ToString("####,##0.00"),
                                                                         aArtPIznos.ToString("####,##0.00"))
                        End If
                        '------------
                    Next
                    '-------------------
                ElseIf in_OBJ.GROUP_LEVEL = enGroupLevel.Dive_2_Grupe Then
                    '------------------
                    For i = 0 To dv_Count - 1
                        '----------------
                        oArtSifra = GetStringValue(in_OBJ.DV_IMPUT(i).Row, "ART_SIFRA")
                        aArtMpc = GetValue(in_OBJ.DV_IMPUT(i).Row, "BA_MPC_WITH_DISCOUNT")
                        aArtPKol = GetValue(in_OBJ.DV_IMPUT(i).Row, "KOLICINA")
                        aArtPIznos = GetValue(in_OBJ.DV_IMPUT(i).Row, "PRODAJNI_IZNOS")
                        aArtName = GetValue(in_OBJ.DV_IMPUT(i).Row, "ART_NAZIV")
                        ' Group names are read as strings here because AG_NAME is compared with
                        ' GroupNameCheck below; in this mode only AG_NAME drives the breaks.
                        aGroupName = GetStringValue(in_OBJ.DV_IMPUT(i).Row, "AG_NAME")
                        aSubGroupName = GetStringValue(in_OBJ.DV_IMPUT(i).Row, "AGM_NAME")
                        '
                        If GroupNameCheck.Equals(aGroupName) = True Then
                            SumGr_Kol = SumGr_Kol + aArtPKol
                            SumGr_PIznos = SumGr_PIznos + aArtPIznos
                            '
                            If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = False Then
                                If G_Postavke_DB.SET_SIFRA_ISPIS Then
                                    WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e,
                                                                      (oArtSifra & "-" & aArtName),
                                                                      aArtMpc.ToString("####,##0.00"),
                                                                      aArtPKol.ToString("####,##0.00"),
                                                                      aArtPIznos.ToString("####,##0.00"))
                                Else
                                    WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e,
                                                                      (aArtName),
                                                                      aArtMpc.ToString("####,##0.00"),
                                                                      aArtPKol.ToString("####,##0.00"),
                                                                      aArtPIznos.ToString("####,##0.00"))
                                End If
                                '-
                            Else
                                '1. red NAZIV ARTIKLA
                                If G_Postavke_DB.SET_SIFRA_ISPIS Then
                                    WIN_DRIVER_PRINT_NORMAL(e,
                                                            (oArtSifra & "-" & aArtName))
                                Else
                                    WIN_DRIVER_PRINT_NORMAL(e,
                                                            (aArtName))
                                End If

                                '2. red CIJENA---KOLICINA---IZNOS
                                WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e,
                                                                             aArtMpc.ToString("####,##0.00"),
                                                                             aArtPKol.ToString("####,##0.00"),
                                                                             aArtPIznos.ToString("####,##0.00"))

                            End If
                            '--
                        Else
                            '--
                            If Not (SumGr_Kol = 0 And SumGr_PIznos = 0) Then
                                ' The previous group's subtotal is skipped when both its quantity
                                ' and amount are zero. This suppresses an empty subtotal before
                                ' the first group, and also hides the subtotal of a real group
                                ' whose rows sum to zero in both.
                                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                                WIN_DRIVER_PRINT_NORMAL_3_COLUMNS(e,
                                                                  "  UKUPNO:",
                                                                  SumGr_Kol.ToString("####,##0.00"),
                                                                  SumGr_PIznos.ToString("####,##0.00"))
                            End If

                            ' The new group's header goes above its first row. GroupNameCheck is
                            ' updated right after, so the following rows of the same group take
                            ' the matching branch.
                            WIN_DRIVER_PRINT_BOLD_1(e, "Grupa: " & aGroupName)
                            GroupNameCheck = aGroupName
                            '---
                            If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = False Then
                                If G_Postavke_DB.SET_SIFRA_ISPIS Then
                                    WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e,
                                                                      (oArtSifra & "-" & aArtName),
                                                                      aArtMpc.ToString("####,##0.00"),
                                                                      aArtPKol.ToString("####,##0.00"),
                                                                      aArtPIznos.ToString("####,##0.00"))
                                Else
                                    WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e,
                                                                      (aArtName),
                                                                      aArtMpc.ToString("####,##0.00"),
                                                                      aArtPKol.ToString("####,##0.00"),
                                                                      aArtPIznos.ToString("####,##0.00"))
                                End If
                                '-
                            Else
                                '1. red NAZIV ARTIKLA
                                If G_Postavke_DB.SET_SIFRA_ISPIS Then
                                    WIN_DRIVER_PRINT_NORMAL(e,
                                                            (oArtSifra & "-" & aArtName))
                                Else
                                    WIN_DRIVER_PRINT_NORMAL(e,
                                                            (aArtName))
                                End If

                                '2. red CIJENA---KOLICINA---IZNOS
                                WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e,
                                                                             aArtMpc.ToString("####,##0.00"),
                                                                             aArtPKol.ToString("####,##0.00"),
                                                                             aArtPIznos.ToString("####,##0.00"))
                            End If
                            '--
                            SumGr_PIznos = 0
                            ' The subtotal restarts from the current row's values, because this
                            ' row already belongs to the newly opened group. Resetting without
                            ' adding it back would leave every group's first row out of its
                            ' subtotal.
                            SumGr_Kol = 0
                            '--
                            SumGr_Kol = SumGr_Kol + aArtPKol
                            SumGr_PIznos = SumGr_PIznos + aArtPIznos
                            '-
                        End If
                        'kraj grupe 1---
                        If i = (dv_Count - 1) Then
                            'zadnji proizvod nova grupa ili stara u iznosu ispisi
                            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                            ' Only the last row triggers the closing subtotal, which covers
                            ' whichever group is open at the end, whether it began on this row or
                            ' earlier. With a single row, its group gets one header and one
                            ' subtotal.
                            WIN_DRIVER_PRINT_NORMAL_3_COLUMNS(e,
                                                              "  UKUPNO:",
                                                              SumGr_Kol.ToString("####,##0.00"),
                                                              SumGr_PIznos.ToString("####,##0.00"))

                        End If
                        ' Grand totals are added once per row after the group bookkeeping,
                        ' whichever branch ran. They therefore equal the sum of all group
                        ' subtotals, including any that were hidden for being zero.
                        SumTotalMPVrijednost = SumTotalMPVrijednost + aArtPIznos
                        SumTotalKol = SumTotalKol + aArtPKol
                        '---------
                    Next
                    '-----------------------
                ElseIf in_OBJ.GROUP_LEVEL = enGroupLevel.Dive_2_Subrupe Then
                    '---------------------
                    For i = 0 To dv_Count - 1
                        '----------------
                        oArtSifra = GetStringValue(in_OBJ.DV_IMPUT(i).Row, "ART_SIFRA")
                        aArtMpc = GetValue(in_OBJ.DV_IMPUT(i).Row, "BA_MPC_WITH_DISCOUNT")
                        aArtPKol = GetValue(in_OBJ.DV_IMPUT(i).Row, "KOLICINA")
                        aArtPIznos = GetValue(in_OBJ.DV_IMPUT(i).Row, "PRODAJNI_IZNOS")
                        aArtName = GetValue(in_OBJ.DV_IMPUT(i).Row, "ART_NAZIV")
                        aGroupName = GetStringValue(in_OBJ.DV_IMPUT(i).Row, "AG_NAME")
                        aSubGroupName = GetStringValue(in_OBJ.DV_IMPUT(i).Row, "AGM_NAME")
                        '---
                        If GroupNameCheck.Equals(aSubGroupName) = True Then
                            SumGr_Kol = SumGr_Kol + aArtPKol
                            SumGr_PIznos = SumGr_PIznos + aArtPIznos
                            'ZASTITA!
                            If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = False Then
                                If G_Postavke_DB.SET_SIFRA_ISPIS Then
                                    WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e,
                                                                      (oArtSifra & "-" & aArtName),
                                                                      aArtMpc.ToString("####,##0.00"),
                                                                      aArtPKol.ToString("####,##0.00"),
                                                                      aArtPIznos.ToString("####,##0.00"))
                                Else
                                    WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e,
                                                                      (aArtName),
                                                                      aArtMpc.ToString("####,##0.00"),
                                                                      aArtPKol.ToString("####,##0.00"),
                                                                      aArtPIznos.ToString("####,##0.00"))
                                End If
                                '-
                            Else
                                '1. red NAZIV ARTIKLA
                                If G_Postavke_DB.SET_SIFRA_ISPIS Then
                                    WIN_DRIVER_PRINT_NORMAL(e,
                                                            (oArtSifra & "-" & aArtName))
                                Else
                                    WIN_DRIVER_PRINT_NORMAL(e,
                                                            (aArtName))
                                End If

                                '2. red CIJENA---KOLICINA---IZNOS
                                WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e,
                                                                             aArtMpc.ToString("####,##0.00"),
                                                                             aArtPKol.ToString("####,##0.00"),
                                                                             aArtPIznos.ToString("####,##0.00"))
                            End If
                        Else

                            '--------
                            If Not (SumGr_Kol = 0 And SumGr_PIznos = 0) Then
                                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                                WIN_DRIVER_PRINT_NORMAL_3_COLUMNS(e,
                                                                  "  UKUPNO:",
                                                                  SumGr_Kol.ToString("####,##0.00"),
                                                                  SumGr_PIznos.ToString("####,##0.00"))

                            End If

                            ' The subgroup header is the bare AGM_NAME, with no "Grupa: " prefix
                            ' as in the group mode.
                            WIN_DRIVER_PRINT_BOLD_1(e, aSubGroupName)
                            GroupNameCheck = aSubGroupName

                            If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = False Then
                                If G_Postavke_DB.SET_SIFRA_ISPIS Then
                                    WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e,
                                                                      (oArtSifra & "-" & aArtName),
                                                                      aArtMpc.ToString("####,##0.00"),
                                                                      aArtPKol.ToString("####,##0.00"),
                                                                      aArtPIznos.ToString("####,##0.00"))
                                Else
                                    WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e,
                                                                      (aArtName),
                                                                      aArtMpc.ToString("####,##0.00"),
                                                                      aArtPKol.ToString("####,##0.00"),
                                                                      aArtPIznos.ToString("####,##0.00"))
                                End If
                                '-
                            Else
                                '1. red NAZIV ARTIKLA
                                If G_Postavke_DB.SET_SIFRA_ISPIS Then
                                    WIN_DRIVER_PRINT_NORMAL(e,
                                                            (oArtSifra & "-" & aArtName))
                                Else
                                    WIN_DRIVER_PRINT_NORMAL(e,
                                                            (aArtName))
                                End If

                                '2. red CIJENA---KOLICINA---IZNOS
                                WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e,
                                                                             aArtMpc.ToString("####,##0.00"),
                                                                             aArtPKol.ToString("####,##0.00"),
                                                                             aArtPIznos.ToString("####,##0.00"))
                            End If
                            '-
                            SumGr_PIznos = 0
                            SumGr_Kol = 0

                            SumGr_Kol = SumGr_Kol + aArtPKol
                            SumGr_PIznos = SumGr_PIznos + aArtPIznos
                            'ZASTITA!
                        End If

                        'kraj grupe 2---
                        If i = (dv_Count - 1) Then
                            'zadnji proizvod nova grupa ili stara u iznosu ispisi
                            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                            WIN_DRIVER_PRINT_NORMAL_3_COLUMNS(e,
                                                              "  UKUPNO:",
                                                              SumGr_Kol.ToString("####,##0.00"),
                                                              SumGr_PIznos.ToString("####,##0.00"))

                        End If
                        SumTotalMPVrijednost = SumTotalMPVrijednost + aArtPIznos
                        SumTotalKol = SumTotalKol + aArtPKol
                        '-
                    Next

                End If
                '--------
                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                'ukupna količina----------------
                WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, "Ukupno količina:", SumTotalKol.ToString("####,##0.00"))
                'ukupan iznos--------------------
                WIN_DRIVER_PRINT_BOLD_1_LeftAndRight(e, "Ukupno iznos(" & G_Postavke_DB.VALUTA & "):", SumTotalMPVrijednost.ToString("####,##0.00"))
            End If
            '---------------------
            WIN_DRIVER_PRINT_NORMAL(e, mod_Language.SetControlStatic("Ispis dana:", "POS_PRINT_ISPIS_DANA", False) + " " & DateToString(Now, True))
            'Forma za ispis stražnje strane
            If G_Postavke_DB.SET_SHOW_FOOTER_IK Then
                ' The footer is a fixed centred line, drawn only when SET_SHOW_FOOTER_IK is on,
                ' and always after the print date.
                WIN_DRIVER_PRINT_NORMAL_Centered(e, "www.softvendor.example")
            End If

        Catch ex As Exception
        End Try
        '---------------
    End Sub
    '----------------------

    Public Sub WIN_PRINT__REKAPITULACIJA_ARTIKLI_PO_GRUPAMA(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal in_OBJ As FIN_REPORT)
        ' Each DV_IMPUT row is drawn as one group line showing quantity, wholesale amount and
        ' retail amount, with no per-article detail or subtotals. Only GROUP_LEVEL Dive_1_Grupa
        ' produces rows; any other level leaves the headings and zero totals. Exceptions are
        ' swallowed here as well.
        Try
            '--------
            If WIN_PRINT_HEADER(e) = False Then Exit Sub
            '--------
            WIN_DRIVER_PRINT_BOLD_2_Centered(e, "LISTA PRODAJE")
            WIN_DRIVER_PRINT_BOLD_1_Centered(e, "- ARTIKLI PO GRUPAMA -")
            '---
            WIN_DRIVER_PRINT_NORMAL(e, in_OBJ.FILTER_ISPIS)
            '---
            If in_OBJ.DV_IMPUT.Count <> 0 Then
                Dim i As Integer
                Dim aArtMpc As Double
                Dim aArtVPC As Double
                Dim aArtPKol As Double
                Dim aGroupName As String
                Dim aSubGroupName As String
                '--------
                'suma
                Dim SumTotalKol As Double = 0
                Dim SumTotalPIznos As Double = 0
                ' SumTotalPIznos collects PRODAJNI_MPC and is printed as the MP total, while
                ' SumTotalMPVrijednost collects PRODAJNI_VPC and is printed as the VP total. The
                ' names do not follow the labels, so check the final total lines before changing
                ' either.
                Dim SumTotalMPVrijednost As Double = 0
                Dim dv_Count As Integer = in_OBJ.DV_IMPUT.Count
                '---
                Dim GroupNameCheck As String = "-"
                '------
                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                '------
                Dim SumGr_Kol As Double = 0
                Dim SumGr_PIznos As Double = 0
                ' These headings are plain literals, not routed through mod_Language. The column
                ' order is group, quantity, VP, MP, the same order the row calls use.
                If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = False Then
                    WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e,
                                                      "GRUPA",
                                                      "Količina",
                                                      "VP iznos",
                                                      "MP iznos")
                    '-
                Else
                    WIN_DRIVER_PRINT_NORMAL(e,
                                                      "GRUPA")
                    WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e,
                                                      "Količina",
                                                      "VP iznos",
                                                      "MP iznos")
                End If
                '------
                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                '------
                If in_OBJ.GROUP_LEVEL = enGroupLevel.Dive_1_Grupa Then
                    '----------------------
                    For i = 0 To dv_Count - 1
                        '----------------------
                        aArtMpc = GetValue(in_OBJ.DV_IMPUT(i).Row, "PRODAJNI_MPC")
                        ' PRODAJNI_MPC and PRODAJNI_VPC are treated as per-row amounts, not unit
                        ' prices: they are printed and summed directly, without multiplying by
                        ' KOLICINA.
                        aArtVPC = GetValue(in_OBJ.DV_IMPUT(i).Row, "PRODAJNI_VPC")
                        aArtPKol = GetValue(in_OBJ.DV_IMPUT(i).Row, "KOLICINA")
                        aGroupName = GetStringValue(in_OBJ.DV_IMPUT(i).Row, "AG_NAME")
                        aSubGroupName = GetStringValue(in_OBJ.DV_IMPUT(i).Row, "AGM_NAME")
                        ' An empty group name is replaced with " - " so the row still shows a
                        ' visible label; the change only affects the printed text.
                        If aGroupName = "" Then aGroupName = " - "
                        'za sumu
                        SumTotalPIznos = SumTotalPIznos + aArtMpc
                        SumTotalMPVrijednost = SumTotalMPVrijednost + aArtVPC
                        SumTotalKol = SumTotalKol + aArtPKol
                        '
                        If varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = False Then
                            WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e,
                                                              aGroupName,
                                                              aArtPKol.ToString("####,##0.00"),
                                                              aArtVPC.ToString("####,##0.00"),
                                                              aArtMpc.ToString("####,##0.00"))
                            '-
                        Else
                            '1. red NAZIV GRUPE
                            WIN_DRIVER_PRINT_NORMAL(e,
                                                              aGroupName)

                            '2. red KOLICINA---VP IZNOS---MP IZNOS
                            WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e,
                                                              aArtPKol.ToString("####,##0.00"),
                                                              aArtVPC.ToString("####,##0.00"),
                                                              aArtMpc.ToString("####,##0.00"))
                        End If
                    Next
                End If
                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                '--------
                WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, "Ukupno količina:", SumTotalKol.ToString("####,##0.00"))
                ' The currency code from G_Postavke_DB.VALUTA goes into both amount labels, and
                ' all three totals use the same two-decimal format as the rows.
                WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, "Ukupno VP iznos(" & G_Postavke_DB.VALUTA & "):", SumTotalMPVrijednost.ToString("####,##0.00"))
                WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, "Ukupno MP iznos(" & G_Postavke_DB.VALUTA & "):", SumTotalPIznos.ToString("####,##0.00"))
            End If
            '---------------------
            WIN_DRIVER_PRINT_NORMAL(e, mod_Language.SetControlStatic("Ispis dana:", "POS_PRINT_ISPIS_DANA", False) + " " & DateToString(Now, True))
            'Forma za ispis stražnje strane
            If G_Postavke_DB.SET_SHOW_FOOTER_IK Then
                WIN_DRIVER_PRINT_NORMAL_Centered(e, "www.softvendor.example")
            End If

        Catch ex As Exception
        End Try
        '---------------
    End Sub
    '----------------------
    Public Sub WIN_PRINT__PRODAJA_PO_DANIMA(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal in_OBJ As FIN_REPORT)
        ' Prints one line per DV_IMPUT row with its date, bill count and day total, then a totals
        ' line. Two summary blocks follow, one over all days of the period and one over working
        ' days only. The day counts and the value the averages divide come from FIN_REPORT fields,
        ' not from the listed rows.
        Try
            '--------
            If WIN_PRINT_HEADER(e) = False Then Exit Sub
            '--------
            WIN_DRIVER_PRINT_BOLD_2_Centered(e, "PRODAJA PO DANIMA")
            '---
            WIN_DRIVER_PRINT_NORMAL(e, in_OBJ.FILTER_ISPIS)
            '---
            If in_OBJ.DV_IMPUT.Count <> 0 Then
                ' The bill count is held as an Integer, so the value read from BILL_COUNT is
                ' converted to Integer on assignment.
                Dim iBrojRacuna As Integer
                Dim iIznosRacuna As Double
                Dim DateRacun As Date

                '--------

                'suma
                Dim SumBillCount As Double = 0
                ' SumBillCount is a Double even though it only adds Integer counts; it prints with
                ' "####,##0", so no decimals appear.
                Dim SumIznosRacuna As Double = 0
                Dim DatumRacuna As String
                Dim k As Integer
                Dim dv_Count As Integer = in_OBJ.DV_IMPUT.Count
                '------
                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                '------
                WIN_DRIVER_PRINT_NORMAL_3_COLUMNS(e,
                                                  "Datum",
                                                  "Br. računa",
                                                  mod_Language.SetControlStatic("IZNOS", "POS_PRINT_IZNOS", False))
                '------
                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                '------
                Dim dAvg As Double
                ' Rows print in the order the view supplies them; nothing here sorts them by date.
                For k = 0 To dv_Count - 1
                    '----------------------
                    DateRacun = GetValue(in_OBJ.DV_IMPUT(k).Row, "DATUM_RACUNA")
                    ' TOTAL_SUM is the day's amount and BILL_COUNT the number of bills that day;
                    ' both feed the totals line after the loop.
                    iIznosRacuna = GetValue(in_OBJ.DV_IMPUT(k).Row, "TOTAL_SUM")
                    iBrojRacuna = GetValue(in_OBJ.DV_IMPUT(k).Row, "BILL_COUNT")
                    '--------------
                    SumBillCount = SumBillCount + iBrojRacuna
                    ' Each date prints as two-digit day, month and year joined by dots, then the
                    ' literal "->" and the current culture's abbreviated weekday name. The bill
                    ' count gets no decimals and the amount gets two.
                    SumIznosRacuna = SumIznosRacuna + iIznosRacuna
                    '-
                    DatumRacuna = DateRacun.ToString("dd.MM.yy -> ddd")
                    '------------
                    WIN_DRIVER_PRINT_NORMAL_3_COLUMNS(e,
                                                      DatumRacuna,
                                                      iBrojRacuna.ToString("####,##0"),
                                                      iIznosRacuna.ToString("####,##0.00"))
                    '-------------------
                Next
                ' The totals line adds up exactly the lines listed above: every bill count and
                ' every day amount.
                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                WIN_DRIVER_PRINT_NORMAL_3_COLUMNS(e,
                                                  "    UKUPNO:",
                                                  SumBillCount.ToString("####,##0"),
                                                  SumIznosRacuna.ToString("####,##0.00"))

                ' The number of days printed is COUNT_TOTAL, which need not equal the number of
                ' lines listed above.
                WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, "Ukupan broj dana:", in_OBJ.COUNT_TOTAL.ToString("####,##0"))
                WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, "Utrženi iznos:", SumIznosRacuna.ToString("####,##0.00"))
                ' The average per day divides VALUE_TOTAL by COUNT_TOTAL, and zero days give 0
                ' instead of a division; for example, 1500 over 30 days gives 50.00. The amount
                ' printed just above is the row sum, so the two agree only when VALUE_TOTAL equals
                ' that sum.
                If in_OBJ.COUNT_TOTAL > 0 Then dAvg = in_OBJ.VALUE_TOTAL / in_OBJ.COUNT_TOTAL Else dAvg = 0
                WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, "Prosjek po danu:", dAvg.ToString("####,##0.00"))

                WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
                'radni dani--------------------
                WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, "Broj radnih dana:", in_OBJ.COUNT_WORKED.ToString("####,##0"))
                WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, "Utrženi iznos:", SumIznosRacuna.ToString("####,##0.00"))
                ' The working-day block repeats the row-sum amount but divides VALUE_TOTAL by
                ' COUNT_WORKED; with 1500 and 25 worked days the average is 60.00, and zero worked
                ' days give 0.
                If in_OBJ.COUNT_WORKED > 0 Then dAvg = in_OBJ.VALUE_TOTAL / in_OBJ.COUNT_WORKED Else dAvg = 0
                WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(e, "Prosjek po danu:", dAvg.ToString("####,##0.00"))
            End If
            '---------------------
            WIN_DRIVER_PRINT_NORMAL(e, mod_Language.SetControlStatic("Ispis dana:", "POS_PRINT_ISPIS_DANA", False) + " " & DateToString(Now, True))
            'Forma za ispis stražnje strane
            If G_Postavke_DB.SET_SHOW_FOOTER_IK Then
                WIN_DRIVER_PRINT_NORMAL_Centered(e, "www.softvendor.example")
            End If

        Catch ex As Exception
        End Try
        '---------------
    End Sub
    '----------------------
    Private Sub WIN_DRIVER_PRINT_NORMAL(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal PrintText As String)
        ' Uses the shared rectangle v_Rect_FullLine, overwriting its Y and Height but leaving X
        ' and Width as last set, so horizontal placement comes from that rectangle's earlier
        ' setup. The height is measured without a width limit, so it is the height of the text's
        ' own lines, and the cursor moves down by exactly that amount.
        v_Rect_FullLine.Y = Cur_Position_Y
        v_Rect_FullLine.Height = e.Graphics.MeasureString(PrintText, v_Font_Normal).Height
        '-----------
        '-Grade Startegy BLACK COLOR and normal orientation LEFT 
        e.Graphics.DrawString(PrintText, v_Font_Normal, Brushes.Black, v_Rect_FullLine, strFormat_LEFT)
        '----------nova linija------
        Cur_Position_Y = Cur_Position_Y + v_Rect_FullLine.Height 'Get Next line
        '--------------------
    End Sub
    '----------------------
    Private Sub WIN_DRIVER_PRINT_NORMAL_MULTILINE(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal PrintText As String)
        ' Measures the text against a box one POS line wide, using the overload that reports how
        ' many characters fit, and draws only that prefix. Any remaining characters are dropped.
        ' Unlike the report methods, a failure here shows a message box titled "Error 16" instead
        ' of being swallowed.
        Try


            '----------------------
            'WRAP TEXT---
            Dim charFit As Integer
            Dim linesFilled As Integer
            Dim strFormat_WrapText As New System.Drawing.StringFormat
            ' The box height is the margin area less one line of the normal font, which caps how
            ' much wrapped text a single call can place. The width is the driver's POS line width
            ' constant.
            Dim PageSize As New SizeF(_FOOL_WIDTH_DRIVER_POS, e.MarginBounds.Height - v_Font_Normal.GetHeight(e.Graphics))
            ' Trimming is set to character, so a line that does not fit completely is cut between
            ' characters rather than at a word.
            strFormat_WrapText.Trimming = StringTrimming.Character
            Dim size As System.Drawing.SizeF = e.Graphics.MeasureString(PrintText, v_Font_Normal, PageSize, strFormat_WrapText, charFit, linesFilled)
            ' charFit is smaller than the text length when the box runs out of room; Substring
            ' keeps only the fitted prefix, so overflow text is not printed anywhere.
            Dim StringWrapped As String = PrintText.Substring(0, charFit)
            'print wrapped text---
            Dim rect = New System.Drawing.RectangleF(_LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left, Cur_Position_Y, _FOOL_WIDTH_DRIVER_POS, size.Height)
            e.Graphics.DrawString(StringWrapped, v_Font_Normal, Brushes.Black, rect, strFormat_WrapText)
            ' The cursor moves down by the whole wrapped block, not by one line, so the next call
            ' starts below the last wrapped line.
            Cur_Position_Y = Cur_Position_Y + (size.Height)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 16", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    '----------------------
    Private Sub WIN_DRIVER_PRINT_NORMAL_MULTILINE_CENTER(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal PrintText As String)
        ' Measures and truncates exactly like WIN_DRIVER_PRINT_NORMAL_MULTILINE. Only the drawing
        ' step differs: it uses strFormat_CENTERED instead of the wrap format used for measuring.
        Try
            '----------------------
            'WRAP TEXT---
            Dim charFit As Integer
            Dim linesFilled As Integer
            Dim strFormat_WrapText As New System.Drawing.StringFormat
            Dim PageSize As New SizeF(_FOOL_WIDTH_DRIVER_POS, e.MarginBounds.Height - v_Font_Normal.GetHeight(e.Graphics))
            strFormat_WrapText.Trimming = StringTrimming.Character
            Dim size As System.Drawing.SizeF = e.Graphics.MeasureString(PrintText, v_Font_Normal, PageSize, strFormat_WrapText, charFit, linesFilled)
            Dim StringWrapped As String = PrintText.Substring(0, charFit)
            'print wrapped text---
            Dim rect = New System.Drawing.RectangleF(_LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left, Cur_Position_Y, _FOOL_WIDTH_DRIVER_POS, size.Height)
            e.Graphics.DrawString(StringWrapped, v_Font_Normal, Brushes.Black, rect, strFormat_CENTERED)
            Cur_Position_Y = Cur_Position_Y + (size.Height)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 16", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    '----------------------
    Private Sub WIN_DRIVER_PRINT_NORMAL_Centered(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal InText As String)
        ' Handles the cursor and the shared v_Rect_FullLine the same way as
        ' WIN_DRIVER_PRINT_NORMAL, but draws with strFormat_CENTERED; the three reports use it for
        ' their footer line.
        v_Rect_FullLine.Y = Cur_Position_Y
        v_Rect_FullLine.Height = e.Graphics.MeasureString(InText, v_Font_Normal).Height
        '-Grade Startegy BLACK COLOR and normal orientation CENTER 
        e.Graphics.DrawString(InText, v_Font_Normal, Brushes.Black, v_Rect_FullLine, strFormat_CENTERED)
        '----------nova linija------
        Cur_Position_Y = Cur_Position_Y + v_Rect_FullLine.Height 'Get Next line
        '----------------------
    End Sub


    '----------

    '---------------------------------
End Class
