' Builds and lays out the article touch buttons of the vertical POS form, lays out the form's
' fixed button strips and group tabs, and passes article button clicks on.
' ArtTab_API_InsertButtonsIntoPanel creates and styles one UltraButton per article row and stores
' the article id in its Tag. It takes font and icon sizes from GetArticleButtonDisplayInfo.
' ArtTab_API_RedisplayButtonsBasedOnResize later sizes and places those same buttons in a grid
' chosen by GetArticlePanel_MatrixInfo. Both lookups use the same count bands, so the font shrinks
' as the grid gets denser. Buttons must be created before the redisplay call, which returns early
' while the array is empty.
Imports Infragistics.Win.UltraWinTabControl
Imports DRATATO


Partial Public Class frm_POS_TOUCH_VERTIKAL
    Inherits System.Windows.Forms.Form

#Region "Button Layout Methods"

    'Tabsize changes with resizing form
    Private Sub UltraTabControl_Artikli_Resize(sender As Object, e As EventArgs) Handles UltraTabControl_Artikli.Resize
        ' Lays the group tabs out in two equal rows: the group count is rounded up to an even
        ' number, half of the tabs go in each row, and the control width is shared among the tabs
        ' of one row.
        Try

            Dim V_UltraTab_width As Integer = UltraTabControl_Artikli.Width



            ' With no groups the tab widths are left as they are, which also keeps the division
            ' below from using zero.
            If V_BrojTouchScreenGrupa <> 0 Then
                Dim RestDiv As Integer = 0
                RestDiv = V_BrojTouchScreenGrupa Mod 2
                If RestDiv <> 0 Then
                    ' The increment writes back to the form-level V_BrojTouchScreenGrupa, so the
                    ' even value stays in that field after this handler returns and is used by
                    ' later calls.
                    V_BrojTouchScreenGrupa += 1

                End If
                ' The division yields a Double that is rounded when it is stored in the Integer
                ' property. Example: width 800 with 5 groups, raised to 6: 2*800/6 = 266.67, minus
                ' 5 gives 261.67, stored as 262, so three tabs fit in each row.
                UltraTabControl_Artikli.MinTabWidth = (2 * V_UltraTab_width / V_BrojTouchScreenGrupa) - 5
                ' Setting the maximum equal to the minimum fixes every tab at exactly this width.
                UltraTabControl_Artikli.MaxTabWidth = UltraTabControl_Artikli.MinTabWidth
            End If


        Catch ex As Exception
            ' Errors are only shown to the user; the handler then returns, and the tabs keep
            ' whatever widths were already set.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Creates and styles one button per row of in_ArticleDV and adds each one to in_Panel, but
    ''' gives it no size or position. ArtTab_API_RedisplayButtonsBasedOnResize must be called
    ''' afterwards with the same array and panel. The array is passed ByRef, so the caller receives
    ''' the array that is built here.
    ''' </summary>
    Private Sub ArtTab_API_InsertButtonsIntoPanel(ByRef in_Panel As Panel, ByRef in_ButtonArray() As Infragistics.Win.Misc.UltraButton, ByVal in_ArticleDV As DataView)
        Try

            Dim icntr As Integer = 0
            Dim V_TotalNrOfArticles As Integer = in_ArticleDV.Count

            Dim sumButtonPanel2 As Integer = 0
            Dim NumofColumnsperRow3 As Integer = 0
            ' Each pass adds exactly 1, so after the loop sumButtonPanel2 equals the article
            ' count; for example, 7 rows give 7.
            For icntr = 0 To V_TotalNrOfArticles - 1
                NumofColumnsperRow3 = 0
                If NumofColumnsperRow3 = -1 Or NumofColumnsperRow3 = 0 Then
                    NumofColumnsperRow3 = 1
                End If
                'eine Spalte mehr
                sumButtonPanel2 = sumButtonPanel2 + (NumofColumnsperRow3)
            Next
            'Initialize button array
            ReDim in_ButtonArray(V_TotalNrOfArticles - 1)

            Dim NewButtonCounter As Integer = -1
            Dim AccessibleDesc As Integer = 1
            Dim BtnText As String = ""
            Dim AddedBoolean As Boolean = False

            For icntr = 0 To V_TotalNrOfArticles - 1

                AddedBoolean = False
                Dim arr_btn As Infragistics.Win.Misc.UltraButton  'new button
                arr_btn = New Infragistics.Win.Misc.UltraButton
                ' The button goes into the array and onto the panel before its properties are set.
                ' The array keeps the DataView order, and the redisplay method places buttons in
                ' that order.
                in_ButtonArray(icntr) = arr_btn
                in_Panel.Controls.Add(arr_btn)

                Dim in_Article_ID As Integer = GetValue(in_ArticleDV.Item(icntr).Row, "AGTA_ARTIKAL_ID")
                BtnText = GetValue(in_ArticleDV.Item(icntr).Row, "ART_NAZIV")
                Dim BtnColor As Integer = GetValue(in_ArticleDV.Item(icntr).Row, "AGTA_COLOR")
                ' AccessibleDescription is a String, so the integer 1 is stored as the text "1".
                ' The redisplay method reads it back through DB_Database_To_App_GetNumeric.
                arr_btn.AccessibleDescription = AccessibleDesc
                ' The article id kept in Tag is what btn_Article_Click reads to know which article
                ' to add.
                arr_btn.Tag = in_Article_ID
                arr_btn.Text = BtnText
                arr_btn.AcceptsFocus = False
                arr_btn.UseOsThemes = Infragistics.Win.DefaultableBoolean.False

                arr_btn.Appearance.ForeColor = Color.Black

                ' A stored colour of 0 falls back to the form's panel background. Any other value
                ' is treated by Color.FromArgb as a packed ARGB integer.
                If BtnColor <> 0 Then
                    arr_btn.Appearance.BackColor = Color.FromArgb(BtnColor)
                Else
                    arr_btn.Appearance.BackColor = Var_Color_PanelBackground
                End If
                ' With the vertical gradients set below, the face fades from BackColor at the top
                ' to white at the bottom. A pressed button shows white text over a fade from the
                ' form background to the panel background.
                arr_btn.Appearance.BackColor2 = Color.White
                arr_btn.PressedAppearance.ForeColor = Color.White
                arr_btn.PressedAppearance.BackColor = Var_Color_FormBackground
                arr_btn.PressedAppearance.BackColor2 = Var_Color_PanelBackground
                arr_btn.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
                arr_btn.PressedAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
                AddedBoolean = False
                ' Font and icon size come from the total article count, using the table for
                ' buttons without an icon, so every button of one panel gets the same font. If the
                ' lookup fails it returns Nothing, and the next line throws into the Catch below.
                Dim NEWTouchButtonInfo As cls_TouchButtonInfo = GetArticleButtonDisplayInfo((sumButtonPanel2), AddedBoolean, AccessibleDesc)
                arr_btn.Appearance.FontData.SizeInPoints = NEWTouchButtonInfo.FontSize
                If NEWTouchButtonInfo.FontBoolean Then
                    arr_btn.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                Else
                    arr_btn.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                End If
                ' In the no-icon table the icon size is 32 for every count, which gives a 32 by 32
                ' image area.
                arr_btn.ImageSize = New Size(NEWTouchButtonInfo.IconSize, NEWTouchButtonInfo.IconSize)
                AddHandler arr_btn.Click, AddressOf btn_Article_Click

            Next

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sizes and places the buttons made by ArtTab_API_InsertButtonsIntoPanel as a grid that fills
    ''' in_Panel, left to right and then top to bottom. It uses the column and row counts that
    ''' GetArticlePanel_MatrixInfo picks for the number of buttons, and it reads the panel's current
    ''' size each time it runs.
    ''' </summary>
    Private Sub ArtTab_API_RedisplayButtonsBasedOnResize(ByRef in_ButtonArray() As Infragistics.Win.Misc.UltraButton, ByRef in_Panel As Panel)
        Try

            'Kontrolle ob die Buttons schon erstellt worden sind!
            If in_ButtonArray Is Nothing Then Exit Sub
            ' Returns before any grid lookup or division when the buttons have not been created
            ' yet or the view had no rows.
            If in_ButtonArray.Length = 0 Then Exit Sub

            Dim V_TotalNrOfArticles As Integer = in_ButtonArray.Length

            'Variables for button placement on screen
            Dim icntr As Integer = 0
            Dim sumButtonPanel2 As Integer = 0
            Dim NumofColumnsperRow3 As Integer = 0
            For icntr = 0 To V_TotalNrOfArticles - 1
                NumofColumnsperRow3 = DB_Database_To_App_GetNumeric(in_ButtonArray(icntr).AccessibleDescription)
                If NumofColumnsperRow3 = -1 Or NumofColumnsperRow3 = 0 Then
                    NumofColumnsperRow3 = 1
                End If
                'eine Spalte mehr
                sumButtonPanel2 = sumButtonPanel2 + (NumofColumnsperRow3)
            Next
            ' This overwrites the sum from the loop above, so the grid is chosen from the number
            ' of buttons alone, whatever the descriptions hold.
            sumButtonPanel2 = V_TotalNrOfArticles

            ' In every count band, columns times rows equals the largest count of that band (8,
            ' 12, 15 ... 60), so all buttons fit inside the grid's rows. Example: 10 buttons give
            ' 3 columns and 4 rows, which hold 12 cells.
            Dim NEWArticlePanel_MatrixInfo As cls_Article_PanelMatrix = GetArticlePanel_MatrixInfo((sumButtonPanel2))
            'Angabe der maximalen Spalten und Zeilenanzahl!
            Dim ArticlePanel_MatrixInfo_max_HORIZONTAL_nr As Integer = NEWArticlePanel_MatrixInfo.Panel_max_HORIZONTAL_nr
            Dim ArticlePanel_MatrixInfo_max_VERTICAL_nr As Integer = NEWArticlePanel_MatrixInfo.Panel_max_VERTICAL_nr

            'Größe des Panels!
            Dim V_Pnl_Size_width As Integer = in_Panel.Width
            ' The cell sizes below reserve one gap before each column and one after the last
            ' column, and the same for rows, then split what is left evenly. The Double result is
            ' rounded into Integer. Example: a panel 400 wide, 2 columns and a gap of 5 give (400
            ' - 3*5)/2 = 192.5, which is stored as 192.
            Dim V_Pnl_Size_height As Integer = in_Panel.Height

            'Berechnung der Buttonbreite für die Spalten!
            Dim ButtonWidthm As Integer = (V_Pnl_Size_width - (ArticlePanel_MatrixInfo_max_HORIZONTAL_nr + 1) * V_razmakMedjuBotunima) / ArticlePanel_MatrixInfo_max_HORIZONTAL_nr
            'Berechnung der Buttonhöhe für die Zeilen!
            Dim ButtonHeightm As Integer = (V_Pnl_Size_height - (ArticlePanel_MatrixInfo_max_VERTICAL_nr + 1) * V_razmakMedjuBotunima) / ArticlePanel_MatrixInfo_max_VERTICAL_nr

            'Anfangswert der X-Serie
            Dim ButtonPosCounterX As Integer = V_razmakMedjuBotunima
            'Anfangwert der Y-Serie
            Dim ButtonPosCounterY As Integer = V_razmakMedjuBotunima
            'Spalten und Zeilenzähler!
            Dim rowCounter1 As Integer = 1
            Dim colCounter1 As Integer = 1
            'Anzahl der Waagerechten Buttons nebeneinander
            Dim AnzahlButtonWaagerecht As Integer = 1
            ' Buttons are taken in array order. The grid always has its full row count, so a small
            ' set leaves empty rows at the bottom; for example, 3 buttons in a 2 by 4 grid use
            ' only the top two rows.
            For icntr = 0 To V_TotalNrOfArticles - 1
                Dim tmp_btn As Infragistics.Win.Misc.UltraButton
                tmp_btn = in_ButtonArray(icntr)

                ' Every button spans one column. In the last column 1 + (max - col) also gives 1,
                ' so AnzahlButtonWaagerecht is always 1.
                NumofColumnsperRow3 = 1
                If (colCounter1 + NumofColumnsperRow3) > ArticlePanel_MatrixInfo_max_HORIZONTAL_nr Then
                    AnzahlButtonWaagerecht = 1 + (ArticlePanel_MatrixInfo_max_HORIZONTAL_nr - colCounter1)
                Else
                    AnzahlButtonWaagerecht = NumofColumnsperRow3
                End If

                ' A button spanning n columns would be n cells wide plus the n - 1 gaps between
                ' them. With n = 1 it is exactly one cell, ButtonWidthm by ButtonHeightm.
                tmp_btn.Size = New Size(AnzahlButtonWaagerecht * ButtonWidthm + ((AnzahlButtonWaagerecht - 1) * V_razmakMedjuBotunima), ButtonHeightm)
                tmp_btn.Location = New Point(ButtonPosCounterX, ButtonPosCounterY)

                ' A button placed in the last column sends the next one to column 1 of the next
                ' row. Example with 3 columns: buttons 0, 1 and 2 take columns 1 to 3, button 2
                ' triggers the wrap, and button 3 starts the second row at X equal to the gap and
                ' one cell height plus a gap lower.
                If (colCounter1 + NumofColumnsperRow3) > ArticlePanel_MatrixInfo_max_HORIZONTAL_nr Then
                    colCounter1 = 1
                    rowCounter1 = rowCounter1 + 1
                    'StartPos für X in Spalte 1 Reihe 2 
                    ButtonPosCounterX = V_razmakMedjuBotunima
                    'Aktuelle Position + Buttonhöhe + Restbreite
                    ButtonPosCounterY = ButtonPosCounterY + (ButtonHeightm + V_razmakMedjuBotunima)
                Else
                    ' Otherwise the next button starts one cell width plus one gap further to the
                    ' right.
                    colCounter1 = colCounter1 + NumofColumnsperRow3
                    'Aktuelle Position + Buttonbreite + Restbreite
                    ButtonPosCounterX = ButtonPosCounterX + (NumofColumnsperRow3 * ButtonWidthm + NumofColumnsperRow3 * V_razmakMedjuBotunima)
                End If

            Next

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "BUTTON CLICKS"

    'Ein Artikel beim Klick auf den Artikelbutton hinzufügen!
    Private Sub btn_Article_Click(sender As Object, e As EventArgs)
        Try

            ' The cast expects the sender to be an UltraButton; any other sender throws, and the
            ' Catch below shows the error.
            Dim ClickedButton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            ' Tag holds the article id set when the button was created, and it is converted back
            ' to Integer here.
            Dim V_article_id As Integer = ClickedButton.Tag
            ' Passes the article id, together with the fixed arguments 1, True and -1, on to
            ' AddArticle.
            Call AddArticle(V_article_id, 1, True, -1)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "Button Helper Methods"

    'Methode zur Ermittelung der Button SchriftsizeGröße, FontbedBoolean und der Icongröße in Abhängigkeit von der Anzahl der Articles eines Items
    Public Function GetArticleButtonDisplayInfo(ByVal total_cntr As Integer, ByVal IconisAdded As Boolean, ByVal button_size_index As Integer) As cls_TouchButtonInfo
        ' Picks the font size, the bold flag and the icon size from the article count. It uses the
        ' same count bands as GetArticlePanel_MatrixInfo, so text and icons shrink as the grid
        ' gets more cells.
        Try
            Dim V_NewTouchButtonInfo As New cls_TouchButtonInfo

            ' Without an icon, the icon size is fixed at 32 and every matched band is bold; only
            ' the font size changes. Example: 20 articles fall into the "< 22" band, which gives
            ' 12 points plus the local offset.
            If IconisAdded = False Then
                'ohne Icon
                V_NewTouchButtonInfo.IconSize = 32

                ' Counts of 61 or more match no band, so FontSize and FontBoolean keep the values
                ' a new cls_TouchButtonInfo starts with.
                If total_cntr < 9 Then
                    ' FIN_TOUCH_FONT_OFFSET from the local settings is added to every size in both
                    ' tables, so all fonts shift by the same amount.
                    V_NewTouchButtonInfo.FontSize = 18 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = True
                ElseIf total_cntr < 13 Then
                    V_NewTouchButtonInfo.FontSize = 15 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = True
                ElseIf total_cntr < 16 Then
                    V_NewTouchButtonInfo.FontSize = 14 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = True
                ElseIf total_cntr < 19 Then
                    V_NewTouchButtonInfo.FontSize = 14 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = True
                ElseIf total_cntr < 22 Then
                    V_NewTouchButtonInfo.FontSize = 12 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = True
                ElseIf total_cntr < 25 Then
                    V_NewTouchButtonInfo.FontSize = 11 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = True
                ElseIf total_cntr < 28 Then
                    V_NewTouchButtonInfo.FontSize = 11 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = True
                ElseIf total_cntr < 31 Then
                    V_NewTouchButtonInfo.FontSize = 10 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = True
                ElseIf total_cntr < 33 Then
                    V_NewTouchButtonInfo.FontSize = 10 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = True
                ElseIf total_cntr < 37 Then
                    V_NewTouchButtonInfo.FontSize = 9 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = True
                ElseIf total_cntr < 41 Then
                    V_NewTouchButtonInfo.FontSize = 9 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = True
                ElseIf total_cntr < 45 Then
                    V_NewTouchButtonInfo.FontSize = 9 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = True
                ElseIf total_cntr < 49 Then
                    V_NewTouchButtonInfo.FontSize = 9 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = True
                ElseIf total_cntr < 51 Then
                    V_NewTouchButtonInfo.FontSize = 9 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = True
                ElseIf total_cntr < 56 Then
                    V_NewTouchButtonInfo.FontSize = 8 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = True
                ElseIf total_cntr < 61 Then
                    V_NewTouchButtonInfo.FontSize = 8 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = True
                End If
            Else
                ' With an icon, font and icon shrink together. The icon is 48 up to 21 articles,
                ' then 36, 28, 24, 20 and 18. Only the bands for 25 to 27 and 31 to 36 articles
                ' are bold. For 61 or more nothing is set here, not even IconSize.
                If total_cntr < 9 Then
                    V_NewTouchButtonInfo.FontSize = 18 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = False
                    V_NewTouchButtonInfo.IconSize = 48 'Größte Icongröße
                ElseIf total_cntr < 13 Then
                    V_NewTouchButtonInfo.FontSize = 16 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = False
                    V_NewTouchButtonInfo.IconSize = 48 'Größte Icongröße
                ElseIf total_cntr < 16 Then
                    V_NewTouchButtonInfo.FontSize = 14 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = False
                    V_NewTouchButtonInfo.IconSize = 48 'Größte Icongröße
                ElseIf total_cntr < 19 Then
                    V_NewTouchButtonInfo.FontSize = 13 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = False
                    V_NewTouchButtonInfo.IconSize = 48 'Größte Icongröße
                ElseIf total_cntr < 22 Then
                    V_NewTouchButtonInfo.FontSize = 13 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = False
                    V_NewTouchButtonInfo.IconSize = 48 'Größte Icongröße
                ElseIf total_cntr < 25 Then
                    V_NewTouchButtonInfo.FontSize = 12 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = False
                    V_NewTouchButtonInfo.IconSize = 36
                ElseIf total_cntr < 28 Then
                    V_NewTouchButtonInfo.FontSize = 10 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = True
                    V_NewTouchButtonInfo.IconSize = 36
                ElseIf total_cntr < 31 Then
                    V_NewTouchButtonInfo.FontSize = 10 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = False
                    V_NewTouchButtonInfo.IconSize = 28
                ElseIf total_cntr < 33 Then
                    V_NewTouchButtonInfo.FontSize = 9 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = True
                    V_NewTouchButtonInfo.IconSize = 28
                ElseIf total_cntr < 37 Then
                    V_NewTouchButtonInfo.FontSize = 9 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = True
                    V_NewTouchButtonInfo.IconSize = 28
                ElseIf total_cntr < 41 Then
                    V_NewTouchButtonInfo.FontSize = 9 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = False
                    V_NewTouchButtonInfo.IconSize = 28
                ElseIf total_cntr < 45 Then
                    V_NewTouchButtonInfo.FontSize = 9 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = False
                    V_NewTouchButtonInfo.IconSize = 24
                ElseIf total_cntr < 49 Then
                    V_NewTouchButtonInfo.FontSize = 8 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = False
                    V_NewTouchButtonInfo.IconSize = 24
                ElseIf total_cntr < 51 Then
                    V_NewTouchButtonInfo.FontSize = 8 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = False
                    V_NewTouchButtonInfo.IconSize = 24
                ElseIf total_cntr < 56 Then
                    V_NewTouchButtonInfo.FontSize = 8 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = False
                    V_NewTouchButtonInfo.IconSize = 20
                ElseIf total_cntr < 61 Then
                    V_NewTouchButtonInfo.FontSize = 8 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    V_NewTouchButtonInfo.FontBoolean = False
                    V_NewTouchButtonInfo.IconSize = 18
                End If
            End If

            ' After an exception the function shows the message and returns Nothing, so a caller
            ' that reads its fields throws in turn.
            Return V_NewTouchButtonInfo
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Maps a button count to the maximum number of columns (HORIZONTAL) and rows (VERTICAL) of the
    ''' article grid.
    ''' </summary>
    Public Function GetArticlePanel_MatrixInfo(ByVal total_cntr As Integer) As cls_Article_PanelMatrix
        Try
            Dim V_NewArticlePanel_MatrixInfo As New cls_Article_PanelMatrix

            ' Rows are added until another column takes over. With 3 columns the grid grows from 4
            ' to 10 rows, with 4 columns from 8 to 12 rows, and with 5 columns from 10 to 12 rows.
            ' Each band's capacity equals its largest count.
            If total_cntr < 9 Then
                V_NewArticlePanel_MatrixInfo.Panel_max_HORIZONTAL_nr = 2
                V_NewArticlePanel_MatrixInfo.Panel_max_VERTICAL_nr = 4
            ElseIf total_cntr < 13 Then
                V_NewArticlePanel_MatrixInfo.Panel_max_HORIZONTAL_nr = 3
                V_NewArticlePanel_MatrixInfo.Panel_max_VERTICAL_nr = 4
            ElseIf total_cntr < 16 Then
                V_NewArticlePanel_MatrixInfo.Panel_max_HORIZONTAL_nr = 3
                V_NewArticlePanel_MatrixInfo.Panel_max_VERTICAL_nr = 5
            ElseIf total_cntr < 19 Then
                V_NewArticlePanel_MatrixInfo.Panel_max_HORIZONTAL_nr = 3
                V_NewArticlePanel_MatrixInfo.Panel_max_VERTICAL_nr = 6
            ElseIf total_cntr < 22 Then
                V_NewArticlePanel_MatrixInfo.Panel_max_HORIZONTAL_nr = 3
                V_NewArticlePanel_MatrixInfo.Panel_max_VERTICAL_nr = 7
            ElseIf total_cntr < 25 Then
                V_NewArticlePanel_MatrixInfo.Panel_max_HORIZONTAL_nr = 3
                V_NewArticlePanel_MatrixInfo.Panel_max_VERTICAL_nr = 8
            ElseIf total_cntr < 28 Then
                V_NewArticlePanel_MatrixInfo.Panel_max_HORIZONTAL_nr = 3
                V_NewArticlePanel_MatrixInfo.Panel_max_VERTICAL_nr = 9
            ElseIf total_cntr < 31 Then
                V_NewArticlePanel_MatrixInfo.Panel_max_HORIZONTAL_nr = 3
                V_NewArticlePanel_MatrixInfo.Panel_max_VERTICAL_nr = 10
            ElseIf total_cntr < 33 Then
                V_NewArticlePanel_MatrixInfo.Panel_max_HORIZONTAL_nr = 4
                V_NewArticlePanel_MatrixInfo.Panel_max_VERTICAL_nr = 8
            ElseIf total_cntr < 37 Then
                V_NewArticlePanel_MatrixInfo.Panel_max_HORIZONTAL_nr = 4
                V_NewArticlePanel_MatrixInfo.Panel_max_VERTICAL_nr = 9
            ElseIf total_cntr < 41 Then
                V_NewArticlePanel_MatrixInfo.Panel_max_HORIZONTAL_nr = 4
                V_NewArticlePanel_MatrixInfo.Panel_max_VERTICAL_nr = 10
            ElseIf total_cntr < 45 Then
                V_NewArticlePanel_MatrixInfo.Panel_max_HORIZONTAL_nr = 4
                V_NewArticlePanel_MatrixInfo.Panel_max_VERTICAL_nr = 11
            ElseIf total_cntr < 49 Then
                V_NewArticlePanel_MatrixInfo.Panel_max_HORIZONTAL_nr = 4
                V_NewArticlePanel_MatrixInfo.Panel_max_VERTICAL_nr = 12
            ElseIf total_cntr < 51 Then
                V_NewArticlePanel_MatrixInfo.Panel_max_HORIZONTAL_nr = 5
                V_NewArticlePanel_MatrixInfo.Panel_max_VERTICAL_nr = 10
            ElseIf total_cntr < 56 Then
                V_NewArticlePanel_MatrixInfo.Panel_max_HORIZONTAL_nr = 5
                V_NewArticlePanel_MatrixInfo.Panel_max_VERTICAL_nr = 11
            ElseIf total_cntr < 61 Then
                V_NewArticlePanel_MatrixInfo.Panel_max_HORIZONTAL_nr = 5
                V_NewArticlePanel_MatrixInfo.Panel_max_VERTICAL_nr = 12
            End If

            ' For counts of 61 or more no branch sets either count, so the object keeps its
            ' initial values. The cell-size division in ArtTab_API_RedisplayButtonsBasedOnResize
            ' then works with those values.
            Return V_NewArticlePanel_MatrixInfo
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return Nothing
        End Try
    End Function

