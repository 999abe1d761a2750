' Drives a card-payment terminal over TCP: it builds pipe-separated request strings, frames them
' with SOT/EOT/LF, sends one per connection, then reads and answers the terminal's replies until a
' reply code ends the exchange. The Send* wrappers build a request with a CreateMessage_* function
' and pass it to SendMonryRequest_message. That method opens a new TcpClient to the address given
' to the constructor, writes the request, and dispatches each received reply by its first field.
' Results reach the caller only through the MessageDisplay, MessageLog and PrintTransactionSlip
' events, raised synchronously while the send call blocks. The last parsed reply is kept in
' m_RES_MSG_FILDS and reused to build confirmation messages.
Imports DRATATO.mod_Global
Imports System.Net.Sockets
Imports System.Text
Imports System.IO
Imports System.Globalization

Public Class cls_MONRI_Client
    ''' <summary>
    ''' isOK is True only for an approved sale ("ODOBRENO!") and for a successful status check (code
    ''' 040). Every other display, including exception text, passes False.
    ''' </summary>
    Public Event MessageDisplay(ByVal message As String, ByVal isOK As Boolean)
    Public Event MessageLog(ByVal message As String)
    Public Event PrintTransactionSlip(ByVal oTM As cls_MONRI_Transaction)
    ''' <summary>
    ''' Holds the fields of the most recently parsed reply. The 002 branch overwrites it with the
    ''' fields of the decoded previous transaction, so the confirmation built afterwards uses those
    ''' fields.
    ''' </summary>
    Private m_RES_MSG_FILDS() As String

    ''' <summary>
    ''' Field separator byte, the ASCII '|'. GetMessage_FILDS splits on it; the message builders
    ''' declare their own copy of the same value.
    ''' </summary>
    Private _separator As Byte = &H7C
    Private M_CLIENT As TcpClient
    Private _IP As String
    Private _PORT As Integer
    Private _Terminal As String

    Public Sub New(ByVal sIP As String, ByVal iPORT As Integer, ByVal sTerminal As String)
        _IP = sIP
        _PORT = iPORT
        _Terminal = sTerminal
    End Sub
    ''' <summary>
    ''' Blocks until a reply ends the exchange, the peer closes the connection, or a read times out.
    ''' Failures do not reach the caller; their message is raised through MessageDisplay. gBILL_UNIQ
    ''' is attached only to the transaction built from a 010 reply.
    ''' </summary>
    Public Sub SendMonryRequest_message(ByVal sMessage As String, Optional gBILL_UNIQ As Guid = Nothing)
        Try
            ' Closes the client left over from an earlier call. This also covers a client left
            ' open when that call ended in an exception before its own Close.
            If (Not IsNothing(M_CLIENT)) Then
                M_CLIENT.Close()
            End If
            M_CLIENT = New TcpClient(_IP, _PORT)
            Dim bBuffer As Byte() = WrapMessage(sMessage)
            Dim stream As NetworkStream = Nothing
            ' A Read that waits longer than ReceiveTimeout throws. The Catch below reports this,
            ' which ends the call.
            Dim serverTimeOut As Integer = 30000
            M_CLIENT.ReceiveTimeout = serverTimeOut

            stream = M_CLIENT.GetStream()
            stream.Write(bBuffer, 0, bBuffer.Length)
            Dim bTransactionFlag As Boolean = False
            ' ReDim with upper bound 30000 gives a 30001-byte receive buffer, reused for every
            ' Read.
            ReDim bBuffer(30000)
            Dim sPending As String = ""
            Do While Not bTransactionFlag

                Dim Length As Int32 = stream.Read(bBuffer, 0, bBuffer.Length)
                ' A zero-length Read means the terminal closed the connection, so the loop stops
                ' without a terminating code.
                If Length = 0 Then Exit Do
                ' Text is kept until a LF arrives, so a reply split over Reads is parsed whole
                ' and one Read can yield several messages.
                sPending &= Encoding.ASCII.GetString(bBuffer, 0, Length)
                ' Only text up to the last LF is split. Anything after it stays in sPending and is
                ' completed by the next Read.
                Dim iEnd As Integer = sPending.LastIndexOf(vbLf)
                If iEnd < 0 Then Continue Do
                Dim lMessagesList() As String = sPending.Substring(0, iEnd).Split(Convert.ToChar(vbLf))
                sPending = sPending.Substring(iEnd + 1)
                For i As Integer = 0 To lMessagesList.Count - 1
                    ' After the split, each piece still ends in EOT. Appending LF lets
                    ' UnWrapMessage recognise the EOT+LF tail and strip both framing ends.
                    lMessagesList(i) = UnWrapMessage(lMessagesList(i) & vbLf).TrimEnd(Convert.ToChar(vbLf))
                    m_RES_MSG_FILDS = GetMessage_FILDS(lMessagesList(i))

                    ' Replies carry their type code at index 0. Codes 001, 062 and 065 keep the
                    ' loop reading but raise the timeout from 30 to 180 seconds, leaving time for
                    ' work on the terminal.
                    If m_RES_MSG_FILDS(0) = "001" Then
                        'NOVA TRANSACIJA POTEGNUTA
                        M_CLIENT.ReceiveTimeout = 180000
                    ElseIf m_RES_MSG_FILDS(0) = "062" Then
                        'VRIJEDNOST TRANSAKCIJE JE NEISPRAVNA
                        M_CLIENT.ReceiveTimeout = 180000
                    ElseIf m_RES_MSG_FILDS(0) = "065" Then
                        'VRIJEDNOST TRANSAKCIJE JE NEGATIVNA
                        M_CLIENT.ReceiveTimeout = 180000
                    ElseIf m_RES_MSG_FILDS(0) = "002" Then
                        'PRIHVAĆANJE ZADNJE TRANSAKCIJE
                        RaiseEvent MessageDisplay(lMessagesList(i), False)
                        RaiseEvent MessageLog(lMessagesList(i))

                        ' Index 2 equal to "1001" means the previous transaction is still open.
                        ' The loop answers with a 030 confirmation and keeps reading; any other
                        ' value ends the exchange.
                        If m_RES_MSG_FILDS(2) = "1001" Then 'ZADNJA TRANSAKCIJA NIJE PROŠLA, POSLAT ĆU PORUKU PRETHONE TRNSAKCIJE. Počkaj još
                            Dim bIsConfirmed As Boolean = True
                            RaiseEvent MessageLog(lMessagesList(i))
                            ' Index 8 holds the previous transaction's reply as Base64 of UTF-8
                            ' text. It is decoded, parsed and stored in place of the current
                            ' fields. If index 8 is empty, the 002 reply's own fields feed the
                            ' confirmation, and bIsConfirmed stays True.
                            If m_RES_MSG_FILDS(8) <> "" Then
                                Dim sMonriMessage As String = Encoding.UTF8.GetString(System.Convert.FromBase64String(m_RES_MSG_FILDS(8)))
                                m_RES_MSG_FILDS = GetMessage_FILDS(sMonriMessage)
                                Dim oTM As New cls_MONRI_Transaction(sMonriMessage, Guid.NewGuid)
                                ' The confirmation flag follows Is_INSERTED_ID_DB on the rebuilt
                                ' transaction. True prints a slip and confirms with "1"; False
                                ' confirms with "0" and prints nothing.
                                If oTM.Is_INSERTED_ID_DB = True Then
                                    RaiseEvent MessageLog(sMonriMessage)
                                    RaiseEvent MessageDisplay("Potvrđivanje prethodne transakcije!", False)
                                    RaiseEvent PrintTransactionSlip(oTM)
                                    bIsConfirmed = True
                                Else
                                    RaiseEvent MessageDisplay("Poništavanje prethodne transakcije koja nije prošla!", False)
                                    bIsConfirmed = False
                                End If
                            End If

                            'PROČITAT KOJA JE PREVIOUS TRANSAKCIJE I POTVRDIT DA JE PRIHVAĆENO U TELRAVO
                            Dim sMSG As String = GetTransactionConfirmedReqoest(m_RES_MSG_FILDS, bIsConfirmed)
                            Dim bConfirm As Byte() = WrapMessage(sMSG)
                            stream = M_CLIENT.GetStream()
                            stream.Write(bConfirm, 0, bConfirm.Length)
                            bTransactionFlag = False
                        Else
                            'ZADNJA TRANSAKCIJA JE PROŠLA, ODUSTAJEM OD ČITANJA PORUKA
                            bTransactionFlag = True
                        End If

                    ElseIf m_RES_MSG_FILDS(0) = "1001" Then
                        'VRIJEDNOST TRANSAKCIJE JE NEISPRAVNA
                        RaiseEvent MessageDisplay(lMessagesList(i), False)

                    ElseIf m_RES_MSG_FILDS(0) = "010" Then
                        'Povratna poruka transakcije SALE
                        'ODOBRENO
                        Dim oTM As New cls_MONRI_Transaction(lMessagesList(i), gBILL_UNIQ)
                        'insertiraj transkaciju ako nije
                        oTM.Insert()
                        RaiseEvent MessageLog(lMessagesList(i))
                        RaiseEvent PrintTransactionSlip(oTM)
                        ' Status "1" shows approved and "2" shows declined. Any other status shows
                        ' the authorisation message from the reply.
                        If oTM.TM_TRANSACTION_STATUS = "1" Then
                            RaiseEvent MessageDisplay("ODOBRENO!", True)
                        ElseIf oTM.TM_TRANSACTION_STATUS = "2" Then
                            RaiseEvent MessageDisplay("ODBIJENO!", False)
                        Else
                            RaiseEvent MessageDisplay(oTM.TM_AUTORIZATION_MESSAGE, False)
                        End If

                        ' Every 010 reply is confirmed with "1", whatever its status. The loop
                        ' then waits for the terminal's 030 acknowledgement.
                        Dim sMSG As String = GetTransactionConfirmedReqoest(m_RES_MSG_FILDS, True)
                        Dim bConfirm As Byte() = WrapMessage(sMSG)
                        stream = M_CLIENT.GetStream()
                        stream.Write(bConfirm, 0, bConfirm.Length)
                        bTransactionFlag = False

                    ElseIf m_RES_MSG_FILDS(0) = "030" Then 'Uspješno primljen potvrda transkacije
                        'ODOBRENO
                        bTransactionFlag = True

                    ElseIf m_RES_MSG_FILDS(0) = "040" Then
                        RaiseEvent MessageDisplay("Veza s terminalom uspostavljena!", True)
                        bTransactionFlag = True
                    Else
                        ' Any unhandled code, including an empty line, is only logged, and the
                        ' loop keeps reading.
                        RaiseEvent MessageLog(lMessagesList(i))

                    End If
                Next


            Loop
            stream.Close()
            M_CLIENT.Close()
        Catch ex As Exception
            RaiseEvent MessageDisplay(ex.Message, False)
        End Try

    End Sub

    ''' <summary>
    ''' Appends one line prefixed with "---&gt;" to MonrilogFile.txt in a Monrilog folder under
    ''' G_ApplicationPath, creating the folder first if needed. FileShare.ReadWrite lets other
    ''' handles keep the file open; any error is swallowed and the line is lost.
    ''' </summary>
    Public Sub MonriLogFileWrite(ByVal message As String)
        Try

            Dim MonriLogPath As String = ""
            Dim fileStream As FileStream
            If Not Directory.Exists(G_ApplicationPath & "\Monrilog") Then Directory.CreateDirectory(G_ApplicationPath & "\Monrilog")
            MonriLogPath = G_ApplicationPath & "\Monrilog"
            fileStream = New FileStream(MonriLogPath & "\" & "MonrilogFile.txt", FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
            Dim outStream As StreamWriter
            outStream = New StreamWriter(fileStream)
            outStream.WriteLine("--->" & message)
            outStream.Flush()
            outStream.Close()
            fileStream.Close()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Decodes the first iLength bytes as ASCII and strips the outer framing once. It then splits
    ''' on LF, so the pieces after the first keep their own SOT/EOT bytes.
    ''' </summary>
    Public Function GetResponseMessages(ByVal response_bytes_array() As Byte, ByVal iLength As Integer) As String()
        Try
            Dim sTEXT As String = Encoding.ASCII.GetString(response_bytes_array, 0, iLength)
            sTEXT = UnWrapMessage(sTEXT)
            Return sTEXT.Split(Convert.ToChar(vbLf))
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Strips framing before splitting on '|'. For example, "010|T1|x" becomes {"010","T1","x"},
    ''' and an empty string gives a one-element array holding "".
    ''' </summary>
    Public Function GetMessage_FILDS(ByVal inMessage As String) As String()
        Try
            inMessage = UnWrapMessage(inMessage)
            Return inMessage.Split(Convert.ToChar(_separator))
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Example: "T1|040" becomes the bytes 02, "T1|040", 03, 0A. ASCII encoding turns any non-ASCII
    ''' character into '?'.
    ''' </summary>
    Public Function WrapMessage(ByVal inString As String) As Byte()
        Try
            Dim SOT As Byte = &H2, EOT As Byte = &H3, LF As Byte = &HA

            Return Encoding.ASCII.GetBytes(Chr(SOT) + (inString) + Chr(EOT) + Chr(LF))
        Catch ex As Exception
            Windows.Forms.MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
    ''' <summary>
    ''' TrimStart removes every leading SOT. The EOT and LF are trimmed only when the text ends with
    ''' exactly EOT+LF; otherwise the input is returned with only the SOT removed.
    ''' </summary>
    Public Function UnWrapMessage(ByVal inString As String) As String
        Try
            UnWrapMessage = inString
            Dim SOT As Byte = &H2, EOT As Byte = &H3, LF As Byte = &HA
            If inString.StartsWith(Convert.ToChar(SOT)) Then UnWrapMessage = UnWrapMessage.TrimStart(Convert.ToChar(SOT))
            If inString.EndsWith(Convert.ToChar(EOT) + Convert.ToChar(LF)) Then 'provjeri jel zatvaram komunikaciju eventualno da li je prazna poruka

                UnWrapMessage = UnWrapMessage.TrimEnd(Convert.ToChar(LF))
                UnWrapMessage = UnWrapMessage.TrimEnd(Convert.ToChar(EOT))
            End If

        Catch ex As Exception
            Windows.Forms.MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Builds terminal|010||amount|||||HR with the amount in hundredths. For example, terminal T1
    ''' and 12.50 give "T1|010||1250|||||HR".
    ''' </summary>
    Public Function CreateMessage_SALE(ByVal dIznos As Double) As String
        Dim sTMP As String = ""
        Try

            Dim SEPARATOR As Byte = &H7C

            '1. TERMINAL ID
            sTMP += _Terminal + Chr(SEPARATOR)


            '1. MESSAGE TYPE ID
            sTMP += "010" + Chr(SEPARATOR)

            'INVOICE NUMBER; INTERNI BROJ  --- Mora biti drukčiji svaki put šalje se prazno jer Monri to tjera
            sTMP += Chr(SEPARATOR)

            'Iznos
            Dim nfi As NumberFormatInfo = New System.Globalization.CultureInfo("hr-HR", False).NumberFormat
            nfi.NumberDecimalSeparator = "."
            nfi.NumberGroupSeparator = ""
            nfi.NumberDecimalDigits = 3
            ' Math.Round uses banker's rounding, so an exact half cent rounds to the even value.
            ' An amount too large for Integer makes CInt throw, which shows a message box and
            ' returns the fields built so far.
            Dim iAmount As Integer = CInt(Math.Round(dIznos * 100, 0))
            ' An Integer formatted with the default format prints plain digits, so the decimal and
            ' group settings above do not change the output; 1250 stays "1250".
            Dim sAmount_Datum As String = iAmount.ToString(nfi)
            sTMP += sAmount_Datum + Chr(SEPARATOR)

            'BackURL
            sTMP += Chr(SEPARATOR)
            'SUCCESS URL
            sTMP += Chr(SEPARATOR)
            'FAILURE URL
            sTMP += Chr(SEPARATOR)
            'CURRENCY 'MORs biti ISO 4217 format.
            sTMP += Chr(SEPARATOR)
            'LANGUAGE
            sTMP += "HR"
        Catch ex As Exception
            Windows.Forms.MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return sTMP
    End Function
    ''' <summary>
    ''' Builds terminal|014|invoice|original amount|amount||||HR, taking the invoice number and
    ''' original amount from the stored transaction.
    ''' </summary>
    Public Function CreateMessage_VOID(ByVal dIznos As Double, ByVal oOrigTransaction As cls_MONRI_Transaction) As String
        Dim sTMP As String = ""
        Try

            Dim SEPARATOR As Byte = &H7C

            '1. TERMINAL ID
            sTMP += _Terminal + Chr(SEPARATOR)


            '1. MESSAGE TYPE ID
            sTMP += "014" + Chr(SEPARATOR)

            ' Invoice NUMBER --- Originalni broj računa od prethodnog koji se namjerava vojdati
            sTMP += oOrigTransaction.TM_INV_NUMBER + Chr(SEPARATOR)

            'Origami --- Original amount tj. Iznos tog računa
            sTMP += oOrigTransaction.TM_AMOUNT + Chr(SEPARATOR)

            'Amount(iznos ovaj trenutni koji korisnik projkucava
            Dim nfi As NumberFormatInfo = New System.Globalization.CultureInfo("hr-HR", False).NumberFormat
            nfi.NumberDecimalSeparator = "."
            nfi.NumberGroupSeparator = ""
            nfi.NumberDecimalDigits = 3

            ' The sent amount is the original amount plus the new amount in hundredths. For
            ' example, TM_AMOUNT "1250" and dIznos -3.00 give 1250 + (-300) = 950. CDbl parses
            ' TM_AMOUNT using the current culture.
            Dim iAmount As Integer = CInt(CDbl(oOrigTransaction.TM_AMOUNT) + Math.Round(dIznos * 100, 0))
            Dim sAmount_Datum As String = iAmount.ToString(nfi)
            sTMP += sAmount_Datum + Chr(SEPARATOR)
            sTMP += Chr(SEPARATOR)
            sTMP += Chr(SEPARATOR)
            sTMP += Chr(SEPARATOR)
            'LANGUAGE
            sTMP += "HR"
        Catch ex As Exception
            Windows.Forms.MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return sTMP
    End Function

    Public Sub SendTerminalStatusCheck()
        Try

            ' Builds "terminal|040", sends it, and waits for the 040 reply that ends the exchange.
            Dim sTMP As String = CreateMessage_TerminalStatusCheck()
            SendMonryRequest_message(sTMP)
        Catch ex As Exception
            Windows.Forms.MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub SendSailMessage(ByVal sIznos As Double, ByVal gBill_unique As Guid)
        Try

            Dim sTMP As String = CreateMessage_SALE(sIznos)
            SendMonryRequest_message(sTMP, gBill_unique)
        Catch ex As Exception
            Windows.Forms.MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub SendSail_VOID_Message(ByVal sIznos As Double, ByVal gBill_unique As Guid, ByVal oOrigTransaction As cls_MONRI_Transaction)
        Try

            Dim sTMP As String = CreateMessage_VOID(sIznos, oOrigTransaction)
            SendMonryRequest_message(sTMP, gBill_unique)
        Catch ex As Exception
            Windows.Forms.MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Function CreateMessage_TerminalStatusCheck() As String
        Dim sTMP As String = ""
        Try

            Dim SEPARATOR As Byte = &H7C

            '1. TERMINAL ID
            sTMP += _Terminal + Chr(SEPARATOR)

            '1. MESSAGE TYPE ID
            sTMP += "040"
        Catch ex As Exception
            Windows.Forms.MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return sTMP
    End Function
    Public Function ParseResponse(ByVal inString As String) As Byte()
        Try
            Dim asd As Byte = &H7C
            ' Returns the ASCII bytes of '|' followed by the input. It adds no SOT/EOT framing,
            ' unlike WrapMessage.
            Return Encoding.ASCII.GetBytes(Chr(asd) + (inString))
        Catch ex As Exception
            Windows.Forms.MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Builds the 030 reply as sMessage(1)|030|sMessage(7)|flag, with flag "1" or "0". Fewer than
    ''' eight fields throws inside the Try, shows a message box, and returns the text built up to
    ''' that point.
    ''' </summary>
    Public Function GetTransactionConfirmedReqoest(ByVal sMessage() As String, ByVal bIsConfirmed As Boolean) As String
        GetTransactionConfirmedReqoest = ""

        Try
            Dim SEPARATOR As Byte = &H7C
            GetTransactionConfirmedReqoest += sMessage(1) + Chr(SEPARATOR)
            GetTransactionConfirmedReqoest += "030" + Chr(SEPARATOR)
            GetTransactionConfirmedReqoest += sMessage(7) + Chr(SEPARATOR)
            If bIsConfirmed Then
                GetTransactionConfirmedReqoest += "1"
            Else
                GetTransactionConfirmedReqoest += "0"
            End If

        Catch ex As Exception
            Windows.Forms.MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
End Class
