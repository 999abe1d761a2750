''' <summary>
''' Backup state of the database: the dates of the last full, differential, local and network backups
''' (DB_SETTINGS SYS_DATE_BACKUP_*), the local backup and Dropbox folders, a "do not show again" switch
''' (SYS_BACKUP_SKIP_INFO) and, when bShowBackup, a button that makes a backup now (BACKUP_DATABASE).
''' bWarning opens it as the reminder shown when the last local backup is older than a week.
''' </summary>
Public Class frm_BASE_BACKUP_INFO

    ''' <summary>
    ''' LoadData sets cbSkipInfo.Checked, which raises CheckedChanged. This flag stays False during
    ''' the first load, so that initial assignment does not write to the database.
    ''' </summary>
    Private m_bLoaded As Boolean

    Public Sub New(ByVal bShowBackup As Boolean, ByVal bWarning As Boolean)
        InitializeComponent()
        btnBackup.Visible = bShowBackup
        lblWarning.Visible = bWarning
    End Sub

    Private Sub frm_BASE_BACKUP_INFO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadData()
        m_bLoaded = True
    End Sub

    Private Shared Function DateText(ByVal d As Date) As String
        ' Both an unset date and any date before 1901 are shown as "-". Every other date is shown
        ' as day.month.year hours:minutes.
        If d = Date.MinValue OrElse d.Year < 1901 Then Return "-"
        Return d.ToString("dd.MM.yyyy HH:mm")
    End Function

    Public Sub LoadData()
        Try
            ' A fresh settings object stands in when none is loaded, so the property reads below
            ' never run against Nothing.
            If G_Postavke_DB Is Nothing Then G_Postavke_DB = New BASE_Postavke_System
            lblFool.Text = DateText(G_Postavke_DB.SYS_DATE_BACKUP_FOOL)
            lblDiff.Text = DateText(G_Postavke_DB.SYS_DATE_BACKUP_DIFF)
            lblLocal.Text = DateText(G_Postavke_DB.SYS_DATE_BACKUP_LOCAL)
            lblNetwork.Text = DateText(G_Postavke_DB.SYS_DATE_BACKUP_NETWORK)
            ' Appending "" turns a Nothing path into an empty string for the label.
            lblPath.Text = If(G_Postavke_LOCAL Is Nothing, "", G_Postavke_LOCAL.AUTO_BACKUP_PATH & "")
            lblDropbox.Text = If(G_Postavke_LOCAL Is Nothing, "", G_Postavke_LOCAL.DROPBOX_FOLDER & "")
            cbSkipInfo.Checked = G_Postavke_DB.SYS_BACKUP_SKIP_INFO
            Dim dLast As Date = G_Postavke_DB.SYS_DATE_BACKUP_LOCAL
            ' The same year-before-1901 test as DateText means "no backup yet". Otherwise the age
            ' is rounded by CInt, so 7.6 days shows as 8.
            lblWarning.Text = If(dLast.Year < 1901, "Sigurnosna kopija baze još nije napravljena!",
                                 "Zadnja lokalna sigurnosna kopija prije " & CInt(Now.Subtract(dLast).TotalDays) & " dana.")
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbSkipInfo_CheckedChanged(sender As Object, e As EventArgs) Handles cbSkipInfo.CheckedChanged
        If Not m_bLoaded Then Exit Sub
        Try
            ' The statement has no WHERE clause, so it sets the flag on every DB_SETTINGS row.
            ' Using closes the connection even when the command throws.
            Using conn As New SqlClient.SqlConnection(G_ConString)
                Dim cmd As New SqlClient.SqlCommand("UPDATE DB_SETTINGS SET SYS_BACKUP_SKIP_INFO = @SKIP", conn)
                cmd.Parameters.AddWithValue("@SKIP", cbSkipInfo.Checked)
                conn.Open()
                cmd.ExecuteNonQuery()
            End Using
            ' The in-memory flag is changed only after the UPDATE succeeded, so the two cannot
            ' drift apart on a database error.
            G_Postavke_DB.SYS_BACKUP_SKIP_INFO = cbSkipInfo.Checked
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnBackup_Click(sender As Object, e As EventArgs) Handles btnBackup.Click
        Try
            ' The backup goes to the local AUTO_BACKUP_PATH, or to "" when there are no local
            ' settings. The settings object is then replaced and the labels are refilled to show
            ' the new backup dates.
            BACKUP_DATABASE(If(G_Postavke_LOCAL Is Nothing, "", G_Postavke_LOCAL.AUTO_BACKUP_PATH & ""), "", True)
            G_Postavke_DB = New BASE_Postavke_System
            LoadData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Setting DialogResult on a modally shown form closes it and returns Cancel to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
