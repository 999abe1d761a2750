' Shows a small pick-list dialog: a DataTable passed to DisplayData is bound to one grid, and the
' user accepts a row with Enter or a click on a row, or cancels with Escape or the Cancel button.
' Var_UseIndex is the shared switch behind three things: the caption set on load, which columns
' the grid shows when it lays out, and, for index 9, which rows are hidden. DisplayData also sizes
' the form to the number of rows. The accepted row is stored in sel_SortByRow just before
' DialogResult becomes OK, so it only holds a choice made in this dialog when the result is OK.
Imports DRATATO.mod_Log

Public Class frm_PUBLIC_SelectList_Small

    ''' <summary>
    ''' Holds the row the user accepted. It is written only in the Enter and row-click paths, each
    ''' time right before DialogResult is set to OK.
    ''' </summary>
    Public sel_SortByRow As Infragistics.Win.UltraWinGrid.UltraGridRow
    ''' <summary>
    ''' Picks the caption, the column layout and the row filter. Load and the grid layout events
    ''' both read it, so it must be set before the form loads and before DisplayData binds data.
    ''' Values not handled in a Select leave the default caption and columns.
    ''' </summary>
    Public Var_UseIndex As Integer

    Private Sub frm_PUBLIC_SelectList_Small_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The caption depends on Var_UseIndex, so the index has to be assigned before the form
            ' is shown. A failure here is only logged, and the form still opens.
            SetAllStaticStrings()
        Catch ex As Exception
            ErrorFileWrite("747000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_admin_ChooseList_Small_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    ' Enter with no active row does nothing, so the dialog stays open rather than
                    ' returning OK with an empty selection.
                    If UltraGrid_ChooseList.ActiveRow IsNot Nothing Then
                        sel_SortByRow = UltraGrid_ChooseList.ActiveRow
                        DialogResult = DialogResult.OK
                    End If
                Case Keys.Escape
                    ' In a dialog shown modally, setting DialogResult closes the form and returns
                    ' this value, and sel_SortByRow is left as it was.
                    DialogResult = DialogResult.Cancel
            End Select
        Catch ex As Exception
            ErrorFileWrite("747002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DisplayData(in_Dtable As System.Data.DataTable)
        Try
            ' Binding makes the grid raise InitializeLayout and then InitializeRow for each row,
            ' and both handlers read Var_UseIndex at that moment.
            UltraGrid_ChooseList.DataSource = in_Dtable

            Dim Var_rowcount As Integer = UltraGrid_ChooseList.Rows.Count

            ' There are 40 and 42 pixels of fixed space plus 44 pixels per row. With 0 rows this
            ' gives 82, which is raised to 100. With 1 row it gives 126. With 14 rows it gives
            ' 698. With 15 rows it gives 742, which is capped at 700, and the grid then scrolls.
            Dim i_height As Integer = (40) + ((60 - 16) * Var_rowcount) + 42
            If i_height < 100 Then
                i_height = 100
            ElseIf i_height > 700 Then
                i_height = 700
            End If
            Me.Height = i_height
        Catch ex As Exception
            ErrorFileWrite("747003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        ' Only indexes 12, 40 and 91 change the caption. Index 41 and every other value keep the
        ' caption the form already has. The method is public, so it can be called again after
        ' Var_UseIndex changes.
        Select Case Var_UseIndex
            Case 12
                'bill PRINT options
                Me.Text = str_frm_SelListSmall_Caption_BILL_PRINT_SELECT
            Case 40
                'ispis u text file
                Me.Text = str_frm_SelListSmall_Caption_ODABERI_PRINT_INTERFACE
            Case 41
                'RS232 preuzimanje

            Case 91
                'WINDOWS print
                Me.Text = str_frm_SelListSmall_Caption_ODABERI_WINDOWS_PRINTER

        End Select
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        ' Sets only the result. sel_SortByRow is not touched, so the caller sees Cancel.
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub UltraGrid_ChooseList_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_ChooseList.AfterRowActivate
        Try
            ' Keeps the selection highlight on the active row as it moves, for example with the
            ' arrow keys. If there is no active row, the exception is ignored.
            UltraGrid_ChooseList.ActiveRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UltraGrid_ChooseList_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles UltraGrid_ChooseList.InitializeRow
        Try
            Select Case Var_UseIndex
                Case 9
                    ' Runs once for each bound row. For index 9, rows whose np_category_fk equals
                    ' 4 are hidden but stay in the data source.
                    If e.Row.Cells.Item("np_category_fk").Value = 4 Then
                        'karton
                        e.Row.Hidden = True
                    End If
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UltraGrid_ChooseList_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_ChooseList.InitializeLayout
        Try
            ' The band caption and the column headers are hidden, so the list shows bare values.
            UltraGrid_ChooseList.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_ChooseList.DisplayLayout.Bands(0).ColHeadersVisible = False
            'make cells not editable
            Dim i As Integer
            ' Every column is made read-only first, before any per-index changes. This way an
            ' Enter or a click selects a row instead of starting an edit.
            For i = 0 To UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns.Count - 1
                UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns(i).CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            Next

            ' Each case hides the key column and shows the display column for that index. Columns
            ' that are not named keep their default visibility. If a named column is missing from
            ' the bound table, the exception stops the rest of that case and the later lines are
            ' skipped.
            Select Case Var_UseIndex
                Case 1
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("syak_id_pk").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("syak_name").Hidden = False
                Case 2
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("sypk_id_pk").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("sypk_name").Hidden = False
                Case 3
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("ga_id_pk").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("ga_name").Hidden = False
                Case 4
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("gpnp_id_pk").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("gpnp_name").Hidden = False
                    ' For index 4, only gpnp_name stays visible among the three named columns.
                    ' Index 5 follows the same pattern with the gpdv columns.
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("gpnp_postotak").Hidden = True
                Case 5
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("gpdv_id_pk").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("gpdv_name").Hidden = False
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("gpdv_postotak").Hidden = True
                Case 6
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("mi_id_pk").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("mi_oznaka").Hidden = False

                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("mi_note").Hidden = True
                Case 7
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("gs_id_pk").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("gs_name").Hidden = False
                Case 8
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("sysk_id_pk").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("sysk_name").Hidden = False
                Case 9
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("np_id_pk").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("np_name").Hidden = False

                    ' For index 9, the category column is hidden here but still read in
                    ' InitializeRow to filter rows.
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("np_category_fk").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("np_kar_provizija").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("sypl_name_long").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("sypl_name_short").Hidden = True



                Case 11
                    ' Indexes 12 through 20 (except 14) all expect the same PrintID/PrintName
                    ' pair, so their tables must use those column names.
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("SearchID").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("SearchName").Hidden = False
                Case 12
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("PrintID").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("PrintName").Hidden = False

                Case 13
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("PrintID").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("PrintName").Hidden = False

                Case 15
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("PrintID").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("PrintName").Hidden = False

                Case 16
                    'proizvod
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("PrintID").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("PrintName").Hidden = False

                Case 17
                    'partner
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("PrintID").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("PrintName").Hidden = False
                Case 18
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("PrintID").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("PrintName").Hidden = False
                Case 19
                    'partner
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("PrintID").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("PrintName").Hidden = False
                Case 20
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("PrintID").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("PrintName").Hidden = False
                Case 30
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("PrintOptionID").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("PrintOptionName").Hidden = False
                Case 40
                    'ispis u text file
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("Interface_Const").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("Interface_name").Hidden = False

                Case 41
                    'RS232
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("COMspeed").Hidden = False

                Case 50
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("ts_id_pk").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("ts_name").Hidden = False
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("ts_active").Hidden = True
                Case 60
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("ks_id_pk").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("ks_name").Hidden = False
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("ks_description").Hidden = True
                Case 70
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("ns_id_pk").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("ns_priority").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("ns_naziv_long").Hidden = False
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("ns_naziv_short").Hidden = False

                    ' For index 70, both name columns are shown, with fixed widths of 250 and 50.
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("ns_naziv_long").Width = 250
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("ns_naziv_short").Width = 50
                Case 80
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("ColorIndex").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("ColorName").Hidden = False
                Case 81
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("SizeIndex").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("SizeName").Hidden = False
                Case 91
                    ' For index 91, Printer_name is the only column set, and it is shown.
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("Printer_name").Hidden = False
                Case 100
                    ' For index 100, DeviceName is the only visible column. The ID, the
                    ' description and all the CONTROL_ columns are hidden.
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("DeviceID").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("DeviceName").Hidden = False
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("DeviceDescription").Hidden = True

                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("CONTROL_Cursor_Home").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("CONTROL_Text_Clear").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("CONTROL_Cursor_OFF").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("CONTROL_Cursor_ON").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("CONTROL_Blink_ON").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("CONTROL_Blink_OFF").Hidden = True
                Case 200
                    ' For index 200, the generic ID/Name pair is used.
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("ID").Hidden = True
                    UltraGrid_ChooseList.DisplayLayout.Bands(0).Columns("Name").Hidden = False
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A click accepts the active row only when the click lands inside a row element. Clicks on
    ''' empty grid space, scrollbars or other parts of the grid leave the dialog open.
    ''' </summary>
    Private Sub UltraGrid_ChooseList_Click(sender As Object, e As EventArgs) Handles UltraGrid_ChooseList.Click
        Try
            Dim buttonClickPoint As Point = Cursor.Position
            ' Cursor.Position is in screen coordinates. It is converted to grid client coordinates
            ' because ElementFromPoint on the layout element expects those.
            buttonClickPoint = UltraGrid_ChooseList.PointToClient(buttonClickPoint)
            'Define an object to hold the element that is clicked:
            Dim elem As Infragistics.Win.UIElement

            'Call ElementFromPoint, passing it the point in the grid where you clicked:
            elem = UltraGrid_ChooseList.DisplayLayout.UIElement.ElementFromPoint(buttonClickPoint)

            If Not (elem Is Nothing) Then
                ' ElementFromPoint returns the innermost element, such as a cell or its text.
                ' Walking up through Parent finds the RowUIElement that contains it.
                While Not (elem Is Nothing)
                    ' The exact type is compared, so elements of other types are skipped even if
                    ' they sit inside a row.
                    If elem.GetType() Is GetType(Infragistics.Win.UltraWinGrid.RowUIElement) Then
                        If UltraGrid_ChooseList.ActiveRow IsNot Nothing Then
                            sel_SortByRow = UltraGrid_ChooseList.ActiveRow
                            DialogResult = DialogResult.OK
                        End If
                        ' Once a row element has been found, the walk stops whether or not there
                        ' is an active row.
                        Exit While
                    End If
                    elem = elem.Parent
                End While
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
