' Loads the daily takings for one filter period and shows them in a grid. It can also preview them
' as a report. The constructor stores the filter and the recap flag, builds the caption, then
' calls SetData once. The flag picks the recap or the plain DAL_DB_FINANCE procedure. The first
' table goes to the grid, and the whole data set stays in m_dsResult, so printing reuses it
' without querying again. The recap flag also picks the matching frm_Report method, and the same
' caption text appears above the grid and in the report.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Reporting.WinForms

''' <summary>
''' Daily cash report of a business premises / payment device for the filter's period: the takings by payment
''' type (FIN_DNEVNI_UTRZAK, tables PT, KORISNIK, TAXES, GOTOVINA) or, with bRekapitulacija, the recap
''' (FIN_DNEVNI_UTRZAK_REKAPITULACIJA). The grid shows the takings by payment type; Ispis previews the report.
''' </summary>
Public Class frm_MP_DNEVNI_BLAG_IZVJESTAJ_ORIG

    Private m_Filter As BASE_FILTER
    Private m_Rekapitulacija As Boolean
    ''' <summary>
    ''' Set only by SetData; stays Nothing if the query threw, which btnOK_Click checks before
    ''' printing.
    ''' </summary>
    Private m_dsResult As DataSet

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bRekapitulacija As Boolean)
        InitializeComponent()
        m_Filter = oFilter
        m_Rekapitulacija = bRekapitulacija
        btnCANCEL.Text = "Zatvori"
        txtFind.Visible = False
        lblFind.Text = GetFilterText()
        ' SetData must run after both fields are set, since it reads m_Filter and
        ' m_Rekapitulacija.
        SetData()
    End Sub

    Private Function GetFilterText() As String
        ' Both ends are printed as day.month.year. followed by hour:minute, so a period within one
        ' day shows two times on the same date.
        Dim s As String = "Od " & m_Filter.DateFrom.ToString("dd.MM.yyyy. HH:mm") & " do " & m_Filter.DateTo.ToString("dd.MM.yyyy. HH:mm")
        ' The premises and the device are appended only when non-empty, giving for example "Od …
        ' do …, poslovni prostor X".
        If m_Filter.POSLOVNI_PROSTOR <> "" Then s &= ", poslovni prostor " & m_Filter.POSLOVNI_PROSTOR
        If m_Filter.NAPLATNI_UREDJAJ <> "" Then s &= ", naplatni uređaj " & m_Filter.NAPLATNI_UREDJAJ
        Return s
    End Function

    Private Sub SetData()
        Try
            Dim oDAL As New DAL_DB_FINANCE(G_ConString)
            m_dsResult = If(m_Rekapitulacija, oDAL.FIN_DNEVNI_UTRZAK_REKAPITULACIJA(m_Filter), oDAL.FIN_DNEVNI_UTRZAK(m_Filter))
            ' With no tables the grid keeps no data source and the print button stays disabled.
            If m_dsResult.Tables.Count > 0 Then grdItems.DataSource = m_dsResult.Tables(0)
            btnOK.Enabled = m_dsResult.Tables.Count > 0
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, False)
            For Each oCol As UltraGridColumn In e.Layout.Bands(0).Columns
                ' Only Decimal and Double columns are reformatted: for example 1234.5 shows as
                ' 1,234.50 (separators follow the current culture), right-aligned.
                If oCol.DataType Is GetType(Decimal) OrElse oCol.DataType Is GetType(Double) Then
                    oCol.Format = "#,##0.00"
                    oCol.CellAppearance.TextHAlign = HAlign.Right
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Try
            If m_dsResult Is Nothing Then Exit Sub
            Dim frmRep As New frm_Report
            Dim bOK As Boolean
            ' The report method must match the procedure SetData used, because each expects the
            ' table layout its procedure returns.
            If m_Rekapitulacija Then
                bOK = frmRep.MP_ISPIS_DnevniUtrzakRekapitulacija(frmRep.rptViewer.LocalReport, m_dsResult, GetFilterText())
            Else
                bOK = frmRep.MP_ISPIS_DnevniUtrzak(frmRep.rptViewer.LocalReport, m_dsResult, GetFilterText())
            End If
            ' The preview opens only when the report method reports success; otherwise the form is
            ' just disposed.
            If bOK Then frmRep.ShowDialog()
            frmRep.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
    End Sub

End Class
