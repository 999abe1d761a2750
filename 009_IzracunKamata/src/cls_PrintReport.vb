' Prints a LocalReport and saves it as PDF. PrintReport drives the path: Export renders EMF page
' images, with the renderer calling CreateStream for each stream it needs, so m_streams collects
' the pages in order. The page index is then reset, and Print feeds the streams to a PrintDocument
' whose PrintPage handler draws one page per call. Save writes a PDF to up to two folders, and
' Dispose closes the streams. Save(sPath) renders from m_Report, so PrintReport or the other Save
' must set it first.
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing
Imports System.Threading
Imports System.IO
Imports System.Drawing.Imaging
Public Class cls_PrintReport
    Implements IDisposable
    Private m_currentPageIndex As Integer
    Private m_streams As IList(Of Stream)
    Private m_Report As LocalReport
    Private Function CreateStream(ByVal name As String, ByVal fileNameExtension As String, ByVal encoding As System.Text.Encoding, ByVal mimeType As String, ByVal willSeek As Boolean) As Stream
        Dim pStream As New MemoryStream()
        Dim bFileInUse As Boolean
        Dim iCounter As Integer = 0

        bFileInUse = FileInUse("..\..\" & name & "." & fileNameExtension)
        ' This loop only delays. If ..\..\name.ext, relative to the current directory, is locked,
        ' it sleeps up to five times for one second each, then proceeds regardless. The returned
        ' stream is in memory either way.
        Do While bFileInUse And iCounter < 5 'Čekaj da se file oslobodi
            Thread.Sleep(1000)
            bFileInUse = FileInUse("..\..\" & name & "." & fileNameExtension)
            iCounter = iCounter + 1
        Loop

        m_streams.Add(pStream)
        Return pStream
    End Function

    ''' <summary>
    ''' Returns True when the file exists but can't be opened read-write with an exclusive lock,
    ''' treating any open failure as in use. Returns False for a missing file.
    ''' </summary>
    Public Function FileInUse(ByVal sFile As String) As Boolean
        If System.IO.File.Exists(sFile) Then
            Try

                Dim FileNum As Short

                FileNum = FreeFile()
                FileOpen(FileNum, sFile, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.LockReadWrite)
                FileClose(FileNum)
                Return False
            Catch
                Return True
            End Try
        Else
            Return False
        End If
    End Function

    Private Sub Export(ByVal report As LocalReport)

        ' US Letter page (8.5 x 11 in) with fixed margins, rendered as EMF so that PrintPage can
        ' load each page as a Metafile.
        Dim deviceInfo As String = "<DeviceInfo>  " & "<OutputFormat>EMF</OutputFormat>  " & "<PageWidth>8.5in</PageWidth>  " & "<PageHeight>11in</PageHeight>  " & "<MarginTop>0.3in</MarginTop>  " & "<MarginLeft>0.5in</MarginLeft>  " & "<MarginRight>0.0in</MarginRight>  " & "<MarginBottom>0.4in</MarginBottom>" & "</DeviceInfo>"
        Dim warnings As Warning() = Nothing
        m_streams = New List(Of Stream)()
        report.Render("Image", deviceInfo, AddressOf CreateStream, warnings)
        ' Rewinds every stream, since writing leaves it positioned at its end and Metafile reads
        ' from the current position.
        For Each stream As Stream In m_streams
            stream.Position = 0
        Next
    End Sub

    ''' <summary>
    ''' Draws the current page scaled to the full page bounds. With 3 streams, the calls use indexes
    ''' 0, 1 and 2; the third call raises the index to 3 and sets HasMorePages to False.
    ''' </summary>
    Private Sub PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        Dim pageImage As New Metafile(m_streams(m_currentPageIndex))
        ev.Graphics.DrawImage(pageImage, ev.PageBounds)
        pageImage.Dispose()

        m_currentPageIndex += 1
        ev.HasMorePages = (m_currentPageIndex < m_streams.Count)

    End Sub

    Private Sub Print(ByVal iNumOfCoppy As Integer)
        Dim printerName As String = ""
        '--------------------------------------------
        If m_streams Is Nothing Or m_streams.Count = 0 Then
            Return
        End If
        Dim printDoc As New PrintDocument()
        ' If the name set here isn't a valid printer, the name from DefaultPrinterName is used
        ' instead.
        printDoc.PrinterSettings.PrinterName = printerName
        ' CShort throws for a copy count above 32767.
        printDoc.PrinterSettings.Copies = CShort(iNumOfCoppy)
        If Not (printDoc.PrinterSettings.IsValid) Then
            printDoc.PrinterSettings.PrinterName = DefaultPrinterName()
        End If
        AddHandler printDoc.PrintPage, AddressOf PrintPage
        printDoc.Print()

        ' Streams are closed after printing, and Dispose closes them again, which MemoryStream
        ' allows.
        For Each stream As Stream In m_streams
            stream.Close()
        Next

    End Sub
    ''' <summary>
    ''' A new PrinterSettings starts on the default printer; any error yields an empty name.
    ''' </summary>
    Public Function DefaultPrinterName() As String
        Dim oPS As New System.Drawing.Printing.PrinterSettings

        Try
            DefaultPrinterName = oPS.PrinterName
        Catch ex As System.Exception
            DefaultPrinterName = ""
        Finally
            oPS = Nothing
        End Try
    End Function


    Public Sub PrintReport(ByVal report As LocalReport, ByVal iNumOfCoppy As Integer, ByVal sPath As String, ByVal sCoppyPath As String)
        Try


            m_Report = report
            Export(report)
            ' Must be reset after Export and before Print, because PrintPage uses it as the index
            ' of the next page to draw.
            m_currentPageIndex = 0
            ' Zero or negative copies skips printing, but the report has already been rendered and
            ' can still be saved.
            If iNumOfCoppy > 0 Then Print(iNumOfCoppy)
            If sPath IsNot Nothing Then
                If sPath.Trim <> "" Then
                    Save(sPath)
                End If
            End If
            If sCoppyPath IsNot Nothing Then
                If sCoppyPath.Trim <> "" Then
                    Save(sCoppyPath)
                End If
            End If

            ' Reached only when nothing above threw. Errors are shown in a message box and are not
            ' passed to the caller.
            Me.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Public Sub Save(ByVal report As LocalReport, ByVal iNumOfCoppy As Integer, ByVal sPath As String)

        Dim warnings As Warning() = Nothing
        Dim streamIds As String() = Nothing
        Dim mimeType As String = Nothing
        Dim encoding As String = Nothing
        Dim extension As String = Nothing

        m_Report = report
        If Not Directory.Exists(sPath) Then
            MessageBox.Show("Ne postoji postavljena staza za spremanje predmeta!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Only this overload asks before overwriting DisplayName.PDF; Cancel leaves the old file
        ' untouched.
        If File.Exists(sPath & "\" & m_Report.DisplayName & ".PDF") Then
            If MessageBox.Show("Već postoji dokument pod istim imenom. Želite li prebrisati staru datoteku?", "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

        End If


        Dim bytes As Byte() = m_Report.Render("PDF", Nothing, mimeType, encoding, extension, streamIds, warnings)
        ' FileMode.Create truncates any existing file with that name.
        Dim stream As New FileStream(sPath & "\" & m_Report.DisplayName & ".PDF", FileMode.Create)
        stream.Write(bytes, 0, bytes.Length)
        stream.Close()
    End Sub


    Public Sub Dispose() Implements IDisposable.Dispose
        Dim stream As Stream
        If m_streams IsNot Nothing Then
            For Each stream In m_streams
                stream.Close()
            Next
            m_streams = Nothing
        End If
    End Sub

    Public Sub Save(ByVal sPath As String)

        Dim warnings As Warning() = Nothing
        Dim streamIds As String() = Nothing
        Dim mimeType As String = Nothing
        Dim encoding As String = Nothing
        Dim extension As String = Nothing


        If Not Directory.Exists(sPath) Then
            MessageBox.Show("Ne postoji postavljena staza za spremanje predmeta!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' There is no overwrite prompt here, so an existing file with the same name is replaced.
        Dim bytes As Byte() = m_Report.Render("PDF", Nothing, mimeType, encoding, extension, streamIds, warnings)
        Dim stream As New FileStream(sPath & "\" & m_Report.DisplayName & ".PDF", FileMode.Create)
        stream.Write(bytes, 0, bytes.Length)
        stream.Close()
    End Sub

End Class
