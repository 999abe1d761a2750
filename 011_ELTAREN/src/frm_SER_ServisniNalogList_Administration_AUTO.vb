' Lists work orders from a query driven by a shared BASE_FILTER, with columns for the vehicle and
' the order kind. The constructor seeds the filter and the search box, then SetData writes the
' trimmed search text and INDEX into the filter before each query. Searching always queries the
' database again; there is no local row filter. In the search box, Enter reloads and Down moves
' into the grid. In the grid, Enter acts like OK, which returns the active row or opens the order.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Work orders with vehicles and operations (the automotive / operations variant) for a filter (SRV_SERVISNI_NALOZI_Get_By_Filter); the search box is sent as
''' FIND_STRING. As a chose form OK gives CHOSED_ID (SN_ID) and CHOSED_NAME (SN_LABEL) and callers read
''' grdItems.ActiveRow; otherwise a double click opens the order (ShowServisniNalogDetail) and the
''' list is read again when it was changed.
''' </summary>
Public Class frm_SER_ServisniNalogList_Administration_AUTO

    ''' <summary>
    ''' Only the active row is returned, even when several rows are selected.
    ''' </summary>
    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""

    Private m_IsChoseForm As Boolean
    ''' <summary>
    ''' The caller's object is used when one is given, so the values SetData writes into it stay set
    ''' on that object.
    ''' </summary>
    Private m_Filter As BASE_FILTER

    ''' <param name="iTipID">order kind (SN_TIP_ID) the list keeps to when the filter names none; 0 all kinds</param>
    Public Sub New(ByVal oFilter As BASE_FILTER, Optional ByVal bIsChoseForm As Boolean = True, Optional ByVal iTipID As Integer = 0, Optional ByVal bMultiSelect As Boolean = False)
        InitializeComponent()
        ' A missing filter is replaced by a default one.
        m_Filter = If(oFilter, New BASE_FILTER)
        ' A kind already set in the filter wins. For example, filter TIP_ID 3 with iTipID 5 stays
        ' 3, while filter 0 with iTipID 5 becomes 5.
        If m_Filter.TIP_ID = 0 Then m_Filter.TIP_ID = iTipID
        m_IsChoseForm = bIsChoseForm
        btnOK.Visible = bIsChoseForm
        If Not bIsChoseForm Then btnCANCEL.Text = "Zatvori"
        ' Extended selection lets the user mark many rows, but btnOK_Click still reads only
        ' ActiveRow.
        If bMultiSelect Then grdItems.DisplayLayout.Override.SelectTypeRow = SelectType.Extended
        ' Seeds the box so that the first SetData query uses the caller's search text.
        txtFind.Text = If(m_Filter.FindString, "")
        SetData()
    End Sub

    Private Sub SetData()
        Try
            m_Filter.FindString = txtFind.Text.Trim
            ' Set on every load, so any INDEX the caller passed is overwritten.
            m_Filter.INDEX = 2 ' all orders, open and closed
            Dim oDAL As New DAL_DB_SERVIS(G_ConString)
            grdItems.DataSource = oDAL.SERVISNI_NALOZI_Get_By_Filter(m_Filter)
            ' After each reload the first row becomes active, so the previous position is lost.
            If grdItems.Rows.Count > 0 Then grdItems.Rows(0).Activate()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "SN_LABEL", "Broj", 90, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "SN_DATUM_PRIJEMA", "Zaprimljen", 90, 1, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "PARTNER_NAME", "Partner", 180, 2, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "VZ_REGISTRACIJA", "Registracija", 100, 3, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "VZ_MARKA", "Marka", 90, 3, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "VZ_MODEL", "Model", 90, 3, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "SNV_NAME", "Vrsta", 100, 4, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "SNS_NAME", "Status", 100, 5, HAlign.Left, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        If m_IsChoseForm Then
            CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "SN_ID"))
            CHOSED_NAME = GetStringValue(grdItems.ActiveRow, "SN_LABEL")
            DialogResult = Windows.Forms.DialogResult.OK
        ElseIf ShowServisniNalogDetail(CInt(GetValue(grdItems.ActiveRow, "SN_ID"))) Then
            ' The list is queried again only when the detail form reports a change.
            SetData()
        End If
    End Sub

    ''' <summary>
    ''' Both the search box and the grid use this handler, and sender tells them apart.
    ''' </summary>
    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtFind.KeyDown, grdItems.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the search box runs a new query; Enter in the grid acts as OK.
            If sender Is txtFind Then SetData() Else btnOK_Click(Nothing, Nothing)
            ' Marking the key handled keeps the control's own Enter handling from also running.
            e.Handled = True
        ElseIf e.KeyCode = Keys.Down AndAlso sender Is txtFind Then
            grdItems.Focus()
            ' Focus moves to the grid first, so NextRow steps from the active row.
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
