''' <summary>
''' Sends plain-text or HTML mail through System.Net.Mail, using SMTP settings that are read once
''' from G_Postavke_DB when the object is built. The constructor calls initilize_SMTP, which copies
''' host, port, user, password and SSL flag into private fields. Both SendEmailMessage overloads
''' then build a new SmtpClient from those fields for every message. A settings problem is only
''' reported in a message box, so the object is still created and sending uses whatever was stored.
''' </summary>
Public Class CAMP_SendEmail

    Private m_smtp_server As String = ""
    Private m_smtp_username As String = ""
    Private m_smtp_password As String = ""
    Private m_smtp_port As String = ""
    Private m_smtp_ssl As Boolean

    Public Sub New()

        Try
            ' False here means the server, user name or password is empty; construction goes on
            ' regardless.
            If Not initilize_SMTP() Then
                MessageBox.Show("Neke od SMTP postavki nisu podešeni! ", "info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Function initilize_SMTP() As Boolean
        Try
            ' A value such as "name:587" is split at its first colon into host "name" and port
            ' text "587". Without a colon the port falls back to 25, stored as the text "25".
            If G_Postavke_DB.SMTP_SERVER.IndexOf(":") > -1 Then
                m_smtp_server = G_Postavke_DB.SMTP_SERVER.Substring(0, G_Postavke_DB.SMTP_SERVER.IndexOf(":"))
                m_smtp_port = G_Postavke_DB.SMTP_SERVER.Substring(G_Postavke_DB.SMTP_SERVER.IndexOf(":") + 1)
                m_smtp_username = G_Postavke_DB.SMTP_USERNAME
                m_smtp_password = G_Postavke_DB.SMTP_PASSWORD
                m_smtp_ssl = G_Postavke_DB.SMTP_SSL_USE
            Else
                m_smtp_server = G_Postavke_DB.SMTP_SERVER
                m_smtp_username = G_Postavke_DB.SMTP_USERNAME
                m_smtp_password = G_Postavke_DB.SMTP_PASSWORD
                m_smtp_port = 25
                m_smtp_ssl = G_Postavke_DB.SMTP_SSL_USE
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The check runs even after an error, on whatever fields were set by then; port and SSL
        ' flag are not checked.
        If m_smtp_server = "" Or m_smtp_username = "" Or m_smtp_password = "" Then
            Return False
        Else
            Return True
        End If
    End Function

    Public Sub SendEmailMessage(ByVal strFrom As String, ByVal strTo() As String, ByVal strSubject As String, ByVal strMessage As String, ByVal fileList() As String, ByVal strBCC As String)

        ' One message is built and sent per address, so recipients never see each other and the
        ' BCC address gets one copy per recipient.
        For Each to_email As String In strTo

            Dim message As New System.Net.Mail.MailMessage(New System.Net.Mail.MailAddress(strFrom.Trim), New System.Net.Mail.MailAddress(to_email))

            message.Subject = strSubject.Trim
            message.Body = strMessage.Trim & vbNewLine
            message.Priority = System.Net.Mail.MailPriority.Normal


            If strBCC.Trim <> "" Then
                message.Bcc.Add(strBCC)
            End If

            Dim s As System.Net.Mail.SmtpClient
            Dim cr As System.Net.NetworkCredential

            ' Files are opened again for every recipient; empty names are skipped, and a Nothing
            ' list means no attachments.
            If fileList IsNot Nothing Then
                For Each FILE In fileList
                    If FILE <> "" Then
                        Dim attachment As System.Net.Mail.Attachment
                        attachment = New System.Net.Mail.Attachment(FILE)
                        message.Attachments.Add(attachment)
                    End If
                Next

            End If

            s = New System.Net.Mail.SmtpClient
            s.Host = m_smtp_server
            s.EnableSsl = m_smtp_ssl
            ' The port text is converted to Integer here, so a non-numeric port from the settings
            ' throws when sending.
            s.Port = m_smtp_port
            s.UseDefaultCredentials = False
            message.IsBodyHtml = False
            message.From = New System.Net.Mail.MailAddress(strFrom.Trim)
            ' The sender also becomes the Reply-To address. A failed Send throws out of the loop,
            ' so later recipients get nothing.
            message.ReplyToList.Add(strFrom.Trim)

            cr = New System.Net.NetworkCredential(m_smtp_username, m_smtp_password)
            s.Credentials = cr
            s.Send(message)
            ' Closes the attached files, which a caller may write again for its next mail.
            message.Attachments.Dispose()

        Next to_email


    End Sub

    ''' <summary>
    ''' Single-recipient form with an HTML body and high priority. Host, port, SSL and credentials
    ''' come from the settings as in the form above. An empty or Nothing file means no attachment.
    ''' </summary>
    Public Sub SendEmailMessage(ByVal strFrom As String, ByVal strTo As String, ByVal strSubject As String, ByVal strMessage As String, ByVal file As String)

        Dim message As New System.Net.Mail.MailMessage(New System.Net.Mail.MailAddress(strFrom.Trim), New System.Net.Mail.MailAddress(strTo))

        message.Subject = strSubject.Trim
        message.Body = strMessage.Trim & vbNewLine
        message.Priority = System.Net.Mail.MailPriority.High

        message.IsBodyHtml = True

        If file <> "" Then
            Dim attachment As System.Net.Mail.Attachment
            attachment = New System.Net.Mail.Attachment(file)
            message.Attachments.Add(attachment)
        End If

        Dim s As New System.Net.Mail.SmtpClient
        s.Host = m_smtp_server
        s.EnableSsl = m_smtp_ssl
        s.Port = m_smtp_port

        Dim cr As New System.Net.NetworkCredential(m_smtp_username, m_smtp_password)
        s.Credentials = cr

        ' Errors from Send are not caught here and reach the caller.
        s.Send(message)


    End Sub

End Class
