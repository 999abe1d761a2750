' Drives member entries and exits end to end, with each test building its own card types, contact
' cards and, where needed, door terminal rows through Exec and the business objects. The
' door-terminal tests run two HTTP sides on the loopback address. A local HttpListener plays the
' terminal's door control on port 80, and the program's event listener, started by reflection,
' receives posted access events on port 5000. Visits is the shared check: it reads the recorded
' visits of one card, which the tests poll until the listener's background work has written them.
' Each test reloads G_POSTAVKE_MEMBERSHIP after its rows exist, and Dispose clears it with the
' related lists afterwards.
Imports System.Data.SqlClient
Imports System.Net
Imports System.Reflection

''' <summary>
''' Member entries and exits through ELTAREN's own code against the SQL stand-in: the door-terminal listener
''' (ISAPI_EVENT_LISTENER) records the entry of a card from an access event sent to it by a local request and
''' ignores an inactive card; the quick entry screen (Frm_UI_QUICK) records an entry, then the exit, marks an
''' inactive card and leaves an unknown number alone; the visit list (frm_UI_ULAZI_IZLAZI_Lista) shows the card's visits.
''' </summary>
Public Class EntriesTests
    Implements IClassFixture(Of StartDatabase), IDisposable

    ''' <summary>
    ''' Sets the program's globals that its forms and data classes read, so every test starts with
    ''' the fixture's connection and logged user 1.
    ''' </summary>
    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
    End Sub

    ''' <summary>The membership settings and lists this class loads are left for no other test.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        G_POSTAVKE_MEMBERSHIP = Nothing
        G_MEMBERSHIPS_TYPES = Nothing
        G_MEMBERSHIPS_TITLES = Nothing
        G_MEMBERSHIP_TERMINALS = Nothing
        G_ZADUZENJA_TIPOVI = Nothing
    End Sub

    Private Shared Sub Exec(ByVal sSql As String, ParamArray aValues() As Object)
        Using oConn As New SqlConnection(G_ConString)
            oConn.Open()
            Using oCmd As New SqlCommand(sSql, oConn)
                For i As Integer = 0 To aValues.Length - 1
                    oCmd.Parameters.AddWithValue("@p" & i, aValues(i))
                Next
                oCmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>A control of a form by its field (the designer gives some no Name).</summary>
    Private Shared Function Field(ByVal frm As Form, ByVal sName As String) As Object
        ' Looks up an instance property of any visibility by name. An unknown name makes
        ' GetProperty return Nothing, so the call then throws NullReferenceException.
        Return frm.GetType().GetProperty(sName, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
    End Function

    ''' <summary>
    ''' Filters by card ID only, so it returns every visit of that card regardless of date.
    ''' </summary>
    Private Shared Function Visits(ByVal iMemID As Integer) As DataTable
        Return New DAL_DB_ULAZI_IZLAZI(G_ConString).ULAZI_IZLAZI_GetFILTER(New BASE_FILTER With {.CLANSKA_ISKAZNICA_ID = iMemID})
    End Function

    ''' <summary>A card of a whole-day type for a new contact.</summary>
    Private Shared Function NewCard(ByVal sName As String, ByVal iType As Integer, ByVal bActive As Boolean) As MEM_MembershipCard
        ' The contact row is written first because the card refers to it by CONTACT_ID.
        Dim gContact As Guid = Guid.NewGuid()
        Exec("INSERT INTO CONTACTS (ID, FIRST_NAME, LAST_NAME) VALUES (@p0, @p1, 'Član')", gContact, sName)
        ' The identification is the upper-cased name plus six lowercase hex characters, for
        ' example "PETRA" followed by "3f9a1c". The card is valid from today for one year.
        Dim oCard As New MEM_MembershipCard With {.CONTACT_ID = gContact, .TYPE_ID = iType, .IDENTIFICATION = sName.ToUpper & Guid.NewGuid().ToString("N").Substring(0, 6),
            .IS_ACTIVE = bActive, .DATE_VALIDITY = Now.Date.AddYears(1), .DATE_STARTED = Now.Date}
        oCard.Insert()
        Return oCard
    End Function

    ''' <summary>
    ''' The six random characters give each test its own type name. The hours run from 0:00 to 23:59
    ''' on a fixed date, so any time of day falls inside them.
    ''' </summary>
    Private Shared Function NewDayType() As MEM_ClanarinaTip
        Dim oTip As New MEM_ClanarinaTip With {.NAZIV = "Dnevna " & Guid.NewGuid().ToString("N").Substring(0, 6), .IZNOS = 10,
            .HOUR_START = New Date(2000, 1, 1, 0, 0, 0), .HOUR_STOP = New Date(2000, 1, 1, 23, 59, 0)}
        oTip.Insert()
        Return oTip
    End Function

    <Fact>
    Public Sub DoorTerminalEventRecordsTheEntryOfAnActiveCard()
        Dim oTip As MEM_ClanarinaTip = NewDayType()
        Dim oCard As MEM_MembershipCard = NewCard("Petra", oTip.ID, True)
        Dim oInactive As MEM_MembershipCard = NewCard("Luka", oTip.ID, False)
        Exec("DELETE FROM MEM_TERMINALS WHERE MT_IP = '127.0.0.1'")
        Exec("INSERT INTO MEM_TERMINALS (MT_NAZIV, MT_IP, MT_USERNAME, MT_PASSWORD, MT_IS_ULAZ, MT_IS_IZLAZ) VALUES ('Ulaz', '127.0.0.1', 'admin', 'x', 1, 0)")
        ' The settings bring the card types and the door terminals.
        G_POSTAVKE_MEMBERSHIP = New MEM_Postavke_System

        ' The door terminal itself (its remote door control) answers on 127.0.0.1 and notes what it was asked.
        Dim lDoor As New List(Of String)
        ' Binding port 80 on the loopback address requires that the port is free and that the
        ' process may register the prefix.
        Dim oDoor As New HttpListener
        oDoor.Prefixes.Add("http://127.0.0.1:80/ISAPI/")
        oDoor.Start()
        ' When oDoor.Stop is called, GetContext throws, and the empty Catch ends the loop. Being a
        ' background thread, it never keeps the test process alive.
        Dim oDoorThread As New Threading.Thread(
            Sub()
                Try
                    While oDoor.IsListening
                        Dim ctx As HttpListenerContext = oDoor.GetContext()
                        SyncLock lDoor
                            lDoor.Add(ctx.Request.HttpMethod & " " & ctx.Request.Url.AbsolutePath)
                        End SyncLock
                        ' Answers every request with statusCode 1 and "OK".
                        Dim aOut As Byte() = Text.Encoding.UTF8.GetBytes("<ResponseStatus><statusCode>1</statusCode><statusString>OK</statusString></ResponseStatus>")
                        ctx.Response.ContentType = "application/xml"
                        ctx.Response.OutputStream.Write(aOut, 0, aOut.Length)
                        ctx.Response.Close()
                    End While
                Catch
                End Try
            End Sub) With {.IsBackground = True}
        oDoorThread.Start()

        ' The listener type is resolved by its full name from the assembly that holds
        ' MEM_MembershipCard, and both of its static methods are found whatever their visibility.
        Dim oListener As Type = GetType(MEM_MembershipCard).Assembly.GetType("ELTAREN.ISAPI_EVENT_LISTENER")
        ' Points the listener's log to a folder under the temp path, away from the program's own
        ' log location.
        oListener.GetMethod("SetLogPath", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {Path.Combine(Path.GetTempPath(), "emem2-isapi", "ISAPI_LISTENER_LOG.txt")})
        oListener.GetMethod("Start_EVENT_LISTENER", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, Nothing)

        ' employeeNoString carries the card's ID, not its IDENTIFICATION. majorEventType is always
        ' 5, and the caller picks subEventType.
        Dim Send = Sub(iMemID As Integer, sSubEvent As String)
                       Dim sBody As String = "{""ipAddress"": ""127.0.0.1"", ""dateTime"": """ & Now.ToString("yyyy-MM-ddTHH:mm:ss") & """, ""AccessControllerEvent"": {""majorEventType"": 5, ""subEventType"": " & sSubEvent &
                           ", ""employeeNoString"": """ & iMemID & """, ""name"": ""x""}}"
                       ' Retries for about 10 s (20 tries, 500 ms apart) while the listener
                       ' starts. The When filter lets the 20th failure propagate.
                       For iTry As Integer = 1 To 20
                           Try
                               Using oClient As New WebClient
                                   oClient.UploadString("http://127.0.0.1:5000/acs_events", sBody)
                               End Using
                               Exit Sub
                           Catch ex As WebException When iTry < 20
                               Threading.Thread.Sleep(500)
                           End Try
                       Next
                   End Sub
        ' A door event that is not an access by card (21: door opened), the inactive card, then the valid one.
        Send(oCard.ID, "21")
        Send(oInactive.ID, "75")
        Send(oCard.ID, "75")
        ' The visit is written asynchronously, so this polls for up to 30 s (60 × 500 ms).
        Dim dt As DataTable = Visits(oCard.ID)
        For i As Integer = 1 To 60
            If dt.Rows.Count > 0 Then Exit For
            Threading.Thread.Sleep(500)
            dt = Visits(oCard.ID)
        Next
        Assert.Equal(1, dt.Rows.Count)
        ' Tolerates up to 5 minutes between the event's time and the check.
        Assert.True(Math.Abs((CDate(dt.Rows(0)("UI_DATE_START")) - Now).TotalMinutes) < 5)
        ' The visit is still open, because only an entry was sent.
        Assert.True(IsDBNull(dt.Rows(0)("UI_DATE_END")))
        ' ContactName joins the contact's first and last name, here "Petra" and "Član".
        Assert.Equal("Petra Član", dt.Rows(0)("ContactName"))
        ' The inactive card's event left no visit at all.
        Assert.Equal(0, Visits(oInactive.ID).Rows.Count)
        ' The door was opened for the valid card only.
        For i As Integer = 1 To 60
            If lDoor.Count > 0 Then Exit For
            Threading.Thread.Sleep(500)
        Next
        ' The extra half second gives any later, unexpected door request time to be recorded
        ' before the listener stops.
        Threading.Thread.Sleep(500)
        oDoor.Stop()
        ' Exactly one request reached the door: a PUT to door 1's remote control.
        Assert.Equal(New String() {"PUT /ISAPI/AccessControl/RemoteControl/door/1"}, lDoor.ToArray())
    End Sub

    ' With the validity date not mandatory, the door terminal still lets in a card whose validity ended yesterday; with
    ' it mandatory, a card valid until today (its date stored at midnight) is let in on that day.
    <Fact>
    Public Sub DoorTerminalLetsInAnExpiredCardWhenTheDateIsNotMandatoryAndACardOnItsLastDay()
        Dim oTip As MEM_ClanarinaTip = NewDayType()
        Dim oExpired As MEM_MembershipCard = NewCard("Marko", oTip.ID, True)
        ' Validity ended at midnight yesterday.
        oExpired.DATE_VALIDITY = Now.Date.AddDays(-1)
        oExpired.Update()
        Dim oLastDay As MEM_MembershipCard = NewCard("Ena", oTip.ID, True)
        ' Now.Date stores today at 00:00, so a comparison against the current time would already
        ' treat this card as past its validity.
        oLastDay.DATE_VALIDITY = Now.Date
        oLastDay.Update()
        Exec("DELETE FROM MEM_TERMINALS WHERE MT_IP = '127.0.0.1'")
        Exec("INSERT INTO MEM_TERMINALS (MT_NAZIV, MT_IP, MT_USERNAME, MT_PASSWORD, MT_IS_ULAZ, MT_IS_IZLAZ) VALUES ('Ulaz', '127.0.0.1', 'admin', 'x', 1, 0)")
        G_POSTAVKE_MEMBERSHIP = New MEM_Postavke_System

        ' The door terminal's remote door control answers OK.
        Dim oDoor As New HttpListener
        oDoor.Prefixes.Add("http://127.0.0.1:80/ISAPI/")
        oDoor.Start()
        Dim oDoorThread As New Threading.Thread(
            Sub()
                Try
                    While oDoor.IsListening
                        Dim ctx As HttpListenerContext = oDoor.GetContext()
                        Dim aOut As Byte() = Text.Encoding.UTF8.GetBytes("<ResponseStatus><statusCode>1</statusCode><statusString>OK</statusString></ResponseStatus>")
                        ctx.Response.ContentType = "application/xml"
                        ctx.Response.OutputStream.Write(aOut, 0, aOut.Length)
                        ctx.Response.Close()
                    End While
                Catch
                End Try
            End Sub) With {.IsBackground = True}
        oDoorThread.Start()

        Dim oListener As Type = GetType(MEM_MembershipCard).Assembly.GetType("ELTAREN.ISAPI_EVENT_LISTENER")
        oListener.GetMethod("SetLogPath", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {Path.Combine(Path.GetTempPath(), "emem2-isapi", "ISAPI_LISTENER_LOG.txt")})
        oListener.GetMethod("Start_EVENT_LISTENER", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, Nothing)

        ' Sends the card's access event (75) and waits up to 15 s for its visit.
        Dim Enter = Function(iMemID As Integer) As Integer
                        Dim sBody As String = "{""ipAddress"": ""127.0.0.1"", ""dateTime"": """ & Now.ToString("yyyy-MM-ddTHH:mm:ss") & """, ""AccessControllerEvent"": {""majorEventType"": 5, ""subEventType"": 75" &
                            ", ""employeeNoString"": """ & iMemID & """, ""name"": ""x""}}"
                        Threading.Tasks.Task.Run(Sub()
                                                     For iTry As Integer = 1 To 20
                                                         Try
                                                             Using oClient As New WebClient
                                                                 oClient.UploadString("http://127.0.0.1:5000/acs_events", sBody)
                                                             End Using
                                                             Exit Sub
                                                         Catch ex As WebException When iTry < 20
                                                             Threading.Thread.Sleep(500)
                                                         End Try
                                                     Next
                                                 End Sub)
                        For i As Integer = 1 To 30
                            If Visits(iMemID).Rows.Count > 0 Then Exit For
                            Threading.Thread.Sleep(500)
                        Next
                        Return Visits(iMemID).Rows.Count
                    End Function
        ' The Finally stops the door listener even when an assertion fails, freeing port 80 for
        ' the other door test.
        Try
            ' Both events go through the same G_POSTAVKE_MEMBERSHIP object, so the flag is
            ' switched just before each one.
            G_POSTAVKE_MEMBERSHIP.IS_VALIDATION_DATE_MANDATORY = False
            Assert.Equal(1, Enter(oExpired.ID))
            G_POSTAVKE_MEMBERSHIP.IS_VALIDATION_DATE_MANDATORY = True
            Assert.Equal(1, Enter(oLastDay.ID))
        Finally
            oDoor.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub QuickEntryRecordsEntryAndExitAndMarksAnInactiveCard()
        ' Cards of the membership type a new database brings (its allowed hours the whole day).
        Dim iTip As Integer = CInt(Scalar("SELECT MTY_ID FROM MEM_MEMBERSHIPTYPES WHERE MTY_NAZIV = 'Mjesečna članarina'"))
        Dim oCard As MEM_MembershipCard = NewCard("Maja", iTip, True)
        Dim oInactive As MEM_MembershipCard = NewCard("Ante", iTip, False)
        ' Loaded after the cards exist, so the settings see the new cards.
        G_POSTAVKE_MEMBERSHIP = New MEM_Postavke_System

        Dim dtLog As DataTable = Nothing
        Dim sLeft As String = Nothing
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New Frm_UI_QUICK
                    frm.Show()
                    ' The same card read twice: the first read opens a visit and the second closes
                    ' it, giving the ULAZ and IZLAZ rows.
                    frm.CardDetected(oCard.IDENTIFICATION)
                    frm.CardDetected(oCard.IDENTIFICATION)
                    frm.CardDetected(oInactive.IDENTIFICATION)
                    ' A number no card has adds no grid row and shows no box; it stays in
                    ' txtPartner.
                    frm.CardDetected("NEPOSTOJI-" & oCard.ID)
                    dtLog = CType(CType(Field(frm, "grdImputs"), Infragistics.Win.UltraWinGrid.UltraGrid).DataSource, DataTable)
                    sLeft = CType(Field(frm, "txtPartner"), Control).Text
                End Using
            End Sub)
        Assert.Empty(lShown)
        ' The statuses are trimmed because the stored text may carry padding spaces.
        Assert.Equal(New String() {"ULAZ", "IZLAZ", "ULAZ  --> NEAKTIVNA KARTICA"}, dtLog.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("STATUS")).Trim()).ToArray())
        Assert.Equal("NEPOSTOJI-" & oCard.ID, sLeft)

        Dim dt As DataTable = Visits(oCard.ID)
        Assert.Equal(1, dt.Rows.Count)
        Assert.False(IsDBNull(dt.Rows(0)("UI_DATE_END")))
        ' Entry and exit are written into one visit's description, one per line. Replacing " " +
        ' CRLF drops spaces before the line break, so "ULAZ " & vbCrLf & "IZLAZ" compares equal.
        Assert.Equal("ULAZ" & vbCrLf & "IZLAZ", CStr(dt.Rows(0)("UI_DESCRIPTION")).Replace(" " & vbCrLf, vbCrLf).Trim())
        ' An inactive card still gets a visit row, with the marked status as its description.
        Assert.Equal("ULAZ  --> NEAKTIVNA KARTICA", CStr(Visits(oInactive.ID).Rows(0)("UI_DESCRIPTION")))

        ' The card's visit list (as the card opens it).
        Dim iRows As Integer = -1
        Dim lListBoxes As List(Of String) = MessageBoxesOf(Sub()
                           ' The dates cover today up to tomorrow, so the visit recorded above
                           ' falls inside them.
                           Using frm As New frm_UI_ULAZI_IZLAZI_Lista(New BASE_FILTER With {.CLANSKA_ISKAZNICA_ID = oCard.ID, .CLANSKA_ISKAZNICA_IDENTIFICATION = oCard.IDENTIFICATION,
                                                                                      .DateFrom = Now.Date, .DateTo = Now.Date.AddDays(1)})
                               frm.Show()
                               iRows = CType(Field(frm, "grdImputs"), Infragistics.Win.UltraWinGrid.UltraGrid).Rows.Count
                           End Using
                       End Sub)
        Assert.Empty(lListBoxes)
        Assert.Equal(1, iRows)
    End Sub

    ' The quick entry's grid shows an entry's status light as its image, not as the name of its type.
    <Fact>
    Public Sub QuickEntryShowsTheStatusLightAsAnImage()
        Dim iTip As Integer = CInt(Scalar("SELECT MTY_ID FROM MEM_MEMBERSHIPTYPES WHERE MTY_NAZIV = 'Mjesečna članarina'"))
        Dim oCard As MEM_MembershipCard = NewCard("Iva", iTip, True)
        G_POSTAVKE_MEMBERSHIP = New MEM_Postavke_System
        Dim oShown As Object = Nothing
        Assert.Empty(MessageBoxesOf(Sub()
                                        Using frm As New Frm_UI_QUICK
                                            frm.Show()
                                            frm.CardDetected(oCard.IDENTIFICATION)
                                            ' grdImputs is reached as a container, and its
                                            ' DataGridView child is taken. First throws if there
                                            ' is none.
                                            Dim g As DataGridView = CType(Field(frm, "grdImputs"), Control).Controls.OfType(Of DataGridView)().First()
                                            ' FormattedValue is what the grid paints, so it shows
                                            ' whether the cell renders an image or text.
                                            oShown = g.Rows(0).Cells("Aktivnost").FormattedValue
                                        End Using
                                    End Sub))
        Assert.IsAssignableFrom(Of Drawing.Image)(oShown)
    End Sub
End Class
