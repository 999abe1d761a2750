' Sends POS receipt text to the current printer over one of three channels chosen by
' p_print_info.CurrentPRINTER_INTERFACE: code 10 writes to p_serial, 20 to p_paralel and 30 to
' p_StreamWriter, and any other code writes nothing. Each text method can replace Croatian
' letters, can sleep for the configured delay, and lays the text out against character counts from
' PrintSettingsObj before writing it. The methods share font state through v_FONT_INDEX (1 normal,
' 2 bold 1, 3 bold 2). The serial or parallel port gets a font control code only when the
' requested font differs from the cached one, and the stream writer never gets control codes. The
' text methods write no line break of their own, so callers follow them with PRINT_NORMAL_ENTER or
' PRINT_NORMAL_END_LINES.
Imports DRATATO.globalConst
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.IO

Partial Public Class cls_prt_pos_printer

#Region "Način pripreme ispisa"

    ''' <summary>
    ''' Returns False and shows a message box when the configured POS header is empty or only
    ''' whitespace, and otherwise returns True. Two configuration flags choose one of four layouts:
    ''' centered or left-aligned, each with or without a bold first line. It prints through the
    ''' PRINT_NO_DELAY_ family rather than this file's delayed methods, and every layout ends with a
    ''' line break.
    ''' </summary>
    Public Function OLD_Print_HEADER() As Boolean
        ' zaglavlje
        OLD_Print_HEADER = True
        ' Any exception is swallowed, and the function returns the value it held at that moment,
        ' so a failure after the emptiness check still reports True.
        Try
            ' Trim makes a header of only spaces count as missing, so nothing is printed in that
            ' case.
            If varConfig_FISKALIZACIJA.MP_POS_HEADER.Trim = "" Then
                OLD_Print_HEADER = False
                MessageBox.Show("Nije postavljeo zaglavlje ispisa za pos!")
            Else
                ' The centered and left-aligned branches split the header in the same way and
                ' differ only in which printing calls they make.
                If varConfig_FISKALIZACIJA.MP_POS_HEADER_CENTER = True Then
                    'Ako zelimo ispisati CENTRIRANO
                    If varConfig_FISKALIZACIJA.MP_POS_HEADER_BOLD_FIRST_LINE = True Then
                        'Ako zelimo prvi red definirati boldan



                        Dim NlineFirst As String
                        Dim NlineNext As String
                        Dim pozicija As Integer
                        ' Only the first CRLF splits the header. For SHOP<CRLF>Street 1<CRLF>City
                        ' the bold line is SHOP and the rest is Street 1<CRLF>City. IndexOf
                        ' returns -1 when there is no CRLF and 0 when the header starts with one,
                        ' and both fail the > 0 test, so the whole header becomes the bold line
                        ' and the rest is empty.
                        pozicija = varConfig_FISKALIZACIJA.MP_POS_HEADER.IndexOf(vbCrLf)
                        If pozicija > 0 Then
                            NlineFirst = varConfig_FISKALIZACIJA.MP_POS_HEADER.Substring(0, pozicija)
                            ' Adding vbCrLf.Length, which is 2, skips both break characters, so
                            ' the remainder does not begin with an empty line.
                            NlineNext = varConfig_FISKALIZACIJA.MP_POS_HEADER.Substring(pozicija + vbCrLf.Length)
                        Else
                            NlineFirst = varConfig_FISKALIZACIJA.MP_POS_HEADER
                            NlineNext = ""
                        End If
                        ' The order is fixed: bold line, line break, remaining lines, line break.
                        ' The break after the bold call ends that line before the multiline call
                        ' starts.
                        PRINT_NO_DELAY_BOLD_1_Centered(NlineFirst)
                        PRINT_NO_DELAY_NORMAL_ENTER()
                        ' When the header had only one line, this call receives an empty string.
                        PRINT_NO_DELAY_NORMAL_Centered_MULTILINE_SEPARATED_BY_NEWLINE(NlineNext)
                        PRINT_NO_DELAY_NORMAL_ENTER()

                    Else

                        ' Without a bold first line, the whole header, CRLF breaks included, goes
                        ' to the multiline centered printer in a single call.
                        PRINT_NO_DELAY_NORMAL_Centered_MULTILINE_SEPARATED_BY_NEWLINE(varConfig_FISKALIZACIJA.MP_POS_HEADER)
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    End If
                Else
                    Dim NlineFirst As String
                    Dim NlineNext As String
                    'Ako cemo prva linija da bude boldana
                    If varConfig_FISKALIZACIJA.MP_POS_HEADER_BOLD_FIRST_LINE = True Then

                        Dim pozicija As Integer
                        ' Same split as in the centered branch: only the first CRLF counts, and a
                        ' position of 0 keeps the whole header as the bold line.
                        pozicija = varConfig_FISKALIZACIJA.MP_POS_HEADER.IndexOf(vbCrLf)
                        If pozicija > 0 Then
                            NlineFirst = varConfig_FISKALIZACIJA.MP_POS_HEADER.Substring(0, pozicija)
                            NlineNext = varConfig_FISKALIZACIJA.MP_POS_HEADER.Substring(pozicija + vbCrLf.Length)
                        Else
                            NlineFirst = varConfig_FISKALIZACIJA.MP_POS_HEADER
                            NlineNext = ""
                        End If
                        ' Left-aligned counterparts of the centered calls above, made in the same
                        ' order.
                        PRINT_NO_DELAY_BOLD_1(NlineFirst)
                        PRINT_NO_DELAY_NORMAL_ENTER()
                        PRINT_NO_DELAY_NORMAL_MULTILINE_SEPARATED_BY_NEWLINE(NlineNext)
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    Else
                        ' The whole header goes out in normal text in one multiline call, followed
                        ' by one line break.
                        PRINT_NO_DELAY_NORMAL_MULTILINE_SEPARATED_BY_NEWLINE(varConfig_FISKALIZACIJA.MP_POS_HEADER)
                        PRINT_NO_DELAY_NORMAL_ENTER()
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Sends the normal-text control code to a serial or parallel printer and records normal mode
    ''' in v_FONT_INDEX. Interfaces 30 and 40 get nothing, and any exception is ignored.
    ''' </summary>
    Public Sub PRINT_RESET()
        Try
            Select Case p_print_info.CurrentPRINTER_INTERFACE
                Case 10
                    ' Unlike the PRINT_ methods, this sends CONTROL_TextNormal even when
                    ' v_FONT_INDEX is already 1. That makes it the way to bring the cached index
                    ' and the printer's mode back into agreement.
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                Case 20
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                Case 30
                Case 40
            End Select
        Catch ex As Exception
        End Try
    End Sub

#Region "Printaj NORMALNI TEKST"

    ''' <summary>
    ''' Writes the text exactly as given in the normal font, with no padding and no line break.
    ''' </summary>
    Public Sub PRINT_NORMAL(ByVal PrintText As String)
        'Ovo je standardni font, sa tim fontom se radi ispis sa razmakom i lijevo i desno, te pola razmaka, i centriranje
        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            ' CurrentPRINTER_CORRECT_CHARS turns correction on per printer. The corrected string
            ' replaces the argument before anything is written.
            PrintText = API_CorrectCroatianLetters(PrintText)
        End If
        ' A non-zero value blocks the calling thread for that many milliseconds before each write.
        ' The value has to be zero or a positive millisecond count, because Thread.Sleep throws on
        ' negatives other than -1 and waits indefinitely on -1.
        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            'Cekaj situaciju, jer neki printeri kad ih zasićiš crnim se jer su slabe izvedbe
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If

        ' Codes 10 and 20 follow one pattern: compare v_FONT_INDEX with 1, and only on a mismatch
        ' send CONTROL_TextNormal and update the cache, then write the text. A run of normal
        ' prints therefore sends the control code at most once. Code 30 writes plain text and
        ' flushes, and any other code writes nothing.
        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case 10
                ' The empty Then branch means normal is already the active font, so the control
                ' code is not repeated.
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_serial.Write(PrintText)
            Case 20
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_paralel.Write(PrintText)
            Case 30
                ' The stream is flushed after every call, so each fragment reaches the underlying
                ' stream immediately instead of waiting in the buffer.
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
        End Select

    End Sub

    ''' <summary>
    ''' Centers against var_ChNr_NORMAL_TOTALNUMBER, the normal-font character count.
    ''' </summary>
    Public Sub PRINT_NORMAL_Centered(ByVal InText As String)
        'IZMJENAA IZ BOLD 1 U NORMAL
        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            ' Correction runs before centering, so the centering helper measures the corrected
            ' text rather than the original.
            InText = API_CorrectCroatianLetters(InText)
        End If
        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If

        Dim PrintText As String
        PrintText = API_GetTextCentered(InText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER)

        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case 10
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_serial.Write(PrintText)
            Case 20
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_paralel.Write(PrintText)
            Case 30
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
        End Select

    End Sub


    ''' <summary>
    ''' Hands the text and the full normal width var_ChNr_NORMAL_TOTALNUMBER to
    ''' API_AddSpacesBeforeText_ToString. This is the same helper that builds the right segment in
    ''' the two-part methods.
    ''' </summary>
    Public Sub PRINT_NORMAL_RightAlign(ByVal InText As String)
        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            InText = API_CorrectCroatianLetters(InText)
        End If
        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If

        Dim PrintText As String

        ' The helper receives the whole line width, not the right-column width used by
        ' PRINT_NORMAL_LeftAndRight.
        PrintText = API_AddSpacesBeforeText_ToString(InText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER)

        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case 10
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_serial.Write(PrintText)
            Case 20
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_paralel.Write(PrintText)
            Case 30
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
        End Select

    End Sub

    ''' <summary>
    ''' Builds one line from two segments. The left text goes to API_AddSpacesAfterText_ToString
    ''' with var_ChNr_NORMAL_LEFT_STRING, and the right text goes to
    ''' API_AddSpacesBeforeText_ToString with var_ChNr_NORMAL_RIGHT_STRING. The results are joined
    ''' with nothing between them. With settings of 28 and 12, for example, the two helpers receive
    ''' 28 and 12 as their widths.
    ''' </summary>
    Public Sub PRINT_NORMAL_LeftAndRight(ByVal LeftText As String, ByVal RightText As String)
        'Ova funkcija također diže super fast pa tako i koristi delay ako postoji
        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            ' Both parts are corrected before padding, so each helper measures the text that will
            ' actually be printed.
            LeftText = API_CorrectCroatianLetters(LeftText)
            RightText = API_CorrectCroatianLetters(RightText)
        End If


        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If

        Dim PrintText As String

        Dim varLeftText As String
        Dim varRightText As String
        ' The left and right widths are configured separately from var_ChNr_NORMAL_TOTALNUMBER.
        ' This method does not check them against that count.
        varLeftText = API_AddSpacesAfterText_ToString(LeftText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_LEFT_STRING)
        varRightText = API_AddSpacesBeforeText_ToString(RightText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_RIGHT_STRING)
        PrintText = varLeftText & varRightText

        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case 10
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_serial.Write(PrintText)
            Case 20
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_paralel.Write(PrintText)
            Case 30
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
        End Select

    End Sub



    ''' <summary>
    ''' Builds its line with the same helpers, widths and order as PRINT_NORMAL_LeftAndRight, so the
    ''' two produce identical output.
    ''' </summary>
    Public Sub PRINT_NORMAL_LeftAndRight_Smart(ByVal LeftText As String, ByVal RightText As String)

        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            LeftText = API_CorrectCroatianLetters(LeftText)
            RightText = API_CorrectCroatianLetters(RightText)
        End If


        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If

        Dim PrintText As String

        Dim varLeftText As String
        Dim varRightText As String
        varLeftText = API_AddSpacesAfterText_ToString(LeftText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_LEFT_STRING)
        varRightText = API_AddSpacesBeforeText_ToString(RightText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_RIGHT_STRING)
        PrintText = varLeftText & varRightText

        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case 10
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_serial.Write(PrintText)
            Case 20
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_paralel.Write(PrintText)
            Case 30
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
        End Select

    End Sub

    ''' <summary>
    ''' Differs from PRINT_NORMAL_LeftAndRight only in the left segment, which also goes through
    ''' API_AddSpacesBeforeText_ToString with var_ChNr_NORMAL_LEFT_STRING. Both segments therefore
    ''' use the before-text helper.
    ''' </summary>
    Public Sub PRINT_NORMAL_LeftAndRight_RightAlign(ByVal LeftText As String, ByVal RightText As String)
        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            LeftText = API_CorrectCroatianLetters(LeftText)
            RightText = API_CorrectCroatianLetters(RightText)
        End If


        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If

        Dim PrintText As String

        Dim varLeftText As String
        Dim varRightText As String
        varLeftText = API_AddSpacesBeforeText_ToString(LeftText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_LEFT_STRING)
        varRightText = API_AddSpacesBeforeText_ToString(RightText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_RIGHT_STRING)
        PrintText = varLeftText & varRightText

        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case 10
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_serial.Write(PrintText)
            Case 20
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_paralel.Write(PrintText)
            Case 30
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
        End Select

    End Sub


    ''' <summary>
    ''' Three-column row in the normal font. Column 1 uses the after-text helper, and columns 2 and
    ''' 3 use the before-text helper. Each column gets its own COL width from PrintSettingsObj, and
    ''' the three results are concatenated with no separator.
    ''' </summary>
    Public Sub PRINT_NORMAL_3_COLUMNS(ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String)
        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            Col1Text = API_CorrectCroatianLetters(Col1Text)
            Col2Text = API_CorrectCroatianLetters(Col2Text)
            Col3Text = API_CorrectCroatianLetters(Col3Text)
        End If


        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If

        Dim PrintText As String

        Dim var_1 As String
        Dim var_2 As String
        Dim var_3 As String
        var_1 = API_AddSpacesAfterText_ToString(Col1Text, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_COL1_STRING)
        var_2 = API_AddSpacesBeforeText_ToString(Col2Text, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_COL2_STRING)
        var_3 = API_AddSpacesBeforeText_ToString(Col3Text, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_COL3_STRING)
        ' The total length is whatever the three helper results add up to. Nothing here trims the
        ' row to the line width.
        PrintText = var_1 & var_2 & var_3

        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case 10
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_serial.Write(PrintText)
            Case 20
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_paralel.Write(PrintText)
            Case 30
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
        End Select

    End Sub

    ''' <summary>
    ''' Same columns and widths as PRINT_NORMAL_3_COLUMNS, but column 1 also goes through the
    ''' before-text helper.
    ''' </summary>
    Public Sub PRINT_NORMAL_3_COLUMNS_RightAlign(ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String)
        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            Col1Text = API_CorrectCroatianLetters(Col1Text)
            Col2Text = API_CorrectCroatianLetters(Col2Text)
            Col3Text = API_CorrectCroatianLetters(Col3Text)
        End If


        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If

        Dim PrintText As String

        Dim var_1 As String
        Dim var_2 As String
        Dim var_3 As String
        var_1 = API_AddSpacesBeforeText_ToString(Col1Text, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_COL1_STRING)
        var_2 = API_AddSpacesBeforeText_ToString(Col2Text, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_COL2_STRING)
        var_3 = API_AddSpacesBeforeText_ToString(Col3Text, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_COL3_STRING)
        PrintText = var_1 & var_2 & var_3

        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case 10
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_serial.Write(PrintText)
            Case 20
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_paralel.Write(PrintText)
            Case 30
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
        End Select

    End Sub

    ''' <summary>
    ''' Four-column row that reads the separate var_ChNr4_ width settings, so its columns are
    ''' configured independently of the three-column ones. Column 1 uses the after-text helper, and
    ''' columns 2 to 4 use the before-text helper.
    ''' </summary>
    Public Sub PRINT_NORMAL_4_COLUMNS(ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String, ByVal Col4Text As String)

        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            Col1Text = API_CorrectCroatianLetters(Col1Text)
            Col2Text = API_CorrectCroatianLetters(Col2Text)
            Col3Text = API_CorrectCroatianLetters(Col3Text)
            Col4Text = API_CorrectCroatianLetters(Col4Text)
        End If


        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If

        Dim PrintText As String
        Dim var_1 As String
        Dim var_2 As String
        Dim var_3 As String
        Dim var_4 As String
        var_1 = API_AddSpacesAfterText_ToString(Col1Text, p_print_info.PrintSettingsObj.var_ChNr4_NORMAL_COL1_STRING)
        var_2 = API_AddSpacesBeforeText_ToString(Col2Text, p_print_info.PrintSettingsObj.var_ChNr4_NORMAL_COL2_STRING)
        var_3 = API_AddSpacesBeforeText_ToString(Col3Text, p_print_info.PrintSettingsObj.var_ChNr4_NORMAL_COL3_STRING)
        var_4 = API_AddSpacesBeforeText_ToString(Col4Text, p_print_info.PrintSettingsObj.var_ChNr4_NORMAL_COL4_STRING)
        PrintText = var_1 & var_2 & var_3 & var_4


        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case 10
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_serial.Write(PrintText)
            Case 20
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_paralel.Write(PrintText)
            Case 30
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
        End Select

    End Sub

    ''' <summary>
    ''' Writes the string API_GetFullLine builds for the normal line width. There is no letter
    ''' correction because no caller text is involved.
    ''' </summary>
    Public Sub PRINT_NORMAL_FULLLINE()

        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If

        Dim PrintText As String
        PrintText = API_GetFullLine(p_print_info.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER)
        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case 10
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_serial.Write(PrintText)
            Case 20
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_paralel.Write(PrintText)
            Case 30
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
        End Select

    End Sub

    ''' <summary>
    ''' Same flow as PRINT_NORMAL_FULLLINE, but it writes the string from API_GetFullDoubleLine.
    ''' </summary>
    Public Sub PRINT_NORMAL_FULLLINE_DOUBLE()

        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If

        Dim PrintText As String
        PrintText = API_GetFullDoubleLine(p_print_info.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER)
        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case 10
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_serial.Write(PrintText)
            Case 20
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_paralel.Write(PrintText)
            Case 30
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
        End Select

    End Sub

    ''' <summary>
    ''' Writes the string API_GetSemiLine_Right builds from the normal line width. The delay and
    ''' font switching match the other normal-font methods.
    ''' </summary>
    Public Sub PRINT_NORMAL_SUBLINE_RIGHT()

        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If

        Dim PrintText As String
        PrintText = API_GetSemiLine_Right(p_print_info.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER)
        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case 10
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_serial.Write(PrintText)
            Case 20
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_paralel.Write(PrintText)
            Case 30
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
        End Select

    End Sub


    ''' <summary>
    ''' Feeds CurrentPRINTER_BR_PRAZNIH_LINIJA empty lines. For example, a value of 4 gives four
    ''' CRLFs on a port or four WriteLine calls on the stream. A count of 0 or less writes no lines,
    ''' but a port may still be switched to the normal font and the stream is still flushed.
    ''' </summary>
    Public Sub PRINT_NORMAL_END_LINES()

        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If
        Dim i As Integer
        Dim br As Integer
        ' The count is read once, before the interface is chosen, so every branch uses the same
        ' number.
        br = p_print_info.CurrentPRINTER_BR_PRAZNIH_LINIJA
        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case 10
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                For i = 0 To br - 1
                    p_serial.Write(vbCrLf)
                Next
            Case 20
                If v_FONT_INDEX = 1 Then
                Else
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                For i = 0 To br - 1
                    p_paralel.Write(vbCrLf)
                Next
            Case 30
                For i = 0 To br - 1
                    ' WriteLine writes the stream writer's NewLine string, whereas the ports get
                    ' an explicit vbCrLf.
                    p_StreamWriter.WriteLine("")
                Next
                p_StreamWriter.Flush()
        End Select

    End Sub

    ''' <summary>
    ''' Ends the current line. Unlike the other methods here, it neither sleeps nor checks
    ''' v_FONT_INDEX, so the break goes out in whatever font is active and sends no control code.
    ''' </summary>
    Public Sub PRINT_NORMAL_ENTER()
        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case 10
                p_serial.Write(vbCrLf)
            Case 20
                p_paralel.Write(vbCrLf)
            Case 30
                ' Writing an empty line ends the current one on the stream, and the flush makes it
                ' visible at once, as in the text methods.
                p_StreamWriter.WriteLine("")
                p_StreamWriter.Flush()
        End Select

    End Sub

