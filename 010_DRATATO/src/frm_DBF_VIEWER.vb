' Lets the user load a DBF, Excel or semicolon-delimited file into a DataTable and inspect it in
' an editable, filterable Infragistics grid, with optional export of the grid to an .xls file.
' btnOpen_Click picks the loader from the cmbFilePath index, and every loader ends by calling
' SetData, which binds the table and records the file path in lbl_dbf_path. That label then serves
' as the starting directory of the next open dialog. Binding triggers grdData_InitializeLayout,
' which configures columns and filtering, and both layout and filter changes refresh the row-count
' caption through SetHeader.
Imports System.IO
Imports System.Data.OleDb
Public Class frm_DBF_VIEWER
    ''' <summary>
    ''' Holds the same DataTable instance that SetData binds to the grid.
    ''' </summary>
    Private m_dtRes As DataTable
    ''' <summary>
    ''' While this is False, FormClosing cancels every close attempt, including the window's close
    ''' button.
    ''' </summary>
    Private IsFormCloseOK As Boolean = True

    Private Sub frm_ei_imp_stranke_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If IsFormCloseOK = False Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Called by every loader after a successful read; the path goes into the label so later
    ''' dialogs reopen near the last file.
    ''' </summary>
    Public Sub SetData(DBFpath As String, inDTable As DataTable)
        m_dtRes = inDTable
        Me.lbl_dbf_path.Text = DBFpath
        Me.grdData.DataSource = inDTable
    End Sub

    ''' <summary>
    ''' Replaces a fixed set of characters with Croatian letters and strips double quotes, one
    ''' Replace at a time in the listed order, so a later mapping can act on the output of an
    ''' earlier one. For example "đ" becomes "Đ", and "~ab" becomes "čab". If the input is Nothing,
    ''' the first Replace throws and the Catch returns an empty string instead.
    ''' </summary>
    Public Function CheckCroatian(ByVal sImput As String) As String
        Try
            sImput = sImput.Replace("Ă", "Č")
            sImput = sImput.Replace("Ő", "Š")
            sImput = sImput.Replace("╚", "Ć")
            sImput = sImput.Replace("Ä", "Ž")
            sImput = sImput.Replace("đ", "Đ")
            sImput = sImput.Replace("""", "")
            sImput = sImput.Replace("^", "Č")
            sImput = sImput.Replace("[", "Š")
            sImput = sImput.Replace("]", "Ć")
            sImput = sImput.Replace("@", "Ž")
            sImput = sImput.Replace("~", "č")
            sImput = sImput.Replace("{", "š")
            sImput = sImput.Replace("}", "ć")
            sImput = sImput.Replace("\", "Đ")

            Return sImput
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Keeps the caption count in step with whatever the filter row currently lets through.
    ''' </summary>
    Private Sub grdData_AfterRowFilterChanged(sender As Object, e As Infragistics.Win.UltraWinGrid.AfterRowFilterChangedEventArgs) Handles grdData.AfterRowFilterChanged
        SetHeader()
    End Sub
    ''' <summary>
    ''' Counts only data rows that pass the active filters, skipping group-by header rows, so with
    ''' 120 rows and a filter matching 15 the caption reads "Broj stavki u listi: 15". Any exception
    ''' leaves the previous caption unchanged.
    ''' </summary>
    Public Sub SetHeader()
        Try
            Me.grdData.Text = "Broj stavki u listi: " & Me.grdData.Rows.GetFilteredInNonGroupByRows().Length.ToString()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs whenever a new data source is bound, so every call to SetData reapplies this layout to
    ''' the fresh table.
    ''' </summary>
    Private Sub grdData_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdData.InitializeLayout
        Try
            SetHeader()

            Dim ii As Integer
            ' Only band 0 is configured, which covers the flat tables produced by the loaders
            ' here.
            Dim broj_kol As Integer = Me.grdData.DisplayLayout.Bands(0).Columns.Count
            For ii = 0 To broj_kol - 1
                ' Cells are left editable, and because the grid is bound to m_dtRes, edits change
                ' that table directly.
                Me.grdData.DisplayLayout.Bands(0).Columns(ii).CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                Me.grdData.DisplayLayout.Bands(0).Columns(ii).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left

            Next

            Me.grdData.DisplayLayout.Override.FilterOperatorAppearance.BackColor = Color.Lavender
            Me.grdData.DisplayLayout.Override.FilterRowAppearance.BackColor = Color.Lavender

            Me.grdData.DisplayLayout.Override.FilterRowSpacingAfter = 10
            Me.grdData.DisplayLayout.Override.FilterRowSpacingBefore = 10

            ' Filtering goes through a filter row under the headers, with clear buttons on both
            ' the row and each cell.
            Me.grdData.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            Me.grdData.DisplayLayout.Override.FilterClearButtonLocation = Infragistics.Win.UltraWinGrid.FilterClearButtonLocation.RowAndCell
            Me.grdData.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]

            Me.grdData.DisplayLayout.Override.FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Default
            ' OutlookGroupBy adds the drag-to-group area above the grid.
            Me.grdData.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy

            'postavke sumacija
            Me.grdData.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.InGroupByRows
            ' Summaries appear inside the group-by rows, and the footer caption is hidden.
            Me.grdData.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.[False]

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Dispatches on cmbFilePath: index 0 reads a DBF, 1 reads the UVOZ sheet of an Excel file, and
    ''' 2 reads a delimited text file. Any failure, such as a bad code page or an unreadable file,
    ''' ends in the message box at the bottom.
    ''' </summary>
    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click

        Try

            Dim DtData As New DataTable

            'File select 
            If Me.cmbFilePath.SelectedIndex = 0 Then

                'DBF FILE
                Dim File_Path As String = Me.lbl_dbf_path.Text

                Dim Open_Dlg As New OpenFileDialog
                Open_Dlg.Filter = "Case Blue DBF File(*.dbf)|*.dbf"
                Open_Dlg.InitialDirectory = File_Path
                Open_Dlg.FilterIndex = 1
                Open_Dlg.RestoreDirectory = True
                ' Cancelling the dialog leaves the current grid and path untouched.
                If Open_Dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    File_Path = Open_Dlg.FileName

                Else
                    Exit Sub
                End If

                ' The radio button chooses between the code-page-aware parser and the Jet reader.
                If Me.rbDBF_PARSER.Checked = True Then
                    ' CInt throws on non-numeric text, and that exception is shown by the outer
                    ' Catch before any file is read.
                    Dim _codePage As Integer = CInt(Me.txtCodePage.Text)
                    DtData = cls_DBF_Parser.ReadDBF_Parser(File_Path, _codePage)
                Else
                    DtData = cls_DBF_Parser.ReadDBF_MicrosoftJet(File_Path)
                End If

                Me.SetData(File_Path, DtData)
            ElseIf Me.cmbFilePath.SelectedIndex = 1 Then
                OpenExcellFile()
            ElseIf Me.cmbFilePath.SelectedIndex = 2 Then
                Dim File_Path As String = Me.lbl_dbf_path.Text

                Dim Open_Dlg As New OpenFileDialog
                Open_Dlg.Filter = "xls File(*.xls)|*.csv|All files (*.*)|*.*"
                Open_Dlg.InitialDirectory = File_Path
                Open_Dlg.FilterIndex = 1
                Open_Dlg.RestoreDirectory = True
                If Open_Dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    File_Path = Open_Dlg.FileName

                Else
                    Exit Sub
                End If

                Dim strPath As String
                Dim strFileName As String = ""
                strPath = Open_Dlg.FileName

                ' Reads the file with ";" as the delimiter and code page 1250; the True argument
                ' is passed through to OpenDelimitedFile unchanged.
                Dim _data_csv As DataTable = mod_IO_Files.OpenDelimitedFile(strPath, True, ";", 1250)
                Me.SetData(strPath, _data_csv)
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message,
                            SetControlStatic("Greška", "BASE_ERROR", False),
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the chosen workbook through OLE DB, finds the first worksheet whose name contains
    ''' "UVOZ", reads it into a table and binds it. If no such sheet exists the user gets an error
    ''' message and the grid keeps its previous data.
    ''' </summary>
    Public Sub OpenExcellFile()
        Dim dbCon As OleDbConnection = Nothing
        Try

            Dim strPath As String = lbl_dbf_path.Text

            Dim Open_Dlg As New OpenFileDialog
            Open_Dlg.Filter = "xls File(*.xls)|*.xls|All files (*.*)|*.*"
            Open_Dlg.InitialDirectory = strPath
            Open_Dlg.FilterIndex = 1
            Open_Dlg.RestoreDirectory = True
            If Open_Dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                strPath = Open_Dlg.FileName

            Else
                Exit Sub
            End If

            Dim strTabName = ""
            Dim strFileName As String = Open_Dlg.FileName

            'Open file
            Dim dt As New DataTable
            Dim dtTable As New DataTable

            ' .xls
            If strFileName.EndsWith("xls") Then
                ' HDR=YES takes column names from the first sheet row, and IMEX=1 makes the driver
                ' read mixed-type columns as text.
                dbCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1"";")
            Else
                dbCon = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strFileName & ";Extended Properties=""Excel 12.0;HDR=YES;IMEX=1"";")
            End If
            dbCon.Open()

            ' In the OLE DB tables schema, column 2 holds the table name and column 3 the table
            ' type.
            dtTable = dbCon.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
            For Each drc In dtTable.Rows
                If drc.Item(3) = "TABLE" Then
                    ' Worksheet names end in "$" (for example "Uvoz$"), which separates real
                    ' sheets from named ranges; the upper-case comparison then matches "uvoz",
                    ' "Uvoz" or "UVOZ".
                    If InStr(drc.Item(2), "$") > 0 Then
                        If drc.Item(2).ToString.ToUpper.IndexOf("UVOZ") > -1 Then
                            strTabName = drc.Item(2)
                            Exit For
                        End If

                    End If
                End If
            Next

            If strTabName.Trim = "" Then
                MessageBox.Show("Nepostojeći list 'UVOZ'!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                ' The constant column export = 1 is added as the first column of every returned
                ' row, ahead of the sheet's own columns.
                Dim sqlText = "select 1 as export, *  from [" & strTabName & "]"

                Dim dataAdapter As OleDbDataAdapter

                dataAdapter = New OleDbDataAdapter
                dataAdapter.SelectCommand = New OleDbCommand(sqlText, dbCon)
                dataAdapter.Fill(dt)

                Me.SetData(strPath, dt)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Disposing in Finally closes the connection whether the read succeeds, the sheet is
            ' missing or an exception is thrown.
            If dbCon IsNot Nothing Then dbCon.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same steps as OpenExcellFile: provider choice by extension, a search for the
    ''' first "UVOZ" sheet, an extra export column, then SetData. It differs only in the filter list
    ''' shown in the file dialog.
    ''' </summary>
    Public Sub Open_excel_File()
        Dim dbCon As OleDbConnection = Nothing
        Try

            Dim strPath As String = lbl_dbf_path.Text

            Dim Open_Dlg As New OpenFileDialog
            Open_Dlg.Filter = "xls File(*.xls)|*.csv|All files (*.*)|*.*"
            Open_Dlg.InitialDirectory = strPath
            Open_Dlg.FilterIndex = 1
            Open_Dlg.RestoreDirectory = True
            If Open_Dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                strPath = Open_Dlg.FileName

            Else
                Exit Sub
            End If


            Dim strTabName = ""
            Dim strFileName As String = Open_Dlg.FileName

            'Open file
            Dim dt As New DataTable
            Dim dtTable As New DataTable

            ' .xls
            If strFileName.EndsWith("xls") Then
                dbCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1"";")
            Else
                dbCon = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strFileName & ";Extended Properties=""Excel 12.0;HDR=YES;IMEX=1"";")
            End If
            dbCon.Open()

            dtTable = dbCon.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
            For Each drc In dtTable.Rows
                If drc.Item(3) = "TABLE" Then
                    If InStr(drc.Item(2), "$") > 0 Then
                        If drc.Item(2).ToString.ToUpper.IndexOf("UVOZ") > -1 Then
                            strTabName = drc.Item(2)
                            Exit For
                        End If

                    End If
                End If
            Next

            If strTabName.Trim = "" Then
                MessageBox.Show("Nepostojeći list 'UVOZ'!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                Dim sqlText = "select 1 as export, *  from [" & strTabName & "]"

                Dim dataAdapter As OleDbDataAdapter

                dataAdapter = New OleDbDataAdapter
                dataAdapter.SelectCommand = New OleDbCommand(sqlText, dbCon)
                dataAdapter.Fill(dt)

                Me.SetData(strPath, dt)
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If dbCon IsNot Nothing Then dbCon.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Exits silently when the logged-in user lacks export rights; otherwise it writes the grid to
    ''' the chosen .xls file and reports the file name.
    ''' </summary>
    Private Sub btnSaveExcel_Click(sender As Object, e As EventArgs) Handles btnSaveExcel.Click
        Try
            If G_Korisnik_Logged.CanExportToExcell() = False Then
                Exit Sub
            End If

            Dim SaveFileDialog1 As New SaveFileDialog
            Dim Naziv_Outpufile As String
            With SaveFileDialog1
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            ' Cancelling the save dialog skips the export without any message.
            If (SaveFileDialog1.ShowDialog() = DialogResult.OK) Then
                Naziv_Outpufile = SaveFileDialog1.FileName
            Else
                Exit Sub
            End If

            ' The export reads from grdData rather than m_dtRes, so the grid's own presentation is
            ' what gets written.
            UltraGridExcelExporter1.Export(grdData, Naziv_Outpufile)
            Cursor.Current = Cursors.Default
            MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & Naziv_Outpufile,
                            "Info",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show(ex.Message,
                            SetControlStatic("Greška", "BASE_ERROR", False),
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Selecting index 0 here makes the DBF loader the default choice for the open button.
    ''' </summary>
    Private Sub frm_DBF_VIEWER_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        Me.pan1.BackColor = Var_Color_PanelBackground

        Me.cmbFilePath.SelectedIndex = 0
    End Sub

    Private Sub pan1_Paint(sender As Object, e As PaintEventArgs) Handles pan1.Paint

    End Sub
End Class
