' Shows bill specification rows from a shared cached table in a pick-list dialog, narrowed by a
' filter chosen through the constructor argument, and returns the chosen row's id and name. The
' constructor stores the list type before calling SetData. SetData binds the grid first, loading
' the cache if it is empty, and only then applies the filter, because the filter needs the
' DataView that the refresh creates. Enter, a double-click on a cell and the OK button all copy
' the active row into CHOSED_ID and CHOSED_NAME and close with OK.
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinSchedule
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinListView
Imports System.Math
Imports System.io
Imports Infragistics.Documents.Excel
Imports Infragistics.Win.Misc
Public Class frm_BASE_BillTypeLista

    ''' <summary>
    ''' View over the shared cached table; row filters are set on this view, so the underlying table
    ''' is not changed by filtering.
    ''' </summary>
    Dim m_dvImput As DataView
    Dim m_Filter As String
    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""
    ''' <summary>
    ''' Only the values 1, 2 and 4 select a filter; any other value leaves every row visible.
    ''' </summary>
    Dim m_ListaTip As Integer

    Sub SetData()
        Try
            ' Must run before SetFilter; otherwise m_dvImput is still Nothing, and setting its
            ' RowFilter fails and shows the exception message.
            Me.btnRefresh_Click(Nothing, Nothing)
            Me.SetFilter()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdSelType_AfterCellActivate(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.AfterCellActivate
        Try
            ' Selecting the row and then deactivating the cell makes a click highlight the whole
            ' row instead of leaving a single cell active.
            Me.grdItems.ActiveCell.Row.Selected = True
            Me.grdItems.ActiveCell.Activated = False
        Catch ex As Exception
        End Try
    End Sub
    Private Sub grdSelType_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.AfterRowActivate
        Try
            Me.grdItems.ActiveRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub
    Private Sub grdSelType_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles grdItems.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Not Me.grdItems.ActiveRow Is Nothing Then
                Call btnOK_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub grdSelType_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.DoubleClick
        Try
            Try
                Dim pt As New Point
                pt = Cursor.Position
                pt = Me.grdItems.PointToClient(pt)

                ' Walks from the element under the cursor up through its parents, and only a cell
                ' or something inside a cell triggers OK, so double-clicking a header or an empty
                ' grid area does nothing.
                Dim uI As UIElement = Me.grdItems.DisplayLayout.UIElement.ElementFromPoint(pt)
                If Not uI Is Nothing Then
                    Do Until uI Is Nothing
                        If uI.GetType Is GetType(CellUIElement) Then
                            Call Me.btnOK_Click(Nothing, Nothing)
                            Exit Do
                        ElseIf uI.GetType Is GetType(HeaderUIElement) Then
                        Else
                            If uI.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                            End If
                        End If
                        uI = uI.Parent
                    Loop
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        Catch ex As Exception
        End Try
    End Sub
    Private Sub grdSelType_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            Call GridSettingsColors(grdItems, True)
            Call GridSettingsColumns(grdItems, "BS_NAZIV", "Naziv vrste", 200, 0, HAlign.Left, Nothing)
            Call GridSettingsColumns(grdItems, "BS_ISPIS", "Ispis na računu", 70, 1, HAlign.Left, Nothing)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            If Not Me.grdItems.ActiveRow Is Nothing Then
                ' DialogResult is set only when a row is active, so OK with no row leaves the form
                ' open.
                Me.CHOSED_ID = GetValue(Me.grdItems.ActiveRow, "BS_ID")
                Me.CHOSED_NAME = GetValue(Me.grdItems.ActiveRow, "BS_NAZIV")
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Sub SetFilter()
        Try

            If Me.m_ListaTip = 1 Then
                Me.m_Filter = " BS_IS_IRA = 1 AND BS_IS_DEFAULT=1"
                Me.m_dvImput.RowFilter = Me.m_Filter
            ElseIf Me.m_ListaTip = 2 Then
                ' Type 2 shows non-default BS_IS_IRA rows plus the single default row whose id
                ' matches the configured BILL_VRSTA_ID; if that id is 3, the default row with
                ' BS_ID 3 appears and other default rows stay hidden.
                Me.m_Filter = " (BS_IS_IRA = 1 AND BS_IS_DEFAULT=0)  OR (BS_IS_DEFAULT=1 AND BS_ID= " & G_Postavke_DB.BILL_VRSTA_ID.ToString & ")"
                Me.m_dvImput.RowFilter = Me.m_Filter
            ElseIf Me.m_ListaTip = 4 Then
                Me.m_Filter = " BS_IS_URA = 1"
                Me.m_dvImput.RowFilter = Me.m_Filter
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs)
        Try
            Me.UseWaitCursor = True
            ' The table is read from the database only while the global cache is empty; later
            ' openings reuse it, so database changes do not appear until the cache is cleared.
            If G_BILL_SPECIFICATIONS Is Nothing Then
                Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
                G_BILL_SPECIFICATIONS = DL.BILLSPECIFICATIONS_GetAll
            End If

            Me.m_dvImput = New DataView(G_BILL_SPECIFICATIONS)
            Me.grdItems.DataSource = m_dvImput
            Me.UseWaitCursor = False
        Catch ex As Exception
            ' The wait cursor is reset here too, so a failed load does not leave the form busy.
            Me.UseWaitCursor = False
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub frm_CAMP_StatusLista_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.pan2.BackColor = Var_Color_PanelBackground
        Me.pan1.BackColor = Var_Color_PanelBackground

        Me.BackColor = Var_Color_FormBackground

    End Sub

    Public Sub New(ByVal iTip As Integer)
        InitializeComponent()
        Me.m_ListaTip = iTip
        ' Data is bound and filtered here, before the form is shown; the Load handler only sets
        ' colours.
        Call Me.SetData()
    End Sub

End Class
