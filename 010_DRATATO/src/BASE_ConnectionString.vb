' Parses a semicolon-separated connection string into four properties: server, Baza, user and
' password. Both constructors split the string on semicolons and read the first four segments by
' position, keeping the trimmed text after each segment's first equals sign. One constructor takes
' the string as an argument, and the other reads it from the ConnString application setting. Any
' failure while parsing is shown to the user in a message box and then thrown again with the same
' message.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

Public Class BASE_ConnectionString

    Private m_Server As String
    Private m_Baza As String
    Private m_User As String
    Private m_Password As String

    Public Property Server As String
        Get
            Return m_Server
        End Get
        Set(value As String)
            m_Server = value
        End Set
    End Property

    Public Property Baza As String
        Get
            Return m_Baza
        End Get
        Set(value As String)
            m_Baza = value
        End Set
    End Property

    Public Property User As String
        Get
            Return m_User
        End Get
        Set(value As String)
            m_User = value
        End Set
    End Property

    Public Property Password As String
        Get
            Return m_Password
        End Get
        Set(value As String)
            m_Password = value
        End Set
    End Property

    Sub New(ByVal sConnStr As String)
        Try

            ' Keys are ignored and only position counts, so "Server=db1; Database=shop; Uid=u;
            ' Pwd=p" gives Server "db1", Baza "shop", User "u" and Password "p".
            Dim Niz() As String = sConnStr.Split(";"c)
            If Niz.Count > 0 Then
                ' A segment without "=" gives IndexOf -1, so Substring(0) keeps the whole trimmed
                ' segment. A string with fewer than four segments throws on the index.
                m_Server = (Niz(0).Substring((Niz(0).IndexOf("=") + 1))).Trim
                Baza = (Niz(1).Substring((Niz(1).IndexOf("=") + 1))).Trim
                User = (Niz(2).Substring((Niz(2).IndexOf("=") + 1))).Trim
                Password = (Niz(3).Substring((Niz(3).IndexOf("=") + 1))).Trim
            Else
                Throw New Exception("Ne postoji!", New Exception)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The new exception carries the caught exception's inner exception, not the caught
            ' exception itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Sub New()
        Try

            ' Applies the same positional parsing as the other constructor to the stored setting.
            Dim Niz() As String = My.Settings.ConnString.Split(";"c)
            If Niz.Count > 0 Then
                Server = (Niz(0).Substring((Niz(0).IndexOf("=") + 1))).Trim
                Baza = (Niz(1).Substring((Niz(1).IndexOf("=") + 1))).Trim
                User = (Niz(2).Substring((Niz(2).IndexOf("=") + 1))).Trim
                Password = (Niz(3).Substring((Niz(3).IndexOf("=") + 1))).Trim
            Else
                Throw New Exception("Ne postoji!", New Exception)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Sub

End Class
