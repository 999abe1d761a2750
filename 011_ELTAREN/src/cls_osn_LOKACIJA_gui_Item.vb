' Holds one terasa button and a panel of stol buttons built from data rows, and passes their
' clicks on to the owner as events that carry each button's tag object. Stol_INSERT creates one
' button per row, puts it in both v_Button_ListOf_STOLOVI and v_Panel_STOLOVI, and wires click and
' drag handlers according to the two flags given to the constructor. Stol_DELETE and
' Destroy_Object remove that wiring again. Dragging runs from MouseDown, which records the button,
' through MouseMove, which moves it inside the panel and snaps it to a 5-pixel grid, to MouseUp or
' MouseLeave, which end it. Stol_GET_ALL reads the list back into a DataTable with current
' positions, and the terasa button's text shows the stol count after each insert or delete.
Imports Infragistics.Win.Misc
Public Class cls_osn_LOKACIJA_gui_Item

#Region "znacajke_ItemLokacije"
    ''' <summary>
    ''' Its Tag is read as a cls_osn_LOKACIJA_Btn_Tag_Lokacija by the click handler, but nothing in
    ''' this class assigns it, so the owner must set it before clicks are useful.
    ''' </summary>
    Public v_Button_TERASA As New UltraButton
    ''' <summary>
    ''' Becomes True on the first terasa click; nothing in this class sets it back to False.
    ''' </summary>
    Public v_Terasa_Selected As Boolean
    ''' <summary>
    ''' Copied into each new stol tag by Stol_INSERT and written as RES_RL_ID by Stol_GET_ALL, so it
    ''' must be set before stolovi are inserted.
    ''' </summary>
    Public v_Terasa_ID As Integer
    Public v_Terasa_NAME As String
    ''' <summary>
    ''' The list and the panel hold the same buttons; the list drives the count in the terasa text
    ''' and the export, while the panel is the parent whose size bounds dragging.
    ''' </summary>
    Public v_Button_ListOf_STOLOVI As New List(Of UltraButton)
    Public v_Panel_STOLOVI As New Panel()

    Public Event Event_Button_TERASA_Clicked(ByVal Terasa_TAG As cls_osn_LOKACIJA_Btn_Tag_Lokacija)
    Public Event Event_Button_STOL_Clicked(ByVal Stol_TAG As cls_osn_LOKACIJA_Btn_Tag_RESURS)

    ''' <summary>
    ''' Both flags are set once in the constructor and decide which handlers Stol_INSERT attaches
    ''' and Destroy_Object detaches, so the two always agree.
    ''' </summary>
    Private v_Event_Flag_STOL_CLICKED As Boolean
    Private v_Event_Flag_STOL_MOVING As Boolean

#End Region


    ''' <summary>
    ''' The button being dragged; it is set only between a MouseDown and the next MouseUp or
    ''' MouseLeave, and MouseMove does nothing while it is Nothing.
    ''' </summary>
    Private SelButton As UltraButton

    ''' <summary>
    ''' Scratch values for the drag calculation, overwritten on every mouse move.
    ''' </summary>
    Dim panel_point_start As System.Drawing.Point
    Dim mouseScreenPT As System.Drawing.Point
    Dim MoveShapeDimension As Integer
    Dim cursor_panel_pos_x As Integer
    Dim cursor_panel_pos_y As Integer
    Dim Button_New_pos_x As Integer
    Dim Button_New_pos_y As Integer
    ''' <summary>
    ''' Grid step in pixels for snapping; it is used as a divisor, and a zero would make every snap
    ''' throw and fall back to 0.
    ''' </summary>
    Dim Button_Position_Offset As Integer = 5

    ''' <summary>
    ''' Only styles the terasa button and wires its click; stol buttons come later through
    ''' Stol_INSERT.
    ''' </summary>
    Public Sub New(ByVal in_Stol_Click_Event_Fired As Boolean, ByVal in_Stol_Moving_Event_Fired As Boolean)
        Try
            v_Event_Flag_STOL_CLICKED = in_Stol_Click_Event_Fired
            v_Event_Flag_STOL_MOVING = in_Stol_Moving_Event_Fired

            v_Terasa_Selected = False
            v_Button_TERASA.AcceptsFocus = False
            v_Button_TERASA.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
            v_Button_TERASA.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
            v_Button_TERASA.ButtonStyle = CType(11, Infragistics.Win.UIElementButtonStyle)
            v_Button_TERASA.UseHotTracking = Infragistics.Win.DefaultableBoolean.False
            v_Button_TERASA.Appearance.TextTrimming = CType(9, Infragistics.Win.TextTrimming)
            With v_Button_TERASA
                .Font = New Font("Tahoma", Config_Terasa_FONT_SIZE, FontStyle.Regular)
            End With

            AddHandler v_Button_TERASA.Click, AddressOf EventHandler_UltraButton_TERASA_Click

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' After this call v_Button_TERASA and v_Panel_STOLOVI are Nothing, so later calls that touch
    ''' them, such as Stol_INSERT or Terasa_Button_RedisplayText, throw and show the error box.
    ''' </summary>
    Public Sub Destroy_Object()
        Try
            RemoveHandler v_Button_TERASA.Click, AddressOf EventHandler_UltraButton_TERASA_Click
            v_Button_TERASA = Nothing

            For Each but As UltraButton In v_Button_ListOf_STOLOVI
                If v_Event_Flag_STOL_MOVING Then
                    RemoveHandler but.MouseMove, AddressOf EventHandler_UltraButton_STOLOVI_MouseMove
                    RemoveHandler but.MouseLeave, AddressOf EventHandler_UltraButton_STOLOVI_MouseLeave
                    RemoveHandler but.MouseUp, AddressOf EventHandler_UltraButton_STOLOVI_MouseUp
                    RemoveHandler but.MouseDown, AddressOf EventHandler_UltraButton_STOLOVI_MouseDown
                End If
                If v_Event_Flag_STOL_CLICKED Then
                    RemoveHandler but.Click, AddressOf EventHandler_UltraButton_STOLOVI_Click
                End If
                but = Nothing
            Next

            For Each currentControl As Control In v_Panel_STOLOVI.Controls
                currentControl = Nothing
            Next
            v_Panel_STOLOVI = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub EventHandler_UltraButton_TERASA_Click(sender As Object, e As EventArgs)
        Try
            v_Terasa_Selected = True
            ' Passing the tag rather than the button lets listeners identify the terasa without
            ' seeing the control.
            Dim BUT_tag As cls_osn_LOKACIJA_Btn_Tag_Lokacija = v_Button_TERASA.Tag
            RaiseEvent Event_Button_TERASA_Clicked(BUT_tag)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub EventHandler_UltraButton_STOLOVI_Click(sender As Object, e As EventArgs)
        Try
            Dim BUT_1 As UltraButton = CType(sender, UltraButton)
            ' The tag is taken from sender, so one handler serves every stol button.
            Dim BUT_tag As cls_osn_LOKACIJA_Btn_Tag_RESURS = BUT_1.Tag
            RaiseEvent Event_Button_STOL_Clicked(BUT_tag)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub EventHandler_UltraButton_STOLOVI_MouseDown(sender As Object, e As MouseEventArgs)
        Try
            Dim BUT As UltraButton = CType(sender, UltraButton)
            SelButton = BUT
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' MouseMove is raised on the button under the cursor, and MouseLeave clears SelButton, so a
    ''' drag continues only while the cursor stays over the button.
    ''' </summary>
    Private Sub EventHandler_UltraButton_STOLOVI_MouseMove(sender As Object, e As MouseEventArgs)
        Try
            If SelButton Is Nothing Then
                Exit Sub
            End If

            EventHandler_MouseMove_HANDLE_EVENT(CType(SelButton.Parent, Panel), SelButton)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub EventHandler_UltraButton_STOLOVI_MouseLeave(sender As Object, e As EventArgs)
        Try
            SelButton = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub EventHandler_UltraButton_STOLOVI_MouseUp(sender As Object, e As MouseEventArgs)
        Try
            SelButton = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Centres the button on the cursor, keeps it inside the panel, then snaps both coordinates
    ''' down to the grid before moving it.
    ''' </summary>
    Private Sub EventHandler_MouseMove_HANDLE_EVENT(ByRef Current_Panel As Panel, ByRef Current_Button As UltraButton)
        Try
            mouseScreenPT = System.Windows.Forms.Cursor.Position
            ' The cursor is converted to coordinates relative to v_Panel_STOLOVI's top-left
            ' corner, while the bounds use Current_Panel; these are the same panel for buttons
            ' added by Stol_INSERT.
            panel_point_start = v_Panel_STOLOVI.PointToScreen(New System.Drawing.Point(0, 0))
            cursor_panel_pos_x = mouseScreenPT.X - panel_point_start.X
            cursor_panel_pos_y = mouseScreenPT.Y - panel_point_start.Y

            ' AccessibleName holds the shape index as text (set in Stol_INSERT), so the drag size
            ' comes from the same library lookup that sized the button.
            MoveShapeDimension = varConfig_TABLES_Library.GetStolDimenzija_Empty_ByIndex(CInt(Current_Button.AccessibleName))

            ' The button is Dimension wide and Dimension/2 tall, so subtracting half and a quarter
            ' puts the cursor at its centre; with Dimension 80 and the cursor at (203, 58) this
            ' gives (163, 38).
            Button_New_pos_x = CInt(cursor_panel_pos_x - (MoveShapeDimension / 2))
            Button_New_pos_y = CInt(cursor_panel_pos_y - (MoveShapeDimension / 4))


            If Button_New_pos_x < 0 Then
                Button_New_pos_x = 0
            ElseIf Button_New_pos_x > (Current_Panel.Width - MoveShapeDimension) Then
                Button_New_pos_x = Current_Panel.Width - MoveShapeDimension
            End If

            If Button_New_pos_y < 0 Then
                Button_New_pos_y = 0
            ElseIf Button_New_pos_y > CInt(Current_Panel.Height - (MoveShapeDimension / 2)) Then
                ' The check and the clamp both use half the dimension because the
                ' button is only half the dimension tall. So y never ends beyond Height minus
                ' dimension/2, which keeps the bottom edge inside the panel.
                Button_New_pos_y = CInt(Current_Panel.Height - (MoveShapeDimension / 2))
            End If

            ' Snapping happens after clamping, so a clamped value can still move down a few
            ' pixels; (163, 38) from the example above becomes (160, 35).
            Button_New_pos_x = Get_ClosestValidPosition(Button_New_pos_x, Button_Position_Offset)
            Button_New_pos_y = Get_ClosestValidPosition(Button_New_pos_y, Button_Position_Offset)

            Current_Button.Location = New System.Drawing.Point(Button_New_pos_x, Button_New_pos_y)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Subtracts the remainder of inNr divided by iDljeljitelj, rounding toward zero to a multiple
    ''' of the divisor: 37 with 5 leaves 2, giving 35; -7 leaves -2, giving -5.
    ''' </summary>
    Private Function Get_ClosestValidPosition(ByVal inNr As Integer, ByVal iDljeljitelj As Integer) As Integer
        Try
            Dim ostatak As Integer
            Math.DivRem(inNr, iDljeljitelj, ostatak)
            inNr -= ostatak
            Return inNr
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return 0
        End Try
    End Function

