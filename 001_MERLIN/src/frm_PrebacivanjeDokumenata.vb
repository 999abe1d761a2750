''' <summary>
''' Moves the open (not yet invoiced) advances of the source database (_CON_SOURCE) into the
''' destination database (_CON_DESTINATION), in their own currency: TRANSFER_AVANSI_LIST lists
''' them up to the chosen date, TRANSFER_AVANS copies each one. Each row gets its STATUS
''' (OK / GREŠKA and the message); m_ALL_SCRIPTS_PASS is True once every listed row went over.
''' </summary>
Public Class frm_PrebacivanjeDokumenata

    Public m_ALL_SCRIPTS_PASS As Boolean = False
    Dim m_dtItems As DataTable
    Dim m_AutoStart As Boolean

    ''' <summary>
    ''' oFilter.DateTo bounds the list (Nothing: today); bAutoStart lists and transfers at once
    ''' when the form opens.
    ''' </summary>
    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bAutoStart As Boolean)
        InitializeComponent()
        m_AutoStart = bAutoStart
        Me.dtDoDatuma.Value = Now
        If oFilter IsNot Nothing AndAlso oFilter.DateTo > Date.MinValue Then Me.dtDoDatuma.Value = oFilter.DateTo
        Try
            Me.lblInfo.Text = New BASE_ConnectionString(_CON_SOURCE).Baza & "  ->  " & New BASE_ConnectionString(_CON_DESTINATION).Baza
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frm_PrebacivanjeDokumenata_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If m_AutoStart Then
            btnLoad_Click(Nothing, Nothing)
            btnTransfer_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        Try
            Dim dal As New DAL_DB_FIX(_CON_SOURCE)
            m_dtItems = dal.TRANSFER_AVANSI_LIST(DateToMaxHour(Me.dtDoDatuma.Value))
            If Not m_dtItems.Columns.Contains("STATUS") Then m_dtItems.Columns.Add("STATUS", GetType(String))
            Me.grdItems.DataSource = m_dtItems
            Me.lblInfo.Text = "Otvorenih avansa: " & m_dtItems.Rows.Count.ToString
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnTransfer_Click(sender As Object, e As EventArgs) Handles btnTransfer.Click
        If m_dtItems Is Nothing Then btnLoad_Click(Nothing, Nothing)
        If m_dtItems Is Nothing Then Exit Sub
        Dim sDestination As String = New BASE_ConnectionString(_CON_DESTINATION).Baza
        Dim dal As New DAL_DB_FIX(_CON_SOURCE)
        Dim iOK As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        For Each row As DataRow In m_dtItems.Rows
            If GetStringValue(row, "STATUS") = "OK" Then
                iOK += 1
                Continue For
            End If
            Try
                dal.TRANSFER_AVANS(GetValue(row, "BL_ID"), sDestination)
                row("STATUS") = "OK"
                iOK += 1
            Catch ex As Exception
                row("STATUS") = "GREŠKA: " & ex.Message
            End Try
        Next
        Me.Cursor = Cursors.Default
        m_ALL_SCRIPTS_PASS = (iOK = m_dtItems.Rows.Count)
        Me.lblInfo.Text = "Prebačeno " & iOK.ToString & " od " & m_dtItems.Rows.Count.ToString
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frm_PrebacivanjeDokumenata_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
