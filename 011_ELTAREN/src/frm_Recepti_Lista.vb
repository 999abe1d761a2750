''' <summary>
''' List of prescriptions (recepti) of a period, filled by RECEPTI_Get_By_Filter (date range and search text of the
''' filter). A double click or Detalji opens the prescription card; in choose mode Odaberi returns the active row
''' (CHOSED_ID, CHOSED_NAME) with OK.
''' </summary>
Public Class frm_Recepti_Lista

    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""
    Public ISChanged As Boolean = False
    Private m_Filter As BASE_FILTER
    Private m_IsChoseForm As Boolean

    ''' <param name="oFilter">starting filter (an empty one lists the current month)</param>
    ''' <param name="bIsChoseForm">Odaberi returns the chosen row</param>
    ''' <param name="bMultiSelect">several rows may be selected</param>
    ''' <param name="bShowAdministration">Detalji opens the card</param>
    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bIsChoseForm As Boolean, ByVal bMultiSelect As Boolean, ByVal bShowAdministration As Boolean)
        InitializeComponent()
        ScaleLayout()
        m_Filter = If(oFilter, New BASE_FILTER)
        m_IsChoseForm = bIsChoseForm
        btnSave.Visible = bIsChoseForm
        btnDetail.Visible = bShowAdministration
        dtOd.Value = If(m_Filter.DateFrom > DateTimePicker.MinimumDateTime, m_Filter.DateFrom, DateSerial(Today.Year, Today.Month, 1))
        dtDo.Value = If(m_Filter.DateTo > DateTimePicker.MinimumDateTime, m_Filter.DateTo, Today)
        txtFind.Text = m_Filter.FindString
    End Sub

    Private Sub RefreshData()
        m_Filter.DateFrom = dtOd.Value.Date
        m_Filter.DateTo = dtDo.Value.Date.AddDays(1).AddSeconds(-1)
        m_Filter.FindString = txtFind.Text.Trim
        Dim oDB As New DAL_DB_FINANCE(G_ConString)
        grdItems.DataSource = oDB.RECEPTI_Get_By_Filter(m_Filter)
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            RefreshData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click
        Try
            RefreshData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDetail_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDetail.Click, grdItems.DoubleClick
        Try
            If grdItems.ActiveRow Is Nothing Then Exit Sub
            If m_IsChoseForm AndAlso sender Is grdItems Then
                btnSave_Click(sender, e)
            ElseIf ShowReceptDetail(GetValue(grdItems.ActiveRow, "RCPT_ID")) Then
                ISChanged = True
                RefreshData()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        CHOSED_ID = GetValue(grdItems.ActiveRow, "RCPT_ID")
        CHOSED_NAME = GetStringValue(grdItems.ActiveRow, "RCPT_LABEL")
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
