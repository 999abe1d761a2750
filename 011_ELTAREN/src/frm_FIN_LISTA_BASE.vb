#Region "Imports"
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
#End Region

''' <summary>
''' A finance list of a period (the base of frm_FIN_UlazniRacunAdministration, frm_FIN_UplateIsplate1,
''' frm_FIN_IZV_REKAPITULACIJA_SO): period and search text go into the caller's filter, the list comes from the
''' subclass's procedure (LoadList) with its totals line; Otvori / double click opens the row's document (OpenDetail),
''' or in a choose form returns its id in CHOSED_ID with OK; Ispis previews the list (PrintList).
''' </summary>
Public Class frm_FIN_LISTA_BASE

    Protected m_Filter As BASE_FILTER
    Protected m_dtResult As DataTable
    Protected m_IsChoseForm As Boolean
    Protected m_LoadOnOpen As Boolean
    Public CHOSED_ID As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>Period from the caller's filter; without one, the current year up to today.</summary>
    Protected Sub SetFilter(ByVal oFilter As BASE_FILTER, ByVal bIsChoseForm As Boolean, ByVal bLoadOnOpen As Boolean)
        m_Filter = oFilter
        m_IsChoseForm = bIsChoseForm
        m_LoadOnOpen = bLoadOnOpen
        dtFrom.Value = If(m_Filter.DateFrom > dtFrom.MinDate, m_Filter.DateFrom, New Date(Now.Year, 1, 1))
        dtTo.Value = If(m_Filter.DateTo > dtTo.MinDate, m_Filter.DateTo, Now)
        txtFind.Text = If(m_Filter.FindString, "")
    End Sub

    Protected Overridable Function LoadList() As DataTable
        Return New DataTable
    End Function

    Protected Overridable Function TotalText() As String
        Return "Stavki: " & m_dtResult.Rows.Count
    End Function

    ''' <summary>The id column of a row and the opening of its document; False: nothing changed.</summary>
    Protected Overridable Function IdColumn() As String
        Return ""
    End Function

    Protected Overridable Function OpenDetail(ByVal iID As Integer) As Boolean
        Return False
    End Function

    Protected Overridable Function PrintList(ByVal frmRep As frm_Report) As Boolean
        Return False
    End Function

    Protected Function SumColumn(ByVal sColumn As String) As Double
        Dim d As Double = 0
        If m_dtResult IsNot Nothing AndAlso m_dtResult.Columns.Contains(sColumn) Then
            For Each oRow As DataRow In m_dtResult.Rows
                If Not IsDBNull(oRow(sColumn)) Then d += CDbl(oRow(sColumn))
            Next
        End If
        Return d
    End Function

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

    Private Sub frm_FIN_LISTA_BASE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        If m_LoadOnOpen Then btnFind_Click(Nothing, Nothing)
    End Sub

    Protected Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        Try
            If Not ReadFilter() Then Exit Sub
            m_dtResult = LoadList()
            grdItems.DataSource = m_dtResult
            lblTotal.Text = TotalText()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub OpenActive()
        If grdItems.ActiveRow Is Nothing Then
            MessageBox.Show("Odaberite stavku!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim iID As Integer = GetValue(grdItems.ActiveRow, IdColumn())
        If m_IsChoseForm Then
            CHOSED_ID = iID
            DialogResult = DialogResult.OK
        ElseIf OpenDetail(iID) Then
            btnFind_Click(Nothing, Nothing)
            GridRowSelect(grdItems, iID, IdColumn())
        End If
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Try
            OpenActive()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdItems_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        Try
            If grdItems.ActiveRow IsNot Nothing AndAlso btnOpen.Visible Then OpenActive()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Previews the list; refuses an empty list.</summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            If m_dtResult Is Nothing OrElse m_dtResult.Rows.Count = 0 Then
                MessageBox.Show("Nema podataka za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frmRep As New frm_Report
            If PrintList(frmRep) Then frmRep.ShowDialog()
            frmRep.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
