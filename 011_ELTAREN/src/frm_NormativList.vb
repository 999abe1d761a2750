' Lists production normatives in a grid, either to hand one back to the caller or just to browse
' them. The constructor stores the chooser flag and the article, then SetData fills the grid from
' DAL_DB_NORMATIV, by article when m_OnlyArtical is set or by the search text otherwise. Enter in
' the search box runs SetData again. OK, a double-click and Enter in the grid all go through
' btnOK_Click, which fills CHOSED_ID and CHOSED_NAME only in chooser mode. A new normative is made
' on its card, and the grid reloads only when the card reports a change.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Production normatives (bills of materials). With bOnlyArtical the normatives made for the given
''' article are listed (NORMATIVS_GetByArticalID); otherwise all normatives (NORMATIVS_GetByFilter,
''' the search box as FIND_STRING), so that one can be given to the article. OK gives CHOSED_ID (NORM_ID).
''' Novi normativ opens the normative card of the chosen kind (materials or operations) in add mode, for the list's
''' article if it has one.
''' </summary>
Public Class frm_NormativList

    ''' <summary>
    ''' Set only by btnOK_Click; it stays 0 when the form is closed any other way.
    ''' </summary>
    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""

    Private m_IsChoseForm As Boolean
    Private m_Artical As FIN_Artical
    Private m_OnlyArtical As Boolean

    Public Sub New(ByVal bIsChoseForm As Boolean, ByVal oArtical As FIN_Artical, ByVal bOnlyArtical As Boolean)
        InitializeComponent()
        m_IsChoseForm = bIsChoseForm
        m_Artical = oArtical
        ' Filtering by article needs an article. True with Nothing falls back to the full list, so
        ' SetData never reads m_Artical when it is Nothing.
        m_OnlyArtical = bOnlyArtical AndAlso oArtical IsNot Nothing
        ' In browse mode OK is hidden and Cancel becomes a close button.
        btnOK.Visible = bIsChoseForm
        If Not bIsChoseForm Then btnCANCEL.Text = "Zatvori"
        If oArtical IsNot Nothing Then Me.Text = "Normativi - " & oArtical.NAZIV
        ' Runs before Load, while txtFind is still empty, so the first fill uses an empty
        ' FindString.
        SetData()
    End Sub

    Private Sub SetData()
        Try
            Dim oDAL As New DAL_DB_NORMATIV(G_ConString)
            If m_OnlyArtical Then
                grdItems.DataSource = oDAL.NORMATIVS_GetByArticalID(m_Artical.ArticleID)
            Else
                Dim oFilter As New BASE_FILTER
                ' The trimmed search text is the only filter criterion set.
                oFilter.FindString = txtFind.Text.Trim
                grdItems.DataSource = oDAL.NORMATIVS_GetByFilter(oFilter)
            End If
            ' The first row is made active, so Enter or OK works without a click.
            If grdItems.Rows.Count > 0 Then grdItems.Rows(0).Activate()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        ' Layout errors are swallowed, so the grid still shows, with its default columns.
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "NORM_ID", "ID", 60, 0, HAlign.Right, Nothing)
            GridSettingsColumns(grdItems, "NORM_NAME", "Normativ", 200, 1, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "ART_NAZIV", "Artikal", 200, 2, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "NORM_DESCRIPTION", "Opis", 200, 3, HAlign.Left, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNew.Click
        Try
            ' The dialog offers only the two kinds, so OptionChosed below is 1 or 2.
            Dim frmChose As New frm_BASE_ChoseFORM(True)
            frmChose.ADD_OPTION(1, "Normativ materijala", 0)
            frmChose.ADD_OPTION(2, "Normativ operacija", 0)
            If frmChose.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim oNormativ As New MAT_Nornativ With {.NORM_TYPE = frmChose.OptionChosed}
                ' When the list has an article, the new normative is preset to make it.
                If m_Artical IsNot Nothing Then oNormativ.ARTIKAL_ID = m_Artical.ArticleID : oNormativ.ARTIKAL_NAZIV = m_Artical.NAZIV
                ' Type 2 opens the operations card. It inherits frm_Normativ_P1, so either card
                ' fits the variable.
                Dim frm As frm_Normativ_P1 = If(oNormativ.NORM_TYPE = 2, New frm_Normativ_P2_Operacije(oNormativ, 3), New frm_Normativ_P1(oNormativ, 3))
                frm.ShowDialog()
                ' The grid reloads only when the card stored something.
                If frm.ISChanged Then SetData()
                frm.Dispose()
            End If
            frmChose.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' No active row, or browse mode, does nothing, so a double-click in browse mode just
        ' returns.
        If grdItems.ActiveRow Is Nothing OrElse Not m_IsChoseForm Then Exit Sub
        CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "NORM_ID"))
        CHOSED_NAME = GetStringValue(grdItems.ActiveRow, "NORM_NAME")
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtFind.KeyDown, grdItems.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the search box reloads the list; Enter in the grid acts as OK.
            If sender Is txtFind Then SetData() Else btnOK_Click(Nothing, Nothing)
            e.Handled = True
        ElseIf e.KeyCode = Keys.Down AndAlso sender Is txtFind Then
            grdItems.Focus()
            grdItems.PerformAction(UltraGridAction.NextRow)
            e.Handled = True
        End If
    End Sub

    Private Sub grdItems_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.DoubleClick
        btnOK_Click(Nothing, Nothing)
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
        ' The cursor starts in the search box.
        Me.ActiveControl = txtFind
    End Sub

End Class
