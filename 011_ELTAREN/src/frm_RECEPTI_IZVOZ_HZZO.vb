''' <summary>
''' Export of the prescriptions of a period into a file for the health insurance (HZZO). Osvježi lists the
''' prescriptions of the period (RECEPTI_Get_By_Filter; CHOSED_OPTION 1 = not yet exported); Izvezi takes the year's
''' next file number (RECEPTI_GetNextFileNumber), writes one line per prescription (label; confirmation number;
''' insured person's number; supplementary insurance number; date issued; amount basic; amount supplementary) into the
''' chosen file and marks each prescription with the file number and year (RECEPT_Update_HZZO_FILE_DATA).
''' </summary>
Public Class frm_RECEPTI_IZVOZ_HZZO

    Public Sub New()
        InitializeComponent()
        ScaleLayout()
        dtOd.Value = DateSerial(Today.Year, Today.Month, 1).AddMonths(-1)
        dtDo.Value = DateSerial(Today.Year, Today.Month, 1).AddDays(-1)
        chkSamoNeizvezeni.Checked = True
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click, Me.Load
        Try
            Dim oFilter As New BASE_FILTER
            oFilter.DateFrom = dtOd.Value.Date
            oFilter.DateTo = dtDo.Value.Date.AddDays(1).AddSeconds(-1)
            oFilter.CHOSED_OPTION = If(chkSamoNeizvezeni.Checked, 1, 0)
            Dim oDB As New DAL_DB_FINANCE(G_ConString)
            grdItems.DataSource = oDB.RECEPTI_Get_By_Filter(oFilter)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            Dim dt As DataTable = TryCast(grdItems.DataSource, DataTable)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                MessageBox.Show("Nema recepata za izvoz.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim oDB As New DAL_DB_FINANCE(G_ConString)
            Dim iYear As Integer = dtDo.Value.Year
            Dim iFileNo As Integer = oDB.RECEPTI_GetNextFileNumber(iYear)
            Dim dlg As New SaveFileDialog
            dlg.FileName = "HZZO_" & iYear.ToString & "_" & iFileNo.ToString("000") & ".txt"
            If dlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            Dim sb As New System.Text.StringBuilder
            For Each oRow As DataRow In dt.Rows
                sb.AppendLine(String.Join(";", {GetStringValue(oRow, "RCPT_LABEL"), GetStringValue(oRow, "RCPT_POTVRDA_BROJ"),
                    GetStringValue(oRow, "RCPT_MATICNI_BROJ_OSIURANIKA"), GetStringValue(oRow, "RCPT_BROJ_DOPUNSKOG_OSIGURANJA"),
                    CDate(GetValue(oRow, "RCPT_DATUM_IZDAVANJA_POMAGALA")).ToString("dd.MM.yyyy"),
                    CDbl(GetValue(oRow, "RCPT_IZNOS_OSNOVNO")).ToString("0.00"), CDbl(GetValue(oRow, "RCPT_IZNOS_DOPUNSKO")).ToString("0.00")}))
            Next
            System.IO.File.WriteAllText(dlg.FileName, sb.ToString, System.Text.Encoding.UTF8)
            For Each oRow As DataRow In dt.Rows
                oDB.RECEPT_Update_HZZO_FILE_DATA(CInt(GetValue(oRow, "RCPT_ID")), iFileNo, iYear)
            Next
            MessageBox.Show("Izvezeno recepata: " & dt.Rows.Count.ToString & vbNewLine & dlg.FileName, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            btnRefresh_Click(Nothing, Nothing)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
