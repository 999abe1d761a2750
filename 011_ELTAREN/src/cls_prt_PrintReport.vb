' Renders a LocalReport page by page into in-memory EMF images and sends them to a named printer.
' PrintReport stores its arguments and calls Export. Export makes Render call CreateStream once
' per page and then rewinds every stream. PrintReport then prints through a PrintDocument whose
' PrintPage handler draws one stored page per event, tracked by m_currentPageIndex. The stream
' list is shared state: Export must fill it before printing starts, and Dispose closes the streams
' and clears the list after the job or on failure.
Imports Microsoft.Reporting.WinForms
Imports System.Text
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.Threading
Imports DRATATO
Public Class cls_prt_PrintReport
    Implements IDisposable
    ' Methods
    Private m_currentPageIndex As Integer
    ''' <summary>
    ''' One stream per rendered page, in render order; PrintPage indexes into it with
    ''' m_currentPageIndex.
    ''' </summary>
    Private m_streams As IList(Of Stream)
    Private m_Report As LocalReport
    Private m_PrinterName As String
    Private m_NumOfCoppy As Integer

    ''' <summary>
    ''' Exceptions from rendering or printing are shown in a message box and not rethrown. The
    ''' Finally block disposes the streams on every path, including the early return when no page
    ''' was rendered.
    ''' </summary>
    Public Sub PrintReport(ByVal report As LocalReport, ByVal iNumOfCoppy As Integer, ByVal iPrinterName As String)

        Try

            m_Report = report
            m_NumOfCoppy = iNumOfCoppy
            m_PrinterName = iPrinterName
            Me.Export(report)
            ' Reset before printing so the first PrintPage event draws page 0.
            Me.m_currentPageIndex = 0


            If ((Not (Me.m_streams) Is Nothing) = True) Then

                ' A report that rendered no pages prints nothing.
                If ((Me.m_streams.Count = 0) = True) Then Return

            End If

            Using printDoc As New PrintDocument()
            printDoc.PrinterSettings.PrinterName = m_PrinterName
            printDoc.PrinterSettings.Copies = m_NumOfCoppy

            ' An unknown or unavailable printer name falls back to the system default printer; if
            ' even that lookup throws, the name becomes an empty string.
            If Not printDoc.PrinterSettings.IsValid Then
                printDoc.PrinterSettings.PrinterName = DefaultPrinterName()
            End If


            AddHandler printDoc.PrintPage, New PrintPageEventHandler(AddressOf Me.PrintPage)
            ' Print raises PrintPage repeatedly until the handler sets HasMorePages to False.
            printDoc.Print()
            End Using


            Dim stream As Stream
            For Each stream In Me.m_streams
                stream.Close()
            Next stream

            Dispose()

        Catch ex As Exception

            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Render calls this for each page. While FileInUse reports true for a path built from the page
    ''' name, it waits one second and checks again, at most five more times, so a page can wait
    ''' about five seconds. The page itself is always written to a new MemoryStream added to
    ''' m_streams.
    ''' </summary>
    Private Function CreateStream(ByVal name As String, ByVal fileNameExtension As String, ByVal encoding As Encoding, ByVal mimeType As String, ByVal willSeek As Boolean) As Stream
        Dim FileInUseCheckCounter As Integer = 0
        Dim FileInUseCheck As Boolean = FileInUse("..\..\" & name & "." & fileNameExtension)

        Do While FileInUseCheck And FileInUseCheckCounter < 5
            Thread.Sleep(1000)
            FileInUseCheck = FileInUse("..\..\" & name & "." & fileNameExtension)
            FileInUseCheckCounter += 1
        Loop

        Dim stream As Stream = New MemoryStream
        Me.m_streams.Add(stream)
        Return stream
    End Function

    Private Sub Export(ByVal report As LocalReport)
        Dim deviceInfo As String = "<DeviceInfo>" & "  <OutputFormat>EMF</OutputFormat>" &
                                   "  <PageWidth>14.7cm</PageWidth>" &
                                   "  <PageHeight>21cm</PageHeight>" &
                                   "  <MarginTop>0.5cm</MarginTop>" &
                                   "  <MarginLeft>0.5cm</MarginLeft>" &
                                   "  <MarginRight>0.5cm</MarginRight>" &
                                   "  <MarginBottom>1cm</MarginBottom>" &
                                   "</DeviceInfo>"
        Dim warnings As Warning() = Nothing
        Me.m_streams = New List(Of Stream)

        ' Render writes each page as an EMF image into the stream returned by CreateStream.
        report.Render("Image", deviceInfo, AddressOf Me.CreateStream, warnings)
        Dim stream As Stream
        ' Render leaves each stream positioned at its end; rewinding lets Metafile read every page
        ' from its start.
        For Each stream In Me.m_streams
            stream.Position = 0
        Next stream
    End Sub

    Private Sub PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        ' The page is stretched to the full page bounds, so the 14.7 cm by 21 cm layout set in
        ' Export is scaled to the printer's paper.
        Using pageImage As New Imaging.Metafile(Me.m_streams(Me.m_currentPageIndex))
        ev.Graphics.DrawImage(pageImage, ev.PageBounds)
        End Using
        Me.m_currentPageIndex += 1
        ' With 3 pages, the third call moves the index to 3; since 3 < 3 is false, the job ends.
        ev.HasMorePages = (Me.m_currentPageIndex < Me.m_streams.Count)
    End Sub

    Private Function DefaultPrinterName() As String
        Dim oPS As New System.Drawing.Printing.PrinterSettings

        Try
            ' A new PrinterSettings carries the system default printer name.
            DefaultPrinterName = oPS.PrinterName
        Catch
            DefaultPrinterName = ""
        Finally
            oPS = Nothing
        End Try
    End Function

    ''' <summary>
    ''' After the streams are closed the list is set to Nothing, so a later call finds no list and
    ''' does nothing.
    ''' </summary>
    Private Sub Dispose() Implements IDisposable.Dispose
        If (Not Me.m_streams Is Nothing) Then
            Dim stream As Stream
            For Each stream In Me.m_streams
                stream.Close()
            Next stream
            Me.m_streams = Nothing
        End If
    End Sub
End Class
