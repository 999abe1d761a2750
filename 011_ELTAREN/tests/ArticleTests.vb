Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices

''' <summary>
''' A fresh database through the SQL stand-in, made from SQL_DATA as 003 makes it (files in name
''' order, batches split at GO lines, failed files run again, up to three passes).
''' </summary>
Public Class EltarenDatabase
    Public ReadOnly ConnString As String

    Public Sub New()
        Dim sRoot As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(ThisFile()), "..", ".."))
        Dim psi As New ProcessStartInfo("bash", """" & Path.Combine(sRoot, "stubs", "SqlServer", "start-services.sh") & """ eltaren_tests_" & Guid.NewGuid().ToString("N").Substring(0, 8))
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Using p As Process = Process.Start(psi)
            Dim sOut As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            ConnString = sOut.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).First(Function(l) l.StartsWith("PROJECT_CONNECTION_STRING=")).Substring(26).Trim()
        End Using
        Using oConn As New SqlConnection(ConnString)
            oConn.Open()
            Dim lFiles As List(Of String) = Directory.GetFiles(Path.Combine(sRoot, "SQL_DATA"), "*.sql").OrderBy(Function(f) f).ToList()
            For iPass As Integer = 1 To 3
                lFiles = lFiles.Where(Function(f) Not RunFile(oConn, f)).ToList()
                If lFiles.Count = 0 Then Exit For
            Next
        End Using
    End Sub

    Private Shared Function RunFile(ByVal oConn As SqlConnection, ByVal sFile As String) As Boolean
        Dim bOK As Boolean = True
        Dim sBatch As New Text.StringBuilder
        For Each sLine As String In File.ReadAllLines(sFile).Concat({"GO"})
            If sLine.Trim().ToUpper() = "GO" Then
                If sBatch.Length > 0 Then
                    Try
                        Using oCmd As New SqlCommand(sBatch.ToString(), oConn)
                            oCmd.ExecuteNonQuery()
                        End Using
                    Catch ex As SqlException
                        bOK = False
                    End Try
                End If
                sBatch.Clear()
            ElseIf sLine.Trim() <> "" Then
                sBatch.Append(sLine.Trim() & vbCrLf)
            End If
        Next
        Return bOK
    End Function

    Private Shared Function ThisFile(<CallerFilePath> Optional sPath As String = "") As String
        Return sPath
    End Function
End Class

''' <summary>Articles (FIN_Artical) through ELTAREN's own code against the SQL stand-in.</summary>
Public Class ArticleTests
    Implements IClassFixture(Of EltarenDatabase)

    Public Sub New(ByVal oDB As EltarenDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
    End Sub

    <Fact>
    Public Sub Article_InsertReadUpdate_RoundTrips()
        Dim oNew As New FIN_Artical
        oNew.NAZIV = "Vijak M6"
        oNew.SIFRA = "V-" & Guid.NewGuid().ToString("N").Substring(0, 6)
        oNew.MJERA = "kom"
        oNew.TAXES_ID = 1
        oNew.PRICE = 10
        oNew.MPC = 12.5
        oNew.IS_ROBA = True
        oNew.Insert()
        Assert.True(oNew.ArticleID > 0)

        Dim oRead As New FIN_Artical(oNew.ArticleID)
        Assert.Equal("Vijak M6", oRead.NAZIV)
        Assert.Equal(oNew.SIFRA, oRead.SIFRA)
        Assert.Equal(12.5, oRead.MPC)
        Assert.True(oRead.IS_ROBA)
        Assert.True(oRead.ISACTIVE)
        Assert.Equal(1.0, oRead.ART_PAKIRANJE)

        oRead.NAZIV = "Vijak M8"
        oRead.MPC = 14
        oRead.ISACTIVE = False
        oRead.Update()

        Dim oAgain As New FIN_Artical(oNew.ArticleID)
        Assert.Equal("Vijak M8", oAgain.NAZIV)
        Assert.Equal(14.0, oAgain.MPC)
        Assert.False(oAgain.ISACTIVE)
        ' The code is unique: a second article with the same code is refused.
        Dim oDup As New FIN_Artical
        oDup.NAZIV = "Drugi"
        oDup.SIFRA = oNew.SIFRA
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() oDup.Insert())
        Assert.Contains("UQ_artikal_sifra", ex.Message)
    End Sub
End Class