#End Region

#Region "Printaj BOLD 1 TEKST"

    ''' <summary>
    ''' Bold-1 counterpart of PRINT_NORMAL: its cached index is 2 and its control code is
    ''' CONTROL_TextBold_1. Switching to it changes v_FONT_INDEX, so the next normal-font call on a
    ''' port sends CONTROL_TextNormal again.
    ''' </summary>
    Public Sub PRINT_BOLD_1(ByVal PrintText As String)


        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            PrintText = API_CorrectCroatianLetters(PrintText)
        End If
        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If

        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case 10
                ' Any cached value other than 2, including 3 for bold 2, triggers the switch to
                ' bold 1.
                If v_FONT_INDEX = 2 Then
                Else
                    v_FONT_INDEX = 2
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_1)
                End If
                p_serial.Write(PrintText)
            Case 20
                If v_FONT_INDEX = 2 Then
                Else
                    v_FONT_INDEX = 2
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_1)
                End If
                p_paralel.Write(PrintText)
            Case 30
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
        End Select

    End Sub

    ''' <summary>
    ''' Centers against var_ChNr_BOLD_1_TOTALNUMBER rather than the normal width, since
    ''' PrintSettingsObj keeps a separate character count for each font.
    ''' </summary>
    Public Sub PRINT_BOLD_1_Centered(ByVal InText As String)

        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            InText = API_CorrectCroatianLetters(InText)
        End If
        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If

        Dim PrintText As String
        ' Correction has already run, so the centering helper measures the corrected text.
        PrintText = API_GetTextCentered(InText, p_print_info.PrintSettingsObj.var_ChNr_BOLD_1_TOTALNUMBER)
        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case 10
                If v_FONT_INDEX = 2 Then
                Else
                    v_FONT_INDEX = 2
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_1)
                End If
                p_serial.Write(PrintText)
            Case 20
                If v_FONT_INDEX = 2 Then
                Else
                    v_FONT_INDEX = 2
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_1)
                End If
                p_paralel.Write(PrintText)
            Case 30
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
        End Select

    End Sub


    ''' <summary>
    ''' Two-part bold-1 line. It uses the BOLD_1 left and right widths and pairs the helpers the
    ''' same way as PRINT_NORMAL_LeftAndRight.
    ''' </summary>
    Public Sub PRINT_BOLD_1_LeftAndRight(ByVal LeftText As String, ByVal RightText As String)

        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            LeftText = API_CorrectCroatianLetters(LeftText)
            RightText = API_CorrectCroatianLetters(RightText)
        End If


        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If

        Dim PrintText As String

        Dim varLeftText As String
        Dim varRightText As String
        varLeftText = API_AddSpacesAfterText_ToString(LeftText, p_print_info.PrintSettingsObj.var_ChNr_BOLD_1_LEFT_STRING)
        varRightText = API_AddSpacesBeforeText_ToString(RightText, p_print_info.PrintSettingsObj.var_ChNr_BOLD_1_RIGHT_STRING)
        PrintText = varLeftText & varRightText

        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case 10
                If v_FONT_INDEX = 2 Then
                Else
                    v_FONT_INDEX = 2
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_1)
                End If
                p_serial.Write(PrintText)
            Case 20
                If v_FONT_INDEX = 2 Then
                Else
                    v_FONT_INDEX = 2
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_1)
                End If
                p_paralel.Write(PrintText)
            Case 30
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
        End Select

    End Sub

#End Region

#Region "Printaj BOLD 2 TEKST"


    ''' <summary>
    ''' Bold-2 counterpart, cached as index 3 and selected with CONTROL_TextBold_2. As with the
    ''' other fonts, the stream writer gets the text without any control code.
    ''' </summary>
    Public Sub PRINT_BOLD_2(ByVal PrintText As String)

        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            PrintText = API_CorrectCroatianLetters(PrintText)
        End If
        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If
        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case 10
                ' Only an exact match with 3 skips the control code. Coming from index 1 or 2, the
                ' bold-2 code is sent first.
                If v_FONT_INDEX = 3 Then
                Else
                    v_FONT_INDEX = 3
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_2)
                End If
                p_serial.Write(PrintText)
            Case 20
                If v_FONT_INDEX = 3 Then
                Else
                    v_FONT_INDEX = 3
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_2)
                End If
                p_paralel.Write(PrintText)
            Case 30
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
        End Select

    End Sub

    ''' <summary>
    ''' Centers against var_ChNr_BOLD_2_TOTALNUMBER, the bold-2 character count.
    ''' </summary>
    Public Sub PRINT_BOLD_2_Centered(ByVal InText As String)

        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            InText = API_CorrectCroatianLetters(InText)
        End If

        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If

        Dim PrintText As String
        PrintText = API_GetTextCentered(InText, p_print_info.PrintSettingsObj.var_ChNr_BOLD_2_TOTALNUMBER)
        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case 10
                If v_FONT_INDEX = 3 Then
                Else
                    v_FONT_INDEX = 3
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_2)
                End If
                p_serial.Write(PrintText)
            Case 20
                If v_FONT_INDEX = 3 Then
                Else
                    v_FONT_INDEX = 3
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_2)
                End If
                p_paralel.Write(PrintText)
            Case 30
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
        End Select

    End Sub


    ''' <summary>
    ''' Left and right segments use the BOLD_2 widths, with the helpers paired as in the normal and
    ''' bold-1 versions.
    ''' </summary>
    Public Sub PRINT_BOLD_2_LeftAndRight(ByVal LeftText As String, ByVal RightText As String)
        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            LeftText = API_CorrectCroatianLetters(LeftText)
            RightText = API_CorrectCroatianLetters(RightText)
        End If

        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If

        Dim PrintText As String

        Dim varLeftText As String
        Dim varRightText As String
        varLeftText = API_AddSpacesAfterText_ToString(LeftText, p_print_info.PrintSettingsObj.var_ChNr_BOLD_2_LEFT_STRING)
        varRightText = API_AddSpacesBeforeText_ToString(RightText, p_print_info.PrintSettingsObj.var_ChNr_BOLD_2_RIGHT_STRING)
        PrintText = varLeftText & varRightText

        ' Starting from index 1, calling this method, then PRINT_BOLD_2, then PRINT_NORMAL sends
        ' CONTROL_TextBold_2 once and CONTROL_TextNormal once, because only changes of font are
        ' sent.
        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case 10
                If v_FONT_INDEX = 3 Then
                Else
                    v_FONT_INDEX = 3
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_2)
                End If
                p_serial.Write(PrintText)
            Case 20
                If v_FONT_INDEX = 3 Then
                Else
                    v_FONT_INDEX = 3
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_2)
                End If
                p_paralel.Write(PrintText)
            Case 30
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
        End Select

    End Sub

#End Region

End Class