#End Region

#Region "Artikle Tab Horizontal"

    ''' <summary>
    ''' Splits the horizontal strip's width into four equal slots with 5-pixel gaps. It places two
    ''' sets of four buttons into the same slots at Y 0.
    ''' </summary>
    Public Sub panel_list_horizontal_Resize(sender As Object, e As EventArgs) Handles panel_list_horizontal.Resize

        Try
            Dim V_max_ButtonNr As Integer = 4 ' Maximale Anzahl von Buttons
            Dim V_razmak_IzmedjuButtona As Integer = 5
            Dim V_pnl_list_horizontal_width As Integer = panel_list_horizontal.Width
            Dim V_pnl_list_horizontal_height As Integer = panel_list_horizontal.Height


            ' Example: a width of 415 gives (415 - 15)/4 = 100, so the slots start at 0, 105, 210
            ' and 315.
            Dim V_buttonwidth As Integer = (V_pnl_list_horizontal_width - (V_max_ButtonNr - 1) * V_razmak_IzmedjuButtona) / V_max_ButtonNr


            btn_H1_Artikli.Width = V_buttonwidth
            btn_H2_DeleteAll.Width = V_buttonwidth
            btn_H3_R1.Width = V_buttonwidth
            btn_H4_Kontakt.Width = V_buttonwidth
            btn_H5_NP.Width = V_buttonwidth
            btn_H6_Napomena.Width = V_buttonwidth
            btnNapojnice.Width = V_buttonwidth
            btn_H8_Membership.Width = V_buttonwidth

            btn_H1_Artikli.Location = New Point(0, 0)
            btn_H2_DeleteAll.Location = New Point(V_buttonwidth + V_razmak_IzmedjuButtona, btn_H1_Artikli.Location.Y)
            btn_H3_R1.Location = New Point((2 * V_buttonwidth) + (2 * V_razmak_IzmedjuButtona), btn_H2_DeleteAll.Location.Y)
            ' The fourth slot is anchored to the right edge instead of being built from the gaps,
            ' so any rounding of the width shows up only in the last gap.
            btn_H4_Kontakt.Location = New Point(V_pnl_list_horizontal_width - V_buttonwidth, btn_H3_R1.Location.Y)

            ' The second set uses the same positions, so btn_H5_NP to btn_H8_Membership sit in the
            ' same slots as btn_H1_Artikli to btn_H4_Kontakt.
            btn_H5_NP.Location = New Point(0, 0)
            btn_H6_Napomena.Location = New Point(V_buttonwidth + (1 * V_razmak_IzmedjuButtona), btn_H5_NP.Location.Y)
            btnNapojnice.Location = New Point((2 * V_buttonwidth) + (2 * V_razmak_IzmedjuButtona), btn_H6_Napomena.Location.Y)
            btn_H8_Membership.Location = New Point(V_pnl_list_horizontal_width - V_buttonwidth, btnNapojnice.Location.Y)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

