' Implements a pick-list dialog over a DataView. The caller sets enum_FormSelectMedData, then
' passes the data to SetData, which binds it to grdItems; the grid's layout handler and the search
' routine both branch on that enum to pick their column names. Printable keys typed in the grid
' build a search string in lbl_search that becomes a LIKE filter on the view's name column, and
' Backspace trims it. Enter, the OK button or a double-click on a cell stores the active row in
' sel_Row and sets DialogResult to OK, which the caller reads after the dialog closes.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

Public Class frm_KPD_Kategorija_List_CHOSE

#Region "Init Class"
    ''' <summary>
    ''' The bound view; Grid_START_SEARCH_MAIN sets its RowFilter, so it must be assigned through
    ''' SetData before any typing.
    ''' </summary>
    Public Var_Current_DView As DataView
    ''' <summary>
    ''' Holds the chosen row, set only just before DialogResult becomes OK; the caller reads its
    ''' cells.
    ''' </summary>
    Public sel_Row As UltraGridRow
    ''' <summary>
    ''' Selects which column set the layout and the filter use; set it before SetData so the layout
    ''' that binding triggers sees the right value.
    ''' </summary>
    Public enum_FormSelectMedData As Enum_SelectListMedium

#End Region
    Public Sub New()
        MyBase.New()
        Try
            InitializeComponent()
            ' The label doubles as the search buffer, so it must start empty or the first
            ' keystroke would append to designer text.
            Me.lbl_search.Text = ""
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("883000" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Private Sub frm_Pub_LIST_SELECT_MEDIUM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            pan1.BackColor = Var_Color_PanelBackground
            panSelect.BackColor = Var_Color_PanelBackground
            Me.BackColor = Var_Color_FormBackground
            ' Focus goes to the grid so typed characters reach its KeyPress handler and start the
            ' search at once.
            Me.ActiveControl = grdItems
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("883001" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Enter with a row closes as OK; Enter with no active row closes as Cancel instead of leaving
    ''' the dialog open.
    ''' </summary>
    Private Sub frm_Pub_LIST_SELECT_MEDIUM_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    If Not grdItems.ActiveRow Is Nothing Then
                        sel_Row = grdItems.ActiveRow
                        Me.DialogResult = DialogResult.OK
                    Else
                        Me.DialogResult = DialogResult.Cancel
                    End If

            End Select
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("883002" & vbCrLf & ex.ToString)
        End Try
    End Sub
#Region "Set data with data from SQL query"
    Public Sub SetData(in_DView As DataView)
        Try
            Var_Current_DView = in_DView
            ' Binding the view makes the grid raise InitializeLayout, which reads
            ' enum_FormSelectMedData.
            grdItems.DataSource = Var_Current_DView
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("883003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetGridSort()
        Try
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("883004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("883006" & vbCrLf & ex.ToString)
        End Try
    End Sub
#End Region

#Region "UltraGrid_ChooseList"

    Private Sub UltraGrid_ChooseList_AfterRowActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdItems.AfterRowActivate
        Try
            ' Keeps the highlighted selection in step with the keyboard-active row so the row the
            ' user sees is the one OK returns.
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("883009" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Private Sub UltraGrid_ChooseList_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try

            ' Every branch shows code at position 0 and name at position 1, with the same headers
            ' and widths; only the column names differ per enum value.
            GridSettingsColors(grdItems, True)
            Select Case enum_FormSelectMedData

                Case Enum_SelectListMedium.KPD_TREE_A
                    GridSettingsColumns(grdItems, "A_SIFRA", "Šifra", 60, 0, Infragistics.Win.HAlign.Left, Nothing)
                    GridSettingsColumns(grdItems, "A_NAZIV", "Naziv", 280, 1, Infragistics.Win.HAlign.Left, Nothing)

                Case Enum_SelectListMedium.KPD_TREE_00
                    GridSettingsColumns(grdItems, "col_00_SIFRA", "Šifra", 60, 0, Infragistics.Win.HAlign.Left, Nothing)
                    GridSettingsColumns(grdItems, "col_00_NAZIV", "Naziv", 280, 1, Infragistics.Win.HAlign.Left, Nothing)

                Case Enum_SelectListMedium.KPD_TREE_00x0
                    GridSettingsColumns(grdItems, "col_00x0_SIFRA", "Šifra", 60, 0, Infragistics.Win.HAlign.Left, Nothing)
                    GridSettingsColumns(grdItems, "col_00x0_NAZIV", "Naziv", 280, 1, Infragistics.Win.HAlign.Left, Nothing)

                Case Enum_SelectListMedium.KPD_TREE_00x00
                    GridSettingsColumns(grdItems, "col_00x00_SIFRA", "Šifra", 60, 0, Infragistics.Win.HAlign.Left, Nothing)
                    GridSettingsColumns(grdItems, "col_00x00_NAZIV", "Naziv", 280, 1, Infragistics.Win.HAlign.Left, Nothing)

                Case Enum_SelectListMedium.KPD_TREE_00x00x0
                    GridSettingsColumns(grdItems, "col_00x00x0_SIFRA", "Šifra", 60, 0, Infragistics.Win.HAlign.Left, Nothing)
                    GridSettingsColumns(grdItems, "col_00x00x0_NAZIV", "Naziv", 280, 1, Infragistics.Win.HAlign.Left, Nothing)

            End Select

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("883010" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Private Sub UltraGrid_ChooseList_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles grdItems.KeyPress
        Try
            ' Control characters such as Backspace are skipped here; Backspace is handled in KeyUp
            ' so it removes a character instead of adding one.
            If Not Char.IsControl(e.KeyChar) Then
                lbl_search.Text = lbl_search.Text & e.KeyChar.ToString
                Grid_START_SEARCH_MAIN(lbl_search.Text)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("6223334" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Private Sub UltraGrid_ChooseList_KeyUp(sender As Object, e As KeyEventArgs) Handles grdItems.KeyUp
        Try
            Select Case e.KeyValue
                Case System.Windows.Forms.Keys.Back
                    ' The guard stops Substring from getting a length of -1 when the buffer is
                    ' already empty.
                    If lbl_search.Text <> "" Then
                        lbl_search.Text = lbl_search.Text.Substring(0, lbl_search.Text.Length - 1)
                        Grid_START_SEARCH_MAIN(lbl_search.Text)
                    End If
            End Select
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("622004" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

    Public Sub Grid_START_SEARCH_MAIN(search_text As String)
        Try
            ' Escaping comes before concatenation so the user's characters are matched literally
            ' inside the quoted LIKE pattern.
            search_text = EscapeLikeValue(search_text)

            Select Case enum_FormSelectMedData

                Case Enum_SelectListMedium.KPD_TREE_A
                    ' The pattern is wrapped in % on both sides, so text matches anywhere in the
                    ' name; an empty buffer yields '%%', which accepts any text.
                    Var_Current_DView.RowFilter = "A_NAZIV  LIKE '%" & search_text & "%'"

                Case Enum_SelectListMedium.KPD_TREE_00
                    Var_Current_DView.RowFilter = "col_00_NAZIV LIKE'%" & search_text & "%'"


                Case Enum_SelectListMedium.KPD_TREE_00x0
                    Var_Current_DView.RowFilter = "col_00x0_NAZIV LIKE'%" & search_text & "%'"

                Case Enum_SelectListMedium.KPD_TREE_00x00
                    Var_Current_DView.RowFilter = "col_00x00_NAZIV LIKE'%" & search_text & "%'"

                Case Enum_SelectListMedium.KPD_TREE_00x00x0
                    Var_Current_DView.RowFilter = "col_00x00x0_NAZIV LIKE'%" & search_text & "%'"

            End Select

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("622231225" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Makes a string literal for DataView filter syntax. Each wildcard or bracket is wrapped in
    ''' brackets and each single quote is doubled, so "50%" becomes "50[%]" and "O'R" becomes
    ''' "O''R". A Nothing input is returned as is.
    ''' </summary>
    Private Function EscapeLikeValue(value As String) As String
        If value Is Nothing Then Return value
        Dim sb As New System.Text.StringBuilder()
        For Each ch As Char In value
            Select Case ch
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(ch).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(ch)
            End Select
        Next
        Return sb.ToString()
    End Function
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Try
            Me.DialogResult = DialogResult.Cancel
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE("883023" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Without an active row nothing happens and the dialog stays open, unlike Enter, which
    ''' cancels.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Not grdItems.ActiveRow Is Nothing Then
            sel_Row = grdItems.ActiveRow
            Me.DialogResult = DialogResult.OK
        End If
    End Sub
    Private Sub UltraGrid_Main_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.DoubleClick
        Try
            ' The event carries no coordinates, so the cursor's screen position is converted into
            ' grid client coordinates to hit-test the layout.
            Dim p As System.Drawing.Point = System.Windows.Forms.Cursor.Position
            p = grdItems.PointToClient(p)
            Dim element As Infragistics.Win.UIElement = Me.grdItems.DisplayLayout.UIElement.ElementFromPoint(p)

            If Not element Is Nothing Then

                ' Walks from the element under the cursor up through its parents, so a click on
                ' any part inside a cell still counts as a cell.
                While Not element Is Nothing

                    ' Only an ancestor that is a cell confirms the choice. Headers, scrollbars and
                    ' empty grid area do nothing, and the loop ends when the parent chain runs
                    ' out.
                    If element.GetType() Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        btnOK_Click(Nothing, Nothing)
                        Exit While
                    ElseIf element.GetType() Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                        'Here you could also check if the actual (super) parent of the header is RowUIElement then its a Group By Item
                    ElseIf element.Control.GetType() Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    End If

                    element = element.Parent

                End While

            End If

        Catch ex As Exception
            ' Unlike the other handlers, this one reports only the message, without a code prefix
            ' or stack trace.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


End Class
