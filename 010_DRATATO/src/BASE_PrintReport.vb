Imports System.IO
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
''' <summary>
''' Renders a LocalReport to one EMF page per stream, prints those pages and can save the report as
''' a PDF. Call one PrintReport or Save per report, because each Export replaces the page list.
''' </summary>
Public Class BASE_PrintReport
    Implements IDisposable

    ' Class variables.
    Private m_currentPageIndex As Integer
    ''' <summary>
    ''' One MemoryStream per rendered page, in page order, filled by CreateStream during Render. It
    ''' is Nothing after Dispose.
    ''' </summary>
    Private m_streams As IList(Of Stream)
    ''' <summary>
    ''' The last report given to PrintReport or Save. Save(sPath) renders from it, so it must be set
    ''' first.
    ''' </summary>
    Private m_Report As LocalReport

    ''' <summary>
    ''' Render calls this once per page. The output always goes to memory; name and extension only
    ''' feed the in-use check.
    ''' </summary>
    Private Function CreateStream(ByVal name As String, ByVal fileNameExtension As String, ByVal encoding As System.Text.Encoding, ByVal mimeType As String, ByVal willSeek As Boolean) As Stream
        ' Create the report file and add it to the list of 
        ' streams when it gets rendered.

        ' Get the stream to store the report output.
        'SAMO DA SE MOZE OTVORITI ISTI IZVJESTAJ PREVIE
        Dim bFileinUse As Boolean = FileInUse("..\..\" & name & "." & fileNameExtension)
        Dim iBrojac As Integer = 0
        ' Waits at most 5 times one second while the file reports in use, then carries on either
        ' way.
        Do While bFileinUse = True And (iBrojac < 5)
            Threading.Thread.Sleep(1000)
            bFileinUse = FileInUse("..\..\" & name & "." & fileNameExtension)
            iBrojac = iBrojac + 1
        Loop
        Dim stream As Stream = New MemoryStream()

        ' Add the report file to the list of reports.
        m_streams.Add(stream)

        ' Return the stream.
        Return stream
    End Function

    ' Export the given report as an EMF (Enhanced Metafile) file.
    Private Sub Export(ByVal report As LocalReport)
        ' Set the page size and margins for the report.
        Dim deviceInfo As String
        If report.GetDefaultPageSettings.IsLandscape = True Then
            ' Landscape swaps width and height. PaperSize and Margins are in hundredths of an
            ' inch, so 827 x 1169 becomes PageWidth 11.69in and PageHeight 8.27in.
            deviceInfo = "<DeviceInfo>" & "  <OutputFormat>EMF</OutputFormat>" & "  <PageWidth>" & DoubleToStringDot(report.GetDefaultPageSettings.PaperSize.Height / 100.0) & "in</PageWidth>" & "  <PageHeight>" & DoubleToStringDot(report.GetDefaultPageSettings.PaperSize.Width / 100.0) & "in</PageHeight>" & "  <MarginTop>" & DoubleToStringDot(report.GetDefaultPageSettings.Margins.Top / 100.0) & "in</MarginTop>" & "  <MarginLeft>" & DoubleToStringDot(report.GetDefaultPageSettings.Margins.Left / 100.0) & "in</MarginLeft>" & "  <MarginRight>0in</MarginRight>" & "  <MarginBottom>" & DoubleToStringDot(report.GetDefaultPageSettings.Margins.Bottom / 100.0) & "in</MarginBottom>" & "</DeviceInfo>"
        Else
            deviceInfo = "<DeviceInfo>" & "  <OutputFormat>EMF</OutputFormat>" & "  <PageWidth>" & DoubleToStringDot(report.GetDefaultPageSettings.PaperSize.Width / 100.0) & "in</PageWidth>" & "  <PageHeight>" & DoubleToStringDot(report.GetDefaultPageSettings.PaperSize.Height / 100.0) & "in</PageHeight>" & "  <MarginTop>" & DoubleToStringDot(report.GetDefaultPageSettings.Margins.Top / 100.0) & "in</MarginTop>" & "  <MarginLeft>" & DoubleToStringDot(report.GetDefaultPageSettings.Margins.Left / 100.0) & "in</MarginLeft>" & "  <MarginRight>0in</MarginRight>" & "  <MarginBottom>" & DoubleToStringDot(report.GetDefaultPageSettings.Margins.Bottom / 100.0) & "in</MarginBottom>" & "</DeviceInfo>"
        End If
        Dim warnings As Warning() = Nothing
        ' A fresh list per export, so page 0 is the first page of this report.
        m_streams = New List(Of Stream)()

        ' Render the report to the stream to which it is added
        ' when it gets rendered.
        report.Render("Image", deviceInfo, AddressOf CreateStream, warnings)

        ' Set the report stream to the beginning.
        For Each stream As Stream In m_streams
            ' Metafile reads from the current position, so each page stream is rewound after
            ' rendering.
            stream.Position = 0
        Next stream
    End Sub

    ' Print the EMF file that was created in the Export method.
    Private Sub PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        ' Create a Metafile object with the report file stored 
        ' in the stream.
        Dim emf As New Metafile(m_streams(m_currentPageIndex))
        ' Draw the report page stream to the printer.
        ev.Graphics.DrawImage(emf, ev.PageBounds)
        emf.Dispose()
        ' Add 1 to the current page index.
        m_currentPageIndex += 1
        ' If the page index is less than the number of pages in
        ' the Streams object to print, set the HasMorePages property
        ' to true. This causes the PrintPage event to get called
        ' again.
        ev.HasMorePages = (m_currentPageIndex < m_streams.Count)
    End Sub

    Private Sub Print(ByVal iNumOfCoppy As Integer, Optional ByVal bLANDSCAPE As Boolean = False)
        Dim sPrinterName As String = My.Settings.Printer
        If m_streams Is Nothing Or m_streams.Count = 0 Then
            Exit Sub
        End If

        ' Create a printer document object.
        Dim printDoc As PrintDocument = New PrintDocument()
        ' Put the name of your printer here.
        printDoc.PrinterSettings.PrinterName = sPrinterName
        printDoc.PrinterSettings.Copies = iNumOfCoppy

        ' If the printer name is not valid, use the default printer.
        If Not (printDoc.PrinterSettings.IsValid) Then
            printDoc.PrinterSettings.PrinterName = DefaultPrinterName()
        End If
        ' Set the method that handles the PrintPage event.
        AddHandler printDoc.PrintPage, AddressOf PrintPage

        ' Only an A5 report picks the printer's A5 paper entry. Any other size keeps the printer's
        ' default paper.
        If m_Report.GetDefaultPageSettings.PaperSize.RawKind = Drawing.Printing.PaperKind.A5 Then
            For i As Integer = 0 To printDoc.PrinterSettings.PaperSizes.Count - 1
                If printDoc.PrinterSettings.PaperSizes.Item(i).RawKind = Drawing.Printing.PaperKind.A5 Then
                    printDoc.DefaultPageSettings.PaperSize = printDoc.PrinterSettings.PaperSizes.Item(i)
                    Exit For
                End If
            Next
        End If

        ' Zero margins with OriginAtMargins put the drawing origin at the page corner. The EMF
        ' pages already carry the report's own margins.
        printDoc.DefaultPageSettings.Margins.Left = 0
        printDoc.DefaultPageSettings.Margins.Right = 0
        printDoc.DefaultPageSettings.Margins.Top = 0
        printDoc.DefaultPageSettings.Margins.Bottom = 0

        printDoc.OriginAtMargins = True
        printDoc.DefaultPageSettings.Landscape = bLANDSCAPE

        ' Print the report to the printer.
        printDoc.Print()

        ' Clean up cached Metafile objects. 
        For Each stream As Stream In m_streams
            ' Closing here and again in Dispose is harmless, since MemoryStream allows a second
            ' Close.
            stream.Close()
        Next stream
    End Sub

    ''' <summary>
    ''' Returns "" if reading the printer settings throws. A new PrinterSettings starts with the
    ''' system default printer.
    ''' </summary>
    Public Function DefaultPrinterName() As String
        Dim oPS As New Printing.PrinterSettings

        Try
            DefaultPrinterName = oPS.PrinterName
        Catch ex As System.Exception
            DefaultPrinterName = ""
        Finally
            oPS = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Prints only when iNumOfCoppy is above 0. It then writes a PDF into each non-blank folder,
    ''' overwriting without asking.
    ''' </summary>
    Public Sub PrintReport(ByVal report As LocalReport, ByVal iNumOfCoppy As Integer, ByVal sPath As String, ByVal sCoppyPath As String)
        ' Export the given report as an EMF (Enhanced Metafile) file.

        Try
            m_Report = report
            Export(report)
            ' Reset class level variable.
            m_currentPageIndex = 0
            ' Print the EMF file created earlier.
            If iNumOfCoppy > 0 Then 'do not print if NUMBEROFCOPPY IS 0 OR LESS!
                ' Orientation follows the report's own page settings.
                If report.GetDefaultPageSettings.IsLandscape = True Then
                    Print(iNumOfCoppy, True)
                Else
                    Print(iNumOfCoppy, False)
                End If
            End If
            If Not sPath.Trim = "" Then 'TRY TO SAVE FILE
                Save(sPath)
            End If

            If Not sCoppyPath.Trim = "" Then 'TRY TO SAVE COPPY FILE
                Save(sCoppyPath)
            End If

            Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Always prints. Landscape is only switched on, never off, so a portrait report keeps the
    ''' printer's default orientation.
    ''' </summary>
    Public Sub PrintReport(ByVal report As LocalReport, ByVal iNumOfCoppy As Integer, Optional ByVal iPageSize As Integer = 1)
        ' Export the given report as an EMF (Enhanced Metafile) file.
        Try
            m_Report = report
            Export(report)
            ' Reset class level variable.
            m_currentPageIndex = 0
            Dim sPrinterName As String = My.Settings.Printer

            'Samo print test
            If m_streams Is Nothing Or m_streams.Count = 0 Then
                ' Nothing was rendered, so there is nothing to print.
                Exit Sub
            End If

            ' Create a printer document object.
            Dim printDoc As PrintDocument = New PrintDocument()

            ' Put the name of your printer here.
            printDoc.PrinterSettings.PrinterName = sPrinterName

            printDoc.PrinterSettings.Copies = iNumOfCoppy

            ' If the printer name is not valid, use the default printer.
            If Not (printDoc.PrinterSettings.IsValid) Then
                printDoc.PrinterSettings.PrinterName = DefaultPrinterName()
            End If

            ' Set the method that handles the PrintPage event.
            AddHandler printDoc.PrintPage, AddressOf PrintPage

            'Setting of Landscape based on the report
            If report.GetDefaultPageSettings.IsLandscape = True Then
                printDoc.DefaultPageSettings.Landscape = True
            End If

            printDoc.DefaultPageSettings.Margins.Left = 0
            printDoc.DefaultPageSettings.Margins.Right = 0
            printDoc.DefaultPageSettings.Margins.Top = 0
            printDoc.DefaultPageSettings.Margins.Bottom = 0

            ' Print the report to the printer.
            printDoc.Print()

            ' Clean up cached Metafile objects. 
            For Each stream As Stream In m_streams
                stream.Close()
            Next stream

            Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the report as DisplayName.PDF in sPath and asks before overwriting. If the user
    ''' declines, the existing file is left as is and is still opened when bOpen is set.
    ''' </summary>
    Public Sub Save(ByVal report As LocalReport, ByVal iNumOfCoppy As Integer, ByVal sPath As String, Optional ByVal bOpen As Boolean = False)
        Dim warnings As Warning()
        Dim streams() As String
        Dim mimeType As String = Nothing
        Dim fileNameExtension As String = Nothing
        Dim encoding As String = Nothing
        Dim SF As FileStream

        Try
            Dim bytes As Byte()

            m_Report = report

            'Check if Path is not empty
            If Not Directory.Exists(sPath) Then
                MessageBox.Show("Ne postoji postavljena staza za spremanje dokumenta!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim sFile As String = sPath & "\" & m_Report.DisplayName & ".PDF"
            If System.IO.File.Exists(sFile) = True Then
                If MessageBox.Show("Već postoji dokument pod istim imenom. Želite li prebrisati staru datoteku?", "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
                    If bOpen Then
                        OpenFileWithDefaultProgram(sFile)
                    End If
                    Exit Sub
                End If
            End If

            ' Nothing as device info renders the PDF with the report's own page settings.
            bytes = m_Report.Render("PDF", Nothing, mimeType, encoding, fileNameExtension, streams, warnings)
            ' FileMode.Create truncates an existing file.
            SF = New FileStream(sFile, IO.FileMode.Create)
            SF.Write(bytes, 0, bytes.Length)
            SF.Flush()
            SF.Close()

            If bOpen Then
                OpenFileWithDefaultProgram(sFile)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ' Dispose the PrintDocument object.
    Public Sub Dispose() Implements IDisposable.Dispose
        If Not (m_streams Is Nothing) Then
            ' Clean up cached Metafile objects. 
            For Each stream As Stream In m_streams
                stream.Close()
            Next stream
            m_streams = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Writes DisplayName.PDF into sPath without asking. Exceptions reach the caller; PrintReport
    ''' catches them.
    ''' </summary>
    Public Sub Save(ByVal sPath As String)
        Dim warnings As Warning()
        Dim streams() As String
        Dim mimeType As String = Nothing
        Dim fileNameExtension As String = Nothing
        Dim encoding As String = Nothing
        Dim SF As FileStream

        Dim bytes As Byte()

        'Check if Path is not empty
        If Not Directory.Exists(sPath) Then
            MessageBox.Show("Ne postoji postavljena staza za spremanje predmeta!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' The PDF render is independent of the EMF page streams, so it works after those were
            ' closed.
            bytes = m_Report.Render("PDF", Nothing, mimeType, encoding, fileNameExtension, streams, warnings)
            SF = New FileStream(sPath & "\" & m_Report.DisplayName & ".PDF", IO.FileMode.Create)
            SF.Write(bytes, 0, bytes.Length)
            SF.Close()
        End If
    End Sub
End Class
