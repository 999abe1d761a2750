' Shows work order types, either as a picker or as a plain list. SetData reads all types once into
' m_dvImput and binds the grid to that DataView. After that, each change in the search box only
' rebuilds RowFilter through SetFilter, with no new database call. OK, Enter in either control and
' double click all go through btnOK_Click, which fills CHOSED_ID and CHOSED_NAME only in chose
' mode.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Work order type picker (SRV_SERVISNINALOZI_VRSTA_GetAll). OK gives CHOSED_ID / CHOSED_NAME;
''' with bShowAll the list opens as given, otherwise only types that are not set inactive
''' (SNV_IS_ACTIVE, where the column is there).
''' </summary>
Public Class frm_SER_VrstaLista_ORG

    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""

    Private m_IsChoseForm As Boolean
    ''' <summary>
    ''' Holds bShowAll. When True, the filter on SNV_IS_ACTIVE is skipped.
    ''' </summary>
    Private m_ShowInactive As Boolean
    ''' <summary>
    ''' Stays Nothing until SetData succeeds. SetFilter exits while it is Nothing, for example after
    ''' a failed load.
    ''' </summary>
    Private m_dvImput As DataView

    Public Sub New(ByVal bIsChoseForm As Boolean, ByVal bShowAll As Boolean)
        InitializeComponent()
        m_IsChoseForm = bIsChoseForm
        m_ShowInactive = bShowAll
        btnOK.Visible = bIsChoseForm
        If Not bIsChoseForm Then btnCANCEL.Text = "Zatvori"
        SetData()
    End Sub

    Private Sub SetData()
        Try
            Dim oDAL As New DAL_DB_SERVIS(G_ConString)
            m_dvImput = New DataView(oDAL.SERVISNINALOZI_VRSTA_GetAll())
            grdItems.DataSource = m_dvImput
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub SetFilter()
        If m_dvImput Is Nothing Then Exit Sub
        Dim oTerms As New List(Of String)
        ' A null SNV_IS_ACTIVE counts as active through ISNULL(..., 1). Converting to Int32 lets
        ' the value be compared with 1, so only a value of 0 hides the row.
        If Not m_ShowInactive AndAlso m_dvImput.Table.Columns.Contains("SNV_IS_ACTIVE") Then oTerms.Add("ISNULL(CONVERT(SNV_IS_ACTIVE, 'System.Int32'), 1) = 1")
        ' Makes the search text literal inside a LIKE pattern: quotes are doubled and [, * and %
        ' are wrapped in brackets. Example: a*b becomes the pattern %a[*]b%.
        Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        If sFind <> "" Then oTerms.Add("SNV_NAME LIKE '%" & sFind & "%'")
        ' With no terms the joined filter is empty, and the view shows every row.
        m_dvImput.RowFilter = String.Join(" AND ", oTerms)
        ' The first row is activated only when no row is active yet.
        If grdItems.Rows.Count > 0 AndAlso grdItems.ActiveRow Is Nothing Then grdItems.Rows(0).Activate()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "SNV_NAME", "Vrsta", 250, 0, HAlign.Left, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If grdItems.ActiveRow Is Nothing OrElse Not m_IsChoseForm Then Exit Sub
        CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "SNV_ID"))
        CHOSED_NAME = GetStringValue(grdItems.ActiveRow, "SNV_NAME")
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtFind.KeyDown, grdItems.KeyDown
        ' Here Enter always acts as OK, because the search filters while typing and needs no
        ' reload.
        If e.KeyCode = Keys.Enter Then
            btnOK_Click(Nothing, Nothing)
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
        Me.ActiveControl = txtFind
    End Sub

End Class
