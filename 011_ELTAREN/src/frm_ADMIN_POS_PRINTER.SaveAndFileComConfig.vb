' Turns the printer settings entered on this form into a cls_settings_printer_info object, chosen
' by the interface picked in cmbSucelje, and also lists the installed Windows printers.
' SaveNewConfigParams runs the builder for that interface and stores the result in
' CurPrintInfoObject. It then serializes the object to a file under G_ApplicationPath and only
' then publishes it in varConfig_InfoObjPrintMain. The COM builder takes identity, control strings
' and column widths from SelectedPrinterRow, or copies them from the current CurPrintInfoObject
' when no row is selected. It reads that object before SaveNewConfigParams replaces it.
Imports DRATATO

Partial Public Class frm_ADMIN_POS_PRINTER
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a one-column table with a string column "Printer_name" and one row per name in
    ''' PrinterSettings.InstalledPrinters, in the order the collection yields them.
    ''' </summary>
    Public Function Get_WindowsPrinters_DataTable() As System.Data.DataTable
        Dim dt As New Data.DataTable
        dt.Columns.Add("Printer_name", Type.GetType("System.String"))
        Dim pn As String

        Try
            ' Each name is added as a single-cell row; with no printers installed the table keeps
            ' its column and has zero rows.
            For Each pn In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                dt.Rows.Add(pn)
            Next
            Return dt
        Catch ex As Exception
            ' On failure the table is still returned with whatever rows were added before the
            ' exception, so callers never get Nothing from this method.
            mod_Log.ErrorFileWrite("5425233444" & vbCrLf & ex.ToString)
            Return dt
        End Try
    End Function

    ''' <summary>
    ''' Builds the config for the chosen interface, writes it to the config file, then makes it the
    ''' running config; any failure is logged and rethrown to the caller.
    ''' </summary>
    Public Sub SaveNewConfigParams()
        Try
            ' The match is on the combo's displayed text. With no Case Else, text matching none of
            ' the four constants leaves CurPrintInfoObject as it was, and that unchanged object is
            ' saved and published again.
            Select Case cmbSucelje.Text
                Case str_Podes_Tiskaci_Interface_COM
                    CurPrintInfoObject = GetNewInsertedConfig_COM()
                Case str_Podes_Tiskaci_Interface_LPT
                    CurPrintInfoObject = GetNewInsertedConfig_LPT()
                Case str_Podes_Tiskaci_Interface_FILE
                    CurPrintInfoObject = GetNewInsertedConfig_DATOTEKA()
                Case str_Podes_Tiskaci_Interface_DRIVER
                    CurPrintInfoObject = GetNewInsertedConfig_DRIVER()
            End Select

            ' The file is written before the global is updated. If saving throws, the running
            ' settings keep the old object, the same one the file holds.
            modFile_SaveObject_Serialized(CurPrintInfoObject, G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_PrintInfo)
            varConfig_InfoObjPrintMain = CurPrintInfoObject
        Catch ex As Exception
            ' Rethrowing after logging lets the caller see that the save did not happen instead of
            ' assuming it succeeded.
            mod_Log.ErrorFileWrite("1200309" & vbCrLf & ex.ToString)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Builds a config with fixed defaults for the file interface; only the special-character flag
    ''' and the blank-line count come from the form.
    ''' </summary>
    Public Function GetNewInsertedConfig_DATOTEKA() As cls_settings_printer_info
        Dim configObj As New cls_settings_printer_info
        Try
            ' Interface code 30 marks this object as file output (COM uses 10). The -1 values and
            ' empty strings below fill the ID, port, speed, code page and name fields with
            ' placeholder values.
            configObj.CurrentPRINTER_INTERFACE = 30
            configObj.CurrentPRINTER_ID = -1
            configObj.CurrentPRINTER_NAME = ""
            configObj.CurrentPRINTER_OPIS = ""
            configObj.CurrentPRINTER_PORT = -1
            configObj.CurrentPRINTER_PORT_SPEED = -1
            configObj.CurrentPRINTER_PrintDelay_ms = 0
            configObj.CurrentPRINTER_KODNA_STRANICA = -1
            ' CURRENT_CORRECT_CHARS simply mirrors the checkbox state.
            If cbSpecCharCorrection.Checked Then
                configObj.CurrentPRINTER_CORRECT_CHARS = True
            Else
                configObj.CurrentPRINTER_CORRECT_CHARS = False
            End If

            ' The inner Try keeps a bad blank-line entry from failing the whole build. Empty text
            ' gives 0, and if assigning the text throws, for example because it does not convert,
            ' the inner Catch also stores 0.
            Try
                If txt_BrojPraznihLinija.Text = "" Then
                    configObj.CurrentPRINTER_BR_PRAZNIH_LINIJA = 0
                Else
                    configObj.CurrentPRINTER_BR_PRAZNIH_LINIJA = txt_BrojPraznihLinija.Text
                End If
            Catch ex As Exception
                configObj.CurrentPRINTER_BR_PRAZNIH_LINIJA = 0
            End Try

            ' The Windows printer name and font fields are cleared in the same way as in the COM
            ' builder: empty names and size -1.
            configObj.WinCurrentPRINTER_Name = ""
            configObj.WinCurrentPRINTER_FontNormal_NAME = ""
            configObj.WinCurrentPRINTER_FontNormal_Size = -1
            configObj.WinCurrentPRINTER_FontBold1_NAME = ""
            configObj.WinCurrentPRINTER_FontBold1_Size = -1
            configObj.WinCurrentPRINTER_FontBold2_NAME = ""
            configObj.WinCurrentPRINTER_FontBold2_Size = -1

            ' Both the converted control strings and their SOURCE counterparts are left empty for
            ' file output.
            configObj.PrintSettingsObj.CONTROL_TextNormal = ""
            configObj.PrintSettingsObj.CONTROL_TextBold_1 = ""
            configObj.PrintSettingsObj.CONTROL_TextBold_2 = ""
            configObj.PrintSettingsObj.CONTROL_Ladica = ""
            configObj.PrintSettingsObj.CONTROL_Rezac = ""
            configObj.PrintSettingsObj.CONTROL_SOURCE_TextNormal = ""
            configObj.PrintSettingsObj.CONTROL_SOURCE_TextBold_1 = ""
            configObj.PrintSettingsObj.CONTROL_SOURCE_TextBold_2 = ""
            configObj.PrintSettingsObj.CONTROL_SOURCE_Ladica = ""
            configObj.PrintSettingsObj.CONTROL_SOURCE_Rezac = ""

            ' The default widths add up to one 48-character line in every layout. Two columns use
            ' 30 + 18 = 48, three columns 25 + 11 + 12 = 48, and four columns 25 + 7 + 7 + 9 = 48.
            configObj.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER = 48
            configObj.PrintSettingsObj.var_ChNr_NORMAL_LEFT_STRING = 30
            configObj.PrintSettingsObj.var_ChNr_NORMAL_RIGHT_STRING = 18
            configObj.PrintSettingsObj.var_ChNr_NORMAL_COL1_STRING = 25
            configObj.PrintSettingsObj.var_ChNr_NORMAL_COL2_STRING = 11
            configObj.PrintSettingsObj.var_ChNr_NORMAL_COL3_STRING = 12
            configObj.PrintSettingsObj.var_ChNr4_NORMAL_COL1_STRING = 25
            configObj.PrintSettingsObj.var_ChNr4_NORMAL_COL2_STRING = 7
            configObj.PrintSettingsObj.var_ChNr4_NORMAL_COL3_STRING = 7
            configObj.PrintSettingsObj.var_ChNr4_NORMAL_COL4_STRING = 9

            ' Both bold styles use the same 48-character total, split 30 + 18 like the normal
            ' two-column layout.
            configObj.PrintSettingsObj.var_ChNr_BOLD_1_TOTALNUMBER = 48
            configObj.PrintSettingsObj.var_ChNr_BOLD_1_LEFT_STRING = 30
            configObj.PrintSettingsObj.var_ChNr_BOLD_1_RIGHT_STRING = 18
            configObj.PrintSettingsObj.var_ChNr_BOLD_2_TOTALNUMBER = 48
            configObj.PrintSettingsObj.var_ChNr_BOLD_2_LEFT_STRING = 30
            configObj.PrintSettingsObj.var_ChNr_BOLD_2_RIGHT_STRING = 18

            Return configObj

        Catch ex As Exception
            ' Unlike the COM builder, a failure here is only logged, and the partly filled object
            ' is returned. SaveNewConfigParams then saves it as if complete.
            mod_Log.ErrorFileWrite("1200310" & vbCrLf & ex.ToString)
            Return configObj
        End Try
    End Function

    ''' <summary>
    ''' Builds a config for a serial-port printer. It combines the printer definition from
    ''' SelectedPrinterRow, or from the current CurPrintInfoObject, with the port, speed, delay,
    ''' code page, flag and blank-line values typed on the form.
    ''' </summary>
    Public Function GetNewInsertedConfig_COM() As cls_settings_printer_info

        Dim configObj As New cls_settings_printer_info
        Try
            ' Interface code 10 marks the object as a COM printer.
            configObj.CurrentPRINTER_INTERFACE = 10

            ' With no row selected, CurPrintInfoObject must not be Nothing. Otherwise the outer
            ' Catch logs the error and rethrows it, and no object is returned.
            If SelectedPrinterRow Is Nothing Then
                configObj.CurrentPRINTER_ID = CurPrintInfoObject.CurrentPRINTER_ID
                configObj.CurrentPRINTER_NAME = CurPrintInfoObject.CurrentPRINTER_NAME
                configObj.CurrentPRINTER_OPIS = CurPrintInfoObject.CurrentPRINTER_OPIS
            Else
                ' With a row selected, the ID, name and description come from the grid cells
                ' "ts_id_pk", "ts_name" and "ts_description" through the DB_Database_To_App
                ' conversion helpers.
                configObj.CurrentPRINTER_ID = DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_id_pk").Value)
                configObj.CurrentPRINTER_NAME = DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_name").Value)
                configObj.CurrentPRINTER_OPIS = DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_description").Value)
            End If

            ' Port and speed have no inner Try. Text that does not convert ends the build in the
            ' outer Catch, which logs the error and rethrows it.
            configObj.CurrentPRINTER_PORT = txt_port_nr.Text
            configObj.CurrentPRINTER_PORT_SPEED = cmbPortSpeed.Text

            ' Empty text gives a delay of 0. Other text is converted on assignment with no inner
            ' Try, so non-numeric input ends in the outer Catch like the port fields.
            If txt_kasnjenje_tiska.Text = "" Then
                configObj.CurrentPRINTER_PrintDelay_ms = 0
            Else
                configObj.CurrentPRINTER_PrintDelay_ms = txt_kasnjenje_tiska.Text
            End If

            ' An empty code page field stores -1, the same placeholder the file builder uses; any
            ' other text is converted directly and fails the build if it cannot be.
            If txt_kodna_stranica.Text = "" Then
                configObj.CurrentPRINTER_KODNA_STRANICA = -1
            Else
                configObj.CurrentPRINTER_KODNA_STRANICA = txt_kodna_stranica.Text
            End If

            ' CURRENT_CORRECT_CHARS simply mirrors the checkbox state.
            If cbSpecCharCorrection.Checked Then
                configObj.CurrentPRINTER_CORRECT_CHARS = True
            Else
                configObj.CurrentPRINTER_CORRECT_CHARS = False
            End If

            ' Same blank-line handling as the file builder: empty text or a failed assignment
            ' gives 0, and the error is not logged.
            Try
                If txt_BrojPraznihLinija.Text = "" Then
                    configObj.CurrentPRINTER_BR_PRAZNIH_LINIJA = 0
                Else
                    configObj.CurrentPRINTER_BR_PRAZNIH_LINIJA = txt_BrojPraznihLinija.Text
                End If
            Catch ex As Exception
                configObj.CurrentPRINTER_BR_PRAZNIH_LINIJA = 0
            End Try

            ' The Windows printer name and font fields get the same empty names and -1 sizes as in
            ' the file builder.
            configObj.WinCurrentPRINTER_Name = ""
            configObj.WinCurrentPRINTER_FontNormal_NAME = ""
            configObj.WinCurrentPRINTER_FontNormal_Size = -1
            configObj.WinCurrentPRINTER_FontBold1_NAME = ""
            configObj.WinCurrentPRINTER_FontBold1_Size = -1
            configObj.WinCurrentPRINTER_FontBold2_NAME = ""
            configObj.WinCurrentPRINTER_FontBold2_Size = -1

            ' With no row selected, all ten control strings are copied unchanged from the current
            ' CurPrintInfoObject, so re-saving keeps the existing printer definition.
            If SelectedPrinterRow Is Nothing Then
                configObj.PrintSettingsObj.CONTROL_TextNormal = CurPrintInfoObject.PrintSettingsObj.CONTROL_TextNormal
                configObj.PrintSettingsObj.CONTROL_TextBold_1 = CurPrintInfoObject.PrintSettingsObj.CONTROL_TextBold_1
                configObj.PrintSettingsObj.CONTROL_TextBold_2 = CurPrintInfoObject.PrintSettingsObj.CONTROL_TextBold_2
                configObj.PrintSettingsObj.CONTROL_Ladica = CurPrintInfoObject.PrintSettingsObj.CONTROL_Ladica
                configObj.PrintSettingsObj.CONTROL_Rezac = CurPrintInfoObject.PrintSettingsObj.CONTROL_Rezac
                configObj.PrintSettingsObj.CONTROL_SOURCE_TextNormal = CurPrintInfoObject.PrintSettingsObj.CONTROL_SOURCE_TextNormal
                configObj.PrintSettingsObj.CONTROL_SOURCE_TextBold_1 = CurPrintInfoObject.PrintSettingsObj.CONTROL_SOURCE_TextBold_1
                configObj.PrintSettingsObj.CONTROL_SOURCE_TextBold_2 = CurPrintInfoObject.PrintSettingsObj.CONTROL_SOURCE_TextBold_2
                configObj.PrintSettingsObj.CONTROL_SOURCE_Ladica = CurPrintInfoObject.PrintSettingsObj.CONTROL_SOURCE_Ladica
                configObj.PrintSettingsObj.CONTROL_SOURCE_Rezac = CurPrintInfoObject.PrintSettingsObj.CONTROL_SOURCE_Rezac
            Else
                ' Each control column is read twice. The CONTROL_ fields hold the text after
                ' GetControlStringForPrinter has converted it, while the CONTROL_SOURCE_ fields
                ' keep the raw database text from the same cells.
                configObj.PrintSettingsObj.CONTROL_TextNormal = GetControlStringForPrinter(DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_cntr_text_normal").Value))
                configObj.PrintSettingsObj.CONTROL_TextBold_1 = GetControlStringForPrinter(DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_cntr_text_bold_1").Value))
                configObj.PrintSettingsObj.CONTROL_TextBold_2 = GetControlStringForPrinter(DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_cntr_text_bold_2").Value))
                configObj.PrintSettingsObj.CONTROL_Ladica = GetControlStringForPrinter(DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_cntr_ladica").Value))
                configObj.PrintSettingsObj.CONTROL_Rezac = GetControlStringForPrinter(DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_cntr_rezac").Value))

                configObj.PrintSettingsObj.CONTROL_SOURCE_TextNormal = DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_cntr_text_normal").Value)
                configObj.PrintSettingsObj.CONTROL_SOURCE_TextBold_1 = DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_cntr_text_bold_1").Value)
                configObj.PrintSettingsObj.CONTROL_SOURCE_TextBold_2 = DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_cntr_text_bold_2").Value)
                configObj.PrintSettingsObj.CONTROL_SOURCE_Ladica = DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_cntr_ladica").Value)
                configObj.PrintSettingsObj.CONTROL_SOURCE_Rezac = DB_Database_To_App_GetText(SelectedPrinterRow.Cells("ts_cntr_rezac").Value)
            End If

            ' The sixteen width settings follow the same rule: copied from CurPrintInfoObject
            ' without a row, otherwise read from the matching "ts_chnr" cells as numbers.
            If SelectedPrinterRow Is Nothing Then
                configObj.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER = CurPrintInfoObject.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER
                configObj.PrintSettingsObj.var_ChNr_NORMAL_LEFT_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr_NORMAL_LEFT_STRING
                configObj.PrintSettingsObj.var_ChNr_NORMAL_RIGHT_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr_NORMAL_RIGHT_STRING
                configObj.PrintSettingsObj.var_ChNr_NORMAL_COL1_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr_NORMAL_COL1_STRING
                configObj.PrintSettingsObj.var_ChNr_NORMAL_COL2_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr_NORMAL_COL2_STRING
                configObj.PrintSettingsObj.var_ChNr_NORMAL_COL3_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr_NORMAL_COL3_STRING
                configObj.PrintSettingsObj.var_ChNr4_NORMAL_COL1_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr4_NORMAL_COL1_STRING
                configObj.PrintSettingsObj.var_ChNr4_NORMAL_COL2_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr4_NORMAL_COL2_STRING
                configObj.PrintSettingsObj.var_ChNr4_NORMAL_COL3_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr4_NORMAL_COL3_STRING
                configObj.PrintSettingsObj.var_ChNr4_NORMAL_COL4_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr4_NORMAL_COL4_STRING

                configObj.PrintSettingsObj.var_ChNr_BOLD_1_TOTALNUMBER = CurPrintInfoObject.PrintSettingsObj.var_ChNr_BOLD_1_TOTALNUMBER
                configObj.PrintSettingsObj.var_ChNr_BOLD_1_LEFT_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr_BOLD_1_LEFT_STRING
                configObj.PrintSettingsObj.var_ChNr_BOLD_1_RIGHT_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr_BOLD_1_RIGHT_STRING
                configObj.PrintSettingsObj.var_ChNr_BOLD_2_TOTALNUMBER = CurPrintInfoObject.PrintSettingsObj.var_ChNr_BOLD_2_TOTALNUMBER
                configObj.PrintSettingsObj.var_ChNr_BOLD_2_LEFT_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr_BOLD_2_LEFT_STRING
                configObj.PrintSettingsObj.var_ChNr_BOLD_2_RIGHT_STRING = CurPrintInfoObject.PrintSettingsObj.var_ChNr_BOLD_2_RIGHT_STRING
            Else
                configObj.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER = DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr_normal_total").Value)
                configObj.PrintSettingsObj.var_ChNr_NORMAL_LEFT_STRING = DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr2_normal_left").Value)
                configObj.PrintSettingsObj.var_ChNr_NORMAL_RIGHT_STRING = DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr2_normal_right").Value)
                configObj.PrintSettingsObj.var_ChNr_NORMAL_COL1_STRING = DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr3_normal_col1").Value)
                configObj.PrintSettingsObj.var_ChNr_NORMAL_COL2_STRING = DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr3_normal_col2").Value)
                configObj.PrintSettingsObj.var_ChNr_NORMAL_COL3_STRING = DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr3_normal_col3").Value)
                configObj.PrintSettingsObj.var_ChNr4_NORMAL_COL1_STRING = DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr4_normal_col1").Value)
                configObj.PrintSettingsObj.var_ChNr4_NORMAL_COL2_STRING = DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr4_normal_col2").Value)
                configObj.PrintSettingsObj.var_ChNr4_NORMAL_COL3_STRING = DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr4_normal_col3").Value)
                configObj.PrintSettingsObj.var_ChNr4_NORMAL_COL4_STRING = DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr4_normal_col4").Value)

                configObj.PrintSettingsObj.var_ChNr_BOLD_1_TOTALNUMBER = DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr_bold_1_total").Value)
                configObj.PrintSettingsObj.var_ChNr_BOLD_1_LEFT_STRING = DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr2_bold_1_left").Value)
                configObj.PrintSettingsObj.var_ChNr_BOLD_1_RIGHT_STRING = DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr2_bold_1_right").Value)
                configObj.PrintSettingsObj.var_ChNr_BOLD_2_TOTALNUMBER = DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr_bold_2_total").Value)
                configObj.PrintSettingsObj.var_ChNr_BOLD_2_LEFT_STRING = DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr2_bold_2_left").Value)
                configObj.PrintSettingsObj.var_ChNr_BOLD_2_RIGHT_STRING = DB_Database_To_App_GetNumeric(SelectedPrinterRow.Cells("ts_chnr2_bold_2_right").Value)
            End If

            Return configObj

        Catch ex As Exception
            ' Any failure here, including a bad port, speed, delay or code page entry or a missing
            ' grid column, is logged and rethrown. SaveNewConfigParams then stops before anything
            ' is written.
            mod_Log.ErrorFileWrite("1200311" & vbCrLf & ex.ToString)
            Throw
        End Try

    End Function

End Class
