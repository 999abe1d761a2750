' Runs an HTTP listener on port 5000 that takes device event posts on /acs_events, checks the
' reported card against membership rules and opens the door when every check passes.
' Start_EVENT_LISTENER creates the listener and a background thread running ListenLoop, which
' hands each accepted request to HandleRequest on a pool task. HandleRequest routes by path to
' HandleAcsEvents, which reads the body, pulls fields with GetNodeData, logs them through
' Log_ISAPI_MASSAGE and replies in plain text through WriteResponse. The listener, token source,
' log path and cached database object are module-level state shared by all requests, and log
' writes are serialized through _lock.
Imports System.Net
Imports System.IO
Imports System.Text
Imports System.Threading
Imports System.Threading.Tasks


Module ISAPI_EVENT_LISTENER


    Private _listener As HttpListener
    Private _cts As CancellationTokenSource
    ''' <summary>
    ''' The default log file sits in the application folder, and SetLogPath can replace it.
    ''' </summary>
    Private _logPath As String = G_ApplicationPath + "\ISAPI_LISTENER_LOG.txt"
    ''' <summary>
    ''' Serializes appends to the log file, because requests run concurrently on pool tasks.
    ''' </summary>
    Private ReadOnly _lock As New Object
    ''' <summary>
    ''' Created on the first event with subEventType 75 and then reused by later requests.
    ''' </summary>
    Private _DB As DAL_DB_ULAZI_IZLAZI

    Sub Start_EVENT_LISTENER()
        ' The "+" host wildcard binds port 5000 for every host name of the machine.
        Dim prefix As String = "http://+:5000/"
        ' A running listener is stopped and closed first, so the new one can take the same prefix.
        If _listener IsNot Nothing AndAlso _listener.IsListening Then
            _listener.Stop()
            _listener.Close()
        End If

        _listener = New HttpListener()
        _listener.Prefixes.Add(prefix)
        ' A fresh token source for each start, which ListenLoop checks between accepts.
        _cts = New CancellationTokenSource()

        Try
            _listener.Start()

            ' pokreni listener u background zadatku
            Dim oThread As New Thread(AddressOf ListenLoop)
            ' A background thread does not keep the process alive at exit.
            oThread.IsBackground = True
            oThread.Start()

        Catch ex As Exception
            ' Start errors are only shown to the user, and no accept thread is started then.
            MessageBox.Show(ex.Message, "ISAPI LISTENER", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first IPv4 address of the local host, or an empty string when there is none.
    ''' </summary>
    Public Function GetLocal_IP_ADDRES() As String
        Dim returnVal As String = ""
        Dim ips = Dns.GetHostAddresses(Dns.GetHostName())
        For Each ip In ips
            If ip.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then Return ip.ToString()
        Next
        Return ""
    End Function

    Private Sub ListenLoop()
        ' The token is checked only between accepts, because GetContext blocks until a request
        ' arrives or the listener stops.
        While Not _cts.IsCancellationRequested
            Try
                ' čekaj klijenta
                Dim ctx = _listener.GetContext()
                ' Each request goes to the thread pool so the loop returns straight to accepting,
                ' which means requests may run in parallel.
                Task.Run(Sub() HandleRequest(ctx))
            Catch ex As HttpListenerException
                ' tipično kad se listener zaustavi
                If Not _cts.IsCancellationRequested Then
                    Console.WriteLine("[WARN] Listener exception: " & ex.Message)
                End If
            Catch ex As Exception
                Console.WriteLine("[ERROR] Accept failed: " & ex.ToString())
            End Try
        End While
    End Sub

    Private Sub HandleRequest(ctx As HttpListenerContext)
        Dim req = ctx.Request
        Dim res = ctx.Response
        Try
            ' AbsolutePath drops the query, so "/acs_events?x=1" matches, but "/acs_events/75"
            ' does not and gets 404.
            Dim pathOnly = req.Url.AbsolutePath
            Dim methodName = req.HttpMethod

            If String.Equals(pathOnly, "/acs_events", StringComparison.OrdinalIgnoreCase) Then
                HandleAcsEvents(req, res)
            Else
                res.StatusCode = 404
                WriteResponse(res, "Not Found")
            End If

        Catch ex As Exception
            Console.WriteLine("[ERROR] " & ex.ToString())
            Try
                res.StatusCode = 500
                WriteResponse(res, "Internal Server Error")
            Catch ex2 As Exception
                Console.WriteLine("[WARN] Failed to send error: " & ex2.Message)
            End Try
        Finally
            ' Closes the output stream even after WriteResponse has closed it, and any error here
            ' is swallowed.
            Try
                If res.OutputStream IsNot Nothing Then
                    res.OutputStream.Flush()
                    res.OutputStream.Close()
                End If
            Catch
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Finds the first occurrence of the name, cuts up to the next comma, else the next brace, else
    ''' the end, keeps what follows the first colon, and strips quotes and spaces. For
    ''' {"subEventType":75,"x":1} and subEventType the slice is subEventType":75, giving 75. A
    ''' missing name or any error returns "".
    ''' </summary>
    Function GetNodeData(ByVal simput As String, ByVal snodeName As String) As String
        Dim returnVal As String = ""
        Try
            Dim poz = simput.IndexOf(snodeName)
            If poz <> -1 Then

                Dim poz2 = simput.IndexOf(",", poz)
                If poz2 = -1 Then poz2 = simput.IndexOf("}", poz)
                If poz2 = -1 Then poz2 = simput.Length
                'roni prvi dio
                returnVal = simput.Substring(poz, poz2 - poz)
                ' nadji vrijednost iza :
                poz = returnVal.IndexOf(":")
                ' With no colon in the slice IndexOf gives -1, so the whole slice is kept.
                returnVal = returnVal.Substring(poz + 1)
                returnVal = returnVal.Replace("""", "")
                returnVal = returnVal.Trim
            End If
        Catch ex As Exception

        End Try

        Return returnVal
    End Function

    ''' <summary>
    ''' The Using block closes the output stream after writing, so a response can be written only
    ''' once.
    ''' </summary>
    Private Sub WriteResponse(res As HttpListenerResponse, text As String)
        res.ContentType = "text/plain; charset=utf-8"
        Dim bytes = Encoding.UTF8.GetBytes(text)
        res.ContentLength64 = bytes.Length
        Using s = res.OutputStream
            s.Write(bytes, 0, bytes.Length)
        End Using
    End Sub

    Sub SetLogPath(path As String)
        _logPath = path
        Directory.CreateDirectory(System.IO.Path.GetDirectoryName(_logPath))
    End Sub
    Sub Log_ISAPI_MASSAGE(message As String)
        If message Is Nothing Then message = ""
        ' Each line starts with the local time to the millisecond.
        Dim s = $"{DateTime.Now:yyyy-MM-dd HH:mm:ss.fff} | {message}{Environment.NewLine}"
        SyncLock _lock
            File.AppendAllText(_logPath, s, Encoding.UTF8)
        End SyncLock
    End Sub
    ''' <summary>
    ''' For subEventType 75 the card gets these checks: inactive, expired when a validation date is
    ''' mandatory, outside the type's hours, or over its arrival count. Each failure adds to
    ''' sErrMessage. With no errors it records the pass and opens the door, otherwise it shows the
    ''' member and the reasons. Errors inside the checks are only logged, so the reply is still 200.
    ''' </summary>
    Private Async Sub HandleAcsEvents(req As HttpListenerRequest, res As HttpListenerResponse)
        'http://192.168.80.7:5000/acs_events/75
        'http://192.168.80.7:5000/acs_events
        Dim body As String = ""
        Dim subEventType As String = ""
        Dim ipAddress As String = ""
        Dim majorEventType As String = ""
        Dim employeeNoString As String = ""

        Dim sDateTime As String = ""


        Try

            Using reader = New StreamReader(req.InputStream)
                body = reader.ReadToEnd()
            End Using

            subEventType = GetNodeData(body, "subEventType")
            ipAddress = GetNodeData(body, "ipAddress")
            employeeNoString = GetNodeData(body, "employeeNoString")
            sDateTime = GetNodeData(body, "dateTime")
            majorEventType = GetNodeData(body, "majorEventType")




            Log_ISAPI_MASSAGE(sDateTime + "  -  " + subEventType + "  -  " + majorEventType + "  -  " + ipAddress + "  -  " + employeeNoString)


            ' Other event types are only logged and acknowledged.
            If subEventType = "75" Then
                If _DB Is Nothing Then
                    _DB = New DAL_DB_ULAZI_IZLAZI(G_ConString)
                End If

                Try
                    Dim oMemberCard = New MEM_MembershipCard(employeeNoString)
                    Dim oTerminal As Terminal = GetTerminal_BY_IP(ipAddress)
                    Dim sErrMessage As String = ""
                    ' Only the inactive and expired cases play the invalid-card sound.
                    If oMemberCard.IS_ACTIVE = False Then
                        sErrMessage += "NEAKTIVNA KARTICA"
                        Audio_PLAY(G_Postavke_LOCAL.MEM_AUDIO_INVALID)

                    ElseIf oMemberCard.DATE_VALIDITY.Date < Now.Date AndAlso G_POSTAVKE_MEMBERSHIP.IS_VALIDATION_DATE_MANDATORY Then
                        sErrMessage += " --> NEVALJALA KARTICA"
                        Audio_PLAY(G_Postavke_LOCAL.MEM_AUDIO_INVALID)
                    Else


                        Dim oClandarinTip = GetMembershipTypeByID_ID(oMemberCard.TYPE_ID)

                        ' Builds today's window from the type's start and stop hour and minute.
                        ' With 06:00 and 22:00, a swipe at 22:05 adds the time message. When start
                        ' is later than stop, every time fails.
                        Dim olimitHourStart = New DateTime(Now.Year, Now.Month, Now.Day, oClandarinTip.HOUR_START.Hour, oClandarinTip.HOUR_START.Minute, 0)
                        Dim olimitHourStop = New DateTime(Now.Year, Now.Month, Now.Day, oClandarinTip.HOUR_STOP.Hour, oClandarinTip.HOUR_STOP.Minute, 0)


                        If Now < olimitHourStart Or Now > olimitHourStop Then
                            sErrMessage = sErrMessage + " --> PREKORAČENO DOZVOLJENO VRIJEME ČLANARINE (" & oClandarinTip.HOUR_START.ToString("HH:mm") & "-" & oClandarinTip.HOUR_STOP.ToString("HH:mm") & ")"
                        End If


                        ' A BROJ_DOLAZAKA of 0 means there is no arrival limit.
                        If oClandarinTip.BROJ_DOLAZAKA > 0 Then
                            Dim oFilter = New DRATATO.BASE_FILTER()
                            ' Counts records from the start of the day TRAJANJE days before
                            ' validity ends up to the end of today. Validity ending on day 40 with
                            ' TRAJANJE 30 counts from day 10.
                            oFilter.DateFrom = DateToMinHour(oMemberCard.DATE_VALIDITY.AddDays(-oClandarinTip.TRAJANJE))
                            oFilter.DateTo = DateToMaxHour(Now)
                            oFilter.CLANSKA_ISKAZNICA_ID = oMemberCard.ID

                            Dim oDB As DAL_DB_ULAZI_IZLAZI = New DAL_DB_ULAZI_IZLAZI(G_ConString)
                            Dim oULAZNC = oDB.ULAZI_IZLAZI_GetFILTER(oFilter)

                            ' With a limit of 8, the ninth arrival fails, because 8 existing rows
                            ' is at least 8.
                            If oULAZNC IsNot Nothing AndAlso oULAZNC.Rows.Count >= oClandarinTip.BROJ_DOLAZAKA Then
                                sErrMessage = sErrMessage & " --> PREKORAČEN BROJ DOLAZAKA! Dozvoljeno: " & oClandarinTip.BROJ_DOLAZAKA.ToString() & "  Ostvareno: " & oULAZNC.Rows.Count.ToString
                            End If


                        End If

                        If sErrMessage = "" Then
                            ' Only entry or exit terminals record the pass, but the door opens
                            ' either way.
                            If oTerminal.MT_IS_IZLAZ Or oTerminal.MT_IS_ULAZ Then
                                ' RoundtripKind keeps the kind or offset carried in the device's
                                ' ISO-style timestamp.
                                Dim dDateTocka = DateTime.Parse(sDateTime, Nothing, System.Globalization.DateTimeStyles.RoundtripKind)

                                _DB.ULAZI_IZLAZI_ISAPI_SINC(G_Korisnik_Logged.ID, employeeNoString, dDateTocka, ipAddress)
                            End If

                            Dim sUserName As String = oTerminal.MT_USERNAME
                            Dim sPassword As String = oTerminal.MT_PASSWORD

                            Dim FF As cls_ISAPI_FARE_FINGERPRINT = New cls_ISAPI_FARE_FINGERPRINT(ipAddress, sUserName, sPassword)
                            ' Blocks until the door-open call completes.
                            FF.OpenDoor().GetAwaiter().GetResult()
                        Else
                            MessageBox.Show("Član: " & oMemberCard.ContactName + vbCrLf + sErrMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If
                    End If


                Catch ex As Exception
                    Log_ISAPI_MASSAGE("[ERROR] " & ex.ToString())
                End Try


            End If

            res.StatusCode = 200
            WriteResponse(res, "OK")


        Catch ex As Exception
            Console.WriteLine("[ERROR] " & ex.ToString())
            Try
                res.StatusCode = 500
                WriteResponse(res, "Internal Server Error")
            Catch ex2 As Exception
                Console.WriteLine("[WARN] Failed to send error: " & ex2.Message)
            End Try
        End Try


    End Sub





End Module
