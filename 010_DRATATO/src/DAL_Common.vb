' Wraps one SqlConnection with a single current SqlCommand, data adapter and reader. A caller sets
' SQL, calls InitializeCommand, adds parameters, then runs one fill or execute method.
' InitializeCommand does nothing while a command exists, so the fill methods can call it again
' without losing parameters added earlier. The fill methods dispose and clear the command
' afterwards, so a later query needs SQL set and InitializeCommand called again, while the execute
' methods keep the command. Database errors come back as plain Exception objects carrying the
' caught message and inner exception.
Imports System.Data.SqlClient

Public Class DAL_Common
    Implements IDisposable

    ''' <summary>
    ''' Read only when InitializeCommand creates a command; changing SQL while a command exists does
    ''' not affect it.
    ''' </summary>
    Public SQL As String
    Public Connection As SqlConnection
    Public Command As SqlCommand
    Public DataAdapter As SqlDataAdapter
    Public DataReader As SqlDataReader

    'Konstruktor
    Public Sub New(ByVal ConString As String)
        Connection = New SqlConnection(ConString)
    End Sub

    'Dispozer
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Releases reader, adapter, command and connection in that order, each only if present;
        ' disposedValue turns a second call into a no-op.
        If Not Me.disposedValue Then
            If disposing Then
                If (Not DataReader Is Nothing) Then
                    DataReader.Close()
                    DataReader = Nothing
                End If
                If (Not DataAdapter Is Nothing) Then
                    DataAdapter.Dispose()
                    DataAdapter = Nothing
                End If
                If (Not Command Is Nothing) Then
                    Command.Dispose()
                    Command = Nothing
                End If
                If (Not Connection Is Nothing) Then
                    Connection.Close()
                    Connection.Dispose()
                    Connection = Nothing
                End If
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#Region "KONEKCIJA"
    Public Sub OpenConnection()

        Try
            ' State 0 is ConnectionState.Closed, so an already open connection is reused and other
            ' states are left as they are.
            If Connection.State = 0 Then
                Connection.Open()
            End If
        Catch myException As SqlException
            Throw New Exception(myException.Message, myException.InnerException)
        Catch mySystemException As InvalidOperationException
            Throw New Exception(mySystemException.Message, mySystemException.InnerException)
        End Try
    End Sub

    Public Sub CloseConnection()
        Try
            ' Only an Open connection (state 1) is closed, and errors while closing are dropped,
            ' so Finally blocks can call this without replacing the first error.
            If Connection.State = 1 Then
                Connection.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "KOMANDE"
    Public Sub InitializeCommand()

        If Command Is Nothing Then
            Try
                ' SQL must be set first; a Nothing SQL fails at TrimStart with an unwrapped
                ' exception, since only SqlException is caught here.
                Debug.WriteLine(SQL)
                Command = New SqlCommand(SQL, Connection)
                ' SQL whose first word, after leading whitespace, is SELECT, INSERT, UPDATE, DELETE
                ' or WITH in any case runs as text. Anything else is treated as a stored procedure
                ' name: "select * from T" runs as text, while "EXEC p" becomes a procedure call.
                Dim firstWord As String = SQL.TrimStart().TrimStart(";"c).TrimStart().Split(New Char() {" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, 2)(0).ToUpperInvariant()
                If Array.IndexOf(New String() {"SELECT", "INSERT", "UPDATE", "DELETE", "WITH"}, firstWord) < 0 Then
                    Command.CommandType = CommandType.StoredProcedure
                End If
            Catch myException As SqlException
                Throw New Exception(myException.Message, myException.InnerException)
            End Try
        End If
    End Sub

    Public Sub AddParameter(ByVal Name As String, ByVal Type As SqlDbType, ByVal Size As Integer, ByVal Value As Object)
        Try
            ' Needs InitializeCommand first, or Command is Nothing; Size sets the length for
            ' variable-size types.
            Command.Parameters.Add(Name, Type, Size).Value = Value
        Catch myException As SqlException
            Throw New Exception(myException.Message, myException.InnerException)
        End Try
    End Sub

    Public Sub AddParameter_IMAGE(ByVal Name As String, ByVal Type As SqlDbType, ByVal Value As Object)
        Try
            Command.Parameters.Add(Name, Type).Value = Value
        Catch myException As SqlException
            Throw New Exception(myException.Message, myException.InnerException)
        End Try
    End Sub

    Public Sub AddParameter_Output(ByVal Name As String, ByVal Type As SqlDbType, ByVal Size As Integer, ByVal Value As Object)
        Try
            Command.Parameters.Add(Name, Type, Size).Value = Value
            ' InputOutput sends Value and lets the server overwrite it; read it from
            ' Command.Parameters(Name).Value after an execute method, since the fill methods clear
            ' Command.
            Command.Parameters(Name).Direction = ParameterDirection.InputOutput
        Catch myException As SqlException
            Throw New Exception(myException.Message, myException.InnerException)
        End Try
    End Sub
#End Region

#Region "DATA ADAPTER"
    Public Sub InitializeDataAdapter()
        Try
            DataAdapter = New SqlDataAdapter
            DataAdapter.SelectCommand = Command
        Catch myException As SqlException
            Throw New Exception(myException.Message, myException.InnerException)
        End Try
    End Sub
#End Region

#Region "FILL DATASET/DATATABLE"
    Public Sub FillDataSet(ByRef oDataSet As DataSet, ByVal TableName As String)
        Try
            InitializeCommand()
            InitializeDataAdapter()
            ' The adapter opens a closed connection itself; Finally clears command and adapter and
            ' closes the connection.
            DataAdapter.Fill(oDataSet, TableName)
        Catch myException As SqlException
            Throw New Exception(myException.Message, myException.InnerException)
        Finally
            Command.Dispose()
            Command = Nothing
            DataAdapter.Dispose()
            DataAdapter = Nothing
            CloseConnection()
        End Try
    End Sub

    Public Sub FillDataTable(ByRef oDataTable As DataTable)
        Try
            InitializeCommand()
            InitializeDataAdapter()
            DataAdapter.Fill(oDataTable)
        Catch myException As SqlException
            Throw New Exception(myException.Message, myException.InnerException)
        Finally
            Command.Dispose()
            Command = Nothing
            DataAdapter.Dispose()
            DataAdapter = Nothing
            CloseConnection()
        End Try
    End Sub
#End Region

 
#Region "IZVRSAVANJE STORED PROCEDURE"

    Public Function ExecuteStoredProcedure() As Integer
        Try
            OpenConnection()
            ' Runs whatever Command holds, text or procedure, returning the affected row count;
            ' the connection closes after the value is taken.
            Return Command.ExecuteNonQuery()
        Catch myException As Exception
            Throw New Exception(myException.Message, myException.InnerException)
        Finally
            CloseConnection()
        End Try
    End Function

    Public Function ExecuteScalar() As Integer
        Try
            OpenConnection()
            ' The Object result is converted to Integer on return, so a Nothing result, from an
            ' empty result set, becomes 0.
            Return Command.ExecuteScalar()
        Catch myException As Exception
            Throw New Exception(myException.Message, myException.InnerException)
        Finally
            CloseConnection()
        End Try
    End Function
#End Region

#Region "IZVRSAVANJE QUERY-a"
    Public Function ExecuteReader() As SqlDataReader
        Try
            OpenConnection()
            ' CloseConnection ties the connection to the reader: it stays open after return and
            ' closes when the caller closes the reader or disposes this object.
            DataReader = Command.ExecuteReader(CommandBehavior.CloseConnection)
            Return DataReader
        Catch myException As Exception
            CloseConnection()
            Throw New Exception(myException.Message, myException.InnerException)
        End Try
    End Function

#End Region

#Region "SINGLE METODE"

    Public Function Date_to_SQLDate(ByVal myDate As Date) As String
        Dim SQLDate As String = ""
        Try
            ' Builds a quoted year-month-day literal without zero padding, so month 3 and day 5
            ' end the text in -3-5'.
            SQLDate = "'" & myDate.Year.ToString & "-" & myDate.Month.ToString & "-" & myDate.Day.ToString & "'"
        Catch ex As Exception

        End Try
        Return SQLDate
    End Function


#End Region


End Class
