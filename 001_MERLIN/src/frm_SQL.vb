Imports System.Data.SqlClient

''' <summary>
''' Free SQL on one database (the source or the destination of the start form): the text runs as
''' it is typed; the first result set shows in the grid, otherwise the number of rows changed. An
''' error is shown in the status line and the form stays open.
''' </summary>
Public Class frm_SQL

    Dim m_ConnStr As String

    Public Sub New(ByVal sConnStr As String)
        InitializeComponent()
        m_ConnStr = sConnStr
        Me.lblConn.Text = sConnStr
    End Sub

    Private Sub btnRun_Click(sender As Object, e As EventArgs) Handles btnRun.Click
        Dim sSQL As String = If(Me.txtSQL.SelectedText.Trim <> "", Me.txtSQL.SelectedText, Me.txtSQL.Text).Trim
        If sSQL = "" Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim dt As New DataTable
            Dim iRows As Integer
            Using oConn As New SqlConnection(m_ConnStr), oCmd As New SqlCommand(sSQL, oConn)
                oCmd.CommandTimeout = 600
                oConn.Open()
                Using oReader As SqlDataReader = oCmd.ExecuteReader()
                    If oReader.FieldCount > 0 Then dt.Load(oReader)
                    iRows = oReader.RecordsAffected
                End Using
            End Using
            If dt.Columns.Count > 0 Then
                Me.grdItems.DataSource = dt
                Me.lblStatus.Text = "Redaka: " & dt.Rows.Count.ToString
            Else
                Me.grdItems.DataSource = Nothing
                Me.lblStatus.Text = "Izvršeno, promijenjeno redaka: " & Math.Max(iRows, 0).ToString
            End If
            Me.lblStatus.ForeColor = Color.Black
        Catch ex As Exception
            Me.lblStatus.Text = ex.Message
            Me.lblStatus.ForeColor = Color.Red
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frm_SQL_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F5 Then
            btnRun_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

End Class
