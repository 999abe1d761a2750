' Shared styling helpers that give labels, text, numeric, combo and calendar editors, buttons,
' check boxes and grids one look, built from module-level colors and fonts and the GRID_FONT_SIZE
' value of G_Postavke_LOCAL. The editor setters switch between editable and read-only by changing
' ReadOnly or TabStop and the background color. When G_Postavke_LOCAL.T_O_U_C_H__M_O_D_E is set,
' they attach right-side editor buttons whose clicks go to EDITOR_BUTTON_TEXTBOX or
' SHOW_KEYBORD_NUMERIC, and those open modal keyboard forms and copy the result back on OK. Grids
' are set up in two steps: GridSettingsColors sets Hidden on every band-0 column, so it has to run
' before the per-column GridSettingsColumns calls, or it would undo their visibility.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinSchedule

''' <summary>
''' Because this is a Module, its members are shared and any form can call them without an instance.
''' It declares no fields of its own, so all state it reads lives in globals declared outside it.
''' </summary>
Public Module mod_GUI

#Region "SET_GUI"

    ''' <summary>
    ''' Tries bold sizes from 30 down to 7 and keeps the first one whose measured text fits the
    ''' label's display rectangle, less 3 pixels each way, with one extra "X" width of horizontal
    ''' slack. If none fits, size 7 is used. Example: a rectangle 200 wide leaves 197; if at size 14
    ''' the text measures 180 and "X" measures 12, then 180 &lt; 185 and 14 is chosen. The family
    ''' stays the same and the style always becomes bold.
    ''' </summary>
    Sub SET_GUI_LABEL_FONT_SIZE(ByRef inObject As Label)
        'ovo će automatski podesiti font label-a da stane u veličinu ako slučajno je predugačak string
        Try
            With inObject
                Dim cTitle = .Text
                Dim iMaxFontSize As Integer = 30
                ' Empty text skips the whole search, so the label keeps its current font.
                If cTitle.Length > 0 Then
                    Dim OptimumFontSize As Integer = 7
                    Dim DispRect_Width As Integer = .DisplayRectangle.Width - 3
                    Dim DispRect_Height As Integer = .DisplayRectangle.Height - 3
                    ' The Graphics comes from the label itself, so MeasureString uses the label's
                    ' own device settings. It is disposed after the loop.
                    Dim formGraphics As Graphics = .CreateGraphics()
                    Dim ExperimentalFontSize As Integer
                    Dim ExperimentalFont As Font
                    Dim ExperimentalSize As SizeF
                    Dim CharSize As SizeF

                    ' Because the count goes downward, the first size that fits is the largest one
                    ' that fits, and the loop can stop at once.
                    For ExperimentalFontSize = iMaxFontSize To 7 Step -1
                        ExperimentalFont = New Font(.Font.FontFamily, ExperimentalFontSize, FontStyle.Bold)
                        ExperimentalSize = formGraphics.MeasureString(.Text, ExperimentalFont)
                        CharSize = formGraphics.MeasureString("X", ExperimentalFont)
                        ' Each trial font is disposed right after it is measured; only the chosen
                        ' size is built again at the end.
                        ExperimentalFont.Dispose()
                        ' Both tests must pass. The width test keeps one "X" width in reserve, so
                        ' a string that only just fits the full width is rejected.
                        If ExperimentalSize.Height < DispRect_Height And ExperimentalSize.Width < DispRect_Width - CharSize.Width Then
                            OptimumFontSize = ExperimentalFontSize
                            Exit For
                        End If
                    Next
                    formGraphics.Dispose()
                    .Font = New Font(.Font.FontFamily, OptimumFontSize, FontStyle.Bold)
                End If
                .Text = cTitle
            End With
        Catch ex As Exception
            ' This is the only method in the module that shows an error to the user. The other
            ' methods with a Try swallow their exceptions, and the setters without a Try let them
            ' propagate.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' A button is added only when none with its key exists, and the handler is detached before
    ''' it is attached, so repeated enabled calls leave one of each.
    ''' </summary>
    Public Sub SET_GUI_TEXTBOX(ByRef inObj As UltraTextEditor, ByVal bEnabled As Boolean, Optional bShowcANCEL As Boolean = False, Optional bIsBold As Boolean = False)
        ' Any exception ends styling silently, so a failure part-way leaves the editor only partly
        ' configured.
        Try
            inObj.Visible = True
            inObj.UseOsThemes = 2
            inObj.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            inObj.AutoSize = False
            ' Only the style depends on bIsBold. Family and size always come from
            ' Var_Font_Mode_ReadOnly and G_Postavke_LOCAL.GRID_FONT_SIZE.
            Dim fnt As Font
            If bIsBold Then
                fnt = New Font(Var_Font_Mode_ReadOnly.FontFamily, G_Postavke_LOCAL.GRID_FONT_SIZE, FontStyle.Bold)
            Else
                fnt = New Font(Var_Font_Mode_ReadOnly.FontFamily, G_Postavke_LOCAL.GRID_FONT_SIZE, FontStyle.Regular)
            End If
            inObj.Font = fnt

            inObj.Appearance.BackGradientStyle = 2
            inObj.Appearance.ForeColor = System.Drawing.Color.Black
            inObj.Appearance.BorderColor = System.Drawing.Color.Gray

            ' Editable controls get white and read-only ones Var_Color_Mode_ReadOnly, the same
            ' pairing the numeric, combo, calendar and label setters use.
            If bEnabled Then
                inObj.Appearance.BackColor = System.Drawing.Color.White
            Else
                inObj.Appearance.BackColor = Var_Color_Mode_ReadOnly
            End If
            ' Vertical scrollbars are set only for editors already marked Multiline; single-line
            ' editors keep their scrollbar setting.
            If inObj.Multiline Then
                inObj.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
            End If

            inObj.ShowOverflowIndicator = True
            ' ReadOnly follows bEnabled, but unlike the numeric, combo and calendar setters
            ' TabStop is not touched, so read-only text editors stay in the tab order.
            inObj.ReadOnly = Not bEnabled
            inObj.Appearance.TextVAlign = VAlign.Middle
            inObj.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)

            'ako je touch mode On
            If G_Postavke_LOCAL.T_O_U_C_H__M_O_D_E Then
                ' The key "KEYBORD" is the exact string EDITOR_BUTTON_TEXTBOX and SET_GUI_COMBO
                ' compare against, so all three spellings must stay identical.
                If bEnabled Then
                    Dim Dugi_Gumb As New EditorButton
                    Dugi_Gumb.ButtonStyle = UIElementButtonStyle.FlatBorderless
                    Dugi_Gumb.Appearance.Image = My.Resources.KEYBOARD
                    Dugi_Gumb.Width = 20
                    Dugi_Gumb.Key = "KEYBORD"
                    'dodaj mu dugme
                    If Not inObj.ButtonsRight.Exists("KEYBORD") Then inObj.ButtonsRight.Add(Dugi_Gumb)
                End If
            End If
            'ovo je za stalni dolazak do cANCEL polja
            If bShowcANCEL Then
                ' The "CANCEL" key ties this button to the branch in EDITOR_BUTTON_TEXTBOX that
                ' empties the text and sends Enter.
                If bEnabled Then
                    Dim Dugi_Gumb As New EditorButton
                    Dugi_Gumb.ButtonStyle = UIElementButtonStyle.FlatBorderless
                    Dugi_Gumb.Appearance.Image = My.Resources.BTN_CANCEL
                    Dugi_Gumb.Width = 20
                    Dugi_Gumb.Key = "CANCEL"
                    'dodaj mu dugme
                    If Not inObj.ButtonsRight.Exists("CANCEL") Then inObj.ButtonsRight.Add(Dugi_Gumb)
                End If
            End If

            ' Handler wiring is touched only when one of the two buttons could have been added. On
            ' disable, removal runs only once the control's window handle exists, so for a control
            ' that has not been created yet this branch does nothing.
            If G_Postavke_LOCAL.T_O_U_C_H__M_O_D_E Or bShowcANCEL Then
                If bEnabled Then
                    RemoveHandler inObj.EditorButtonClick, AddressOf EDITOR_BUTTON_TEXTBOX
                    AddHandler inObj.EditorButtonClick, AddressOf EDITOR_BUTTON_TEXTBOX
                Else
                    If inObj.IsHandleCreated Then
                        RemoveHandler inObj.EditorButtonClick, AddressOf EDITOR_BUTTON_TEXTBOX
                        ' Clear drops every right-side button on the editor, not only the keyboard
                        ' and cancel buttons added here.
                        inObj.ButtonsRight.Clear()
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Click handler that SET_GUI_NUMERIC_EDITOR attaches. It ignores which button was clicked,
    ''' opens the numeric touch keyboard seeded with the editor's value, and writes keyboard_Value
    ''' back only on OK, so Cancel leaves the value as it was. The third SetData argument is True
    ''' only when MaskInput starts with "-", which holds for the decimal mask SET_GUI_NUMERIC_EDITOR
    ''' builds and not for its integer mask.
    ''' </summary>
    Public Sub SHOW_KEYBORD_NUMERIC(ByVal inObj As Object, ByVal e As EventArgs)
        'ovu proceduru stavljamo kad textbox ima dodatni gumb keyboard
        'nakon klika na gumb otvara se mini keyborda za numerička polja
        Try
            ' A sender that is not an UltraNumericEditor fails this conversion, and the Catch ends
            ' the handler with nothing shown.
            Dim oBox As UltraNumericEditor = inObj
            inObj.AutoSize = False
            Dim FORM As New frm_Insert_Touch_keyboard_number
            'kod je opće namjene za različite komponente treba napraviti mali mod test
            If oBox.MaskInput.StartsWith("-") Then
                FORM.SetData(oBox.Value, "", True, False)
            Else
                FORM.SetData(oBox.Value, "", False, False)
            End If

            Dim dr = FORM.ShowDialog()
            If dr = Windows.Forms.DialogResult.OK Then
                oBox.Value = FORM.keyboard_Value
            End If
            ' The form is disposed after its value has been read, whether or not OK was chosen.
            FORM.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens a date control's dropdown and resets its font to the shared family and GRID_FONT_SIZE.
    ''' An UltraCalendarCombo is dropped down directly, and a DateTimePicker is focused and sent F4.
    ''' Any other control type only gets the font change, and every error is swallowed.
    ''' </summary>
    Public Sub SHOW_CALENDAR(ByVal inObj As Object, ByVal e As EventArgs)

        Try
            inObj.AutoSize = False
            Dim inComp As Control = inObj
            Dim FNT As New Font(Var_Font_Mode_ReadOnly.FontFamily, G_Postavke_LOCAL.GRID_FONT_SIZE, FontStyle.Regular)
            inObj.Font = FNT
            If TypeOf inObj Is UltraCalendarCombo Then
                CType(inObj, UltraCalendarCombo).DroppedDown = True
            ElseIf TypeOf inObj Is DateTimePicker Then
                CType(inObj, DateTimePicker).Focus()
                ' SendKeys delivers the key to whatever has focus, which is why Focus is called
                ' first. If focus does not land on the picker, F4 goes elsewhere.
                SendKeys.Send("{F4}")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Click handler shared by the text and combo setters; it branches on the button Key they
    ''' assign. For "KEYBORD" it opens the full touch keyboard seeded with the current Text, the
    ''' editor's MaxLength and its Tag, and copies keyboard_string back only on OK. For "CANCEL" it
    ''' empties the text and sends Enter, so whatever handles Enter on the focused control runs as
    ''' if an empty value had been confirmed. Any other key does nothing.
    ''' </summary>
    Public Sub EDITOR_BUTTON_TEXTBOX(ByVal inObj As Object, ByVal e As EditorButtonEventArgs)
        'ovo je za dugme na edit boxu dugo
        Try
            ' The cast to TextEditorControlBase gives Text and Tag access without the concrete
            ' type. MaxLength is read through the concrete editor types instead.
            Dim oBox As TextEditorControlBase = inObj
            ' Stays 0 when the sender is neither an UltraTextEditor nor an UltraComboEditor, and
            ' that 0 is passed to the keyboard form as is.
            Dim maxChars As Integer
            If e.Button.Key = "KEYBORD" Then
                If TypeOf inObj Is UltraTextEditor Then
                    Dim u As UltraTextEditor = inObj
                    maxChars = u.MaxLength
                ElseIf TypeOf inObj Is UltraComboEditor Then
                    Dim u As UltraComboEditor = inObj
                    maxChars = u.MaxLength
                End If

                Dim FORM As New frm_Insert_Touch_keyboard_full

                FORM.SetData(oBox.Text, maxChars, oBox.Tag)
                Dim dr = FORM.ShowDialog()
                If dr = Windows.Forms.DialogResult.OK Then
                    oBox.Text = FORM.keyboard_string
                End If
                ' Disposed after keyboard_string has been read, on OK or not.
                FORM.Dispose()

            ElseIf e.Button.Key = "CANCEL" Then
                'izreži text
                oBox = inObj
                ' The text is cleared before Enter is sent, so any Enter handling already sees the
                ' empty value.
                oBox.Text = ""
                'emuliraj ENTER
                SendKeys.Send("{ENTER}")

            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Gives an UltraButton the stretched BTN_MAIN image as its face with white text, and switches
    ''' to BTN_MAIN_HOT with black text while hot-tracked. AcceptsFocus is False, so clicking it
    ''' does not take focus from the current editor. No Try is used, so errors reach the caller.
    ''' </summary>
    Public Sub SET_GUI_MAIN_BUTTON(ByRef inObj As UltraButton)
        inObj.HotTrackAppearance.ImageBackground = Nothing
        inObj.Padding = New Size(20, 0)
        inObj.ButtonStyle = CType(9, Infragistics.Win.UIElementButtonStyle)
        inObj.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        inObj.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        inObj.Cursor = Cursors.Hand
        inObj.AcceptsFocus = False
        inObj.Font = New Font(inObj.Font.FontFamily, 12, FontStyle.Regular)

        ' ImageSize copies the button's size at the time of the call, so the button should already
        ' have its final size when this runs.
        inObj.ImageSize = inObj.Size
        inObj.Appearance.Image = My.Resources.BTN_MAIN
        inObj.Appearance.ForeColor = Color.White
        inObj.Appearance.BackColor = Var_Color_PanelBackground
        inObj.Appearance.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        inObj.Appearance.ImageHAlign = Infragistics.Win.HAlign.Center
        inObj.Appearance.ImageVAlign = Infragistics.Win.VAlign.Middle

        inObj.ButtonStyle = CType(9, Infragistics.Win.UIElementButtonStyle)
        inObj.HotTrackAppearance.Image = My.Resources.BTN_MAIN_HOT
        inObj.HotTrackAppearance.ForeColor = Color.Black
        inObj.HotTrackAppearance.BackColor = Var_Color_PanelBackground
        inObj.HotTrackAppearance.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        inObj.HotTrackAppearance.ImageHAlign = Infragistics.Win.HAlign.Center
        inObj.HotTrackAppearance.ImageVAlign = Infragistics.Win.VAlign.Middle
    End Sub

    ''' <summary>
    ''' Sets an UltraNumericEditor up as decimal or integer with a matching input mask. Read-only
    ''' editors are taken out of the tab order, and touch-mode keyboard wiring is added or removed.
    ''' Errors are not caught here.
    ''' </summary>
    Public Sub SET_GUI_NUMERIC_EDITOR(ByRef inObj As UltraNumericEditor, ByVal bEnabled As Boolean, ByVal bIsDecimal As Boolean, Optional ByVal iDecimalPlaces As Integer = 2)
        inObj.Visible = True
        inObj.UseOsThemes = 2
        inObj.AutoSize = False
        inObj.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        inObj.Appearance.BackGradientStyle = 2
        inObj.Appearance.ForeColor = System.Drawing.Color.Black
        inObj.Appearance.BorderColor = System.Drawing.Color.Gray

        Dim FNT As New Font(Var_Font_Mode_ReadOnly.FontFamily, G_Postavke_LOCAL.GRID_FONT_SIZE, FontStyle.Regular)
        inObj.Font = FNT

        If bIsDecimal Then
            inObj.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Decimal
            Dim iCount As Integer
            ' The decimal mask gets one "n" per decimal place. With iDecimalPlaces = 2 it is
            ' "-nn,nnn,nnn.nn" and with 3 it is "-nn,nnn,nnn.nnn". With 0 or a negative count the
            ' loop does not run, leaving "-nn,nnn,nnn." with no decimal digits. The leading "-" is
            ' what SHOW_KEYBORD_NUMERIC tests.
            Dim cMask As String = "-nn,nnn,nnn."
            For iCount = 0 To iDecimalPlaces - 1
                cMask &= "n"
            Next
            inObj.MaskInput = cMask
        Else
            inObj.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
            ' The integer mask has the same eight digit positions but no leading "-", so
            ' SHOW_KEYBORD_NUMERIC passes False as the third SetData argument for integer editors.
            inObj.MaskInput = "nn,nnn,nnn"
        End If

        If bEnabled Then
            inObj.Appearance.BackColor = System.Drawing.Color.White
        Else
            inObj.Appearance.BackColor = Var_Color_Mode_ReadOnly
        End If

        inObj.ReadOnly = Not bEnabled
        ' TabStop follows bEnabled, so read-only numeric fields are skipped when tabbing.
        inObj.TabStop = bEnabled
        inObj.Appearance.TextVAlign = VAlign.Middle
        inObj.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        inObj.TabNavigation = UltraWinMaskedEdit.MaskedEditTabNavigation.Unmasked
        inObj.MaskDisplayMode = UltraWinMaskedEdit.MaskMode.IncludeBoth
        If G_Postavke_LOCAL.T_O_U_C_H__M_O_D_E Then
            If bEnabled Then
                ' The old button and handler are removed before new ones are added, so repeated
                ' calls leave one keyboard button and one handler. RemoveHandler for a handler
                ' that is not attached does nothing.
                RemoveHandler inObj.EditorButtonClick, AddressOf SHOW_KEYBORD_NUMERIC
                inObj.ButtonsRight.Clear()
                ' The button has no Key because SHOW_KEYBORD_NUMERIC reacts to every button click
                ' on the editor.
                Dim Dugi_Gumb As New EditorButton
                Dugi_Gumb.ButtonStyle = UIElementButtonStyle.FlatBorderless
                Dugi_Gumb.Appearance.Image = My.Resources.KEYBORD_NUM
                Dugi_Gumb.Width = 20
                inObj.ButtonsRight.Add(Dugi_Gumb)
                AddHandler inObj.EditorButtonClick, AddressOf SHOW_KEYBORD_NUMERIC
            Else
                ' As in the other setters, disabling removes the button and handler only once the
                ' control's handle exists.
                If inObj.IsHandleCreated Then
                    RemoveHandler inObj.EditorButtonClick, AddressOf SHOW_KEYBORD_NUMERIC
                    inObj.ButtonsRight.Clear()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Styles an UltraComboEditor. bEnabled sets ReadOnly, TabStop, the background and whether the
    ''' dropdown arrow is shown. bWriteEnable chooses between free typing (DropDown) and picking
    ''' from the list only (DropDownList). Errors are not caught here.
    ''' </summary>
    Public Sub SET_GUI_COMBO(ByRef inObj As UltraComboEditor, ByVal bEnabled As Boolean, Optional bWriteEnable As Boolean = False)
        inObj.UseOsThemes = 2

        inObj.Appearance.ForeColor = System.Drawing.Color.Black
        inObj.Appearance.BorderColor = System.Drawing.Color.Gray
        inObj.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        inObj.AutoSize = False
        Dim FNT As New Font(Var_Font_Mode_ReadOnly.FontFamily, G_Postavke_LOCAL.GRID_FONT_SIZE, FontStyle.Regular)
        inObj.Font = FNT
        If bEnabled Then
            inObj.Appearance.BackColor = System.Drawing.Color.White
            inObj.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Else
            inObj.Appearance.BackColor = Var_Color_Mode_ReadOnly
            inObj.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Never
        End If
        inObj.Appearance.BackGradientStyle = 2
        inObj.ReadOnly = Not bEnabled
        inObj.TabStop = bEnabled
        inObj.Appearance.TextVAlign = VAlign.Middle
        inObj.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        If bWriteEnable Then
            inObj.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Else
            inObj.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        End If

        inObj.ShowOverflowIndicator = True

        'ako imam touch mode
        If G_Postavke_LOCAL.T_O_U_C_H__M_O_D_E Then
            ' The keyboard button is added only when the combo is both enabled and writable, and
            ' its clicks go to the "KEYBORD" branch of EDITOR_BUTTON_TEXTBOX. Every other
            ' combination takes the removal branch, so calling again with bWriteEnable False on a
            ' created control strips every right-side button and the handler.
            If bEnabled And bWriteEnable Then
                Dim Dugi_Gumb As New EditorButton
                Dugi_Gumb.ButtonStyle = UIElementButtonStyle.FlatBorderless
                Dugi_Gumb.Appearance.Image = My.Resources.KEYBOARD
                Dugi_Gumb.Width = 20
                Dugi_Gumb.Key = "KEYBORD"
                'dodaj mu dugme
                If Not inObj.ButtonsRight.Exists("KEYBORD") Then inObj.ButtonsRight.Add(Dugi_Gumb)
                RemoveHandler inObj.EditorButtonClick, AddressOf EDITOR_BUTTON_TEXTBOX
                AddHandler inObj.EditorButtonClick, AddressOf EDITOR_BUTTON_TEXTBOX
            Else
                If inObj.IsHandleCreated Then
                    RemoveHandler inObj.EditorButtonClick, AddressOf EDITOR_BUTTON_TEXTBOX
                    inObj.ButtonsRight.Clear()
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Sets up an UltraCalendarCombo with a single Today button whose caption comes from
    ''' SetControlStatic, one-month scroll steps, and read-only colors driven by bEnabled. Its
    ''' keyboard handling is changed so that Enter is bound to ToggleDropDown and the existing open
    ''' and close mappings are removed.
    ''' </summary>
    Public Sub SET_GUI_FORM_CALENDAR_COMBO(ByRef inObj As UltraCalendarCombo, ByVal bEnabled As Boolean)
        'prvo sredu gumbe
        inObj.UseOsThemes = 2
        ' Clearing first keeps a repeated call from adding a second Today button.
        inObj.DateButtons.Clear()
        inObj.DateButtons.Add(DateButtonType.Today, SetControlStatic("Danas", "BASE_TODAY", False))
        inObj.YearScrollButtonsVisible = Infragistics.Win.DefaultableBoolean.Default
        inObj.MonthScrollChange = 1
        inObj.AutoSelect = True
        inObj.AutoSelectionUpdate = True
        inObj.AutoSize = False
        Dim FNT As New Font(Var_Font_Mode_ReadOnly.FontFamily, G_Postavke_LOCAL.GRID_FONT_SIZE, FontStyle.Regular)
        inObj.Font = FNT
        inObj.Font = FNT
        ' Read in the KeyActionMapping argument order (key, action, disallowed states, required
        ' states, disallowed special keys, required special keys), Enter toggles the dropdown only
        ' while the control is dropped down and not in NormalMode or Editing, and only when Alt is
        ' not held.
        Dim NewMapping As New Infragistics.Win.UltraWinSchedule.CalendarCombo.KeyActionMapping(System.Windows.Forms.Keys.Enter, Infragistics.Win.UltraWinSchedule.CalendarCombo.CalendarComboAction.ToggleDropDown, Infragistics.Win.UltraWinSchedule.CalendarCombo.CalendarComboState.NormalMode Or Infragistics.Win.UltraWinSchedule.CalendarCombo.CalendarComboState.Editing, Infragistics.Win.UltraWinSchedule.CalendarCombo.CalendarComboState.DroppedDown, Infragistics.Win.SpecialKeys.Alt, Infragistics.Win.SpecialKeys.None)
        Dim tRemoveThisMapping As Infragistics.Win.UltraWinSchedule.CalendarCombo.KeyActionMapping
        ' Every mapping whose action is OpenDropDown or CloseDropDown is removed, whatever key it
        ' uses. The list is copied with ToList first, because removing items while enumerating the
        ' live collection would break the enumeration.
        For Each tRemoveThisMapping In inObj.KeyActionMappings.Cast(Of Infragistics.Win.UltraWinSchedule.CalendarCombo.KeyActionMapping)().ToList()
            If tRemoveThisMapping.ActionCode = Infragistics.Win.UltraWinSchedule.CalendarCombo.CalendarComboAction.CloseDropDown Or tRemoveThisMapping.ActionCode = Infragistics.Win.UltraWinSchedule.CalendarCombo.CalendarComboAction.OpenDropDown Then
                inObj.KeyActionMappings.Remove(tRemoveThisMapping)
            End If
        Next
        inObj.KeyActionMappings.Add(NewMapping)
        inObj.UseAlternateSelectedDateRanges = True
        '----------------------------------------
        ' Combobox
        '----------------------------------------
        inObj.Appearance.ForeColor = System.Drawing.Color.Black
        inObj.Appearance.BorderColor = System.Drawing.Color.Gray
        inObj.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        ' An empty NullDateLabel makes a null date show as an empty box instead of placeholder
        ' text.
        inObj.NullDateLabel = ""
        If bEnabled Then
            inObj.Appearance.BackColor = System.Drawing.Color.White
        Else
            inObj.Appearance.BackColor = Var_Color_Mode_ReadOnly
        End If
        inObj.Appearance.BackGradientStyle = 2
        inObj.ReadOnly = Not bEnabled
        inObj.TabStop = bEnabled
        inObj.Appearance.TextVAlign = VAlign.Middle
        inObj.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
    End Sub

    ''' <summary>
    ''' The DateTimePicker counterpart for the calendar combo. This setter does not use ReadOnly and
    ''' drives Enabled from bEnabled instead, so a read-only picker is disabled outright.
    ''' </summary>
    Public Sub SET_GUI_FORM_CALENDAR_COMBO_WIN(ByRef inObj As DateTimePicker, ByVal bEnabled As Boolean)
        inObj.ForeColor = System.Drawing.Color.Black
        inObj.Enabled = bEnabled
        inObj.TabStop = bEnabled
        inObj.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        inObj.AutoSize = False
        Dim FNT As New Font(Var_Font_Mode_ReadOnly.FontFamily, G_Postavke_LOCAL.GRID_FONT_SIZE, FontStyle.Regular)
        inObj.Font = FNT

    End Sub

    ''' <summary>
    ''' Shows a CheckBox as a flat toggle button that turns light green when checked. bEnabled maps
    ''' to AutoCheck rather than Enabled, so a read-only box keeps its normal look and still raises
    ''' Click, but clicking no longer changes Checked.
    ''' </summary>
    Public Sub SET_GUI_FORM_CHECK_BOX_WIN(ByRef inObj As CheckBox, ByVal bEnabled As Boolean, Optional bBorderVisible As Boolean = False)
        inObj.ForeColor = System.Drawing.Color.Black
        inObj.AutoCheck = bEnabled
        inObj.TabStop = bEnabled
        inObj.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        inObj.Padding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        inObj.BackColor = System.Drawing.Color.WhiteSmoke
        inObj.Appearance = System.Windows.Forms.Appearance.Button
        inObj.Cursor = Cursors.Hand
        inObj.FlatStyle = FlatStyle.Flat

        inObj.FlatAppearance.CheckedBackColor = System.Drawing.Color.LightGreen
        inObj.FlatAppearance.BorderColor = System.Drawing.Color.Black
        inObj.FlatAppearance.BorderSize = 1
        Dim FNT As New Font(Var_Font_Mode_ReadOnly.FontFamily, G_Postavke_LOCAL.GRID_FONT_SIZE, FontStyle.Regular)
        inObj.Font = FNT
        If bBorderVisible Then
        End If

    End Sub

