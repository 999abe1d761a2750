' Draws receipt-style lines onto a page's Graphics, one call per line, using a running vertical
' cursor Cur_Position_Y that all drawing routines of the class share. Each text routine sets the Y
' of a reusable layout rectangle to the cursor and sizes its height by measuring the text in the
' chosen font. It then draws with a left, right or centered string format and moves the cursor
' down by that height. The rule routines draw at the cursor without moving it. Because the
' rectangles and the cursor are instance state, calls must run in the order the lines should
' appear within one PrintPage event. API_GetTextForPrint_Multiline separately word-wraps a string
' into indented lines of a fixed character width.
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports System.Drawing

Partial Public Class cls_prt_pos_printer

#Region "DRIVER INFO"

    'global

    'Fontovi

    'Rectangles za text

    'Allignment

    'debug settings
#End Region

#Region "PRINT WINFORMS DRIVER"

    ''' <summary>
    ''' Right-aligns the text inside the full-line rectangle, then advances the cursor by the text's
    ''' measured height in the normal font.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_RightAlign(ByVal e As Printing.PrintPageEventArgs, ByVal InText As String)

        v_Rect_FullLine.Y = Cur_Position_Y
        v_Rect_FullLine.Height = e.Graphics.MeasureString(InText, v_Font_Normal).Height

        e.Graphics.DrawString(InText, v_Font_Normal, Brushes.Black, v_Rect_FullLine, strFormat_RIGHT)

        'Proracun
        Cur_Position_Y += v_Rect_FullLine.Height
    End Sub

    ''' <summary>
    ''' Draws two texts on one row: the left text left-aligned in the left rectangle and the right
    ''' text right-aligned in the right rectangle. The cursor advances by the left text's measured
    ''' height alone.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_LeftAndRight(ByVal e As Printing.PrintPageEventArgs, ByVal LeftText As String, ByVal RightText As String)

        v_Rect_Left.Y = Cur_Position_Y
        v_Rect_Left.Height = e.Graphics.MeasureString(LeftText, v_Font_Normal).Height

        e.Graphics.DrawString(LeftText, v_Font_Normal, Brushes.Black, v_Rect_Left, strFormat_LEFT)

        v_Rect_Right.Y = Cur_Position_Y
        v_Rect_Right.Height = e.Graphics.MeasureString(RightText, v_Font_Normal).Height

        e.Graphics.DrawString(RightText, v_Font_Normal, Brushes.Black, v_Rect_Right, strFormat_RIGHT)

        'Proracun
        Cur_Position_Y += v_Rect_Left.Height
    End Sub

    ''' <summary>
    ''' Draws and advances exactly like WIN_DRIVER_PRINT_NORMAL_LeftAndRight; the two are separate
    ''' copies, so a change to one does not reach the other.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(ByVal e As Printing.PrintPageEventArgs, ByVal LeftText As String, ByVal RightText As String)

        v_Rect_Left.Y = Cur_Position_Y
        v_Rect_Left.Height = e.Graphics.MeasureString(LeftText, v_Font_Normal).Height
        e.Graphics.DrawString(LeftText, v_Font_Normal, Brushes.Black, v_Rect_Left, strFormat_LEFT)

        v_Rect_Right.Y = Cur_Position_Y
        v_Rect_Right.Height = e.Graphics.MeasureString(RightText, v_Font_Normal).Height
        e.Graphics.DrawString(RightText, v_Font_Normal, Brushes.Black, v_Rect_Right, strFormat_RIGHT)

        'Proracun
        Cur_Position_Y += v_Rect_Left.Height
    End Sub

    ''' <summary>
    ''' Both texts are right-aligned, so the left text ends at the right edge of the left rectangle
    ''' instead of starting at its left edge.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_LeftAndRight_RightAlign(ByVal e As Printing.PrintPageEventArgs, ByVal LeftText As String, ByVal RightText As String)

        v_Rect_Left.Y = Cur_Position_Y
        v_Rect_Left.Height = e.Graphics.MeasureString(LeftText, v_Font_Normal).Height

        e.Graphics.DrawString(LeftText, v_Font_Normal, Brushes.Black, v_Rect_Left, strFormat_RIGHT)

        v_Rect_Right.Y = Cur_Position_Y
        v_Rect_Right.Height = e.Graphics.MeasureString(RightText, v_Font_Normal).Height

        e.Graphics.DrawString(RightText, v_Font_Normal, Brushes.Black, v_Rect_Right, strFormat_RIGHT)

        'Proracun
        Cur_Position_Y += v_Rect_Left.Height
    End Sub

    ''' <summary>
    ''' Three columns on one row: the first left-aligned, the second and third right-aligned in
    ''' their own rectangles. The row height used to move the cursor comes from the first column
    ''' only.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_3_COLUMNS(ByVal e As Printing.PrintPageEventArgs, ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String)

        v_Rect_3Col_1.Y = Cur_Position_Y
        v_Rect_3Col_1.Height = e.Graphics.MeasureString(Col1Text, v_Font_Normal).Height
        e.Graphics.DrawString(Col1Text, v_Font_Normal, Brushes.Black, v_Rect_3Col_1, strFormat_LEFT)

        v_Rect_3Col_2.Y = Cur_Position_Y
        v_Rect_3Col_2.Height = e.Graphics.MeasureString(Col2Text, v_Font_Normal).Height
        e.Graphics.DrawString(Col2Text, v_Font_Normal, Brushes.Black, v_Rect_3Col_2, strFormat_RIGHT)

        v_Rect_3Col_3.Y = Cur_Position_Y
        v_Rect_3Col_3.Height = e.Graphics.MeasureString(Col3Text, v_Font_Normal).Height
        e.Graphics.DrawString(Col3Text, v_Font_Normal, Brushes.Black, v_Rect_3Col_3, strFormat_RIGHT)

        'Proracun
        Cur_Position_Y += v_Rect_3Col_1.Height
    End Sub

    ''' <summary>
    ''' Same layout as the three-column routine, except that the first column is right-aligned too.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_3_COLUMNS_RightAlign(ByVal e As Printing.PrintPageEventArgs, ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String)

        v_Rect_3Col_1.Y = Cur_Position_Y
        v_Rect_3Col_1.Height = e.Graphics.MeasureString(Col1Text, v_Font_Normal).Height
        e.Graphics.DrawString(Col1Text, v_Font_Normal, Brushes.Black, v_Rect_3Col_1, strFormat_RIGHT)

        v_Rect_3Col_2.Y = Cur_Position_Y
        v_Rect_3Col_2.Height = e.Graphics.MeasureString(Col2Text, v_Font_Normal).Height
        e.Graphics.DrawString(Col2Text, v_Font_Normal, Brushes.Black, v_Rect_3Col_2, strFormat_RIGHT)

        v_Rect_3Col_3.Y = Cur_Position_Y
        v_Rect_3Col_3.Height = e.Graphics.MeasureString(Col3Text, v_Font_Normal).Height
        e.Graphics.DrawString(Col3Text, v_Font_Normal, Brushes.Black, v_Rect_3Col_3, strFormat_RIGHT)

        'Proracun
        Cur_Position_Y += v_Rect_3Col_1.Height
    End Sub

    ''' <summary>
    ''' Four columns on one row: the first left-aligned and the rest right-aligned. The cursor
    ''' advances by the first column's height.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_4_COLUMNS(ByVal e As Printing.PrintPageEventArgs, ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String, ByVal Col4Text As String)

        v_Rect_4Col_1.Y = Cur_Position_Y
        v_Rect_4Col_1.Height = e.Graphics.MeasureString(Col1Text, v_Font_Normal).Height
        e.Graphics.DrawString(Col1Text, v_Font_Normal, Brushes.Black, v_Rect_4Col_1, strFormat_LEFT)

        v_Rect_4Col_2.Y = Cur_Position_Y
        v_Rect_4Col_2.Height = e.Graphics.MeasureString(Col2Text, v_Font_Normal).Height
        e.Graphics.DrawString(Col2Text, v_Font_Normal, Brushes.Black, v_Rect_4Col_2, strFormat_RIGHT)

        v_Rect_4Col_3.Y = Cur_Position_Y
        v_Rect_4Col_3.Height = e.Graphics.MeasureString(Col3Text, v_Font_Normal).Height
        e.Graphics.DrawString(Col3Text, v_Font_Normal, Brushes.Black, v_Rect_4Col_3, strFormat_RIGHT)

        v_Rect_4Col_4.Y = Cur_Position_Y
        v_Rect_4Col_4.Height = e.Graphics.MeasureString(Col4Text, v_Font_Normal).Height
        e.Graphics.DrawString(Col4Text, v_Font_Normal, Brushes.Black, v_Rect_4Col_4, strFormat_RIGHT)

        'Proracun
        Cur_Position_Y += v_Rect_4Col_1.Height
    End Sub

    ''' <summary>
    ''' Draws a horizontal rule at the cursor, from the driver left margin across the full-line
    ''' width, and leaves the cursor where it is. For example, with a margin of 10 and a width of
    ''' 180, the rule runs from x = 10 to x = 190. The next text line therefore starts at the same
    ''' Y, directly under the rule.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_FULLLINE(ByVal e As Printing.PrintPageEventArgs)
        v_Rect_FullLine.Y = Cur_Position_Y

        e.Graphics.DrawLine(Pens.Black, _LEFT_MARGIN_DRIVER_POS, Cur_Position_Y, v_Rect_FullLine.Width + _LEFT_MARGIN_DRIVER_POS, Cur_Position_Y)
    End Sub

    ''' <summary>
    ''' Draws a rule over the right half of the full-line width, from Width / 2 to Width, with no
    ''' margin offset. For example, a width of 200 gives a rule from x = 100 to x = 200. The cursor
    ''' does not move.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_SUBLINE_RIGHT(ByVal e As Printing.PrintPageEventArgs)
        v_Rect_FullLine.Y = Cur_Position_Y

        e.Graphics.DrawLine(Pens.Black, v_Rect_FullLine.Width / 2, Cur_Position_Y, v_Rect_FullLine.Width, Cur_Position_Y)
    End Sub


    ''' <summary>
    ''' Feeds CurrentPRINTER_BR_PRAZNIH_LINIJA blank lines, each as tall as one normal-font line
    ''' measured on a sample character. A count of 0 or less adds nothing; a count of 3 with a
    ''' 15-unit line height moves the cursor down by 45.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_END_LINES(ByVal e As Printing.PrintPageEventArgs)
        Dim iCounter As Integer
        For iCounter = 0 To p_print_info.CurrentPRINTER_BR_PRAZNIH_LINIJA - 1
            v_Rect_FullLine.Y = Cur_Position_Y
            v_Rect_FullLine.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height

            e.Graphics.DrawString(" ", v_Font_Normal, Brushes.Black, v_Rect_FullLine, strFormat_LEFT)

            'Proracun
            Cur_Position_Y += v_Rect_FullLine.Height
        Next
    End Sub

    ''' <summary>
    ''' Advances the cursor by one normal-font line height without drawing anything.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_ENTER(ByVal e As Printing.PrintPageEventArgs)

        v_Rect_FullLine.Y = Cur_Position_Y
        v_Rect_FullLine.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height

        'Proracun
        Cur_Position_Y += v_Rect_FullLine.Height
    End Sub

    '############# BOLD 1 ##############

    Private Sub WIN_DRIVER_PRINT_BOLD_1(ByVal e As Printing.PrintPageEventArgs, ByVal PrintText As String)
        ' Left-aligned text in the first bold font across the full-line rectangle; the cursor
        ' advances by the height measured in that font.
        v_Rect_FullLine.Y = Cur_Position_Y
        v_Rect_FullLine.Height = e.Graphics.MeasureString(PrintText, v_Font_Bold_1).Height

        e.Graphics.DrawString(PrintText, v_Font_Bold_1, Brushes.Black, v_Rect_FullLine, strFormat_LEFT)

        'Proracun
        Cur_Position_Y += v_Rect_FullLine.Height
    End Sub

    ''' <summary>
    ''' Centers the text across the full-line rectangle in the first bold font.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_BOLD_1_Centered(ByVal e As Printing.PrintPageEventArgs, ByVal InText As String)
        v_Rect_FullLine.Y = Cur_Position_Y
        v_Rect_FullLine.Height = e.Graphics.MeasureString(InText, v_Font_Bold_1).Height

        e.Graphics.DrawString(InText, v_Font_Bold_1, Brushes.Black, v_Rect_FullLine, strFormat_CENTERED)

        'Proracun
        Cur_Position_Y += v_Rect_FullLine.Height
    End Sub

    ''' <summary>
    ''' Left and right texts in the first bold font on one row; the cursor advances by the left
    ''' text's height.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_BOLD_1_LeftAndRight(ByVal e As Printing.PrintPageEventArgs, ByVal LeftText As String, ByVal RightText As String)

        v_Rect_Left.Y = Cur_Position_Y
        v_Rect_Left.Height = e.Graphics.MeasureString(LeftText, v_Font_Bold_1).Height

        e.Graphics.DrawString(LeftText, v_Font_Bold_1, Brushes.Black, v_Rect_Left, strFormat_LEFT)

        v_Rect_Right.Y = Cur_Position_Y
        v_Rect_Right.Height = e.Graphics.MeasureString(RightText, v_Font_Bold_1).Height

        e.Graphics.DrawString(RightText, v_Font_Bold_1, Brushes.Black, v_Rect_Right, strFormat_RIGHT)

        'Proracun
        Cur_Position_Y += v_Rect_Left.Height
    End Sub

    '############# BOLD 2 ##############

    Private Sub WIN_DRIVER_PRINT_BOLD_2(ByVal e As Printing.PrintPageEventArgs, ByVal PrintText As String)
        ' Left-aligned text in the second bold font across the full-line rectangle.
        v_Rect_FullLine.Y = Cur_Position_Y
        v_Rect_FullLine.Height = e.Graphics.MeasureString(PrintText, v_Font_Bold_2).Height

        e.Graphics.DrawString(PrintText, v_Font_Bold_2, Brushes.Black, v_Rect_FullLine, strFormat_LEFT)

        'Proracun
        Cur_Position_Y += v_Rect_FullLine.Height
    End Sub

    ''' <summary>
    ''' Centers the text across the full-line rectangle in the second bold font.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_BOLD_2_Centered(ByVal e As Printing.PrintPageEventArgs, ByVal InText As String)
        v_Rect_FullLine.Y = Cur_Position_Y
        v_Rect_FullLine.Height = e.Graphics.MeasureString(InText, v_Font_Bold_2).Height

        e.Graphics.DrawString(InText, v_Font_Bold_2, Brushes.Black, v_Rect_FullLine, strFormat_CENTERED)

        'Proracun
        Cur_Position_Y += v_Rect_FullLine.Height
    End Sub

    ''' <summary>
    ''' Right-aligns the text across the full-line rectangle in the second bold font.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_BOLD_2_RIGHT(ByVal e As Printing.PrintPageEventArgs, ByVal InText As String)
        v_Rect_FullLine.Y = Cur_Position_Y
        v_Rect_FullLine.Height = e.Graphics.MeasureString(InText, v_Font_Bold_2).Height

        e.Graphics.DrawString(InText, v_Font_Bold_2, Brushes.Black, v_Rect_FullLine, strFormat_RIGHT)

        'Proracun
        Cur_Position_Y += v_Rect_FullLine.Height
    End Sub

    ''' <summary>
    ''' Draws and advances the same way as WIN_DRIVER_PRINT_BOLD_2_LeftAndRight.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_BOLD_2_LeftAndRight_Smart(ByVal e As Printing.PrintPageEventArgs, ByVal LeftText As String, ByVal RightText As String)

        v_Rect_Left.Y = Cur_Position_Y
        v_Rect_Left.Height = e.Graphics.MeasureString(LeftText, v_Font_Bold_2).Height
        e.Graphics.DrawString(LeftText, v_Font_Bold_2, Brushes.Black, v_Rect_Left, strFormat_LEFT)

        v_Rect_Right.Y = Cur_Position_Y
        v_Rect_Right.Height = e.Graphics.MeasureString(RightText, v_Font_Bold_2).Height
        e.Graphics.DrawString(RightText, v_Font_Bold_2, Brushes.Black, v_Rect_Right, strFormat_RIGHT)

        'Proracun
        Cur_Position_Y += v_Rect_Left.Height
    End Sub

    ''' <summary>
    ''' The unary plus in this routine's cursor step changes nothing, so the routine behaves like
    ''' the Smart variant.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(ByVal e As Printing.PrintPageEventArgs, ByVal LeftText As String, ByVal RightText As String)
        v_Rect_Left.Y = Cur_Position_Y
        v_Rect_Left.Height = e.Graphics.MeasureString(LeftText, v_Font_Bold_2).Height

        e.Graphics.DrawString(LeftText, v_Font_Bold_2, Brushes.Black, v_Rect_Left, strFormat_LEFT)

        v_Rect_Right.Y = Cur_Position_Y
        v_Rect_Right.Height = e.Graphics.MeasureString(RightText, v_Font_Bold_2).Height

        e.Graphics.DrawString(RightText, v_Font_Bold_2, Brushes.Black, v_Rect_Right, strFormat_RIGHT)

        'Proracun
        Cur_Position_Y += +v_Rect_Left.Height
    End Sub

    ''' <summary>
    ''' Places an image of the given size at the cursor: position 1 aligns it left, 2 centers it and
    ''' 3 aligns it right within _FOOL_WIDTH_DRIVER_POS, and any other value aligns it left. X is
    ''' offset by both the driver left margin and the page's left margin bound. The cursor then
    ''' advances by the image height.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_IMAGE(ByVal e As Printing.PrintPageEventArgs, ByVal inImage As Drawing.Image, ByVal InPosition As Integer, ByVal Img_Width As Integer, ByVal Img_Height As Integer)
        Select Case InPosition
            Case 1
                v_Rect_Image.X = _LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left
            Case 2
                ' Centering splits the spare width evenly. For example, a full width of 280 and an
                ' image 200 wide add (280 - 200) / 2 = 40 to the left offset.
                v_Rect_Image.X = _LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left + ((_FOOL_WIDTH_DRIVER_POS - Img_Width) / 2)
            Case 3
                v_Rect_Image.X = _LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left + _FOOL_WIDTH_DRIVER_POS - Img_Width
            Case Else
                v_Rect_Image.X = _LEFT_MARGIN_DRIVER_POS + e.MarginBounds.Left
        End Select

        v_Rect_Image.Width = Img_Width
        v_Rect_Image.Height = Img_Height

        v_Rect_Image.Y = Cur_Position_Y

        e.Graphics.DrawImage(inImage, v_Rect_Image)

        Cur_Position_Y += Img_Height
    End Sub

