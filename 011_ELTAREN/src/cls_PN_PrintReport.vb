Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text
Imports Microsoft.Reporting.WinForms
Imports DRATATO

''' <summary>
''' Renders a LocalReport to in-memory EMF page images for printing, and to PDF files named after
''' the report's DisplayName.
''' </summary>
Public Class cls_PN_PrintReport
    Implements IDisposable

    Public Sub New()
        MyBase.New()
    End Sub

    Private m_currentPageIndex As Integer
    Private m_streams As IList(Of Stream) 'Stream class represents a stream of bytes. As the abstract base of a hierarchy of classes, the Stream class provides a common implementation independent of an operating system.
    Private m_Report As LocalReport


    Private Function CreateStream(ByVal name As String, ByVal fileNameExtension As String, ByVal encoding As Encoding, ByVal mimeType As String, ByVal willSeek As Boolean) As Stream
        'Stream - Provides a generic view of a sequence of bytes. This is an abstract class.
        'Encoding - Represents a character encoding.Encoding is an abstract class. To create an instance of a class derived from Encoding use one of the following methods:  by obtaining the Encoding object returned by the Encoding property 
        Dim Result As Boolean
        Dim i As Integer = 0
        ' Checks up to six times, one second apart, then continues whatever the result. The stream
        ' handed back is always in memory.
        Result = mod_IO_Files.FileInUse("..\..\" & name & "." & fileNameExtension)
        While Result And (i < 5)
            System.Threading.Thread.Sleep(1000)
            Result = mod_IO_Files.FileInUse("..\..\" & name & "." & fileNameExtension)
            i += 1
        End While

        Dim stream As Stream = New MemoryStream()

        ' Render calls this once per page, so list order is page order for PrintPage.
        m_streams.Add(stream)
        Return stream
    End Function

    Private Sub Export(ByVal report As LocalReport) ' LocalReport : Processes reports that are designed for local processing and display.
        ' Letter size at 8.5 by 11 inches. PrintPage stretches each page image to the full page
        ' bounds, so these margins are the only ones applied.
        Dim deviceInfo As String = "<DeviceInfo>" &
                                    "  <OutputFormat>EMF</OutputFormat>" &
                                    "  <PageWidth>8.5in</PageWidth>" &
                                    "  <PageHeight>11in</PageHeight>" &
                                    "  <MarginTop>0.1in</MarginTop>" &
                                    "  <MarginLeft>0.5in</MarginLeft>" &
                                    "  <MarginRight>0.0in</MarginRight>" &
                                    "  <MarginBottom>0.2in</MarginBottom>" &
                                    "</DeviceInfo>"
        Dim warnings() As Warning = Nothing
        ' The list must exist before Render, which calls CreateStream.
        m_streams = New List(Of Stream)()
        report.Render("Image", deviceInfo, AddressOf CreateStream, warnings) 'LocalReport.Render(String, String, CreateStreamCallback, Warning[]) : Renders the report.

        For Each stream As Stream In m_streams ' m_streams = New List(Of Stream); List(Of Stream) - Represents a strongly typed list of objects that can be accessed by index. Provides methods to search, sort, and manipulate lists.
            ' Each stream is rewound so its Metafile reads the page from the start.
            stream.Position = 0 ' Stream.Position - Gets or sets the position within the current stream.
        Next
    End Sub

    Private Sub PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs) ' PrintPageEventArgs - Provides data for the PrintPage event.
        ' Draws one page per event. m_currentPageIndex must be 0 before printing starts, which
        ' PrintReport ensures.
        Dim pageImage As New Metafile(m_streams(m_currentPageIndex)) 'Metafile - Defines a graphic metafile. A metafile contains records that describe a sequence of graphics operations that can be recorded (constructed) and played back (displayed).
        ev.Graphics.DrawImage(pageImage, ev.PageBounds) ' PrintPageEventArgs.Graphics - Gets the Graphics used to paint the page.
        pageImage.Dispose()
        m_currentPageIndex += 1
        ev.HasMorePages = (m_currentPageIndex < m_streams.Count)
    End Sub

    Private Sub Print(iNumOfCoppy As Integer)
        Dim printerName As String = DefaultPrinterName()

        If (m_streams Is Nothing) Or (m_streams.Count = 0) Then
            Return
        End If

        Dim printDoc As New PrintDocument ' PrintDocument - Prints a file as specified in the PrinterName. 
        printDoc.PrinterSettings.PrinterName = printerName ' PrintDocument.PrinterSettings: Gets or sets the printer that prints the document.
        printDoc.PrinterSettings.Copies = CShort(iNumOfCoppy)

        ' If the settings are not valid, nothing is printed and the user is shown a
        ' message.
        If Not printDoc.PrinterSettings.IsValid Then
            Dim msg As String = String.Format("Can't find printer ""{0}"".", printerName)
            MessageBox.Show(msg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Return
        End If

        AddHandler printDoc.PrintPage, New System.Drawing.Printing.PrintPageEventHandler(AddressOf Me.PrintPage)
        printDoc.Print() ' PrintDocument.Print - Prints the document by running the code that you write in the PrintPage event handler.
    End Sub
    ''' <summary>
    ''' Gets the name of the default printer.
    ''' </summary>
    ''' <returns>Returns the name of the default printer.</returns> 

    Public Function DefaultPrinterName() As String
        Dim oPS As New PrinterSettings 'System.Drawing.Printing.PrinterSettings :  Specifies information about how a document is printed, including the printer that prints it.

        Try
            DefaultPrinterName = oPS.PrinterName 'PrinterSettings.PrinterName : Gets or sets the name of the printer to use.
        Catch ex As Exception
            DefaultPrinterName = ""
        Finally
            oPS = Nothing
        End Try
    End Function 'DefaultPrinterName

    ''' <summary>
    ''' Export comes first because Print needs the page streams, while the PDF saves render again
    ''' from m_Report. Zero copies skips printing, blank paths skip saving, and any exception is
    ''' shown to the user instead of being thrown.
    ''' </summary>
    Public Sub PrintReport(report As LocalReport, iNumOfCoppy As Integer, sPath As String, sCoppyPath As String)
        Try
            m_Report = report 'Report as LocalReport
            Export(report)
            m_currentPageIndex = 0
            If iNumOfCoppy > 0 Then
                Print(iNumOfCoppy)
            End If
            If sPath.Trim <> "" Then
                ' This overload overwrites an existing PDF without asking.
                Save(sPath)
            End If

            If sCoppyPath.Trim <> "" Then
                Save(sCoppyPath)
            End If
            ' Closes the page streams only; m_Report stays set.
            Me.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Public Sub Save(report As LocalReport, iNumOfCoppy As Integer, sPath As String)
        Dim warnings() As Warning = Nothing
        Dim streamIDs() As String = Nothing
        Dim mimeType As String = Nothing
        Dim encoding As String = Nothing
        Dim extension As String = Nothing

        m_Report = report

        If Not Directory.Exists(sPath) Then
            MessageBox.Show("Ne postoji postavljena staza za spremanje predmeta!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        ' Asks before overwriting, unlike Save(sPath).
        If File.Exists(sPath & "\" & m_Report.DisplayName & ".PDF") Then
            If MessageBox.Show("Već postoji dokument pod istim imenom. Želite li prebrisati staru datoteku?", "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
                Return
            End If
        End If

        Dim renderedBytes As Byte() = m_Report.Render("PDF", Nothing,
                                                    mimeType, encoding, extension,
                                                    streamIDs, warnings)

        ' FileMode.Create truncates any existing file of the same name.
        Dim lFile As New FileStream(sPath & "\" & m_Report.DisplayName & ".PDF", FileMode.Create)
        lFile.Write(renderedBytes, 0, renderedBytes.Length)
        lFile.Close()

    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not (m_streams Is Nothing) Then
            For Each stream As Stream In m_streams 'Provides a generic view of a sequence of bytes. This is an abstract class.
                stream.Close()
            Next
            ' Cleared so a second Dispose does nothing.
            m_streams = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Needs m_Report from an earlier PrintReport or Save call. The file is written to
    ''' sPath\DisplayName.PDF.
    ''' </summary>
    Public Sub Save(sPath As String)
        Dim warnings() As Warning = Nothing
        Dim streamIDs() As String = Nothing
        Dim mimeType As String = Nothing
        Dim encoding As String = Nothing
        Dim extension As String = Nothing

        If Not Directory.Exists(sPath) Then
            MessageBox.Show("Ne postoji postavljena staza za spremanje predmeta!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Dim renderedBytes As Byte() = m_Report.Render("PDF", Nothing,
                                                      mimeType, encoding, extension,
                                                      streamIDs, warnings)

        Dim lFile As New FileStream(sPath & "\" & m_Report.DisplayName & ".PDF", FileMode.Create)
        lFile.Write(renderedBytes, 0, renderedBytes.Length)
        lFile.Close()

    End Sub

End Class 'PrintReportBehaviour
