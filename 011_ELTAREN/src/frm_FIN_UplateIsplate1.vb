#Region "Imports"
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
#End Region

''' <summary>
''' Payments in and out (FIN_TRANSACTIONS_Get_By_Filter on the caller's filter plus period, search text and
''' direction: all / payments in / payments out) with the total; a double click opens the transaction
''' (ShowTransactionDetail), or in a choose form (bIsChoseForm) returns it in CHOSED_ID with OK. bLoadOnOpen runs the
''' search when the window opens.
''' </summary>
Public Class frm_FIN_UplateIsplate1

    Private m_Filter As BASE_FILTER
    Private m_dtResult As DataTable
    Private m_IsChoseForm As Boolean
    Private m_LoadOnOpen As Boolean
    Public CHOSED_ID As Integer
    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bIsChoseForm As Boolean, ByVal bLoadOnOpen As Boolean)
        InitializeComponent()
        m_Filter = oFilter
        m_IsChoseForm = bIsChoseForm
        m_LoadOnOpen = bLoadOnOpen
        SetDates()
        cmbUplata.DropDownStyle = ComboBoxStyle.DropDownList
        cmbUplata.Items.AddRange(New Object() {"Sve", "Uplate", "Isplate"})
        cmbUplata.SelectedIndex = If(m_Filter.UPLATA_INDEX >= 0 And m_Filter.UPLATA_INDEX <= 2, m_Filter.UPLATA_INDEX, 0)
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

    Private Sub frm_FIN_UplateIsplate1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        If m_LoadOnOpen Then btnFind_Click(Nothing, Nothing)
    End Sub

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        Try
            If Not ReadFilter() Then Exit Sub
            m_Filter.IS_UPLATA = True
            m_Filter.UPLATA_INDEX = cmbUplata.SelectedIndex
            m_dtResult = New DAL_DB_FINANCE(G_ConString).TRANSACTIONS_Get_By_Filter(m_Filter)
            grdItems.DataSource = m_dtResult
            lblTotal.Text = "Transakcija: " & m_dtResult.Rows.Count & "   ukupno: " & DoubleToString(SumColumn("TR_IZNOS"))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub OpenActive()
        If grdItems.ActiveRow Is Nothing Then
            MessageBox.Show("Odaberite transakciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim iID As Integer = GetValue(grdItems.ActiveRow, "TR_ID")
        If m_IsChoseForm Then
            CHOSED_ID = iID
            DialogResult = DialogResult.OK
        ElseIf ShowTransactionDetail(iID) Then
            btnFind_Click(Nothing, Nothing)
            GridRowSelect(grdItems, iID, "TR_ID")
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
            If grdItems.ActiveRow IsNot Nothing Then OpenActive()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
