' Prints receipts, reports and a printer-setup test page through the Windows print driver.
' WIN_PRINT____START_MAIN stores a print index and up to three job objects in class fields, builds
' fresh fonts and a PrintDocument with zero margins, and calls Print(). During that call the
' PrintPage handler recomputes the layout rectangles from the page bounds, resets the vertical
' position and picks a drawing routine from the stored index. The job fields, fonts, string
' formats, rectangles and Cur_Position_Y are shared class state, so they must be set before the
' PrintPage event reads them. A small helper also turns "+"-joined text with chr(n) tokens into
' raw control characters.
Option Explicit On
Imports DRATATO

Partial Public Class cls_prt_pos_printer

    ' *** DEKLARACIJE ***************************************************************************************

    'GLOBALNA VARIJABLA USED FOR MEM LINE POSITION IN YAXIS


    'DECLS FROM COMM_INTERFACE OBJ

    ' *****************************************************************************************************




    ' *** DODAJE SE OVER POLJA NOVE PODATKE ZA RACUN ********************************************************    
    Public Sub WIN_PRINT_KONOBAR_TISAK_RACUNA_NO_DELAY(ByVal e As System.Drawing.Printing.PrintPageEventArgs, InObj As FIN_Bill)

        ' Picks the receipt layout from the bill type ID: 7 and 8 go to the MP routine, 1, 4, 9,
        ' 10 and 11 go to the VP routine, and 2 and 5 go to the AVANS routine; any other ID falls
        ' through and draws nothing on the page.
        If (InObj.BILL_TYPE_ID = 7 Or InObj.BILL_TYPE_ID = 8) Then
            WIN_PRINT_KONOBAR_TISAK_RACUNA_NO_DELAY_MP(e, InObj)

        ElseIf (InObj.BILL_TYPE_ID = 1 Or InObj.BILL_TYPE_ID = 4 Or InObj.BILL_TYPE_ID = 9 Or InObj.BILL_TYPE_ID = 10 Or InObj.BILL_TYPE_ID = 11) Then
            WIN_PRINT_KONOBAR_TISAK_RACUNA_NO_DELAY_VP(e, InObj)

        ElseIf (InObj.BILL_TYPE_ID = 2 Or InObj.BILL_TYPE_ID = 5) Then
            WIN_PRINT_KONOBAR_TISAK_RACUNA_NO_DELAY_AVANS(e, InObj)

        End If

    End Sub
    ' *********************************************************************************************************

    ' *** UNIKATAN TEXT ZA ISPIS NA PRINTERT ******************************************************************    
    Public Function GetControlStringForPrinter(ByVal inString As String) As String
        Try
            Dim Retval As String = ""

            ' Empty input returns at once, so the split and parsing loops never run on it.
            If (inString = "") Then
                Return ""
            End If

            ' The "+" separates tokens, so "Chr(27)+Chr(64)" becomes the two tokens "Chr(27)" and
            ' "Chr(64)".
            Dim ListOfCommands() As String = inString.Split("+")

            Dim L_COMMAND_COUNT As Integer = ListOfCommands.Length

            Dim i As Integer

            For i = 0 To L_COMMAND_COUNT - 1

                ' Tokens are lowercased and trimmed so that "CHR(27) " still matches the "chr("
                ' test below; literal text tokens are lowercased too.
                ListOfCommands(i) = ListOfCommands(i).ToLower.Trim

            Next

            For i = 0 To L_COMMAND_COUNT - 1

                If (ListOfCommands(i).StartsWith("chr(")) Then

                    ' Strips the leading "chr(" and then the final character, which is expected to
                    ' be ")", leaving only the number; for "chr(27)" this gives "27" and appends
                    ' Chr(27).
                    ListOfCommands(i) = ListOfCommands(i).Remove(0, 4)
                    ListOfCommands(i) = ListOfCommands(i).Remove(ListOfCommands(i).Length - 1, 1)
                    ' If the remainder is not a number, or is outside the range Chr accepts, an
                    ' exception is thrown and the Catch returns "" for the whole input, not only
                    ' for the bad token.
                    Retval = Retval & Chr(CInt(ListOfCommands(i)))
                Else
                    ' Non-chr tokens are appended as plain text with the "+" separators dropped,
                    ' so "chr(27)+ab" yields Chr(27) followed by "ab".
                    Retval = Retval & ListOfCommands(i)

                End If

            Next
            Return Retval

        Catch ex As Exception

            Return ""

        End Try
    End Function
    ' **********************************************************************************************************

    ' *** WIN_PRINT___T_E_S_T ( PRINTER SETUP ) ****************************************************************
    Public Sub WIN_PRINT___T_E_S_T(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal In_Obj As cls_settings_printer_info)

        Try
            ' The test page is built in fixed order: title, printer identity and interface,
            ' character-count settings for each font, the configured control strings, and finally
            ' sample lines in every layout the driver routines offer.
            WIN_DRIVER_PRINT_BOLD_2_Centered(e, "TELRAVO_PRINT_TEST")
            WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)


            ' ********   
            WIN_DRIVER_PRINT_NORMAL_Centered(e, str_PRINT_Cap_PRINTER)
            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

            ' ********   
            Select Case In_Obj.CurrentPRINTER_INTERFACE

                ' The printer name comes from CurrentPRINTER_NAME for interface codes 10 and 20,
                ' from WinCurrentPRINTER_Name for 40, and is blank for 30; any other code prints
                ' no name line.
                Case 10
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_NAZIV_PRINTERA, In_Obj.CurrentPRINTER_NAME)

                Case 20
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_NAZIV_PRINTERA, In_Obj.CurrentPRINTER_NAME)

                Case 30
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_NAZIV_PRINTERA, "")

                Case 40
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_NAZIV_PRINTERA, In_Obj.WinCurrentPRINTER_Name)

            End Select

            Select Case In_Obj.CurrentPRINTER_INTERFACE

                Case 10
                    ' Code 10 is labelled with str_PRINT_COM and is the only case that also prints
                    ' a port speed; code 20 prints a port without a speed, and codes 30 and 40
                    ' print only the interface label.
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_SUCELJE_PRINTERA, str_PRINT_COM)
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_BROJ_PORTA, In_Obj.CurrentPRINTER_PORT)
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_BRZINA_PORTA, In_Obj.CurrentPRINTER_PORT_SPEED)

                Case 20
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_SUCELJE_PRINTERA, str_PRINT_LPT)
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_BROJ_PORTA, In_Obj.CurrentPRINTER_PORT)

                Case 30
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_SUCELJE_PRINTERA, str_PRINT_DATOTEKA)

                Case 40
                    WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_SUCELJE_PRINTERA, str_PRINT_DRIVER)

            End Select

            ' A value of -1 marks an unset code page, which is printed as an empty value rather
            ' than as "-1".
            If (In_Obj.CurrentPRINTER_KODNA_STRANICA <> -1) Then
                WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_KODNA_STRANICA, In_Obj.CurrentPRINTER_KODNA_STRANICA)
            Else
                WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_KODNA_STRANICA, "")
            End If

            ' The same -1 rule applies to the print delay.
            If (In_Obj.CurrentPRINTER_PrintDelay_ms <> -1) Then

                WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_KASNJENJE_ISPISA, In_Obj.CurrentPRINTER_PrintDelay_ms)
            Else
                WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_KASNJENJE_ISPISA, "")

            End If

            WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

            ' ********   
            WIN_DRIVER_PRINT_NORMAL_Centered(e, str_PRINT_Cap_BROJ_ZNAKOVA)
            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

            WIN_DRIVER_PRINT_NORMAL_Centered(e, "NORMAL")

            ' NORMAL shows its total plus two- and three-column character settings, while the two
            ' bold fonts below show only their total and two-column settings.
            WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, SetControlStatic("Ukupno", "POS_PRINT_UKUPNO", False) & " " & G_Postavke_DB.VALUTA & ":", In_Obj.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER)
            WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_2_KOLONE, In_Obj.PrintSettingsObj.var_ChNr_NORMAL_LEFT_STRING & ", " & In_Obj.PrintSettingsObj.var_ChNr_NORMAL_RIGHT_STRING)
            WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_3_KOLONE, In_Obj.PrintSettingsObj.var_ChNr_NORMAL_COL1_STRING & ", " & In_Obj.PrintSettingsObj.var_ChNr_NORMAL_COL2_STRING & ", " & In_Obj.PrintSettingsObj.var_ChNr_NORMAL_COL3_STRING)

            WIN_DRIVER_PRINT_NORMAL_Centered(e, "BOLD 1")

            WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, SetControlStatic("Ukupno (" & G_Postavke_DB.VALUTA & "):", "POS_PRINT_UKUPNO", False), In_Obj.PrintSettingsObj.var_ChNr_BOLD_1_TOTALNUMBER)
            WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_2_KOLONE, In_Obj.PrintSettingsObj.var_ChNr_BOLD_1_LEFT_STRING & ", " & In_Obj.PrintSettingsObj.var_ChNr_BOLD_1_RIGHT_STRING)

            WIN_DRIVER_PRINT_NORMAL_Centered(e, "BOLD 2")

            WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, SetControlStatic("Ukupno (" & G_Postavke_DB.VALUTA & "):", "POS_PRINT_UKUPNO", False), In_Obj.PrintSettingsObj.var_ChNr_BOLD_2_TOTALNUMBER)
            WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_2_KOLONE, In_Obj.PrintSettingsObj.var_ChNr_BOLD_2_LEFT_STRING & ", " & In_Obj.PrintSettingsObj.var_ChNr_BOLD_2_RIGHT_STRING)

            WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

            ' ********   
            WIN_DRIVER_PRINT_NORMAL_Centered(e, str_PRINT_Cap_KONTROLNI_TEXT)
            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

            ' Control strings are printed exactly as configured, in their "+"-joined source form,
            ' and are not passed through GetControlStringForPrinter, so the page shows the text
            ' and does not send the codes.
            WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_TEXT, In_Obj.PrintSettingsObj.CONTROL_SOURCE_TextNormal)
            WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_TEXT_BOLD_1, In_Obj.PrintSettingsObj.CONTROL_SOURCE_TextBold_1)
            WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_TEXT_BOLD_2, In_Obj.PrintSettingsObj.CONTROL_SOURCE_TextBold_2)
            WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_OTVARANJE_LADICE, In_Obj.PrintSettingsObj.CONTROL_SOURCE_Ladica)
            WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, str_PRINT_REZAC_PAPIRA, In_Obj.PrintSettingsObj.CONTROL_SOURCE_Rezac)

            WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

            ' ********   
            WIN_DRIVER_PRINT_NORMAL_Centered(e, str_PRINT_Cap_TEST_ISPISA)
            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

            ' Each sample line calls a different driver routine, so a misplaced rectangle or a
            ' wrong font shows up directly on paper.
            WIN_DRIVER_PRINT_NORMAL(e, "NORMAL TEXT")
            WIN_DRIVER_PRINT_NORMAL_Centered(e, "NORMAL CENTERED")
            WIN_DRIVER_PRINT_NORMAL_LeftAndRight(e, "NORMAL LEFT", "NORMAL RIGHT")
            WIN_DRIVER_PRINT_NORMAL_RightAlign(e, "NORMAL RIGHT")
            WIN_DRIVER_PRINT_NORMAL_LeftAndRight_RightAlign(e, "NOR_RIGHT_L", "NOR_RIGHT_R")

            WIN_DRIVER_PRINT_NORMAL_3_COLUMNS(e, "C3_1", "C3_2", "C3_3")
            WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(e, "CR3_1", "CR3_2", "CR3_3")
            WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(e, "C4_1", "C4_2", "C4_3", "C4_4")
            WIN_DRIVER_PRINT_NORMAL_SUBLINE_RIGHT(e)

            WIN_DRIVER_PRINT_BOLD_1(e, "BOLD 1")
            WIN_DRIVER_PRINT_BOLD_1_Centered(e, "BOLD 1 CENTER")
            WIN_DRIVER_PRINT_BOLD_1_LeftAndRight(e, "BOLD 1 L", "BOLD 1 R")

            WIN_DRIVER_PRINT_BOLD_2(e, "BOLD 2")
            WIN_DRIVER_PRINT_BOLD_2_Centered(e, "BOLD 2 CENTER")
            WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, "BOLD 2 L", "BOLD 2 R")

            WIN_DRIVER_PRINT_NORMAL_END_LINES(e)

        Catch ex As Exception

            ' A failure partway through leaves whatever was already drawn on the page; the
            ' exception is only logged, and the fixed number in the message identifies this
            ' routine in the log.
            mod_Log.ErrorFileWrite("4943022038" & vbNewLine & ex.ToString())

        End Try

    End Sub
    ' ***************************************************************************************************************



    ' *** PRINTER STARTER ***
    Public Sub WIN_PRINT____START_MAIN(ByVal PrintIndex As Integer, ByVal inPrintObj As Object, ByVal AddParam As Object, ByVal AddParam2 As Object)

        ' These fields are the only way the job parameters reach PrintDocument1_PrintPage, which
        ' reads them while Print() runs below, so they must be assigned before the document is
        ' created and printed.
        var_PrintIndex = PrintIndex
        var_PrintObject = inPrintObj
        var_PrintObject2 = AddParam
        var_PrintObject3 = AddParam2

        ' A new document is made for every job, so page settings from an earlier job do not carry
        ' over. PrintDocument1 is WithEvents, so assigning it hooks PrintDocument1_PrintPage (its
        ' Handles clause) to the new document once.
        PrintDocument1 = New System.Drawing.Printing.PrintDocument

        ' Linking the dialog to the new document makes its PrinterSettings the document's
        ' PrinterSettings, so the printer name set through the dialog further down applies to this
        ' job; that assignment must come after this link.
        PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        PageSetupDialog1.Document = PrintDocument1

        ' Fonts are rebuilt from the current printer settings for every job, so a change of font
        ' name or size takes effect on the next print without a restart.
        v_Font_Normal = New System.Drawing.Font(p_print_info.WinCurrentPRINTER_FontNormal_NAME, p_print_info.WinCurrentPRINTER_FontNormal_Size, FontStyle.Regular)
        v_Font_Bold_1 = New System.Drawing.Font(p_print_info.WinCurrentPRINTER_FontBold1_NAME, p_print_info.WinCurrentPRINTER_FontBold1_Size, FontStyle.Bold)
        v_Font_Bold_2 = New System.Drawing.Font(p_print_info.WinCurrentPRINTER_FontBold2_NAME, p_print_info.WinCurrentPRINTER_FontBold2_Size, FontStyle.Bold)

        ' With all margins at zero, e.MarginBounds covers the whole page, and the fallback width
        ' and left offset in WIN_PRINT_SET_ALL_CONFIG_PARAMS start from that full area.
        PrintDocument1.DefaultPageSettings.Margins.Left = 0
        PrintDocument1.DefaultPageSettings.Margins.Right = 0

        PrintDocument1.DefaultPageSettings.Margins.Top = 0
        PrintDocument1.DefaultPageSettings.Margins.Bottom = 0


        ' The three string formats are shared by the drawing routines; character trimming cuts
        ' text that overflows its rectangle at a character boundary.
        strFormat_CENTERED.Alignment = StringAlignment.Center
        strFormat_CENTERED.Trimming = StringTrimming.Character

        strFormat_LEFT.Trimming = StringTrimming.Character

        strFormat_RIGHT.Trimming = StringTrimming.Character
        strFormat_RIGHT.Alignment = StringAlignment.Far
        ' StandardPrintController prints without the progress dialog that Windows Forms shows by
        ' default.
        PrintDocument1.PrintController = New Printing.StandardPrintController
        PageSetupDialog1.PrinterSettings.PrinterName = p_print_info.WinCurrentPRINTER_Name

        ' Print() raises PrintPage on this thread before it returns, so all state set above is in
        ' place when the handler runs.
        PrintDocument1.Print()

    End Sub

    Public Sub WIN_PRINT_SET_ALL_CONFIG_PARAMS(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' A stored width of 0 means "use the driver's margin width"; any non-zero value overrides
        ' it. The left margin below follows the same rule.
        If (p_print_info.FOOL_WIDTH_DRIVER_POS = 0) Then
            _FOOL_WIDTH_DRIVER_POS = e.MarginBounds.Width
        Else
            _FOOL_WIDTH_DRIVER_POS = p_print_info.FOOL_WIDTH_DRIVER_POS
        End If

        If (p_print_info.LEFT_MARGIN_DRIVER = 0) Then
            _LEFT_MARGIN_DRIVER_POS = e.MarginBounds.Left
        Else
            _LEFT_MARGIN_DRIVER_POS = p_print_info.LEFT_MARGIN_DRIVER
        End If

        Dim L_NEW_CHARS_IN_ROW As Integer

        ' The usable width is split into twentieths, and the column widths below are multiples of
        ' that unit. Assigning the Double quotient to an Integer rounds it, so a width of 290
        ' gives 14.5, which becomes 14.
        L_NEW_CHARS_IN_ROW = _FOOL_WIDTH_DRIVER_POS / 20

        ' *** 100% CORECTION ***
        v_Rect_FullLine.X = _LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left
        v_Rect_FullLine.Y = 0
        v_Rect_FullLine.Width = _FOOL_WIDTH_DRIVER_POS
        v_Rect_FullLine.Height = 0

        ' *** CORECTION -> LEFT 3/5 RIGHT 2/5 ***
        v_Rect_Left.X = _LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left
        v_Rect_Left.Y = 0
        ' The left/right pair uses three fifths and the remainder: for width 280 the left part is
        ' 168 and the right part is 112, starting at X plus 168.
        v_Rect_Left.Width = CInt(_FOOL_WIDTH_DRIVER_POS * 3 / 5)
        v_Rect_Left.Height = 0

        v_Rect_Right.X = _LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left + v_Rect_Left.Width
        v_Rect_Right.Y = 0
        v_Rect_Right.Width = _FOOL_WIDTH_DRIVER_POS - v_Rect_Left.Width
        v_Rect_Right.Height = 0


        ' *** CORECTION -> COL1 =10 ; COL 2 = 4 ; COL3 =  6 ***
        v_Rect_3Col_1.X = _LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left
        v_Rect_3Col_1.Y = 0
        ' The three columns take 10 and 4 units, and the third takes whatever width is left, so
        ' rounding in the unit is absorbed there. With width 290 and unit 14 the widths are 140,
        ' 56 and 94.
        v_Rect_3Col_1.Width = 10 * L_NEW_CHARS_IN_ROW
        v_Rect_3Col_1.Height = 0

        v_Rect_3Col_2.X = _LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left + v_Rect_3Col_1.Width
        v_Rect_3Col_2.Y = 0
        v_Rect_3Col_2.Width = 4 * L_NEW_CHARS_IN_ROW
        v_Rect_3Col_2.Height = 0

        v_Rect_3Col_3.X = _LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left + v_Rect_3Col_1.Width + v_Rect_3Col_2.Width
        v_Rect_3Col_3.Y = 0
        v_Rect_3Col_3.Width = _FOOL_WIDTH_DRIVER_POS - v_Rect_3Col_1.Width - v_Rect_3Col_2.Width
        v_Rect_3Col_3.Height = 0

        ' *** CORECTION -> COL1 =10 ; COL 2 = 3 ; COL3 =  3 ; COL 4 = 4 ***
        v_Rect_4Col_1.X = _LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left
        v_Rect_4Col_1.Y = 0
        ' The four columns take 10, 3 and 3 units, and the fourth gets the remainder of the full
        ' width.
        v_Rect_4Col_1.Width = 10 * L_NEW_CHARS_IN_ROW
        v_Rect_4Col_1.Height = 0

        v_Rect_4Col_2.X = _LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left + v_Rect_4Col_1.Width
        v_Rect_4Col_2.Y = 0
        v_Rect_4Col_2.Width = 3 * L_NEW_CHARS_IN_ROW
        v_Rect_4Col_2.Height = 0

        v_Rect_4Col_3.X = _LEFT_MARGIN_DRIVER_POS + v_Rect_4Col_1.Width + v_Rect_4Col_2.Width
        v_Rect_4Col_3.Y = 0
        v_Rect_4Col_3.Width = 3 * L_NEW_CHARS_IN_ROW
        v_Rect_4Col_3.Height = 0


        v_Rect_4Col_4.X = _LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left + v_Rect_4Col_1.Width + v_Rect_4Col_2.Width + v_Rect_4Col_3.Width
        v_Rect_4Col_4.Y = 0
        v_Rect_4Col_4.Width = _FOOL_WIDTH_DRIVER_POS - v_Rect_4Col_1.Width - v_Rect_4Col_2.Width - v_Rect_4Col_3.Width
        v_Rect_4Col_4.Height = 0

    End Sub

    ' *** PRINT_EVENT ***
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Try

            ' Layout is recomputed from this page's bounds before any drawing, and the vertical
            ' position is reset so the page starts at the top.
            WIN_PRINT_SET_ALL_CONFIG_PARAMS(e)
            Cur_Position_Y = 0



            ' Only the stored index chooses the routine; an index with no matching case, or
            ' fin_itinventura, whose case is empty, produces a blank page.
            Select Case var_PrintIndex


                'GLOBALNI STAVKE *********************************************************************
                'TEST IS ON FIRST PLACE
                Case PRINT_DEKLARACIJA.posp_test
                    WIN_PRINT___T_E_S_T(e, CType(var_PrintObject, cls_settings_printer_info))

                    'PRODAJA *********************************************************************                    
                    '*** POSEBNO ZA KONOBARE ********************************************************                
                Case PRINT_DEKLARACIJA.posp_racun
                    WIN_PRINT_KONOBAR_TISAK_RACUNA_NO_DELAY(e, CType(var_PrintObject, FIN_Bill))

                    '*********************************************************************************************

                Case PRINT_DEKLARACIJA.fin_irl_osnovno
                    WIN_PRINT__RACUNI_LISTA_OSNOVNO(e, CType(var_PrintObject, FIN_REPORT))

                Case PRINT_DEKLARACIJA.fin_irekap_osnovno
                    WIN_PRINT__REKAPITULACIJA_ARTIKLI(e, CType(var_PrintObject, FIN_REPORT))


                Case PRINT_DEKLARACIJA.fin_iofo_osnovno
                    WIN_PRINT__IZVJ_FINANCIJSKO_OSNOVNO(e, CType(var_PrintObject, FIN_REPORT))

                    ' *** PROIZVOLJNO IZVJESCE ***********************************************************                    
                Case PRINT_DEKLARACIJA.fin_iodan
                    WIN_PRINT__PRODAJA_PO_DANIMA(e, CType(var_PrintObject, FIN_REPORT))

                Case PRINT_DEKLARACIJA.fin_irekap_osnovno_po_grupama
                    WIN_PRINT__REKAPITULACIJA_ARTIKLI_PO_GRUPAMA(e, CType(var_PrintObject, FIN_REPORT))

                Case PRINT_DEKLARACIJA.fin_printRacuniNaPopustu
                    WIN_PRINT__RACUNI_POPUST(e, CType(var_PrintObject, FIN_REPORT))

                    ' *** ISPIS OTPREMNICA I PONUDA ******************************************************
                Case PRINT_DEKLARACIJA.fin_printOtpremnice
                    WIN_PRINT__ISPIS_OTPREMNICA(e, CType(var_PrintObject, FIN_REPORT))

                Case PRINT_DEKLARACIJA.fin_printPonuda
                    ' var_PrintObject is an Object, so OFFER.MV_TYPE_ID is resolved by late
                    ' binding at run time before the cast; if the member is missing, the exception
                    ' is caught and logged below.
                    If (var_PrintObject.OFFER.MV_TYPE_ID = OFFER_TYPE.VELEPRODAJA) Then
                        WIN_PRINT__ISPIS_PONUDA_VP(e, CType(var_PrintObject, FIN_REPORT))
                    Else
                        WIN_PRINT__ISPIS_PONUDA_MP(e, CType(var_PrintObject, FIN_REPORT))
                    End If

                Case PRINT_DEKLARACIJA.fin_printSINGLE_SO_NALOG
                    ' Seller orders are checked the same late-bound way, on CheckType, to choose
                    ' between the VP and MP layouts.
                    If (var_PrintObject.CheckType = OFFER_TYPE.VELEPRODAJA) Then
                        WIN_PRINT__ISPIS_SO_NALOG_VP(e, CType(var_PrintObject, FIN_SellerOrder))
                    Else
                        WIN_PRINT__ISPIS_SO_NALOG_MP(e, CType(var_PrintObject, FIN_SellerOrder))
                    End If

                    ' *** ISPIS PROMETNE ************************************************************** 
                Case PRINT_DEKLARACIJA.fin_printTransaction
                    WIN_PRINT__TRANSACTION(e, CType(var_PrintObject, FIN_Transaction))

                Case PRINT_DEKLARACIJA.fin_printTransactionMONRY_SLIP
                    WIN_PRINT__TRANSACTION_MONRY_SLIP(e, CType(var_PrintObject, cls_MONRI_Transaction))

                    '*********************************************************************************************                    

                Case PRINT_DEKLARACIJA.fin_iekuponi
                    WIN_PRINT__ISPIS_OTKUPNI_BLOK(e, CType(var_PrintObject, FIN_REPORT))

                    ' *** ISPIS INVENTURNI PAPIRI ***************************************************    
                Case PRINT_DEKLARACIJA.fin_itinventura

                Case PRINT_DEKLARACIJA.ser_printIzdatnicaDobavljacima
                    WIN_PRINT__SERVISNA_PRIMKA(e, CType(var_PrintObject, SER_Nalog))

                Case PRINT_DEKLARACIJA.fin_iKuponBusa
                    WIN_PRINT__ISPIS_KUPON_BUS(e, CType(var_PrintObject, FIN_Bill))
            End Select

        Catch ex As Exception

            ' Any exception from a drawing routine or a failed cast ends the page with whatever
            ' was drawn so far and is written to the error log with this fixed number.
            mod_Log.ErrorFileWrite("6333255624" & vbNewLine & ex.ToString())

        End Try

    End Sub
    ' ***********************************************************************************************************************************************************
End Class
