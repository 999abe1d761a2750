''' <summary>
''' Documents of one record: the files in its folder (sPath). Files are added by copying them in,
''' opened with the program the system associates with them, deleted (bCanDelete) and renamed
''' (bCanAdministrate). The folder is created when it does not exist yet.
''' </summary>
Public Class frm_Base_DocumentLista

    Private m_Path As String
    ''' <summary>
    ''' An in-memory file list rebuilt by RefreshData. FILE_PATH holds the full path that open,
    ''' delete and rename act on.
    ''' </summary>
    Private m_dtFiles As DataTable

    ''' <summary>
    ''' bCanAdd, bCanDelete and bCanAdministrate only show or hide the add, delete and rename
    ''' buttons.
    ''' </summary>
    Public Sub New(ByVal sPath As String, Optional ByVal bCanAdd As Boolean = True, Optional ByVal bCanDelete As Boolean = True, Optional ByVal bCanAdministrate As Boolean = False)
        InitializeComponent()
        m_Path = sPath
        btnADD.Visible = bCanAdd
        btnDelete.Visible = bCanDelete
        btnRename.Visible = bCanAdministrate
        pan2.Visible = False
        lblTitle.Text = "Dokumenti: " & sPath
        m_dtFiles = New DataTable
        m_dtFiles.Columns.Add("FILE_NAME", GetType(String))
        m_dtFiles.Columns.Add("FILE_SIZE_KB", GetType(Double))
        m_dtFiles.Columns.Add("FILE_DATE", GetType(Date))
        m_dtFiles.Columns.Add("FILE_PATH", GetType(String))
    End Sub

    Private Sub frm_Base_DocumentLista_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pan1.BackColor = Var_Color_PanelBackground
        Try
            ' The folder is created on first open. If that fails, the error is shown and
            ' RefreshData lists nothing.
            If Not IO.Directory.Exists(m_Path) Then IO.Directory.CreateDirectory(m_Path)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        RefreshData()
    End Sub

    ''' <summary>
    ''' Lists the files of the folder again (name, size in kB, last change), filtered by the search
    ''' text.
    ''' </summary>
    Public Sub RefreshData()
        ' Cleared first so that each refresh replaces the rows instead of appending to them.
        m_dtFiles.Rows.Clear()
        Try
            If IO.Directory.Exists(m_Path) Then
                For Each fi As IO.FileInfo In New IO.DirectoryInfo(m_Path).GetFiles()
                    ' Size in kB with one decimal, so 1536 bytes gives 1.5.
                    m_dtFiles.Rows.Add(fi.Name, Math.Round(fi.Length / 1024.0, 1), fi.LastWriteTime, fi.FullName)
                Next
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        ' Newest files come first.
        Dim dv As New DataView(m_dtFiles, "", "FILE_DATE DESC", DataViewRowState.CurrentRows)
        ' The same literal escaping as the currency list: quotes are doubled, and [, % and * are
        ' bracketed, with [ done first.
        Dim s As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]")
        If s <> "" Then dv.RowFilter = "FILE_NAME LIKE '%" & s & "%'"
        grdItems.DataSource = dv
        ' Shows the number of rows after the search filter, not the number of files in the folder.
        lblCount.Text = CStr(dv.Count)
    End Sub

    ''' <summary>
    ''' Returns an empty string when no row is active. Every caller treats that as nothing to do.
    ''' </summary>
    Private Function ActiveFile() As String
        If grdItems.ActiveRow Is Nothing Then Return ""
        Return GetStringValue(grdItems.ActiveRow, "FILE_PATH")
    End Function

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        ' Each keystroke rescans the folder from disk.
        RefreshData()
    End Sub

    Private Sub btnADD_Click(sender As Object, e As EventArgs) Handles btnADD.Click
        Using dlg As New OpenFileDialog
            dlg.Multiselect = True
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            For Each sFile As String In dlg.FileNames
                ' Only the file name is kept, so files from any folder land directly in m_Path. A
                ' name that is already there is reported and skipped, and the remaining selected
                ' files are still copied.
                Dim sTarget As String = IO.Path.Combine(m_Path, IO.Path.GetFileName(sFile))
                If IO.File.Exists(sTarget) Then
                    MessageBox.Show("Datoteka već postoji u sistemu!" & vbNewLine & sTarget, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Continue For
                End If
                Try
                    IO.File.Copy(sFile, sTarget)
                Catch ex As Exception
                    ' A failed copy is reported, and the loop moves on to the next file.
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next
        End Using
        RefreshData()
    End Sub

    Private Sub btnDetail_Click(sender As Object, e As EventArgs) Handles btnDetail.Click
        Dim sFile As String = ActiveFile()
        If sFile = "" Then Exit Sub
        Try
            ' UseShellExecute hands the path to the shell, which opens it with the program
            ' associated with its extension.
            Process.Start(New ProcessStartInfo(sFile) With {.UseShellExecute = True})
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim sFile As String = ActiveFile()
        If sFile = "" Then Exit Sub
        ' Only Yes goes on to delete the file.
        If MessageBox.Show("Izbrisati datoteku " & IO.Path.GetFileName(sFile) & "?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        Try
            IO.File.Delete(sFile)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        RefreshData()
    End Sub

    Private Sub btnRename_Click(sender As Object, e As EventArgs) Handles btnRename.Click
        Dim sFile As String = ActiveFile()
        If sFile = "" Then Exit Sub
        Dim frm As New frm_HELP_EditTxt_ORIG(IO.Path.GetFileName(sFile), False, "Novi naziv datoteke", 250)
        If frm.ShowDialog() = DialogResult.OK AndAlso frm.CHOSED_VALUE.Trim <> "" Then
            Try
                ' GetFileName drops any folder part of the new name, so "a\b.pdf" renames to
                ' "b.pdf" inside the same folder. IO.File.Move throws when that name already
                ' exists, and the error is shown.
                IO.File.Move(sFile, IO.Path.Combine(m_Path, IO.Path.GetFileName(frm.CHOSED_VALUE.Trim)))
            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        End If
        frm.Dispose()
        ' Refreshes even after a cancelled rename.
        RefreshData()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        RefreshData()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnChose_Click(sender As Object, e As EventArgs) Handles btnChose.Click
        ' Choosing opens the active file, the same as the detail button and a double-click.
        btnDetail_Click(Nothing, Nothing)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub grdItems_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        btnDetail_Click(Nothing, Nothing)
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        GridSettingsColors(grdItems, True)
        GridSettingsColumns(grdItems, "FILE_NAME", "Datoteka", 350, 0, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "FILE_SIZE_KB", "kB", 80, 1, Infragistics.Win.HAlign.Right, "N1")
        GridSettingsColumns(grdItems, "FILE_DATE", "Izmijenjeno", 130, 2, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm")
    End Sub
End Class
