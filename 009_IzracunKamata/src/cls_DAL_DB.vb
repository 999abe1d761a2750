' Runs the interest module's stored procedures for rates (read, insert, update, delete), holidays,
' clients by code, settings and claim search. Each public method builds a new command on the
' instance's one connection through InitializeCommand, adds typed parameters, and passes control
' to one of three runners. Each runner disposes the command and closes the connection in a
' Finally, so the instance can take its next call. Calls on one instance must not overlap, because
' they share m_Command and m_Connection. Each public method rethrows a failure as a plain
' Exception.
Imports System.Data.SqlClient

''' <summary>
''' Data access of the interest module. Each instance holds one connection; each method runs one
''' stored procedure on a new command and closes the connection again.
''' </summary>
Public Class cls_DAL_DB

    ''' <summary>
    ''' Created closed in the constructor and opened only while a runner executes.
    ''' </summary>
    Private m_Connection As SqlConnection
    ''' <summary>
    ''' Set by InitializeCommand and set to Nothing by whichever runner executes it.
    ''' </summary>
    Private m_Command As SqlCommand

    Public Sub New(ByVal ConString As String)
        m_Connection = New SqlConnection(ConString)
    End Sub

#Region "KOMANDE"
    ''' <summary>
    ''' Replaces the previous command without disposing it; the runners dispose each command they
    ''' execute.
    ''' </summary>
    Private Sub InitializeCommand(ByVal sProcedure As String)
        m_Command = New SqlCommand(sProcedure, m_Connection)
        m_Command.CommandType = CommandType.StoredProcedure
    End Sub

    Private Sub AddParameter(ByVal Name As String, ByVal Type As SqlDbType, ByVal Size As Integer, ByVal Value As Object)
        ' Adds to the current command, so InitializeCommand must run first; after a runner,
        ' m_Command is Nothing and this call would throw NullReferenceException.
        m_Command.Parameters.Add(Name, Type, Size).Value = Value
    End Sub

    ''' <summary>
    ''' The adapter opens and closes the connection itself. Only the first result set is read.
    ''' </summary>
    Private Function FillDataTable() As DataTable
        Dim DT As New DataTable
        Try
            Using oAdapter As New SqlDataAdapter(m_Command)
                oAdapter.Fill(DT)
            End Using
        Finally
            ' Runs even when Fill throws, so a failed call still leaves m_Command Nothing and the
            ' next InitializeCommand starts clean.
            m_Command.Dispose()
            m_Command = Nothing
            ' Closing a connection that is already closed does nothing, so this is harmless after
            ' the adapter closes its own.
            m_Connection.Close()
        End Try
        Return DT
    End Function

    Private Function ExecuteScalar() As Object
        Try
            m_Connection.Open()
            ' The value is computed first, then Finally closes the connection, then the value is
            ' returned; ExecuteScalar gives Nothing when the procedure returns no rows.
            Return m_Command.ExecuteScalar()
        Finally
            m_Command.Dispose()
            m_Command = Nothing
            m_Connection.Close()
        End Try
    End Function

    Private Function ExecuteStoredProcedure() As Integer
        Try
            m_Connection.Open()
            ' The affected row count, or -1 when the procedure sets NOCOUNT ON; Update and Delete
            ' return this value as is.
            Return m_Command.ExecuteNonQuery()
        Finally
            m_Command.Dispose()
            m_Command = Nothing
            m_Connection.Close()
        End Try
    End Function
#End Region

#Region "KAMATNE STOPE"
    Public Function KAMATNE_STOPE_GetAll() As DataTable
        Try
            InitializeCommand("KAMATNE_STOPE_GetAll")
            Return FillDataTable()
        Catch ex As Exception
            ' Callers get a plain Exception with the same message and the original's
            ' InnerException, not the original exception, so its type (for example SqlException)
            ' and its stack trace are not passed on.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function KAMATNE_STOPE_GetByID(ByVal iID As Integer) As DataTable
        Try
            InitializeCommand("KAMATNE_STOPE_GetByID")
            AddParameter("@KAM_ID", SqlDbType.Int, 15, iID)
            Return FillDataTable()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns the new KAM_ID.
    ''' </summary>
    Public Function KAMATNE_STOPE_Insert(ByVal oStopa As cls_KamatnaStopa) As Integer
        Try
            InitializeCommand("KAMATNE_STOPE_Insert")
            AddParameter("@KAM_DATUM_OD", SqlDbType.DateTime, 20, oStopa.KAM_DATUM_OD)
            AddParameter("@KAM_DATUM_DO", SqlDbType.DateTime, 20, oStopa.KAM_DATUM_DO)
            AddParameter("@KAM_STOPA", SqlDbType.Decimal, 18, oStopa.KAM_STOPA)
            AddParameter("@KAM_IZ_PRAVNA", SqlDbType.Int, 15, oStopa.KAM_IZ_PRAVNA)
            ' CInt throws InvalidCastException when the first cell is DBNull, and gives 0 when no
            ' row comes back.
            Return CInt(ExecuteScalar())
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function KAMATNE_STOPE_Update(ByVal oStopa As cls_KamatnaStopa) As Integer
        Try
            InitializeCommand("KAMATNE_STOPE_Update")
            AddParameter("@KAM_ID", SqlDbType.Int, 15, oStopa.KAM_ID)
            AddParameter("@KAM_DATUM_OD", SqlDbType.DateTime, 20, oStopa.KAM_DATUM_OD)
            AddParameter("@KAM_DATUM_DO", SqlDbType.DateTime, 20, oStopa.KAM_DATUM_DO)
            AddParameter("@KAM_STOPA", SqlDbType.Decimal, 18, oStopa.KAM_STOPA)
            AddParameter("@KAM_IZ_PRAVNA", SqlDbType.Int, 15, oStopa.KAM_IZ_PRAVNA)
            Return ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function KAMATNE_STOPE_Delete(ByVal oStopa As cls_KamatnaStopa) As Integer
        Try
            InitializeCommand("KAMATNE_STOPE_Delete")
            AddParameter("@KAM_ID", SqlDbType.Int, 15, oStopa.KAM_ID)
            Return ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

    ''' <summary>
    ''' The time of day is ignored by the procedure.
    ''' </summary>
    Public Function IsHoliday(ByVal datDatum As Date) As Boolean
        Try
            InitializeCommand("PRAZNICI_IsHoliday")
            AddParameter("@DATUM", SqlDbType.DateTime, 20, datDatum)
            ' A count of 0, or no row at all (CInt(Nothing) is 0), gives False; a DBNull cell
            ' throws instead of returning False.
            Return CInt(ExecuteScalar()) > 0
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function STRANKA_GetBySifra(ByVal sSifra As String) As DataTable
        Try
            InitializeCommand("STRANKA_GetBySifra")
            ' SqlClient cuts a longer string value to the parameter size when sending, so only the
            ' first 50 characters are searched.
            AddParameter("@STR_SIFRA", SqlDbType.NVarChar, 50, sSifra)
            Return FillDataTable()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function Postavke_GetAll() As DataTable
        Try
            InitializeCommand("POSTAVKE_GetAll")
            Return FillDataTable()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Claims whose field chosen by iTip contains sText: 1 lead client code, 2 client code,
    ''' 3 internal case number.
    ''' </summary>
    Public Function GetTrazbine(ByVal sText As String, ByVal iTip As Integer) As DataTable
        Try
            InitializeCommand("TRAZBINE_GetBySearch")
            AddParameter("@TEKST", SqlDbType.NVarChar, 100, sText)
            ' Not range-checked here; a value outside 1 to 3 goes to the procedure unchanged.
            AddParameter("@TIP", SqlDbType.Int, 15, iTip)
            Return FillDataTable()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
