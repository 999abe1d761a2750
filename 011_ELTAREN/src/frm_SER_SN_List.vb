' Lists work orders that belong either to one seller order or to one parent work order, with a
' search box that filters them by label. The constructor stores the source and calls SetData,
' which loads a table into m_dvImput, binds the grid to it and applies SetFilter. Typing only
' changes the view's RowFilter, so no query runs again. OK or a double click either returns the
' active row in chose mode or opens the order and reloads the list.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Work orders made from a seller order (SRV_SERVISNI_NALOZI_GetBySOID) or under a parent work order
''' (SRV_SERVISNI_NALOZI_GetByParentID). A double click opens the order (ShowServisniNalogDetail);
''' ISChanged tells the caller that an order was changed. As a chose form OK gives CHOSED_ID / CHOSED_NAME.
''' </summary>
Public Class frm_SER_SN_List

    ''' <summary>
    ''' Stays 0 unless OK is pressed in chose mode while a row is active.
    ''' </summary>
    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""
    ''' <summary>
    ''' Becomes True only outside chose mode, when the detail form reports a change, and never goes
    ''' back to False.
    ''' </summary>
    Public ISChanged As Boolean = False

    Private m_IsChoseForm As Boolean
    Private m_SellerOrder As FIN_SellerOrder
    Private m_Nalog As SER_Nalog
    ''' <summary>
    ''' View over the last loaded table. It stays Nothing when neither source was given, and
    ''' SetFilter does nothing until it is set.
    ''' </summary>
    Private m_dvImput As DataView

    Public Sub New(ByVal bIsChoseForm As Boolean, ByVal oSellerOrder As FIN_SellerOrder, ByVal oNalog As SER_Nalog)
        InitializeComponent()
        m_IsChoseForm = bIsChoseForm
        m_SellerOrder = oSellerOrder
        m_Nalog = oNalog
        btnOK.Visible = bIsChoseForm
        If Not bIsChoseForm Then btnCANCEL.Text = "Zatvori"
        SetData()
    End Sub

    Private Sub SetData()
        Try
            Dim oDAL As New DAL_DB_SERVIS(G_ConString)
            Dim dt As DataTable
            ' The seller order is checked first, so it wins when both objects are passed.
            If m_SellerOrder IsNot Nothing Then
                dt = oDAL.SERVISNI_NALOZI_GetBySOID(m_SellerOrder.ID)
            ElseIf m_Nalog IsNot Nothing Then
                dt = oDAL.SERVISNI_NALOZI_GetByParentID(m_Nalog.ID)
            Else
                ' With no source, nothing is bound and the grid stays empty.
                Exit Sub
            End If
            m_dvImput = New DataView(dt)
            grdItems.DataSource = m_dvImput
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub SetFilter()
        If m_dvImput Is Nothing OrElse Not m_dvImput.Table.Columns.Contains("SN_LABEL") Then Exit Sub
        ' Quotes are doubled for the filter literal, and [, * and % are wrapped in brackets so
        ' LIKE matches them literally. For example, a*b becomes a[*]b. The [ replacement must run
        ' first, or it would escape the brackets that the later replacements add.
        Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        ' An empty search clears the filter and shows all rows. A search of 12 gives SN_LABEL LIKE
        ' '%12%'.
        m_dvImput.RowFilter = If(sFind = "", "", "SN_LABEL LIKE '%" & sFind & "%'")
        ' The first row is activated only when none is active, so OK and Enter work without a
        ' click.
        If grdItems.Rows.Count > 0 AndAlso grdItems.ActiveRow Is Nothing Then grdItems.Rows(0).Activate()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            ' Any error in layout setup is ignored, and the grid shows with whatever settings were
            ' applied before it.
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "SN_LABEL", "Broj", 90, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "SN_DATUM_PRIJEMA", "Zaprimljen", 90, 1, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "PARTNER_NAME", "Partner", 180, 2, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "SNS_NAME", "Status", 100, 3, HAlign.Left, Nothing)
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
            ISChanged = True
            SetData()
        End If
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    Private Sub grdItems_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.DoubleClick
        ' Routed through OK, so in chose mode a double click closes the form with that row.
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
