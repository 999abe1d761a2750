' Drives the database update screen as a user would. Each test makes its own database, opens
' S_T_A_R_T_U__F_O_R_M with a connection string and a script folder, and clicks buttons it finds
' by name. Script results are read back from the grid's FILE and RESULT cells, and the database is
' queried with SqlClient to see what the scripts changed. Modal windows that the screen opens are
' answered by WinForms timers, whose ticks run on the UI thread while the modal loop pumps
' messages. Each step is wrapped in MessageBoxesOf, and the list it returns is compared with the
' expected one, such as a single "Info" after a run.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' 003's own screen (S_T_A_R_T_U__F_O_R_M as MOD_MAIN opens it) applies the SQL_DATA scripts to a
''' fresh database through the SQL stand-in, and reports a broken script as failed without stopping.
''' </summary>
Public Class ApplyScriptsTests

    <Fact>
    Public Sub AppliesEveryScriptAndReportsTheBrokenOne()
        Dim sRoot As String = StartDatabase.Root()
        ' A GUID-derived suffix of eight hex characters gives each test a database of its own, so
        ' runs never see each other's tables.
        Dim sConn As String = StartDatabase.Services("upd_tests_" & Guid.NewGuid().ToString("N").Substring(0, 8))
        ' The scripts are copied into a temporary folder so that the extra broken file never lands
        ' in the real SQL_DATA.
        Dim sFolder As String = Path.Combine(Path.GetTempPath(), "sql_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sFolder)
        For Each f As String In Directory.GetFiles(Path.Combine(sRoot, "SQL_DATA"), "*.sql")
            File.Copy(f, Path.Combine(sFolder, Path.GetFileName(f)))
        Next
        ' The first batch has an unclosed parenthesis and fails. The SELECT after GO is valid, so
        ' the file mixes a failing batch with a working one.
        File.WriteAllText(Path.Combine(sFolder, "999_broken.sql"), "CREATE TABLE BROKEN (ID INT" & vbCrLf & "GO" & vbCrLf & "SELECT 1" & vbCrLf)
        Dim dResults As New Dictionary(Of String, String)
        Dim lShown As List(Of String) = MessageBoxesOf(Sub()
        Using frm As New UPDATE_DATABASE.S_T_A_R_T_U__F_O_R_M(sConn, sFolder)
            frm.Show()
            ' Find searches nested controls, and the (0) throws if no control has that name.
            ' Declaring it As Object makes PerformClick a late-bound call.
            Dim btnLoad As Object = frm.Controls.Find("btnLoad", True)(0)
            btnLoad.PerformClick()
            Dim btnRun As Object = frm.Controls.Find("Button3", True)(0)
            btnRun.PerformClick()
            Dim grd As UltraGrid = frm.Controls.Find("grdItems", True)(0)
            For Each r As UltraGridRow In grd.Rows
                ' The key is the bare file name, so the temporary folder path does not matter. A
                ' repeated name would overwrite an entry and upset the count check below.
                dResults(Path.GetFileName(CStr(r.Cells("FILE").Value))) = CStr(r.Cells("RESULT").Value)
            Next
        End Using
                                                       End Sub)
        Assert.Equal({"Info"}, lShown)
        ' The count is one row per SQL_DATA script plus one for 999_broken.sql.
        Assert.Equal(Directory.GetFiles(Path.Combine(sRoot, "SQL_DATA"), "*.sql").Length + 1, dResults.Count)
        Assert.All(dResults.Where(Function(kv) kv.Key <> "999_broken.sql"), Sub(kv) Assert.Equal("OK", kv.Value))
        Assert.NotEqual("OK", dResults("999_broken.sql"))
        ' Rows in USERS show that the seed scripts took effect even though one script failed.
        Using oConn As New SqlConnection(sConn), oCmd As New SqlCommand("SELECT COUNT(*) FROM USERS", oConn)
            oConn.Open()
            Assert.True(CInt(oCmd.ExecuteScalar()) > 0)
        End Using
        Directory.Delete(sFolder, True)
    End Sub

    ' The list sorted by RESULT (its header clicked) before the run: the worker's results move rows of the shown grid, and every script still applies.
    <Fact>
    Public Sub AppliesEveryScriptWithTheListSortedByResult()
        Dim sConn As String = StartDatabase.Services("upd_tests_" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Dim lShown As List(Of String) = MessageBoxesOf(Sub()
        Using frm As New UPDATE_DATABASE.S_T_A_R_T_U__F_O_R_M(sConn, Path.Combine(StartDatabase.Root(), "SQL_DATA"))
            frm.Show()
            Dim btnLoad As Object = frm.Controls.Find("btnLoad", True)(0)
            btnLoad.PerformClick()
            Dim grd As UltraGrid = frm.Controls.Find("grdItems", True)(0)
            Dim dgv As DataGridView = grd.Controls.OfType(Of DataGridView)().First()
            ' This sorts the grid's inner DataGridView, so rows move on screen while the run
            ' writes its results.
            dgv.Sort(dgv.Columns("RESULT"), ComponentModel.ListSortDirection.Ascending)
            Dim btnRun As Object = frm.Controls.Find("Button3", True)(0)
            btnRun.PerformClick()
            Assert.All(grd.Rows.Cast(Of UltraGridRow), Sub(r) Assert.Equal("OK", CStr(r.Cells("RESULT").Value)))
        End Using
                                                       End Sub)
        Assert.Equal({"Info"}, lShown)
    End Sub

    ' After a run the next click asks which scripts to run; that question closed without a choice runs none of them.
    <Fact>
    Public Sub ClosingTheQuestionAfterARunRunsNoScript()
        Dim sConn As String = StartDatabase.Services("upd_tests_" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Dim sFolder As String = Path.Combine(Path.GetTempPath(), "sql_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sFolder)
        ' The INSERT batch succeeds and the next batch fails. Each completed run therefore adds a
        ' row to RUNS while still reporting the file.
        File.WriteAllText(Path.Combine(sFolder, "001_half.sql"), "INSERT INTO RUNS VALUES (1)" & vbCrLf & "GO" & vbCrLf & "SELECT * FROM NO_SUCH_TABLE" & vbCrLf)
        Dim RunCount As Func(Of Integer) = Function()
                                               Using oConn As New SqlConnection(sConn), oCmd As New SqlCommand("SELECT COUNT(*) FROM RUNS", oConn)
                                                   oConn.Open()
                                                   Return CInt(oCmd.ExecuteScalar())
                                               End Using
                                           End Function
        ' RUNS must exist before the first run, or the script's INSERT would fail as well.
        Using oConn As New SqlConnection(sConn), oCmd As New SqlCommand("CREATE TABLE RUNS (ID INT)", oConn)
            oConn.Open()
            oCmd.ExecuteNonQuery()
        End Using
        ' The timer is started only after the first run. From then on, within 200 ms, it closes
        ' the visible chooser form without a choice.
        Using oClose As New Timer With {.Interval = 200}
            AddHandler oClose.Tick, Sub()
                                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                            If f.GetType().Name = "frm_BASE_ChoseFORM" AndAlso f.Visible Then f.Close()
                                        Next
                                    End Sub
            Using frm As New UPDATE_DATABASE.S_T_A_R_T_U__F_O_R_M(sConn, sFolder)
                frm.Show()
                Dim btnLoad As Object = frm.Controls.Find("btnLoad", True)(0)
                btnLoad.PerformClick()
                Dim btnRun As Object = frm.Controls.Find("Button3", True)(0)
                Assert.Equal({"Info"}, MessageBoxesOf(Sub() btnRun.PerformClick()))
                Dim iRuns As Integer = RunCount()
                Assert.True(iRuns > 0)
                oClose.Start()
                ' After the first run, the click opens the chooser question, which the timer
                ' closes. No box appears, and the unchanged row count proves that the INSERT did
                ' not run again.
                Assert.Empty(MessageBoxesOf(Sub() btnRun.PerformClick()))
                Assert.Equal(iRuns, RunCount())
            End Using
        End Using
        Directory.Delete(sFolder, True)
    End Sub

    ' The connection string is edited in frm_Edit and kept; an empty edit changes nothing.
    <Fact>
    Public Sub EditedConnectionStringIsKeptAndAnEmptyOneIgnored()
        Dim sConn As String = StartDatabase.Services("upd_tests_" & Guid.NewGuid().ToString("N").Substring(0, 8))
        ' For example, "database=upd_tests_ab12cd34" becomes "database=druga_upd_tests_ab12cd34",
        ' which is a string the label can be checked against.
        Dim sNew As String = sConn.Replace("database=", "database=druga_")
        ' The timer lambda reads sTyped on every tick, so changing it later changes what the next
        ' edit types.
        Dim sTyped As String = sNew
        Using oAnswer As New Timer With {.Interval = 200}
            AddHandler oAnswer.Tick, Sub()
                                         For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                             If f.GetType().Name = "frm_Edit" AndAlso f.Visible Then
                                                 ' The timer fills txtIMPUT and presses OK, so
                                                 ' frm_Edit returns DialogResult.OK with the typed
                                                 ' text.
                                                 f.Controls.Find("txtIMPUT", True)(0).Text = sTyped
                                                 Dim btnOK As Object = f.Controls.Find("btnOK", True)(0)
                                                 btnOK.PerformClick()
                                             End If
                                         Next
                                     End Sub
            oAnswer.Start()
            Assert.Empty(MessageBoxesOf(Sub()
            Using frm As New UPDATE_DATABASE.S_T_A_R_T_U__F_O_R_M(sConn, StartDatabase.Root())
                frm.Show()
                Dim btnEdit As Object = frm.Controls.Find("Button1", True)(0)
                btnEdit.PerformClick()
                Assert.Equal(sNew, frm.Controls.Find("lblConnectionStringTest", True)(0).Text)
                ' A whitespace-only entry counts as empty, so the label must still show sNew.
                sTyped = "   "
                btnEdit.PerformClick()
                Assert.Equal(sNew, frm.Controls.Find("lblConnectionStringTest", True)(0).Text)
            End Using
                                        End Sub))
        End Using
    End Sub

End Class
