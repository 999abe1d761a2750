' Reads a price sheet into a table and offers each known article to the caller through
' ArticleFromCjenik. The controls are built in code. Open loads the first worksheet into m_Data
' and enables Import, so LoadFile must run before ImportRows. Import looks up each code in the
' database and raises the event once per article found. A missing or unreadable cell falls back to
' the article's current value. The form itself writes no prices; whatever handles the event
' applies them.
Imports DRATATO

''' <summary>
''' Import of a price list (Excel, first sheet, first row = column names SIFRA, MPC and optionally
''' PDV, PNP): each row whose code is a known article is handed to the caller through
''' ArticleFromCjenik with the new retail price and tax rates from the sheet.
''' </summary>
Public Class frm_FIN_ArtikliUvozCjenik
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each value equals the article's current one when the sheet has no such column, or the cell
    ''' is blank or not a number.
    ''' </summary>
    Public Event ArticleFromCjenik(ByVal oArtical As FIN_Artical, ByVal dNewMPC As Double, ByVal dNEW_PDV As Double, ByVal dNEW_PNP As Double)

    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnOpen As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnUvoz As Infragistics.Win.Misc.UltraButton
    Private m_Data As DataTable

    ''' <summary>
    ''' The grid is added before the panel, so the bottom panel docks first and the grid fills the
    ''' space above it.
    ''' </summary>
    Public Sub New()
        grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid With {.Name = "grdItems", .Dock = DockStyle.Fill}
        Dim pan As New Panel With {.Dock = DockStyle.Bottom, .Height = 40}
        btnOpen = New Infragistics.Win.Misc.UltraButton With {.Name = "btnOpen", .Text = "Otvori Excel", .Location = New Point(8, 5), .Size = New Size(110, 30)}
        ' Import stays disabled until a file with the required columns has loaded.
        btnUvoz = New Infragistics.Win.Misc.UltraButton With {.Name = "btnUvoz", .Text = "Uvezi cjenik", .Location = New Point(126, 5), .Size = New Size(110, 30), .Enabled = False}
        pan.Controls.AddRange(New Control() {btnOpen, btnUvoz})
        Controls.AddRange(New Control() {grdItems, pan})
        ClientSize = New Size(640, 420)
        StartPosition = FormStartPosition.CenterParent
        Text = "Uvoz cjenika"
    End Sub

    ''' <summary>The first sheet of an .xlsx file as a table; the first row gives the column names.</summary>
    Public Sub LoadFile(ByVal sFile As String)
        Dim dt As New DataTable
        Using wb As New ClosedXML.Excel.XLWorkbook(sFile)
            ' RangeUsed covers only used cells; an empty sheet gives Nothing, leaving a table
            ' without columns that then fails the column check.
            Dim rng = wb.Worksheet(1).RangeUsed()
            If rng IsNot Nothing Then
                For Each c In rng.FirstRow().Cells()
                    ' Headers are trimmed and upper-cased, so " mpc" matches MPC.
                    dt.Columns.Add(c.GetString().Trim.ToUpper)
                Next
                ' Skip(1) drops the header row; rows with no used cells are not read.
                For Each r In rng.RowsUsed().Skip(1)
                    Dim dr As DataRow = dt.NewRow
                    For i = 0 To dt.Columns.Count - 1
                        ' Cells are read by position within the used range and kept as trimmed
                        ' text, so every column is a string.
                        dr(i) = r.Cell(i + 1).GetString().Trim
                    Next
                    dt.Rows.Add(dr)
                Next
            End If
        End Using
        ' Tested after reading, so a failing file leaves the previous m_Data, grid and button
        ' state unchanged; btnOpen shows the message.
        If Not dt.Columns.Contains("SIFRA") OrElse Not dt.Columns.Contains("MPC") Then
            Throw New Exception("Tablica mora imati stupce SIFRA i MPC!")
        End If
        m_Data = dt
        grdItems.DataSource = m_Data
        btnUvoz.Enabled = True
    End Sub

    ''' <summary>Raises ArticleFromCjenik for every row with a known code; returns how many rows were handed on.</summary>
    Public Function ImportRows() As Integer
        Dim oDB As New DAL_DB_FINANCE(G_ConString)
        Dim iCount As Integer = 0
        For Each dr As DataRow In m_Data.Rows
            Dim sSifra As String = CStr(dr("SIFRA"))
            If sSifra = "" Then Continue For
            ' Blank codes are skipped; when a code matches several rows, only the first article is
            ' used.
            Dim dtA As DataTable = oDB.FIN_ARTIKLI_GetBySifra(sSifra)
            If dtA.Rows.Count = 0 Then Continue For
            Dim oArt As New FIN_Artical(CInt(dtA.Rows(0)("ART_ID")))
            ' The article's current MPC, TAX_value and TAX_PNP_VALUE are the fallbacks passed to
            ' ToNum.
            RaiseEvent ArticleFromCjenik(oArt, ToNum(dr, "MPC", oArt.MPC), ToNum(dr, "PDV", oArt.TAX_value), ToNum(dr, "PNP", oArt.TAX_PNP_VALUE))
            iCount += 1
        Next
        ' Counts only rows that were raised; blank and unknown codes are not counted.
        Return iCount
    End Function

    Private Shared Function ToNum(ByVal dr As DataRow, ByVal sCol As String, ByVal dDefault As Double) As Double
        ' PDV and PNP are optional columns; a missing column or empty cell gives the default.
        If Not dr.Table.Columns.Contains(sCol) OrElse CStr(dr(sCol)) = "" Then Return dDefault
        Dim d As Double
        ' Commas become dots and the parse uses the invariant culture, so "12,50" and "12.50" both
        ' give 12.5. "1,234.5" becomes "1.234.5", fails to parse and falls back to the default.
        If Double.TryParse(CStr(dr(sCol)).Replace(",", "."), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, d) Then Return d
        Return dDefault
    End Function

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Try
            Dim dlg As New OpenFileDialog With {.Filter = "Excel (*.xlsx)|*.xlsx"}
            If dlg.ShowDialog <> DialogResult.OK Then Exit Sub
            LoadFile(dlg.FileName)
        Catch ex As Exception
            ' Load errors appear as information messages, and the previously loaded table stays.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnUvoz_Click(sender As Object, e As EventArgs) Handles btnUvoz.Click
        Try
            Dim iCount As Integer = ImportRows()
            ' Disabled after a run so the same sheet is not handed on twice; loading a file
            ' enables it again. After an exception it stays enabled.
            btnUvoz.Enabled = False
            MessageBox.Show("Uvezeno artikala: " & iCount, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
