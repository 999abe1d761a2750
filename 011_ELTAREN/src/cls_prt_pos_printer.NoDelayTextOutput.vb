' Sends receipt text and control strings to a printer over the port chosen by
' p_print_info.CurrentPRINTER_INTERFACE: p_serial, p_paralel or, for MREZNI, p_StreamWriter. Each
' text method optionally passes its input through API_CorrectCroatianLetters, then pads, centres
' or splits it to a character width from p_print_info.PrintSettingsObj, and writes it. On serial
' and parallel ports the methods share v_FONT_INDEX, which caches the last font mode sent (1
' normal, 2 bold 1, 3 bold 2), so a font control string is written only when the mode changes.
' Single-line methods write only their formatted string with no line break of their own, so
' callers follow them with PRINT_NO_DELAY_NORMAL_ENTER; the multiline helpers insert those breaks
' between parts. PRINT_LADICA and PRINT_REZAC sleep for the configured delay first, while their
' NO_DELAY counterparts write at once.
#Region "IMPORTS"
Imports System.Net.Sockets
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Printing
#End Region

Partial Public Class cls_prt_pos_printer

#Region "PRIVATE"


#End Region

#Region "PRIVATE STREAM WRITER"

#End Region

#Region "PRIVATE VARIABLES"

#End Region

#Region "BEGIN OPEN CASH DRAWER"

    ''' <summary>
    ''' Blocks the calling thread for CurrentPRINTER_PrintDelay_ms, then writes the CONTROL_Ladica
    ''' string to the active port. PRINT_NO_DELAY_LADICA sends the same string without blocking.
    ''' </summary>
    Public Sub PRINT_LADICA()

        ' A delay of 0 skips Thread.Sleep entirely. Thread.Sleep treats -1 as an infinite wait and
        ' throws ArgumentOutOfRangeException for other negative values, so only 0 or more lets
        ' this method return normally.
        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If

        ' The wait runs before this check, so the caller is delayed even when no string is
        ' configured. In Visual Basic a Nothing string also equals "", so an unset setting exits
        ' here too.
        If p_print_info.PrintSettingsObj.CONTROL_Ladica = "" Then Exit Sub


        ' A value matching none of the cases writes nothing and raises no error.
        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL
                ' Written as-is without touching v_FONT_INDEX, so the cached font mode is kept
                ' across this string.
                p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_Ladica)
            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI
                p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_Ladica)
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI

        End Select

    End Sub

#End Region

#Region "BEGIN CUT PAPER"

    ''' <summary>
    ''' Same sequence as PRINT_LADICA, but with CONTROL_Rezac: optional sleep, empty check, then a
    ''' write to the serial or parallel port.
    ''' </summary>
    Public Sub PRINT_REZAC()

        ' Same delay rule as PRINT_LADICA: 0 means no wait, and the wait happens before the empty
        ' check below.
        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If

        ' An empty or Nothing CONTROL_Rezac returns here, after any delay has already been spent.
        If p_print_info.PrintSettingsObj.CONTROL_Rezac = "" Then Exit Sub


        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL
                p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_Rezac)
            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI
                p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_Rezac)
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI

        End Select

    End Sub

#End Region

