' Shared settings and helpers for the application. It defines printer-interface codes (10–40),
' numeric IDs for every printable report or list, and caption and yes/no strings. It loads the
' main POS printer settings from a serialized file under the application path, falling back to
' built-in defaults. The DB_App_To_Database_* helpers turn the app's "no value" markers (-1, empty
' string, year-1 date, Nothing) into DBNull.Value. The DB_Database_To_App_* helpers map DBNull
' back to -1, "", Nothing, 0 or False, so a -1 number or an empty date survives a round trip
' through the database as NULL.
Imports DRATATO.Mod_Main
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports DRATATO.mod_Global
Imports DRATATO.mod_Licenca

Module Module1
    '-------------- CONSTANTS -------------------
    'odabir port_interface-a
    Public Const mod_Const_PRINT_INTERFACE_COM As Integer = 10
    Public Const mod_Const_PRINT_INTERFACE_LPT As Integer = 20
    Public Const mod_Const_PRINT_INTERFACE_FILE As Integer = 30
    Public Const mod_Const_PRINT_INTERFACE_DRIVER As Integer = 40

    'popis printa
    Public Const mod_Const_PRINT_OSNOVNO_LISTA_ARTIKALA As Integer = 1001
    Public Const mod_Const_PRINT_OSNOVNO_LISTA_SIROVINA As Integer = 1002
    Public Const mod_Const_PRINT_OSNOVNO_LISTA_KONOBARA As Integer = 1003
    Public Const mod_Const_PRINT_OSNOVNO_LISTA_DOBAVLJACA As Integer = 1004
    Public Const mod_Const_PRINT_OSNOVNO_LISTA_TVRTKI As Integer = 1005
    Public Const mod_Const_PRINT_IZVJ_FIN_OSNOVNO As Integer = 1100
    Public Const mod_Const_PRINT_IZVJ_FIN_PO_KONOBARIMA As Integer = 1101
    Public Const mod_Const_PRINT_IZVJ_FIN_PO_KONOBARIMA_PLACANJA As Integer = 1102
    Public Const mod_Const_PRINT_IZVJ_FIN_PO_KATEGORIJAMA_ARTIKALA As Integer = 1103
    Public Const mod_Const_PRINT_IZVJ_FIN_PO_GRUPAMA_ARTIKALA As Integer = 1104
    Public Const mod_Const_PRINT_IZVJ_FIN_PO_VRSTAMA_PLACANJA As Integer = 1105
    Public Const mod_Const_PRINT_IZVJ_FIN_PO_KASAMA As Integer = 1106
    Public Const mod_Const_PRINT_IZVJ_FIN_PO_KATEGORIJAMA_PICA As Integer = 1107
    Public Const mod_Const_PRINT_IZVJ_MAT_PRODANI_ARTIKLI As Integer = 1108
    Public Const mod_Const_PRINT_IZVJ_MAT_UTROSAK_SIROVINE As Integer = 1109
    Public Const mod_Const_PRINT_IZVJ_MAT_POSEBNO_IZVJESCE As Integer = 1110
    Public Const mod_Const_PRINT_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPAMA As Integer = 1111
    Public Const mod_Const_PRINT_IZVJ_POS_IZVJESCE_TOP_LISTA_ARTIKALA As Integer = 1112
    Public Const mod_Const_PRINT_IZVJ_PRODAJA_ARTIKLA_PO_DANIMA As Integer = 1113
    Public Const mod_Const_PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA As Integer = 1114
    Public Const mod_Const_PRINT_IZVJ_PRODAJA_PO_SATIMA As Integer = 1115
    Public Const mod_Const_PRINT_PREGLEDI_LISTA_RACUNA_POSEBNA As Integer = 1400
    Public Const mod_Const_PRINT_PREGLEDI_LISTA_RACUNA_ZA_TVRTKE As Integer = 1401
    Public Const mod_Const_PRINT_PREGLEDI_LISTA_RACUNA_ZA_KREDITNE_KARTICE As Integer = 1402
    Public Const mod_Const_PRINT_PREGLEDI_LISTA_RACUNA_ZA_NACIN_PLACANJA As Integer = 1403
    Public Const mod_Const_PRINT_PREGLEDI_LISTA_RACUNA_ZA_POJEDINE_TVRTKE As Integer = 1404
    Public Const mod_Const_PRINT_PREGLEDI_LISTA_RACUNA_STORNO As Integer = 1405
    Public Const mod_Const_PRINT_PREGLEDI_LISTA_RACUNA_DNEVNA_LISTA As Integer = 1406
    Public Const mod_Const_PRINT_PREGLEDI_LISTA_RACUNA_DETALJNO_BEZ_STAVKI As Integer = 1407
    Public Const mod_Const_PRINT_PREGLEDI_LISTA_RACUNA_DETALJNO_SA_STAVKAMA As Integer = 1408
    Public Const mod_Const_PRINT_PREGLEDI_FISKALIZACIJA_NEPOTPISANI_RACUNI As Integer = 1409
    Public Const mod_Const_PRINT_PREGLEDI_FISKALIZACIJA_PARAGON_RACUNI As Integer = 1410
    Public Const mod_Const_PRINT_PREGLEDI_FISKALIZACIJA_NAKNADNO_POTPISANI_RACUNI As Integer = 1411
    Public Const mod_Const_PRINT_PREGLEDI_TISAK_RACUNA As Integer = 1412
    Public Const mod_Const_PRINT_MANAG_POKRETANJE_PROGRAMA As Integer = 1501
    Public Const mod_Const_PRINT_MANAG_UZIMANJE_GOTOVINE_ITEM As Integer = 1502
    Public Const mod_Const_PRINT_MANAG_UZIMANJE_GOTOVINE_LIST As Integer = 1503
    Public Const mod_Const_PRINT_SKLADISTE_PRIMKA As Integer = 1601
    Public Const mod_Const_PRINT_SKLADISTE_OTPIS As Integer = 1602
    Public Const mod_Const_PRINT_SKLADISTE_IZDATNICA As Integer = 1603
    Public Const mod_Const_PRINT_SKLADISTE_LISTA_PRIMKI As Integer = 1604
    Public Const mod_Const_PRINT_SKLADISTE_LISTA_OTPISA As Integer = 1605
    Public Const mod_Const_PRINT_SKLADISTE_LISTA_IZDATNICA As Integer = 1606
    Public Const mod_Const_PRINT_SKLADISTE_REKAP_PRIMKI As Integer = 1607
    Public Const mod_Const_PRINT_SKLADISTE_REKAP_OTPISA As Integer = 1608
    Public Const mod_Const_PRINT_SKLADISTE_REKAP_IZDATNICA As Integer = 1609
    Public Const mod_Const_PRINT_SKLADISTE_STANJE_SKLADISTA As Integer = 1610
    Public Const mod_Const_PRINT_SKLADISTE_MAT_KARTICA_SIROVINE As Integer = 1611
    Public Const mod_Const_PRINT_SKLADISTE_NAB_UTROSAK_SIROVINE As Integer = 1612
    Public Const mod_Const_PRINT_SKLADISTE_INVENTURA As Integer = 1613
    Public Const mod_Const_PRINT_SKLADISTE_LISTA_INVENTURA As Integer = 1614
    Public Const mod_Const_KONOBAR_TISAK_RACUNA As Integer = 1700
    Public Const mod_Const_KONOBAR_TISAK_KONOBAR_PROMET As Integer = 1701
    Public Const mod_Const_SERVIS_LICENCA As Integer = 1800
    Public Const mod_Const_SERVIS_ACTIVITY_LOG As Integer = 1801
    Public Const mod_Const_PRINT___T_E_S_T As Integer = 1900
    '-------------- CONSTANTS -------------------

    Public str_frm_SelListSmall_Caption_ODABERI_PRINT_INTERFACE As String = "Odaberite sučelje za printer"
    Public str_frm_SelListSmall_Caption_ODABERI_COM_SPEED As String = "Odaberite brzinu COM porta"
    Public str_frm_SelListSmall_Caption_ODABERI_WINDOWS_PRINTER As String = "Windows printer"
    Public str_frm_SelListSmall_Caption_FISKALIZACIJA_OPTIONS As String = "Opcije fiskalizacije"

    Public str_DA As String = "DA"
    Public str_NE As String = "NE"
    Public str_D As String = "D"
    Public str_N As String = "N"

    ''' <summary>
    ''' Any exception from reading or deserializing is swallowed. On failure the assignment does not
    ''' happen, so an earlier value survives. Defaults are used only when the variable ends up
    ''' Nothing, either from a failed first load or because deserialization returned Nothing.
    ''' </summary>
    Public Sub Init_Config_POS_printer_MAIN()
        'INICIJALIZACIJA VARIJABLE ZA MAIN POS PRINTER - read from file
        Try
            varConfig_InfoObjPrintMain = modFile_GetObject_Deserialized(G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_PrintInfo)
        Catch ex As Exception
        End Try
        If varConfig_InfoObjPrintMain Is Nothing Then
            varConfig_InfoObjPrintMain = Init_Config_Default_PrintInfoObj()
        End If
    End Sub
    ''' <summary>
    ''' Builds the fallback printer settings. The interface is FILE, -1 marks an unset printer ID,
    ''' port, port speed and code page, and control sequences are empty. Every line layout totals 48
    ''' characters, and the column widths are chosen to add up to that total.
    ''' </summary>
    Public Function Init_Config_Default_PrintInfoObj() As cls_settings_printer_info
        Dim varConfig_InfoObjPrint As New cls_settings_printer_info
        '-----------------------------------------------------------
        varConfig_InfoObjPrint.CurrentPRINTER_INTERFACE = mod_Const_PRINT_INTERFACE_FILE
        varConfig_InfoObjPrint.CurrentPRINTER_ID = -1
        varConfig_InfoObjPrint.CurrentPRINTER_NAME = ""
        varConfig_InfoObjPrint.CurrentPRINTER_OPIS = ""
        varConfig_InfoObjPrint.CurrentPRINTER_PORT = -1
        varConfig_InfoObjPrint.CurrentPRINTER_PORT_SPEED = -1
        varConfig_InfoObjPrint.CurrentPRINTER_PrintDelay_ms = 0  'POSTAVI NA 0 (20 IZGLEDA DOBRO)
        'POSTAVKE ZA FUŠKALICU
        varConfig_InfoObjPrint.CurrentPRINTER_KODNA_STRANICA = -1
        varConfig_InfoObjPrint.CurrentPRINTER_CORRECT_CHARS = False
        varConfig_InfoObjPrint.CurrentPRINTER_BR_PRAZNIH_LINIJA = 4
        varConfig_InfoObjPrint.CurrentPRINTER_ISPIS_SVAKE_STAVKE_POSEBNO = False
        '-----------------------------------------------------------
        varConfig_InfoObjPrint.PrintSettingsObj.CONTROL_TextNormal = ""
        varConfig_InfoObjPrint.PrintSettingsObj.CONTROL_TextBold_1 = ""
        varConfig_InfoObjPrint.PrintSettingsObj.CONTROL_TextBold_2 = ""
        varConfig_InfoObjPrint.PrintSettingsObj.CONTROL_Ladica = ""
        varConfig_InfoObjPrint.PrintSettingsObj.CONTROL_Rezac = ""
        varConfig_InfoObjPrint.PrintSettingsObj.CONTROL_SOURCE_TextNormal = ""
        varConfig_InfoObjPrint.PrintSettingsObj.CONTROL_SOURCE_TextBold_1 = ""
        varConfig_InfoObjPrint.PrintSettingsObj.CONTROL_SOURCE_TextBold_2 = ""
        varConfig_InfoObjPrint.PrintSettingsObj.CONTROL_SOURCE_Ladica = ""
        varConfig_InfoObjPrint.PrintSettingsObj.CONTROL_SOURCE_Rezac = ""
        '-----------------------------------------------------------
        varConfig_InfoObjPrint.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER = 48
        ' The constant equals 30, and 30 plus the right-hand width of 18 gives the 48-character
        ' total. The same pairing is used for both bold layouts below.
        varConfig_InfoObjPrint.PrintSettingsObj.var_ChNr_NORMAL_LEFT_STRING = mod_Const_PRINT_INTERFACE_FILE 'true value
        varConfig_InfoObjPrint.PrintSettingsObj.var_ChNr_NORMAL_RIGHT_STRING = 18
        varConfig_InfoObjPrint.PrintSettingsObj.var_ChNr_NORMAL_COL1_STRING = 25
        varConfig_InfoObjPrint.PrintSettingsObj.var_ChNr_NORMAL_COL2_STRING = 11
        varConfig_InfoObjPrint.PrintSettingsObj.var_ChNr_NORMAL_COL3_STRING = 12
        '-----------------------------------------------------------
        varConfig_InfoObjPrint.PrintSettingsObj.var_ChNr4_NORMAL_COL1_STRING = 25
        varConfig_InfoObjPrint.PrintSettingsObj.var_ChNr4_NORMAL_COL2_STRING = 7
        varConfig_InfoObjPrint.PrintSettingsObj.var_ChNr4_NORMAL_COL3_STRING = 7
        varConfig_InfoObjPrint.PrintSettingsObj.var_ChNr4_NORMAL_COL4_STRING = 9
        '-----------------------------------------------------------
        varConfig_InfoObjPrint.PrintSettingsObj.var_ChNr_BOLD_1_TOTALNUMBER = 48
        varConfig_InfoObjPrint.PrintSettingsObj.var_ChNr_BOLD_1_LEFT_STRING = mod_Const_PRINT_INTERFACE_FILE 'true value
        varConfig_InfoObjPrint.PrintSettingsObj.var_ChNr_BOLD_1_RIGHT_STRING = 18
        varConfig_InfoObjPrint.PrintSettingsObj.var_ChNr_BOLD_2_TOTALNUMBER = 48
        varConfig_InfoObjPrint.PrintSettingsObj.var_ChNr_BOLD_2_LEFT_STRING = mod_Const_PRINT_INTERFACE_FILE 'true value
        varConfig_InfoObjPrint.PrintSettingsObj.var_ChNr_BOLD_2_RIGHT_STRING = 18
        '-----------------------------------------------------------------
        Return varConfig_InfoObjPrint
    End Function

    Public Function modFile_FileExist(file_path As String) As Boolean
        Return System.IO.File.Exists(file_path)
    End Function

    ''' <summary>
    ''' -1 is the app's marker for "no number" and becomes DBNull.Value; any other value is passed
    ''' through unchanged, for example 5 stays 5. The comparison on Object is late-bound, so an
    ''' input that cannot be compared with -1 throws, and the catch turns that into DBNull as well.
    ''' </summary>
    Public Function DB_App_To_Database_GetNumeric(iImput As Object) As Object
        Try
            If iImput = -1 Then
                Return DBNull.Value
            End If

            Return iImput
        Catch ex As Exception
            Return DBNull.Value
        End Try
    End Function
    Public Function DB_App_To_Database_GetText(iImput As String) As Object
        ' A Nothing string compares equal to "" in VB, so both empty and Nothing inputs map to
        ' DBNull. Or evaluates both tests, but neither can throw here.
        If iImput = "" Or iImput Is Nothing Then
            Return DBNull.Value
        End If
        Return iImput
    End Function
    Public Function DB_App_To_Database_GetDate(dateImput As Date) As Object
        Try
            ' Year 1 is the year of VB's default Date value, used here as "no date".
            ' DB_Database_To_App_GetDate returns that same default for DBNull, so an unset date
            ' round-trips as NULL.
            If dateImput.Year = 1 Then
                Return DBNull.Value
            End If

            Return dateImput
        Catch ex As Exception
            Return DBNull.Value
        End Try
    End Function
    ''' <summary>
    ''' Like DB_App_To_Database_GetNumeric, but 0 is also treated as "no value". Both -1 and 0
    ''' become DBNull, and, for example, 3 is passed through unchanged.
    ''' </summary>
    Public Function DB_App_To_Database_GetNumeric_NullWhenZero(iImput As Object) As Object
        Try
            If iImput = -1 Or iImput = 0 Then
                Return DBNull.Value
            End If

            Return iImput
        Catch ex As Exception
            Return DBNull.Value
        End Try
    End Function
    ''' <summary>
    ''' Only Nothing is mapped to DBNull; the byte array or image object is passed through as is.
    ''' The function below does the same.
    ''' </summary>
    Public Function DB_App_To_Database_GetImageByteArray(iImput As Object) As Object
        Try
            If iImput Is Nothing Then
                Return DBNull.Value
            End If
            Return iImput
        Catch ex As Exception
            Return DBNull.Value
        End Try
    End Function
    Public Function DB_App_To_Database_GetImage(iImput As Object) As Object
        Try
            If iImput Is Nothing Then
                Return DBNull.Value
            End If
            Return iImput
        Catch ex As Exception
            Return DBNull.Value
        End Try
    End Function
    Public Function DB_Database_To_App_GetNumeric(iImput As Object) As Object
        Try
            ' DBNull and non-numeric inputs both give -1. A numeric input is returned in its
            ' original type, so a Decimal stays a Decimal rather than becoming an Integer.
            If iImput Is DBNull.Value Then Return -1
            If Not IsNumeric(iImput) Then Return -1
            Return iImput

        Catch ex As Exception
            Return -1
        End Try
    End Function
    Public Function DB_Database_To_App_GetText(iImput As Object) As String
        Try
            ' DBNull gives an empty string, the counterpart of DB_App_To_Database_GetText. A value
            ' that CStr cannot convert also gives "".
            If iImput Is DBNull.Value Then Return ""
            Return CStr(iImput)
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Public Function DB_Database_To_App_GetDate(iImput As Object) As Date
        Try
            ' Returning Nothing from a Date function yields the default date in year 1, which
            ' DB_App_To_Database_GetDate turns back into DBNull.
            If iImput Is DBNull.Value Then Return Nothing
            Return CDate(iImput)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Function DB_Database_To_App_GetDouble(input As Object) As Double
        Try
            ' NULL and non-numeric inputs read as 0, and numeric text is converted, for example
            ' "12.5" gives 12.5.
            If input Is DBNull.Value Then Return 0
            If Not IsNumeric(input) Then Return 0
            Return CDbl(input)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Public Function DB_Database_To_App_GetDouble_WithMinus(input As Object) As Double
        Try
            ' Here DBNull and non-numeric inputs give -1 so they can be told apart from a stored
            ' 0, while an exception during conversion returns 0.
            If input Is DBNull.Value Then Return -1
            If Not IsNumeric(input) Then Return -1
            Return CDbl(input)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Public Function DB_Database_To_App_GetBoolean(iImput As Object) As Object
        Try
            ' Only DBNull is replaced, by False; any other value is returned as stored, without
            ' conversion to Boolean.
            If iImput Is DBNull.Value Then Return False
            Return iImput
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function DB_Database_To_App_GetImageByteArray(iImput As Object) As Object
        Try
            ' DBNull becomes Nothing, the inverse of DB_App_To_Database_GetImageByteArray, which
            ' maps Nothing to DBNull.
            If iImput Is DBNull.Value Then Return Nothing
            Return iImput
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Module
