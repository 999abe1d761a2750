' Wraps one MySQL connection and one command at a time, for running text queries or stored
' procedures. Callers set SQL, call InitializeCommand and add parameters, then either fill a
' DataSet or DataTable or call one of the Execute methods. The Fill methods dispose and clear
' Command and DataAdapter afterwards, so the next statement needs InitializeCommand again. The
' Execute methods keep Command, so InputOutput parameter values can still be read. Each Fill and
' Execute method except ExecuteReader closes the connection in its Finally block, and most
' failures come back as plain Exception objects carrying the original message.
Imports MySql.Data.MySqlClient

Public Class DAL_MYSQL
    Implements IDisposable

    ''' <summary>
    ''' Statement text or stored procedure name; InitializeCommand reads it only when no Command
    ''' exists yet.
    ''' </summary>
    Public SQL As String
    Public Connection As MySqlConnection
    ''' <summary>
    ''' Public so callers can reach its parameters, for instance to read InputOutput values after
    ''' ExecuteStoredProcedure.
    ''' </summary>
    Public Command As MySqlCommand
    Public DataAdapter As MySqlDataAdapter
    Private DataReader As MySqlDataReader

    Private disposedValue As Boolean = False ' This detects redundant calls

    ''' <summary>
    ''' Releases in dependency order: reader, adapter, command, then the connection, which is closed
    ''' before disposal; disposedValue turns later calls into no-ops, and with disposing False
    ''' nothing is released here.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                If Not DataReader Is Nothing Then
                    DataReader.Close()
                    DataReader = Nothing
                End If
                If Not DataAdapter Is Nothing Then
                    DataAdapter.Dispose()
                    DataAdapter = Nothing
                End If
                If Not Command Is Nothing Then
                    Command.Dispose()
                    Command = Nothing
                End If
                If Not Connection Is Nothing Then
                    Connection.Close()
                    Connection.Dispose()
                    Connection = Nothing
                End If
            End If
            Me.disposedValue = True
        End If
    End Sub

    ''' <summary>
    ''' Only creates the connection object; nothing is opened until OpenConnection runs or a Fill
    ''' call opens it.
    ''' </summary>
    Public Sub New(ConString As String)
        MyBase.New()
        Connection = New MySqlConnection(ConString)
    End Sub

    ' Do not change or override this. Use the other Dispose method
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code. Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Public Sub OpenConnection()

        Try

            ' Only a Closed connection is opened, so repeated calls reuse an open one; other
            ' states are left as they are.
            If Connection.State = ConnectionState.Closed Then

                Connection.Open()

            End If

        Catch ex As Exception

            ' Rethrows with the caught message and that exception's own InnerException, so the
            ' original exception object, its type and its stack trace are not carried along.
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Sub

    Public Sub CloseConnection()

        Try

            ' Errors from Close are swallowed, so Finally blocks calling this never raise a second
            ' exception.
            If Connection.State = ConnectionState.Open Then

                Connection.Close()

            End If

        Catch ex As Exception

            ' postavlja se dodatnim pozivom obavezno

        End Try

    End Sub

    Public Sub InitializeCommand()

        ' Only the Fill methods reset Command to Nothing, so after an Execute call a new SQL value
        ' is ignored until Command is cleared.
        If Command Is Nothing Then

            Try
                Debug.WriteLine(SQL)

                Command = New MySqlCommand(SQL, Connection)

                ' Any text whose first word, after leading whitespace, is not one of these
                ' keywords, in any case, runs as a stored procedure name.
                Dim firstWord As String = SQL.TrimStart().TrimStart(";"c).TrimStart().Split(New Char() {" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, 2)(0).ToUpperInvariant()
                If Array.IndexOf(New String() {"SELECT", "INSERT", "UPDATE", "DELETE", "WITH"}, firstWord) < 0 Then

                    Command.CommandType = CommandType.StoredProcedure
                End If

                ' 86400 seconds is 24 hours for each execution.
                Command.CommandTimeout = 86400

            Catch ex As Exception

                Throw New Exception(ex.Message, ex.InnerException)

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Lets callers describe parameters with SqlDbType; N-prefixed types map like their plain
    ''' counterparts, and any type not listed, such as Variant, becomes VarChar.
    ''' </summary>
    Private Function ToMySqlDbType(sqlType As SqlDbType) As MySqlDbType

        Select Case sqlType
            Case SqlDbType.BigInt : Return MySqlDbType.Int64
            Case SqlDbType.Int : Return MySqlDbType.Int32
            Case SqlDbType.SmallInt : Return MySqlDbType.Int16
            Case SqlDbType.TinyInt : Return MySqlDbType.UByte
            Case SqlDbType.Bit : Return MySqlDbType.Bit
            Case SqlDbType.Decimal, SqlDbType.Money, SqlDbType.SmallMoney : Return MySqlDbType.Decimal
            Case SqlDbType.Float : Return MySqlDbType.Double
            Case SqlDbType.Real : Return MySqlDbType.Float
            Case SqlDbType.DateTime, SqlDbType.SmallDateTime, SqlDbType.DateTime2, SqlDbType.DateTimeOffset : Return MySqlDbType.DateTime
            Case SqlDbType.Date : Return MySqlDbType.Date
            Case SqlDbType.Time : Return MySqlDbType.Time
            Case SqlDbType.Char, SqlDbType.NChar : Return MySqlDbType.String
            Case SqlDbType.VarChar, SqlDbType.NVarChar : Return MySqlDbType.VarChar
            Case SqlDbType.Text, SqlDbType.NText, SqlDbType.Xml : Return MySqlDbType.Text
            Case SqlDbType.Binary, SqlDbType.Timestamp : Return MySqlDbType.Binary
            Case SqlDbType.VarBinary : Return MySqlDbType.VarBinary
            Case SqlDbType.Image : Return MySqlDbType.LongBlob
            Case SqlDbType.UniqueIdentifier : Return MySqlDbType.Guid
            Case Else : Return MySqlDbType.VarChar
        End Select

    End Function

    ''' <summary>
    ''' Command must already exist through InitializeCommand; otherwise the NullReferenceException
    ''' comes back as a plain Exception.
    ''' </summary>
    Public Sub AddParameter(Name As String, Type As SqlDbType, Size As Integer, Value As Object)

        Try

            Command.Parameters.Add(Name, ToMySqlDbType(Type), Size).Value = Value

        Catch ex As Exception

            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Sub

    ''' <summary>
    ''' Takes the MySqlDbType directly, bypassing ToMySqlDbType, and sets no size.
    ''' </summary>
    Public Sub AddParameter_IMAGE(Name As String, Type As MySqlDbType, Value As Object)

        Try

            Command.Parameters.Add(Name, Type).Value = Value

        Catch ex As Exception

            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Sub

    Public Sub AddParameter_Output(Name As String, Type As SqlDbType, Size As Integer, Value As Object)

        Try

            Command.Parameters.Add(Name, ToMySqlDbType(Type), Size).Value = Value
            ' InputOutput sends Value, and after an Execute call the server's value can be read
            ' back from Command.Parameters(Name).
            Command.Parameters.Item(Name).Direction = ParameterDirection.InputOutput

        Catch ex As Exception

            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Sub

    Public Sub InitializeDataAdapter()

        Try

            DataAdapter = New MySqlDataAdapter

            ' No connection is opened here; DataAdapter.Fill opens a closed connection itself and
            ' closes it again afterward.
            DataAdapter.SelectCommand = Command

        Catch ex As Exception

            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Sub

    Public Sub FillDataSet(ByRef oDataSet As DataSet, TableName As String)

        Try

            ' Reuses a Command the caller already prepared with parameters, or builds one from
            ' SQL.
            InitializeCommand()

            InitializeDataAdapter()

            DataAdapter.Fill(oDataSet, TableName)

        Catch ex As Exception

            Throw New Exception(ex.Message, ex.InnerException)

        Finally

            ' Command and adapter are discarded whether Fill succeeds or fails, so the next
            ' statement starts with a fresh InitializeCommand.
            Command.Dispose()
            Command = Nothing

            DataAdapter.Dispose()
            DataAdapter = Nothing

            ' Acts only if the connection was left open, for example by an earlier OpenConnection.
            CloseConnection()

        End Try

    End Sub

    Public Sub FillDataTable(ByRef oDataTable As DataTable)

        Try

            InitializeCommand()

            InitializeDataAdapter()

            ' Rows are appended to the table passed in; existing rows stay unless a primary key
            ' makes Fill merge them.
            DataAdapter.Fill(oDataTable)

        Catch ex As Exception

            Throw New Exception(ex.Message, ex.InnerException)

        Finally

            Command.Dispose()
            Command = Nothing

            DataAdapter.Dispose()
            DataAdapter = Nothing

            CloseConnection()

        End Try

    End Sub

    Public Function ExecuteStoredProcedure() As Integer

        Dim Result As Integer


        Try


            OpenConnection()

            ' Returns the affected-row count for text commands as well as procedures, and keeps
            ' Command so output parameters stay readable.
            Result = Command.ExecuteNonQuery()

            Return Result

        Catch ex As Exception

            Throw New Exception(ex.Message, ex.InnerException)

        Finally

            CloseConnection()

        End Try

    End Function

    Public Function ExecuteScalar() As Integer

        Dim Result As Integer

        Try


            OpenConnection()

            ' The Object result converts implicitly to Integer: Nothing gives 0, DBNull throws
            ' InvalidCastException, and a Decimal 2.5 rounds to 2 by banker's rounding.
            Result = Command.ExecuteScalar()

            Return Result

        Catch ex As Exception

            Throw New Exception(ex.Message, ex.InnerException)

        Finally

            CloseConnection()

        End Try

    End Function

    Public Function ExecuteReader() As MySqlDataReader


        Try

            OpenConnection()

            ' The caller must close the returned reader, and doing so closes the connection; no
            ' Finally closes it here.
            Return Command.ExecuteReader(CommandBehavior.CloseConnection)

        Catch ex As Exception

            ' On failure no reader owns the connection yet, so it is closed before rethrowing.
            CloseConnection()

            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function

    Public Function Date_to_SQLDate(myDate As DateTime) As String

        Dim Result As String = ""

        Try

            ' Builds a quoted year-month-day literal without zero padding, so month 3 and day 7
            ' appear as 3 and 7; the result is inline text, not a parameter.
            Result = "'" + myDate.Year.ToString + "-" + myDate.Month.ToString + "-" + myDate.Day.ToString + "'"

        Catch ex As Exception

        End Try

        Return Result

    End Function


End Class
