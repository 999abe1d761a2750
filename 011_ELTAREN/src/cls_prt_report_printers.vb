' Renders a LocalReport into EMF page files and prints them on the system default printer.
' PrintReport runs Export, which first releases any streams from an earlier job. Export then makes
' Render create one file stream per page through CreateStream and rewinds the streams. PrintReport
' then resets the page index and calls Print, whose PrintPage handler draws one stored page per
' event. The streams stay open after printing until Dispose or the next Export closes them.
Imports Microsoft.Reporting.WinForms
Imports System.Text
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Public Class cls_prt_report_printers
    Implements IDisposable
    ' Methods
    Private m_currentPageIndex As Integer
    Private m_streams As IList(Of Stream)
    Private m_Report As LocalReport

    ''' <summary>
    ''' Each page goes to a file named from the page name and extension, two directories above the
    ''' current directory; FileMode.Create overwrites a file that is already there.
    ''' </summary>
    Private Function CreateStream(ByVal name As String, ByVal fileNameExtension As String, ByVal encoding As Encoding, ByVal mimeType As String, ByVal willSeek As Boolean) As Stream
        Dim stream As Stream = New FileStream("..\..\" & name & "." & fileNameExtension, FileMode.Create)
        Me.m_streams.Add(stream)
        Return stream
    End Function

    Private Sub Export(ByVal report As LocalReport)
        Dim deviceInfo As String = "<DeviceInfo>" & "  <OutputFormat>EMF</OutputFormat>" &
                                   "  <PageWidth>8.5in</PageWidth>" &
                                   "  <PageHeight>11in</PageHeight>" &
                                   "  <MarginTop>0.0in</MarginTop>" &
                                   "  <MarginLeft>0.0in</MarginLeft>" &
                                   "  <MarginRight>0.0in</MarginRight>" &
                                   "  <MarginBottom>0.0in</MarginBottom>" &
                                   "</DeviceInfo>"
        Dim warnings As Warning() = Nothing
        ' Closes the streams left from a previous job before a new list is started.
        Me.Dispose()
        Me.m_streams = New List(Of Stream)
        report.Render("Image", deviceInfo, AddressOf Me.CreateStream, warnings)
        Dim stream As Stream
        For Each stream In Me.m_streams
            stream.Position = 0
        Next stream
    End Sub

    Private Sub PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        ' Each page is stretched to the full page bounds, so the 8.5 by 11 inch, zero-margin
        ' layout is scaled to the paper.
        Using pageImage As New Imaging.Metafile(Me.m_streams(Me.m_currentPageIndex))
            ev.Graphics.DrawImage(pageImage, ev.PageBounds)
        End Using
        Me.m_currentPageIndex += 1
        ev.HasMorePages = (Me.m_currentPageIndex < Me.m_streams.Count)
    End Sub

    ''' <summary>
    ''' Always prints to the system default printer, read from a fresh PrinterSettings.
    ''' </summary>
    Private Sub Print(ByVal iNumOfCoppy As Integer)
        Dim printerName As String = New PrinterSettings().PrinterName
        ' A render that produced no pages prints nothing.
        If Me.m_streams Is Nothing Or Me.m_streams.Count = 0 Then Return

        Dim printDoc As New PrintDocument()
        printDoc.PrinterSettings.PrinterName = printerName
        ' Copies asks the printer driver for the whole page set that many times.
        printDoc.PrinterSettings.Copies = iNumOfCoppy

        ' If the settings are not valid, the user is shown a message: nothing prints and no
        ' exception is raised.
        If Not printDoc.PrinterSettings.IsValid Then
            Dim msg As String = String.Format("Can't find printer ""{0}"".", printerName)
            MessageBox.Show(msg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            AddHandler printDoc.PrintPage, New PrintPageEventHandler(AddressOf Me.PrintPage)
            printDoc.Print()
        End If

    End Sub

    Public Sub PrintReport(ByVal report As LocalReport, ByVal iNumOfCoppy As Integer)
        m_Report = report
        Me.Export(report)
        Me.m_currentPageIndex = 0
        Me.Print(iNumOfCoppy)
    End Sub

    ''' <summary>
    ''' Public, so callers can release the page files once printing is done; a second call finds the
    ''' list set to Nothing and does nothing.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If (Not Me.m_streams Is Nothing) Then
            Dim stream As Stream
            For Each stream In Me.m_streams
                stream.Close()
            Next stream
            Me.m_streams = Nothing
        End If
    End Sub
End Class
