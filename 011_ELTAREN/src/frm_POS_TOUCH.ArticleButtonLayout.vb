' Builds and lays out the touch-screen article area of the point-of-sale form and sizes its fixed
' toolbars. The category tab width is set so the tabs fill two rows. One button per article row of
' a DataView is created and the article ID is kept in its Tag, so a tap can add that article
' through AddArticle. Buttons are created once and positioned later by the resize routine. Both
' routines use the same count bands: one table gives the grid size for a given number of buttons
' and the other gives font and icon sizes. Every handler catches its own exceptions and reports
' them through SHOW_EXCEPTION_MESSAGE, so a layout failure never leaves the handler.
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports Infragistics.Win

Partial Public Class frm_POS_TOUCH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the tab width so that half of V_BrojTouchScreenGrupa tabs fill the control's width,
    ''' which splits the tabs across two rows.
    ''' </summary>
    Private Sub UltraTabControl_Artikli_Resize(sender As Object, e As EventArgs) Handles UltraTabControl_Artikli.Resize
        Try
            Dim panel_width As Integer = UltraTabControl_Artikli.Width

            ' With no groups there is nothing to size, and this check also keeps the division
            ' below from dividing by zero.
            If V_BrojTouchScreenGrupa = 0 Then Exit Sub

            Dim ostatak As Integer = V_BrojTouchScreenGrupa Mod 2
            ' The increment is written back to V_BrojTouchScreenGrupa itself, so the count stays
            ' even after this call and later resizes do not bump it again.
            If ostatak <> 0 Then V_BrojTouchScreenGrupa += 1 'prebaci na parni broj

            ' "/" is floating division and the result is rounded into an Integer; for example a
            ' width of 800 with 6 groups gives 1600 / 6 - 5 = 261.67, stored as 262, so three tabs
            ' fit on each of the two rows.
            UltraTabControl_Artikli.MinTabWidth = ((2 * panel_width) / V_BrojTouchScreenGrupa) - 5
            ' Min and max are set equal so every tab has exactly the computed width whatever its
            ' caption length.
            UltraTabControl_Artikli.MaxTabWidth = UltraTabControl_Artikli.MinTabWidth

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Creates one button per DataView row and replaces the caller's array through ByRef with the
    ''' new buttons; it sets colours, fonts and the click handler but no size or position, which
    ''' ArtTab_API_RedisplayButtonsBasedOnResize assigns from the same array.
    ''' </summary>
    Private Sub ArtTab_API_InsertButtonsIntoPanel(ByRef in_Panel As Panel, ByRef in_ButtonArray() As Infragistics.Win.Misc.UltraButton, ByVal in_ArticleDV As System.Data.DataView)
        Try
            Dim cntr As Integer

            Dim ArticleDV As DataView = in_ArticleDV
            'ova procedura se okida samo na početku. Na sljedećim poziviima se samo mijesta veličina postojećih kontrola
            Dim array_length As Integer = ArticleDV.Count

            'dobij broj vidljivih buttona
            Dim vis_cntr As Integer = 0
            ' getNumeric is reset to 0 on each pass and then raised to 1, so every row counts once
            ' and vis_cntr ends equal to the row count.
            Dim getNumeric As Integer = 0
            For i As Integer = 0 To array_length - 1
                getNumeric = 0
                If getNumeric = -1 Or getNumeric = 0 Then getNumeric = 1
                vis_cntr += getNumeric
            Next

            ' An empty DataView gives ReDim(-1), a zero-length array, so the loop below does not
            ' run and the panel stays unchanged.
            ReDim in_ButtonArray(array_length - 1)
            Dim touch_button As Infragistics.Win.Misc.UltraButton
            Dim RowAddCounter As Integer = -1
            Dim RowAddIndex As Integer = 1
            Dim ArtikalNaziv As String = ""
            Dim buttonColor As Boolean = False
            Dim ArtikalID As Integer
            Dim intColor As Integer

            Dim button_info As cls_TouchButtonInfo

            For i As Integer = 0 To array_length - 1
                buttonColor = False

                'collection inititation
                touch_button = New Infragistics.Win.Misc.UltraButton
                ' Each button is held both in the returned array and in the panel's Controls; the
                ' redisplay routine lays them out from the array.
                in_ButtonArray(i) = touch_button
                in_Panel.Controls.Add(touch_button)

                'button data
                ArtikalID = GetValue(ArticleDV(i).Row, "AGTA_ARTIKAL_ID")
                ArtikalNaziv = GetValue(ArticleDV(i).Row, "ART_NAZIV") 'Observe the Length of the Name!!!!!!!!!!!!!!!!!

                ' RowAddIndex is never changed in this loop, so every button stores 1 here; the
                ' redisplay routine reads this value back through DB_Database_To_App_GetNumeric.
                touch_button.AccessibleDescription = RowAddIndex
                ' btn_Article_Click reads this Tag back as the article ID, so the Tag must hold a
                ' value convertible to Integer.
                touch_button.Tag = ArtikalID 'spasi šifru artikla u tag!!!!
                touch_button.Text = ArtikalNaziv
                touch_button.AcceptsFocus = False 'ne slaže se sa slikom
                touch_button.UseOsThemes = DefaultableBoolean.False
                touch_button.Appearance.ForeColor = Color.Black

                ' A non-zero intColor is taken as a packed ARGB value, and zero falls back to the
                ' panel background colour.
                If intColor <> 0 Then
                    touch_button.Appearance.BackColor = Color.FromArgb(intColor)
                Else
                    touch_button.Appearance.BackColor = Var_Color_PanelBackground
                End If

                ' The idle look is a vertical gradient from BackColor to white; when pressed the
                ' text turns white over a gradient from the form background to the panel
                ' background.
                touch_button.Appearance.BackColor2 = Color.White
                touch_button.PressedAppearance.ForeColor = Color.White
                touch_button.PressedAppearance.BackColor = Var_Color_FormBackground
                touch_button.PressedAppearance.BackColor2 = Var_Color_PanelBackground

                touch_button.Appearance.BackGradientStyle = GradientStyle.Vertical
                touch_button.PressedAppearance.BackGradientStyle = GradientStyle.Vertical

                '****************************
                'appearance settings
                buttonColor = False
                ' buttonColor is False at this point, so the no-icon table is used, and it is
                ' keyed by the total button count rather than by this button's position.
                button_info = GetArticleButtonDisplayInfo(vis_cntr, buttonColor, RowAddIndex)
                touch_button.Appearance.FontData.SizeInPoints = button_info.FontSize

                If button_info.FontBoolean = True Then
                    touch_button.Appearance.FontData.Bold = DefaultableBoolean.True
                Else
                    touch_button.Appearance.FontData.Bold = DefaultableBoolean.False
                End If

                ' The icon box is square, IconSize pixels on each side, taken from the same count
                ' band as the font.
                touch_button.ImageSize = New Size(button_info.IconSize, button_info.IconSize)

                ' The handler is attached once per new button, so each new button gets one Click
                ' handler.
                AddHandler touch_button.Click, AddressOf btn_Article_Click
            Next i

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Places every button in a grid sized from the button count and the panel's current size,
    ''' filling the grid left to right and top to bottom with a gap of V_razmakMedjuBotunima around
    ''' every cell.
    ''' </summary>
    Private Sub ArtTab_API_RedisplayButtonsBasedOnResize(ByRef in_ButtonArray() As Infragistics.Win.Misc.UltraButton, ByRef in_Panel As Panel)
        Try
            ' A Nothing or empty array means no buttons have been created yet, so there is nothing
            ' to place.
            If in_ButtonArray Is Nothing Then Exit Sub

            Dim array_length As Integer = in_ButtonArray.Length
            If array_length = 0 Then Exit Sub
            Dim cntr As Integer

            'dobij broj vidljivih buttona
            Dim vis_cntr As Integer = 0
            Dim getNumeric As Integer = 0

            For i As Integer = 0 To array_length - 1
                getNumeric = DB_Database_To_App_GetNumeric(in_ButtonArray(i).AccessibleDescription)
                If getNumeric = -1 Or getNumeric = 0 Then getNumeric = 1
                vis_cntr += getNumeric
            Next
            ' The grid is sized from the array length, so the sum built in the loop above is
            ' replaced by the button count.
            vis_cntr = array_length

            'podešavanja dimenzija potrebnih za grafički prikaz
            Dim attributes As cls_Article_PanelMatrix = GetArticlePanel_MatrixInfo(vis_cntr)
            Dim p_width As Integer = in_Panel.Width
            Dim p_height As Integer = in_Panel.Height
            ' The columns share the width left after subtracting one gap more than the column
            ' count; for example, 10 buttons give a 4×3 grid, and a panel 800 wide with a gap of 5
            ' gives (800 - 25) / 4 = 193.75, rounded to 194.
            Dim general_width As Integer = (p_width - (attributes.Panel_max_HORIZONTAL_nr + 1) * V_razmakMedjuBotunima) / attributes.Panel_max_HORIZONTAL_nr
            ' The row height follows the same rule; a panel 300 high with 3 rows and a gap of 5
            ' gives (300 - 20) / 3 = 93.33, rounded to 93.
            Dim general_height As Integer = (p_height - (attributes.Panel_max_VERTICAL_nr + 1) * V_razmakMedjuBotunima) / attributes.Panel_max_VERTICAL_nr
            Dim left_btn As Integer = V_razmakMedjuBotunima
            Dim top_btn As Integer = V_razmakMedjuBotunima
            Dim RowAddIndex As Integer = 1
            Dim o_x As Integer = 1
            Dim o_y As Integer = 1

            For i As Integer = 0 To array_length - 1
                Dim touch_button As Infragistics.Win.Misc.UltraButton = in_ButtonArray(i)
                ' Each button takes a single cell, so o_x stays 1 for every button.
                getNumeric = 1

                ' At the last column RowAddIndex equals the column count, so o_x = 1 + H - H = 1,
                ' and the last button in a row still spans one cell.
                If RowAddIndex + getNumeric > attributes.Panel_max_HORIZONTAL_nr Then
                    o_x = 1 + attributes.Panel_max_HORIZONTAL_nr - RowAddIndex
                Else
                    o_x = getNumeric
                End If
                ' A button spanning o_x cells also takes the o_x - 1 gaps between them, so wider
                ' buttons line up with the cells below.
                touch_button.Size = New Size(o_x * general_width + (o_x - 1) * V_razmakMedjuBotunima, general_height)
                touch_button.Location = New Point(left_btn, top_btn)

                ' With 4 columns RowAddIndex moves through 1, 2, 3, and on the fourth button 4 + 1
                ' > 4, so the next button starts a new row at the left margin.
                If RowAddIndex + getNumeric > attributes.Panel_max_HORIZONTAL_nr Then
                    RowAddIndex = 1
                    o_y += 1
                    left_btn = V_razmakMedjuBotunima
                    ' Rows past the matrix's vertical count are still placed below, so they fall
                    ' outside the panel's height unless the count band allows enough rows.
                    top_btn += (general_height + V_razmakMedjuBotunima) 'visina jednog buttona + razmak
                Else
                    RowAddIndex += getNumeric
                    left_btn += o_x * general_width + o_x * V_razmakMedjuBotunima
                End If
            Next i

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Turns a tap on an article button into a call to AddArticle with the ID stored in the
    ''' button's Tag and the same fixed arguments every time, so each tap adds the article once
    ''' more.
    ''' </summary>
    Private Sub btn_Article_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim btn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            Dim ArtikalID As Integer = btn.Tag
            AddArticle(ArtikalID, 1.0, True, -1.0)
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Picks font size, bold and icon size from the same count bands as GetArticlePanel_MatrixInfo,
    ''' and adds the configured FIN_TOUCH_FONT_OFFSET to every font size; counts of 61 or more match
    ''' no band and the returned object keeps its default values.
    ''' </summary>
    Function GetArticleButtonDisplayInfo(ByVal total_cntr As Integer, ByVal IconisAdded As Boolean, ByVal button_size_index As Integer) As cls_TouchButtonInfo
        Try
            Dim f As New cls_TouchButtonInfo

            If IconisAdded = False Then
                ' if icon is not added, we leave bigger button but with less icon-*********
                'Font Size
                'Font Bold option
                'Icon Size
                f.IconSize = 32
                ' Without an icon the font is always bold and the icon box stays 32; for example,
                ' 10 buttons fall in the below-13 band and get 17 plus the offset.
                If total_cntr < 9 Then
                    f.FontSize = 20 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = True
                ElseIf total_cntr < 13 Then
                    f.FontSize = 17 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = True
                ElseIf total_cntr < 16 Then
                    f.FontSize = 16 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = True
                ElseIf total_cntr < 19 Then
                    f.FontSize = 14 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = True
                ElseIf total_cntr < 22 Then
                    f.FontSize = 13 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = True
                ElseIf total_cntr < 25 Then
                    f.FontSize = 13 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = True
                ElseIf total_cntr < 28 Then
                    f.FontSize = 11 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = True
                ElseIf total_cntr < 31 Then
                    f.FontSize = 10 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = True
                ElseIf total_cntr < 33 Then
                    f.FontSize = 10 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = True
                ElseIf total_cntr < 37 Then
                    f.FontSize = 9 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = True
                ElseIf total_cntr < 41 Then
                    f.FontSize = 9 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = True
                ElseIf total_cntr < 45 Then
                    f.FontSize = 9 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = True
                ElseIf total_cntr < 49 Then
                    f.FontSize = 9 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = True
                ElseIf total_cntr < 51 Then
                    f.FontSize = 9 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = True
                ElseIf total_cntr < 56 Then
                    f.FontSize = 8 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = True
                ElseIf total_cntr < 61 Then
                    f.FontSize = 8 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = True
                End If
            Else

                'Font Size
                'Font Bold option
                'Icon Size
                If total_cntr < 9 Then
                    ' With an icon the font is smaller than in the no-icon table for the same
                    ' band, and the icon shrinks from 48 down to 18 as the count grows.
                    f.FontSize = 18 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = False
                    f.IconSize = 48
                ElseIf total_cntr < 13 Then
                    f.FontSize = 16 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = False
                    f.IconSize = 48
                ElseIf total_cntr < 16 Then
                    f.FontSize = 14 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = False
                    f.IconSize = 48
                ElseIf total_cntr < 19 Then
                    f.FontSize = 13 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = False
                    f.IconSize = 48
                ElseIf total_cntr < 22 Then
                    f.FontSize = 13 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = False
                    f.IconSize = 48
                ElseIf total_cntr < 25 Then
                    f.FontSize = 12 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = False
                    f.IconSize = 36
                ElseIf total_cntr < 28 Then
                    f.FontSize = 10 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = True
                    f.IconSize = 36
                ElseIf total_cntr < 31 Then
                    f.FontSize = 10 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = False
                    f.IconSize = 28
                ElseIf total_cntr < 33 Then
                    f.FontSize = 9 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = True
                    f.IconSize = 28
                ElseIf total_cntr < 37 Then
                    f.FontSize = 9 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = True
                    f.IconSize = 28
                ElseIf total_cntr < 41 Then
                    f.FontSize = 9 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = False
                    f.IconSize = 28
                ElseIf total_cntr < 45 Then
                    f.FontSize = 9 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = False
                    f.IconSize = 24
                ElseIf total_cntr < 49 Then
                    f.FontSize = 8 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = False
                    f.IconSize = 24
                ElseIf total_cntr < 51 Then
                    f.FontSize = 8 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = False
                    f.IconSize = 24
                ElseIf total_cntr < 56 Then
                    f.FontSize = 8 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = False
                    f.IconSize = 20
                ElseIf total_cntr < 61 Then
                    f.FontSize = 8 + G_Postavke_LOCAL.FIN_TOUCH_FONT_OFFSET
                    f.FontBoolean = False
                    f.IconSize = 18
                End If
            End If

            Return f
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            ' Callers receive Nothing after an exception, so reading FontSize from the result
            ' would raise a new exception in the caller's own Try block.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Maps a button count to a column-by-row grid, with each band's cell count equal to the
    ''' largest count it accepts; for example, 9 to 12 buttons get 4×3 = 12 and 49 to 50 get 10×5 =
    ''' 50, so every button in range has a cell.
    ''' </summary>
    Function GetArticlePanel_MatrixInfo(ByVal total_cntr As Integer) As cls_Article_PanelMatrix
        Try
            Dim f As New cls_Article_PanelMatrix

            ' A count of zero or less also lands here and gets the 4×2 grid.
            If total_cntr < 9 Then
                f.Panel_max_HORIZONTAL_nr = 4
                f.Panel_max_VERTICAL_nr = 2
            ElseIf total_cntr < 13 Then
                f.Panel_max_HORIZONTAL_nr = 4
                f.Panel_max_VERTICAL_nr = 3
            ElseIf total_cntr < 16 Then
                f.Panel_max_HORIZONTAL_nr = 5
                f.Panel_max_VERTICAL_nr = 3
            ElseIf total_cntr < 19 Then
                f.Panel_max_HORIZONTAL_nr = 6
                f.Panel_max_VERTICAL_nr = 3
            ElseIf total_cntr < 22 Then
                f.Panel_max_HORIZONTAL_nr = 7
                f.Panel_max_VERTICAL_nr = 3
            ElseIf total_cntr < 25 Then
                f.Panel_max_HORIZONTAL_nr = 8
                f.Panel_max_VERTICAL_nr = 3
            ElseIf total_cntr < 28 Then
                f.Panel_max_HORIZONTAL_nr = 9
                f.Panel_max_VERTICAL_nr = 3
            ElseIf total_cntr < 31 Then
                f.Panel_max_HORIZONTAL_nr = 10
                f.Panel_max_VERTICAL_nr = 3
            ElseIf total_cntr < 33 Then
                f.Panel_max_HORIZONTAL_nr = 8
                f.Panel_max_VERTICAL_nr = 4
            ElseIf total_cntr < 37 Then
                f.Panel_max_HORIZONTAL_nr = 9
                f.Panel_max_VERTICAL_nr = 4
            ElseIf total_cntr < 41 Then
                f.Panel_max_HORIZONTAL_nr = 10
                f.Panel_max_VERTICAL_nr = 4
            ElseIf total_cntr < 45 Then
                f.Panel_max_HORIZONTAL_nr = 11
                f.Panel_max_VERTICAL_nr = 4
            ElseIf total_cntr < 49 Then
                f.Panel_max_HORIZONTAL_nr = 12
                f.Panel_max_VERTICAL_nr = 4
            ElseIf total_cntr < 51 Then
                f.Panel_max_HORIZONTAL_nr = 10
                f.Panel_max_VERTICAL_nr = 5
            ElseIf total_cntr < 56 Then
                f.Panel_max_HORIZONTAL_nr = 11
                f.Panel_max_VERTICAL_nr = 5
            ElseIf total_cntr < 61 Then
                f.Panel_max_HORIZONTAL_nr = 12
                f.Panel_max_VERTICAL_nr = 5
            End If
            Return f
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Shares the horizontal toolbar's width among eight fixed buttons with a margin of 5 between
    ''' them; the height is read but not used for sizing.
    ''' </summary>
    Public Sub panel_list_horizontal_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles panel_list_horizontal.Resize
        Try
            Dim btn_cntr As Integer = 8
            Dim V_marginaIzmeduButona As Integer = 5

            Dim HOR_panel_width As Integer = panel_list_horizontal.Width
            Dim HOR_panel_height As Integer = panel_list_horizontal.Height

            ' Width minus the seven gaps, divided by eight; for example, 835 gives (835 - 35) / 8
            ' = 100.
            Dim A As Integer = ((HOR_panel_width - (btn_cntr - 1) * V_marginaIzmeduButona) / btn_cntr)

            btn_H1_Artikli.Width = A
            btn_H2_DeleteAll.Width = A
            btn_H3_R1.Width = A
            btn_H4_Kontakt.Width = A
            btn_H5_NP.Width = A
            btn_H6_Napomena.Width = A
            btnNapojnice.Width = A
            btn_H8_Membership.Width = A

            btn_H1_Artikli.Location = New Point(0, 0)
            ' Each button starts k widths plus k margins from the left, so with A = 100 the second
            ' starts at 105 and the seventh at 630.
            btn_H2_DeleteAll.Location = New Point(A + V_marginaIzmeduButona, btn_H1_Artikli.Location.Y)
            btn_H3_R1.Location = New Point(2 * A + 2 * V_marginaIzmeduButona, btn_H2_DeleteAll.Location.Y)
            btn_H4_Kontakt.Location = New Point(3 * A + 3 * V_marginaIzmeduButona, btn_H3_R1.Location.Y)
            btn_H5_NP.Location = New Point(4 * A + 4 * V_marginaIzmeduButona, btn_H4_Kontakt.Location.Y)
            btn_H6_Napomena.Location = New Point(5 * A + 5 * V_marginaIzmeduButona, btn_H5_NP.Location.Y)
            btnNapojnice.Location = New Point(6 * A + 6 * V_marginaIzmeduButona, btn_H6_Napomena.Location.Y)
            ' The last button is pinned to the right edge instead of continuing the sequence, so
            ' rounding of A can make its gap differ slightly; 840 gives A = 101, so the sequence
            ' would put it at 742 but it sits at 739.
            btn_H8_Membership.Location = New Point(HOR_panel_width - A, btnNapojnice.Location.Y)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Shares the vertical panel's height among five buttons with a margin of 5, keeping each
    ''' button's X position unchanged.
    ''' </summary>
    Private Sub panel_list_vertical_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles panel_list_vertical.Resize
        Try
            Dim btn_cntr As Integer = 5
            Dim V_margina_IzmeduButona As Integer = 5

            Dim ver_panel_height As Integer = panel_list_vertical.Height
            ' Height minus the four gaps, divided by five; for example, 520 gives (520 - 20) / 5 =
            ' 100.
            Dim A As Integer = (ver_panel_height - (btn_cntr - 1) * V_margina_IzmeduButona) / btn_cntr
            btn_list_vertical_1.Height = A
            btn_list_vertical_2.Height = A
            btn_list_vertical_3.Height = A
            btn_list_vertical_4.Height = A
            btn_list_vertical_5.Height = A

            btn_list_vertical_1.Location = New Point(btn_list_vertical_1.Location.X, 0)
            btn_list_vertical_2.Location = New Point(btn_list_vertical_2.Location.X, A + V_margina_IzmeduButona)
            btn_list_vertical_3.Location = New Point(btn_list_vertical_3.Location.X, 2 * A + 2 * V_margina_IzmeduButona)
            btn_list_vertical_4.Location = New Point(btn_list_vertical_4.Location.X, 3 * A + 3 * V_margina_IzmeduButona)
            ' The fifth button is pinned to the bottom edge, so any rounding error shows up only
            ' in the gap above it.
            btn_list_vertical_5.Location = New Point(btn_list_vertical_5.Location.X, ver_panel_height - A)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Sub SetPostavke()
        Try


        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Assigns fixed tooltip text to four toolbar buttons through ttInfo; calling it again replaces
    ''' the same texts.
    ''' </summary>
    Public Sub LoadStaticStrings()
        Try
            ttInfo.SetToolTip(btnDiscount, "Popust na sve stavke računa")
            ttInfo.SetToolTip(btnBillList, "Pregled zadnjeg računa")
            ttInfo.SetToolTip(btnGridSettings, "Postavke vidljivosti kolona")
            ttInfo.SetToolTip(btnBlagajna, "Dnevni blagajnički izvještaj")

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