#Region "PRIVATE PRINT COMMANDS CLASS PUBLIC HELPER PRINTING FUNCTIONS"


    ''' <summary>
    ''' Sends the normal font command and records normal mode in v_FONT_INDEX, so the next call
    ''' sends its own font command whenever it needs a different mode.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_RESET()

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL
                v_FONT_INDEX = 1
                p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI
                v_FONT_INDEX = 1
                p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI

        End Select

    End Sub
    ''' <summary>
    ''' Writes text in normal mode. Example: if PRINT_NO_DELAY_BOLD_1 left v_FONT_INDEX at 2, this
    ''' call sends CONTROL_TextNormal, sets 1 and writes the text; a second call straight after
    ''' writes only the text.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_NORMAL(ByVal PrintText As String)

        ' Correction runs before anything is measured or written, and only when
        ' CurrentPRINTER_CORRECT_CHARS is True; every text method here repeats this step on each
        ' of its inputs.
        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            PrintText = API_CorrectCroatianLetters(PrintText)
        End If

        ' A value matching none of the three cases writes nothing and raises no error.
        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL


                ' The control string goes out only on a mode change, so v_FONT_INDEX must match
                ' the printer's real mode. Anything that changes the mode without updating
                ' v_FONT_INDEX leaves the cache stale until PRINT_NO_DELAY_RESET runs.
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_serial.Write(PrintText)

            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_paralel.Write(PrintText)

            ' The MREZNI path writes and flushes at once, so the text is not held in the writer's
            ' buffer; it sends no font command and leaves v_FONT_INDEX unchanged.
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
        End Select

    End Sub


    ''' <summary>
    ''' Wraps the text with API_GetTextForPrint_Multiline to the normal-mode width and prints each
    ''' part through PRINT_NO_DELAY_NORMAL, so the font cache and character correction apply part by
    ''' part. Correction therefore happens after wrapping, on each part.
    ''' </summary>
    Private Sub PRINT_NO_DELAY_NORMAL_MULTILINE(ByVal PrintText As String)

        Dim v_arr_Parts() As String = API_GetTextForPrint_Multiline(PrintText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER, 2)

        ' Breaks go only between parts. Three parts print as part, ENTER, part, ENTER, part,
        ' leaving the last line open for the caller to end. An empty array prints nothing.
        For ii As Integer = 0 To v_arr_Parts.Length - 1
            PRINT_NO_DELAY_NORMAL(v_arr_Parts(ii))

            If ii <> v_arr_Parts.Length - 1 Then PRINT_NO_DELAY_NORMAL_ENTER()

        Next

    End Sub

    ''' <summary>
    ''' Wraps like PRINT_NO_DELAY_NORMAL_MULTILINE, but each part is centred separately by
    ''' PRINT_NO_DELAY_NORMAL_Centered, so lines of different lengths each get their own padding.
    ''' </summary>
    Private Sub PRINT_NO_DELAY_NORMAL_MULTILINE_CENTER(ByVal PrintText As String)

        Dim v_arr_Parts() As String = API_GetTextForPrint_Multiline(PrintText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER, 2)

        For ii As Integer = 0 To v_arr_Parts.Length - 1
            PRINT_NO_DELAY_NORMAL_Centered(v_arr_Parts(ii))

            If ii <> v_arr_Parts.Length - 1 Then PRINT_NO_DELAY_NORMAL_ENTER()

        Next

    End Sub


    ''' <summary>
    ''' Treats Chr(13) as a hard break. Each piece between carriage returns is wrapped on its own,
    ''' and one ENTER is written between pieces, none after the last.
    ''' </summary>
    Private Sub PRINT_NO_DELAY_NORMAL_MULTILINE_SEPARATED_BY_NEWLINE(ByVal PrintText As String)

        ' Splits on CR only, so with CR LF pairs the LF stays at the start of the next piece and
        ' is passed to the wrapper. Split always returns at least one piece. Example: "A" &
        ' Chr(13) & "B" gives "A" and "B", printed as A, ENTER, B.
        Dim v_arr_Newline_Parts() As String = PrintText.Split(Chr(13))


        For jj As Integer = 0 To v_arr_Newline_Parts.Length - 1
            PRINT_NO_DELAY_NORMAL_MULTILINE(v_arr_Newline_Parts(jj))
            If jj <> v_arr_Newline_Parts.Length - 1 Then PRINT_NO_DELAY_NORMAL_ENTER()
        Next


    End Sub

    ''' <summary>
    ''' Centred counterpart of the method above: each CR-separated piece is wrapped, and every
    ''' wrapped part is centred. Breaks go only between parts and between pieces.
    ''' </summary>
    Private Sub PRINT_NO_DELAY_NORMAL_Centered_MULTILINE_SEPARATED_BY_NEWLINE(ByVal PrintText As String)

        Dim v_arr_Newline_Parts() As String = PrintText.Split(Chr(13))


        For jj As Integer = 0 To v_arr_Newline_Parts.Length - 1
            PRINT_NO_DELAY_NORMAL_MULTILINE_CENTER(v_arr_Newline_Parts(jj))
            If jj <> v_arr_Newline_Parts.Length - 1 Then PRINT_NO_DELAY_NORMAL_ENTER()
        Next


    End Sub

    ''' <summary>
    ''' Centres the text across var_ChNr_NORMAL_TOTALNUMBER columns with API_GetTextCentered.
    ''' Correction runs first, so the width is measured on the corrected string; the result is
    ''' written in normal mode.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_NORMAL_Centered(ByVal InText As String)

        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            InText = API_CorrectCroatianLetters(InText)
        End If

        Dim OutText As String = API_GetTextCentered(InText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER)

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_serial.Write(OutText)
            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI

                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_paralel.Write(OutText)
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI

                p_StreamWriter.Write(OutText)
                p_StreamWriter.Flush()
        End Select

    End Sub

    ''' <summary>
    ''' Right-aligns the corrected text within the normal-mode total width using
    ''' API_AddSpacesBeforeText_ToString, then writes it in normal mode.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_NORMAL_RightAlign(ByVal InText As String)

        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            InText = API_CorrectCroatianLetters(InText)
        End If

        Dim OutText As String = API_AddSpacesBeforeText_ToString(InText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER)

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL

                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_serial.Write(OutText)
            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_paralel.Write(OutText)
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI
                p_StreamWriter.Write(OutText)
                p_StreamWriter.Flush()
        End Select

    End Sub

    ''' <summary>
    ''' Builds one normal-mode line with LeftText at the start and RightText at the end. The field
    ''' widths come from the full line width, not from the LEFT/RIGHT settings used by the _Smart
    ''' variant.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_NORMAL_LeftAndRight(ByVal LeftText As String, ByVal RightText As String)

        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            LeftText = API_CorrectCroatianLetters(LeftText)
            RightText = API_CorrectCroatianLetters(RightText)
        End If


        ' The right field is requested one column wider than RightText, and the left field gets
        ' the rest of the total. Example: with a total of 40 and RightText "12,50" (5 characters),
        ' the right field is 6 and the left field 34, which add up to 40.
        Dim v_BeforeSpaceLength As Integer = RightText.Length + 1
        Dim v_2 As String = API_AddSpacesBeforeText_ToString(RightText, v_BeforeSpaceLength)

        ' The left width uses the length of RightText after correction. A RightText of total minus
        ' 1 characters or more leaves a width of zero or less for the left field.
        Dim v_1 As String = API_AddSpacesAfterText_ToString(LeftText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER - v_BeforeSpaceLength)

        Dim v_PRINT As String = v_1 & v_2

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_serial.Write(v_PRINT)

            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_paralel.Write(v_PRINT)

            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI
                p_StreamWriter.Write(v_PRINT)
                p_StreamWriter.Flush()

        End Select

    End Sub


    ''' <summary>
    ''' Unlike PRINT_NO_DELAY_NORMAL_LeftAndRight, both widths are fixed settings
    ''' (var_ChNr_NORMAL_LEFT_STRING and var_ChNr_NORMAL_RIGHT_STRING), so successive lines use the
    ''' same columns whatever the text lengths. The left text is padded after and the right text
    ''' before.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_NORMAL_LeftAndRight_Smart(ByVal LeftText As String, ByVal RightText As String)

        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            LeftText = API_CorrectCroatianLetters(LeftText)
            RightText = API_CorrectCroatianLetters(RightText)
        End If


        Dim v_1 As String = API_AddSpacesAfterText_ToString(LeftText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_LEFT_STRING)
        Dim v_2 As String = API_AddSpacesBeforeText_ToString(RightText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_RIGHT_STRING)

        Dim v_PRINT As String = v_1 & v_2

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_serial.Write(v_PRINT)

            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_paralel.Write(v_PRINT)
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI


                p_StreamWriter.Write(v_PRINT)
                p_StreamWriter.Flush()

        End Select

    End Sub


    ''' <summary>
    ''' Uses the same fixed LEFT/RIGHT widths as the _Smart variant, but pads both fields in front,
    ''' so the left text also sits against the right edge of its field.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_NORMAL_LeftAndRight_RightAlign(ByVal LeftText As String, ByVal RightText As String)

        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            LeftText = API_CorrectCroatianLetters(LeftText)
            RightText = API_CorrectCroatianLetters(RightText)
        End If

        Dim v_1 As String = API_AddSpacesBeforeText_ToString(LeftText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_LEFT_STRING)
        Dim v_2 As String = API_AddSpacesBeforeText_ToString(RightText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_RIGHT_STRING)

        Dim v_PRINT As String = v_1 & v_2

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL

                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_serial.Write(v_PRINT)

            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_paralel.Write(v_PRINT)
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI
                p_StreamWriter.Write(v_PRINT)
                p_StreamWriter.Flush()

        End Select

    End Sub

    ''' <summary>
    ''' Pads column 1 after to var_ChNr_NORMAL_COL1_STRING and columns 2 and 3 before to their
    ''' COL2/COL3 widths, then joins them and writes the line in normal mode.
    ''' var_ChNr_NORMAL_TOTALNUMBER is not consulted here.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_NORMAL_3_COLUMNS(ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String)

        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            Col1Text = API_CorrectCroatianLetters(Col1Text)
            Col2Text = API_CorrectCroatianLetters(Col2Text)
            Col3Text = API_CorrectCroatianLetters(Col3Text)
        End If

        Dim v_1 As String = API_AddSpacesAfterText_ToString(Col1Text, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_COL1_STRING)
        Dim v_2 As String = API_AddSpacesBeforeText_ToString(Col2Text, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_COL2_STRING)
        Dim v_3 As String = API_AddSpacesBeforeText_ToString(Col3Text, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_COL3_STRING)

        Dim v_PRINT As String = v_1 & v_2 & v_3

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL

                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_serial.Write(v_PRINT)

            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI


                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_paralel.Write(v_PRINT)
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI
                p_StreamWriter.Write(v_PRINT)
                p_StreamWriter.Flush()

        End Select
    End Sub

    ''' <summary>
    ''' Same widths as PRINT_NO_DELAY_NORMAL_3_COLUMNS, except that column 1 is also padded in
    ''' front.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_NORMAL_3_COLUMNS_RightAlign(ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String)

        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            Col1Text = API_CorrectCroatianLetters(Col1Text)
            Col2Text = API_CorrectCroatianLetters(Col2Text)
            Col3Text = API_CorrectCroatianLetters(Col3Text)
        End If

        Dim v_1 As String = API_AddSpacesBeforeText_ToString(Col1Text, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_COL1_STRING)
        Dim v_2 As String = API_AddSpacesBeforeText_ToString(Col2Text, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_COL2_STRING)
        Dim v_3 As String = API_AddSpacesBeforeText_ToString(Col3Text, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_COL3_STRING)

        Dim v_PRINT As String = v_1 & v_2 & v_3

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL

                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_serial.Write(v_PRINT)
            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_paralel.Write(v_PRINT)
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI

                p_StreamWriter.Write(v_PRINT)
                p_StreamWriter.Flush()

        End Select
    End Sub

    ''' <summary>
    ''' Four-column line using the separate var_ChNr4_* widths, so changing the three-column
    ''' settings does not move these columns. Column 1 is padded after; columns 2 to 4 are padded
    ''' before.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_NORMAL_4_COLUMNS(ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String, ByVal Col4Text As String)

        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            Col1Text = API_CorrectCroatianLetters(Col1Text)
            Col2Text = API_CorrectCroatianLetters(Col2Text)
            Col3Text = API_CorrectCroatianLetters(Col3Text)
            Col4Text = API_CorrectCroatianLetters(Col4Text)
        End If

        Dim v_1 As String = API_AddSpacesAfterText_ToString(Col1Text, p_print_info.PrintSettingsObj.var_ChNr4_NORMAL_COL1_STRING)
        Dim v_2 As String = API_AddSpacesBeforeText_ToString(Col2Text, p_print_info.PrintSettingsObj.var_ChNr4_NORMAL_COL2_STRING)
        Dim v_3 As String = API_AddSpacesBeforeText_ToString(Col3Text, p_print_info.PrintSettingsObj.var_ChNr4_NORMAL_COL3_STRING)
        Dim v_4 As String = API_AddSpacesBeforeText_ToString(Col4Text, p_print_info.PrintSettingsObj.var_ChNr4_NORMAL_COL4_STRING)

        Dim v_PRINT As String = v_1 & v_2 & v_3 & v_4

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_serial.Write(v_PRINT)
            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_paralel.Write(v_PRINT)
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI

                p_StreamWriter.Write(v_PRINT)
                p_StreamWriter.Flush()

        End Select
    End Sub


    ''' <summary>
    ''' Writes the line from API_GetFullDoubleLine, sized to the normal-mode total width. Serial and
    ''' parallel ports are switched to normal mode first, the mode that width belongs to.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_NORMAL_FULLLINE_DOUBLE()

        Dim v_PRINT As String = API_GetFullDoubleLine(p_print_info.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER)
        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_serial.Write(v_PRINT)
            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI

                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_paralel.Write(v_PRINT)
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI

                p_StreamWriter.Write(v_PRINT)
                p_StreamWriter.Flush()

        End Select

    End Sub

    ''' <summary>
    ''' Uses API_GetFullLine instead of the double line, with the same normal-mode width, and writes
    ''' in normal mode.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_NORMAL_FULLLINE()

        Dim v_PRINT As String = API_GetFullLine(p_print_info.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER)

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL

                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_serial.Write(v_PRINT)
            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_paralel.Write(v_PRINT)
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI

                p_StreamWriter.Write(v_PRINT)
                p_StreamWriter.Flush()

        End Select

    End Sub

    ''' <summary>
    ''' Writes the partial line from API_GetSemiLine_Right, built for the normal-mode width, in
    ''' normal mode.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_NORMAL_SUBLINE_RIGHT()

        Dim v_PRINT As String = API_GetSemiLine_Right(p_print_info.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER)

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL

                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_serial.Write(v_PRINT)
            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_paralel.Write(v_PRINT)
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI

                p_StreamWriter.Write(v_PRINT)
                p_StreamWriter.Flush()

        End Select

    End Sub

    ''' <summary>
    ''' Feeds CurrentPRINTER_BR_PRAZNIH_LINIJA empty lines. Serial and parallel ports are switched
    ''' to normal mode first. Example: a setting of 3 writes vbCrLf three times; 0 or a negative
    ''' value leaves the loop empty, so nothing is written.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_NORMAL_END_LINES()

        Dim v_Index As Integer
        Dim v_LineNumber As Integer

        v_LineNumber = p_print_info.CurrentPRINTER_BR_PRAZNIH_LINIJA

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL

                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                For v_Index = 0 To v_LineNumber - 1
                    p_serial.Write(vbCrLf)
                Next

            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                For v_Index = 0 To v_LineNumber - 1
                    p_paralel.Write(vbCrLf)
                Next

            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI

                ' Writes the same number of lines with WriteLine, which uses the writer's NewLine
                ' sequence rather than vbCrLf, and flushes once after the loop.
                For v_Index = 0 To v_LineNumber - 1
                    p_StreamWriter.WriteLine("")
                Next
                p_StreamWriter.Flush()
        End Select

    End Sub

    ''' <summary>
    ''' Ends the current line. It sends no font command and leaves v_FONT_INDEX alone, so the break
    ''' goes out in whatever mode is active; the multiline helpers call it between parts.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_NORMAL_ENTER()

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL
                p_serial.Write(vbCrLf)
            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI
                p_paralel.Write(vbCrLf)
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI
                ' WriteLine("") writes only the writer's NewLine sequence, and the flush that
                ' follows sends the break to the stream at once.
                p_StreamWriter.WriteLine("")
                p_StreamWriter.Flush()
        End Select

    End Sub

    ''' <summary>
    ''' Bold 1 is cached as v_FONT_INDEX 2, and CONTROL_TextBold_1 is written only when the previous
    ''' mode differs. Example: NORMAL, then BOLD_1, then BOLD_1 sends the bold string once. Nothing
    ''' here limits the text to var_ChNr_BOLD_1_TOTALNUMBER.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_BOLD_1(ByVal PrintText As String)

        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            PrintText = API_CorrectCroatianLetters(PrintText)
        End If

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL
                If v_FONT_INDEX <> 2 Then
                    v_FONT_INDEX = 2
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_1)
                End If

                p_serial.Write(PrintText)

            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI
                If v_FONT_INDEX <> 2 Then
                    v_FONT_INDEX = 2
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_1)
                End If

                p_paralel.Write(PrintText)
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()

        End Select
    End Sub

    ''' <summary>
    ''' Centres across var_ChNr_BOLD_1_TOTALNUMBER, the width that matches the mode this method
    ''' selects, rather than the normal width.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_BOLD_1_Centered(ByVal InText As String)

        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            InText = API_CorrectCroatianLetters(InText)
        End If

        Dim OutText As String = API_GetTextCentered(InText, p_print_info.PrintSettingsObj.var_ChNr_BOLD_1_TOTALNUMBER)

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL
                If v_FONT_INDEX <> 2 Then
                    v_FONT_INDEX = 2
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_1)
                End If
                p_serial.Write(OutText)
            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI
                If v_FONT_INDEX <> 2 Then
                    v_FONT_INDEX = 2
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_1)
                End If

                p_paralel.Write(OutText)
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI
                p_StreamWriter.Write(OutText)
                p_StreamWriter.Flush()

        End Select

    End Sub

    ''' <summary>
    ''' Splits the line like PRINT_NO_DELAY_NORMAL_LeftAndRight, but against
    ''' var_ChNr_BOLD_1_TOTALNUMBER. Example: with a width of 24 and RightText "7,00", the fields
    ''' are 5 and 19.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_BOLD_1_LeftAndRight(ByVal LeftText As String, ByVal RightText As String)

        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            LeftText = API_CorrectCroatianLetters(LeftText)
            RightText = API_CorrectCroatianLetters(RightText)
        End If


        Dim v_BeforeSpaceLength As Integer = RightText.Length + 1
        Dim v_2 As String = API_AddSpacesBeforeText_ToString(RightText, v_BeforeSpaceLength)
        Dim v_1 As String = API_AddSpacesAfterText_ToString(LeftText, p_print_info.PrintSettingsObj.var_ChNr_BOLD_1_TOTALNUMBER - v_BeforeSpaceLength)

        Dim v_PRINT As String = v_1 & v_2

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL
                If v_FONT_INDEX <> 2 Then
                    v_FONT_INDEX = 2
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_1)
                End If
                p_serial.Write(v_PRINT)
            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI
                If v_FONT_INDEX <> 2 Then
                    v_FONT_INDEX = 2
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_1)
                End If
                p_paralel.Write(v_PRINT)
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI
                p_StreamWriter.Write(v_PRINT)
                p_StreamWriter.Flush()

        End Select
    End Sub

    ''' <summary>
    ''' Bold 2 is cached as v_FONT_INDEX 3 and selected with CONTROL_TextBold_2. Switching between
    ''' the two bold modes always sends a control string, because their indexes differ.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_BOLD_2(ByVal PrintText As String)

        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            PrintText = API_CorrectCroatianLetters(PrintText)
        End If

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL
                If v_FONT_INDEX <> 3 Then
                    v_FONT_INDEX = 3
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_2)
                End If
                p_serial.Write(PrintText)

            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI
                If v_FONT_INDEX <> 3 Then
                    v_FONT_INDEX = 3
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_2)
                End If
                p_paralel.Write(PrintText)
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI

                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()

        End Select
    End Sub

    ''' <summary>
    ''' Centres across var_ChNr_BOLD_2_TOTALNUMBER, the width that matches the mode this method
    ''' selects.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_BOLD_2_Centered(ByVal InText As String)

        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            InText = API_CorrectCroatianLetters(InText)
        End If

        Dim OutText As String = API_GetTextCentered(InText, p_print_info.PrintSettingsObj.var_ChNr_BOLD_2_TOTALNUMBER)

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL
                If v_FONT_INDEX <> 3 Then
                    v_FONT_INDEX = 3
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_2)
                End If
                p_serial.Write(OutText)
            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI
                If v_FONT_INDEX <> 3 Then
                    v_FONT_INDEX = 3
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_2)
                End If
                p_paralel.Write(OutText)
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI
                p_StreamWriter.Write(OutText)
                p_StreamWriter.Flush()

        End Select

    End Sub


    ''' <summary>
    ''' Splits the line against var_ChNr_BOLD_2_TOTALNUMBER: the right field is one column wider
    ''' than RightText, and the left field takes the remainder.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_BOLD_2_LeftAndRight(ByVal LeftText As String, ByVal RightText As String)

        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            LeftText = API_CorrectCroatianLetters(LeftText)
            RightText = API_CorrectCroatianLetters(RightText)
        End If


        Dim v_BeforeSpaceLength As Integer = RightText.Length + 1
        Dim v_2 As String = API_AddSpacesBeforeText_ToString(RightText, v_BeforeSpaceLength)
        Dim v_1 As String = API_AddSpacesAfterText_ToString(LeftText, p_print_info.PrintSettingsObj.var_ChNr_BOLD_2_TOTALNUMBER - v_BeforeSpaceLength)

        Dim v_PRINT As String = v_1 & v_2

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL
                If v_FONT_INDEX <> 3 Then
                    v_FONT_INDEX = 3
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_2)
                End If
                p_serial.Write(v_PRINT)
            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI
                If v_FONT_INDEX <> 3 Then
                    v_FONT_INDEX = 3
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_2)
                End If
                p_paralel.Write(v_PRINT)
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI
                p_StreamWriter.Write(v_PRINT)
                p_StreamWriter.Flush()
        End Select
    End Sub

