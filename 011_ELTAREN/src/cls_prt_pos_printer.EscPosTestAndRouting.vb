' Prints a printer self-test slip and routes a bill to one of three printing methods chosen by its
' bill type. The test slip opens the printer interface, resets it, then prints the configured
' printer name, interface, code page and delay, followed by the per-font character counts, the
' control sequences stored in the print settings, and one sample line from each layout helper. It
' finishes with end lines and a cut before closing the interface. The same close call also runs on
' any exception, so a failed job does not leave the interface open.
Partial Public Class cls_prt_pos_printer

    ''' <summary>
    ''' In_Obj supplies the printer settings and the PrintSettingsObj character counts and control
    ''' text that are echoed on the slip, so the slip shows what is saved in the settings rather
    ''' than what the device reports.
    ''' </summary>
    Public Sub OLD_PRINT___T_E_S_T(ByVal In_Obj As cls_settings_printer_info)
        Try
            ' When the interface cannot be opened, the method returns at once: nothing is printed
            ' and the close call is skipped.
            If PRINT_INTERFACE_OPEN() = False Then Exit Sub
            ' The reset is sent after a successful open and before the first text line.
            PRINT_RESET()


            PRINT_BOLD_2_Centered("TELRAVO_PRINT_TEST")
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_ENTER()

            PRINT_NORMAL_FULLLINE()
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_Centered(mod_Language.str_PRINT_Cap_PRINTER)
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_FULLLINE()
            PRINT_NORMAL_ENTER()

            ' Each labelled value is printed with its label on the left and the value on the
            ' right, followed by ENTER so that every setting ends up on its own line.
            PRINT_NORMAL_LeftAndRight(mod_Language.str_PRINT_NAZIV_PRINTERA, In_Obj.CurrentPRINTER_NAME)
            PRINT_NORMAL_ENTER()

            ' Only codes 10, 20 and 30 print an interface row. Code 10 adds the port number and
            ' port speed, 20 adds only the port number, 30 adds neither, and any other code prints
            ' no interface row at all.
            Select Case In_Obj.CurrentPRINTER_INTERFACE
                Case 10
                    PRINT_NORMAL_LeftAndRight(mod_Language.str_PRINT_SUCELJE_PRINTERA, mod_Language.str_PRINT_COM)
                    PRINT_NORMAL_ENTER()
                    PRINT_NORMAL_LeftAndRight(mod_Language.str_PRINT_BROJ_PORTA, CStr(In_Obj.CurrentPRINTER_PORT))
                    PRINT_NORMAL_ENTER()
                    PRINT_NORMAL_LeftAndRight(mod_Language.str_PRINT_BRZINA_PORTA, CStr(In_Obj.CurrentPRINTER_PORT_SPEED))
                    PRINT_NORMAL_ENTER()
                Case 20
                    PRINT_NORMAL_LeftAndRight(mod_Language.str_PRINT_SUCELJE_PRINTERA, mod_Language.str_PRINT_LPT)
                    PRINT_NORMAL_ENTER()
                    PRINT_NORMAL_LeftAndRight(mod_Language.str_PRINT_BROJ_PORTA, CStr(In_Obj.CurrentPRINTER_PORT))
                    PRINT_NORMAL_ENTER()
                Case 30
                    PRINT_NORMAL_LeftAndRight(mod_Language.str_PRINT_SUCELJE_PRINTERA, mod_Language.str_PRINT_DATOTEKA)
                    PRINT_NORMAL_ENTER()
            End Select
            PRINT_NORMAL_LeftAndRight(mod_Language.str_PRINT_KODNA_STRANICA, CStr(In_Obj.CurrentPRINTER_KODNA_STRANICA))
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_LeftAndRight(mod_Language.str_PRINT_KASNJENJE_ISPISA, CStr(In_Obj.CurrentPRINTER_PrintDelay_ms))
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_ENTER()

            PRINT_NORMAL_FULLLINE()
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_Centered(mod_Language.str_PRINT_Cap_BROJ_ZNAKOVA)
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_FULLLINE()
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_ENTER()

            PRINT_NORMAL_Centered(mod_Language.str_PRINT_FONT_NORMAL)
            PRINT_NORMAL_ENTER()
            ' The total label is built from "Ukupno ", the configured currency and a colon, and
            ' passed through SetControlStatic with a fixed key. The same label is reused for all
            ' three font sections, while the number printed beside it comes from the count for
            ' that section's font.
            PRINT_NORMAL_LeftAndRight(DRATATO.mod_Language.SetControlStatic("Ukupno " & DRATATO.mod_Global.G_Postavke_DB.VALUTA & ":", "POS_PRINT_UKUPNO", False), CStr(In_Obj.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER))
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_LeftAndRight(mod_Language.str_PRINT_2_KOLONE, CStr(In_Obj.PrintSettingsObj.var_ChNr_NORMAL_LEFT_STRING) & ", " & CStr(In_Obj.PrintSettingsObj.var_ChNr_NORMAL_RIGHT_STRING))
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_LeftAndRight(mod_Language.str_PRINT_3_KOLONE, CStr(In_Obj.PrintSettingsObj.var_ChNr_NORMAL_COL1_STRING) & ", " & CStr(In_Obj.PrintSettingsObj.var_ChNr_NORMAL_COL2_STRING) & ", " & CStr(In_Obj.PrintSettingsObj.var_ChNr_NORMAL_COL3_STRING))
            PRINT_NORMAL_ENTER()

            PRINT_NORMAL_Centered(mod_Language.str_PRINT_FONT_BOLD_1)
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_LeftAndRight(DRATATO.mod_Language.SetControlStatic("Ukupno " & DRATATO.mod_Global.G_Postavke_DB.VALUTA & ":", "POS_PRINT_UKUPNO", False), CStr(In_Obj.PrintSettingsObj.var_ChNr_BOLD_1_TOTALNUMBER))
            PRINT_NORMAL_ENTER()
            ' The bold sections list only the two-column counts; only the normal font section has
            ' a three-column row.
            PRINT_NORMAL_LeftAndRight(mod_Language.str_PRINT_2_KOLONE, CStr(In_Obj.PrintSettingsObj.var_ChNr_BOLD_1_LEFT_STRING) & ", " & CStr(In_Obj.PrintSettingsObj.var_ChNr_BOLD_1_RIGHT_STRING))
            PRINT_NORMAL_ENTER()

            PRINT_NORMAL_Centered(mod_Language.str_PRINT_FONT_BOLD_2)
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_LeftAndRight(DRATATO.mod_Language.SetControlStatic("Ukupno " & DRATATO.mod_Global.G_Postavke_DB.VALUTA & ":", "POS_PRINT_UKUPNO", False), CStr(In_Obj.PrintSettingsObj.var_ChNr_BOLD_2_TOTALNUMBER))
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_LeftAndRight(mod_Language.str_PRINT_2_KOLONE, CStr(In_Obj.PrintSettingsObj.var_ChNr_BOLD_2_LEFT_STRING) & ", " & CStr(In_Obj.PrintSettingsObj.var_ChNr_BOLD_2_RIGHT_STRING))
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_ENTER()

            PRINT_NORMAL_FULLLINE()
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_Centered(mod_Language.str_PRINT_Cap_KONTROLNI_TEXT)
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_FULLLINE()
            PRINT_NORMAL_ENTER()

            ' The stored control strings for normal text, the two bold styles, drawer opening and
            ' paper cutting are printed as plain right-hand values, so their raw content appears
            ' on the slip.
            PRINT_NORMAL_LeftAndRight(mod_Language.str_PRINT_TEXT, In_Obj.PrintSettingsObj.CONTROL_SOURCE_TextNormal)
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_LeftAndRight(mod_Language.str_PRINT_TEXT_BOLD_1, In_Obj.PrintSettingsObj.CONTROL_SOURCE_TextBold_1)
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_LeftAndRight(mod_Language.str_PRINT_TEXT_BOLD_2, In_Obj.PrintSettingsObj.CONTROL_SOURCE_TextBold_2)
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_LeftAndRight(mod_Language.str_PRINT_OTVARANJE_LADICE, In_Obj.PrintSettingsObj.CONTROL_SOURCE_Ladica)
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_LeftAndRight(mod_Language.str_PRINT_REZAC_PAPIRA, In_Obj.PrintSettingsObj.CONTROL_SOURCE_Rezac)
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_ENTER()

            PRINT_NORMAL_FULLLINE()
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_Centered(mod_Language.str_PRINT_Cap_TEST_ISPISA)
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_FULLLINE()
            PRINT_NORMAL_ENTER()

            ' Each sample line calls a different layout helper with short literal text, so a
            ' misaligned column or a wrong bold style can be spotted directly on paper.
            PRINT_NORMAL("NORMAL TEXT")
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_Centered("NORMAL CENTERED")
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_LeftAndRight("NORMAL LEFT", "NORMAL RIGHT")
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_RightAlign("NORMAL RIGHT")
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_LeftAndRight_RightAlign("NOR_RIGHT_L", "NOR_RIGHT_R")
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_3_COLUMNS("C3_1", "C3_2", "C3_3")
            PRINT_NORMAL_ENTER()
            PRINT_NORMAL_3_COLUMNS_RightAlign("CR3_1", "CR3_2", "CR3_3")
            PRINT_NORMAL_ENTER()

            PRINT_NORMAL_4_COLUMNS("C4_1", "C4_2", "C4_3", "C4_4")
            PRINT_NORMAL_ENTER()

            PRINT_NORMAL_SUBLINE_RIGHT()
            PRINT_NORMAL_ENTER()

            PRINT_BOLD_1("BOLD 1")
            PRINT_NORMAL_ENTER()
            PRINT_BOLD_1_Centered("BOLD 1 CENTER")
            PRINT_NORMAL_ENTER()
            PRINT_BOLD_1_LeftAndRight("BOLD 1 L", "BOLD 1 R")
            PRINT_NORMAL_ENTER()

            PRINT_BOLD_2("BOLD 2")
            PRINT_NORMAL_ENTER()
            PRINT_BOLD_2_Centered("BOLD 2 CENTER")
            PRINT_NORMAL_ENTER()
            PRINT_BOLD_2_LeftAndRight("BOLD 2 L", "BOLD 2 R")
            PRINT_NORMAL_ENTER()


            ' Trailing lines are printed before the cut so that the last sample line clears the
            ' cutter.
            PRINT_NORMAL_END_LINES()
            PRINT_REZAC()

            ' Closing happens only after the cut has been sent.
            PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            ' The exception text is logged after a fixed numeric prefix, and then the interface is
            ' closed, because the close at the end of the Try block is skipped once an exception
            ' is thrown.
            DRATATO.mod_Log.ErrorFileWrite("474200036" & vbCrLf & ex.ToString)
            PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the printing method from BILL_TYPE_ID alone and does no printing itself. A bill type
    ''' outside the listed values prints nothing and raises no error.
    ''' </summary>
    Public Sub OLD_PRINT_KONOBAR_TISAK_RACUNA_NO_DELAY(ByVal InObj As FIN_Bill)
        Try
            ' For example, ID 7 or 8 goes to the _MP method, ID 9 goes to the _VP method, and ID 3
            ' matches no branch.
            If InObj.BILL_TYPE_ID = 7 Or InObj.BILL_TYPE_ID = 8 Then
                OLD_PRINT_KONOBAR_TISAK_RACUNA_NO_DELAY_MP(InObj)
            ElseIf InObj.BILL_TYPE_ID = 1 Or InObj.BILL_TYPE_ID = 4 Or InObj.BILL_TYPE_ID = 9 Or InObj.BILL_TYPE_ID = 10 Or InObj.BILL_TYPE_ID = 11 Then
                OLD_PRINT_KONOBAR_TISAK_RACUNA_NO_DELAY_VP(InObj)
            ElseIf InObj.BILL_TYPE_ID = 2 Or InObj.BILL_TYPE_ID = 5 Then
                OLD_PRINT_KONOBAR_TISAK_RACUNA_NO_DELAY_AVANS(InObj)
            End If
        Catch ex As Exception
            PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

End Class
