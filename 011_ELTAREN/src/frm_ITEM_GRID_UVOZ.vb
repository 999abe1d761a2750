Imports DRATATO

''' <summary>
''' Import of article lines from the first sheet of an .xlsx file (first row: column names). Kinds 66
''' (opening stock) and 67 (issue note) need SIFRA and KOLICINA (NAB_CIJENA, NAB_STAVKA_IZNOS, VPC, MPC
''' are taken when present); kind 55 (operation material) also gets ART_ID (the article of SIFRA,
''' 0 when unknown) and QUANTITY. OK hands back m_dtRes; a sheet without the needed columns or rows
''' is refused.
''' </summary>
Public Class frm_ITEM_GRID_UVOZ

    Public m_dtRes As New DataTable
    Private m_Tip As Integer

    Public Sub New(ByVal iTip As Integer, ByVal bChose As Boolean, ByVal bOption1 As Boolean, ByVal bOption2 As Boolean, ByVal bOption3 As Boolean)
        InitializeComponent()
        m_Tip = iTip
        lblInfo.Text = "Stupci u prvom retku: SIFRA, KOLICINA" & If(m_Tip = 55, "", ", NAB_CIJENA, NAB_STAVKA_IZNOS, VPC, MPC")
    End Sub

    ''' <summary>Reads the sheet of sFile into m_dtRes (column names in capitals) and completes it for the kind.</summary>
    Public Sub LoadFile(ByVal sFile As String)
        Dim dt As New DataTable
        Using wb As New ClosedXML.Excel.XLWorkbook(sFile)
            Dim rng = wb.Worksheet(1).RangeUsed()
            If rng IsNot Nothing Then
                For Each c In rng.FirstRow().Cells()
                    dt.Columns.Add(c.GetString().Trim.ToUpper)
                Next
                For Each r In rng.RowsUsed().Skip(1)
                    Dim dr As DataRow = dt.NewRow
                    For i = 0 To dt.Columns.Count - 1
                        dr(i) = r.Cell(i + 1).GetString().Trim
                    Next
                    dt.Rows.Add(dr)
                Next
            End If
        End Using
        If m_Tip = 55 AndAlso dt.Columns.Contains("SIFRA") AndAlso dt.Columns.Contains("KOLICINA") Then
            dt.Columns.Add("ART_ID", GetType(Integer))
            dt.Columns.Add("QUANTITY", GetType(Double))
            Dim oDB As New DAL_DB_FINANCE(G_ConString)
            For Each dr As DataRow In dt.Rows
                Dim dtArt As DataTable = oDB.FIN_ARTIKLI_GetBySifra(CStr(dr("SIFRA")))
                dr("ART_ID") = If(dtArt.Rows.Count > 0, CInt(GetValue(dtArt.Rows(0), "ART_ID")), 0)
                dr("QUANTITY") = ToNumber(dr("KOLICINA"))
            Next
        End If
        m_dtRes = dt
        grdItems.DataSource = m_dtRes
    End Sub

    Private Shared Function ToNumber(ByVal oValue As Object) As Double
        Dim d As Double
        Dim s As String = CStr(oValue).Trim
        If Double.TryParse(s, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, d) Then Return d
        If Double.TryParse(s, Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, d) Then Return d
        Return 0
    End Function

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Try
            Using dlg As New OpenFileDialog With {.Filter = "Excel (*.xlsx)|*.xlsx"}
                If dlg.ShowDialog() = DialogResult.OK Then LoadFile(dlg.FileName)
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Not (m_dtRes.Columns.Contains("SIFRA") AndAlso m_dtRes.Columns.Contains("KOLICINA")) Then
            MessageBox.Show("U datoteci nedostaju stupci SIFRA i KOLICINA!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If m_dtRes.Rows.Count = 0 Then
            MessageBox.Show("Datoteka nema stavki!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class
