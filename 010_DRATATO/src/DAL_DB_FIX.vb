' Runs database repair and maintenance calls on SQL Server through command helpers inherited from
' DAL_Common. Every method follows one sequence: clear Command, put a procedure name or query text
' in SQL, call InitializeCommand, add any parameters, then run the command with
' ExecuteStoredProcedure, ExecuteScalar or FillDataTable. Command and SQL are inherited state that
' each call overwrites, so one instance should run one call at a time. A failure is thrown again
' as a new Exception holding the original message and the original exception's InnerException.
Option Explicit On

Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlDbType

Public Class DAL_DB_FIX

    Inherits DAL_Common

    Public Sub New(ByVal ConString As String)
        MyBase.New(ConString)
    End Sub

    ''' <summary>
    ''' Shadows, not Overrides: a call made through a DAL_Common-typed reference runs the base
    ''' Dispose directly, and this method only forwards to that same base Dispose.
    ''' </summary>
    Public Shadows Sub Dispose()
        MyBase.Dispose()
    End Sub

    Public Function XXX_CREATE_DB(ByVal sNaziv As String) As Integer

        Dim Result As Integer

        Try

            ' Drops the command left by an earlier call on this instance before InitializeCommand
            ' builds the one for the new SQL.
            Command = Nothing
            SQL = "XXX_Create_DB"
            InitializeCommand()

            AddParameter("@NAZIV", SqlDbType.NVarChar, 50, sNaziv)

            '===== Execute command
            Result = ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return Result

    End Function

    Public Function XXX_Get_All_DB() As DataTable

        Dim dTable As DataTable

        Try

            dTable = New DataTable
            Command = Nothing
            ' Query text rather than a procedure name; the sys.sysdatabases view gives one name
            ' column with a row per database the login can see.
            SQL = "SELECT name FROM sys.sysdatabases"
            InitializeCommand()
            FillDataTable(dTable)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return dTable

    End Function

    Public Function XXX_Get_BILL_SPORNI() As DataTable

        Dim dTable As DataTable

        Try

            dTable = New DataTable
            Command = Nothing
            SQL = "XXX_Get_BILL_SPORNI"
            InitializeCommand()
            FillDataTable(dTable)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return dTable

    End Function

    Public Function FIX_RACUN(ByVal iID As Integer, ByVal iTIP As Integer) As DataTable

        Dim dTable As DataTable

        Try

            Command = Nothing
            dTable = New DataTable
            SQL = "XXX_FIX_RACUN"
            InitializeCommand()

            AddParameter("@BL_ID", SqlDbType.Int, 15, iID)
            AddParameter("@TIP", SqlDbType.Int, 15, iTIP)
            FillDataTable(dTable)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return dTable

    End Function

    Public Function DB_REINDEX() As Integer

        Dim iResult As Integer

        Try

            Command = Nothing
            SQL = "FIX_DB_REINDEX"
            InitializeCommand()
            ' Must follow InitializeCommand, since Command was set to Nothing two lines up. The
            ' 600 seconds replaces the SqlCommand default of 30 for this procedure only.
            Command.CommandTimeout = 600
            iResult = ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return iResult

    End Function

    Public Function FIX_SKLAD_DOK_DATA() As DataTable

        Dim dTable As DataTable

        Try

            Command = Nothing
            dTable = New DataTable
            SQL = "FIX_SKLAD_DOK_DATA"
            InitializeCommand()
            FillDataTable(dTable)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return dTable
    End Function

    Public Function FIX_UPDATE_ARTIKAL_SIFRA(ByVal sArtikalName As String, ByVal sSifra As String) As Integer

        Dim iResult As Integer

        Try


            Command = Nothing
            SQL = "FIX_UPDATE_ARTIKAL_SIFRA"
            InitializeCommand()
            AddParameter("@ART_NAZIV", SqlDbType.NVarChar, 100, mod_Global.CheckString(sArtikalName))
            AddParameter("@ART_SIFRA", SqlDbType.NVarChar, 50, mod_Global.CheckString(sSifra))
            ' Both strings pass through mod_Global.CheckString before binding, and the scalar
            ' result is returned as an Integer.
            iResult = ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return iResult
    End Function


End Class