#End Region

    ''' <summary>
    ''' Word-wraps inText into lines of at most TotalCharNr - SpacesNr characters, each prefixed
    ''' with SpacesNr spaces, so a full line reaches TotalCharNr. For example, TotalCharNr 12,
    ''' SpacesNr 2 and "abc defg hij" give a limit of 10 and return "  abc defg" and "  hij". An
    ''' empty inText returns Nothing.
    ''' </summary>
    Public Function API_GetTextForPrint_Multiline(ByVal inText As String, TotalCharNr As Integer, SpacesNr As Integer) As String()
        'SpacesNr - kod multilinija mora bidi ubaceni space-ovi.

        Dim iCounter As Integer

        ' The split is on the space character; Trim then removes any other whitespace around each
        ' word.
        Dim InTextArray As String() = inText.Split(" ")
        Dim InTextArray_Length As Integer = InTextArray.Length

        For iCounter = 0 To InTextArray_Length - 1
            InTextArray(iCounter) = InTextArray(iCounter).Trim()
        Next

        Dim strNewInsertSpaces As String
        strNewInsertSpaces = ""

        ' Indent prefix of SpacesNr spaces; zero or a negative count gives no indent.
        For iCounter = 0 To SpacesNr - 1
            strNewInsertSpaces += " "
        Next


        Dim String_Before As String = ""
        Dim String_Now As String = ""
        Dim Total_Lines_Counter As Integer = 0


        Dim RETURN_STRING As String()
        RETURN_STRING = Nothing


        For iCounter = 0 To InTextArray_Length - 1

            If String_Before = "" Then
                String_Before = InTextArray(iCounter)
            Else
                String_Before += " " + InTextArray(iCounter)
            End If

            ' If adding the current word pushes the line past the usable width, the line built
            ' before this word is stored and the word starts the next line.
            If String_Before.Length > (TotalCharNr - SpacesNr) Then

                String_Before = InTextArray(iCounter)

                ' A single word longer than the limit, carried as the pending line, is cut to the
                ' limit before it is stored.
                If String_Now.Length > (TotalCharNr - SpacesNr) Then
                    String_Now = String_Now.Substring(0, TotalCharNr - SpacesNr)
                End If

                'SAVE IN ARRAY
                ReDim Preserve RETURN_STRING(Total_Lines_Counter)
                RETURN_STRING(Total_Lines_Counter) = strNewInsertSpaces + String_Now
                Total_Lines_Counter += 1

            End If

            ' String_Now holds the last text that fit, which is stored when the next word
            ' overflows it.
            String_Now = String_Before

        Next


        ' Stores the final pending line; the array already has a slot per stored line, so the
        ' counter is not advanced.
        If String_Before <> "" Then

            ReDim Preserve RETURN_STRING(Total_Lines_Counter)
            RETURN_STRING(Total_Lines_Counter) = strNewInsertSpaces + String_Now

        End If

        API_GetTextForPrint_Multiline = RETURN_STRING

    End Function


End Class

''' <summary>
''' Holds one public Boolean flag, cleared by the constructor and otherwise changed only through the
''' public field.
''' </summary>
Public Class cls_prt_pos_watcher
    Public POSPrintInAction As Boolean
    Public Sub New()
        POSPrintInAction = False
    End Sub
End Class
