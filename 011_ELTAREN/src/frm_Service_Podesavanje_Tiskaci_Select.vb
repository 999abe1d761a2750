' A modal picker that shows a table of printer settings in an Infragistics grid and returns the
' row the user chose. The caller passes the table through SetData before showing the form, then
' reads sel_Row once DialogResult is OK. Enter or the OK button commit the active row, but only
' when one exists, while Escape or Cancel set Cancel. Setting DialogResult closes a form shown
' with ShowDialog. Each handler catches its own exceptions and writes them to the log under a
' distinct numeric code instead of letting them propagate.
Imports DRATATO

Public Class frm_Service_Podesavanje_Tiskaci_Select
    ''' <summary>
    ''' Holds the table given to SetData; the grid is bound to its DefaultView rather than to the
    ''' table itself.
    ''' </summary>
    Public Var_Printers_DTable As DataTable
    ''' <summary>
    ''' Assigned only when a commit happens with an active row, so on a fresh form it stays Nothing
    ''' if the user cancels.
    ''' </summary>
    Public sel_Row As Infragistics.Win.UltraWinGrid.UltraGridRow
    Public Sub New()
        Try
            InitializeComponent()
        Catch ex As Exception
            mod_Log.ErrorFileWrite("90145000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Service_Podesavanje_Tiskaci_Select_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            SetAllStaticStrings()
        Catch ex As Exception
            mod_Log.ErrorFileWrite("90145001" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Mirrors the two buttons: Enter with no active row does nothing and leaves the form open.
    ''' </summary>
    Private Sub frm_Service_Podesavanje_Tiskaci_Select_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    If Me.UltraGrid_Main.ActiveRow IsNot Nothing Then
                        Me.sel_Row = Me.UltraGrid_Main.ActiveRow
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    End If
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_Log.ErrorFileWrite("90145002" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Setting DataSource makes the grid raise InitializeLayout, which looks up the ts_ columns by
    ''' key. A table lacking any of those keys makes that lookup throw, and the remaining layout
    ''' steps are skipped and logged under 90145009. A Nothing table throws here on DefaultView and
    ''' is logged instead.
    ''' </summary>
    Public Sub SetData(ByVal in_DTable As DataTable)
        Try
            Me.Var_Printers_DTable = in_DTable
            Me.UltraGrid_Main.DataSource = Me.Var_Printers_DTable.DefaultView
        Catch ex As Exception
            mod_Log.ErrorFileWrite("90145003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try

        Catch ex As Exception
            mod_Log.ErrorFileWrite("90145004" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Keeps selection in step with activation, so the row reached by the keyboard or the
    ''' navigation buttons is also highlighted.
    ''' </summary>
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            Me.UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_Log.ErrorFileWrite("90145007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            ' The loop runs from 0 to Count - 1; with 24 columns, for example, it touches indexes
            ' 0 through 23.
            Dim band_cols_count As Integer = Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count
            Dim band_cols_last As Integer = band_cols_count - 1
            Dim i As Integer

            For i = 0 To band_cols_last
                ' NoEdit lets a cell become active without entering edit mode, so the grid behaves
                ' as a read-only list that rows can still be picked from.
                Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns(i).CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            Next

            With Me.UltraGrid_Main.DisplayLayout.Bands(0)
                ' Columns are found by name, so each key must exactly match a column name in the
                ' bound DataTable. Of the columns named below, only ts_name and ts_description are
                ' left visible.
                .Columns("ts_id_pk").Hidden = True



                .Columns("ts_name").Hidden = False
                .Columns("ts_description").Hidden = False
                .Columns("ts_cntr_text_normal").Hidden = True
                .Columns("ts_cntr_text_bold_1").Hidden = True
                .Columns("ts_cntr_text_bold_2").Hidden = True
                .Columns("ts_cntr_ladica").Hidden = True
                .Columns("ts_cntr_rezac").Hidden = True
                .Columns("ts_chnr_normal_total").Hidden = True
                .Columns("ts_chnr2_normal_left").Hidden = True
                .Columns("ts_chnr2_normal_right").Hidden = True
                .Columns("ts_chnr3_normal_col1").Hidden = True
                .Columns("ts_chnr3_normal_col2").Hidden = True
                .Columns("ts_chnr3_normal_col3").Hidden = True
                .Columns("ts_chnr4_normal_col1").Hidden = True
                .Columns("ts_chnr4_normal_col2").Hidden = True
                .Columns("ts_chnr4_normal_col3").Hidden = True
                .Columns("ts_chnr4_normal_col4").Hidden = True
                .Columns("ts_chnr_bold_1_total").Hidden = True
                .Columns("ts_chnr2_bold_1_left").Hidden = True
                .Columns("ts_chnr2_bold_1_right").Hidden = True
                .Columns("ts_chnr_bold_2_total").Hidden = True
                .Columns("ts_chnr2_bold_2_left").Hidden = True
                .Columns("ts_chnr2_bold_2_right").Hidden = True


                .Columns("ts_name").Header.Caption = "NAZIV"
                .Columns("ts_description").Header.Caption = "OPIS"



                .Columns("ts_name").Width = 140
                .Columns("ts_description").Width = 220

                ' Name is left-aligned and description right-aligned, and the headers at the end
                ' of this block use the same alignment as their cells.
                .Columns("ts_name").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                .Columns("ts_description").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

                .Columns("ts_name").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                .Columns("ts_description").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right


            End With

        Catch ex As Exception
            mod_Log.ErrorFileWrite("90145009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        Try
            ' With no active row the click is ignored, and the dialog stays open without any
            ' message.
            If Me.UltraGrid_Main.ActiveRow IsNot Nothing Then
                Me.sel_Row = Me.UltraGrid_Main.ActiveRow
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            mod_Log.ErrorFileWrite("90145010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_Log.ErrorFileWrite("90145011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves four buttons and picks the action by matching the control's Name. A
    ''' button renamed without updating these strings matches no case and does nothing. Page up and
    ''' page down jump to the first and last rows rather than moving by a page.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        Try
            Dim this_button As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            Select Case this_button.Name
                Case "UltraButton_page_up"
                    UltraGrid_Main.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.FirstRowInGrid)
                Case "UltraButton_up"
                    UltraGrid_Main.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveRow)
                Case "UltraButton_down"
                    UltraGrid_Main.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowRow)
                Case "UltraButton_page_down"
                    UltraGrid_Main.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.LastRowInGrid)
            End Select
        Catch ex As Exception
            mod_Log.ErrorFileWrite("508696" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
