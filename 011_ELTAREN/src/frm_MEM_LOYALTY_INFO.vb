' Shows a membership card's loyalty point rows in a grid and, above them, the point balance with
' its money value. After construction, callers pass the rows to LoadData, which binds the grid and
' then sums the rows into the label.
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Loyalty points of a membership card (frm_BASE_DB_Get action 441, LOYALTY_LIST_POINTS_TOTAL_FILTER): the rows
''' as they come and, above them, the balance (POINTS_EARNED + POINTS_SPEND) and its value in money
''' (G_Postavke_DB.MEM_LOYALTY_POINT_SPENT_RATIO).
''' </summary>
Public Class frm_MEM_LOYALTY_INFO

    Public Sub New()
        InitializeComponent()
        ' The constructor hides OK and the search box, so only the close button remains, and
        ' lblFind is reused as the balance line.
        btnOK.Visible = False
        btnCANCEL.Text = "Zatvori"
        txtFind.Visible = False
    End Sub

    Public Sub LoadData(ByVal dtPoints As DataTable)
        Try
            grdItems.DataSource = dtPoints
            Dim dTotal As Double = 0
            If dtPoints IsNot Nothing Then
                For Each oRow As DataRow In dtPoints.Rows
                    ' A value missing from a row counts as 0. Both columns are added, so spent
                    ' points lower the balance only when they are stored as negative numbers:
                    ' earned 120 and spend -20 give 100.
                    dTotal += CDbl(If(GetValue(oRow, "POINTS_EARNED"), 0)) + CDbl(If(GetValue(oRow, "POINTS_SPEND"), 0))
                Next
            End If
            ' With a balance of 100 and a ratio of 0.05, the money value is 5.00. When the table
            ' is Nothing, the balance shows 0.
            lblFind.Text = "Stanje bodova: " & dTotal.ToString("#,##0.##") & "  (" & DoubleToString(Math.Round(dTotal * G_Postavke_DB.MEM_LOYALTY_POINT_SPENT_RATIO, 2)) & " " & G_Postavke_DB.VALUTA & ")"
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            ' Any error while styling the grid is ignored.
            GridSettingsColors(grdItems, True)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
    End Sub

End Class
