' Runs every .sql file under a chosen folder against a SQL Server database and records a per-file
' result in a two-column table (FILE, RESULT) bound to the grid. The connection string and folder
' are kept in application settings. LoadConnString_To_Controls splits the connection string into
' the server, database, user and password boxes through BASE_ConnectionString. Execution happens
' on a BackgroundWorker that splits each script at GO lines and runs each batch over the shared
' Connection. It writes the collected error text, or "OK", back into the table on the UI thread
' while a modal progress form follows the row index. The same list can instead be written out as a
' batch file of sqlcmd calls or exported to an Excel worksheet.
Imports Infragistics.Win.UltraWinGrid
Imports System.IO
Imports System.Text
Imports Infragistics.Documents.Excel
Imports System.Data.SqlClient.SqlConnection
Imports System.Data.SqlClient


Public Class S_T_A_R_T_U__F_O_R_M
    ''' <summary>
    ''' Set from the label by LoadConnString_To_Controls and rebuilt from the text boxes by
    ''' DBase_TestConnection; the worker opens its connection with whichever value was set last.
    ''' </summary>
    Dim m_ConnectionString As String
    ''' <summary>
    ''' Parsed parts of the current connection string; the batch file takes its credentials from
    ''' here, not from the text boxes.
    ''' </summary>
    Dim m_ConnObject As BASE_ConnectionString
    ''' <summary>
    ''' Stays Nothing until UcitajFileove first runs; Button5_Click relies on that to decide whether
    ''' to load the list itself.
    ''' </summary>
    Dim m_list As List(Of String)
    Public m_SQL_PATH As String
    ''' <summary>
    ''' Replaced by a new instance on every load rather than cleared, so the grid must be rebound
    ''' afterwards.
    ''' </summary>
    Dim m_dtItems As New DataTable
    Public m_ALL_SCRIPTS_PASS As Boolean = False
    ''' <summary>
    ''' True after each load and False once the worker has processed a file; Button3_Click uses it
    ''' to decide whether to offer the rerun choice.
    ''' </summary>
    Dim _IS_FIRST As Boolean = True
    ''' <summary>
    ''' Created anew by each worker run and disposed in that run's Finally block; OpenConnection
    ''' opens it only when it is closed.
    ''' </summary>
    Public Connection As SqlClient.SqlConnection
    Private _FRM_PROGRESS As frm_HELP_PROGRES
    ''' <summary>
    ''' Reset at the start of every pass, so after a run it counts only the files that failed in the
    ''' last pass.
    ''' </summary>
    Dim _ERROR_NUM As Integer
    ''' <summary>
    ''' Chosen by Button3_Click and cleared by the worker after its first pass, so later passes
    ''' rerun only rows not marked "OK".
    ''' </summary>
    Dim m_RUN_ALL As Boolean

    ''' <summary>
    ''' New rows get a DBNull RESULT, which GetStringValue later reads as "".
    ''' </summary>
    Sub Create_DataSource()
        Try
            m_dtItems = New DataTable
            m_dtItems.Columns.Add("FILE", GetType(System.String))
            m_dtItems.Columns.Add("RESULT", GetType(System.String))

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Any row whose RESULT is not exactly "OK" leaves the flag False; an empty table sets it True.
    ''' </summary>
    Sub checkAreAllScriptPassed()
        Try
            m_ALL_SCRIPTS_PASS = False
            For i As Integer = 0 To m_dtItems.Rows.Count - 1
                If Not (m_dtItems.Rows(i)("RESULT") = "OK") Then
                    Exit Sub
                End If
            Next
            m_ALL_SCRIPTS_PASS = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' A blank entry in the edit dialog is ignored; an accepted string is parsed into the boxes and
    ''' saved to settings at once.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles Button1.Click
        Try
            Dim frm As New frm_Edit(Me.lblConnectionStringTest.Text)
            If (frm.ShowDialog = Windows.Forms.DialogResult.OK) Then
                If frm.txtIMPUT.Text.Trim <> "" Then
                    Me.lblConnectionStringTest.Text = frm.txtIMPUT.Text.Trim
                    Me.LoadConnString_To_Controls()
                    Me.SAVE_Settings()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Also copies the folder label into m_SQL_PATH so the field and the saved setting agree.
    ''' </summary>
    Sub SAVE_Settings()
        Try


            Me.m_SQL_PATH = Me.lbl_SQLPath.Text

            My.Settings.ConnString = Me.lblConnectionStringTest.Text
            My.Settings.FolderPath = Me.lbl_SQLPath.Text
            My.Settings.Save()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' m_ConnectionString is updated before parsing, so if BASE_ConnectionString throws, the field
    ''' holds the new string while the boxes keep their old values.
    ''' </summary>
    Sub LoadConnString_To_Controls()
        Try
            m_ConnectionString = Me.lblConnectionStringTest.Text.Trim
            m_ConnObject = New BASE_ConnectionString(m_ConnectionString)
            txt_server.Text = m_ConnObject.Server
            txt_dbase.Text = m_ConnObject.Baza
            txt_user.Text = m_ConnObject.User
            txt_pswd.Text = m_ConnObject.Password
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs after the constructor, which has already saved its values, so the labels are read back
    ''' from those settings. A blank saved folder falls back to SQL_DATA under the executable's
    ''' directory.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Me.lblConnectionStringTest.Text = My.Settings.ConnString
            Me.LoadConnString_To_Controls()
            If My.Settings.FolderPath = "" Then
                Me.lbl_SQLPath.Text = My.Application.Info.DirectoryPath + "\SQL_DATA\"
            Else
                Me.lbl_SQLPath.Text = My.Settings.FolderPath
            End If
            Me.UcitajFileove(Nothing, Nothing)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btn_test_Click(sender As Object, e As EventArgs) Handles btn_test.Click
        Dim bRes As Boolean = DBase_TestConnection()
        If bRes Then
            MessageBox.Show("Povezivanje na bazu podataka uspješno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' All four boxes must be filled. The string is rebuilt from the boxes and proven by opening
    ''' and closing a connection. On success it becomes the current string in the label, but it is
    ''' not written to settings here.
    ''' </summary>
    Function DBase_TestConnection() As Boolean
        If (Me.txt_server.Text.Trim = "") Or _
        (Me.txt_dbase.Text.Trim = "") Or _
        (Me.txt_user.Text.Trim = "") Or (Me.txt_pswd.Text.Trim = "") Then
            MessageBox.Show("Popunite sve vrijednosti za pristup bazi podataka i pokušajte ponovno!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        m_ConnectionString = "server=" & txt_server.Text & ";database=" & _
                                        txt_dbase.Text & ";uid=" & txt_user.Text & _
                                    ";pwd=" & txt_pswd.Text & ";"
        Dim dal As New DAL_Common(m_ConnectionString)
        Try
            dal.OpenConnection()
            dal.CloseConnection()
            Me.lblConnectionStringTest.Text = Me.m_ConnectionString
            Me.LoadConnString_To_Controls()
            Return True
        Catch ex As Exception
            MessageBox.Show("Povezivanje na bazu podataka nije uspješno!" & vbCrLf & ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Choosing a folder reloads the file list and saves settings; cancelling leaves both
    ''' untouched.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As System.EventArgs) Handles Button2.Click
        Try
            Dim sPath As String = Me.lbl_SQLPath.Text
            Dim dialog As New FolderBrowserDialog
            If (dialog.ShowDialog = Windows.Forms.DialogResult.OK) Then
                Me.lbl_SQLPath.Text = dialog.SelectedPath
                Me.m_SQL_PATH = dialog.SelectedPath
                Me.UcitajFileove(Nothing, Nothing)
                Me.SAVE_Settings()
            Else
                Exit Sub
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Walks the tree depth-first with a stack. Folders that cannot be read are skipped silently.
    ''' Because the stack is last-in first-out, subfolders are visited in reverse listing order:
    ''' with subfolders B and C listed in that order, C's files come before B's.
    ''' </summary>
    Function GetFilesRecursive(initial As String) As List(Of String)
        Dim result As New List(Of String)  ' This will store the complete list of valid files that are eventually returned

        Dim stack As New Stack(Of String)  ' A stack is used to process the directory tree without recursion
        stack.Push(initial)  ' Add the initial directory

        Do While (stack.Count > 0)  ' While there are directories to process
            Dim dir As String = stack.Pop
            Try
                result.AddRange(Directory.GetFiles(dir, "*.sql"))  ' Add all immediate file paths

                For Each directoryName As String In Directory.GetDirectories(dir)
                    stack.Push(directoryName)
                Next

            Catch ex As Exception
            End Try
        Loop

        Return result
    End Function
    ''' <summary>
    ''' Rebuilds the table with one row per file and an empty RESULT, then rebinds the grid. Setting
    ''' _IS_FIRST means the next run treats every file as new.
    ''' </summary>
    Private Sub UcitajFileove(sender As Object, e As System.EventArgs) Handles btnLoad.Click
        Try
            Create_DataSource()
            m_list = GetFilesRecursive(Me.lbl_SQLPath.Text)

            For i As Integer = 0 To m_list.Count - 1
                Dim row As DataRow = m_dtItems.Rows.Add()
                row("FILE") = m_list(i)
            Next
            Me.grdItems.DataSource = m_dtItems
            Me._IS_FIRST = True
            Me.grdItems.Text = "Broj stavki u listi " & m_dtItems.Rows.Count.ToString
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Writes DATABASE_SQL.BAT into the script folder. The batch file deletes the previous result
    ''' file, then for each grid row echoes the file name and appends that file's sqlcmd output to
    ''' DATABASE_RESULT.TXT. The list is loaded first if it never was.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As System.EventArgs) Handles Button5.Click
        Dim outfile As StreamWriter = Nothing
        Try


            If (Me.m_list Is Nothing) Then
                Me.UcitajFileove(Nothing, Nothing)
            End If
            If Me.m_list Is Nothing Then
                MessageBox.Show("PRAZNA LISTA")
                Return
            End If
            If Me.m_list.Count = 0 Then
                MessageBox.Show("PRAZNA LISTA")
                Return
            End If
            Dim Spath As String = Me.lbl_SQLPath.Text + "\" + "DATABASE_SQL.BAT"

            Dim Sres As String = Me.lbl_SQLPath.Text + "\" + "DATABASE_RESULT.TXT"
            outfile = New StreamWriter(Spath)
            outfile.WriteLine("@echo on")
            outfile.WriteLine("DEL /F /S /Q /A """ + Sres + """")

            ' Iterates the grid's rows rather than m_dtItems, reading each FILE cell value.
            For i As Integer = 0 To Me.grdItems.Rows.Count - 1
                Dim FILEX As String = CType(Me.grdItems.Rows(i).Cells("FILE").Value, String)
                outfile.WriteLine("ECHO """ + FILEX.Trim + """ >> """ + Sres + """")
                outfile.WriteLine("sqlcmd -S """ + Me.m_ConnObject.Server + """ -d """ + Me.m_ConnObject.Baza + """ -i """ + FILEX.Trim + _
                                   """ >> """ + Sres + """ -U """ + Me.m_ConnObject.User + """ -P """ + Me.m_ConnObject.Password + """")
            Next
            ' Keeps the console window open when the batch finishes so its output can be read.
            outfile.WriteLine("pause")
            outfile.Close()
            If MessageBox.Show("Uspješno kreiran bat file:" & vbCrLf & Spath & vbCrLf & "Želite li ga pokrenuti?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim App As New Process
                ' Starting the .bat path through the shell runs it in a console.
                App.StartInfo.Arguments = """" & Spath & """" + " /e"
                App.StartInfo.FileName = Spath
                App.Start()
            End If
        Catch ex As Exception
            ' On any failure the writer is closed and no message is shown.
            If Not outfile Is Nothing Then
                outfile.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' On a read failure it returns "" and puts the message in ErrInfo, so an empty file and a
    ''' failed read can only be told apart through ErrInfo.
    ''' </summary>
    Public Function GetFileContents(ByVal FullPath As String, _
                          Optional ByRef ErrInfo As String = "") As String

        Dim strContents As String = ""
        Dim objReader As StreamReader
        Try

            objReader = New StreamReader(FullPath)
            strContents = objReader.ReadToEnd()
            objReader.Close()
        Catch Ex As Exception
            ErrInfo = Ex.Message
        End Try
        Return strContents
    End Function
    ' Returns True if file was created!
    Public Function SaveTextToFile(ByVal strData As String, _
                                   ByVal FullPath As String, _
                                  Optional ByRef ErrInfo As String = "") As Boolean
        ' Returns False and sets ErrInfo on failure. WriteLine adds a line terminator after
        ' strData.
        Dim bAns As Boolean = False
        Dim objReader As StreamWriter
        Try
            objReader = New StreamWriter(FullPath)
            objReader.WriteLine(strData)
            objReader.Flush()
            objReader.Close()
            bAns = True
        Catch Ex As Exception
            ErrInfo = Ex.Message
        End Try
        Return bAns
    End Function
    ''' <summary>
    ''' Uses the shell, so a folder path, as passed from the path label, opens in the file explorer.
    ''' A blank link is ignored.
    ''' </summary>
    Public Sub StartProces(ByVal sLink As String)
        Try
            sLink = sLink.Trim
            If sLink.Trim.Length > 0 Then
                Dim p As New Process
                With p
                    .StartInfo.CreateNoWindow = True
                    .StartInfo.UseShellExecute = True
                    .StartInfo.FileName = sLink
                End With
                p.Start()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub lbl_SQLPath_Click(sender As Object, e As EventArgs) Handles lbl_SQLPath.Click
        Me.StartProces(Me.lbl_SQLPath.Text)
    End Sub

    ''' <summary>
    ''' A non-blank connection string is used together with the given folder path. A blank one uses
    ''' the built-in default and the SQL_DATA folder. Either way, both values are saved immediately.
    ''' If sConnStr is Nothing, Trim throws, the catch swallows it, and neither label is set here.
    ''' </summary>
    Public Sub New(ByVal sConnStr As String, ByVal sFolderPath As String)

        ' This call is required by the designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Try

            If Not sConnStr.Trim = "" Then
                Me.lblConnectionStringTest.Text = sConnStr.Trim
                Me.lbl_SQLPath.Text = sFolderPath
                Me.LoadConnString_To_Controls()
                Me.SAVE_Settings()
            Else

                Me.lblConnectionStringTest.Text = "server=localhost\SQLEXPRESS;database=telravo_;uid=sa;pwd=YOUR_PASSWORD;"
                Me.lbl_SQLPath.Text = My.Application.Info.DirectoryPath + "\SQL_DATA"
                Me.LoadConnString_To_Controls()
                Me.SAVE_Settings()
            End If


        Catch ex As Exception
        End Try

    End Sub

    Private Sub pan2_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles pan2.Paint

    End Sub
    ''' <summary>
    ''' Writes the title "LISTA" into the first cell, then exports the grid starting at zero-based
    ''' row 2, which leaves one blank row under the title.
    ''' </summary>
    Private Sub btnExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnExcel.Click
        Try

            Dim dialog As New SaveFileDialog
            With dialog
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            Dim sPath As String


            If (dialog.ShowDialog = Windows.Forms.DialogResult.OK) Then
                sPath = dialog.FileName
            Else
                Exit Sub
            End If
            Dim workbook As New Workbook

            ' Add a worksheet to the workbook
            Dim worksheet As Worksheet = workbook.Worksheets.Add("LISTA")
            worksheet.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            ' Infragistics font height is in twips, so 300 gives 15 points.
            worksheet.Rows(0).Cells(0).CellFormat.Font.Height = 300


            worksheet.Rows(0).Cells(0).Value = "LISTA"
            UltraGridExcelExporter1.Export(Me.grdItems, worksheet, 2, 0)

            workbook.Save(sPath)
            Cursor.Current = Cursors.Default
            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & sPath & vbCrLf & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim App As New Process
                App.StartInfo.Arguments = """" & sPath & """" + " /e"
                App.StartInfo.FileName = sPath
                App.Start()
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try


    End Sub

    ''' <summary>
    ''' Opening only when closed lets every batch of every file in a run reuse one open connection.
    ''' If Connection is Nothing, the NullReferenceException is not caught here.
    ''' </summary>
    Public Sub OpenConnection()
        Try
            If Connection.State = ConnectionState.Closed Then
                Connection.Open()
            End If

        Catch ex As SqlException
            Throw New Exception(ex.Message, ex.InnerException)
        Catch ex As InvalidOperationException
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' A DBNull value, a missing column or a failed cast all yield "".
    ''' </summary>
    Function GetStringValue(CompanyRow As DataRow, key As String) As String
        Try
            If CompanyRow(key) Is DBNull.Value Then
            Else
                Return CType(CompanyRow(key), String)
            End If
        Catch ex As Exception

        End Try

        Return ""
    End Function
    ''' <summary>
    ''' Makes up to three passes over the table. The first pass runs every file when m_RUN_ALL is
    ''' set, otherwise only non-"OK" rows. The next two passes retry only rows still not "OK". For
    ''' example, a file that failed because an object from a later file did not yet exist can
    ''' succeed in pass two. Cancellation exits only the inner loop, but each later pass stops at
    ''' its first check.
    ''' </summary>
    Private Sub bwPrint_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwPrint.DoWork

        Try
            Connection = New SqlClient.SqlConnection(Me.m_ConnectionString)
            Dim i As Integer
            Dim FILENAME As String
            Dim RESULT As String
            Dim objReader As StreamReader

            Dim valueSTR As StringBuilder = New StringBuilder()
            Me._ERROR_NUM = 0
            Dim x As Integer = 0
            Do While (x < 3)
                Dim textLine As String = ""
                Dim sRes As String
                Me._ERROR_NUM = 0
                For i = 0 To m_dtItems.Rows.Count - 1
                    If bwPrint.CancellationPending Then
                        Exit For
                    End If
                    FILENAME = CType(m_dtItems.Rows(i)("FILE"), String)
                    RESULT = Me.GetStringValue(m_dtItems.Rows(i), "RESULT")
                    ' Every file is opened, even one that is skipped. A missing file throws and
                    ' ends the whole run through the outer catch.
                    objReader = New StreamReader(FILENAME)
                    sRes = ""

                    If Not "OK".Equals(RESULT) Or m_RUN_ALL Then
                        ' Each outer iteration collects one batch: trimmed lines up to a line
                        ' equal to GO (case-insensitive) or the end of the file. Blank lines and
                        ' the GO line are dropped. For example, "CREATE TABLE T(a int)", "GO",
                        ' "INSERT INTO T VALUES(1)" becomes two batches.
                        Do
                            Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand
                            valueSTR = New StringBuilder()
                            Do
                                textLine = objReader.ReadLine()
                                If textLine Is Nothing Then textLine = ""
                                textLine = textLine.Trim()
                                If (textLine > "" And textLine.ToUpper <> "GO") Then
                                    valueSTR.Append(textLine & vbCrLf)
                                End If

                            Loop Until (textLine.ToUpper.Trim = "GO" Or objReader.Peek() = -1)
                            ' A batch that ended up empty, such as one between two consecutive GO
                            ' lines, is not sent.
                            If valueSTR.ToString > "" Then
                                Try
                                    command.CommandText = valueSTR.ToString
                                    ' OpenConnection rethrows as a plain Exception. The catch
                                    ' below takes only SqlException, so a connection failure
                                    ' escapes to the outer catch and ends the whole run, which is
                                    ' reported on completion.
                                    Me.OpenConnection()
                                    command.Connection = Me.Connection
                                    'QUERY
                                    command.ExecuteNonQuery()
                                    command.Dispose()
                                Catch ex As SqlException
                                    ' A failing batch only adds its message; the remaining batches
                                    ' of the same file still run.
                                    sRes = sRes + vbCrLf + ex.Message
                                End Try
                            End If
                            valueSTR = Nothing
                        Loop Until (objReader.Peek() = -1)
                    End If
                    objReader.Close()
                    ' A skipped file also ends with an empty sRes, so its row is rewritten as "OK"
                    ' and its earlier success is kept.
                    If sRes.Trim = "" Then
                        sRes = "OK"
                    Else
                        Me._ERROR_NUM += 1
                    End If
                    Me._IS_FIRST = False
                    ' Invoke waits for the UI thread to finish the write, so the captured i has
                    ' not yet advanced, and the next pass reads the updated RESULT.
                    Me.Invoke(New MethodInvoker(Sub() m_dtItems.Rows(i)("RESULT") = sRes))
                    ' The row index travels as UserState; the percentage argument is always 0.
                    bwPrint.ReportProgress(0, i)

                Next
                x += 1
                Me.m_RUN_ALL = False
            Loop
        Catch ex As Exception
            ' Rethrowing surfaces the exception as e.Error in RunWorkerCompleted.
            Throw
        Finally
            If Not Connection Is Nothing Then
                Connection.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' The progress form may already be closed by Cancel, hence the disposed check before setting
    ''' the row index.
    ''' </summary>
    Private Sub bwPrint_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwPrint.ProgressChanged
        Try
            If Not _FRM_PROGRESS Is Nothing Then
                If Not _FRM_PROGRESS.IsDisposed Then
                    _FRM_PROGRESS.SetProgres(CType(e.UserState, Integer))
                    grdItems.ResumeLayout(True)
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Closing the progress form ends its ShowDialog in Button3_Click. A worker error is shown and
    ''' the pass/fail summary is skipped. Otherwise the summary uses _ERROR_NUM from the last pass.
    ''' </summary>
    Private Sub bwPrint_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwPrint.RunWorkerCompleted
        Try
            If Not _FRM_PROGRESS.IsDisposed Then
                _FRM_PROGRESS.Close()
            End If
            grdItems.ResumeLayout(True)
            If Not e.Error Is Nothing Then
                MessageBox.Show(e.Error.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            checkAreAllScriptPassed()
            If Me.m_ALL_SCRIPTS_PASS Then


                MessageBox.Show("Ažuriranje baze je USPJEŠNO!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(Me._ERROR_NUM.ToString + "  sql skripte nisu uredno učitane!!!!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' After a run, the user chooses all scripts, failed ones only, or cancel; a freshly loaded
    ''' list always runs everything.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As System.EventArgs) Handles Button3.Click
        Try
            If Not Me._IS_FIRST Then
                Dim FRM As New frm_BASE_ChoseFORM
                FRM.ADD_OPTION(1, "Pokreni sve skripte")
                FRM.ADD_OPTION(2, "Pokreni samo sktipte koje nisu prošle")
                FRM.ADD_OPTION(3, "Odustani")
                If FRM.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If FRM.OptionChosed = 1 Then
                        Me.m_RUN_ALL = True
                    ElseIf FRM.OptionChosed = 2 Then
                        Me.m_RUN_ALL = False
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            Else
                Me.m_RUN_ALL = True
            End If
            ' Assigning a new worker to the WithEvents field moves the Handles bindings to it, so
            ' each run gets fresh event wiring.
            bwPrint = New System.ComponentModel.BackgroundWorker
            bwPrint.WorkerSupportsCancellation = True
            bwPrint.WorkerReportsProgress = True
            ' The worker starts before the modal dialog opens. ShowDialog then blocks this handler
            ' until completion closes the dialog or the user cancels.
            bwPrint.RunWorkerAsync()
            grdItems.SuspendLayout()

            Dim strMess = "Ažuriranje baze!"

            ' The maximum is the row count, while reported values are row indexes from 0 to count
            ' minus 1.
            Me._FRM_PROGRESS = New frm_HELP_PROGRES("", strMess, 0, m_dtItems.Rows.Count, True)
            If Me._FRM_PROGRESS.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                ' Cancellation is noticed only between files, so the file in progress finishes
                ' first.
                bwPrint.CancelAsync()
            End If
            ' Disposed once its modal loop has ended: under Mono, disposing it inside that loop leaves ShowDialog waiting.
            Me._FRM_PROGRESS.Dispose()
            grdItems.ResumeLayout()

        Catch ex As Exception
            grdItems.ResumeLayout()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Makes every cell read-only. RESULT cells become multi-line with freely sized rows, so a file
    ''' with several collected error messages shows them all.
    ''' </summary>
    Private Sub grdItems_InitializeLayout(sender As System.Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            MOD_MAIN.GridSettingsColors(Me.grdItems)
            For Each col As UltraGridColumn In Me.grdItems.DisplayLayout.Bands(0).Columns
                col.CellActivation = Activation.NoEdit
                col.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                col.Hidden = False

            Next

            ' Set AutoSizeEdit to true so that the column will take the full width of 
            ' the cell text when entering cell edit mode
            Me.grdItems.DisplayLayout.Bands(0).Columns("RESULT").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True

            ' Set the RowSizing override to AutoFree so that rows can grow in height
            Me.grdItems.DisplayLayout.Bands(0).Columns("RESULT").Layout.Override.RowSizing = RowSizing.AutoFree

            ' Also set the AutoFitStyle to ResizeAllColumns so that the columns
            ' fill the width of the grid
            Me.grdItems.DisplayLayout.Bands(0).Columns("RESULT").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

            ' Set CellMultiLine to true so that the cells of the column
            ' display their text in multi-line format
            Me.grdItems.DisplayLayout.Bands(0).Columns("RESULT").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

        Catch ex As Exception

        End Try

    End Sub
End Class
