' Prints a ReportViewer LocalReport on a configured printer and/or saves it as PDF. PrintReport
' drives the sequence. Export renders each page into an in-memory EMF stream through CreateStream,
' and Print then sends those streams one page at a time through PrintPage. Save writes the PDF to
' up to two folders, and Dispose closes the streams. Because m_streams and m_currentPageIndex are
' shared between these steps, Export must run first and the index must be zero when printing
' starts.
Imports System.Drawing.Printing
Imports System.IO
Imports System
Imports System.Drawing.Imaging
Imports System.Threading
Imports Infragistics.Win
Imports System.ComponentModel
Imports System.IO.Stream
Imports Microsoft.Reporting.WinForms
Public Class cls_PrintReport : Implements IDisposable
    Dim m_currentPageIndex As Integer
    Dim m_streams As IList(Of Stream)
    Dim m_Report As LocalReport

    ''' <summary>
    ''' The renderer calls this once per page, so m_streams ends up holding one EMF stream per page
    ''' in page order. It checks a file two folders up and retries while that file is in use: one
    ''' check plus up to five retries one second apart, at most about five seconds. After that it
    ''' continues regardless and returns a new MemoryStream.
    ''' </summary>
    Private Function CreateStream(ByVal name As String, ByVal fileNameExtension As String, ByVal encoding As System.Text.Encoding, _
                                    ByVal mimeType As String, ByVal willSeek As Boolean) As Stream
        Dim brea As Boolean
        Dim i As Integer = 0

        brea = FileInUse("..\..\" & name & "." & fileNameExtension)
        While (brea = True And i < 5)
            Thread.Sleep(1000)
            brea = FileInUse("..\..\" & name & "." & fileNameExtension)
            i += 1
        End While
        Dim stream As Stream = New MemoryStream()

        m_streams.Add(stream)
        Return stream

    End Function
    Private Sub Export(ByVal report As LocalReport)
        ' Asks for EMF pages of 8.5 by 11 inches with the given margins. PrintPage later stretches
        ' each page to the printer's page bounds.
        Dim deviceInfo As String = _
            "<DeviceInfo>" & _
            "  <OutputFormat>EMF</OutputFormat>" & _
            "  <PageWidth>8.5in</PageWidth>" & _
            "  <PageHeight>11in</PageHeight>" & _
            "  <MarginTop>0.2in</MarginTop>" & _
            "  <MarginLeft>0.5in</MarginLeft>" & _
            "  <MarginRight>0.0in</MarginRight>" & _
            "  <MarginBottom>0.3in</MarginBottom>" & _
            "</DeviceInfo>"
        Dim warnings() As Warning = Nothing
        m_streams = New List(Of Stream)()
        report.Render("Image", deviceInfo, AddressOf CreateStream, warnings)
        ' Rendering leaves each stream positioned at its end. Rewinding to 0 lets Metafile read
        ' each page from its start.
        For Each stream As Stream In m_streams
            stream.Position = 0
        Next
    End Sub
    Private Sub PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        Using pageImage As New Metafile(m_streams(m_currentPageIndex))

            ev.Graphics.DrawImage(pageImage, ev.PageBounds)
        End Using

        m_currentPageIndex += 1
        ' For example, with 3 streams the index becomes 1, 2 and then 3 after each page. Since 3 <
        ' 3 is false, printing stops after the third page.
        ev.HasMorePages = (m_currentPageIndex < m_streams.Count)
    End Sub
    Private Sub Print(ByVal iNumOfCoppy As Integer)
        Dim printDoc As New PrintDocument()

        Dim sPrinterName As String = My.Settings.Printer
        ' Returns without printing when rendering produced no pages.
        If m_streams Is Nothing Or m_streams.Count = 0 Then Return
        printDoc.PrinterSettings.PrinterName = sPrinterName
        printDoc.PrinterSettings.Copies = iNumOfCoppy
        ' Falls back to the system default printer when the name from My.Settings.Printer is not a
        ' valid printer.
        If printDoc.PrinterSettings.IsValid = False Then
            printDoc.PrinterSettings.PrinterName = DefaultPrinterName()
        End If
        AddHandler printDoc.PrintPage, AddressOf PrintPage
        ' Print runs the PrintPage handler for each page before it returns, so closing the streams
        ' afterwards does not cut the job short.
        printDoc.Print()
        For Each stream As Stream In m_streams
            stream.Close()
        Next
    End Sub

    Public Function DefaultPrinterName() As String
        Dim oPS As New System.Drawing.Printing.PrinterSettings
        Try
            ' A new PrinterSettings starts out naming the default printer. Any exception here
            ' yields an empty name instead.
            DefaultPrinterName = oPS.PrinterName
        Catch ex As System.Exception
            DefaultPrinterName = ""
        Finally
            oPS = Nothing
        End Try
    End Function

    Public Sub PrintReport(ByVal report As LocalReport, _
                                    ByVal iNumOfCoppy As Integer, ByVal sPath As String, ByVal sCoppyPath As String)
        Try
            m_Report = report

            Export(report)

            m_currentPageIndex = 0
            ' A copy count of 0 or less skips printing but still allows saving.
            If iNumOfCoppy > 0 Then
                Print(iNumOfCoppy)
            End If
            If sPath.Trim <> "" Then
                Save(sPath)
            End If
            If sCoppyPath.Trim <> "" Then
                Save(sCoppyPath)
            End If
            ' Runs only when no step above has thrown. Any exception goes to an error message box
            ' and is not rethrown.
            Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub Save(ByVal report As LocalReport, _
                                   ByVal iNumOfCoppy As Integer, ByVal sPath As String)
        Dim warnings As Warning()
        Dim streamids As String()
        Dim mimeType As String
        Dim encoding As String
        Dim extension As String
        m_Report = report
        ' The target folder must already exist; this method does not create it.
        If Not System.IO.Directory.Exists(sPath) Then
            MessageBox.Show("Ne postoji postavljena staza za spremanje dokumenta!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        ' The file name is the report's DisplayName plus .PDF inside sPath. Declining the prompt
        ' leaves the existing file untouched.
        If File.Exists(sPath & "\" & m_Report.DisplayName & ".PDF") Then
            If MessageBox.Show("Već postoji dokument pod istim imenom. Želite li prebrisati staru datoteku?", "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
                Return
            End If
        End If
        Dim bytes As Byte() = m_Report.Render(
            "PDF", Nothing, mimeType, encoding, extension,
            streamids, warnings)

        ' FileMode.Create replaces any existing file of the same name.
        Dim stream As New FileStream(sPath & "\" & m_Report.DisplayName & ".PDF", FileMode.Create)
        stream.Write(bytes, 0, bytes.Length)
        stream.Close()


    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closes every page stream and clears the list, so a second call does nothing.
        If m_streams IsNot Nothing Then
            For Each s As System.IO.Stream In m_streams
                s.Close()
            Next
            m_streams = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Renders m_Report, which must already have been set by PrintReport or the other Save
    ''' overload. Unlike that overload, it does not ask before overwriting an existing PDF.
    ''' </summary>
    Public Sub Save(ByVal sPath As String)
        Dim warnings As Warning()
        Dim streamids As String()
        Dim mimeType As String
        Dim encoding As String
        Dim extension As String
        If Not System.IO.Directory.Exists(sPath) Then
            MessageBox.Show("Ne postoji postavljena staza za spremanje dokumenta!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        Dim bytes As Byte() = m_Report.Render(
            "PDF", Nothing, mimeType, encoding, extension,
            streamids, warnings)

        Dim stream As New FileStream(sPath & "\" & m_Report.DisplayName & ".PDF", FileMode.Create)
        stream.Write(bytes, 0, bytes.Length)
        stream.Close()

    End Sub
End Class
