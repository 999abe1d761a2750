''' <summary>
''' Payment type picker: G_PAYMENT_TYPES (BASE_PAYMENTTYPES_GetAll, loaded once through action 190), active
''' types only unless bShowInactive. OK returns CHOSED_PT_ID / CHOSED_PT_NAME / CHOSED_PT_FISKAL_SIGN (the
''' fiscal sign PTF_OZNAKA: G cash, K card, T transfer, O other ...). With bShowMonri a card payment through
''' the Monri terminal can be chosen instead: CHOSED_PT_ID is then -1 and the caller runs the terminal.
''' </summary>
Public Class frm_BASE_PaymentTypeista

    Public CHOSED_PT_ID As Integer = 0
    Public CHOSED_PT_NAME As String = ""
    Public CHOSED_PT_FISKAL_SIGN As String = ""

    Private m_IsChoseForm As Boolean
    Private m_ShowInactive As Boolean
    Private m_dvImput As DataView

    Public Sub New(ByVal bIsChoseForm As Boolean, ByVal bShowAdministration As Boolean, ByVal bMultiSelect As Boolean,
                   ByVal bShowInactive As Boolean, ByVal bShowMonri As Boolean)
        InitializeComponent()
        m_IsChoseForm = bIsChoseForm
        m_ShowInactive = bShowInactive
        btnOK.Visible = bIsChoseForm
        btnMonri.Visible = bIsChoseForm And bShowMonri
        If Not bIsChoseForm Then btnCANCEL.Text = "Zatvori"
        grdItems.DisplayLayout.Override.SelectTypeRow = If(bMultiSelect, Infragistics.Win.UltraWinGrid.SelectType.Extended, Infragistics.Win.UltraWinGrid.SelectType.Single)
        SetData()
    End Sub

    Private Sub SetData()
        Try
            If G_PAYMENT_TYPES Is Nothing Then
                Dim _frm As New frm_BASE_DB_Get
                _frm.SetAction(190, Nothing)
                _frm.ShowDialog()
                If Not _frm.isOK Then
                    SHOW_EXCEPTION_MESSAGE(_frm.m_bw_ErrMess)
                    _frm.Dispose()
                    Exit Sub
                End If
                _frm.Dispose()
            End If
            m_dvImput = New DataView(G_PAYMENT_TYPES)
            grdItems.DataSource = m_dvImput
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub SetFilter()
        If m_dvImput Is Nothing Then Exit Sub
        Dim oTerms As New List(Of String)
        If Not m_ShowInactive AndAlso m_dvImput.Table.Columns.Contains("PAY_IS_ACTIVE") Then oTerms.Add("ISNULL(CONVERT(PAY_IS_ACTIVE, 'System.Int32'), 1) = 1")
        Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        If sFind <> "" Then oTerms.Add("PAY_NAME LIKE '%" & sFind & "%'")
        m_dvImput.RowFilter = String.Join(" AND ", oTerms)
        If grdItems.Rows.Count > 0 AndAlso grdItems.ActiveRow Is Nothing Then grdItems.Rows(0).Activate()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "PAY_NAME", "Način plaćanja", 220, 0, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "PTF_OZNAKA", "Fiskalna oznaka", 80, 1, Infragistics.Win.HAlign.Center, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If grdItems.ActiveRow Is Nothing OrElse Not m_IsChoseForm Then Exit Sub
        CHOSED_PT_ID = CInt(GetValue(grdItems.ActiveRow, "PAY_ID"))
        CHOSED_PT_NAME = GetStringValue(grdItems.ActiveRow, "PAY_NAME")
        CHOSED_PT_FISKAL_SIGN = GetStringValue(grdItems.ActiveRow, "PTF_OZNAKA")
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnMonri_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMonri.Click
        CHOSED_PT_ID = -1
        CHOSED_PT_NAME = "Kartica (Monri)"
        CHOSED_PT_FISKAL_SIGN = "K"
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtFind.KeyDown, grdItems.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnOK_Click(Nothing, Nothing)
            e.Handled = True
        ElseIf e.KeyCode = Keys.Down AndAlso sender Is txtFind Then
            grdItems.Focus()
            grdItems.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextRow)
            e.Handled = True
        End If
    End Sub

    Private Sub grdItems_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.DoubleClick
        btnOK_Click(Nothing, Nothing)
    End Sub

    Private Sub grdItems_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.AfterRowActivate
        Try
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frm_BASE_PaymentTypeista_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
        Me.ActiveControl = txtFind
    End Sub

End Class
