' Handles the start form's toolbar commands and buttons that choose source and destination
' database connections, run maintenance procedures through DAL_DB_FIX, copy an application folder
' for a database and place a desktop shortcut to it. Many actions first call
' SetConnectionString_SOURCE or SetConnectionString_DESTINATION and stop when it returns False, so
' the shared fields _CON_SOURCE and _CON_DESTINATION are set before any data access. Modal dialogs
' collect the user's choices (a list row, a date, a shortcut name), and those results go straight
' into DAL_DB_FIX calls on the connection just set. Some buttons turn light green when their step
' reports success. Two progress handlers forward background worker progress to _FRM_PROGRESS.
#Region "Imports"

Imports System.IO
Imports UPDATE_DATABASE
Imports System.Data.SqlClient
#End Region

Partial Public Class frm_S_T_A_R_T__F_O_R_M
    Inherits System.Windows.Forms.Form

#Region "Controls"

#End Region

#Region "Global declaration"
#End Region


#Region "ToolBar"

    ''' <summary>
    ''' Dispatches on e.Tool.Key, and a key that matches no branch does nothing. Any exception from
    ''' a branch, including one from the dialogs or the DAL calls, is caught here and shown as a
    ''' message, so the rest of that branch is skipped.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try

            If e.Tool.Key = "PRENOS_DOKUMENATA" Then

                ' The transfer needs both connections, and if either setter returns False no
                ' dialog is opened.
                If Not SetConnectionString_SOURCE(True) Then Exit Sub
                If Not SetConnectionString_DESTINATION(True) Then Exit Sub

                ' The dialog is modal, so Dispose runs only after the user closes it.
                Dim fff As New frm_PrebacivanjeDokumenata(Nothing, False)
                fff.ShowDialog()
                fff.Dispose()

            ElseIf e.Tool.Key = "OPEN_AVANSI" Then
                PrenosAvansiOtvoreni()

            ElseIf e.Tool.Key = "RECALCULATE_IVENTURA" Then

                If Not SetConnectionString_SOURCE(True) Then Exit Sub

                ' The list dialog works on the source connection that was just set, and its chosen
                ' row supplies both the id and the default date below.
                Dim frm As New frm_FIX_Lista(True, 3, _CON_SOURCE, False)

                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' The date comes from the grid's active row and the id comes from CHOSED_ID.
                    Dim dtin As Date = GetValue(frm.grdItems.ActiveRow, "SI_DATE_DOCUMENT")
                    Dim id As Integer = frm.CHOSED_ID

                    ' The row's date pre-fills the date dialog. Cancelling it disposes the list
                    ' dialog and leaves without recalculating.
                    Dim frms As New frm_HELP_DateTime_ENTER("Datum iventure", dtin)
                    If frms.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                        frm.Dispose()
                        Exit Sub
                    End If
                    Dim vDat As Date
                    ' The value is taken only when the date dialog was closed with OK.
                    vDat = frms.CHOSED_VALUE


                    Dim dal As New DAL_DB_FIX(_CON_SOURCE)
                    ' The recalculation runs on the source database with the chosen id and the
                    ' confirmed date.
                    dal.RM_IVENTURA_Recalculate(id, vDat)
                    MessageBox.Show("Gotovo!!")
                End If
                frm.Dispose()
            ElseIf e.Tool.Key = "POCETNO_STANJE" Then

                If Not SetConnectionString_SOURCE(True) Then Exit Sub
                If Not SetConnectionString_DESTINATION(True) Then Exit Sub

                Dim Filter As New BASE_FILTER
                Filter.DateFrom = DateToMaxHour(Now)

                Dim frm As New frm_FIX_Lista(True, 3, _CON_SOURCE, False)
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim IV_ID As Integer = frm.CHOSED_ID

                    Dim dal As New DAL_DB_FIX(_CON_SOURCE)
                    ' The chosen id yields a DataTable, which frm_RESULT shows together with the
                    ' source connection.
                    Dim dt_rez As DataTable = dal.RM_IVENTURA_Get_PocetnoStanje(IV_ID)
                    Dim fr As New frm_RESULT(dt_rez, _CON_SOURCE)

                    fr.ShowDialog()
                    fr.Dispose()

                End If
                frm.Dispose()

            ElseIf e.Tool.Key = "OFFSET_SETTINGS" Then
                If Not SetConnectionString_SOURCE(True) Then Exit Sub
                Dim dal As New DAL_DB_FIX(_CON_SOURCE)
                ' Success is reported whenever the call returns without an exception.
                Dim dt_rez As DataTable = dal.APP_OFFSETS_SET()
                MessageBox.Show("Uspješno postavljeni ofseti za račune i skladišne dokumente!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#End Region


#Region "IZVOR"

    ''' <summary>
    ''' Makes sure the source connection is set, then opens the SQL window on the string shown in
    ''' lbl_CON_STR_IZVOR.
    ''' </summary>
    Private Sub btnSQL_SOURCE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSQL_SOURCE.Click
        Try

            If Not SetConnectionString_SOURCE(False) Then Exit Sub

            Dim f As New frm_SQL(lbl_CON_STR_IZVOR.Text)
            f.ShowDialog()
            f.Close()
            f = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


#End Region

#Region "ODREDIŠTE"

    ''' <summary>
    ''' Makes sure the destination connection is set, then opens the SQL window on the string shown
    ''' in lbl_CON_STR_DESTINATION.
    ''' </summary>
    Private Sub btnSQL_DESTINATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSQL_DESTINATION.Click
        Try

            If Not SetConnectionString_DESTINATION(False) Then Exit Sub

            Dim f As New frm_SQL(lbl_CON_STR_DESTINATION.Text)
            f.ShowDialog()
            f.Close()
            f = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


    ''' <summary>
    ''' Tests the text typed in txtConStrOdred. Only a successful test copies it into
    ''' _CON_DESTINATION and the label, so a failed test leaves the previous destination in place.
    ''' Exceptions are swallowed without any message.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            Dim b As Boolean = DBase_TestConnection(txtConStrOdred.Text)
            If b = True Then
                _CON_DESTINATION = txtConStrOdred.Text
                lbl_CON_STR_DESTINATION.Text = _CON_DESTINATION
                MessageBox.Show("Povezivanje na bazu podataka uspješno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Edits the source connection string in a dialog placed at the mouse pointer. On OK the
    ''' trimmed text updates the label and is spread to the other controls, but _CON_SOURCE is not
    ''' changed here, unlike in SetMainConnString.
    ''' </summary>
    Private Sub btnEditConnectionString_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditConnectionString.Click
        Try

            Dim frm As New frm_HELP_EditTxt_ORIG(lbl_CON_STR_IZVOR.Text, True, "Unos", 500, False)
            frm.Location = System.Windows.Forms.Control.MousePosition()

            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                lbl_CON_STR_IZVOR.Text = frm.txtIMPUT.Text.Trim
                LoadConnString_To_Controls(frm.txtIMPUT.Text.Trim)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the source connection from outside the form: the label, the shared _CON_SOURCE field
    ''' and the detail controls all receive the same string.
    ''' </summary>
    Public Sub SetMainConnString(ByVal sStr As String)
        Try

            lbl_CON_STR_IZVOR.Text = sStr
            _CON_SOURCE = sStr
            LoadConnString_To_Controls(sStr)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Refuses the transfer when IS_SORCE_HRK_VALUTA returns True, before any connection is set.
    ''' After the modal dialog closes, the button turns light green only if m_ALL_SCRIPTS_PASS is
    ''' set, and that flag is read before Dispose.
    ''' </summary>
    Private Sub btnTransferDocCurrData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransferDocCurrData.Click

        If IS_SORCE_HRK_VALUTA() = True Then
            MessageBox.Show("Nije dozvoljeno prebacivanje dokumenata u HRK valuti!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If Not SetConnectionString_SOURCE(True) Then Exit Sub
        If Not SetConnectionString_DESTINATION(True) Then Exit Sub
        Dim frs As New frm_PrebacivanjeDokumenata(Nothing, False)
        frs.ShowDialog()
        If frs.m_ALL_SCRIPTS_PASS Then
            btnTransferDocCurrData.BackColor = Color.LightGreen
        End If
        frs.Dispose()

    End Sub

#Region "BackGroundWorker Events"

    ''' <summary>
    ''' Forwards worker progress to the progress form using e.UserState converted to Integer, not
    ''' the percentage; for example, a UserState of 42 calls SetProgres(42). The null and IsDisposed
    ''' checks skip the update once the progress form is gone, and any error is swallowed.
    ''' </summary>
    Private Sub bwDataCopy_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwDataCopy.ProgressChanged
        Try

            If _FRM_PROGRESS IsNot Nothing Then
                If _FRM_PROGRESS.IsDisposed = False Then
                    _FRM_PROGRESS.SetProgres(CInt(e.UserState))
                    grdItems.ResumeLayout(True)
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Does the same forwarding as bwDataCopy_ProgressChanged, for the delete worker.
    ''' </summary>
    Private Sub bwDelete_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwDelete.ProgressChanged
        Try

            If _FRM_PROGRESS IsNot Nothing Then
                If _FRM_PROGRESS.IsDisposed = False Then
                    _FRM_PROGRESS.SetProgres(CInt(e.UserState))
                    grdItems.ResumeLayout(True)
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " "

    ''' <summary>
    ''' Requires IS_DEST_HRK_VALUTA to return True and a Yes answer before running
    ''' FIX_RECALCULATE_TO_EUR on the destination. The first result row supplies the message shown
    ''' and a CODE_ID, and only a CODE_ID of 1 marks the button green. An empty result shows an
    ''' empty message and leaves CODE_ID at 0.
    ''' </summary>
    Private Sub btnRecalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecalculate.Click
        Try

            If IS_DEST_HRK_VALUTA() = False Then
                MessageBox.Show("Odredišna baza nije u HRK valuti!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim YesNo As DialogResult = MessageBox.Show("Želite li pokrenuti OPCIJU '5. Rekalkuliranje šifrarnika u valutu EUR'? ", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If YesNo <> Windows.Forms.DialogResult.Yes Then Return
            If Not SetConnectionString_DESTINATION(True) Then Exit Sub

            Dim dal As New DAL_DB_FIX(_CON_DESTINATION)
            Dim dt As DataTable = dal.FIX_RECALCULATE_TO_EUR
            Dim sMsg As String = ""
            If dt.Rows.Count > 0 Then sMsg = GetValue(dt.Rows(0), "STATUS")
            MessageBox.Show(sMsg)
            Dim CODE_ID As Integer = 0
            If dt.Rows.Count > 0 Then CODE_ID = GetValue(dt.Rows(0), "CODE_ID")
            If CODE_ID = 1 Then
                btnRecalculate.BackColor = Color.LightGreen
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' This prompt sits outside the Try, so it follows both a completed recalculation and a
        ' caught error. The earlier Exit Sub and Return leave the method and skip it.
        Dim YesNo2 As DialogResult = MessageBox.Show("Želite li pokrenuti opciju prebacivanja otvorenih avansa?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If YesNo2 = Windows.Forms.DialogResult.Yes Then
            PrenosAvansiOtvoreni()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Copies the application folder into a subfolder named after the source database and copies
    ''' the data folder without its subfolders. It then places a desktop shortcut whose default name
    ''' is the database's year period.
    ''' </summary>
    Private Sub btnFolderCreateForIzvorna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolderCreateForIzvorna.Click
        Try

            If Not SetConnectionString_SOURCE(True) Then Exit Sub
            ' Execution goes on only when a name is set after the prompt, and the copy target is the
            ' folder named after txtDB_SOURCE as it stands after the prompt.
            If txtDB_SOURCE.Text.Trim = "" Then
                Dim yesno As DialogResult = MessageBox.Show("Nije postavljena izvorna baza!" & vbNewLine & "Želite li pokrenuti opciju '1. Kreiranje nove baze'?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If yesno = Windows.Forms.DialogResult.Yes Then
                    ' The create handler is called directly, and the check that follows decides
                    ' whether txtDB_SOURCE now has a name to continue with.
                    btnDB_CRETE_Click(Nothing, Nothing)
                End If
                If txtDB_SOURCE.Text.Trim = "" Then Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            '------------------------ PRODUX---------------------------
            If Environment.Is64BitOperatingSystem Then
                ' The install folder chosen depends on whether the OS is 64-bit. Existing files
                ' are overwritten and subfolders are copied.
                CopyDirectory("C:\Program Files (x86)\Dranoro d.o.o\PRODUX", m_PRODUXPath + "\" + txtDB_SOURCE.Text, True, True)
            Else
                CopyDirectory("C:\Program Files\Dranoro d.o.o\PRODUX", m_PRODUXPath + "\" + txtDB_SOURCE.Text, True, True)
            End If

            '------------------------ PRODUX---------------------------
            CopyDirectory("C:\ProgramData\DranoRo\PRODUX", "C:\ProgramData\DranoRo\" + txtDB_SOURCE.Text, True, False)

            ' The year period, for example a single year or two years joined by a hyphen, becomes
            ' the default shortcut name. OK in the next dialog replaces it with the typed value.
            Dim aFrm As String = GetDB_YearPeriod()

            Dim frmd As New frm_HELP_EditTxt_ORIG(aFrm, False, "Unesite naziv shortcut-a programa baze '" + txtDB_SOURCE.Text + "' na desktopu", 500, False)
            If frmd.ShowDialog() = Windows.Forms.DialogResult.OK Then
                aFrm = frmd.CHOSED_VALUE
            End If
            frmd.Dispose()

            ' The shortcut points at the executable inside the folder just copied.
            CreateShortcutInStartUp(m_PRODUXPath + "\" + txtDB_SOURCE.Text, aFrm)

            Me.Cursor = Cursors.Default
            btnFolderCreateForIzvorna.BackColor = Color.LightGreen
            Dim YesNo2 As DialogResult = MessageBox.Show("Gotovo!" & vbNewLine & "Želite li pokrenuti opciju '1. Kreiranje nove baze'?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If YesNo2 = Windows.Forms.DialogResult.Yes Then
                btnDB_CRETE_Click(Nothing, Nothing)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Restores the cursor after an exception too, because the Catch block does not restore it.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reads the first row of FIX_GET_DB_YEAR_PERIOD from the source. When the start and end dates
    ''' fall in the same year, the result is that year; otherwise it is both years joined by a
    ''' hyphen. No rows, or any exception, give an empty string.
    ''' </summary>
    Public Function GetDB_YearPeriod() As String
        Dim sRez As String = ""
        Try

            Dim dal As New DAL_DB_FIX(_CON_SOURCE)
            Dim dt As DataTable = dal.FIX_GET_DB_YEAR_PERIOD
            If dt.Rows.Count > 0 Then
                Dim dStart As Date = GetValue(dt.Rows(0), "START_DB_DATE")
                Dim dEnd As Date = GetValue(dt.Rows(0), "END_DB_DATE")
                If dEnd.Year = dStart.Year Then
                    sRez = dStart.Year.ToString
                Else
                    sRez = dStart.Year.ToString + "-" + dEnd.Year.ToString
                End If
            End If

        Catch ex As Exception

        End Try
        Return sRez
    End Function

    ''' <summary>
    ''' Writes Name.lnk to the user's desktop folder through the Windows Script Host shell. The
    ''' shortcut targets the executable in sAPP_PATH and uses that folder as its working directory.
    ''' </summary>
    Public Sub CreateShortcutInStartUp(ByVal sAPP_PATH As String, ByVal Name As String)

        Dim WshShell As IWshRuntimeLibrary.WshShell = New IWshRuntimeLibrary.WshShell

        Dim startupFolder As String = Environment.GetFolderPath(System.Environment.SpecialFolder.Startup)
        Dim DesktopFolder As String = Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)
        Dim shortcut As IWshRuntimeLibrary.IWshShortcut = CType(WshShell.CreateShortcut(DesktopFolder + "\" + Name + ".lnk"), IWshRuntimeLibrary.IWshShortcut)

        shortcut.TargetPath = sAPP_PATH + "\Produx.exe"
        shortcut.WorkingDirectory = sAPP_PATH
        shortcut.Save()
    End Sub

    ''' <summary>
    ''' Copies the files of SourcePath into DestPath, creating the destination if needed, and
    ''' recurses into subfolders when CopySubdirect is True. With Overwrite False, existing target
    ''' files are kept; with True, they are replaced. A missing source throws
    ''' DirectoryNotFoundException.
    ''' </summary>
    Public Sub CopyDirectory(ByVal SourcePath As String, ByVal DestPath As String, Optional ByVal Overwrite As Boolean = False, Optional ByVal CopySubdirect As Boolean = True)

        Dim SourceDirectory As New IO.DirectoryInfo(SourcePath)
        Dim DestDirectory As New IO.DirectoryInfo(DestPath)


        If SourceDirectory.Exists Then
            'NOTE: creating the destination directory with the 
            'Directory.CreateDirectory method also creates 
            'its missing parent directories.

            If Not DestDirectory.Parent.Exists Then
                ' Directory.CreateDirectory creates DestPath together with its missing parents.
                Directory.CreateDirectory(DestPath)
            End If

            If Not DestDirectory.Exists Then
                DestDirectory.Create()
            End If

            'Copy: Overwrite and Don't Overwrite

            For Each file As IO.FileInfo In SourceDirectory.GetFiles()
                If Overwrite Then
                    file.CopyTo(IO.Path.Combine(DestDirectory.FullName, file.Name), True)
                Else
                    If Not IO.File.Exists(IO.Path.Combine(DestDirectory.FullName, file.Name)) Then
                        file.CopyTo(IO.Path.Combine(DestDirectory.FullName, file.Name), False)
                    End If
                End If
            Next

            If CopySubdirect Then
                For Each folder As IO.DirectoryInfo In SourceDirectory.GetDirectories()
                    ' Each subfolder is copied into a folder of the same name under the
                    ' destination, with the same flags.
                    CopyDirectory(folder.FullName, IO.Path.Combine(DestDirectory.FullName, folder.Name), Overwrite, CopySubdirect)
                Next
            End If

        Else
            Throw New DirectoryNotFoundException("Source directory does not exist: " + SourceDirectory.FullName)
        End If

    End Sub

    Private Sub ddPRODUX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddPRODUX.Click


    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' Signatures for the form's events: one passes a new connection string to the listener, and
    ''' the other asks it to reload settings.
    ''' </summary>
    Public Delegate Sub SetProgramConnStringEventHandler(ByVal newConnString As String)
    Public Delegate Sub ReLoadSettingsEventHandler()

#End Region

#Region "Lock"
    ''' <summary>
    ''' Sets SYS_YEAR_CLOSED and SYS_YEAR_CLOSED_ALLOW_EDIT to 1 on every row of DB_SETTINGS in the
    ''' database named by lbl_CON_STR_IZVOR, then raises ReLoadSettings. The Using blocks dispose
    ''' the connection and command even when the update throws.
    ''' </summary>
    Private Sub btnLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLock.Click
        Try

            If lbl_CON_STR_IZVOR.Text Is Nothing Then Exit Sub

            Using cnnIzvor As New SqlConnection(lbl_CON_STR_IZVOR.Text)
            Dim sSQL1 As String = "UPDATE [DB_SETTINGS]  SET SYS_YEAR_CLOSED = 1, SYS_YEAR_CLOSED_ALLOW_EDIT=1"
            Using cmd1 As New SqlCommand(sSQL1, cnnIzvor)

            cnnIzvor.Open()
            cmd1.ExecuteNonQuery()
            cnnIzvor.Close()
            End Using
            End Using
            MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

            RaiseEvent ReLoadSettings()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#End Region

#Region "Set Connection To PRODX"

    ''' <summary>
    ''' Hands the destination connection string shown in the label to listeners of
    ''' SetProgramConnString.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If lbl_CON_STR_DESTINATION.Text Is Nothing Then Exit Sub
        RaiseEvent SetProgramConnString(lbl_CON_STR_DESTINATION.Text)

    End Sub

#End Region

End Class
