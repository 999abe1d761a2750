Imports System.Drawing
Imports Microsoft.Reporting.WinForms

''' <summary>
''' The report path (BASE_PrintReport through the report stand-in) and the barcode and QR helpers of
''' mod_Functions, read back by ZXing and pdftotext.
''' </summary>
Public Class PrintAndCodesTests

    Private Shared Function Decode(ByVal oImage As Image) As String
        Dim oResult = New ZXing.BarcodeReader().Decode(New Bitmap(oImage))
        Return If(oResult Is Nothing, Nothing, oResult.Text)
    End Function

    <Fact>
    Public Sub BarcodeAndQrImagesReadBackToTheirText()
        Assert.Equal("HRVHUB30|EUR", Decode(mod_Functions.Get_QR_CodeImage("HRVHUB30|EUR")))
        Dim sJpg As String = mod_Functions.GetBarCodeImageString("R-15/1/1", 60, 20)
        Using oStream As New MemoryStream(Convert.FromBase64String(sJpg))
            Assert.Equal("R-15/1/1", Decode(Image.FromStream(oStream)))
        End Using
        Assert.Null(mod_Functions.Get_QR_CodeImage(""))
    End Sub

    <Fact>
    Public Sub ReportIsSavedAsPdfHoldingItsData()
        Dim sDir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        Dim dt As New DataTable("Stavke")
        dt.Columns.Add("NAZIV")
        dt.Columns.Add("IZNOS", GetType(Decimal))
        dt.Rows.Add("Kava u zrnu", 12.5D)
        dt.Rows.Add("Čaj od šipka", 3D)
        Dim oReport As New LocalReport
        oReport.DisplayName = "Racun_15"
        oReport.DataSources.Add(New ReportDataSource With {.Name = "dsStavke", .Value = dt})
        Try
            Call New BASE_PrintReport().PrintReport(oReport, 0, sDir, "")
            Dim sPdf As String = Path.Combine(sDir, "Racun_15.PDF")
            Assert.True(File.Exists(sPdf))
            Dim psi As New ProcessStartInfo("pdftotext", """" & sPdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}
            Using p As Process = Process.Start(psi)
                Dim sText As String = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                Assert.Contains("Kava u zrnu", sText)
                Assert.Contains("Čaj od šipka", sText)
            End Using
        Finally
            Directory.Delete(sDir, True)
        End Try
    End Sub

End Class
