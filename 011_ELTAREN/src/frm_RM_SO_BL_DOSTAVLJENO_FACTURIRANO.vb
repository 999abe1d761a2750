' Shows, per article, how much of a linked order, bill or service order was delivered against how
' much was invoiced. The constructor fills m_Filter and fixes the mode. LoadData runs action 609
' when the form loads. SetFilter then narrows the kept view by mode and search text without
' querying again. The form is view-only, because OK is always hidden.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Per article of one order, bill or service order: quantity delivered by warehouse documents against
''' quantity invoiced, and the difference ODSTUPANJE (frm_BASE_DB_Get 609, RM_OTPREMLJENO_FACTURIRANO_GetBy_FILTER).
''' </summary>
Public Class frm_RM_SO_BL_DOSTAVLJENO_FACTURIRANO

    Private m_Filter As New BASE_FILTER
    Private m_dvImput As DataView
    Private m_iMode As Integer

    ''' <param name="iMode">1 lists every article; any other value only those with a difference</param>
    Public Sub New(ByVal bSelectMode As Boolean, ByVal oSellerOrder As FIN_SellerOrder, ByVal oBill As FIN_Bill, ByVal oNalog As SER_Nalog, ByVal iMode As Integer)
        InitializeComponent()
        btnOK.Visible = False
        btnCANCEL.Text = "Zatvori"
        m_iMode = iMode
        If oSellerOrder IsNot Nothing Then m_Filter.SO_ID = oSellerOrder.ID
        If oBill IsNot Nothing Then m_Filter.BILL_ID = oBill.ID
        If oNalog IsNot Nothing Then m_Filter.SERVISNI_NALOG_ID = oNalog.ID
    End Sub

    Private Sub LoadData()
        Try
            ' With none of the three IDs set there is nothing to query, and the grid stays empty.
            If m_Filter.SO_ID = 0 And m_Filter.BILL_ID = 0 And m_Filter.SERVISNI_NALOG_ID = 0 Then Exit Sub
            Dim frm As New frm_BASE_DB_Get
            frm.SetAction(609, m_Filter)
            frm.ShowDialog()
            If frm.isOK Then
                ' Each successful load wraps the returned table in a new view, so the filter is
                ' applied again right after.
                m_dvImput = New DataView(CType(frm.ResObj, DataTable))
                grdItems.DataSource = m_dvImput
                SetFilter()
            Else
                SHOW_EXCEPTION_MESSAGE(frm.m_bw_ErrMess)
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub SetFilter()
        If m_dvImput Is Nothing Then Exit Sub
        ' Mode 1 starts with no condition. Any other mode keeps only rows whose difference is not
        ' zero.
        Dim sFilter As String = If(m_iMode = 1, "", "ODSTUPANJE <> 0")
        ' Quotes are doubled, and [, * and % are bracketed, so the text matches literally inside
        ' LIKE. The [ goes first, so the brackets added afterwards stay intact.
        Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        If sFind <> "" Then
            ' The OR pair is bracketed so that, once joined with AND, it binds as one term. For
            ' mode 2 and the search "vij", the filter becomes ODSTUPANJE <> 0 AND (ART_NAZIV LIKE
            ' '%vij%' OR ART_SIFRA LIKE '%vij%').
            Dim sText As String = "(ART_NAZIV LIKE '%" & sFind & "%' OR ART_SIFRA LIKE '%" & sFind & "%')"
            sFilter = If(sFilter = "", sText, sFilter & " AND " & sText)
        End If
        m_dvImput.RowFilter = sFilter
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            ' All returned columns are hidden, and then the five below are shown with their
            ' captions, widths and order.
            For Each oCol As UltraGridColumn In e.Layout.Bands(0).Columns
                oCol.Hidden = True
            Next
            GridSettingsColumns(grdItems, "ART_SIFRA", "Šifra", 80, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "ART_NAZIV", "Artikal", 250, 1, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "KOL_DOSTAVLJENO", "Otpremljeno", 100, 2, HAlign.Right, Nothing)
            GridSettingsColumns(grdItems, "KOL_FAKTURIRANO", "Fakturirano", 100, 3, HAlign.Right, Nothing)
            GridSettingsColumns(grdItems, "ODSTUPANJE", "Odstupanje", 100, 4, HAlign.Right, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    Private Sub frm_RM_SO_BL_DOSTAVLJENO_FACTURIRANO_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
        LoadData()
    End Sub

End Class
