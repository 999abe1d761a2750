''' <summary>
''' Import from an Excel sheet whose first row names the columns. Type 1: partners (CompanyName, OIB,
''' ADDRES_STREET, ADDRESS_CITY, ADDRES_POSTALCODE, ADDRES_COUNTRY, EMAIL, PHONE), each inserted
''' unless a partner with the same OIB exists. Type 2: translations (KEY, VALUE) through
''' LANGUAGE_InsertUpdate. The sheet is shown first; "Uvezi" imports it and reports the counts.
''' </summary>
Public Class frm_BASE_IMP_CompanysContacts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A value of 2 makes ImportRows import translations; any other value imports partners.
    ''' </summary>
    Private m_Type As Integer
    ''' <summary>
    ''' Holds the last sheet read by btnOpen, which ImportRows goes through. The Import button stays
    ''' disabled until a sheet with rows has been loaded.
    ''' </summary>
    Private m_Data As DataTable
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnOpen As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnImport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton

    ''' <summary>
    ''' The form is built in code. The grid fills the window and the three buttons sit in a 40-pixel
    ''' panel at the bottom.
    ''' </summary>
    Public Sub New(iType As Integer)
        m_Type = iType
        grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid With {.Name = "grdItems", .Dock = DockStyle.Fill}
        Dim pan As New Panel With {.Dock = DockStyle.Bottom, .Height = 40}
        btnOpen = New Infragistics.Win.Misc.UltraButton With {.Name = "btnOpen", .Text = "Otvori Excel", .Location = New Point(8, 5), .Size = New Size(110, 30)}
        btnImport = New Infragistics.Win.Misc.UltraButton With {.Name = "btnImport", .Text = "Uvezi", .Location = New Point(126, 5), .Size = New Size(96, 30), .Enabled = False}
        btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New Point(230, 5), .Size = New Size(96, 30)}
        pan.Controls.AddRange(New Control() {btnOpen, btnImport, btnClose})
        Controls.AddRange(New Control() {grdItems, pan})
        ClientSize = New Size(820, 480)
        StartPosition = FormStartPosition.CenterParent
        Text = If(iType = 1, "Uvoz partnera iz Excela", "Uvoz prijevoda iz Excela")
    End Sub

    ''' <summary>The first sheet of an .xlsx file as a table; the first row gives the column names.</summary>
    Friend Shared Function ReadExcel(sFile As String) As DataTable
        Dim dt As New DataTable
        Using wb As New ClosedXML.Excel.XLWorkbook(sFile)
            Dim ws = wb.Worksheet(1)
            ' A sheet with no used cells returns an empty table with no columns.
            Dim rng = ws.RangeUsed()
            If rng Is Nothing Then Return dt
            For Each c In rng.FirstRow().Cells()
                ' Each header cell becomes a column name. A repeated name makes DataTable throw,
                ' and btnOpen's handler shows that error.
                dt.Columns.Add(c.GetString().Trim)
            Next
            ' Skip(1) drops the header row, and rows with no used cells are skipped. Cells are
            ' read by position within the used range, so if the range starts at column B, Cell(1)
            ' is column B.
            For Each r In rng.RowsUsed().Skip(1)
                Dim dr As DataRow = dt.NewRow
                For i = 0 To dt.Columns.Count - 1
                    dr(i) = r.Cell(i + 1).GetString().Trim
                Next
                dt.Rows.Add(dr)
            Next
        End Using
        Return dt
    End Function

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Try
            Dim dlg As New OpenFileDialog With {.Filter = "Excel (*.xlsx)|*.xlsx"}
            If dlg.ShowDialog <> DialogResult.OK Then Exit Sub
            m_Data = ReadExcel(dlg.FileName)
            grdItems.DataSource = m_Data
            btnImport.Enabled = m_Data.Rows.Count > 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns "" for a column the sheet lacks, so a sheet may leave columns out.
    ''' </summary>
    Private Function Col(dr As DataRow, sName As String) As String
        Return If(dr.Table.Columns.Contains(sName), CStr(dr(sName)), "")
    End Function

    ''' <summary>Imports m_Data; returns (imported, skipped).</summary>
    Friend Function ImportRows() As Integer()
        Dim iOK As Integer = 0, iSkip As Integer = 0
        Dim oDB As New DAL_DB_BASE_MODUL(G_ConString)
        ' Rows with an empty KEY are skipped, and every other row is inserted or updated.
        If m_Type = 2 Then
            For Each dr As DataRow In m_Data.Rows
                If Col(dr, "KEY") = "" Then iSkip += 1 : Continue For
                oDB.LANGUAGE_InsertUpdate(Col(dr, "KEY"), Col(dr, "VALUE"))
                iOK += 1
            Next
        Else
            ' The existing partners are read once before the loop, so the OIB check compares only
            ' against partners that existed before this import.
            Dim dtAll As DataTable = oDB.BASE_GetAllCompanies()
            For Each dr As DataRow In m_Data.Rows
                Dim sOIB As String = Col(dr, "OIB")
                ' A row is skipped when it has no company name or when its OIB matches an existing
                ' partner. Quotes are doubled for the Select filter, so O'B becomes 'O''B'. A row
                ' with an empty OIB is never treated as a duplicate.
                If Col(dr, "CompanyName") = "" OrElse (sOIB <> "" AndAlso dtAll.Select("OIB = '" & sOIB.Replace("'", "''") & "'").Length > 0) Then
                    iSkip += 1
                    Continue For
                End If
                Dim oCompany As New BASE_Company With {.CompanyName = Col(dr, "CompanyName"), .OIB = sOIB, .ADDRES_STREET = Col(dr, "ADDRES_STREET"),
                    .ADDRESS_CITY = Col(dr, "ADDRESS_CITY"), .ADDRES_POSTALCODE = Col(dr, "ADDRES_POSTALCODE"), .ADDRES_COUNTRY = Col(dr, "ADDRES_COUNTRY"),
                    .EMAIL = Col(dr, "EMAIL"), .PHONE = Col(dr, "PHONE")}
                oDB.BASE_InsertOrUpdateCompany(oCompany)
                iOK += 1
            Next
        End If
        Return New Integer() {iOK, iSkip}
    End Function

    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        Try
            Dim aRes = ImportRows()
            ' After a finished import the button is disabled, so the same sheet is not imported
            ' twice unless it is opened again. If an exception stops the import partway, no counts
            ' are shown and the rows written before it stay in the database.
            btnImport.Enabled = False
            MessageBox.Show("Uvezeno: " & aRes(0) & vbNewLine & "Preskočeno: " & aRes(1), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

End Class
