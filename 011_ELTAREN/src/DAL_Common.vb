' Wraps one SqlConnection and the command, adapter and reader built on it: callers set SQL, call
' InitializeCommand, add parameters, then fill a DataSet or DataTable or execute the command. The
' fill methods dispose and clear Command and DataAdapter when they finish, while the execute
' methods leave Command and the open connection in place for the caller. Provider errors are
' rethrown as a plain Exception with the original message and the original's inner exception.
Imports System.Data.SqlClient
Public Class DAL_Common
    Implements IDisposable

    Public SQL As String
    Public Connection As SqlConnection
    Public Command As SqlCommand
    Public DataAdapter As SqlDataAdapter
    Public DataReader As SqlDataReader

    ''' <summary>
    ''' Set at the end of every Dispose(Boolean) call, so a second Dispose does no cleanup.
    ''' </summary>
    Private disposedValue As Boolean = False        ' To detect redundant calls

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' Cleanup runs reader, adapter, command, then connection, so no open reader still
                ' holds the connection when it is closed and disposed.
                If Not (Me.DataReader Is Nothing) Then
                    Me.DataReader.Close()
                    Me.DataReader = Nothing
                End If
                If Not (Me.DataAdapter Is Nothing) Then
                    Me.DataAdapter.Dispose()
                    Me.DataAdapter = Nothing
                End If
                If Not (Me.Command Is Nothing) Then
                    Me.Command.Dispose()
                    Me.Command = Nothing
                End If
                If Not (Me.Connection Is Nothing) Then
                    Me.Connection.Close()
                    Me.Connection.Dispose()
                    Me.Connection = Nothing
                End If
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub New(ByVal ConString As String)
        Connection = New SqlConnection(ConString)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Public Sub OpenConnection()
        Try
            ' Only a Closed connection is opened, so calling this before each execute reuses a
            ' connection that is already open.
            If Connection.State = ConnectionState.Closed Then
                Connection.Open()
            End If
        Catch ex As SqlException
            Throw New Exception(ex.Message, ex.InnerException)
        Catch ex As InvalidOperationException
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub CloseConnection()
        Connection.Close()
    End Sub

    Public Sub InitializeCommand()
        ' A command is built only when none exists, so new SQL takes effect only after Command is
        ' Nothing again; the fill methods reset it in their Finally, the execute methods do not.
        If Command Is Nothing Then
            Try
                Diagnostics.Debug.WriteLine(SQL)
                Command = New SqlCommand(SQL, Connection)
                ' Any text whose first word, after leading whitespace, is not one of these
                ' keywords runs as a stored procedure name.
                Dim firstWord As String = SQL.TrimStart().TrimStart(";"c).TrimStart().Split(New Char() {" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, 2)(0).ToUpperInvariant()
                If Array.IndexOf(New String() {"SELECT", "INSERT", "UPDATE", "DELETE", "WITH"}, firstWord) < 0 Then
                    Command.CommandType = CommandType.StoredProcedure
                End If
            Catch ex As SqlException
                Throw New Exception(ex.Message, ex.InnerException)
            End Try
        End If
    End Sub

    Public Sub AddParameter(ByVal Name As String, ByVal Type As SqlDbType, ByVal Size As Integer, ByVal Value As Object)
        Try
            ' InitializeCommand must have run first, because this adds to the existing Command's
            ' parameter collection.
            Command.Parameters.Add(Name, Type, Size).Value = Value
        Catch ex As SqlException
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    Public Sub AddParameter_IMAGE(ByVal Name As String, ByVal Type As SqlDbType, ByVal Value As Object)
        Try
            Command.Parameters.Add(Name, Type).Value = Value
        Catch ex As SqlException
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub AddParameter_Output(ByVal Name As String, ByVal Type As SqlDbType, ByVal Size As Integer, ByVal Value As Object)
        Try
            Command.Parameters.Add(Name, Type, Size).Value = Value
            ' InputOutput sends Value in, and after execution the server's value is read back
            ' through Command.Parameters(Name).Value.
            Command.Parameters(Name).Direction = ParameterDirection.InputOutput
        Catch ex As SqlException
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub InitializeDataAdapter()
        Try
            DataAdapter = New SqlDataAdapter
            DataAdapter.SelectCommand = Command
        Catch ex As SqlException
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub FillDataSet(ByRef oDataSet As DataSet, ByVal TableName As String)
        Try
            InitializeCommand()
            InitializeDataAdapter()
            ' The adapter opens a closed connection for the fill and returns it to its earlier
            ' state, so OpenConnection is not needed here.
            DataAdapter.Fill(oDataSet, TableName)
        Catch ex As SqlException
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            Command.Dispose()
            Command = Nothing
            DataAdapter.Dispose()
            DataAdapter = Nothing
        End Try
    End Sub

    Public Sub FillDataTable(ByRef oDataTable As DataTable)
        Try
            InitializeCommand()
            InitializeDataAdapter()
            DataAdapter.Fill(oDataTable)
        Catch ex As SqlException
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            Command.Dispose()
            Command = Nothing
            DataAdapter.Dispose()
            DataAdapter = Nothing
        End Try
    End Sub

    Public Function ExecuteStoredProcedure() As Integer
        Try
            OpenConnection()
            Return Command.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
        End Try
    End Function

    Public Function ExecuteScalar() As Integer
        Try
            OpenConnection()
            ' A Nothing result converts to 0, while a DBNull or non-numeric result fails the cast
            ' and is rethrown.
            Return CType(Command.ExecuteScalar(), Integer)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
        End Try
    End Function

    Public Function ExecuteReader() As SqlDataReader
        Try
            OpenConnection()
            ' The reader is not stored in DataReader, so Dispose closes it only if the caller
            ' assigns it there.
            Return Command.ExecuteReader()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
        End Try
    End Function

    Function Date_to_SQLDate(myDate As DateTime) As String

        Dim d As String = ""

        Try
            ' Builds a quoted year-month-day literal with no zero padding, so month 3 appears as
            ' -3- rather than -03-.
            d = "'" & myDate.Year.ToString & "-" & myDate.Month.ToString & "-" & myDate.Day.ToString & "'"
        Catch ex As Exception
        End Try

        Return d

    End Function
End Class