#End Region

#Region "PUBLIC PRINTING COMMANDS API"

    ''' <summary>
    ''' Sends CONTROL_Ladica at once, without the Thread.Sleep that PRINT_LADICA applies. As there,
    ''' an empty or Nothing setting sends nothing, and v_FONT_INDEX is not touched.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_LADICA()
        If p_print_info.PrintSettingsObj.CONTROL_Ladica = "" Then Exit Sub

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL
                p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_Ladica)
            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI
                p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_Ladica)
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI

        End Select

    End Sub

    ''' <summary>
    ''' Sends CONTROL_Rezac without the Thread.Sleep that PRINT_REZAC applies, so the caller is
    ''' never blocked. An empty or Nothing setting returns at once.
    ''' </summary>
    Public Sub PRINT_NO_DELAY_REZAC()

        If p_print_info.PrintSettingsObj.CONTROL_Rezac = "" Then Exit Sub

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case enum_prt_INTERFACE.PRT_INTERFACE_SERIAL
                p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_Rezac)
            Case enum_prt_INTERFACE.PRT_INTERFACE_PARALELNI
                p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_Rezac)
            Case enum_prt_INTERFACE.PRT_INTERFACE_MREZNI

        End Select

    End Sub

#End Region

#Region "PRINT PACKED LABEL"

    ''' <summary>
    ''' Declared WithEvents, so handlers in this partial class can attach with Handles clauses. As a
    ''' class-level Dim it is private, and it is Nothing until assigned.
    ''' </summary>
    Dim WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument

#End Region

End Class
