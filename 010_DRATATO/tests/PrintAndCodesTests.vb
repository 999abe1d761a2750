' Checks that mod_Functions' barcode and QR images decode back to their text with ZXing, that a
' LocalReport printed through BASE_PrintReport to a folder gives a PDF whose pdftotext output
' holds the table rows, that the report window shows calendar rows with the filter and company
' name, and that cls_CHART draws 400×300 charts that are not blank. Decode and AllOf are helpers
' shared by the tests. Two tests replace the global G_Postavke_DB before the forms or charts read
' it.
Imports System.Drawing
Imports Microsoft.Reporting.WinForms

''' <summary>
''' The report path (BASE_PrintReport through the report stand-in) and the barcode and QR helpers of
''' mod_Functions, read back by ZXing and pdftotext.
''' </summary>
Public Class PrintAndCodesTests

    ''' <summary>
    ''' A failed read gives Nothing instead of an exception, so Assert.Equal reports it as a
    ''' mismatch; copying into a new Bitmap lets ZXing read any Image subtype.
    ''' </summary>
    Private Shared Function Decode(ByVal oImage As Image) As String
        Dim oResult = New ZXing.BarcodeReader().Decode(New Bitmap(oImage))
        Return If(oResult Is Nothing, Nothing, oResult.Text)
    End Function

    <Fact>
    Public Sub BarcodeAndQrImagesReadBackToTheirText()
        Assert.Equal("HRVHUB30|EUR", Decode(mod_Functions.Get_QR_CodeImage("HRVHUB30|EUR")))
        ' The barcode comes back as Base64 JPEG text, so it is turned into bytes and an image
        ' before ZXing reads it.
        Dim sJpg As String = mod_Functions.GetBarCodeImageString("R-15/1/1", 60, 20)
        ' Image.FromStream needs its stream open while the image is used, so Decode runs inside
        ' this Using.
        Using oStream As New MemoryStream(Convert.FromBase64String(sJpg))
            Assert.Equal("R-15/1/1", Decode(Image.FromStream(oStream)))
        End Using
        ' Empty text gives no QR image at all.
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
            ' The test expects the file to be named from DisplayName plus ".PDF" inside the folder
            ' passed to PrintReport.
            Dim sPdf As String = Path.Combine(sDir, "Racun_15.PDF")
            Assert.True(File.Exists(sPdf))
            ' The "-" argument makes pdftotext write the text to standard output; the tool must be
            ' on the PATH.
            Dim psi As New ProcessStartInfo("pdftotext", """" & sPdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}
            Using p As Process = Process.Start(psi)
                ' Output is read to the end before WaitForExit so a full pipe buffer cannot stall
                ' both processes.
                Dim sText As String = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                Assert.Contains("Kava u zrnu", sText)
                Assert.Contains("Čaj od šipka", sText)
            End Using
        Finally
            Directory.Delete(sDir, True)
        End Try
    End Sub

    ' The calendar print fills DRATATO's report window; the viewer shows the events and the filter.
    <Fact>
    Public Sub ReportWindowShowsTheCalendarList()
        ' COMPANY_DATA_B1 is set here because the viewer is expected to show it beside the
        ' calendar rows.
        G_Postavke_DB = New BASE_Postavke_System With {.COMPANY_DATA_B1 = "Moja firma"}
        Dim dt As New DataTable
        dt.Columns.Add("KAL_NASLOV")
        dt.Rows.Add("Sastanak u Zadru")
        Assert.Empty(MessageBoxesOf(Sub()
        Using frm As New frm_BASE_Report
            Dim oViewer As ReportViewer = frm.Controls.Find("rptViewer", True)(0)
            ' The report is filled before Show, and DoEvents afterwards lets the viewer render so
            ' its grids hold cells.
            frm.Isp_KalendarList(oViewer.LocalReport, dt, "Korisnik: Ivo")
            frm.Show()
            Windows.Forms.Application.DoEvents()
            Dim lGrids = AllOf(Of Windows.Forms.DataGridView)(oViewer)
            ' All cells of every grid are flattened into their formatted text, so the asserts need
            ' not know which grid or cell holds a value.
            Dim lTexts = lGrids.SelectMany(Function(g) g.Rows.Cast(Of Windows.Forms.DataGridViewRow)()).SelectMany(Function(r) r.Cells.Cast(Of Windows.Forms.DataGridViewCell)()).Select(Function(c) CStr(c.FormattedValue)).ToList()
            Assert.Contains("Sastanak u Zadru", lTexts)
            Assert.Contains("Korisnik: Ivo", lTexts)
            Assert.Contains("Moja firma", lTexts)
        End Using
                                    End Sub))
    End Sub

    ''' <summary>
    ''' Depth-first over child controls; the starting control itself is never included.
    ''' </summary>
    Private Shared Function AllOf(Of T As Windows.Forms.Control)(ByVal c As Windows.Forms.Control) As List(Of T)
        Dim l As New List(Of T)
        For Each x As Windows.Forms.Control In c.Controls
            If TypeOf x Is T Then l.Add(CType(x, T))
            l.AddRange(AllOf(Of T)(x))
        Next
        Return l
    End Function

    ' cls_CHART draws column, bar and pie charts of the data it is given (not a blank picture).
    <Fact>
    Public Sub ChartImagesShowTheData()
        Dim dt As New DataTable
        dt.Columns.Add("NAZIV")
        dt.Columns.Add("IZNOS", GetType(Decimal))
        dt.Rows.Add("Siječanj", 120D)
        dt.Rows.Add("Veljača", 80D)
        dt.Rows.Add("Ožujak", 200D)
        G_Postavke_DB = New BASE_Postavke_System With {.BASE_VALUTA_ISO = "EUR"}
        Dim oChart As New Infragistics.Win.UltraWinChart.UltraChart
        Dim oCls As New cls_CHART(oChart)
        For Each oImage As Image In {oCls.GetReport_COLUMN(400, 300, dt, "NAZIV", "IZNOS"), oCls.GetReport_BAR(400, 300, dt, "NAZIV", "IZNOS"), oCls.GetReport_PIE(400, 300, dt, "NAZIV", "IZNOS")}
            Assert.Equal(New Size(400, 300), oImage.Size)
            Dim bmp As New Bitmap(oImage)
            Dim lColours As New HashSet(Of Integer)
            ' Every fourth pixel is sampled, 100×75 = 7500 points for 400×300; a blank picture
            ' gives one colour, so more than three shows drawn content.
            For x As Integer = 0 To bmp.Width - 1 Step 4
                For y As Integer = 0 To bmp.Height - 1 Step 4
                    lColours.Add(bmp.GetPixel(x, y).ToArgb())
                Next
            Next
            Assert.True(lColours.Count > 3, "chart image is blank")
        Next
    End Sub

End Class
