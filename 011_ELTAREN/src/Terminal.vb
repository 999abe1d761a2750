''' <summary>
''' Describes a membership terminal and finds terminals by IP address in the shared
''' G_MEMBERSHIP_TERMINALS table. Both lookups scan rows in order and stop at the first row whose
''' MT_IP matches, so a repeated IP resolves to the earliest row. Errors are caught and dropped, so
''' callers get no error on a miss. The username lookup then returns an empty string, and the
''' terminal lookup returns a new Terminal whose fields hold their defaults, or whatever was read
''' before the failure.
''' </summary>
Public Class Terminal
    Public MT_ID As Integer
    Public MT_NAZIV As String
    Public MT_IP As String
    Public MT_USERNAME As String
    Public MT_PASSWORD As String
    Public MT_IS_ULAZ As Boolean
    Public MT_IS_IZLAZ As Boolean

    Sub New()

    End Sub

    Public Function GetTerminalUsername_BY_IP(ByVal sIP As String) As String
        Dim s As String = ""
        Try
            For i As Integer = 0 To G_MEMBERSHIP_TERMINALS.Rows.Count - 1
                If GetValue(G_MEMBERSHIP_TERMINALS.Rows(i), "MT_IP") = sIP Then
                    s = GetValue(G_MEMBERSHIP_TERMINALS.Rows(i), "MT_USERNAME")
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
        Return s
    End Function
    Public Function GetTerminal_BY_IP(ByVal sIP As String) As Terminal
        Dim s As New Terminal
        Try
            For i As Integer = 0 To G_MEMBERSHIP_TERMINALS.Rows.Count - 1
                If GetValue(G_MEMBERSHIP_TERMINALS.Rows(i), "MT_IP") = sIP Then
                    s.MT_ID = GetValue(G_MEMBERSHIP_TERMINALS.Rows(i), "MT_ID")
                    s.MT_NAZIV = GetValue(G_MEMBERSHIP_TERMINALS.Rows(i), "MT_NAZIV")
                    s.MT_IP = GetValue(G_MEMBERSHIP_TERMINALS.Rows(i), "MT_IP")
                    s.MT_USERNAME = GetValue(G_MEMBERSHIP_TERMINALS.Rows(i), "MT_USERNAME")
                    s.MT_PASSWORD = GetValue(G_MEMBERSHIP_TERMINALS.Rows(i), "MT_PASSWORD")
                    s.MT_IS_ULAZ = GetValue(G_MEMBERSHIP_TERMINALS.Rows(i), "MT_IS_ULAZ")
                    s.MT_IS_IZLAZ = GetValue(G_MEMBERSHIP_TERMINALS.Rows(i), "MT_IS_IZLAZ")
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
        Return s
    End Function

End Class