#End Region

#Region "GRID_SETTINGS"

    ''' <summary>
    ''' Configures one column of band iBand. A name missing from the band ends the call with no
    ''' change, and a bad band index throws and is swallowed. isLinked switches between a link look
    ''' (bold, underlined, blue) and an explicit reset to the default style, regular weight and
    ''' black, so calling again with False undoes an earlier True.
    ''' </summary>
    Public Sub GridSettingsColumns(ByRef oGrid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal ColumnName As String, ByVal ColumsCaptation As String, ByVal width As Integer, ByVal Visibleposition As Integer, Optional ByVal H_align As Infragistics.Win.HAlign = Infragistics.Win.HAlign.Default, Optional ByVal FORMAT As String = "", Optional ByVal isLinked As Boolean = False, Optional ByVal isVisible As Boolean = True, Optional ByVal iBand As Integer = 0, Optional ByVal bExcludeFromColumnChooser As Boolean = False, Optional ByVal bMultiLine As Boolean = False, Optional ByVal bSumColumn As Boolean = False, Optional ByVal bHighlightColumn As Boolean = False)
        Try
            If Not oGrid.DisplayLayout.Bands(iBand).Columns.Exists(ColumnName) Then Exit Sub
            oGrid.DisplayLayout.Bands(iBand).Columns(ColumnName).Hidden = Not isVisible
            oGrid.DisplayLayout.Bands(iBand).Columns(ColumnName).Header.Caption = ColumsCaptation
            ' Hidden columns stop here, so their width, position, format, alignment and styling
            ' keep whatever values they had.
            If Not isVisible Then Exit Sub
            oGrid.DisplayLayout.Bands(iBand).Columns(ColumnName).Width = width
            oGrid.DisplayLayout.Bands(iBand).Columns(ColumnName).Header.VisiblePosition = Visibleposition
            oGrid.DisplayLayout.Bands(iBand).Columns(ColumnName).Format = FORMAT
            oGrid.DisplayLayout.Bands(iBand).Columns(ColumnName).CellAppearance.TextHAlign = H_align
            oGrid.DisplayLayout.Bands(iBand).Columns(ColumnName).Header.Appearance.TextHAlign = H_align
            If bExcludeFromColumnChooser Then
                oGrid.DisplayLayout.Bands(iBand).Columns(ColumnName).ExcludeFromColumnChooser = ExcludeFromColumnChooser.True
            End If
            If bMultiLine Then
                ' Besides the column's own multiline settings, this reaches the grid-wide layout
                ' through the column's Layout: row sizing becomes AutoFree and all columns are
                ' resized to fit, which affects the whole grid.
                oGrid.DisplayLayout.Bands(iBand).Columns(ColumnName).AutoSizeEdit = DefaultableBoolean.True
                oGrid.DisplayLayout.Bands(iBand).Columns(ColumnName).Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
                oGrid.DisplayLayout.Bands(iBand).Columns(ColumnName).Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
                oGrid.DisplayLayout.Bands(iBand).Columns(ColumnName).CellMultiLine = DefaultableBoolean.True
            End If
            If isLinked Then
                oGrid.DisplayLayout.Bands(iBand).Columns(ColumnName).Style = CType(8, Infragistics.Win.UltraWinGrid.ColumnStyle)
                oGrid.DisplayLayout.Bands(iBand).Columns(ColumnName).CellAppearance.FontData.Underline = DefaultableBoolean.True
                oGrid.DisplayLayout.Bands(iBand).Columns(ColumnName).CellAppearance.FontData.Bold = DefaultableBoolean.True
                oGrid.DisplayLayout.Bands(iBand).Columns(ColumnName).CellAppearance.ForeColor = System.Drawing.Color.Blue

            Else
                oGrid.DisplayLayout.Bands(iBand).Columns(ColumnName).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
                oGrid.DisplayLayout.Bands(iBand).Columns(ColumnName).CellAppearance.FontData.Underline = DefaultableBoolean.False
                oGrid.DisplayLayout.Bands(iBand).Columns(ColumnName).CellAppearance.FontData.Bold = DefaultableBoolean.False
                oGrid.DisplayLayout.Bands(iBand).Columns(ColumnName).CellAppearance.ForeColor = System.Drawing.Color.Black
            End If

            If bSumColumn Then
                ' A Sum summary keyed by the column name is created only once per band, so
                ' repeated calls add no second footer. The footer settings go on the layout-wide
                ' Override. Totals always use "#,##0.00" whatever the column Format is, so 1234.5
                ' shows as 1,234.50 under comma grouping.
                If Not oGrid.DisplayLayout.Bands(iBand).Summaries.Exists(ColumnName) And oGrid.DisplayLayout.Bands(iBand).Columns.Exists(ColumnName) Then

                    oGrid.DisplayLayout.Override.SummaryFooterCaptionVisible = DefaultableBoolean.False
                    oGrid.DisplayLayout.Override.SummaryDisplayArea = SummaryDisplayAreas.BottomFixed
                    oGrid.DisplayLayout.Bands(iBand).Summaries.Add(ColumnName, Infragistics.Win.UltraWinGrid.SummaryType.Sum, oGrid.DisplayLayout.Bands(iBand).Columns(ColumnName), SummaryPosition.UseSummaryPositionColumn)
                    oGrid.DisplayLayout.Bands(iBand).Summaries(ColumnName).DisplayFormat = "{0:#,##0.00}"
                    oGrid.DisplayLayout.Bands(iBand).Summaries(ColumnName).Appearance.FontData.Bold = DefaultableBoolean.True
                    oGrid.DisplayLayout.Bands(iBand).Summaries(ColumnName).Appearance.TextHAlign = HAlign.Right
                End If
            End If
            If bHighlightColumn Then
                ' Only sets the yellow background. A later call with bHighlightColumn False does
                ' not clear it.
                oGrid.DisplayLayout.Bands(iBand).Columns(ColumnName).CellAppearance.BackColor = System.Drawing.Color.Yellow
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shorter band-0 overload: it always unhides the column and applies caption, width, position,
    ''' format and alignment, with no link, summary, multiline or highlight handling. Its FORMAT
    ''' defaults to Nothing, where the full overload defaults to an empty string, and
    ''' Visibleposition defaults to 0.
    ''' </summary>
    Public Sub GridSettingsColumns(ByRef oGrid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal ColumnName As String, ByVal ColumsCaptation As String, ByVal width As Integer, Optional ByVal Visibleposition As Integer = 0, Optional ByVal H_align As Infragistics.Win.HAlign = Infragistics.Win.HAlign.Default, Optional ByVal FORMAT As String = Nothing)
        Try
            If Not oGrid.DisplayLayout.Bands(0).Columns.Exists(ColumnName) Then Exit Sub
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Hidden = False
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Header.Caption = ColumsCaptation
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Width = width
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Header.VisiblePosition = Visibleposition
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Format = FORMAT
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).CellAppearance.TextHAlign = H_align
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Header.Appearance.TextHAlign = H_align
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Base styling for a grid: shared font and colors, band 0 shown with column headers but no
    ''' band header, and every band-0 column disabled for cell editing and left-aligned. By default
    ''' all band-0 columns are hidden, so only those later passed to GridSettingsColumns appear;
    ''' pass False to show them all. Only band-0 columns are changed one by one, while child bands
    ''' get only the layout-wide Override settings.
    ''' </summary>
    Public Sub GridSettingsColors(ByRef oGrid As Infragistics.Win.UltraWinGrid.UltraGrid, Optional ByVal bHideAllColums As Boolean = True)
        Try
            oGrid.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
            oGrid.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
            oGrid.Font = Var_Font_Mode_Edit
            Dim FNT As New Font(Var_Font_Mode_ReadOnly.FontFamily, G_Postavke_LOCAL.GRID_FONT_SIZE, FontStyle.Regular)
            oGrid.Font = FNT
            oGrid.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            oGrid.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
            oGrid.DisplayLayout.Bands(0).HeaderVisible = False
            oGrid.DisplayLayout.Bands(0).ColHeadersVisible = True

            Dim Col As Infragistics.Win.UltraWinGrid.UltraGridColumn
            For Each Col In oGrid.DisplayLayout.Bands(0).Columns
                ' With Disabled activation no cell can be edited, and the RowSelect click action
                ' set further down makes a click select the whole row.
                Col.CellActivation = Activation.Disabled
                Col.CellAppearance.TextHAlign = HAlign.Left
                If bHideAllColums Then
                    Col.Hidden = True
                Else
                    Col.Hidden = False
                End If

            Next
            oGrid.DisplayLayout.Bands(0).ColHeaderLines = 1
            oGrid.DisplayLayout.Override.HeaderAppearance.BackColor = Var_Color_TitleBackground
            oGrid.DisplayLayout.Override.HeaderAppearance.BackColor2 = Var_Color_TitleBackground
            oGrid.DisplayLayout.Override.HeaderAppearance.ForeColor = Var_Color_FontColor
            oGrid.DisplayLayout.Override.RowSelectorAppearance.BackColor = Var_Color_TitleBackground
            oGrid.DisplayLayout.ScrollBarLook.Appearance.BackColor = Var_Color_TitleBackground
            oGrid.DisplayLayout.CaptionAppearance.BackColor = Var_Color_TitleBackground
            oGrid.DisplayLayout.CaptionAppearance.ForeColor = Var_Color_FontColor

            ' Selected and active rows share the same fixed color, bold black text and no
            ' gradient, so a row looks the same whether it is active, selected or both.
            oGrid.DisplayLayout.Override.SelectedRowAppearance.BackColor = Color.FromArgb(252, 208, 166)
            oGrid.DisplayLayout.Override.SelectedRowAppearance.BackColor2 = System.Drawing.Color.White
            oGrid.DisplayLayout.Override.SelectedRowAppearance.ForeColor = Color.Black
            oGrid.DisplayLayout.Override.SelectedRowAppearance.FontData.Bold = DefaultableBoolean.True
            oGrid.DisplayLayout.Override.SelectedRowAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None

            oGrid.DisplayLayout.Override.ActiveRowAppearance.BackColor = Color.FromArgb(252, 208, 166)
            oGrid.DisplayLayout.Override.ActiveRowAppearance.BackColor2 = System.Drawing.Color.White
            oGrid.DisplayLayout.Override.ActiveRowAppearance.ForeColor = Color.Black
            oGrid.DisplayLayout.Override.ActiveRowAppearance.FontData.Bold = DefaultableBoolean.True
            oGrid.DisplayLayout.Override.ActiveRowAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
            oGrid.DisplayLayout.Override.ActiveRowAppearance.BorderColor = System.Drawing.Color.Black

            oGrid.DisplayLayout.Override.RowAppearance.ForeColor = Color.Black
            ' Rows alternate between Var_Color_Mode_ReadOnly and white.
            oGrid.DisplayLayout.Override.RowAppearance.BackColor = Var_Color_Mode_ReadOnly
            oGrid.DisplayLayout.Override.RowAppearance.BackColor2 = Var_Color_Mode_ReadOnly
            oGrid.DisplayLayout.Override.RowAlternateAppearance.BackColor = Color.White
            oGrid.DisplayLayout.Override.GroupByRowExpansionStyle = CType(1, Infragistics.Win.UltraWinGrid.GroupByRowExpansionStyle)
            oGrid.DisplayLayout.Override.RowSpacingAfter = 1
            oGrid.DisplayLayout.Override.RowSpacingBefore = 0
            oGrid.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            oGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
            oGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
            oGrid.Refresh()
            ' These two footer settings match the ones GridSettingsColumns applies when it adds a
            ' Sum summary, so totals show fixed at the bottom without a caption either way.
            oGrid.DisplayLayout.Override.SummaryFooterCaptionVisible = DefaultableBoolean.False
            oGrid.DisplayLayout.Override.SummaryDisplayArea = SummaryDisplayAreas.BottomFixed

        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "GUI DESIGN"

    ''' <summary>
    ''' Styles an UltraLabel as a read-only value field that matches the read-only editors: same
    ''' background, gray border, margin and font. Long text is cut with an ellipsis, and bWrap lets
    ''' it wrap instead.
    ''' </summary>
    Public Sub SET_GUI_LABEL_VALUE(ByRef inObj As UltraLabel, Optional ByVal bWrap As Boolean = False)
        inObj.UseOsThemes = 2
        inObj.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        inObj.Appearance.ForeColor = System.Drawing.Color.Black
        inObj.Appearance.BackColor = Var_Color_Mode_ReadOnly
        inObj.Appearance.BorderColor = System.Drawing.Color.Gray
        inObj.Appearance.TextVAlign = VAlign.Middle
        inObj.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        inObj.WrapText = bWrap
        inObj.AutoSize = False
        inObj.Appearance.TextTrimming = TextTrimming.EllipsisCharacter
        Dim FNT As New Font(Var_Font_Mode_ReadOnly.FontFamily, G_Postavke_LOCAL.GRID_FONT_SIZE, FontStyle.Regular)
        inObj.Font = FNT
    End Sub

    ''' <summary>
    ''' Same as SET_GUI_LABEL_VALUE but blue and underlined, with a hand cursor. The last
    ''' TextTrimming assignment replaces the ellipsis trimming set a few lines above, so link text
    ''' is trimmed at word boundaries.
    ''' </summary>
    Public Sub SET_GUI_LABEL_LINK(ByRef inObj As UltraLabel, Optional ByVal bWrap As Boolean = False)
        inObj.UseOsThemes = 2
        inObj.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        inObj.Appearance.ForeColor = System.Drawing.Color.Blue
        inObj.Appearance.BackColor = Var_Color_Mode_ReadOnly
        inObj.Appearance.BorderColor = System.Drawing.Color.Gray
        inObj.Cursor = Cursors.Hand
        inObj.Appearance.TextVAlign = VAlign.Middle
        inObj.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        inObj.WrapText = bWrap
        inObj.AutoSize = False
        inObj.Appearance.TextTrimming = TextTrimming.EllipsisCharacter
        Dim FNT As New Font(Var_Font_Mode_ReadOnly.FontFamily, G_Postavke_LOCAL.GRID_FONT_SIZE, FontStyle.Underline)
        inObj.Font = FNT
        inObj.Appearance.TextTrimming = TextTrimming.Words
    End Sub

    ''' <summary>
    ''' SET_GUI_TITLE_SMALL and SET_GUI_TITLE_MAIN set the same two colors and differ only in name.
    ''' </summary>
    Public Sub SET_GUI_TITLE_SMALL(ByRef inObj As Label)
        inObj.BackColor = Var_Color_TitleBackground
        inObj.ForeColor = Var_Color_FontColor
    End Sub

    Public Sub SET_GUI_TITLE_MAIN(ByRef inObj As Label)
        inObj.BackColor = Var_Color_TitleBackground
        inObj.ForeColor = Var_Color_FontColor
    End Sub

    ''' <summary>
    ''' The keyboard-button variant sets BackColor2 to white on top of the panel color, where
    ''' SET_GUI_FORMS_ULTRA_BUTTON_FORM sets only BackColor. ForeColor is set on the control itself,
    ''' not on its Appearance.
    ''' </summary>
    Public Sub SET_GUI_FORMS_ULTRA_BUTTON_KEYBOARD(ByRef inObj As UltraButton)
        inObj.Appearance.BackColor = Var_Color_PanelBackground
        inObj.Appearance.BackColor2 = Color.White
        inObj.ForeColor = Var_Color_FontColor
    End Sub

    Public Sub SET_GUI_FORMS_ULTRA_BUTTON_FORM(ByRef inObj As UltraButton)
        inObj.Appearance.BackColor = Var_Color_PanelBackground
        inObj.ForeColor = Var_Color_FontColor
    End Sub

#End Region


End Module
