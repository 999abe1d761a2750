#Region "Imports"
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
#End Region

''' <summary>
''' Recapitulation of seller orders: the order lines of the period (FIN_SELLERORDERARTICALS_Get_By_Filter, the
''' caller's filter: premises, index ...) with quantity and amount totals; Ispis previews them as a sales recap
''' report. bLoadOnOpen runs the search when the window opens.
''' </summary>
Public Class frm_FIN_IZV_REKAPITULACIJA_SO

    Private m_Filter As BASE_FILTER
    Private m_dtResult As DataTable
    Private m_LoadOnOpen As Boolean
    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bLoadOnOpen As Boolean, ByVal sTitle As String)
        InitializeComponent()
        m_Filter = oFilter
        m_LoadOnOpen = bLoadOnOpen
        If sTitle <> "" Then Me.Text = sTitle
        SetDates()
    End Sub

    ''' <summary>Period from the caller's filter; without one, the current year up to today.</summary>
    Private Sub SetDates()
        dtFrom.Value = If(m_Filter.DateFrom > dtFrom.MinDate, m_Filter.DateFrom, New Date(Now.Year, 1, 1))
        dtTo.Value = If(m_Filter.DateTo > dtTo.MinDate, m_Filter.DateTo, Now)
        txtFind.Text = If(m_Filter.FindString, "")
    End Sub

    ''' <summary>Takes period and search text into the filter; refuses a period that ends before it starts.</summary>
    Private Function ReadFilter() As Boolean
        If dtFrom.Value.Date > dtTo.Value.Date Then
            MessageBox.Show("Datum od ne može biti veći od datuma do!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        m_Filter.DateFrom = dtFrom.Value.Date
        m_Filter.DateTo = DateToMaxHour(dtTo.Value)
        m_Filter.FindString = txtFind.Text.Trim
        lblFilter.Text = "Od " & m_Filter.DateFrom.ToString("dd.MM.yyyy.") & " do " & m_Filter.DateTo.ToString("dd.MM.yyyy.") & If(m_Filter.FindString <> "", ", traži: " & m_Filter.FindString, "")
        Return True
    End Function

    Private Function SumColumn(ByVal sColumn As String) As Double
        Dim d As Double = 0
        If m_dtResult IsNot Nothing AndAlso m_dtResult.Columns.Contains(sColumn) Then
            For Each oRow As DataRow In m_dtResult.Rows
                If Not IsDBNull(oRow(sColumn)) Then d += CDbl(oRow(sColumn))
            Next
        End If
        Return d
    End Function

    Private Sub frm_FIN_IZV_REKAPITULACIJA_SO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        If m_LoadOnOpen Then btnFind_Click(Nothing, Nothing)
    End Sub

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        Try
            If Not ReadFilter() Then Exit Sub
            m_dtResult = New DAL_DB_FINANCE(G_ConString).SELLERORDERARTICALS_Get_By_Filter(m_Filter)
            grdItems.DataSource = m_dtResult
            lblTotal.Text = "Stavki: " & m_dtResult.Rows.Count & "   količina: " & DoubleToString(SumColumn("SOA_COUNT")) & "   iznos: " & DoubleToString(SumColumn("SOA_TOTAL"))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            If m_dtResult Is Nothing OrElse m_dtResult.Rows.Count = 0 Then
                MessageBox.Show("Nema podataka za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frmRep As New frm_Report
            If frmRep.FIN_ISPIS_REK_PROD_ARTIKALA(frmRep.rptViewer.LocalReport, m_dtResult, Me.Text & ": " & lblFilter.Text) Then frmRep.ShowDialog()
            frmRep.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
