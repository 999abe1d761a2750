' Turns the printer admin form's fields into cls_settings_printer_info objects, and drives the
' pickers and panels that fill those fields. GetNewInsertedConfig_LPT builds a config with
' interface value 20. Its printer-model data comes from SelectedPrinterRow when a grid row is
' picked, or is otherwise copied from CurPrintInfoObject. Its control sequences pass through
' GetControlStringForPrinter, which turns '+'-joined chr(n) notation into characters.
' GetNewInsertedConfig_DRIVER builds a Windows-printer config with interface value 40 from the
' font, width and margin fields, and writes -1, 0, False or an empty string into every field it
' does not read. The StartOption_ pickers open frm_PUBLIC_SelectList_Small or a FontDialog and
' write the choice back into the text controls that the builders and cmbSucelje_ValueChanged read.
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win


Imports DRATATO.mod_common_functions
Imports DRATATO.mod_Log
Imports DRATATO.mod_LokalizacijaStringovnaPodrska
Imports DRATATO.mod_Public_Variables
Imports DRATATO.Mod_Main
Imports DRATATO.mod_RadSDbazom
Imports DRATATO.mod_Parse_NUMBER
Imports DRATATO.mod_Parse_DATE_TIME


Partial Public Class frm_ADMIN_POS_PRINTER
    Inherits System.Windows.Forms.Form

    ' --------------- PART functions ----------------
    Public Function GetNewInsertedConfig_LPT() As cls_settings_printer_info
        ' On an exception the error is logged and passed on to the caller, so a partly filled
        ' object is never returned.
        Dim RetPrinterInfo As New cls_settings_printer_info()
        Try

            RetPrinterInfo.CurrentPRINTER_INTERFACE = 20
            ' With no grid row picked, the identity, control strings and column counts are all
            ' copied from CurPrintInfoObject, so the printer model already loaded is kept. The
            ' three If blocks test the same condition and must stay in step, or a config could mix
            ' a new identity with old control strings.
            If SelectedPrinterRow Is Nothing Then
                RetPrinterInfo.CurrentPRINTER_ID = CurPrintInfoObject.CurrentPRINTER_ID
                RetPrinterInfo.CurrentPRINTER_NAME = CurPrintInfoObject.CurrentPRINTER_NAME
                RetPrinterInfo.CurrentPRINTER_OPIS = CurPrintInfoObject.CurrentPRINTER_OPIS

            Else
                ' The DB value goes through CInt, so a number that doesn't fit an Integer throws
                ' and aborts the whole build through the outer Catch.
                RetPrinterInfo.CurrentPRINTER_ID = CInt(DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_id_pk").Value))
                RetPrinterInfo.CurrentPRINTER_NAME = DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_name").Value)
                RetPrinterInfo.CurrentPRINTER_OPIS = DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_description").Value)

            End If
            ' Unlike the delay and code page below, a blank port field is not defaulted: CInt("")
            ' throws, the outer Catch logs and rethrows, and nothing is returned. CInt also
            ' accepts text such as "2.6", which gives 3.
            RetPrinterInfo.CurrentPRINTER_PORT = CInt(txt_port_nr.Text)
            ' The speed is fixed at -1 here; the value the COM speed picker puts in cmbPortSpeed
            ' is not read by this builder.
            RetPrinterInfo.CurrentPRINTER_PORT_SPEED = -1

            ' A blank delay means 0 ms; any other non-numeric text, such as "abc", throws and
            ' aborts the build.
            If txt_kasnjenje_tiska.Text = "" Then
                RetPrinterInfo.CurrentPRINTER_PrintDelay_ms = 0
            Else
                RetPrinterInfo.CurrentPRINTER_PrintDelay_ms = CInt(txt_kasnjenje_tiska.Text)
            End If
            ' A blank code page is stored as -1, the same value the driver builder always writes;
            ' non-numeric text aborts the build.
            If txt_kodna_stranica.Text = "" Then
                RetPrinterInfo.CurrentPRINTER_KODNA_STRANICA = -1
            Else
                RetPrinterInfo.CurrentPRINTER_KODNA_STRANICA = CInt(txt_kodna_stranica.Text)
            End If
            ' CurrentPRINTER_CORRECT_CHARS
            If cbSpecCharCorrection.Checked Then
                RetPrinterInfo.CurrentPRINTER_CORRECT_CHARS = True
            Else
                RetPrinterInfo.CurrentPRINTER_CORRECT_CHARS = False

            End If

            ' CurrentPRINTER_BR_PRAZNIH_LINIJA
            Try
                ' This field has its own Try, so bad text such as "x" quietly becomes 0 instead of
                ' aborting the whole build the way the port field does.
                If txt_BrojPraznihLinija.Text = "" Then
                    RetPrinterInfo.CurrentPRINTER_BR_PRAZNIH_LINIJA = 0
                Else
                    RetPrinterInfo.CurrentPRINTER_BR_PRAZNIH_LINIJA = CInt(txt_BrojPraznihLinija.Text)
                End If
            Catch ex As Exception
                RetPrinterInfo.CurrentPRINTER_BR_PRAZNIH_LINIJA = 0
            End Try
            ' The Windows-driver fields get the same empty and -1 values that the driver builder
            ' writes for the port fields, so each config carries the data of only one interface.
            RetPrinterInfo.WinCurrentPRINTER_Name = ""

            RetPrinterInfo.WinCurrentPRINTER_FontNormal_NAME = ""
            RetPrinterInfo.WinCurrentPRINTER_FontNormal_Size = -1

            RetPrinterInfo.WinCurrentPRINTER_FontBold1_NAME = ""
            RetPrinterInfo.WinCurrentPRINTER_FontBold1_Size = -1

            RetPrinterInfo.WinCurrentPRINTER_FontBold2_NAME = ""
            RetPrinterInfo.WinCurrentPRINTER_FontBold2_Size = -1

            If SelectedPrinterRow Is Nothing Then
                RetPrinterInfo.PrintSettingsObj.CONTROL_TextNormal = CurPrintInfoObject.PrintSettingsObj.CONTROL_TextNormal
                RetPrinterInfo.PrintSettingsObj.CONTROL_TextBold_1 = CurPrintInfoObject.PrintSettingsObj.CONTROL_TextBold_1
                RetPrinterInfo.PrintSettingsObj.CONTROL_TextBold_2 = CurPrintInfoObject.PrintSettingsObj.CONTROL_TextBold_2
                RetPrinterInfo.PrintSettingsObj.CONTROL_Ladica = CurPrintInfoObject.PrintSettingsObj.CONTROL_Ladica
                RetPrinterInfo.PrintSettingsObj.CONTROL_Rezac = CurPrintInfoObject.PrintSettingsObj.CONTROL_Rezac

                RetPrinterInfo.PrintSettingsObj.CONTROL_SOURCE_TextNormal = CurPrintInfoObject.PrintSettingsObj.CONTROL_SOURCE_TextNormal
                RetPrinterInfo.PrintSettingsObj.CONTROL_SOURCE_TextBold_1 = CurPrintInfoObject.PrintSettingsObj.CONTROL_SOURCE_TextBold_1
                RetPrinterInfo.PrintSettingsObj.CONTROL_SOURCE_TextBold_2 = CurPrintInfoObject.PrintSettingsObj.CONTROL_SOURCE_TextBold_2
                RetPrinterInfo.PrintSettingsObj.CONTROL_SOURCE_Ladica = CurPrintInfoObject.PrintSettingsObj.CONTROL_SOURCE_Ladica
                RetPrinterInfo.PrintSettingsObj.CONTROL_SOURCE_Rezac = CurPrintInfoObject.PrintSettingsObj.CONTROL_SOURCE_Rezac
            Else
                ' preuzimam link (CONTROL_STRING) u pravi string za controle printeru
                ' Apstraktni Tekst
                RetPrinterInfo.PrintSettingsObj.CONTROL_TextNormal = GetControlStringForPrinter(DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_cntr_text_normal").Value))
                ' Each CONTROL_ field gets the decoded characters. A malformed cell makes
                ' GetControlStringForPrinter return an empty string, so a CONTROL_ value can be
                ' empty while its CONTROL_SOURCE_ twin below still holds text.
                RetPrinterInfo.PrintSettingsObj.CONTROL_TextBold_1 = GetControlStringForPrinter(DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_cntr_text_bold_1").Value))
                RetPrinterInfo.PrintSettingsObj.CONTROL_TextBold_2 = GetControlStringForPrinter(DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_cntr_text_bold_2").Value))
                ' Apstraktna Ladica Rezac
                RetPrinterInfo.PrintSettingsObj.CONTROL_Ladica = GetControlStringForPrinter(DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_cntr_ladica").Value))
                RetPrinterInfo.PrintSettingsObj.CONTROL_Rezac = GetControlStringForPrinter(DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_cntr_rezac").Value))

                ' The CONTROL_SOURCE_ fields keep the same cell text undecoded, the chr(n)
                ' notation that GetControlStringForPrinter can turn into characters again.
                RetPrinterInfo.PrintSettingsObj.CONTROL_SOURCE_TextNormal = DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_cntr_text_normal").Value)
                RetPrinterInfo.PrintSettingsObj.CONTROL_SOURCE_TextBold_1 = DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_cntr_text_bold_1").Value)
                RetPrinterInfo.PrintSettingsObj.CONTROL_SOURCE_TextBold_2 = DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_cntr_text_bold_2").Value)
                RetPrinterInfo.PrintSettingsObj.CONTROL_SOURCE_Ladica = DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_cntr_ladica").Value)
                RetPrinterInfo.PrintSettingsObj.CONTROL_SOURCE_Rezac = DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_cntr_rezac").Value)
            End If
            ' The character counts and column values are read as whole numbers. CInt rounds an
            ' exact half to the even neighbour, so a DB value of 2.5 gives 2 and 3.5 gives 4.
            If SelectedPrinterRow Is Nothing Then
                RetPrinterInfo.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER = CurPrintInfoObject.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER
                RetPrinterInfo.PrintSettingsObj.var_ChNr_NORMAL_LEFT_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr_NORMAL_LEFT_STRING
                RetPrinterInfo.PrintSettingsObj.var_ChNr_NORMAL_RIGHT_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr_NORMAL_RIGHT_STRING
                RetPrinterInfo.PrintSettingsObj.var_ChNr_NORMAL_COL1_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr_NORMAL_COL1_STRING
                RetPrinterInfo.PrintSettingsObj.var_ChNr_NORMAL_COL2_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr_NORMAL_COL2_STRING
                RetPrinterInfo.PrintSettingsObj.var_ChNr_NORMAL_COL3_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr_NORMAL_COL3_STRING
                RetPrinterInfo.PrintSettingsObj.var_ChNr4_NORMAL_COL1_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr4_NORMAL_COL1_STRING
                RetPrinterInfo.PrintSettingsObj.var_ChNr4_NORMAL_COL2_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr4_NORMAL_COL2_STRING
                RetPrinterInfo.PrintSettingsObj.var_ChNr4_NORMAL_COL3_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr4_NORMAL_COL3_STRING
                RetPrinterInfo.PrintSettingsObj.var_ChNr4_NORMAL_COL4_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr4_NORMAL_COL4_STRING

                RetPrinterInfo.PrintSettingsObj.var_ChNr_BOLD_1_TOTALNUMBER = CurPrintInfoObject.PrintSettingsObj.var_ChNr_BOLD_1_TOTALNUMBER
                RetPrinterInfo.PrintSettingsObj.var_ChNr_BOLD_1_LEFT_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr_BOLD_1_LEFT_STRING
                RetPrinterInfo.PrintSettingsObj.var_ChNr_BOLD_1_RIGHT_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr_BOLD_1_RIGHT_STRING

                RetPrinterInfo.PrintSettingsObj.var_ChNr_BOLD_2_TOTALNUMBER = CurPrintInfoObject.PrintSettingsObj.var_ChNr_BOLD_2_TOTALNUMBER
                RetPrinterInfo.PrintSettingsObj.var_ChNr_BOLD_2_LEFT_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr_BOLD_2_LEFT_STRING
                RetPrinterInfo.PrintSettingsObj.var_ChNr_BOLD_2_RIGHT_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr_BOLD_2_RIGHT_STRING

            Else
                RetPrinterInfo.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER = CInt(DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr_normal_total").Value))
                RetPrinterInfo.PrintSettingsObj.var_ChNr_NORMAL_LEFT_STRING = CInt(DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr2_normal_left").Value))
                RetPrinterInfo.PrintSettingsObj.var_ChNr_NORMAL_RIGHT_STRING = CInt(DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr2_normal_right").Value))

                RetPrinterInfo.PrintSettingsObj.var_ChNr_NORMAL_COL1_STRING = CInt(DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr3_normal_col1").Value))
                RetPrinterInfo.PrintSettingsObj.var_ChNr_NORMAL_COL2_STRING = CInt(DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr3_normal_col2").Value))
                RetPrinterInfo.PrintSettingsObj.var_ChNr_NORMAL_COL3_STRING = CInt(DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr3_normal_col3").Value))

                RetPrinterInfo.PrintSettingsObj.var_ChNr4_NORMAL_COL1_STRING = CInt(DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr4_normal_col1").Value))
                RetPrinterInfo.PrintSettingsObj.var_ChNr4_NORMAL_COL2_STRING = CInt(DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr4_normal_col2").Value))
                RetPrinterInfo.PrintSettingsObj.var_ChNr4_NORMAL_COL3_STRING = CInt(DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr4_normal_col3").Value))
                RetPrinterInfo.PrintSettingsObj.var_ChNr4_NORMAL_COL4_STRING = CInt(DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr4_normal_col4").Value))

                RetPrinterInfo.PrintSettingsObj.var_ChNr_BOLD_1_TOTALNUMBER = CInt(DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr_bold_1_total").Value))
                RetPrinterInfo.PrintSettingsObj.var_ChNr_BOLD_1_LEFT_STRING = CInt(DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr2_bold_1_left").Value))
                RetPrinterInfo.PrintSettingsObj.var_ChNr_BOLD_1_RIGHT_STRING = CInt(DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr2_bold_1_right").Value))

                RetPrinterInfo.PrintSettingsObj.var_ChNr_BOLD_2_TOTALNUMBER = CInt(DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr_bold_2_total").Value))
                RetPrinterInfo.PrintSettingsObj.var_ChNr_BOLD_2_LEFT_STRING = CInt(DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr2_bold_2_left").Value))
                RetPrinterInfo.PrintSettingsObj.var_ChNr_BOLD_2_RIGHT_STRING = CInt(DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr2_bold_2_right").Value))
            End If
            Return RetPrinterInfo
        Catch ex As Exception
            ' ex.ToString adds the stack trace, which names the failing method; the numeric prefix
            ' is the same one GetNewInsertedConfig_DRIVER writes.
            ErrorFileWrite("1200312" + vbNewLine + ex.ToString)
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Builds the config for an installed Windows printer from the form fields. Same early return
    ''' rule as the port builder: a blank or non-numeric font size, width or left margin throws, and
    ''' the error is passed on to the caller.
    ''' </summary>
    Public Function GetNewInsertedConfig_DRIVER() As cls_settings_printer_info
        Dim RetPrinterInfo As New cls_settings_printer_info()
        Try
            ' Only the printer name, fonts, sizes, width and left margin are read from the form
            ' below; every ID, port, delay and control field is fixed to -1, 0, False or an empty
            ' string.
            RetPrinterInfo.CurrentPRINTER_INTERFACE = 40

            RetPrinterInfo.CurrentPRINTER_ID = -1
            RetPrinterInfo.CurrentPRINTER_NAME = ""
            RetPrinterInfo.CurrentPRINTER_OPIS = ""

            RetPrinterInfo.CurrentPRINTER_PORT = -1
            RetPrinterInfo.CurrentPRINTER_PORT_SPEED = -1

            RetPrinterInfo.CurrentPRINTER_PrintDelay_ms = 0

            RetPrinterInfo.CurrentPRINTER_KODNA_STRANICA = -1
            ' CurrentPRINTER_CORRECT_CHARS
            RetPrinterInfo.CurrentPRINTER_CORRECT_CHARS = False
            ' CurrentPRINTER_BR_PRAZNIH_LINIJA
            RetPrinterInfo.CurrentPRINTER_BR_PRAZNIH_LINIJA = 0

            ' This is the name StartOption_WINDOWS_PRINTERS writes into cmbNnazivPrinteraDriver;
            ' an empty combo gives an empty name without any error.
            RetPrinterInfo.WinCurrentPRINTER_Name = cmbNnazivPrinteraDriver.Text.Trim()

            RetPrinterInfo.WinCurrentPRINTER_FontNormal_NAME = txt_font_normal.Text.Trim()
            ' StartOption_SELECT_FONT fills only the name boxes, never the size boxes, so these
            ' sizes come from typed text; " 12 " is trimmed and gives 12.
            RetPrinterInfo.WinCurrentPRINTER_FontNormal_Size = CInt(txt_size_font_normal.Text.Trim())

            RetPrinterInfo.WinCurrentPRINTER_FontBold1_NAME = txt_font_bold_1.Text.Trim()
            RetPrinterInfo.WinCurrentPRINTER_FontBold1_Size = CInt(txt_size_font_bold_1.Text.Trim())

            RetPrinterInfo.WinCurrentPRINTER_FontBold2_NAME = txt_font_bold_2.Text.Trim()
            RetPrinterInfo.WinCurrentPRINTER_FontBold2_Size = CInt(txt_size_font_bold_2.Text.Trim())
            RetPrinterInfo.PrintSettingsObj.CONTROL_TextNormal = ""
            RetPrinterInfo.PrintSettingsObj.CONTROL_TextBold_1 = ""
            RetPrinterInfo.PrintSettingsObj.CONTROL_TextBold_2 = ""
            RetPrinterInfo.PrintSettingsObj.CONTROL_Ladica = ""
            RetPrinterInfo.PrintSettingsObj.CONTROL_Rezac = ""

            RetPrinterInfo.PrintSettingsObj.CONTROL_SOURCE_TextNormal = ""
            RetPrinterInfo.PrintSettingsObj.CONTROL_SOURCE_TextBold_1 = ""
            RetPrinterInfo.PrintSettingsObj.CONTROL_SOURCE_TextBold_2 = ""
            RetPrinterInfo.PrintSettingsObj.CONTROL_SOURCE_Ladica = ""
            RetPrinterInfo.PrintSettingsObj.CONTROL_SOURCE_Rezac = ""
            RetPrinterInfo.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER = -1
            RetPrinterInfo.PrintSettingsObj.var_ChNr_NORMAL_LEFT_STRING = -1
            RetPrinterInfo.PrintSettingsObj.var_ChNr_NORMAL_RIGHT_STRING = -1

            RetPrinterInfo.PrintSettingsObj.var_ChNr_NORMAL_COL1_STRING = -1
            RetPrinterInfo.PrintSettingsObj.var_ChNr_NORMAL_COL2_STRING = -1
            RetPrinterInfo.PrintSettingsObj.var_ChNr_NORMAL_COL3_STRING = -1

            RetPrinterInfo.PrintSettingsObj.var_ChNr4_NORMAL_COL1_STRING = -1
            RetPrinterInfo.PrintSettingsObj.var_ChNr4_NORMAL_COL2_STRING = -1
            RetPrinterInfo.PrintSettingsObj.var_ChNr4_NORMAL_COL3_STRING = -1
            RetPrinterInfo.PrintSettingsObj.var_ChNr4_NORMAL_COL4_STRING = -1

            RetPrinterInfo.PrintSettingsObj.var_ChNr_BOLD_1_TOTALNUMBER = -1
            RetPrinterInfo.PrintSettingsObj.var_ChNr_BOLD_1_LEFT_STRING = -1
            RetPrinterInfo.PrintSettingsObj.var_ChNr_BOLD_1_RIGHT_STRING = -1

            RetPrinterInfo.PrintSettingsObj.var_ChNr_BOLD_2_TOTALNUMBER = -1
            RetPrinterInfo.PrintSettingsObj.var_ChNr_BOLD_2_LEFT_STRING = -1
            RetPrinterInfo.PrintSettingsObj.var_ChNr_BOLD_2_RIGHT_STRING = -1

            ' DIRVER SETTINGS
            RetPrinterInfo.FOOL_WIDTH_DRIVER_POS = CInt(txtWidth.Text)

            ' Width and margin are parsed last, so a bad value here still discards everything
            ' already filled in, through the rethrow.
            RetPrinterInfo.LEFT_MARGIN_DRIVER = CInt(txtLeftMargin.Text)

            Return RetPrinterInfo
        Catch ex As Exception
            ErrorFileWrite("1200312" + vbNewLine + ex.ToString)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Decodes control notation: parts joined by '+', each either chr(n) for the character with
    ''' code n, or literal text. Example "chr(65) + B": the split gives "chr(65) " and " B",
    ''' lowering and trimming give "chr(65)" and "b", and the first loses "chr(" and its last
    ''' character to leave "65". Chr(65) is "A", so the result is "Ab". Literal text is lowercased
    ''' too, and a '+' can't appear as a literal.
    ''' </summary>
    Public Function GetControlStringForPrinter(ByVal inString As String) As String
        Try
            Dim RetString As String = ""
            ' Nothing also takes this branch, because VB's string = treats Nothing as equal to "".
            If inString = "" Then
                Return ""
            End If

            Dim ContDelim() As String = inString.Split("+"c)
            ' This holds the count, not the upper bound, so both loops run to it minus one.
            Dim UBound_ContDelim As Integer = ContDelim.Length
            ' make all in the lower diam
            For Indx As Integer = 0 To UBound_ContDelim - 1
                ' Lowering comes first so that "CHR(" and "Chr(" also match the StartsWith test
                ' below.
                ContDelim(Indx) = ContDelim(Indx).ToLower.Trim
            Next

            For Indx As Integer = 0 To UBound_ContDelim - 1
                If ContDelim(Indx).StartsWith("chr(") Then
                    ContDelim(Indx) = ContDelim(Indx).Remove(0, 4)
                    ' Drops the final character, which closes the chr( part, leaving only the
                    ' number.
                    ContDelim(Indx) = ContDelim(Indx).Remove(ContDelim(Indx).Length - 1, 1)
                    ' A code Chr rejects, or non-numeric text between the brackets, throws. The
                    ' Catch then returns an empty string for the whole input, not just for this
                    ' part.
                    RetString = RetString + Chr(CInt(ContDelim(Indx)))
                Else
                    RetString = RetString + ContDelim(Indx)
                End If
            Next

            Return RetString
        Catch ex As Exception
            Return ""
        End Try

    End Function
    ' ----------------------- PART New ADDition ------------------------ 
    Sub StartOption_INTERFACE_TYPE()
        Try
            Dim MyItemList As New frm_PUBLIC_SelectList_Small

            ' The index values 40, 41 and 91 are all that sets the three list pickers apart when
            ' they configure the shared list form.
            MyItemList.Var_UseIndex = 40

            MyItemList.DisplayData(PrinterTarget_DTable)
            MyItemList.ShowDialog()

            ' On Cancel nothing changes. On OK only the Interface_name text is written, and
            ' cmbSucelje_ValueChanged matches that same text against the
            ' str_Podes_Tiskaci_Interface_ constants.
            If MyItemList.DialogResult = DialogResult.OK Then

                Dim ConstSimbol_IZorKupac As Integer
                Dim ConstText_IZorKupac As String = ""

                ConstSimbol_IZorKupac = CInt(MyItemList.sel_SortByRow.Cells("Interface_Const").Value)
                ConstText_IZorKupac = CStr(MyItemList.sel_SortByRow.Cells("Interface_name").Value)

                cmbSucelje.Text = ConstText_IZorKupac
            End If
        Catch ex As Exception
            ' 1200314
            ErrorFileWrite("1200314" + vbNewLine + ex.ToString)
        End Try
    End Sub
    Sub StartOption_COM_SPEED()
        Try
            Dim MyItemList As New frm_PUBLIC_SelectList_Small

            MyItemList.Var_UseIndex = 41

            MyItemList.DisplayData(ComSpeed_DTable)
            MyItemList.ShowDialog()

            If MyItemList.DialogResult = DialogResult.OK Then

                Dim ConstSimbol_IZorKupac As Integer
                ' Passing the value through CInt and then CStr writes the speed as plain integer
                ' text, so a cell holding 9600.0 becomes "9600". A non-numeric cell throws and is
                ' logged, and cmbPortSpeed keeps its old text.
                ConstSimbol_IZorKupac = CInt(MyItemList.sel_SortByRow.Cells("COMspeed").Value)

                cmbPortSpeed.Text = CStr(ConstSimbol_IZorKupac)
            End If
        Catch ex As Exception
            ' 1200315
            ErrorFileWrite("1200315" + vbNewLine + ex.ToString)
        End Try
    End Sub
    Sub StartOption_WINDOWS_PRINTERS()
        Try
            Dim MyItemList As New frm_PUBLIC_SelectList_Small

            MyItemList.Var_UseIndex = 91

            ' The printer list is rebuilt on every open, so printers added while the form is open
            ' still appear.
            Dim mDTable As DataTable = Get_WindowsPrinters_DataTable()
            MyItemList.DisplayData(mDTable)
            MyItemList.ShowDialog()

            If MyItemList.DialogResult = DialogResult.OK Then

                Dim ConstSimbol_IZorKupac As String
                ConstSimbol_IZorKupac = CStr(MyItemList.sel_SortByRow.Cells("Printer_name").Value)

                ' GetNewInsertedConfig_DRIVER reads this combo, trimmed, as the Windows printer
                ' name.
                cmbNnazivPrinteraDriver.Text = ConstSimbol_IZorKupac
            End If
        Catch ex As Exception
            ' 1222316
            ErrorFileWrite("1222316" + vbNewLine + ex.ToString)
        End Try
    End Sub
    Sub StartOption_SELECT_FONT(ByVal InTextBox As Infragistics.Win.UltraWinEditors.UltraTextEditor)
        Try
            Dim FontDLG As New FontDialog
            ' Only the family name is kept; the size and style chosen in the dialog are dropped.
            If FontDLG.ShowDialog() = Windows.Forms.DialogResult.OK Then
                InTextBox.Text = CStr(FontDLG.Font.Name)
            End If
        Catch ex As Exception
            ' 1244316
            ErrorFileWrite("1244316" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ' ------------------------ Part Events ---------------------
    Private Sub btnTestPrint_Click(sender As Object, e As EventArgs) Handles btnTestPrint.Click
        Try
            ' Prints from CurPrintInfoObject, not from a config built by the GetNewInsertedConfig_
            ' methods, so field edits reach the test only if CurPrintInfoObject was updated first.
            ' Errors here are shown to the user, not written to the error file.
            Dim MyPrint As New frm_PUBLIC_print_POS("TEST ISPISA", -1.0)
            MyPrint.StartPrint____T_E_S_T(CurPrintInfoObject)
            MyPrint.ShowDialog()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cmbSucelje_ValueChanged(sender As Object, e As EventArgs) Handles cmbSucelje.ValueChanged
        Try
            ' COM and LPT both show the port panel, FILE hides both panels, and DRIVER shows only
            ' the Windows panel. Text matching none of them leaves both panels as they were.
            Select Case cmbSucelje.Text
                Case str_Podes_Tiskaci_Interface_COM
                    panel_old_printer.Visible = True
                    panel_windows_printer.Visible = False
                Case str_Podes_Tiskaci_Interface_LPT
                    panel_old_printer.Visible = True
                    panel_windows_printer.Visible = False
                Case str_Podes_Tiskaci_Interface_FILE
                    panel_old_printer.Visible = False
                    panel_windows_printer.Visible = False
                Case str_Podes_Tiskaci_Interface_DRIVER
                    panel_old_printer.Visible = False
                    panel_windows_printer.Visible = True
            End Select
        Catch ex As Exception
            ' 1200325
            ErrorFileWrite("1200325" + vbNewLine + ex.ToString)
        End Try
    End Sub
    Private Sub cmTipPisaca_ValueChanged(sender As Object, e As EventArgs)
        Try

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each font button passes its own target box to the shared font picker.
    ''' </summary>
    Private Sub btnFontNormal_Click(sender As Object, e As EventArgs) Handles btnFontNormal.Click
        StartOption_SELECT_FONT(txt_font_normal)
    End Sub

    Private Sub btnFontBold1_Click(sender As Object, e As EventArgs) Handles btnFontBold1.Click
        StartOption_SELECT_FONT(txt_font_bold_1)
    End Sub

End Class
