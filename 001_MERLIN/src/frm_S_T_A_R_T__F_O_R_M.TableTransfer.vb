' Runs a source-to-destination migration between two SQL Server databases, plus the helpers around
' it. The usual chain is: a schema update of the destination, then a delete run that empties every
' listed table there, then a transfer run that bulk-copies each listed table from the source, then
' a recalculation or document-currency step picked by the source's base currency. Each run is a
' BackgroundWorker that shows the modal _FRM_PROGRESS and writes one row per table into
' M_DT_RESULT. Both runs share _TABLE_LIST, M_DT_RESULT, _ROW_COUNT and _ROW_COUNT_COPY, so only
' one should run at a time. Each completion handler checks that every result row is OK before it
' starts the next step.
Imports Microsoft.VisualBasic.FileIO
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Infragistics.Win

Partial Public Class frm_S_T_A_R_T__F_O_R_M
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the first row of DB_SETTINGS in the source database and compares its BASE_VALUTA_ISO
    ''' value with "HRK". bwDataCopy_RunWorkerCompleted uses the answer to pick the step that
    ''' follows a transfer.
    ''' </summary>
    Public Function IS_SORCE_HRK_VALUTA() As Boolean
        ' The result is set to True before anything runs. If the connection check fails (Exit
        ' Function) or an exception is swallowed, the function therefore returns True.
        IS_SORCE_HRK_VALUTA = True
        Try
            If Not SetConnectionString_SOURCE(True) Then
                Exit Function
            End If
            Dim DB_CURR_CODE As String
            Dim DB_FIX As New DAL_DB_FIX(_CON_SOURCE)
            Dim IZMJENE_DOK As DataTable = DB_FIX.EXECUTE_COMAND("SELECT  *   FROM  DB_SETTINGS")
            ' Only row 0 is read. An empty DB_SETTINGS throws here, ends in the Catch, and so
            ' counts as HRK.
            DB_CURR_CODE = GetStringValue(IZMJENE_DOK.Rows.Item(0), "BASE_VALUTA_ISO")
            If DB_CURR_CODE = "HRK" Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Does the same check as IS_SORCE_HRK_VALUTA against the destination connection, including the
    ''' same True result on failure.
    ''' </summary>
    Public Function IS_DEST_HRK_VALUTA() As Boolean
        IS_DEST_HRK_VALUTA = True
        Try
            If Not SetConnectionString_DESTINATION(True) Then
                Exit Function
            End If
            Dim DB_CURR_CODE As String
            Dim DB_FIX As New DAL_DB_FIX(_CON_DESTINATION)
            Dim IZMJENE_DOK As DataTable = DB_FIX.EXECUTE_COMAND("SELECT  *   FROM  DB_SETTINGS")
            DB_CURR_CODE = GetStringValue(IZMJENE_DOK.Rows.Item(0), "BASE_VALUTA_ISO")
            If DB_CURR_CODE = "HRK" Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Runs option 4 after a Yes answer: it resets the results, splits the table list, checks the
    ''' connections, then starts bwDataCopy and blocks in the progress dialog until the run ends.
    ''' bwDelete_RunWorkerCompleted also calls it with Nothing arguments, so the confirmation
    ''' question appears again.
    ''' </summary>
    Private Sub btnTransferData_Click(sender As Object, e As EventArgs) Handles btnTransferData.Click
        Try

            If MessageBox.Show("Želite li pokrenuti OPCIJU '4. Prebacivanje podataka zadanih tablica iz izvorne u odredišnu bazu'? ", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
            ' The new result table is bound to the grid before the worker starts, so the rows
            ' DoWork adds show up as they arrive. checkAreAllScriptPassed then sees only this
            ' run's rows.
            M_DT_RESULT = CreateResult_DataSource()
            ' Lines end with CR LF, CR or LF (Mono's text box ends them with LF): "A" LF "B" gives
            ' "A" and "B". A blank line gives an empty name, its query fails, and it is recorded
            ' as GREŠKA.
            _TABLE_LIST = txtTABLICE.Text.Split({vbCrLf, vbCr, vbLf}, StringSplitOptions.None)
            grdItems.DataSource = M_DT_RESULT
            If Not SetConnectionString_SOURCE(True) Then
                Exit Sub
            End If
            ' The destination is checked only by its label text being non-blank.
            ' SetConnectionString_DESTINATION is not called on this path, so _CON_DESTINATION must
            ' already hold a value set by an earlier call.
            If lbl_CON_STR_DESTINATION.Text.Trim = "" Then
                Exit Sub
            End If
            ' A new worker is created for each run. Because the DoWork and RunWorkerCompleted
            ' handlers use Handles, assigning the field re-attaches them to this instance.
            bwDataCopy = New BackgroundWorker()
            bwDataCopy.WorkerSupportsCancellation = True 'Allow for a cancel
            bwDataCopy.WorkerReportsProgress = True      'Tell the user how the process is going
            ' The worker starts before the dialog exists. This works because RunWorkerCompleted
            ' and the worker's Me.Invoke calls run on the UI thread, which cannot handle them
            ' until ShowDialog pumps messages, and by then _FRM_PROGRESS has been assigned.
            bwDataCopy.RunWorkerAsync()
            ' The maximum is the number of split entries, blank ones included. For example, "A"
            ' CRLF "B" CRLF gives three entries: "A", "B" and "".
            _FRM_PROGRESS = New frm_HELP_PROGRES("", "Prebacivanje podataka zadanih tablica iz izvorne u odredišnu bazu!", 0, _TABLE_LIST.Count, True)
            Dim oPROGRES As frm_HELP_PROGRES = _FRM_PROGRESS
            ' ShowDialog returns once the progress form closes, either from the completion
            ' handler's Close or from the user's cancel.
            If _FRM_PROGRESS.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                'User has canceled so we'll cancel the Async job
                bwDataCopy.CancelAsync()
            End If
            ' Disposed once its modal loop has ended (under Mono, disposing it inside that loop leaves ShowDialog waiting); after a cancel the completion handler still reads it.
            If Not bwDataCopy.IsBusy Then oPROGRES.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies TAXES from source to destination in one bulk copy that keeps source identity values.
    ''' A bulk-copy error is shown in its own message box, and the GOTOVO message still follows it.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Try
            If Not SetConnectionString_SOURCE(True) Then
                Exit Sub
            End If
            If Not SetConnectionString_DESTINATION(True) Then
                Exit Sub
            End If
            SetConnectionString_HELP()

            Using connection As New SqlConnection(_CON_SOURCE), cmd As New SqlCommand("SELECT * FROM TAXES;", connection)
            connection.Open()
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            Using bulkCopy As New SqlBulkCopy(_CON_DESTINATION, SqlBulkCopyOptions.KeepIdentity)
                bulkCopy.BatchSize = 10
                bulkCopy.DestinationTableName = "TAXES"
                Try
                    ' No column mappings are added here, so SqlBulkCopy matches source and
                    ' destination columns by ordinal position.
                    bulkCopy.WriteToServer(reader)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' The reader is closed in Finally so the source connection is released even
                    ' when WriteToServer throws.
                    reader.Close()
                End Try
            End Using
            End Using
            MessageBox.Show("GOTOVO!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker thread each time NotifyAfter rows have been sent. RowsCopied is a running
    ''' total for the current WriteToServer call, so the last value is the number of rows copied for
    ''' that table.
    ''' </summary>
    Private Sub OnSqlRowsCopied(sender As Object, args As SqlRowsCopiedEventArgs)
        _ROW_COUNT_COPY = args.RowsCopied
    End Sub
    ''' <summary>
    ''' Processes the tables one at a time on a pool thread. For each table it counts the source
    ''' rows, streams SELECT * into a same-named destination table, and records OK or GREŠKA with
    ''' the exception message. A failing table does not stop the loop. Cancellation is checked only
    ''' before each table, so a table already being copied finishes first.
    ''' </summary>
    Private Sub bwDataCopy_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwDataCopy.DoWork

        Try
            Dim connection As SqlConnection = Nothing
            Dim cmd As SqlCommand
            Dim reader As SqlDataReader = Nothing
            Dim table_name As String
            Dim STATUS As String = "OK"
            Dim OPIS_GRESKE As String
            Dim I As Integer, j As Integer

            For I = 0 To _TABLE_LIST.Count - 1
                OPIS_GRESKE = ""
                If bwDataCopy.CancellationPending Then
                    'BOOM, we should cancel!!
                    e.Cancel = True
                    Exit Sub
                End If
                ' Both counters are reset so that a table failing early reports 0 instead of the
                ' previous table's counts.
                _ROW_COUNT = 0
                _ROW_COUNT_COPY = 0

                ' The trimmed entry is placed straight into the SQL text and used as the
                ' destination table name. It must therefore name the same table in both databases,
                ' for example "dbo.TAXES".
                table_name = _TABLE_LIST(I).Trim
                Try
                    ' Each table gets a fresh source connection, which the Finally block disposes.
                    connection = New SqlConnection(_CON_SOURCE)
                    connection.Open()

                    Dim CMD_COUNT As New SqlCommand("SELECT COUNT(*) FROM  " & table_name & ";", connection)
                    _ROW_COUNT = Convert.ToInt32(CMD_COUNT.ExecuteScalar())

                    cmd = New SqlCommand("SELECT *  FROM " & table_name & ";", connection)
                    ' Allows 600 seconds for the read; BulkCopyTimeout below gives the write the
                    ' same limit.
                    cmd.CommandTimeout = 600
                    reader = cmd.ExecuteReader()
                    ' KeepIdentity inserts the source identity values instead of letting the
                    ' destination generate new ones, so keys referenced by other copied tables
                    ' still match.
                    Using bulkCopy As New SqlBulkCopy(_CON_DESTINATION, SqlBulkCopyOptions.KeepIdentity)
                        bulkCopy.BatchSize = 10
                        bulkCopy.DestinationTableName = table_name
                        bulkCopy.NotifyAfter = 1  ' Rise an event after each insert
                        bulkCopy.BulkCopyTimeout = 600

                        AddHandler bulkCopy.SqlRowsCopied, New SqlRowsCopiedEventHandler(AddressOf OnSqlRowsCopied)
                        ' Each source column is mapped by name to the column of the same name, so
                        ' column order may differ between the databases. A source column missing
                        ' from the destination makes WriteToServer throw, and the table is
                        ' recorded as GREŠKA with COPY_COUNT 0.
                        For j = 0 To reader.FieldCount - 1
                            bulkCopy.ColumnMappings.Add(reader.GetName(j), reader.GetName(j))
                        Next
                        bulkCopy.WriteToServer(reader)
                    End Using
                    STATUS = "OK"
                Catch ex As Exception
                    OPIS_GRESKE = ex.Message
                    STATUS = "GREŠKA"
                Finally
                    If Not reader Is Nothing Then
                        reader.Close()
                    End If
                    If Not connection Is Nothing Then
                        connection.Dispose()
                    End If
                End Try

                ' The row is added through Invoke because M_DT_RESULT is bound to grdItems and
                ' must change only on the UI thread. Invoke waits for the add, so the lambda reads
                ' this table's values before the loop moves on. For a 250-row table that copies
                ' fully, COUNT and COPY_COUNT are both 250.
                Me.Invoke(New Action(Sub()
                                         Dim ROW As DataRow = M_DT_RESULT.Rows.Add()
                                         ROW.Item("TABLICA") = table_name
                                         ROW.Item("OPIS_GRESKE") = OPIS_GRESKE
                                         ROW.Item("STATUS") = STATUS
                                         ROW.Item("COPY_COUNT") = _ROW_COUNT_COPY
                                         ROW.Item("COUNT") = _ROW_COUNT
                                     End Sub))

                ' Passes the index of the finished table as UserState; the percentage argument is
                ' always 0.
                bwDataCopy.ReportProgress(0, I)  'Send the updates
            Next


        Catch ex As Exception
            ' Runs on the worker thread, so the message box has no owner form.
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after the transfer worker ends, and acts only if the progress form has
    ''' not been disposed yet. Closing the form ends ShowDialog in btnTransferData_Click. When every
    ''' result row is OK, the button turns green and the next step starts on its own.
    ''' </summary>
    Private Sub bwDataCopy_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwDataCopy.RunWorkerCompleted
        Try
            If Not _FRM_PROGRESS.IsDisposed Then
                _FRM_PROGRESS.Close()
                checkAreAllScriptPassed()
                If e.Cancelled Then
                    ' A cancelled run stops here and starts no further step.
                ElseIf m_ALL_SCRIPTS_PASS Then
                    btnTransferData.BackColor = Color.LightGreen
                    ' Because IS_SORCE_HRK_VALUTA returns True on any failure, an unreadable
                    ' source setting leads to btnRecalculate_Click.
                    If IS_SORCE_HRK_VALUTA() Then
                        btnRecalculate_Click(Nothing, Nothing)
                    Else
                        btnTransferDocCurrData_Click(Nothing, Nothing)
                    End If


                Else
                    MessageBox.Show("Postoje skripte koje nisu prošle!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Uses the same completion pattern for the delete run. When every table deleted without error,
    ''' it chains into btnTransferData_Click, which asks for confirmation before copying.
    ''' </summary>
    Private Sub bwDelete_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwDelete.RunWorkerCompleted
        Try
            If Not _FRM_PROGRESS.IsDisposed Then
                _FRM_PROGRESS.Close()
                checkAreAllScriptPassed()
                If e.Cancelled Then
                    ' A cancelled run stops here and starts no further step.
                ElseIf m_ALL_SCRIPTS_PASS Then
                    btnDELETE_DESTINATION_DARA.BackColor = Color.LightGreen

                    btnTransferData_Click(Nothing, Nothing)
                Else
                    MessageBox.Show("Postoje skripte koje nisu prošle!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sets m_ALL_SCRIPTS_PASS to True only when every row in M_DT_RESULT has STATUS "OK". A result
    ''' table with no rows also gives True. The flag is cleared first, so the early Exit Sub leaves
    ''' it False.
    ''' </summary>
    Public Sub checkAreAllScriptPassed()
        Try
            m_ALL_SCRIPTS_PASS = False

            For I = 0 To M_DT_RESULT.Rows.Count - 1
                If Not M_DT_RESULT.Rows(I).Item("STATUS") = "OK" Then
                    Exit Sub
                End If
            Next
            m_ALL_SCRIPTS_PASS = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub UltraButton1_Click(sender As Object, e As EventArgs)


    End Sub
    ''' <summary>
    ''' Sets the captions and layout of the five result columns. OPIS_GRESKE is made multi-line with
    ''' free row sizing so that long error messages are shown in full.
    ''' </summary>
    Private Sub grdItems_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            DRATATO.mod_GUI.GridSettingsColors(grdItems)
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "TABLICA", "TABLICA", 100, 0, Infragistics.Win.HAlign.Left, Nothing, False, True)
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "COUNT", "BR. REDAKA", 50, 1, Infragistics.Win.HAlign.Left, Nothing, False, True)
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "COPY_COUNT", "BR. REDAKA - PRENESENO", 50, 2, Infragistics.Win.HAlign.Left, Nothing, False, True)
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "OPIS_GRESKE", "GREŠKA", 250, 3, Infragistics.Win.HAlign.Left, Nothing, False, True)
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "STATUS", "STATUS", 100, 4, Infragistics.Win.HAlign.Left, Nothing)

            Me.grdItems.DisplayLayout.Bands(0).Columns("OPIS_GRESKE").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            Me.grdItems.DisplayLayout.Bands(0).Columns("OPIS_GRESKE").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            Me.grdItems.DisplayLayout.Bands(0).Columns("OPIS_GRESKE").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            Me.grdItems.DisplayLayout.Bands(0).Columns("OPIS_GRESKE").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the Text of the control the context menu was opened on. False means the clipboard
    ''' data is not kept after the application exits.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Try
            Dim item As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            Dim owner As ContextMenuStrip = DirectCast(item.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(owner.SourceControl.Text, False)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Asks for confirmation, resets the results, checks both connections, then runs bwDelete
    ''' behind the modal progress dialog, following the same order as btnTransferData_Click.
    ''' btnAzuriranje_DESTINATION_Click also calls it after a successful schema update.
    ''' </summary>
    Private Sub btnDELETE_DESTINATION_DARA_Click(sender As Object, e As EventArgs) Handles btnDELETE_DESTINATION_DARA.Click
        Try

            If MessageBox.Show("Želite li pokrenuti brisanje podataka iz odredišne baze? ", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
            M_DT_RESULT = CreateResult_DataSource()
            _TABLE_LIST = txtTABLICE.Text.Split({vbCrLf, vbCr, vbLf}, StringSplitOptions.None)
            grdItems.DataSource = M_DT_RESULT
            If Not SetConnectionString_SOURCE(True) Then
                Exit Sub
            End If
            If Not SetConnectionString_DESTINATION(True) Then
                Exit Sub
            End If


            bwDelete = New BackgroundWorker()
            bwDelete.WorkerSupportsCancellation = True 'Allow for a cancel
            bwDelete.WorkerReportsProgress = True      'Tell the user how the process is going
            bwDelete.RunWorkerAsync()
            _FRM_PROGRESS = New frm_HELP_PROGRES("", "Brisanje podataka iz odredišne baze!", 0, _TABLE_LIST.Count, True)
            Dim oPROGRES As frm_HELP_PROGRES = _FRM_PROGRESS
            If _FRM_PROGRESS.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                'User has canceled so we'll cancel the Async job
                bwDelete.CancelAsync()
            End If
            ' Disposed once its modal loop has ended (under Mono, disposing it inside that loop leaves ShowDialog waiting); after a cancel the completion handler still reads it.
            If Not bwDelete.IsBusy Then oPROGRES.Dispose()


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Deletes all rows of each listed table in the destination, counting them first for the COUNT
    ''' column. Tables are emptied in list order. A table whose rows are still referenced by a
    ''' foreign key from a table not yet emptied fails and is recorded as GREŠKA. No CommandTimeout
    ''' is set, so the DELETE has the default limit of 30 seconds.
    ''' </summary>
    Private Sub bwDelete_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwDelete.DoWork

        Try
            Dim connection As SqlConnection = Nothing
            Dim cmd As SqlCommand
            Dim reader As SqlDataReader = Nothing
            Dim table_name As String
            Dim STATUS As String = "OK"
            Dim OPIS_GRESKE As String

            For I = 0 To _TABLE_LIST.Count - 1
                OPIS_GRESKE = ""
                If bwDelete.CancellationPending Then
                    'BOOM, we should cancel!!
                    e.Cancel = True
                    Exit Sub
                End If
                _ROW_COUNT = 0
                _ROW_COUNT_COPY = 0

                table_name = _TABLE_LIST(I).Trim
                Try
                    connection = New SqlConnection(_CON_DESTINATION)
                    connection.Open()

                    Dim CMD_COUNT As New SqlCommand("SELECT COUNT(*) FROM  " & table_name & ";", connection)
                    _ROW_COUNT = Convert.ToInt32(CMD_COUNT.ExecuteScalar())

                    cmd = New SqlCommand("DELETE  FROM " & table_name & ";", connection)
                    cmd.ExecuteNonQuery()
                    STATUS = "OK"

                Catch ex As Exception
                    OPIS_GRESKE = ex.Message
                    STATUS = "GREŠKA"
                Finally
                    If Not reader Is Nothing Then
                        reader.Close()
                    End If
                    If Not connection Is Nothing Then
                        connection.Dispose()
                    End If
                End Try


                Me.Invoke(New Action(Sub()
                                         Dim ROW As DataRow = M_DT_RESULT.Rows.Add()
                                         ROW.Item("TABLICA") = table_name
                                         ROW.Item("OPIS_GRESKE") = OPIS_GRESKE
                                         ROW.Item("STATUS") = STATUS
                                         ' A delete run has no copy count, so COPY_COUNT is left
                                         ' empty.
                                         ROW.Item("COPY_COUNT") = DBNull.Value
                                         ROW.Item("COUNT") = _ROW_COUNT
                                     End Sub))

                bwDelete.ReportProgress(0, I)  'Send the updates
            Next


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' After both connections are checked, it opens the warehouse-for-day form modally. The
    ''' filter's DateFrom is DateToMaxHour applied to the current time.
    ''' </summary>
    Private Sub btnPocetnoStanje_Click(sender As Object, e As EventArgs)
        Try
            If Not SetConnectionString_SOURCE(True) Then
                Exit Sub
            End If
            If Not SetConnectionString_DESTINATION(True) Then
                Exit Sub
            End If
            Dim M_bf As New BASE_FILTER
            M_bf.DateFrom = DateToMaxHour(Now())
            Dim frm As New frm_RM_IZV_SkladisteZaDan_orig(M_bf, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Lets the user pick tables from the source and appends each chosen TABLE_NAME on its own
    ''' line. The existing text is trimmed first so the list never starts with a blank line. Names
    ''' already in the list are not removed, so a table can appear twice and is then processed
    ''' twice.
    ''' </summary>
    Private Sub btnTablice_source_Click(sender As Object, e As EventArgs) Handles btnTablice_source.Click
        Try
            If Not SetConnectionString_SOURCE(True) Then
                Exit Sub
            End If
            Dim frm As New frm_FIX_Lista(True, 2, _CON_SOURCE, True)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_ROWS.Count > 0 Then
                    If MessageBox.Show("Želite li odabrane tablice unjeti u listu tablica? ", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        txtTABLICE.Text = txtTABLICE.Text.Trim
                        For I = 0 To frm.CHOSED_ROWS.Count - 1
                            txtTABLICE.Text = txtTABLICE.Text + vbNewLine + GetValue(frm.CHOSED_ROWS.Item(I), "TABLE_NAME")
                        Next
                        txtTABLICE.Text = txtTABLICE.Text.Trim

                    End If
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Works like btnTablice_source_Click against the destination, except that the text is trimmed
    ''' only before appending, not after.
    ''' </summary>
    Private Sub btnTablice_DESTINATION_Click(sender As Object, e As EventArgs) Handles btnTablice_DESTINATION.Click
        Try
            If Not SetConnectionString_DESTINATION(True) Then
                Exit Sub
            End If
            Dim frm As New frm_FIX_Lista(True, 2, _CON_DESTINATION, True)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_ROWS.Count > 0 Then
                    If MessageBox.Show("Želite li odabrane tablice unjeti u listu tablica? ", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        txtTABLICE.Text = txtTABLICE.Text.Trim
                        For I = 0 To frm.CHOSED_ROWS.Count - 1
                            txtTABLICE.Text = txtTABLICE.Text + vbNewLine + GetValue(frm.CHOSED_ROWS.Item(I), "TABLE_NAME")
                        Next
                    End If
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the database-update form against the source connection string taken from the label. The
    ''' result of SetConnectionString_SOURCE is not checked. The script folder the form ends with is
    ''' stored back into My.Settings.PATH_DB.
    ''' </summary>
    Private Sub btnAzuriranje_SOURCE_Click(sender As Object, e As EventArgs) Handles btnAzuriranje_SOURCE.Click
        Try
            SetConnectionString_SOURCE(False)
            Dim frm As New UPDATE_DATABASE.S_T_A_R_T_U__F_O_R_M(lbl_CON_STR_IZVOR.Text, My.Settings.PATH_DB)
            frm.ShowDialog()
            If frm.m_ALL_SCRIPTS_PASS Then
                btnAzuriranje_SOURCE.BackColor = Color.LightGreen
            End If
            My.Settings.PATH_DB = frm.m_SQL_PATH
            frm.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the update form against the destination. If every script passed, the button turns green
    ''' and the delete run starts, which then chains into the transfer and the currency step.
    ''' m_ALL_SCRIPTS_PASS is copied into ALL_PASS before the form is disposed.
    ''' </summary>
    Private Sub btnAzuriranje_DESTINATION_Click(sender As Object, e As EventArgs) Handles btnAzuriranje_DESTINATION.Click
        Try
            SetConnectionString_DESTINATION(False)
            Dim ALL_PASS As Boolean
            Dim frm As New UPDATE_DATABASE.S_T_A_R_T_U__F_O_R_M(lbl_CON_STR_DESTINATION.Text, My.Settings.PATH_DB)
            frm.ShowDialog()
            ALL_PASS = frm.m_ALL_SCRIPTS_PASS
            frm.Dispose()
            If ALL_PASS Then
                btnAzuriranje_DESTINATION.BackColor = Color.LightGreen
                btnDELETE_DESTINATION_DARA_Click(Nothing, Nothing)
            End If
            My.Settings.PATH_DB = frm.m_SQL_PATH

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Calls APP_OFFSETS_SET on the source. The success message appears whenever no exception is
    ''' thrown, and the returned table is not examined.
    ''' </summary>
    Private Sub btnSetOffsets_Click(sender As Object, e As EventArgs)
        Try
            If Not SetConnectionString_SOURCE(True) Then
                Exit Sub
            End If
            Dim DB_FIX As New DAL_DB_FIX(_CON_SOURCE)
            Dim dt As DataTable
            dt = DB_FIX.APP_OFFSETS_SET()
            MessageBox.Show("Uspješno postavljeni ofseti za račune i skladišne dokumente!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the document-transfer form modally once both connection strings are valid.
    ''' </summary>
    Private Sub btnPrebacivanjeDokumenata_Click(sender As Object, e As EventArgs)
        Try
            If Not SetConnectionString_SOURCE(True) Then
                Exit Sub
            End If
            If Not SetConnectionString_DESTINATION(True) Then
                Exit Sub
            End If
            Dim frm As New frm_PrebacivanjeDokumenata(Nothing, False)
            frm.ShowDialog()
            frm.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Enter in the password box runs the same code as clicking OK.
    ''' </summary>
    Private Sub txtPassword_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnOK_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Asks for a cutoff date, lists the uninvoiced advances from the source up to that date, and
    ''' calls TRANSFER_AVANS once per BL_ID with the destination database name typed in
    ''' txtDB_Destination. If one transfer throws, the loop stops, the remaining advances are not
    ''' processed, and the Catch shows only the error.
    ''' </summary>
    Sub PrenosAvansiOtvoreni()
        Try
            If Not SetConnectionString_DESTINATION(True) Then
                Exit Sub
            End If
            If Not SetConnectionString_SOURCE(True) Then
                Exit Sub
            End If

            Dim BLno As Integer
            Dim do_sad As Date
            Dim FRM As New frm_HELP_DateTime_ENTER("Unesite do kojeg datuma želite uvesti nefakturirane avanse?", Now())
            ' Any result other than OK, including closing the dialog, ends the method without
            ' transferring anything.
            If FRM.ShowDialog <> Windows.Forms.DialogResult.OK Then
                FRM.Dispose()
                Exit Sub
            End If
            do_sad = FRM.CHOSED_VALUE
            FRM.Dispose()


            Dim DB_FIX As New DAL_DB_FIX(_CON_SOURCE)
            Dim dt As DataTable
            dt = DB_FIX.TRANSFER_AVANSI_LIST(do_sad)
            If dt.Rows.Count > 0 Then
                For I = 0 To dt.Rows.Count - 1
                    BLno = GetValue(dt.Rows(I), "BL_ID")
                    DB_FIX.TRANSFER_AVANS(BLno, txtDB_Destination.Text.Trim)
                Next
                ' The reported number is the number of listed rows. It matches the number of
                ' transfers only because any failure leaves the loop before this message is
                ' reached.
                MessageBox.Show("Prebačena " & dt.Rows.Count.ToString & " avansa!")
            Else
                MessageBox.Show("Nema otvorenih avansa!")
                Exit Sub
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

End Class
