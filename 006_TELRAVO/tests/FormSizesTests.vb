''' <summary>
''' Every form of the parts opens at its designed size with its buttons on it. Behind the licence check (what the
''' splash sets up, every module licensed, the administrator logged) each form type of the parts that has a
''' parameterless constructor is created, shown, checked and closed, and so is the MONRI card dialog
''' (created with the arguments of a status check); every box and dialog a form raises is closed. Not shown: the
''' splash (frm_PUBLIC_Splashscreen), which is the licence check itself: its stand-in refuses and the splash then
''' clears the licence that the other forms need.
''' </summary>
Public Class FormSizesTests
    Implements IClassFixture(Of StartDatabase)

    ''' <summary>
    ''' Buttons that the first commit's own designer places beyond their container (the print button at 579, 210 of
    ''' the 121-pixel side panel of the travel orders): never on screen in the original either.
    ''' </summary>
    Private Shared ReadOnly m_OutsideByDesign As String() = {"frm_PN_LocoVoznja.btnPrint", "frm_PN_PutniNalog.btnPrint"}

    Public Sub New(ByVal oDB As StartDatabase)
        LauncherTests.SplashDone(oDB)
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_MAIN_PACKAGE_Registered = True, .IS_CRM_Registered = True,
            .IS_Campaigns_Registered = True, .IS_Prodaja_Registered = True, .IS_PutniNalozi_Registered = True, .IS_Robno_Registered = True,
            .IS_Servis_Registered = True, .IS_Blagajna_Registered = True, .IS_Clanarine_Registered = True, .IS_Maloprodaja_Registered = True,
            .IS_Proizvodnja_Registered = True, .IS_ProjectManagment_Registered = True}
        G_Korisnik_Logged = New BASE_User(1)
        G_IsLogged = True
    End Sub

    Private Shared Function OnScreen(ByVal c As Control) As Drawing.Rectangle
        Return c.Parent.RectangleToScreen(c.Bounds)
    End Function

    ''' <summary>
    ''' True when the middle of a button is not inside the client area of each container up to its form (no click
    ''' reaches it there; a container that scrolls keeps it reachable: then the container itself is checked).
    ''' </summary>
    Private Shared Function Outside(ByVal oButton As Control, ByVal frm As Form) As Boolean
        Dim r As Drawing.Rectangle = OnScreen(oButton)
        Dim p As Control = oButton.Parent
        Do
            If TypeOf p Is ScrollableControl AndAlso CType(p, ScrollableControl).AutoScroll Then
                If p Is frm Then Return False
                r = OnScreen(p)
            ElseIf Not p.RectangleToScreen(p.ClientRectangle).Contains(r.X + r.Width \ 2, r.Y + r.Height \ 2) Then
                Return True
            End If
            If p Is frm Then Return False
            p = p.Parent
        Loop
    End Function

    Private Shared Function All(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(All(x)))
    End Function

    <Fact>
    Public Sub EveryFormOpensAtItsDesignedSizeWithItsButtonsOnIt()
        ' Mono's Form keeps the client size last given it (by InitializeComponent or the form's code) in
        ' clientsize_set; auto-scaling changes the size but not that.
        Dim fiDesigned As Reflection.FieldInfo = GetType(Form).GetField("clientsize_set", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim lTypes As List(Of Type) = {GetType(DRATATO.Mod_Main), GetType(ELTAREN.frm_Report), GetType(GALTAREN.frm_Main_CRM), GetType(SOLROMEX.frm_Main_Campaign),
                                       GetType(TELRAVO.frm_Main_NEW), GetType(IzracunKamata.KAM_AddOptions), GetType(MERLIN.Form1), GetType(UPDATE_DATABASE.frm_Edit)}.
            SelectMany(Function(x) x.Assembly.GetTypes()).
            Where(Function(x) GetType(Form).IsAssignableFrom(x) AndAlso Not x.IsAbstract AndAlso x.GetConstructor(Type.EmptyTypes) IsNot Nothing AndAlso x IsNot GetType(frm_PUBLIC_Splashscreen)).ToList()
        lTypes.Add(GetType(ELTAREN.frm_MONRY_CONNECTOR))
        Dim lFaults As New List(Of String)
        Dim frm As Form = Nothing
        Dim dStep As Date
        ' Closes every box, every dialog a form opens (modal, or still open after 10 s), so none blocks the run.
        Using oWatch As New Timer With {.Interval = 100}
            AddHandler oWatch.Tick, Sub()
                                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                            If f Is frm OrElse Not f.Visible Then Continue For
                                            If f.Modal OrElse f.GetType().Name.Contains("MessageBox") OrElse f.GetType().Name = "ThreadExceptionDialog" OrElse Now.Subtract(dStep).TotalSeconds > 10 Then
                                                f.DialogResult = DialogResult.Cancel
                                                f.Close()
                                            End If
                                        Next
                                    End Sub
            oWatch.Start()
            For Each t As Type In lTypes
                dStep = Now
                Dim lBefore As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
                Try
                    frm = If(t Is GetType(ELTAREN.frm_MONRY_CONNECTOR), New ELTAREN.frm_MONRY_CONNECTOR(ELTAREN.MONRY_COMMAND_INDEX.STATUS_CHECK, 0, Nothing, 0, Nothing), CType(Activator.CreateInstance(t), Form))
                    frm.Show()
                    Dim dShown As Date = Now
                    Do While Now.Subtract(dShown).TotalMilliseconds < 200
                        Application.DoEvents()
                        Threading.Thread.Sleep(20)
                    Loop
                    Dim oDesigned As Drawing.Size = CType(fiDesigned.GetValue(frm), Drawing.Size)
                    If frm.ClientSize.Width < oDesigned.Width OrElse frm.ClientSize.Height < oDesigned.Height Then lFaults.Add(t.FullName & ": " & frm.ClientSize.ToString() & " < " & oDesigned.ToString())
                    For Each b As Button In All(frm).OfType(Of Button).Where(Function(x) x.Visible AndAlso Not m_OutsideByDesign.Contains(t.Name & "." & x.Name) AndAlso Outside(x, frm))
                        lFaults.Add(t.FullName & ": button " & b.Name & " '" & b.Text & "' at " & OnScreen(b).ToString() & ", the form's client area " & frm.RectangleToScreen(frm.ClientRectangle).ToString())
                    Next
                Catch ex As Exception
                    lFaults.Add(t.FullName & ": not shown: " & ex.GetBaseException().Message)
                Finally
                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) Not lBefore.Contains(x)).Concat(If(frm Is Nothing, {}, {frm})).Distinct().ToList()
                        ' The module windows close without their exit question when var_IsFormCLOSE_OK is set.
                        f.GetType().GetField("var_IsFormCLOSE_OK")?.SetValue(f, True)
                        f.Close()
                        f.Dispose()
                    Next
                    frm = Nothing
                End Try
            Next
        End Using
        Assert.True(lFaults.Count = 0, String.Join(vbLf, lFaults))
    End Sub

    ''' <summary>
    ''' The back office after its login (the page the check above does not see): every button of its work page has a
    ''' caption or an image, and its middle on the page.
    ''' </summary>
    <Fact>
    Public Sub TheBackOfficeButtonsHaveCaptionsOnItsWorkPage()
        Using frm As New TELRAVO.frm_BACK_OFFICE
            frm.Show()
            Find(Of Control)(frm, "txtUserName").Text = "admin"
            Find(Of Control)(frm, "txtPassword").Text = "admin"
            MessageBoxesOf(Sub() Find(Of Button)(frm, "btnOK").PerformClick())
            Assert.True(Find(Of Control)(frm, "panWork").Visible, "not logged in")
            Dim lButtons As List(Of Button) = All(Find(Of Control)(frm, "panWork")).OfType(Of Button).Where(Function(b) b.Visible).ToList()
            Dim Describe As Func(Of Button, String) = Function(b) b.Parent.Name & " " & b.Bounds.ToString()
            Assert.Empty(lButtons.Where(Function(b) b.Text.Trim() = "" AndAlso b.Image Is Nothing AndAlso b.BackgroundImage Is Nothing).Select(Describe))
            Assert.Empty(lButtons.Where(Function(b) Outside(b, frm)).Select(Describe))
            frm.var_IsFormCLOSE_OK = True
            frm.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The back office's HZZO bills (btnBILLS_HZZO): the bill a prescription was billed with, with the prescription and
    ''' its basic insurance amount; a bill without a prescription stays out.
    ''' </summary>
    <Fact>
    Public Sub TheBackOfficeListsTheHzzoBills()
        Dim sTag As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Using oConn As New SqlClient.SqlConnection(G_ConString)
            oConn.Open()
            Using oCmd As New SqlClient.SqlCommand("INSERT INTO BILLS (BL_LABEL, BL_DATE_DOCUMENT, BL_PRICE, BL_PDV) VALUES ('H-" & sTag & "', '2034-04-04', 80, 20), ('N-" & sTag & "', '2034-04-04', 8, 2);" & vbCrLf &
                                                  "INSERT INTO RECEPTI (RCPT_LABEL, RCPT_BILL_ID, RCPT_IZNOS_OSNOVNO) SELECT 'R-" & sTag & "', BL_ID, 70 FROM BILLS WHERE BL_LABEL = 'H-" & sTag & "'", oConn)
                oCmd.ExecuteNonQuery()
            End Using
        End Using
        Dim dtShown As DataTable = Nothing
        Using frm As New TELRAVO.frm_BACK_OFFICE, oTimer As New Timer With {.Interval = 100}
            frm.Show()
            Find(Of Control)(frm, "txtUserName").Text = "admin"
            Find(Of Control)(frm, "txtPassword").Text = "admin"
            MessageBoxesOf(Sub() Find(Of Button)(frm, "btnOK").PerformClick())
            AddHandler oTimer.Tick, Sub()
                                        For Each f As DRATATO.frm_ITEM_GRID In Application.OpenForms.OfType(Of DRATATO.frm_ITEM_GRID).Where(Function(x) x.Visible).ToList()
                                            dtShown = f.M_DT
                                            f.Close()
                                        Next
                                    End Sub
            oTimer.Start()
            Assert.Empty(MessageBoxesOf(Sub() Find(Of Button)(frm, "btnBILLS_HZZO").PerformClick()))
            frm.var_IsFormCLOSE_OK = True
            frm.Close()
        End Using
        Dim oRow As DataRow = dtShown.Rows.Cast(Of DataRow).Single(Function(r) CStr(r("BL_LABEL")).EndsWith(sTag))
        Assert.Equal("H-" & sTag, CStr(oRow("BL_LABEL")))
        Assert.Equal("R-" & sTag, CStr(oRow("RCPT_LABEL")))
        Assert.Equal(70.0, CDbl(oRow("RCPT_IZNOS_OSNOVNO")))
    End Sub

    ''' <summary>
    ''' The back office's stock with purchase prices (btnStanjeSkladista) asks for the warehouse right as its other
    ''' warehouse reports do: a user without it, not an administrator, gets the box and no report.
    ''' </summary>
    <Fact>
    Public Sub TheBackOfficeStockReportAsksForTheWarehouseRight()
        Dim bOpened As Boolean
        Dim lShown As List(Of String)
        Using frm As New TELRAVO.frm_BACK_OFFICE, oTimer As New Timer With {.Interval = 100}
            frm.Show()
            Find(Of Control)(frm, "txtUserName").Text = "admin"
            Find(Of Control)(frm, "txtPassword").Text = "admin"
            MessageBoxesOf(Sub() Find(Of Button)(frm, "btnOK").PerformClick())
            G_Korisnik_Logged.IsAdmin = False
            G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL = False
            AddHandler oTimer.Tick, Sub()
                                        For Each f As Form In Application.OpenForms.OfType(Of ELTAREN.frm_RM_IZV_SkladisteZaDan_orig).Where(Function(x) x.Visible).ToList()
                                            bOpened = True
                                            f.Close()
                                        Next
                                    End Sub
            oTimer.Start()
            ' The mouse's click (OnClick), as a button of a page not in front takes no PerformClick.
            lShown = MessageBoxesOf(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Find(Of Control)(frm, "btnStanjeSkladista"), {EventArgs.Empty}))
            frm.var_IsFormCLOSE_OK = True
            frm.Close()
        End Using
        Assert.False(bOpened, "the stock report opened")
        Assert.Equal({"Info"}, lShown.ToArray())
    End Sub

    ''' <summary>
    ''' The back office's daily cash report over the registered databases (btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED),
    ''' cancelled on its progress dialog: the databases left are not asked and no report opens.
    ''' </summary>
    <Fact>
    Public Sub TheBackOfficeRecapOfTheDatabasesStopsWhenCancelled()
        Dim oBaze As New DataTable
        oBaze.Columns.Add("DB_NAZIV", GetType(String))
        oBaze.Columns.Add("DB_CONNECTION_STRING", GetType(String))
        For i As Integer = 1 To 2000
            oBaze.Rows.Add("BAZA " & i, G_ConString)
        Next
        Dim oSaved As DataTable = G_APP_BAZE
        G_APP_BAZE = oBaze
        Dim bCancelled, bReport As Boolean
        Try
            Using frm As New TELRAVO.frm_BACK_OFFICE, oTimer As New Timer With {.Interval = 100}
                frm.Show()
                Find(Of Control)(frm, "txtUserName").Text = "admin"
                Find(Of Control)(frm, "txtPassword").Text = "admin"
                MessageBoxesOf(Sub() Find(Of Button)(frm, "btnOK").PerformClick())
                AddHandler oTimer.Tick, Sub()
                                            For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible).ToList()
                                                If TypeOf f Is frm_HELP_Date_ENTER Then
                                                    Find(Of Button)(f, "btnChose").PerformClick()
                                                ElseIf TypeOf f Is frm_HELP_PROGRES AndAlso Not bCancelled Then
                                                    bCancelled = True
                                                    Find(Of Button)(f, "btnCancel").PerformClick()
                                                ElseIf TypeOf f Is ELTAREN.frm_Report Then
                                                    bReport = True
                                                    f.Close()
                                                End If
                                            Next
                                        End Sub
                oTimer.Start()
                MessageBoxesOf(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Find(Of Control)(frm, "btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED"), {EventArgs.Empty}))
                Dim oWorker As ComponentModel.BackgroundWorker = CType(frm.GetType().GetProperty("bwMulty", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm), ComponentModel.BackgroundWorker)
                Assert.True(LauncherTests.WaitFor(Function() Not oWorker.IsBusy, 120), "the recap did not end")
                LauncherTests.WaitFor(Function() bReport, 1)
                frm.var_IsFormCLOSE_OK = True
                frm.Close()
            End Using
        Finally
            G_APP_BAZE = oSaved
        End Try
        Assert.True(bCancelled, "no progress dialog")
        Assert.False(bReport, "the report opened after the cancel")
    End Sub

End Class