#Region "STOLOVI_INSERT_DELETE"
    ''' <summary>
    ''' Builds one stol button from a row with RES_ID, RES_NAZIV, RES_OPIS, RES_POS_X, RES_POS_Y and
    ''' RES_TIP_ID, and stores the converted values in a tag object that click events and
    ''' Stol_GET_ALL read later.
    ''' </summary>
    Public Sub Stol_INSERT(ByVal inRow As DataRow)
        Try
            Dim New_Button_STOL As New UltraButton
            Dim New_BUTTON_STOL_TAG As New cls_osn_LOKACIJA_Btn_Tag_RESURS
            New_BUTTON_STOL_TAG.v_StolID = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("RES_ID"))
            New_BUTTON_STOL_TAG.v_StolName = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Item("RES_NAZIV"))
            New_BUTTON_STOL_TAG.v_StolDescription = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Item("RES_OPIS"))
            New_BUTTON_STOL_TAG.v_posX = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("RES_POS_X"))
            New_BUTTON_STOL_TAG.v_posY = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("RES_POS_Y"))
            New_BUTTON_STOL_TAG.v_StolShape = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("RES_TIP_ID"))
            New_BUTTON_STOL_TAG.v_TerasaID = v_Terasa_ID

            ' RES_TIP_ID picks size, padding, images and font from the library; a size of 80 gives
            ' an 80 by 40 button, and the font also depends on the description's length.
            Dim ButtonSize As Integer = varConfig_TABLES_Library.GetStolDimenzija_Empty_ByIndex(New_BUTTON_STOL_TAG.v_StolShape)
            Dim Buttonsize_40_pct As Integer = CInt(ButtonSize / 2)
            Dim newNewUpDownSize As New Size(ButtonSize, Buttonsize_40_pct)
            Dim ButtonPaddingPixels As Integer = varConfig_TABLES_Library.GetPaddingSize_ByStolIndex(New_BUTTON_STOL_TAG.v_StolShape)
            Dim PaddingSize As New Size(ButtonPaddingPixels, ButtonPaddingPixels)
            Dim FontSize As Integer = varConfig_TABLES_Library.GetFontSize_ByStolIndex(New_BUTTON_STOL_TAG.v_StolDescription.Length, New_BUTTON_STOL_TAG.v_StolShape)

            New_Button_STOL.Name = "MyButton_" & New_BUTTON_STOL_TAG.v_StolName.ToString
            New_Button_STOL.AcceptsFocus = False
            New_Button_STOL.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
            New_Button_STOL.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
            New_Button_STOL.ButtonStyle = CType(9, Infragistics.Win.UIElementButtonStyle)
            New_Button_STOL.UseHotTracking = Infragistics.Win.DefaultableBoolean.False
            New_Button_STOL.ImageSize = newNewUpDownSize
            New_Button_STOL.Height = CInt(ButtonSize / 2)
            New_Button_STOL.Width = ButtonSize
            New_Button_STOL.Cursor = Cursors.Hand
            New_Button_STOL.Padding = PaddingSize
            New_Button_STOL.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
            New_Button_STOL.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
            New_Button_STOL.Appearance.ImageHAlign = Infragistics.Win.HAlign.Center
            New_Button_STOL.Appearance.ImageVAlign = Infragistics.Win.VAlign.Middle
            New_Button_STOL.Appearance.Image = varConfig_TABLES_Library.GetStolImage_Empty_ByIndex(New_BUTTON_STOL_TAG.v_StolShape)
            New_Button_STOL.Appearance.ForeColor = var_Color_Button_STOL_ForeColor
            New_Button_STOL.Appearance.BackColor = Color.Transparent
            New_Button_STOL.Appearance.FontData.SizeInPoints = FontSize
            New_Button_STOL.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            New_Button_STOL.PressedAppearance.Image = varConfig_TABLES_Library.GetStolImage_Empty_PRESS_ByIndex(New_BUTTON_STOL_TAG.v_StolShape)
            New_Button_STOL.PressedAppearance.ForeColor = var_Color_Button_STOL_ForeColor_Pressed


            ' The stored position is used as it is, without grid snapping; only dragged buttons
            ' land on the grid.
            New_Button_STOL.Location = New System.Drawing.Point(New_BUTTON_STOL_TAG.v_posX, New_BUTTON_STOL_TAG.v_posY)
            New_Button_STOL.Tag = New_BUTTON_STOL_TAG
            ' Keeps the shape index on the control so the drag handler can look up the dimension
            ' without reading the tag.
            New_Button_STOL.AccessibleName = New_BUTTON_STOL_TAG.v_StolShape
            New_Button_STOL.AccessibleDescription = New_BUTTON_STOL_TAG.v_StolDescription
            New_Button_STOL.Text = New_BUTTON_STOL_TAG.v_StolDescription
            If v_Event_Flag_STOL_MOVING Then
                AddHandler New_Button_STOL.MouseMove, AddressOf EventHandler_UltraButton_STOLOVI_MouseMove
                AddHandler New_Button_STOL.MouseLeave, AddressOf EventHandler_UltraButton_STOLOVI_MouseLeave
                AddHandler New_Button_STOL.MouseUp, AddressOf EventHandler_UltraButton_STOLOVI_MouseUp
                AddHandler New_Button_STOL.MouseDown, AddressOf EventHandler_UltraButton_STOLOVI_MouseDown
            End If
            If v_Event_Flag_STOL_CLICKED Then
                AddHandler New_Button_STOL.Click, AddressOf EventHandler_UltraButton_STOLOVI_Click
            End If
            ' The button goes into both collections, and the terasa text is refreshed so its count
            ' includes the new stol.
            v_Button_ListOf_STOLOVI.Add(New_Button_STOL)
            v_Panel_STOLOVI.Controls.Add(New_Button_STOL)
            Terasa_Button_RedisplayText()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the first stol whose tag has the given RES_ID, first from the panel and then from
    ''' the list, detaching every handler whether or not it was attached, and then refreshes the
    ''' count.
    ''' </summary>
    Public Sub Stol_DELETE(ByVal in_stol_ID As Integer)
        Try
            'delete sa control liste i objekta
            For Each currentControl As Control In v_Panel_STOLOVI.Controls
                ' Every control in the panel is treated as a stol button with a
                ' cls_osn_LOKACIJA_Btn_Tag_RESURS tag.
                Dim BUT As UltraButton = CType(currentControl, UltraButton)
                Dim BUT_tag As cls_osn_LOKACIJA_Btn_Tag_RESURS = BUT.Tag
                If BUT_tag.v_StolID = in_stol_ID Then
                    v_Panel_STOLOVI.Controls.Remove(BUT)
                    RemoveHandler BUT.MouseMove, AddressOf EventHandler_UltraButton_STOLOVI_MouseMove
                    RemoveHandler BUT.MouseLeave, AddressOf EventHandler_UltraButton_STOLOVI_MouseLeave
                    RemoveHandler BUT.MouseUp, AddressOf EventHandler_UltraButton_STOLOVI_MouseUp
                    RemoveHandler BUT.MouseDown, AddressOf EventHandler_UltraButton_STOLOVI_MouseDown
                    RemoveHandler BUT.Click, AddressOf EventHandler_UltraButton_STOLOVI_Click
                    BUT = Nothing

                    ' Leaving right after Remove keeps the For Each from going on over a
                    ' collection it has just changed; with duplicate IDs only the first match is
                    ' removed per call.
                    Exit For
                End If
            Next

            Dim i As Integer
            For i = 0 To v_Button_ListOf_STOLOVI.Count - 1 Step 1
                Dim BUT_tag As cls_osn_LOKACIJA_Btn_Tag_RESURS = v_Button_ListOf_STOLOVI(i).Tag
                If BUT_tag.v_StolID = in_stol_ID Then
                    RemoveHandler v_Button_ListOf_STOLOVI(i).MouseMove, AddressOf EventHandler_UltraButton_STOLOVI_MouseMove
                    RemoveHandler v_Button_ListOf_STOLOVI(i).MouseLeave, AddressOf EventHandler_UltraButton_STOLOVI_MouseLeave
                    RemoveHandler v_Button_ListOf_STOLOVI(i).MouseUp, AddressOf EventHandler_UltraButton_STOLOVI_MouseUp
                    RemoveHandler v_Button_ListOf_STOLOVI(i).MouseDown, AddressOf EventHandler_UltraButton_STOLOVI_MouseDown
                    RemoveHandler v_Button_ListOf_STOLOVI(i).Click, AddressOf EventHandler_UltraButton_STOLOVI_Click
                    v_Button_ListOf_STOLOVI(i) = Nothing
                    ' The loop ends straight after RemoveAt, so the shifted indexes of later items
                    ' are never used.
                    v_Button_ListOf_STOLOVI.RemoveAt(i)
                    Exit For
                End If
            Next i
            Terasa_Button_RedisplayText()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns one row per button in list order, starting from the empty STOLOVI table; with no
    ''' buttons the table is empty.
    ''' </summary>
    Public Function Stol_GET_ALL() As DataTable
        Dim returnTable As DataTable = mod_datatables_empty_Get_STOLOVI()
        Dim newRow As DataRow
        Dim BUT_tag As cls_osn_LOKACIJA_Btn_Tag_RESURS
        Try
            For Each BUT As UltraButton In v_Button_ListOf_STOLOVI
                BUT_tag = BUT.Tag
                newRow = returnTable.NewRow
                newRow.Item("RES_ID") = mod_convert_data_DB_To_APP_Get_INTEGER(BUT_tag.v_StolID)
                newRow.Item("RES_NAZIV") = mod_convert_data_DB_To_APP_Get_TEXT(BUT_tag.v_StolName)
                newRow.Item("RES_OPIS") = mod_convert_data_DB_To_APP_Get_TEXT(BUT_tag.v_StolDescription)
                ' Positions come from the live control, so drags made by the user are included
                ' rather than the values first loaded.
                newRow.Item("RES_POS_X") = BUT.Location.X
                newRow.Item("RES_POS_Y") = BUT.Location.Y
                newRow.Item("RES_RL_ID") = v_Terasa_ID
                newRow.Item("RES_TIP_ID") = mod_convert_data_DB_To_APP_Get_INTEGER(BUT_tag.v_StolShape)
                returnTable.Rows.Add(newRow)
            Next

            Return returnTable
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' On an error the table is returned with the rows added so far.
            Return returnTable
        End Try
    End Function

    ''' <summary>
    ''' With v_Terasa_NAME "North" and three stol buttons the text becomes "North (3)".
    ''' </summary>
    Public Sub Terasa_Button_RedisplayText()
        Try
            v_Button_TERASA.Text = v_Terasa_NAME & " (" & v_Button_ListOf_STOLOVI.Count & ")"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

End Class
