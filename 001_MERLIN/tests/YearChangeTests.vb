Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>
''' A database through the SQL stand-in made from SQL_DATA as 003 makes it; the source of a year change is filled with
''' partners and articles, its codebook still in HRK.
''' </summary>
Public Class SourceDatabase
    Public ReadOnly ConnString As String
    Public ReadOnly Name As String

    Public Sub New()
        Me.New("merlin_src_" & Guid.NewGuid().ToString("N").Substring(0, 8), True)
    End Sub

    Friend Sub New(ByVal sName As String, ByVal bFill As Boolean)
        Name = sName
        ConnString = StartDatabase.NewDatabase(Name)
        Using oConn As New SqlConnection(ConnString)
            oConn.Open()
            If Not bFill Then Return
            Using oCmd As New SqlCommand("INSERT INTO COMPANY (COMPANY_ID, CompanyName, OIB) VALUES (7, 'Alfa d.o.o.', '11111111117'), (12, 'Beta obrt', '22222222228'), (40, 'Gama d.d.', '33333333339');" & vbCrLf &
                                         "INSERT INTO ARTIKLI (ART_ID, ART_NAZIV, ART_SIFRA, ART_MPC, ART_PRICE) VALUES (5, 'Vijak', 'V-1', 75.345, 60.276), (9, 'Matica', 'M-2', 15.069, 12.0552);" & vbCrLf &
                                         "UPDATE DB_SETTINGS SET BASE_VALUTA = 'kn', BASE_VALUTA_ISO = 'HRK', SYS_YEAR_CLOSED = 0", oConn)
                oCmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Shared Function Table(ByVal sConnString As String, ByVal sSQL As String) As DataTable
        Dim dt As New DataTable
        Using oConn As New SqlConnection(sConnString), oAdapter As New SqlDataAdapter(sSQL, oConn)
            oAdapter.Fill(dt)
        End Using
        Return dt
    End Function

End Class

''' <summary>
''' MERLIN's start form on a source database and a destination database. The steps run through the form's own code:
''' the connections from its boxes, its delete and copy workers (their DoWork called in turn here: under Mono a
''' progress dialog closed and disposed by a worker's completion handler does not leave its ShowDialog loop, so the
''' chained buttons hang), the EUR recalculation of DAL_DB_FIX and the lock button. Message boxes are answered with OK, questions with Yes.
''' </summary>
Public Class YearChangeTests
    Implements IClassFixture(Of SourceDatabase)

    Private ReadOnly m_Source As SourceDatabase
    Private ReadOnly m_Messages As New List(Of String)

    Public Sub New(ByVal oSource As SourceDatabase)
        m_Source = oSource
    End Sub

    Private Sub Answering(ByVal oStep As Action)
        Dim oTimer As New Timer With {.Interval = 150}
        AddHandler oTimer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If f.Visible AndAlso f.GetType().Name.Contains("MessageBox") Then
                                            m_Messages.Add(f.Text)
                                            Dim b As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.DialogResult = DialogResult.OK OrElse x.Text.Replace("&", "") = "Yes")
                                            If b IsNot Nothing Then b.PerformClick() Else f.Close()
                                        End If
                                    Next
                                End Sub
        oTimer.Start()
        Try
            oStep()
        Finally
            oTimer.Stop()
            oTimer.Dispose()
        End Try
    End Sub

    Private Shared Function Member(ByVal frm As Object, ByVal sName As String) As Object
        Dim fi As FieldInfo = frm.GetType().GetField(sName, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        If fi IsNot Nothing Then Return fi.GetValue(frm)
        Return frm.GetType().GetProperty(sName, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(frm)
    End Function

    ''' <summary>Runs a worker of the form (bwDelete / bwDataCopy) on a table list as its button sets it up; returns the result rows.</summary>
    Private Function RunWorker(ByVal frm As frm_S_T_A_R_T__F_O_R_M, ByVal sWorker As String, ByVal sTables As String) As DataTable
        Dim t As Type = frm.GetType()
        Dim dtResult As DataTable = CreateResult_DataSource()
        t.GetField("M_DT_RESULT", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, dtResult)
        t.GetField("_TABLE_LIST", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, sTables.Split(Chr(13)))
        CType(Member(frm, sWorker), ComponentModel.BackgroundWorker).WorkerReportsProgress = True
        Answering(Sub() t.GetMethod(sWorker & "_DoWork", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, {Nothing, Nothing}))
        Return dtResult
    End Function

    Private Function OpenMerlin(ByVal sDestination As String) As frm_S_T_A_R_T__F_O_R_M
        Dim frm As New frm_S_T_A_R_T__F_O_R_M(True, m_Source.ConnString)
        ' Answered too: a box of the start (a connection that fails) is counted instead of waiting for a click.
        Answering(Sub()
                      frm.Show()
                      Application.DoEvents()
                      Find(Of TextBox)(frm, "txtDB_Destination").Text = sDestination
                      Assert.True(frm.SetConnectionString_SOURCE(False))
                      Assert.True(frm.SetConnectionString_DESTINATION(False))
                  End Sub)
        Return frm
    End Function

    ''' <summary>
    ''' A new database made from SQL_DATA gets the source's partners, articles and settings (identities kept), is
    ''' recalculated to EUR, and the source year is locked.
    ''' </summary>
    <Fact>
    Public Sub CopiesTheSourceIntoANewDatabaseAndLocksTheOldYear()
        Dim oDest As New SourceDatabase("merlin_dst_" & Guid.NewGuid().ToString("N").Substring(0, 8), False)
        Dim frm As frm_S_T_A_R_T__F_O_R_M = OpenMerlin(oDest.Name)
        Try
            Dim sTables As String = "COMPANY" & vbCrLf & "ARTIKLI" & vbCrLf & "DB_SETTINGS"
            Dim dtDelete As DataTable = RunWorker(frm, "bwDelete", sTables)
            Assert.Equal({"OK", "OK", "OK"}, dtDelete.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("STATUS"))).ToArray())
            Dim dtCopy As DataTable = RunWorker(frm, "bwDataCopy", sTables)
            Assert.Equal({"COMPANY", "ARTIKLI", "DB_SETTINGS"}, dtCopy.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("TABLICA"))).ToArray())
            Assert.All(dtCopy.Rows.Cast(Of DataRow), Sub(r)
                                                         Assert.Equal("OK", CStr(r("STATUS")))
                                                         Assert.Equal(CInt(r("COUNT")), CInt(r("COPY_COUNT")))
                                                     End Sub)
            Assert.Empty(m_Messages)

            Dim sCompanies As String = "SELECT COMPANY_ID, CompanyName, OIB FROM COMPANY ORDER BY COMPANY_ID"
            Dim dtSrc As DataTable = SourceDatabase.Table(m_Source.ConnString, sCompanies)
            Dim dtDst As DataTable = SourceDatabase.Table(oDest.ConnString, sCompanies)
            ' the seeded own company and the three partners
            Assert.Equal(4, dtDst.Rows.Count)
            For i As Integer = 0 To dtSrc.Rows.Count - 1
                Assert.Equal(dtSrc.Rows(i).ItemArray, dtDst.Rows(i).ItemArray)
            Next

            ' step 5: the copied settings say HRK, so the new database is recalculated to EUR (the source stays as it is)
            Assert.True(frm.IS_DEST_HRK_VALUTA())
            Dim dtRec As DataTable = New MERLIN.DAL_DB_FIX(_CON_DESTINATION).FIX_RECALCULATE_TO_EUR()
            Assert.Equal(1, CInt(dtRec.Rows(0)("CODE_ID")))
            Dim dtArt As DataTable = SourceDatabase.Table(oDest.ConnString, "SELECT ART_ID, ART_MPC FROM ARTIKLI ORDER BY ART_ID")
            Assert.Equal({5, 9}, dtArt.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("ART_ID"))).ToArray())
            Assert.Equal(10D, CDec(dtArt.Rows(0)("ART_MPC")))
            Assert.Equal(2D, CDec(dtArt.Rows(1)("ART_MPC")))
            Assert.False(frm.IS_DEST_HRK_VALUTA())
            Assert.Equal(75.345D, CDec(SourceDatabase.Table(m_Source.ConnString, "SELECT ART_MPC FROM ARTIKLI WHERE ART_ID = 5").Rows(0)(0)))
            Assert.Equal(0, CInt(New MERLIN.DAL_DB_FIX(_CON_DESTINATION).FIX_RECALCULATE_TO_EUR().Rows(0)("CODE_ID")))

            ' the old year is locked, the new one stays open
            Answering(Sub() Find(Of Button)(frm, "btnLock").PerformClick())
            Assert.Equal({"Info"}, m_Messages.ToArray())
            Dim dtSet As DataTable = SourceDatabase.Table(m_Source.ConnString, "SELECT SYS_YEAR_CLOSED, SYS_YEAR_CLOSED_ALLOW_EDIT FROM DB_SETTINGS")
            Assert.True(CBool(dtSet.Rows(0)(0)))
            Assert.True(CBool(dtSet.Rows(0)(1)))
            Assert.False(CBool(SourceDatabase.Table(oDest.ConnString, "SELECT SYS_YEAR_CLOSED FROM DB_SETTINGS").Rows(0)(0)))
        Finally
            frm.Close()
            frm.Dispose()
        End Try
    End Sub

    ''' <summary>A copy into a database that does not exist: each table is reported with its error, nothing is thrown.</summary>
    <Fact>
    Public Sub ACopyIntoAMissingDatabaseIsReported()
        Dim frm As frm_S_T_A_R_T__F_O_R_M = OpenMerlin("merlin_missing_db")
        Try
            Dim dtResult As DataTable = RunWorker(frm, "bwDataCopy", "COMPANY" & vbCrLf & "ARTIKLI")
            Assert.Equal(2, dtResult.Rows.Count)
            Assert.All(dtResult.Rows.Cast(Of DataRow), Sub(r)
                                                           Assert.Equal("GREŠKA", CStr(r("STATUS")))
                                                           Assert.NotEqual("", CStr(r("OPIS_GRESKE")))
                                                       End Sub)
            Assert.Empty(m_Messages)
            frm.checkAreAllScriptPassed()
            Assert.False(CBool(Member(frm, "m_ALL_SCRIPTS_PASS")))
        Finally
            frm.Close()
            frm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Steps 3 and 4 from their buttons (questions answered Yes) with the table list typed one a line, as Mono's text box
    ''' ends lines (LF): each table is emptied in the destination and carried over; the recalculation that follows is
    ''' refused, the destination not being in HRK.
    ''' </summary>
    <Fact>
    Public Sub StepsThreeAndFourCarryEachTableOfTheListOver()
        Dim oDest As New SourceDatabase("merlin_dst_" & Guid.NewGuid().ToString("N").Substring(0, 8), False)
        Dim frm As frm_S_T_A_R_T__F_O_R_M = OpenMerlin(oDest.Name)
        Try
            Find(Of TextBox)(frm, "txtTABLICE").Text = "COMPANY" & vbLf & "ARTIKLI"
            Answering(Sub() Find(Of Button)(frm, "btnDELETE_DESTINATION_DARA").PerformClick())
            Assert.Equal({"Upit", "Upit", "Info"}, m_Messages.ToArray())
            Dim dtResult As DataTable = CType(Member(frm, "M_DT_RESULT"), DataTable)
            Assert.Equal({"COMPANY", "ARTIKLI"}, dtResult.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("TABLICA"))).ToArray())
            Assert.All(dtResult.Rows.Cast(Of DataRow), Sub(r) Assert.Equal("OK", CStr(r("STATUS"))))
            For Each sTable As String In {"COMPANY", "ARTIKLI"}
                Assert.Equal(SourceDatabase.Table(m_Source.ConnString, "SELECT COUNT(*) FROM " & sTable).Rows(0)(0), SourceDatabase.Table(oDest.ConnString, "SELECT COUNT(*) FROM " & sTable).Rows(0)(0))
            Next
        Finally
            frm.Close()
            frm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Step 3 cancelled in its progress window (the worker run as its button runs it, the cancel made as the window's
    ''' Cancel makes it): the run stops, and step 4 is not started after it (its question is not asked).
    ''' </summary>
    <Fact>
    Public Sub ACancelledDeleteStartsNoCopy()
        Dim oDest As New SourceDatabase("merlin_dst_" & Guid.NewGuid().ToString("N").Substring(0, 8), False)
        Dim frm As frm_S_T_A_R_T__F_O_R_M = OpenMerlin(oDest.Name)
        Try
            Dim t As Type = frm.GetType()
            t.GetField("M_DT_RESULT", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, CreateResult_DataSource())
            t.GetField("_TABLE_LIST", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, New String() {"COMPANY", "ARTIKLI", "DB_SETTINGS"})
            t.GetField("_FRM_PROGRESS", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, New frm_HELP_PROGRES("", "", 0, 3, True))
            Dim bw As ComponentModel.BackgroundWorker = CType(Member(frm, "bwDelete"), ComponentModel.BackgroundWorker)
            bw.WorkerSupportsCancellation = True
            bw.WorkerReportsProgress = True
            Dim lShown As List(Of String) = MessageBoxesOf(Sub()
                                                               bw.RunWorkerAsync()
                                                               bw.CancelAsync()
                                                               While bw.IsBusy
                                                                   Application.DoEvents()
                                                                   Threading.Thread.Sleep(10)
                                                               End While
                                                               Application.DoEvents()
                                                           End Sub)
            Assert.Empty(lShown)
            Assert.True(CType(Member(frm, "M_DT_RESULT"), DataTable).Rows.Count < 3)
        Finally
            frm.Close()
            frm.Dispose()
        End Try
    End Sub

    ' The source's table list: a click on a table's name picks its row, and Odaberi puts that table into the list of tables.
    <Fact>
    Public Sub ATableClickedInTheSourcesListGoesIntoTheListOfTables()
        Dim frm As frm_S_T_A_R_T__F_O_R_M = OpenMerlin(m_Source.Name)
        Dim oTimer As New Timer With {.Interval = 150}
        AddHandler oTimer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If Not f.Visible OrElse Not TypeOf f Is frm_FIX_Lista Then Continue For
                                        Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = CType(f, frm_FIX_Lista).grdItems
                                        Dim g As DataGridView = grd.Controls.OfType(Of DataGridView)().First()
                                        Dim iRow As Integer = grd.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(r) CStr(r.Cells("TABLE_NAME").Value).ToUpper() = "ARTIKLI").Index
                                        Dim oRect As Drawing.Rectangle = g.GetCellDisplayRectangle(g.Columns("TABLE_NAME").Index, iRow, False)
                                        Dim a As New MouseEventArgs(MouseButtons.Left, 1, oRect.X + oRect.Width \ 2, oRect.Y + oRect.Height \ 2, 0)
                                        For Each sMethod As String In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
                                            GetType(DataGridView).GetMethod(sMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, New Object() {a})
                                        Next
                                        CType(Find(Of Control)(f, "btnOK"), Infragistics.Win.Misc.UltraButton).PerformClick()
                                    Next
                                End Sub
        oTimer.Start()
        Try
            Find(Of TextBox)(frm, "txtTABLICE").Text = ""
            Answering(Sub() Find(Of Button)(frm, "btnTablice_source").PerformClick())
            Assert.Equal("ARTIKLI", Find(Of TextBox)(frm, "txtTABLICE").Text.ToUpper())
        Finally
            oTimer.Stop()
            oTimer.Dispose()
            frm.Close()
            frm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' "Početno stanje iz inventure" from the PRODUX drop-down: the list of the source's stock-takes (frm_FIX_Lista),
    ''' the one chosen there gives its counted articles in the result window.
    ''' </summary>
    <Fact>
    Public Sub OpeningStockFromAStockTakeListsItsCountedArticles()
        Dim iSI As Integer
        Using oConn As New SqlConnection(m_Source.ConnString)
            oConn.Open()
            Using oCmd As New SqlCommand("INSERT INTO RM_IVENTURA (SI_SKL_ID, SI_NAME, SI_DATE_DOCUMENT) SELECT MIN(SKL_ID), 'Inventura 12/2030', '2030-12-31' FROM SKLADISTA;" & vbCrLf &
                                         "SELECT LAST_INSERT_ID()", oConn)
                iSI = CInt(oCmd.ExecuteScalar())
            End Using
            Using oCmd As New SqlCommand("INSERT INTO RM_IVENTURA_STAVKE (SIS_SI_ID, SIS_ART_ID, SIS_COUNT_STVARNO, SIS_MPC) VALUES (@SI, 5, 12, 10), (@SI, 9, 30, 2)", oConn)
                oCmd.Parameters.AddWithValue("@SI", iSI)
                oCmd.ExecuteNonQuery()
            End Using
        End Using
        Dim frm As frm_S_T_A_R_T__F_O_R_M = OpenMerlin(m_Source.Name)
        Dim dtList As DataTable = Nothing, dtResult As DataTable = Nothing
        Dim oTimer As New Timer With {.Interval = 150}
        AddHandler oTimer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If Not f.Visible Then Continue For
                                        If TypeOf f Is frm_FIX_Lista Then
                                            Dim oList As frm_FIX_Lista = CType(f, frm_FIX_Lista)
                                            dtList = CType(oList.grdItems.DataSource, DataTable)
                                            oList.grdItems.ActiveRow = oList.grdItems.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(r) CInt(r.Cells("SI_ID").Value) = iSI)
                                            CType(Find(Of Control)(oList, "btnOK"), Infragistics.Win.Misc.UltraButton).PerformClick()
                                        ElseIf f.GetType().Name = "frm_RESULT" Then
                                            dtResult = CType(Find(Of Infragistics.Win.UltraWinGrid.UltraGrid)(f, "grdItems").DataSource, DataTable)
                                            f.Close()
                                        ElseIf f.GetType().Name.Contains("MessageBox") Then
                                            m_Messages.Add(f.Text)
                                            f.Close()
                                        End If
                                    Next
                                End Sub
        oTimer.Start()
        Try
            Dim oManager As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager = CType(Member(frm, "UltraToolbarsManager1"), Infragistics.Win.UltraWinToolbars.UltraToolbarsManager)
            ' the tool's click, as the drop-down's menu item raises it
            frm.GetType().GetMethod("UltraToolbarsManager1_ToolClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, {oManager, New Infragistics.Win.UltraWinToolbars.ToolClickEventArgs(oManager.Tools("POCETNO_STANJE"))})
            Assert.Empty(m_Messages)
            Assert.Equal("Inventura 12/2030", CStr(dtList.Select("SI_ID = " & iSI).Single()("SI_NAME")))
            Assert.Equal(New String() {"Matica", "Vijak"}, dtResult.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ART_NAZIV"))).ToArray())
            Assert.Equal(New Decimal() {30D, 12D}, dtResult.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("KOLICINA"))).ToArray())
        Finally
            oTimer.Stop()
            oTimer.Dispose()
            frm.Close()
            frm.Dispose()
        End Try
    End Sub

    ''' <summary>The server, user and password that passed the connection test are filled back at the next start.</summary>
    <Fact>
    Public Sub TheServerThatPassedTheTestIsFilledBackAtTheNextStart()
        Dim oConn As New BASE_ConnectionString(m_Source.ConnString)
        Dim oSettings As Configuration.ApplicationSettingsBase = GetType(frm_S_T_A_R_T__F_O_R_M).Assembly.GetType("MERLIN.My.MySettings").GetProperty("Default").GetValue(Nothing)
        Try
            Using frm As New frm_S_T_A_R_T__F_O_R_M()
                frm.Show()
                Find(Of Control)(frm, "txtPassword").Text = "2501"
                Find(Of Button)(frm, "btnOK").PerformClick()
                Find(Of TextBox)(frm, "txt_server").Text = oConn.Server
                Find(Of TextBox)(frm, "txt_user").Text = oConn.User
                Find(Of TextBox)(frm, "txt_pswd").Text = oConn.Password
                Answering(Sub() Find(Of Button)(frm, "btn_test").PerformClick())
                Assert.Equal({"Info"}, m_Messages.ToArray())
            End Using
            Using frm As New frm_S_T_A_R_T__F_O_R_M()
                frm.Show()
                Assert.Equal({oConn.Server, oConn.User, oConn.Password}, {"txt_server", "txt_user", "txt_pswd"}.Select(Function(s) Find(Of TextBox)(frm, s).Text).ToArray())
            End Using
        Finally
            oSettings("SER_NAZIV") = ""
            oSettings.Save()
        End Try
    End Sub

End Class
