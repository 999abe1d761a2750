' Lists the printer models returned by DAL_DB_BASE_MODUL.TISKACI_GetAll and, in picker mode,
' returns the chosen one. The OK button is visible only in picker mode. Callers read CHOSED_ID,
' CHOSED_NAME and CHOSED_ROW after ShowDialog returns OK.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Receipt printer models the POS printing knows (MP_TISKACI_GetAll: ts_id_pk, ts_name, ts_description). As a
''' picker Odaberi gives CHOSED_ID / CHOSED_NAME and the grid row CHOSED_ROW.
''' </summary>
Public Class frm_MP_TiskaciLista

    ''' <summary>
    ''' Stays 0 until a row is chosen.
    ''' </summary>
    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""
    Public CHOSED_ROW As UltraGridRow
    Private m_IsChoseForm As Boolean

    Public Sub New(ByVal bIsChoseForm As Boolean)
        InitializeComponent()
        m_IsChoseForm = bIsChoseForm
        btnOK.Visible = bIsChoseForm
        Try
            Dim oDAL As New DRATATO.DAL_DB_BASE_MODUL(G_ConString)
            ' If loading fails the message is shown and the grid stays empty.
            grdItems.DataSource = oDAL.TISKACI_GetAll()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdItems_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "ts_name", "Pisač", 150, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "ts_description", "Opis", 300, 1, HAlign.Left, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking the grid runs this same handler; in browse mode, or with no active row,
    ''' nothing is set and the dialog stays open.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click, grdItems.DoubleClick
        If Not m_IsChoseForm OrElse grdItems.ActiveRow Is Nothing Then Exit Sub
        CHOSED_ROW = grdItems.ActiveRow
        CHOSED_ID = CInt(GetValue(CHOSED_ROW, "ts_id_pk"))
        CHOSED_NAME = GetStringValue(CHOSED_ROW, "ts_name")
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        panBottom.BackColor = Var_Color_PanelBackground
    End Sub

End Class