#End Region

#Region "Artikle Tab Vertical"

    ''' <summary>
    ''' Uses the same scheme on the vertical strip: five rows with 5-pixel gaps. Each button keeps
    ''' its X and only its height and Y change.
    ''' </summary>
    Private Sub panel_list_vertical_Resize(sender As Object, e As EventArgs) Handles panel_list_vertical.Resize
        Try


            Dim V_max_ButtonNr As Integer = 5 ' Anzahl der Buttons
            Dim V_razmak_IzmedjuButtona As Integer = 5
            Dim V_pnl_list_horizontal_height As Integer = panel_list_vertical.Height
            ' Example: a height of 520 gives (520 - 20)/5 = 100, so the rows start at 0, 105, 210
            ' and 315. The fifth button is pinned at 520 - 100 = 420, so it ends at the bottom
            ' edge.
            Dim V_buttonheight As Integer = (V_pnl_list_horizontal_height - (V_max_ButtonNr - 1) * V_razmak_IzmedjuButtona) / V_max_ButtonNr

            btn_list_vertical_1.Height = V_buttonheight
            btn_list_vertical_2.Height = V_buttonheight
            btn_list_vertical_3.Height = V_buttonheight
            btn_list_vertical_4.Height = V_buttonheight
            btn_list_vertical_5.Height = V_buttonheight

            btn_list_vertical_1.Location = New Point(btn_list_vertical_1.Location.X, 0)
            btn_list_vertical_2.Location = New Point(btn_list_vertical_2.Location.X, V_buttonheight + V_razmak_IzmedjuButtona)
            btn_list_vertical_3.Location = New Point(btn_list_vertical_3.Location.X, (2 * V_buttonheight + (2 * V_razmak_IzmedjuButtona)))
            btn_list_vertical_4.Location = New Point(btn_list_vertical_4.Location.X, (3 * V_buttonheight + (3 * V_razmak_IzmedjuButtona)))
            btn_list_vertical_5.Location = New Point(btn_list_vertical_5.Location.X, V_pnl_list_horizontal_height - V_buttonheight)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

#End Region

#Region "SetPostavke"

    Public Sub SetPostavke()
        Try

        Catch ex As Exception

        End Try
    End Sub

#End Region
#Region "LoadStaticStrings"
    Public Sub LoadStaticStrings()
        Try
            ' Sets tooltip texts for four toolbar buttons through ttInfo. SetToolTip replaces any
            ' earlier text for the same control, so calling this again sets the same texts once
            ' more.
            ttInfo.SetToolTip(btnDiscount, "Popust na sve stavke računa")
            ttInfo.SetToolTip(btnBillList, "Pregled zadnjeg računa")
            ttInfo.SetToolTip(btnGridSettings, "Postavke vidljivosti kolona")
            ttInfo.SetToolTip(btnBlagajna, "Dnevni blagajnički izvještaj")

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

End Class
