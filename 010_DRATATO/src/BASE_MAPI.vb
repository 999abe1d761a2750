Imports System.Net.Mail

''' <summary>
''' Mail with attachments handed to the user's mail program for checking and sending (on Windows this
''' was Simple MAPI's send dialog). The message is written as an unsent .eml draft into the temp
''' folder's "outbox" and opened with the program registered for .eml files.
''' </summary>
Public Class BASE_MAPI

    Private m_Recipients As New List(Of String)
    Private m_Attachments As New List(Of String)

    ''' <summary>The path of the last draft written by SendMailPopup.</summary>
    Public ReadOnly Property LastDraftPath As String = ""

    Public Function AddRecipientTo(ByVal sEmail As String) As Boolean
        If sEmail Is Nothing OrElse sEmail.Trim = "" Then Return False
        For Each s As String In sEmail.Split(";"c, ","c)
            If s.Trim <> "" Then m_Recipients.Add(s.Trim)
        Next
        Return True
    End Function

    Public Function AddAttachment(ByVal sFile As String) As Boolean
        If sFile Is Nothing OrElse Not IO.File.Exists(sFile) Then Return False
        m_Attachments.Add(sFile)
        Return True
    End Function

    ''' <summary>Writes the draft and opens it; returns 0 when done, 1 when it could not be written.</summary>
    Public Function SendMailPopup(ByVal sSubject As String, ByVal sBody As String) As Integer
        Try
            Dim sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "outbox")
            IO.Directory.CreateDirectory(sDir)
            Using msg As New MailMessage()
                Dim sFrom As String = "noreply@localhost"
                Try
                    If G_Postavke_DB IsNot Nothing AndAlso G_Postavke_DB.SMTP_USERNAME IsNot Nothing AndAlso G_Postavke_DB.SMTP_USERNAME.Contains("@") Then sFrom = G_Postavke_DB.SMTP_USERNAME
                Catch ex As Exception
                End Try
                msg.From = New MailAddress(sFrom)
                For Each s As String In m_Recipients
                    msg.To.Add(s)
                Next
                msg.Subject = If(sSubject, "")
                msg.Body = If(sBody, "")
                msg.Headers.Add("X-Unsent", "1")
                For Each s As String In m_Attachments
                    msg.Attachments.Add(New Attachment(s))
                Next
                Dim before As New HashSet(Of String)(IO.Directory.GetFiles(sDir, "*.eml"))
                Using smtp As New SmtpClient("localhost")
                    smtp.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory
                    smtp.PickupDirectoryLocation = sDir
                    smtp.Send(msg)
                End Using
                For Each f As String In IO.Directory.GetFiles(sDir, "*.eml")
                    If Not before.Contains(f) Then _LastDraftPath = f
                Next
            End Using
            Try
                If _LastDraftPath <> "" Then Process.Start(New ProcessStartInfo(_LastDraftPath) With {.UseShellExecute = True})
            Catch ex As Exception
                ' no mail program registered: the draft stays in the outbox folder
            End Try
            Return 0
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return 1
        End Try
    End Function
End Class
