Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices

' The program's state is global (mod_Global: settings, connection, logged user), so the tests of
' this assembly run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A fresh database through the SQL stand-in, made from SQL_DATA as 003 makes it (files in name
''' order, batches split at GO lines, failed files run again, up to three passes), with one
''' inactive user beside the seeded administrator (admin / admin) and the own company.
''' </summary>
Public Class StartDatabase
    Public ReadOnly ConnString As String

    Public Sub New()
        ConnString = NewDatabase("start_tests_" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Using oConn As New SqlConnection(ConnString)
            oConn.Open()
            ' The own company of the settings: the seeded placeholder, filled in.
            Using oCmd As New SqlCommand("INSERT INTO USERS (USER_NAME, USER_PASSWORD, FIRST_NAME, LAST_NAME, USER_ACTIVE, USR_IS_ACTIVE) VALUES ('neaktivan', 'lozinka', 'Ivo', 'Ivić', 0, 0);" & vbCrLf &
                                         "UPDATE COMPANY SET CompanyName = 'Vlastita firma d.o.o.', OIB = '12345678903' WHERE COMPANY_ID = (SELECT COMPANY_ID FROM DB_SETTINGS)", oConn)
                oCmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The connection string of a database of the SQL stand-in (start-services.sh starts the services and makes it).</summary>
    Public Shared Function Services(ByVal sDatabase As String) As String
        Dim psi As New ProcessStartInfo("bash", """" & Path.Combine(Root(), "stubs", "SqlServer", "start-services.sh") & """ " & sDatabase)
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Using p As Process = Process.Start(psi)
            Dim sOut As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return sOut.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).First(Function(l) l.StartsWith("PROJECT_CONNECTION_STRING=")).Substring(26).Trim()
        End Using
    End Function

    ''' <summary>A new database filled from SQL_DATA as 003 fills it; returns its connection string.</summary>
    Public Shared Function NewDatabase(ByVal sDatabase As String) As String
        Dim sConn As String = Services(sDatabase)
        Using oConn As New SqlConnection(sConn)
            oConn.Open()
            Dim lFiles As List(Of String) = Directory.GetFiles(Path.Combine(Root(), "SQL_DATA"), "*.sql").OrderBy(Function(f) f).ToList()
            For iPass As Integer = 1 To 3
                lFiles = lFiles.Where(Function(f) Not RunFile(oConn, f)).ToList()
                If lFiles.Count = 0 Then Exit For
            Next
        End Using
        Return sConn
    End Function

    ''' <summary>The root of the checkout.</summary>
    Public Shared Function Root() As String
        Return Path.GetFullPath(Path.Combine(Path.GetDirectoryName(ThisFile()), "..", ".."))
    End Function

    ''' <summary>Runs the batches of one file; False when one of them failed.</summary>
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
