' Sends POS receipts and reports to a printer over the interface chosen by
' CurrentPRINTER_INTERFACE in the printer settings: 10 is a COM serial port, 20 an LPT port
' through cls_prt_lpt_control, 30 a text file appended under the application path, and 40 the
' Windows print path. PRINT_INTERFACE_OPEN and PRINT_INTERFACE_CLOSE bracket a job, and callers
' must pair them. They use the POSPrintInAction flag on the Obj_POS_watcher object as a busy
' marker, so jobs that share one watcher run one at a time. Each PRINT_* method sends interface 40
' to WIN_PRINT____START_MAIN with a numeric job code and sends the other interfaces to the
' matching OLD_ or ISPIS_ routine. The API_* helpers build fixed-width text lines by padding,
' truncating, centering and drawing rules, and they can replace Croatian diacritics with plain
' letters.
Imports System.Drawing.Printing
Imports System.IO
Imports System.IO.Ports
Imports DRATATO.mod_Log
Imports ELTAREN.mod_FastReportModule
Imports TechnoRiver.BarcodeDeveloper
Imports DRATATO.mod_Global
Partial Public Class cls_prt_pos_printer
    ''' <summary>
    ''' Stored by the constructor and read by nearly every method to choose the interface, so it
    ''' must be set before any print call.
    ''' </summary>
    Private p_print_info As cls_settings_printer_info
    ''' <summary>
    ''' Only the handle for the selected interface is created, in PRINT_INTERFACE_OPEN, and
    ''' PRINT_INTERFACE_CLOSE closes that same handle.
    ''' </summary>
    Private p_serial As SerialPort
    Private p_paralel As cls_prt_lpt_control
    Private p_Stream As FileStream
    Private p_StreamWriter As StreamWriter
    Private v_FONT_INDEX As Integer
    Private BarCodeObj As BarcodeControl
    ''' <summary>
    ''' Holds the busy flag. Both open and close lock on this object, so printer instances given the
    ''' same watcher wait for each other.
    ''' </summary>
    Public Obj_POS_watcher As cls_prt_pos_watcher = New cls_prt_pos_watcher
    Private Cur_Position_Y As Integer = 0
    Private v_Font_Normal As Font
    Private v_Font_Bold_1 As Font
    Private v_Font_Bold_2 As Font
    Private v_Rect_FullLine As RectangleF = New RectangleF
    Private v_Rect_Right As RectangleF = New RectangleF
    Private v_Rect_Left As RectangleF = New RectangleF
    Private v_Rect_3Col_1 As RectangleF = New RectangleF
    Private v_Rect_3Col_2 As RectangleF = New RectangleF
    Private v_Rect_3Col_3 As RectangleF = New RectangleF
    Private v_Rect_4Col_1 As RectangleF = New RectangleF
    Private v_Rect_4Col_2 As RectangleF = New RectangleF
    Private v_Rect_4Col_3 As RectangleF = New RectangleF
    Private v_Rect_4Col_4 As RectangleF = New RectangleF
    Private v_Rect_Image As RectangleF = New RectangleF
    Private strFormat_CENTERED As StringFormat = New StringFormat
    Private strFormat_LEFT As StringFormat = New StringFormat
    Private strFormat_RIGHT As StringFormat = New StringFormat
    Private PageSetupDialog1 As PageSetupDialog
    Public var_PrintIndex As Integer
    Public var_PrintObject As Object
    Public var_PrintObject2 As Object
    Public var_PrintObject3 As Object
    Private _FOOL_WIDTH_DRIVER_POS As Integer
    Private _LEFT_MARGIN_DRIVER_POS As Integer


    ''' <summary>
    ''' Only stores the settings; no port or file is opened until PRINT_INTERFACE_OPEN.
    ''' </summary>
    Public Sub New(ByVal inPrintInfo As cls_settings_printer_info)
        Try
            p_print_info = inPrintInfo
        Catch ex As Exception
            ErrorFileWrite("474200001" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True unless opening the serial or LPT port fails or an exception escapes. A False
    ''' result from a failed port open leaves POSPrintInAction set, so PRINT_INTERFACE_CLOSE is
    ''' still what clears it.
    ''' </summary>
    Public Function PRINT_INTERFACE_OPEN() As Boolean
        PRINT_INTERFACE_OPEN = True
        Try
            'mod port u InUse (ovo radim iz razloga kod replika i glavne aplikacije)
            Do
                ' The check and the set share one lock, so this waits until no job on this watcher
                ' is marked as printing and then marks it, polling every 100 ms with no timeout.
                SyncLock Obj_POS_watcher
                    If Obj_POS_watcher.POSPrintInAction = False Then
                        Obj_POS_watcher.POSPrintInAction = True
                        Exit Do
                    End If
                End SyncLock
                ' The sleep is outside the lock, so another job can clear the flag while this one
                ' waits.
                System.Threading.Thread.Sleep(100)
            Loop
            ''''' start sync od entry omogucuje multy printer
            SyncLock Obj_POS_watcher
                Obj_POS_watcher.POSPrintInAction = True
            End SyncLock
            ' Interface codes: 10 serial, 20 parallel, 30 file, 40 Windows printing. An unknown
            ' code opens nothing but still leaves the busy flag set.
            Select Case p_print_info.CurrentPRINTER_INTERFACE
                Case 10
                    Try
                        ' The port name is "COM" plus the configured port number, for example 3
                        ' gives "COM3", and the configured speed is used as the baud rate.
                        p_serial = My.Computer.Ports.OpenSerialPort("COM" & p_print_info.CurrentPRINTER_PORT.ToString, p_print_info.CurrentPRINTER_PORT_SPEED)
                        ' Code page 852 is the DOS Latin-2 code page, so Central European letters
                        ' written to the port are encoded as single bytes.
                        p_serial.Encoding = System.Text.Encoding.GetEncoding(852)
                    Catch ex As Exception
                        MessageBox.Show("Neuspješno otvaranje porta: COM" & p_print_info.CurrentPRINTER_PORT.ToString & vbNewLine & ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        PRINT_INTERFACE_OPEN = False
                    End Try
                Case 20
                    p_paralel = New cls_prt_lpt_control("LPT" & p_print_info.CurrentPRINTER_PORT.ToString)

                    If p_paralel.Open = False Then
                        MessageBox.Show("Neuspješno otvaranje porta: LPT" & p_print_info.CurrentPRINTER_PORT.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        PRINT_INTERFACE_OPEN = False
                    End If
                Case 30
                    ' Append mode creates the file when it is missing and adds each job at its
                    ' end. ReadWrite sharing lets other readers or writers open the file while it
                    ' is held.
                    p_Stream = New FileStream(G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_Print, FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
                    p_StreamWriter = New StreamWriter(p_Stream)
                ' Interface 40 opens nothing here; its jobs go to WIN_PRINT____START_MAIN instead.
                Case 40

            End Select

        Catch ex As Exception
            ' An unexpected failure clears the busy flag at once, so a waiting job is not blocked
            ' forever.
            PRINT_INTERFACE_OPEN = False
            SyncLock Obj_POS_watcher
                Obj_POS_watcher.POSPrintInAction = False
            End SyncLock
            ErrorFileWrite("474200002" & vbNewLine & ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Closes the handle of the current interface and then clears the busy flag. The flag is
    ''' cleared in the catch as well, so it is released even when the close throws.
    ''' </summary>
    Public Sub PRINT_INTERFACE_CLOSE()
        Try

            Select Case p_print_info.CurrentPRINTER_INTERFACE
                Case 10
                    ' If the serial open failed, p_serial may be Nothing and this throws. The
                    ' catch then logs the error and still clears the flag.
                    p_serial.Close()
                Case 20
                    p_paralel.Close()
                Case 30
                    ' Closing the StreamWriter also closes the FileStream it wraps, so p_Stream
                    ' needs no separate close.
                    p_StreamWriter.Close()
                Case 40

            End Select
            SyncLock Obj_POS_watcher
                Obj_POS_watcher.POSPrintInAction = False
            End SyncLock
        Catch ex As Exception
            SyncLock Obj_POS_watcher
                Obj_POS_watcher.POSPrintInAction = False
            End SyncLock
            ErrorFileWrite("474200003" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Routes the drawer command to the Windows routine for interface 40 and to the older port
    ''' routine otherwise.
    ''' </summary>
    Public Sub PRINT__LADICA()
        Try

            If (p_print_info.CurrentPRINTER_INTERFACE = 40) Then
                WIN_PRINT__LADICA()
            Else
                OLD_PRINT__LADICA()
            End If
        Catch ex As Exception
            ErrorFileWrite("320800152" & vbNewLine & ex.ToString)
        End Try


    End Sub
    Public Sub PRINT___T_E_S_T(ByVal InObj As cls_settings_printer_info)
        Try

            If (p_print_info.CurrentPRINTER_INTERFACE = 40) Then
                ' Job code 1900 selects the test page, and the given settings object is passed as
                ' the data to print.
                WIN_PRINT____START_MAIN(1900, InObj, Nothing, Nothing)
            Else
                OLD_PRINT___T_E_S_T(InObj)
            End If
        Catch ex As Exception
            ErrorFileWrite("320800153" & vbNewLine & ex.ToString)
        End Try


    End Sub
    Public Sub PRINT_KONOBAR_TISAK_RACUNA_NO_DELAY(ByVal InObj As FIN_Bill)
        Try

            If (p_print_info.CurrentPRINTER_INTERFACE = 40) Then
                ' Job code 1700 selects the bill. Each PRINT_* wrapper below passes its own fixed
                ' code with the document object and two Nothing extras.
                WIN_PRINT____START_MAIN(1700, InObj, Nothing, Nothing)
            Else
                OLD_PRINT_KONOBAR_TISAK_RACUNA_NO_DELAY(InObj)
            End If
        Catch ex As Exception
            ' From here on, errors are logged under the method name instead of a numeric code.
            ErrorFileWrite("PRINT_KONOBAR_TISAK_RACUNA_NO_DELAY" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Public Sub PRINT_DNEVNI_BLAGAJ_IZVJESTAJ_NO_DELAY(ByVal InObj As FIN_REPORT)
        Try

            If (p_print_info.CurrentPRINTER_INTERFACE = 40) Then
                WIN_PRINT____START_MAIN(3, InObj, Nothing, Nothing)
            Else
                ISPIS_IZVJ_FINANCIJSKO_OSNOVNO(InObj)
            End If
        Catch ex As Exception
            ErrorFileWrite("PRINT_DNEVNI_BLAGAJ_IZVJESTAJ_NO_DELAY" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' This wrapper and those after it swallow exceptions without logging, so a failed print leaves
    ''' no trace here.
    ''' </summary>
    Public Sub PRINT_RACUNI_LISTA_OSNOVNO(ByVal InObj As FIN_REPORT)
        Try

            If (p_print_info.CurrentPRINTER_INTERFACE = 40) Then
                WIN_PRINT____START_MAIN(4, InObj, Nothing, Nothing)
            Else
                ISPIS_RACUNI_LISTA_OSNOVNO(InObj)
            End If
        Catch ex As Exception

        End Try

    End Sub
    Public Sub PRINT_PRODAJA_PO_DANIMA(ByVal InObj As FIN_REPORT)
        Try

            If (p_print_info.CurrentPRINTER_INTERFACE = 40) Then
                WIN_PRINT____START_MAIN(7, InObj, Nothing, Nothing)
            Else
                ISPIS_PRODAJA_PO_DANIMA(InObj)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Public Sub PRINT_RACUNI_POPUSTI(ByVal InObj As FIN_REPORT)
        Try

            If (p_print_info.CurrentPRINTER_INTERFACE = 40) Then
                WIN_PRINT____START_MAIN(8, InObj, Nothing, Nothing)
            Else
                ISPIS_RACUNI_POPUSTI(InObj)
            End If
        Catch ex As Exception

        End Try

    End Sub
    Public Sub PRINT_OTPREMNICA(ByVal InObj As FIN_REPORT)
        Try

            If (p_print_info.CurrentPRINTER_INTERFACE = 40) Then
                WIN_PRINT____START_MAIN(9, InObj, Nothing, Nothing)
            Else
                ISPIS_OTPREMNICA(InObj)
            End If
        Catch ex As Exception

        End Try

    End Sub
    Public Sub PRINT_OTKUPNI_BLOK(ByVal InObj As FIN_REPORT)
        Try

            If (p_print_info.CurrentPRINTER_INTERFACE = 40) Then
                WIN_PRINT____START_MAIN(14, InObj, Nothing, Nothing)
            Else
                ISPIS_OTKUPNI_BLOK(InObj)
            End If
        Catch ex As Exception

        End Try

    End Sub
    Public Sub PRINT_PONUDA(ByVal InObj As FIN_REPORT)
        Try

            If (p_print_info.CurrentPRINTER_INTERFACE = 40) Then
                WIN_PRINT____START_MAIN(10, InObj, Nothing, Nothing)
            Else
                ' MV_TYPE_ID 1 selects the VP layout for the offer, and any other value selects
                ' the MP layout.
                If InObj.OFFER.MV_TYPE_ID = 1 Then

                    ISPIS_PONUDA_VP(InObj)
                Else
                    ISPIS_PONUDA_MP(InObj)
                End If

            End If
        Catch ex As Exception

        End Try

    End Sub
    Public Sub PRINT_SO_NALOG(ByVal InObj As FIN_SellerOrder)

        Try

            If (p_print_info.CurrentPRINTER_INTERFACE = 40) Then
                WIN_PRINT____START_MAIN(11, InObj, Nothing, Nothing)
            Else
                ' CheckType 1 selects the VP layout for the seller order, and any other value
                ' selects the MP layout.
                If InObj.CheckType = 1 Then
                    ISPIS_SO_VP(InObj)
                Else
                    ISPIS_SO_MP(InObj)
                End If
            End If

        Catch ex As Exception

        End Try


    End Sub
    Public Sub PRINT_TRANSACTION(ByVal InObj As FIN_Transaction)

        Try

            If (p_print_info.CurrentPRINTER_INTERFACE = 40) Then
                WIN_PRINT____START_MAIN(13, InObj, Nothing, Nothing)
            Else
                ISPIS_TRANSACTION(InObj)
            End If

        Catch ex As Exception

        End Try


    End Sub

    Public Sub PRINT_TRANSACTION_MONRI_SLIP(ByVal InObj As cls_MONRI_Transaction)

        Try

            ' For the MONRI slip, the service receipt and the bus coupon, only interface 40 prints
            ' anything; other interfaces do nothing.
            If (p_print_info.CurrentPRINTER_INTERFACE = 40) Then
                WIN_PRINT____START_MAIN(15, InObj, Nothing, Nothing)
            Else
            End If

        Catch ex As Exception

        End Try


    End Sub

    Public Sub PRINT_SERVISNA_PRIMKA(ByVal InObj As SER_Nalog)

        Try

            If (p_print_info.CurrentPRINTER_INTERFACE = 40) Then
                WIN_PRINT____START_MAIN(16, InObj, Nothing, Nothing)
            Else
            End If

        Catch ex As Exception

        End Try


    End Sub
    Public Sub PRINT_KUPON_BUS(ByVal InObj As FIN_Bill)

        Try

            If (p_print_info.CurrentPRINTER_INTERFACE = 40) Then
                WIN_PRINT____START_MAIN(17, InObj, Nothing, Nothing)
            Else
            End If

        Catch ex As Exception

        End Try


    End Sub
    Public Sub PRINT_REKAPITULACIJA_ARTIKLI(ByVal InObj As FIN_REPORT)
        Try

            If (p_print_info.CurrentPRINTER_INTERFACE = 40) Then
                WIN_PRINT____START_MAIN(5, InObj, Nothing, Nothing)
            Else
                ISPIS_REKAPITULACIJA_ARTIKLI(InObj)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Public Sub PRINT_REKAPITULACIJA_ARTIKLI_PO_GRUPAMA(ByVal InObj As FIN_REPORT)
        Try

            If (p_print_info.CurrentPRINTER_INTERFACE = 40) Then
                WIN_PRINT____START_MAIN(6, InObj, Nothing, Nothing)
            Else
                ISPIS_REKAPITULACIJA_ARTIKLI_PO_GRUPAMA(InObj)
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Pads in_string on the right with spaces to TotalLength, or cuts it to that length.
    ''' TotalLength arrives as a String and is converted implicitly. Example: "AB" with 5 gives "AB
    ''' ", and "ABCDEF" with 4 gives "ABCD". A Nothing input throws, is logged, and returns "".
    ''' </summary>
    Public Function API_AddSpacesAfterText_ToString(ByVal in_string As String, ByVal TotalLength As String) As String
        Try
            Dim NewText As String = ""
            'code for large strings:
            Dim v_len = in_string.Length
            If v_len > TotalLength Then
                NewText = in_string.Substring(0, TotalLength)
                Return NewText
            End If

            NewText = in_string
            ' The loop runs TotalLength minus the string length times, which is zero when the
            ' lengths are equal.
            For i As Integer = 0 To CInt(TotalLength - 1) - in_string.Length
                NewText = NewText & " "
            Next

            Return NewText
        Catch ex As Exception
            ErrorFileWrite("48420001" & vbNewLine & ex.ToString)
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Right-aligns in_string by adding spaces in front. Example: "42" with 6 gives "    42".
    ''' Unlike the right-padding helper, Nothing or "" returns "" rather than a line of spaces.
    ''' </summary>
    Public Function API_AddSpacesBeforeText_ToString(ByVal in_string As String, ByVal TotalLength As String) As String
        Try
            If in_string Is Nothing Then
                Return ""
            End If
            If in_string = "" Then
                Return ""
            End If
            Dim NewText As String = ""
            'code for large strings:
            Dim v_len = in_string.Length
            ' A string of exactly TotalLength characters goes through Substring unchanged.
            If v_len >= TotalLength Then
                NewText = in_string.Substring(0, TotalLength)
                Return NewText
            End If

            NewText = in_string
            For i As Integer = 0 To (TotalLength - in_string.Length) - 1
                NewText = " " & NewText
            Next

            Return NewText
        Catch ex As Exception
            ErrorFileWrite("48420002" & vbNewLine & ex.ToString)
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Adds spaces only before the text and none after, so the result is shorter than TotalLength
    ''' unless the text already fills it.
    ''' </summary>
    Public Function API_GetTextCentered(ByVal in_string As String, ByVal TotalLength As String) As String
        Try
            Dim NewText As String = ""
            'code for large strings:
            Dim v_len = in_string.Length
            If v_len > TotalLength Then
                NewText = in_string.Substring(0, TotalLength)
                Return NewText
            End If

            Dim nr_space_each_side As Integer = 0
            ' Dividing with / gives a Double, and assigning it to an Integer rounds half to even.
            ' For example, "ABCDE" in 10 gives 2.5, which becomes 2 spaces, while "ABC" in 10
            ' gives 3.5, which becomes 4 spaces.
            nr_space_each_side = (TotalLength - v_len) / 2

            NewText = in_string
            For i As Integer = 0 To nr_space_each_side - 1
                NewText = " " & NewText
            Next

            Return NewText
        Catch ex As Exception
            ErrorFileWrite("48420003" & vbNewLine & ex.ToString)
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Builds a line that is blank on the left and dashed on the right, with FullLineLength
    ''' characters in total. Example: 32 gives 16 spaces then 16 dashes, and 33 gives 17 spaces then
    ''' 16 dashes, because 16.5 rounds to 16.
    ''' </summary>
    Public Function API_GetSemiLine_Right(ByVal FullLineLength As String) As String
        Try
            Dim NewText As String = ""
            ' The name left_side is the count of dashes, which are written after the spaces.
            Dim left_side As Integer = FullLineLength / 2
            Dim right_side As Integer = (FullLineLength - left_side)
            For i As Integer = 0 To (right_side - 1)
                NewText = NewText & " "
            Next
            For i As Integer = 0 To (left_side - 1)
                NewText = NewText & "-"
            Next

            Return NewText
        Catch ex As Exception
            ErrorFileWrite("48420004" & vbNewLine & ex.ToString)
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Gives FullLineLength dashes, or "" when the length is zero or less.
    ''' </summary>
    Public Function API_GetFullLine(ByVal FullLineLength As String) As String
        Try
            Dim NewText As String = ""
            For i As Integer = 0 To FullLineLength - 1
                NewText = NewText & "-"
            Next
            Return NewText
        Catch ex As Exception
            ErrorFileWrite("48420005" & vbNewLine & ex.ToString)
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Same as API_GetFullLine but with "=". It logs under the same error code 48420005.
    ''' </summary>
    Public Function API_GetFullDoubleLine(ByVal FullLineLength As String) As String
        Try
            Dim NewText As String = ""
            For i As Integer = 0 To FullLineLength - 1
                NewText = NewText & "="
            Next
            Return NewText
        Catch ex As Exception
            ErrorFileWrite("48420005" & vbNewLine & ex.ToString)
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Puts in_Text1 at the left and in_Text2 at the right edge of in_TotalNr characters. Example:
    ''' "Total" and "12,50" in 20 gives "Total" followed by 10 spaces and then "12,50". When the two
    ''' texts together are longer than in_TotalNr, they are joined and cut, so the end of in_Text2
    ''' is lost first.
    ''' </summary>
    Public Function API_GetCombinedText_LeftAndRight(ByVal in_Text1 As String, ByVal in_Text2 As String, ByVal in_TotalNr As Integer) As String
        Try
            Dim NewText As String = ""
            Dim v_TotalNr = in_Text1.Length + in_Text2.Length
            If v_TotalNr = in_TotalNr Then
                NewText = in_Text1 & in_Text2
            ElseIf v_TotalNr > in_TotalNr Then
                Dim CombinedTextLong = in_Text1 & in_Text2
                NewText = CombinedTextLong.Substring(0, in_TotalNr)
            Else
                Dim c = in_TotalNr - v_TotalNr
                For i As Integer = 0 To c - 1
                    in_Text1 = in_Text1 & " "
                Next
                NewText = in_Text1 & in_Text2
            End If


            Return NewText
        Catch ex As Exception
            ErrorFileWrite("48420006" & vbNewLine & ex.ToString)
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Joins two texts with ", " but drops whichever side is empty. Because VB compares Nothing as
    ''' equal to "", a Nothing input is treated as empty.
    ''' </summary>
    Public Function API_GetCombinedNameWithComma(ByVal in_Text1 As String, ByVal in_Text2 As String) As String
        Try
            Dim NewText As String = ""
            If in_Text1 = "" And in_Text2 = "" Then
                NewText = ""
            ElseIf in_Text1 <> "" And in_Text2 = "" Then
                NewText = in_Text1
            ElseIf in_Text1 = "" And in_Text2 <> "" Then
                NewText = in_Text2
            Else
                NewText = in_Text1 & ", " & in_Text2
            End If

            Return NewText
        Catch ex As Exception
            ErrorFileWrite("48420008" & vbNewLine & ex.ToString)
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Replaces five lowercase and five uppercase Croatian letters with plain ASCII letters, so
    ''' "Đuro" becomes "Duro". The change cannot be undone, and a Nothing input returns "".
    ''' </summary>
    Public Function API_CorrectCroatianLetters(ByVal inString As String) As String
        Try
            Dim result_str = inString
            result_str = result_str.Replace("š", "s")
            result_str = result_str.Replace("đ", "d")
            result_str = result_str.Replace("č", "c")
            result_str = result_str.Replace("ć", "c")
            result_str = result_str.Replace("ž", "z")
            result_str = result_str.Replace("Š", "S")
            result_str = result_str.Replace("Đ", "D")
            result_str = result_str.Replace("Č", "C")
            result_str = result_str.Replace("Ć", "C")
            result_str = result_str.Replace("Ž", "Z")

            Return result_str

        Catch ex As Exception
            ErrorFileWrite("76435653633" & vbNewLine & ex.ToString)
            Return ""
        End Try

    End Function


End Class
