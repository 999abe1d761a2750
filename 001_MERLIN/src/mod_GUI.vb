' Applies one shared look to Infragistics text, numeric and combo editors, labels and grids, and
' to a standard DateTimePicker, taking fonts and colors from shared variables such as
' Var_Font_Mode_ReadOnly and Var_Color_Mode_ReadOnly. Each editor routine takes an enabled flag
' that sets the back color, ReadOnly and TabStop together, so a disabled field looks read-only and
' is skipped by Tab. For grids, GridSettingsColors hides every band-0 column and sets header and
' row colors, and GridSettingsColumns is then called once per column to show, caption, size and
' place it. Calling GridSettingsColors after GridSettingsColumns hides the columns again. Both
' grid routines swallow any exception.
Option Strict Off
Option Explicit On

Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports System.Windows.Forms
Imports Infragistics.Win

Module mod_GUI

    ''' <summary>
    ''' The enabled flag picks a white or read-only background and also sets ReadOnly and TabStop.
    ''' The read-only font is used in both modes, so only the color tells the states apart.
    ''' </summary>
    Public Sub SET_GUI_TEXTBOX(ByRef inObj As Infragistics.Win.UltraWinEditors.UltraTextEditor, ByVal bEnabled As Boolean)

        'GUI STANDARD INPUT TEXT CONTROL

        inObj.Visible = True
        ' Turning off OS themes lets the Appearance colors and solid border set below control how
        ' the editor is drawn.
        inObj.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        inObj.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid

        'font color
        inObj.Font = Var_Font_Mode_ReadOnly
        inObj.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
        inObj.Appearance.ForeColor = Color.Black
        inObj.Appearance.BorderColor = Color.Gray

        If bEnabled = True Then
            inObj.Appearance.BackColor = Color.White
        Else
            inObj.Appearance.BackColor = Var_Color_Mode_ReadOnly

        End If

        ' Only multiline editors get a vertical scrollbar; a single-line editor relies on the
        ' overflow indicator to show that text does not fit.
        If inObj.Multiline Then
            inObj.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        End If
        inObj.ShowOverflowIndicator = True
        ' The control stays enabled: ReadOnly blocks typing and TabStop removes it from the tab
        ' order, so a disabled field can still be clicked.
        inObj.ReadOnly = (Not bEnabled)
        inObj.TabStop = bEnabled
        inObj.Appearance.TextVAlign = Infragistics.Win.VAlign.Bottom
        ' All routines here use the same margin, 3 pixels on the left and top and none on the
        ' right and bottom, so styled controls line up the same way in a layout.
        inObj.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)

    End Sub

    ''' <summary>
    ''' bIsDecimal picks the value type. For example, passing False gives an Integer editor, and
    ''' passing True gives a Double editor. The enabled flag works as it does for the text editor.
    ''' </summary>
    Public Sub SET_GUI_NUMERIC_EDITOR(ByRef inObj As Infragistics.Win.UltraWinEditors.UltraNumericEditor, ByVal bEnabled As Boolean, ByVal bIsDecimal As Boolean)

        'GUI STANDARD NUMERIC/DECIMAL INPUT EDITOR

        inObj.Visible = True
        inObj.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        inObj.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        'font color
        inObj.Font = Var_Font_Mode_ReadOnly

        inObj.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
        inObj.Appearance.ForeColor = Color.Black
        inObj.Appearance.BorderColor = Color.Gray
        If bIsDecimal = True Then
            inObj.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Else
            inObj.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Integer
        End If
        If bEnabled = True Then
            inObj.Appearance.BackColor = Color.White
        Else
            inObj.Appearance.BackColor = Var_Color_Mode_ReadOnly

        End If
        inObj.ReadOnly = (Not bEnabled)
        inObj.TabStop = bEnabled
        inObj.Appearance.TextVAlign = Infragistics.Win.VAlign.Bottom
        inObj.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        ' With Field navigation, Tab moves between the mask's sections inside the editor before it
        ' leaves the control.
        inObj.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.Field

    End Sub

    ''' <summary>
    ''' bWriteEnable defaults to False, which gives a DropDownList that accepts only list items.
    ''' Passing True gives a DropDown that also accepts typed text.
    ''' </summary>
    Public Sub SET_GUI_COMBO(ByRef inObj As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal bEnabled As Boolean, Optional ByVal bWriteEnable As Boolean = False)

        'GUI STANDARD COMBO BOX
        inObj.UseOsThemes = Infragistics.Win.DefaultableBoolean.False

        If bWriteEnable = True Then
            inObj.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Else
            inObj.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList

        End If

        inObj.Appearance.ForeColor = Color.Black
        inObj.Appearance.BorderColor = Color.Gray
        inObj.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid

        inObj.Font = Var_Font_Mode_ReadOnly

        ' When disabled, the drop-down button is hidden as well as set read-only, so the combo
        ' looks like a plain read-only field.
        If bEnabled = True Then
            inObj.Appearance.BackColor = Color.White
            inObj.DropDownButtonDisplayStyle = ButtonDisplayStyle.Always
        Else
            inObj.Appearance.BackColor = Var_Color_Mode_ReadOnly
            inObj.DropDownButtonDisplayStyle = ButtonDisplayStyle.Never
        End If
        
        inObj.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
        inObj.ReadOnly = (Not bEnabled)
        inObj.TabStop = bEnabled
        inObj.Appearance.TextVAlign = Infragistics.Win.VAlign.Bottom
        inObj.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)

    End Sub

    ''' <summary>
    ''' Unlike the Infragistics routines, this one sets Enabled itself, so a disabled picker cannot
    ''' take focus at all. Only the fore color, tab stop and margin are set.
    ''' </summary>
    Public Sub SET_GUI_FORM_CALENDAR_COMBO_WIN(ByRef inObj As System.Windows.Forms.DateTimePicker, ByVal bEnabled As Boolean)

        inObj.ForeColor = Color.Black
        inObj.Enabled = bEnabled

        inObj.TabStop = bEnabled

        inObj.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)

    End Sub

    ''' <summary>
    ''' Each property is set through a fresh Columns(ColumnName) lookup. If the name does not exist,
    ''' the lookup throws and the empty Catch ends the routine quietly, with nothing applied. If a
    ''' later step fails, the settings made before it remain.
    ''' </summary>
    Public Sub GridSettingsColumns(ByRef oGrid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal ColumnName As String, ByVal ColumsCaptation As String, ByVal width As Integer, ByVal Visibleposition As Integer, ByVal H_align As Infragistics.Win.HAlign, ByVal FORMAT As String, ByVal isLinked As Boolean, Optional ByVal isVisible As Boolean = True)
        Try
            ' isVisible defaults to True. Passing False keeps the column hidden but still sets its
            ' caption, width and position.
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Hidden = Not isVisible
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Header.Caption = ColumsCaptation
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Width = width
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Header.VisiblePosition = Visibleposition
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Format = FORMAT
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).CellAppearance.TextHAlign = H_align
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Header.Appearance.TextHAlign = H_align
            ' A linked column gets the DropDownCalendar style and blue, bold, underlined text, so
            ' it reads as a link.
            If isLinked Then
                oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownCalendar
                oGrid.DisplayLayout.Bands(0).Columns(ColumnName).CellAppearance.FontData.Underline = DefaultableBoolean.True
                oGrid.DisplayLayout.Bands(0).Columns(ColumnName).CellAppearance.FontData.Bold = DefaultableBoolean.True
                oGrid.DisplayLayout.Bands(0).Columns(ColumnName).CellAppearance.ForeColor = Color.Blue
            Else
                ' The Else branch restores the default style and plain black text, so calling this
                ' again with isLinked False undoes an earlier linked setup.
                oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
                oGrid.DisplayLayout.Bands(0).Columns(ColumnName).CellAppearance.FontData.Underline = DefaultableBoolean.False
                oGrid.DisplayLayout.Bands(0).Columns(ColumnName).CellAppearance.FontData.Bold = DefaultableBoolean.False
                oGrid.DisplayLayout.Bands(0).Columns(ColumnName).CellAppearance.ForeColor = Color.Black
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This shorter overload always shows the column and does not change its style, font or color.
    ''' </summary>
    Public Sub GridSettingsColumns(ByRef oGrid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal ColumnName As String, ByVal ColumsCaptation As String, ByVal width As Integer, ByVal Visibleposition As Integer, ByVal H_align As Infragistics.Win.HAlign, ByVal FORMAT As String)
        Try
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
    ''' Call this before GridSettingsColumns: the loop below hides every band-0 column, and only
    ''' columns shown afterwards stay visible.
    ''' </summary>
    Public Sub GridSettingsColors(ByRef oGrid As Infragistics.Win.UltraWinGrid.UltraGrid)
        ' standard grid settings
        Try
            oGrid.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
            oGrid.Font = Var_Font_Mode_Edit

            ' This second font assignment replaces the one above, so the grid ends up with an
            ' 8-point regular font from the read-only font's family.
            Dim myFont As New Font(Var_Font_Mode_ReadOnly.FontFamily, 8, FontStyle.Regular)
            oGrid.Font = myFont

            ' ResizeAllColumns stretches the visible columns to fill the grid width, so widths
            ' passed later act as relative sizes.
            oGrid.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            oGrid.UseOsThemes = DefaultableBoolean.False
            oGrid.DisplayLayout.Bands(0).HeaderVisible = False
            oGrid.DisplayLayout.Bands(0).ColHeadersVisible = True ' this affects all columns
            ' The loop covers band 0 only. Every cell becomes non-editable and left-aligned, and
            ' every column starts hidden.
            For Each obj As UltraGridColumn In oGrid.DisplayLayout.Bands(0).Columns
                obj.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                obj.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                obj.Hidden = True
            Next

            oGrid.DisplayLayout.Bands(0).ColHeaderLines = 1
            oGrid.DisplayLayout.Override.HeaderAppearance.BackColor = Var_Color_TitleBackground ' title bar background
            oGrid.DisplayLayout.Override.HeaderAppearance.BackColor2 = Var_Color_TitleBackground ' title bar background
            oGrid.DisplayLayout.Override.HeaderAppearance.ForeColor = Var_Color_FontColor ' title text FORE
            oGrid.DisplayLayout.Override.RowSelectorAppearance.BackColor = Var_Color_TitleBackground
            oGrid.DisplayLayout.ScrollBarLook.Appearance.BackColor = Var_Color_TitleBackground
            'grid title bar
            oGrid.DisplayLayout.CaptionAppearance.BackColor = Var_Color_TitleBackground
            'grid title bar
            oGrid.DisplayLayout.CaptionAppearance.ForeColor = Var_Color_FontColor 'grid title bar
            'activated row
            oGrid.DisplayLayout.Override.SelectedRowAppearance.BackColor = Color.FromArgb(CType(252, Byte), CType(208, Byte), CType(166, Byte))
            oGrid.DisplayLayout.Override.SelectedRowAppearance.BackColor2 = Color.White
            oGrid.DisplayLayout.Override.SelectedRowAppearance.ForeColor = Color.Black
            oGrid.DisplayLayout.Override.SelectedRowAppearance.FontData.Bold = DefaultableBoolean.True
            oGrid.DisplayLayout.Override.SelectedRowAppearance.BackGradientStyle = GradientStyle.None
            ' The active row uses the same solid peach color and bold text as selected rows, so
            ' the current row looks the same whether it is active or selected.
            oGrid.DisplayLayout.Override.ActiveRowAppearance.BackColor = Color.FromArgb(CType(252, Byte), CType(208, Byte), CType(166, Byte))
            oGrid.DisplayLayout.Override.ActiveRowAppearance.BackColor2 = Color.White
            oGrid.DisplayLayout.Override.ActiveRowAppearance.ForeColor = Color.Black
            oGrid.DisplayLayout.Override.ActiveRowAppearance.FontData.Bold = DefaultableBoolean.True
            oGrid.DisplayLayout.Override.ActiveRowAppearance.BackGradientStyle = GradientStyle.None
            'normal rows
            oGrid.DisplayLayout.Override.RowAppearance.ForeColor = Color.Black
            oGrid.DisplayLayout.Override.RowAppearance.BackColor = Var_Color_Mode_ReadOnly
            oGrid.DisplayLayout.Override.RowAppearance.BackColor2 = Color.White
            ' Normal rows shade diagonally from the read-only color to white. The selected and
            ' active styles set no gradient, so highlighted rows show a flat color.
            oGrid.DisplayLayout.Override.RowAppearance.BackGradientStyle = GradientStyle.ForwardDiagonal
            'row spacing
            oGrid.DisplayLayout.Override.RowSpacingAfter = 1 ' rowpadding
            oGrid.DisplayLayout.Override.RowSpacingBefore = 0
            ' A click selects the whole row. Because cells are NoEdit and AllowDelete is False,
            ' the grid only displays data and selects rows.
            oGrid.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            'Column header click perform sorting
            oGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti

            oGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' A value label uses the read-only look. bWrap defaults to False, and text that does not fit
    ''' is cut off with an ellipsis.
    ''' </summary>
    Public Sub SET_GUI_LABEL_VALUE(ByRef inObj As Infragistics.Win.Misc.UltraLabel, Optional ByVal bWrap As Boolean = False)

        inObj.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        inObj.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        'font color

        inObj.Font = Var_Font_Mode_ReadOnly

        inObj.Appearance.ForeColor = Color.Black
        inObj.Appearance.BackColor = Var_Color_Mode_ReadOnly
        inObj.Appearance.BorderColor = Color.Gray
        inObj.Appearance.TextVAlign = Infragistics.Win.VAlign.Bottom
        inObj.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        inObj.WrapText = bWrap
        inObj.Appearance.TextTrimming = TextTrimming.EllipsisCharacter

    End Sub

    ''' <summary>
    ''' The link look comes from the link font, blue text and a hand cursor. No click handling is
    ''' attached here, so any navigation must be wired up by the caller.
    ''' </summary>
    Public Sub SET_GUI_LABEL_LINK(ByRef inObj As Infragistics.Win.Misc.UltraLabel)

        inObj.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        inObj.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        inObj.Font = Var_Font_LinkLabel
        inObj.Appearance.ForeColor = Color.Blue
        inObj.Appearance.BackColor = Var_Color_Mode_ReadOnly
        inObj.Appearance.BorderColor = Color.Gray
        inObj.Cursor = Cursors.Hand
        inObj.Appearance.TextVAlign = Infragistics.Win.VAlign.Bottom
        inObj.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        inObj.WrapText = False
        inObj.Appearance.TextTrimming = TextTrimming.EllipsisCharacter

    End Sub

End Module
