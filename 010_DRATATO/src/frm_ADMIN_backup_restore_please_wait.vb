' Shows a wait dialog while a full SQL Server database backup runs through SMO on a background
' worker, then closes itself with an OK result. The constructor builds the target path, Load
' starts the worker, and DoWork runs START_BACKUP, whose SMO progress events go through
' ReportProgress to the progress bar on the UI thread. Errors from either thread are passed back
' in the shared ErrorMessage string, which RunWorkerCompleted reads to choose between a timed
' success message and an error box. A second worker zips the backup, copies it to a Dropbox folder
' and builds an FTP address, while WebClient events report upload progress and outcome.
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.SqlServer.Management.Smo
Imports System.Threading.Thread
Imports Microsoft.SqlServer.Management.Common
Imports System.Math
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window
Imports System.Net
Imports System.IO
Public Class frm_ADMIN_backup_restore_please_wait
    ''' <summary>
    ''' Guards FormClosing: until a completion handler sets this to True, every close attempt is
    ''' cancelled, so the user cannot dismiss the dialog mid-backup.
    ''' </summary>
    Private FormCloseOK As Boolean = False
    Private v_SERVER As String
    Private v_FOLDER_NAME As String
    Private v_FOLDER_FULL As String
    Private v_FILE_NAME As String
    ''' <summary>
    ''' Public so the caller can read the backup file name and full path after the dialog returns.
    ''' </summary>
    Public v_FILE_NAME_FULL As String
    Public v_FILE_NAME_FULL_PATH As String
    Private v_DB_NAME As String
    Private v_USER_NAME As String
    Private v_PASSWORD As String
    ''' <summary>
    ''' Written on the worker thread and read in the completion handlers; an empty string means
    ''' success.
    ''' </summary>
    Public ErrorMessage As String = ""
    Private v_FileContainsText As String = "BACKUP_"
    Private v_BackupSubFolder As String = "TELRAVO_Backup"
    ''' <summary>
    ''' Set from the constructor's optional argument; it is only consulted when deciding how to
    ''' close after a successful backup.
    ''' </summary>
    Private m_IsProgramExit As Boolean
    Public Sub LoadStaticStrings()
        Try
            SetControlStaticText(lblMessage, "MESSAGE_BACKUP_IN_PROGRESS", True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Public Sub New(in_SERVER As String, in_FOLDER_NAME As String, in_FILE_NAME As String, in_DB_NAME As String, in_USER_NAME As String, in_PASSWORD As String, Optional bIsProgramExit As Boolean = False)
        Try
            InitializeComponent()
            v_SERVER = in_SERVER
            v_FOLDER_NAME = in_FOLDER_NAME
            v_FILE_NAME = in_FILE_NAME
            v_DB_NAME = in_DB_NAME
            v_USER_NAME = in_USER_NAME
            v_PASSWORD = in_PASSWORD
            ' For example, "D:\Data" becomes "D:\Data\TELRAVO_Backup\", and the backup file name
            ' is appended to that.
            v_FOLDER_FULL = v_FOLDER_NAME & "\" & v_BackupSubFolder & "\"
            ' GetBackupFileName returns the name as passed, so the full path is the backup
            ' subfolder plus in_FILE_NAME.
            v_FILE_NAME_FULL = GetBackupFileName(v_FILE_NAME)
            v_FILE_NAME_FULL_PATH = v_FOLDER_FULL & v_FILE_NAME_FULL
            m_IsProgramExit = bIsProgramExit
            ' Runs after InitializeComponent, because it writes into lblMessage.
            LoadStaticStrings()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frm_db_backup_restore_please_wait_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ErrorMessage = ""
            ' bw_main is assigned a new worker here; because its handlers are attached through
            ' Handles, assigning the field wires DoWork, ProgressChanged and RunWorkerCompleted to
            ' this instance before it starts.
            bw_main = New System.ComponentModel.BackgroundWorker()
            bw_main.RunWorkerAsync()
        Catch ex As Exception

        End Try


    End Sub

    Private Sub frm_db_backup_restore_please_wait_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            If FormCloseOK = False Then
                ' Cancelling here keeps the form open; setting DialogResult later closes it only
                ' because FormCloseOK is set first.
                e.Cancel = True
            End If
        Catch ex As Exception

        End Try

    End Sub


    Private Sub START_BACKUP()
        Try
            If v_FOLDER_NAME.EndsWith("\") = False Then
                v_FOLDER_NAME = v_FOLDER_NAME & "\"
            End If
            ' CreateDirectory also creates any missing parent folders, so a new root folder plus
            ' the backup subfolder is made in one call.
            If IO.Directory.Exists(v_FOLDER_FULL) = False Then
                IO.Directory.CreateDirectory(v_FOLDER_FULL)
            End If
            ' Uses SQL authentication with the stored user name and password; SMO connects lazily
            ' when SqlBackup runs.
            Dim ConnectionToServer As New ServerConnection(v_SERVER, v_USER_NAME, v_PASSWORD)
            Dim ServerOBJ As New Microsoft.SqlServer.Management.Smo.Server(ConnectionToServer)
            Dim bkpDBFullOBJ As New Backup
            Try
                bkpDBFullOBJ.Action = BackupActionType.Database 'BackupActionType.Database = backup u potpunosti
                bkpDBFullOBJ.Database = v_DB_NAME
                bkpDBFullOBJ.Devices.AddDevice(v_FILE_NAME_FULL_PATH, DeviceType.File)
                ' Both branches take a full backup, not a differential one, whether or not the
                ' program is exiting.
                If G_APP_EXIT = True Then
                    ''sigurno ne želim diferencijal obzirom da me zanima klasikko backupiranje na prekidu programa.

                    bkpDBFullOBJ.Incremental = False  ''ne želim
                Else
                    bkpDBFullOBJ.Incremental = False  ''ne želim
                End If
                ' SMO raises PercentComplete every 5 percent, so the bar moves in steps such as 5,
                ' 10, 15 up to 100.
                bkpDBFullOBJ.PercentCompleteNotification = 5
                AddHandler bkpDBFullOBJ.PercentComplete, AddressOf BackupProgressEventHandler
                bkpDBFullOBJ.SqlBackup(ServerOBJ)
            Catch smoex As SmoException
                ErrorMessage = smoex.Message
            Catch ex As Exception
                ErrorMessage = ex.Message
            End Try
        Finally

        End Try

    End Sub

#Region "HELPER FUNCITONS"
    Public Function GetBackupFileName(in_FileName As String)
        Dim result As String = ""
        Try
            Dim v_Year As String = Now.Year
            Dim v_Month As String = Now.Month
            Dim v_Day As String = Now.Day
            Dim v_Hour As String = Now.Hour
            Dim v_Minute As String = Now.Minute
            Dim v_Second As String = Now.Second
            If v_Month.Length = 1 Then
                v_Month = "0" & v_Month
            End If
            If v_Day.Length = 1 Then
                v_Day = "0" & v_Day
            End If
            If v_Hour.Length = 1 Then
                v_Hour = "0" & v_Hour
            End If
            If v_Minute.Length = 1 Then
                v_Minute = "0" & v_Minute
            End If
            If v_Second.Length = 1 Then
                v_Second = "0" & v_Second
            End If

            ' On an exception the empty string is returned instead.
            result = in_FileName
            Return result

        Catch ex As Exception
            Return result
        End Try
    End Function
#End Region


    Private Sub BackupProgressEventHandler(ByVal sender As Object, ByVal e As PercentCompleteEventArgs)
        Try

            ' SMO raises this on the worker thread; ReportProgress marshals it to ProgressChanged
            ' on the UI thread, carrying the percent in UserState while the percentProgress
            ' argument stays 0.
            bw_main.ReportProgress(0, e.Percent)

        Catch ex As Exception

        End Try

    End Sub

    Sub bw_main_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bw_main.DoWork
        Try
            ' Must be True before the first ReportProgress call, which otherwise throws
            ' InvalidOperationException; it is set here before the backup starts.
            bw_main.WorkerReportsProgress = True

            START_BACKUP()
        Catch ex As Exception
            ErrorMessage = ex.Message
        End Try

    End Sub

    Private Sub bw_main_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bw_main.ProgressChanged
        Try
            ' UserState is an Object holding the SMO percent, converted implicitly to Integer.
            Dim percent As Integer = e.UserState
            proBackupDatabase.Value = percent
        Catch ex As Exception

        End Try

    End Sub

    Private Sub bw_main_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw_main.RunWorkerCompleted
        Dim bIsSuccess As Boolean = True
        Try
            ' Success is judged only by ErrorMessage, not by e.Error, because START_BACKUP catches
            ' its own exceptions.
            If ErrorMessage = "" Then '' provjera da li je bilo pogreške
                Dim frm_BASE_MessageboxTimer As frm_BASE_MessageboxTimer
                frm_BASE_MessageboxTimer = New frm_BASE_MessageboxTimer(SetControlStatic("Backup akcija uspješno završena", "BASE_BACKUP_OK", False))
                frm_BASE_MessageboxTimer.ShowDialog()


                ' With no Dropbox folder and incomplete FTP credentials there is nowhere to copy
                ' the backup, so the dialog closes right away.
                If G_Postavke_LOCAL.DROPBOX_FOLDER = "" And (G_Postavke_DB.FTP_USERNAME = "" Or G_Postavke_DB.FTP_PASSWORD = "") Then
                    FormCloseOK = True
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    Return
                Else

                    ' Every branch ends the same way: FormCloseOK first, then DialogResult OK,
                    ' which closes the modal dialog.
                    If bIsSuccess = True Or m_IsProgramExit = True Then
                        FormCloseOK = True
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    Else
                        FormCloseOK = True
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    End If

                End If

            Else
                MessageBox.Show(SetControlStatic("Greška", "BASE_ERROR", False) & " - " & ErrorMessage, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                FormCloseOK = True
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Return
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private WithEvents m_FTP_Client As WebClient
    Private Sub bw_ZIP_AND_COPPY_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bw_ZIP_AND_COPPY.DoWork
        Try

            Dim result As String
            ' CreateZipFile returns the zip path, or an empty string if no zip was produced, in
            ' which case nothing is copied.
            result = mod_Functions.CreateZipFile(v_FILE_NAME_FULL_PATH)
            If result <> "" Then
                ' The substring keeps the leading backslash, e.g.
                ' "C:\Data\TELRAVO_Backup\BACKUP_x.zip" gives "\BACKUP_x.zip", which supplies the
                ' separator when appended to the Dropbox folder.
                Dim file_NAME As String = result.Substring(result.LastIndexOf("\"))
                ' The final True overwrites a same-named file already in the Dropbox folder.
                My.Computer.FileSystem.CopyFile(result, G_Postavke_LOCAL.DROPBOX_FOLDER & file_NAME, True)
                ' Passes the same "BACKUP_" text that v_FileContainsText holds.
                DeleteOldestFileIfNecessary(G_Postavke_LOCAL.DROPBOX_FOLDER, "BACKUP_")

                m_FTP_Client = New WebClient()
                Dim m_FTP_address As String

                m_FTP_address = G_Postavke_DB.FTP_SERVER & file_NAME
                m_FTP_address = m_FTP_address.Replace("\", "/")

            End If
        Catch ex As Exception
            ErrorMessage = ex.Message
        End Try
    End Sub
    Private Sub myFtpUploadWebClient_UploadFileCompleted(sender As Object,
                                                         e As UploadFileCompletedEventArgs) Handles m_FTP_Client.UploadFileCompleted
        ' e.Error carries the upload's exception; it is Nothing when the upload succeeded.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message)
        Else
            MessageBox.Show("File upload complete!")

        End If
    End Sub
    Private Sub myFtpUploadWebClient_UploadProgressChanged(sender As Object,
                                                        e As UploadProgressChangedEventArgs) Handles m_FTP_Client.UploadProgressChanged
        ' Reuses the backup progress bar for the upload percent.
        proBackupDatabase.Value = e.ProgressPercentage
    End Sub

    Private Sub bw_ZIP_AND_COPPY_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw_ZIP_AND_COPPY.RunWorkerCompleted
        Try
            If ErrorMessage = "" Then
                Dim frm_BASE_MessageboxTimer As frm_BASE_MessageboxTimer
                frm_BASE_MessageboxTimer = New frm_BASE_MessageboxTimer(SetControlStatic("Akcija komprimiranja i kopiranja backupa uspješno završena", "MESSAGE_COMPRESSION_AND_COPPY_OK", False))
                frm_BASE_MessageboxTimer.ShowDialog()
            Else
                MessageBox.Show(SetControlStatic("Greška", "BASE_ERROR", False) & " - " & ErrorMessage, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' The dialog closes after either message, so failures are reported but not retried.
            FormCloseOK = True
            Me.DialogResult = System.Windows.Forms.DialogResult.OK


        Catch ex As Exception

        End Try
    End Sub

End Class
