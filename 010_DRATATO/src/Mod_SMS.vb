' Builds SMS requests as XML documents, posts them to an HTTP gateway, and cleans up lists of
' mobile numbers. The three SEND_SMS overloads build the same request: an SMS root holding
' authentication (username and password from the BASE_SMS settings) and message (sender, text and
' recipients with one gsm element per number). Each request is posted as the bytes of "XML="
' followed by the document, and the XML reply is read for its first status element. The overloads
' differ in where the numbers come from: one string, each row of a DataTable, or the three mobile
' columns of one DataRow. Exceptions inside the sending code are caught and reported through
' SHOW_EXCEPTION_MESSAGE, and GetValidMobiles separately normalizes and de-duplicates a delimited
' number list.
Imports System
Imports System.Collections
Imports System.Text
Imports System.Net
Imports System.Net.Mail
Imports System.Net.Mime
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports Microsoft.SqlServer.Management.Smo
Imports Microsoft.SqlServer.Management.Common
Imports System.Xml

Public Module Mod_SMS

    ''' <summary>
    ''' Sends one message to the single number in sNumber, shows the gateway's raw reply in a
    ''' message box, then parses that reply for its status.
    ''' </summary>
    Public Sub SEND_SMS(ByVal oSMS As BASE_SMS, ByVal sNumber As String, sText As String)
        Try

            Dim doc As XmlDocument = New XmlDocument()

            ' The element order built below (authentication before message, and sender, text,
            ' datacoding and recipients inside message) is the request shape that all three
            ' overloads share.
            Dim xmlNewElement As XmlElement = doc.CreateElement("SMS")
            doc.AppendChild(xmlNewElement)

            Dim xmlNewElement_authentication As XmlElement = doc.CreateElement("authentication")
            xmlNewElement.AppendChild(xmlNewElement_authentication)

            Dim xmlNewElement_hh As XmlElement = doc.CreateElement("username")
            xmlNewElement_hh.InnerText = oSMS.SMS_USERNAME
            xmlNewElement_authentication.AppendChild(xmlNewElement_hh)

            xmlNewElement_hh = doc.CreateElement("password")
            xmlNewElement_hh.InnerText = oSMS.SMS_PASSWORD
            xmlNewElement_authentication.AppendChild(xmlNewElement_hh)

            Dim xmlNewElement_message As XmlElement = doc.CreateElement("message")
            xmlNewElement.AppendChild(xmlNewElement_message)

            xmlNewElement_hh = doc.CreateElement("sender")
            xmlNewElement_hh.InnerText = oSMS.SMS_SENDER
            xmlNewElement_message.AppendChild(xmlNewElement_hh)

            xmlNewElement_hh = doc.CreateElement("text")
            xmlNewElement_hh.InnerText = sText
            xmlNewElement_message.AppendChild(xmlNewElement_hh)

            xmlNewElement_hh = doc.CreateElement("datacoding")
            ' This overload and the DataTable one always send datacoding 8, while the DataRow
            ' overload sends a type element for long texts instead.
            xmlNewElement_hh.InnerText = "8"
            xmlNewElement_message.AppendChild(xmlNewElement_hh)

            Dim xmlNewElement_recipients As XmlElement = doc.CreateElement("recipients")
            xmlNewElement_message.AppendChild(xmlNewElement_recipients)

            ' Only one recipient is added here, and sNumber is passed through unchanged, so any
            ' cleaning such as GetValidMobiles must happen before the call.
            xmlNewElement_hh = doc.CreateElement("gsm")
            xmlNewElement_hh.InnerText = sNumber
            xmlNewElement_recipients.AppendChild(xmlNewElement_hh)

            Dim myUrl As String = "https://api.infobip.com/api/v3/sendsms/xml"

            Dim client As WebClient = New WebClient()
            client.Headers.Add("Content-Type", "application/xml")
            ' The Host header is set explicitly to match the endpoint URL above.
            client.Headers.Add("Host", "api.infobip.com")

            ' The body is the prefix "XML=" followed by the serialized document. UTF-8 encoding
            ' keeps non-ASCII characters in the text, sender or credentials intact.
            Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes("XML=" + doc.OuterXml)
            Dim response As Byte() = client.UploadData(myUrl, "POST", byteArray)
            ' The raw reply is displayed before it is parsed, so the user sees it even when the
            ' parse below throws.
            MessageBox.Show(Encoding.UTF8.GetString(response), "SMS", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Dim myXMLDocumant As New XmlDocument
            Dim sResult As String = Encoding.UTF8.GetString(response)
            myXMLDocumant.LoadXml(sResult)
            ' If the reply is not XML or has no status element, LoadXml or the (0) index throws,
            ' and the Catch reports that message.
            Dim sStatus As String = myXMLDocumant.GetElementsByTagName("status")(0).InnerText

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
       
    End Sub

    ''' <summary>
    ''' Sends the same text once per DataTable row, addressing each request to that row's MOBILE,
    ''' MOBILE2 and MOBILE3 values, then shows a single status message at the end.
    ''' </summary>
    Public Sub SEND_SMS(ByVal oSMS As BASE_SMS, ByVal dtImput As DataTable, sText As String)
        ' Each row has its own Try, so one failing row (network error, unparsable reply,
        ' missing status) is reported and the rows after it are still sent.
        Try

            ' Keeps the last status that was read successfully, so the final box shows -777 when
            ' the table has no rows or every row failed.
            Dim sStatus As String = -777
            Dim doc As XmlDocument = New XmlDocument()
            Dim i As Integer
            For i = 0 To dtImput.Rows.Count - 1
                Try
                ' One XmlDocument is reused for all rows, so clearing it is required. Without it,
                ' AppendChild of a second root would throw and every row after the first would
                ' fail.
                doc.RemoveAll()
                Dim xmlNewElement As XmlElement = doc.CreateElement("SMS")
                doc.AppendChild(xmlNewElement)

                Dim xmlNewElement_authentication As XmlElement = doc.CreateElement("authentication")
                xmlNewElement.AppendChild(xmlNewElement_authentication)

                Dim xmlNewElement_hh As XmlElement = doc.CreateElement("username")
                xmlNewElement_hh.InnerText = oSMS.SMS_USERNAME
                xmlNewElement_authentication.AppendChild(xmlNewElement_hh)

                xmlNewElement_hh = doc.CreateElement("password")
                xmlNewElement_hh.InnerText = oSMS.SMS_PASSWORD
                xmlNewElement_authentication.AppendChild(xmlNewElement_hh)

                Dim xmlNewElement_message As XmlElement = doc.CreateElement("message")
                xmlNewElement.AppendChild(xmlNewElement_message)

                xmlNewElement_hh = doc.CreateElement("sender")
                xmlNewElement_hh.InnerText = oSMS.SMS_SENDER
                xmlNewElement_message.AppendChild(xmlNewElement_hh)

                xmlNewElement_hh = doc.CreateElement("text")
                xmlNewElement_hh.InnerText = sText
                xmlNewElement_message.AppendChild(xmlNewElement_hh)

                xmlNewElement_hh = doc.CreateElement("datacoding")
                xmlNewElement_hh.InnerText = "8"
                xmlNewElement_message.AppendChild(xmlNewElement_hh)

                Dim xmlNewElement_recipients As XmlElement = doc.CreateElement("recipients")
                xmlNewElement_message.AppendChild(xmlNewElement_recipients)

                ' A gsm element is added only for a non-empty column. A row with all three columns
                ' empty is still posted, with an empty recipients element.
                If GetStringValue(dtImput.Rows(i), "MOBILE") <> "" Then
                    xmlNewElement_hh = doc.CreateElement("gsm")
                    xmlNewElement_hh.InnerText = GetStringValue(dtImput.Rows(i), "MOBILE")
                    xmlNewElement_recipients.AppendChild(xmlNewElement_hh)
                End If
                If GetStringValue(dtImput.Rows(i), "MOBILE2") <> "" Then
                    xmlNewElement_hh = doc.CreateElement("gsm")
                    xmlNewElement_hh.InnerText = GetStringValue(dtImput.Rows(i), "MOBILE2")
                    xmlNewElement_recipients.AppendChild(xmlNewElement_hh)
                End If
                If GetStringValue(dtImput.Rows(i), "MOBILE3") <> "" Then
                    xmlNewElement_hh = doc.CreateElement("gsm")
                    xmlNewElement_hh.InnerText = GetStringValue(dtImput.Rows(i), "MOBILE3")
                    xmlNewElement_recipients.AppendChild(xmlNewElement_hh)
                End If
                Dim myUrl As String = "https://api.infobip.com/api/v3/sendsms/xml"

                ' Using disposes the client after each row, so a new client with fresh headers is
                ' built for every request.
                Using client As WebClient = New WebClient()
                client.Headers.Add("Content-Type", "application/xml")
                client.Headers.Add("Host", "api.infobip.com")

                Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes("XML=" + doc.OuterXml)
                Dim response As Byte() = client.UploadData(myUrl, "POST", byteArray)
                Dim myXMLDocumant As New XmlDocument
                Dim sResult As String = Encoding.UTF8.GetString(response)
                myXMLDocumant.LoadXml(sResult)
                sStatus = myXMLDocumant.GetElementsByTagName("status")(0).InnerText
                End Using
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try

            Next
            MessageBox.Show(sStatus, "SMS", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

  
    End Sub
    ''' <summary>
    ''' Sends to the up-to-three numbers of one DataRow and returns the gateway status as an
    ''' Integer, -111 when the row has no number, or -777 when sending or parsing fails.
    ''' </summary>
    Public Function SEND_SMS(ByVal oSMS As BASE_SMS, ByVal oRow As DataRow, sText As String) As Integer
        Dim sStatus As String = -777
        Try

            Dim doc As XmlDocument = New XmlDocument()

            Dim xmlNewElement As XmlElement = doc.CreateElement("SMS")
            doc.AppendChild(xmlNewElement)

            Dim xmlNewElement_authentication As XmlElement = doc.CreateElement("authentication")
            xmlNewElement.AppendChild(xmlNewElement_authentication)

            Dim xmlNewElement_hh As XmlElement = doc.CreateElement("username")
            xmlNewElement_hh.InnerText = oSMS.SMS_USERNAME
            xmlNewElement_authentication.AppendChild(xmlNewElement_hh)

            xmlNewElement_hh = doc.CreateElement("password")
            xmlNewElement_hh.InnerText = oSMS.SMS_PASSWORD
            xmlNewElement_authentication.AppendChild(xmlNewElement_hh)

            Dim xmlNewElement_message As XmlElement = doc.CreateElement("message")
            xmlNewElement.AppendChild(xmlNewElement_message)

            xmlNewElement_hh = doc.CreateElement("sender")
            xmlNewElement_hh.InnerText = oSMS.SMS_SENDER
            xmlNewElement_message.AppendChild(xmlNewElement_hh)

            xmlNewElement_hh = doc.CreateElement("text")
            xmlNewElement_hh.InnerText = sText
            xmlNewElement_message.AppendChild(xmlNewElement_hh)
            ' Texts over 160 characters, the length of a single standard SMS, are marked longSMS.
            ' For example, a 161-character text gets the type element and a 160-character one does
            ' not.
            If sText.Length > 160 Then
                xmlNewElement_hh = doc.CreateElement("type")
                xmlNewElement_hh.InnerText = "longSMS"
                xmlNewElement_message.AppendChild(xmlNewElement_hh)
            End If
            Dim xmlNewElement_recipients As XmlElement = doc.CreateElement("recipients")
            xmlNewElement_message.AppendChild(xmlNewElement_recipients)

            ' This check runs after the XML is built but before any network call, so a row without
            ' numbers returns -111 and nothing is sent or reported.
            If GetStringValue(oRow, "MOBILE") = "" And _
                GetStringValue(oRow, "MOBILE2") = "" And _
                GetStringValue(oRow, "MOBILE3") = "" Then
                Return -111
            End If
            If GetStringValue(oRow, "MOBILE") <> "" Then
                xmlNewElement_hh = doc.CreateElement("gsm")
                xmlNewElement_hh.InnerText = GetStringValue(oRow, "MOBILE")
                xmlNewElement_recipients.AppendChild(xmlNewElement_hh)
            End If
            If GetStringValue(oRow, "MOBILE2") <> "" Then
                xmlNewElement_hh = doc.CreateElement("gsm")
                xmlNewElement_hh.InnerText = GetStringValue(oRow, "MOBILE2")
                xmlNewElement_recipients.AppendChild(xmlNewElement_hh)
            End If
            If GetStringValue(oRow, "MOBILE3") <> "" Then
                xmlNewElement_hh = doc.CreateElement("gsm")
                xmlNewElement_hh.InnerText = GetStringValue(oRow, "MOBILE3")
                xmlNewElement_recipients.AppendChild(xmlNewElement_hh)
            End If
            Dim myUrl As String = "https://api.infobip.com/api/v3/sendsms/xml"

            Dim client As WebClient = New WebClient()
            client.Headers.Add("Content-Type", "application/xml")
            client.Headers.Add("Host", "api.infobip.com")

            Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes("XML=" + doc.OuterXml)
            Dim response As Byte() = client.UploadData(myUrl, "POST", byteArray)
    
            Dim myXMLDocumant As New XmlDocument
            Dim sResult As String = Encoding.UTF8.GetString(response)
            myXMLDocumant.LoadXml(sResult)
            ' The status text is converted to Integer on return. If the call or the parse fails,
            ' sStatus keeps its starting value of -777.
            sStatus = myXMLDocumant.GetElementsByTagName("status")(0).InnerText
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return sStatus
    End Function


    ''' <summary>
    ''' Splits a list on commas or semicolons and keeps each number that passes the checks, in a
    ''' normalized form. The Hashtable uses the number as both key and value, so duplicates collapse
    ''' into one entry. The empty Catch means that if an exception occurs, the entries collected so
    ''' far are returned.
    ''' </summary>
    Public Function GetValidMobiles(ByVal sMobiles As String, Optional ByVal bWithCountryPrefix As Boolean = False, Optional bOnlyCroatian As Boolean = True) As Hashtable
        Dim htMobiles As New Hashtable
        Try

            ' Semicolons become commas so that both separators split the same way, for example
            ' "091...;098..." gives two entries.
            sMobiles = sMobiles.Replace(";", ",")
            Dim aMobiles() As String
            aMobiles = sMobiles.Split(",")
            Dim i, j As Integer
            Dim sTemp, sMobile As String
            For i = 0 To aMobiles.Length - 1
                sMobile = "" : sTemp = aMobiles(i)
                sTemp = sTemp.Trim()
                ' Keeps only the characters that IsNumeric accepts, so spaces, slashes and dashes
                ' are dropped. For example, "098/765-432" becomes "098765432".
                For j = 0 To sTemp.Length - 1
                    If IsNumeric(sTemp(j)) Then sMobile += sTemp(j)
                Next
                ' Removes every leading zero, so both a 00 international prefix and a domestic 0
                ' are removed. For example, "00385912345678" becomes "385912345678".
                While sMobile.StartsWith("0")
                    sMobile = sMobile.Substring(1)
                End While
                If bOnlyCroatian Then
                    ' Trace: "385912345678" loses 385 and becomes "912345678". That starts with 91
                    ' and has 9 digits, so it is stored as "0912345678", or as "385912345678" when
                    ' bWithCountryPrefix is set.
                    If sMobile.StartsWith("385") Then sMobile = sMobile.Substring(3)
                    ' A zero that follows the country code, as in 3850..., is removed once here,
                    ' because the leading-zero loop above ran before 385 was removed.
                    If sMobile.StartsWith("0") Then sMobile = sMobile.Substring(1)
                    If sMobile.StartsWith("91") Or sMobile.StartsWith("95") Or sMobile.StartsWith("97") Or sMobile.StartsWith("98") Or sMobile.StartsWith("99") Then
                        ' Only numbers of 8 or 9 digits after the listed prefix check are kept.
                        ' Shorter or longer ones are silently dropped in this branch.
                        If sMobile.Length = 8 Or sMobile.Length = 9 Then
                            If bWithCountryPrefix Then sMobile = "385" & sMobile Else sMobile = "0" & sMobile
                            htMobiles(sMobile) = sMobile
                        End If
                    End If
                Else
                    ' Only the leading 3850 loses its 0, so "+385 (0)91 ..." gives 38591...
                    If sMobile.StartsWith("3850") Then sMobile = "385" & sMobile.Substring(4)
                    ' A number of 8 or 9 digits is taken as Croatian and prefixed with 0 or 385
                    ' exactly as in the Croatian branch. A longer one already has its country
                    ' code and is kept as it is.
                    If sMobile.Length = 8 Or sMobile.Length = 9 Then
                        If bWithCountryPrefix Then sMobile = "385" & sMobile Else sMobile = "0" & sMobile
                        ' A repeated number overwrites its own entry, so it is kept once and the
                        ' scan goes on.
                        htMobiles(sMobile) = sMobile
                    ElseIf sMobile.Length > 9 Then
                        ' Example: "0049 151 23456789" becomes "4915123456789" (13 digits) and is
                        ' stored as it is. Numbers with fewer than 8 digits are dropped.
                        htMobiles(sMobile) = sMobile
                    End If
                End If
            Next

        Catch ex As Exception

        End Try
        ' The result may be empty, for example when sMobiles holds no usable digits. Callers get
        ' the numbers from the values or the keys, which are identical.
        Return htMobiles
    End Function

End Module
