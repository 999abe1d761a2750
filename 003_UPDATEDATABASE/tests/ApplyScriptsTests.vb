Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' 003's own screen (S_T_A_R_T_U__F_O_R_M as MOD_MAIN opens it) applies the SQL_DATA scripts to a
''' fresh database through the SQL stand-in, and reports a broken script as failed without stopping.
''' </summary>
Public Class ApplyScriptsTests

    Private Shared Function ThisFile(<CallerFilePath> Optional sPath As String = "") As String
        Return sPath
    End Function

    ''' <summary>A new, empty database of the stand-in (start-services.sh makes it).</summary>
    Private Shared Function NewDatabase(ByVal sRoot As String) As String
        Dim psi As New ProcessStartInfo("bash", """" & Path.Combine(sRoot, "stubs", "SqlServer", "start-services.sh") & """ upd_tests_" & Guid.NewGuid().ToString("N").Substring(0, 8))
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Using p As Process = Process.Start(psi)
            Dim sOut As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return sOut.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).First(Function(l) l.StartsWith("PROJECT_CONNECTION_STRING=")).Substring(26).Trim()
        End Using
    End Function

    <Fact>
    Public Sub AppliesEveryScriptAndReportsTheBrokenOne()
        Dim sRoot As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(ThisFile()), "..", ".."))
        Dim sConn As String = NewDatabase(sRoot)
        Dim sFolder As String = Path.Combine(Path.GetTempPath(), "sql_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sFolder)
        For Each f As String In Directory.GetFiles(Path.Combine(sRoot, "SQL_DATA"), "*.sql")
            File.Copy(f, Path.Combine(sFolder, Path.GetFileName(f)))
        Next
        File.WriteAllText(Path.Combine(sFolder, "999_broken.sql"), "CREATE TABLE BROKEN (ID INT" & vbCrLf & "GO" & vbCrLf & "SELECT 1" & vbCrLf)
        Dim dResults As New Dictionary(Of String, String)
        Dim lShown As List(Of String) = MessageBoxesOf(Sub()
        Using frm As New UPDATE_DATABASE.S_T_A_R_T_U__F_O_R_M(sConn, sFolder)
            frm.Show()
            Dim btnLoad As Object = frm.Controls.Find("btnLoad", True)(0)
            btnLoad.PerformClick()
            Dim btnRun As Object = frm.Controls.Find("Button3", True)(0)
            btnRun.PerformClick()
            Dim grd As UltraGrid = frm.Controls.Find("grdItems", True)(0)
            For Each r As UltraGridRow In grd.Rows
                dResults(Path.GetFileName(CStr(r.Cells("FILE").Value))) = CStr(r.Cells("RESULT").Value)
            Next
        End Using
                                                       End Sub)
        Assert.Equal({"Info"}, lShown)
        Assert.Equal(Directory.GetFiles(Path.Combine(sRoot, "SQL_DATA"), "*.sql").Length + 1, dResults.Count)
        Assert.All(dResults.Where(Function(kv) kv.Key <> "999_broken.sql"), Sub(kv) Assert.Equal("OK", kv.Value))
        Assert.NotEqual("OK", dResults("999_broken.sql"))
        Using oConn As New SqlConnection(sConn), oCmd As New SqlCommand("SELECT COUNT(*) FROM USERS", oConn)
            oConn.Open()
            Assert.True(CInt(oCmd.ExecuteScalar()) > 0)
        End Using
        Directory.Delete(sFolder, True)
    End Sub

End Class
