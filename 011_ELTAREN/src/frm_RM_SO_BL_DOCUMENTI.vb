' Lists the warehouse documents tied to a linked record and lets the user open or pick one. The
' constructor only fills m_Filter from whichever linked objects are given. The query runs in
' LoadData when the form loads, and runs again after an opened document reports a change. The
' loaded table is kept in m_dvImput, so SetFilter can narrow it by the search text without a new
' query. In select mode, OK or a double-click hands back SDZ_ID.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' The warehouse documents made for one order, bill, service order or work order (frm_BASE_DB_Get 607,
''' RM_SKL_DOK_GetBy_FILTER). The given object's ID fills the filter; a double-click opens the document.
''' In select mode OK hands back the active document in CHOSED_ID (SDZ_ID).
''' </summary>
Public Class frm_RM_SO_BL_DOCUMENTI

    Public CHOSED_ID As Integer
    ''' <summary>True once a document opened from the list was changed (the caller then reloads).</summary>
    Public ISChanged As Boolean = False

    Private m_Filter As New BASE_FILTER
    Private m_bSelectMode As Boolean
    Private m_dvImput As DataView

    ''' <param name="oWorkOrder">a WO_WorkOrder or Nothing</param>
    Public Sub New(ByVal bSelectMode As Boolean, ByVal oSellerOrder As FIN_SellerOrder, ByVal oBill As FIN_Bill, ByVal oNalog As SER_Nalog, ByVal oWorkOrder As Object)
        InitializeComponent()
        m_bSelectMode = bSelectMode
        btnOK.Visible = bSelectMode
        If Not bSelectMode Then btnCANCEL.Text = "Zatvori"
        If oSellerOrder IsNot Nothing Then m_Filter.SO_ID = oSellerOrder.ID
        If oBill IsNot Nothing Then m_Filter.BILL_ID = oBill.ID
        If oNalog IsNot Nothing Then m_Filter.SERVISNI_NALOG_ID = oNalog.ID
        ' oWorkOrder is typed Object, so its ID is read through late binding at run time. Several
        ' IDs may be set at once, and all of them go to action 607 together.
        If oWorkOrder IsNot Nothing Then m_Filter.WO_ID = oWorkOrder.ID
    End Sub

    Private Sub LoadData()
        Try
            ' Without a linked record there is nothing to list.
            If m_Filter.SO_ID = 0 And m_Filter.BILL_ID = 0 And m_Filter.SERVISNI_NALOG_ID = 0 And m_Filter.WO_ID = 0 Then Exit Sub
            ' frm_BASE_DB_Get runs the action modally, so isOK, ResObj and m_bw_ErrMess are read
            ' only after ShowDialog returns.
            Dim frm As New frm_BASE_DB_Get
            frm.SetAction(607, m_Filter)
            frm.ShowDialog()
            If frm.isOK Then
                ' Each reload replaces the view with a new one, so SetFilter is called again to
                ' reapply the current search text.
                m_dvImput = New DataView(CType(frm.ResObj, DataTable))
                grdItems.DataSource = m_dvImput
                SetFilter()
            Else
                ' On failure the grid keeps whatever it showed before.
                SHOW_EXCEPTION_MESSAGE(frm.m_bw_ErrMess)
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub SetFilter()
        If m_dvImput Is Nothing Then Exit Sub
        ' Escapes the search text for a DataView LIKE. Quotes are doubled, and [, * and % are
        ' wrapped in brackets so they match literally, e.g. "50%" becomes "50[%]". The [ is
        ' replaced first, so the brackets added later for * and % are not escaped again.
        Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        m_dvImput.RowFilter = If(sFind = "", "", "SDZ_LABEL LIKE '%" & sFind & "%' OR SD_NAZIV LIKE '%" & sFind & "%'")
        ' Keeps a row active after filtering, so OK and a double-click have a document to act on.
        If grdItems.Rows.Count > 0 AndAlso grdItems.ActiveRow Is Nothing Then grdItems.Rows(0).Activate()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            ' Every returned column is hidden first, so only the six set up below are shown, in
            ' positions 0 to 5.
            For Each oCol As UltraGridColumn In e.Layout.Bands(0).Columns
                oCol.Hidden = True
            Next
            GridSettingsColumns(grdItems, "SDZ_LABEL", "Broj", 80, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "SD_NAZIV", "Dokument", 150, 1, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "SDZ_DATE_DOCUMENT", "Datum", 90, 2, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "SKL_NAME", "Skladište", 150, 3, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "NV", "Nabavna vrijednost", 110, 4, HAlign.Right, Nothing)
            GridSettingsColumns(grdItems, "MV", "Prodajna vrijednost", 110, 5, HAlign.Right, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If grdItems.ActiveRow Is Nothing OrElse Not m_bSelectMode Then Exit Sub
        CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "SDZ_ID"))
        ' Setting DialogResult closes the modal dialog, and the caller then reads CHOSED_ID.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub grdItems_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.DoubleClick
        If m_bSelectMode Then
            btnOK_Click(Nothing, Nothing)
        ElseIf grdItems.ActiveRow IsNot Nothing Then
            ' Outside select mode the document opens in its own card. Only a reported change marks
            ' ISChanged and reloads the whole list from the database.
            If Show_RM_DocumentDetail(CInt(GetValue(grdItems.ActiveRow, "SDZ_ID"))) Then
                ISChanged = True
                LoadData()
            End If
        End If
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    Private Sub frm_RM_SO_BL_DOCUMENTI_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
        ' The query runs here rather than in the constructor, so it starts when the form is being
        ' shown.
        LoadData()
    End Sub

End Class
