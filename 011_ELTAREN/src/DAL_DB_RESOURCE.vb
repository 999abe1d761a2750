' Provides data access for resource types, resource locations, resources and reservation statuses,
' where each public method wraps one named database routine. Every method follows the same
' sequence on members inherited from DAL_Common: it clears Command, sets SQL to the routine name,
' calls InitializeCommand, adds parameters with AddParameter, and then either fills a new
' DataTable with FillDataTable or returns the result of ExecuteScalar or ExecuteStoredProcedure.
' Command and SQL are single instance members shared by all methods, so one instance holds one
' command at a time and each call rebuilds it from scratch. Reads return DataTables, and writes
' return the routine's single result value. Any failure is caught and rethrown as a plain
' Exception that carries the original message.
Imports DRATATO

''' <summary>
''' Adds no fields of its own, so all the state its methods touch, Command and SQL, belongs to
''' DAL_Common.
''' </summary>
Public Class DAL_DB_RESOURCE
    Inherits DAL_Common

#Region "CRUD FUNKCIJE"
    ''' <summary>
    ''' Hands the connection string unchanged to the DAL_Common constructor and keeps no copy of it
    ''' here.
    ''' </summary>
    Public Sub New(ConString As String)
        MyBase.New(ConString)
    End Sub

    ''' <summary>
    ''' Overloads hides the base Dispose by signature and only forwards to it, so a call through
    ''' this type and a call through a DAL_Common reference end in the same base cleanup.
    ''' </summary>
    Public Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub

#Region "NEW LOGIKA"

    ''' <summary>
    ''' The table is declared before the Try and returned after it, so a successful call that finds
    ''' no rows returns an empty DataTable rather than Nothing.
    ''' </summary>
    Public Function RES_RESOURCETYPES_GetAll(Optional oFilter As BASE_FILTER = Nothing) As DataTable
        Dim oTable As New DataTable

        Try
            ' Clearing Command first keeps the command from the previous call on this instance,
            ' along with its parameters, from being passed on to InitializeCommand.
            Command = Nothing
            SQL = "RES_RESOURCETYPES_GetAll"
            Call InitializeCommand()
            Call FillDataTable(oTable)

        Catch ex As Exception

            ' The rethrow wraps the failure in a plain Exception that keeps the message and the
            ' original exception as its inner exception. Callers therefore cannot catch a
            ' provider-specific exception type from this class.
            Throw New Exception(ex.Message, ex)
        End Try

        Return oTable

    End Function

    Public Function RES_RESOURCETYPES_GetByID(iID As Integer) As DataTable
        Try
            Me.Command = Nothing
            Dim oTable As New DataTable
            Me.SQL = "RES_RESOURCETYPES_GetByID"
            Call Me.InitializeCommand()
            Call Me.AddParameter("@ID", SqlDbType.Int, 15, iID)
            Call Me.FillDataTable(oTable)
            Return oTable
        Catch ex As Exception
            ' From here on, every wrap passes the caught exception's InnerException rather than
            ' the caught exception itself. When the caught exception has no inner exception, the
            ' new one has none either, and only the message is kept.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Sends the name through CheckString and the class ID as given, then returns the routine's
    ''' single result.
    ''' </summary>
    Public Function RES_RESOURCETYPES_Insert(oImput As RES_Rerource_Type) As Integer
        Try
            SQL = "RES_RESOURCETYPES_Insert"
            Me.Command = Nothing
            Call Me.InitializeCommand()

            Call Me.AddParameter("@RT_NAZIV", SqlDbType.NVarChar, 100, CheckString(oImput.NAZIV))
            Call Me.AddParameter("@RT_CLASS_ID", SqlDbType.Int, 10, oImput.CLASS_ID)

            ' Assigning to the function name sets the return value without leaving the function,
            ' so the Catch below still covers this call.
            RES_RESOURCETYPES_Insert = Me.ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    Public Function RES_RESOURCETYPES_Update(oImput As RES_Rerource_Type) As Integer

        Try
            SQL = "RES_RESOURCETYPES_Update"
            Me.Command = Nothing
            Call Me.InitializeCommand()

            Call Me.AddParameter("@ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))
            Call Me.AddParameter("@RT_NAZIV", SqlDbType.NVarChar, 100, CheckString(oImput.NAZIV))
            Call Me.AddParameter("@RT_CLASS_ID", SqlDbType.Int, 10, oImput.CLASS_ID)

            RES_RESOURCETYPES_Update = Me.ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' The value is returned from inside the Try, so a successful delete passes the routine's
    ''' result for the given key straight to the caller.
    ''' </summary>
    Public Function RES_RESOURCETYPES_Delete(iID As Integer) As Integer

        Try
            Me.Command = Nothing
            SQL = "RES_RESOURCETYPES_Delete"
            InitializeCommand()
            Call Me.AddParameter("@ID", SqlDbType.Int, 15, iID)
            Return Me.ExecuteScalar

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try


        Return -1
    End Function

    ''' <summary>
    ''' Reads every location row and adds no parameters.
    ''' </summary>
    Public Function RES_RESOURCELOCATIONS_GetALL() As DataTable
        Try
            Me.Command = Nothing
            Dim oTable As New DataTable
            Me.SQL = "RES_RESOURCELOCATIONS_GetALL"
            Call Me.InitializeCommand()
            Call Me.FillDataTable(oTable)
            Return oTable
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function RES_RESOURCELOCATIONS_GetByID(iID As Integer) As DataTable

        Try
            Me.Command = Nothing
            Dim oTable As New DataTable
            Me.SQL = "RES_RESOURCELOCATIONS_GetByID"
            Call Me.InitializeCommand()
            Call Me.AddParameter("@RL_ID", SqlDbType.Int, 15, iID)
            Call Me.FillDataTable(oTable)
            Return oTable
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function RES_RESOURCELOCATIONS_Insert(oImput As REZ_ResourceLokacije) As Integer
        Try
            SQL = "RES_RESOURCELOCATIONS_Insert"
            Me.Command = Nothing
            Call Me.InitializeCommand()

            Call Me.AddParameter("@RL_NAZIV", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV))
            ' The active flag is sent as the constant 1, so every location inserted here goes to
            ' the database as active, whatever the input object holds.
            Call Me.AddParameter("@RL_IS_ACTIVE", SqlDbType.Bit, 15, 1)
            RES_RESOURCELOCATIONS_Insert = Me.ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' The update also sends the active flag as 1, so any location saved through this path is sent
    ''' as active, even if it was stored with the flag off.
    ''' </summary>
    Public Function RES_RESOURCELOCATIONS_Update(oImput As REZ_ResourceLokacije) As Integer

        Try
            SQL = "RES_RESOURCELOCATIONS_Update"
            Me.Command = Nothing
            Call Me.InitializeCommand()
            Call Me.AddParameter("@RL_ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))
            Call Me.AddParameter("@RL_NAZIV", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV))
            Call Me.AddParameter("@RL_IS_ACTIVE", SqlDbType.Bit, 15, 1)
            RES_RESOURCELOCATIONS_Update = Me.ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Declared as a Sub, so the routine's scalar result is discarded and only an exception tells
    ''' the caller that the delete failed.
    ''' </summary>
    Public Sub RES_RESOURCELOCATIONS_Delete(iID As Integer)
        Try
            Me.Command = Nothing
            SQL = "RES_RESOURCELOCATIONS_Delete"
            InitializeCommand()
            Call Me.AddParameter("@RL_ID", SqlDbType.Int, 15, iID)
            Call Me.ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try


    End Sub
#End Region

    Public Function BASE_RESOURCES_GetByID(iID As Integer) As DataTable
        Try
            Me.Command = Nothing
            Dim oTable As New DataTable
            Me.SQL = "RES_RESOURCES_GetByID"
            Call Me.InitializeCommand()
            Call Me.AddParameter("@RES_ID", SqlDbType.Int, 15, iID)
            Call Me.FillDataTable(oTable)
            Return oTable
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function BASE_RESOURCES_GetAll() As DataTable
        Try
            Me.Command = Nothing
            Dim oTable As New DataTable
            Me.SQL = "RES_RESOURCES_GetAll"
            Call Me.InitializeCommand()
            Call Me.FillDataTable(oTable)
            Return oTable
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Of the two resource insert paths, this one also sends the location ID. It passes both the
    ''' company ID and the location ID through CheckInteger.
    ''' </summary>
    Public Function BASE_RESOURCES_Insert(oImput As RES_Resource) As Integer
        Try
            SQL = "RES_RESOURCES_Insert"
            Me.Command = Nothing
            Call Me.InitializeCommand()

            Call Me.AddParameter("@RES_NAZIV", SqlDbType.NVarChar, 100, CheckString(oImput.NAZIV))
            Call Me.AddParameter("@RES_OPIS", SqlDbType.NVarChar, 500, CheckString(oImput.Description))
            Call Me.AddParameter("@RES_ACTIVE", SqlDbType.Bit, 1, oImput.IsActive)
            Call Me.AddParameter("@RES_IS_PRIVAT", SqlDbType.Bit, 1, oImput.IsPrivate)
            ' The reservation flag is always sent as 1 and is taken from no field of the input
            ' object.
            Call Me.AddParameter("@RES_IS_RESERVATION", SqlDbType.Bit, 1, 1)
            Call Me.AddParameter("@RES_NUMERIC", SqlDbType.Decimal, 1, oImput.NUMERIC)
            Call Me.AddParameter("@RES_TIP_ID", SqlDbType.Int, 1, oImput.TIP_ID)
            Call Me.AddParameter("@RES_COMPANY_ID", SqlDbType.Int, 1, CheckInteger(oImput.COMPANY_ID))
            Call Me.AddParameter("@RES_RL_ID", SqlDbType.Int, 1, CheckInteger(oImput.LOCATION_ID))

            BASE_RESOURCES_Insert = Me.ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    Public Function BASE_RESOURCES_Update(oImput As RES_Resource) As Integer

        Try
            SQL = "RES_RESOURCES_Update"
            Me.Command = Nothing
            Call Me.InitializeCommand()

            Call Me.AddParameter("@RES_ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))
            Call Me.AddParameter("@RES_NAZIV", SqlDbType.NVarChar, 100, CheckString(oImput.NAZIV))
            Call Me.AddParameter("@RES_OPIS", SqlDbType.NVarChar, 500, CheckString(oImput.Description))
            Call Me.AddParameter("@RES_ACTIVE", SqlDbType.Bit, 1, oImput.IsActive)
            Call Me.AddParameter("@RES_IS_PRIVAT", SqlDbType.Bit, 1, oImput.IsPrivate)
            Call Me.AddParameter("@RES_IS_RESERVATION", SqlDbType.Bit, 1, 1)
            Call Me.AddParameter("@RES_NUMERIC", SqlDbType.Decimal, 16, oImput.NUMERIC)
            Call Me.AddParameter("@RES_TIP_ID", SqlDbType.Int, 1, oImput.TIP_ID)
            Call Me.AddParameter("@RES_COMPANY_ID", SqlDbType.Int, 1, CheckInteger(oImput.COMPANY_ID))
            Call Me.AddParameter("@RES_RL_ID", SqlDbType.Int, 1, CheckInteger(oImput.LOCATION_ID))
            Call Me.AddParameter("@RES_POS_X", SqlDbType.Int, 1, oImput.POS_X)
            Call Me.AddParameter("@RES_POS_Y", SqlDbType.Int, 1, oImput.POS_Y)

            BASE_RESOURCES_Update = Me.ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    Public Function BASE_RESOURCES_Delete(iID As Integer) As Integer

        Try
            Me.Command = Nothing
            SQL = "RES_RESOURCES_Delete"
            InitializeCommand()
            Call Me.AddParameter("@RES_ID", SqlDbType.Int, 15, iID)
            Return Me.ExecuteScalar

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

#End Region

#Region "NEW LOGIKA REPLICA"

    ''' <summary>
    ''' Takes the same key parameter as BASE_RESOURCES_GetByID but calls the RES_ResourceS_GetByID
    ''' routine.
    ''' </summary>
    Public Function RES_ResourceS_GetByID(iID As Integer) As DataTable
        Try
            Me.Command = Nothing
            Dim oTable As New DataTable
            Me.SQL = "RES_ResourceS_GetByID"
            Call Me.InitializeCommand()
            Call Me.AddParameter("@RES_ID", SqlDbType.Int, 15, iID)
            Call Me.FillDataTable(oTable)
            Return oTable
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' As in the other list reads, the table lives outside the Try, so a call that succeeds with no
    ''' rows returns an empty table.
    ''' </summary>
    Public Function RES_ResourceS_GetAll() As DataTable
        Dim oTable As New DataTable

        Try
            Command = Nothing
            SQL = "RES_ResourceS_GetAll"
            Call InitializeCommand()
            Call FillDataTable(oTable)

        Catch ex As Exception

            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return oTable
    End Function

    ''' <summary>
    ''' Sends the same fields as BASE_RESOURCES_Insert except the location ID. COMPANY_ID is passed
    ''' as given, without CheckInteger.
    ''' </summary>
    Public Function RES_ResourceS_Insert(oImput As RES_Resource) As Integer
        Try
            SQL = "RES_ResourceS_Insert"
            Me.Command = Nothing
            Call Me.InitializeCommand()

            Call Me.AddParameter("@RES_NAZIV", SqlDbType.NVarChar, 100, CheckString(oImput.NAZIV))
            Call Me.AddParameter("@RES_OPIS", SqlDbType.NVarChar, 500, CheckString(oImput.Description))
            Call Me.AddParameter("@RES_ACTIVE", SqlDbType.Bit, 1, oImput.IsActive)
            Call Me.AddParameter("@RES_IS_PRIVAT", SqlDbType.Bit, 1, oImput.IsPrivate)
            Call Me.AddParameter("@RES_IS_RESERVATION", SqlDbType.Bit, 1, 1)
            Call Me.AddParameter("@RES_NUMERIC", SqlDbType.Decimal, 1, oImput.NUMERIC)
            Call Me.AddParameter("@RES_TIP_ID", SqlDbType.Int, 1, oImput.TIP_ID)
            ' Here the company ID goes straight to AddParameter, whereas the BASE_ path normalises
            ' it with CheckInteger first.
            Call Me.AddParameter("@RES_COMPANY_ID", SqlDbType.Int, 1, oImput.COMPANY_ID)


            RES_ResourceS_Insert = Me.ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Unlike BASE_RESOURCES_Update, this update sends neither the location ID nor the two position
    ''' values.
    ''' </summary>
    Public Function RES_ResourceS_Update(oImput As RES_Resource) As Integer

        Try
            SQL = "RES_ResourceS_Update"
            Me.Command = Nothing
            Call Me.InitializeCommand()

            Call Me.AddParameter("@RES_ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))
            Call Me.AddParameter("@RES_NAZIV", SqlDbType.NVarChar, 100, CheckString(oImput.NAZIV))
            Call Me.AddParameter("@RES_OPIS", SqlDbType.NVarChar, 500, CheckString(oImput.Description))
            Call Me.AddParameter("@RES_ACTIVE", SqlDbType.Bit, 1, oImput.IsActive)
            Call Me.AddParameter("@RES_IS_PRIVAT", SqlDbType.Bit, 1, oImput.IsPrivate)
            Call Me.AddParameter("@RES_IS_RESERVATION", SqlDbType.Bit, 1, 1)
            Call Me.AddParameter("@RES_NUMERIC", SqlDbType.Decimal, 16, oImput.NUMERIC)
            Call Me.AddParameter("@RES_TIP_ID", SqlDbType.Int, 1, oImput.TIP_ID)
            Call Me.AddParameter("@RES_COMPANY_ID", SqlDbType.Int, 1, oImput.COMPANY_ID)


            RES_ResourceS_Update = Me.ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    Public Function RES_Resource_Delete(iID As Integer) As Integer

        Try
            Me.Command = Nothing
            SQL = "RES_ResourceS_Delete"
            InitializeCommand()
            Call Me.AddParameter("@RES_ID", SqlDbType.Int, 15, iID)
            Return Me.ExecuteScalar

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try


        Return -1
    End Function

    Public Function RES_ResourceS_DeleteAllLocationData(iID As Integer) As Integer

        Try
            Me.Command = Nothing
            SQL = "RES_RESOURCES_DeleteAllLocationData"
            InitializeCommand()
            Return Me.ExecuteScalar

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return -1
    End Function

    ''' <summary>
    ''' Sends only the key and the two position values, so it changes a resource's position without
    ''' resending its other fields. The declared return type is Object, so callers get whatever
    ''' ExecuteScalar yields.
    ''' </summary>
    Public Function RES_RESOURCES_Update_RESOURCE_LOCATON(iID As Integer, iPOS_X As Integer, iPOS_y As Integer) As Object

        Try
            Me.Command = Nothing
            SQL = "RES_RESOURCES_Update_RESOURCE_LOCATONS"
            InitializeCommand()
            Call Me.AddParameter("@RES_ID", SqlDbType.Int, 15, iID)
            Call Me.AddParameter("@RES_POS_X", SqlDbType.Int, 15, iPOS_X)
            Call Me.AddParameter("@RES_POS_Y", SqlDbType.Int, 15, iPOS_y)
            Return Me.ExecuteScalar

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Passes the ID and the date as the routine's two inputs and returns the single value it
    ''' produces as the method's Integer.
    ''' </summary>
    Public Function RES_GetLastKM_BY_VoziloID(iID As Integer, inDate As DateTime) As Integer
        Try
            Me.Command = Nothing
            SQL = "RES_GetLastKM_BY_VoziloID"
            InitializeCommand()
            Call Me.AddParameter("@VOZILO_ID", SqlDbType.Int, 35, iID)
            Call Me.AddParameter("@DATE_PN", SqlDbType.DateTime, 35, inDate)
            Return Me.ExecuteScalar

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Reads every reservation status row with no parameters, and the table is returned after the
    ''' Try.
    ''' </summary>
    Public Function RESOURCES_REZERVACIJE_STATUSI_GetAll() As DataTable
        Dim oTable As New DataTable

        Try
            SQL = "REZ_RESOURCES_REZERVACIJE_STATUSI_GetAll"
            Me.Command = Nothing
            Call Me.InitializeCommand()
            Call Me.FillDataTable(oTable)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return oTable
    End Function

    ''' <summary>
    ''' The name is sent as given, without CheckString, while the colour passes through CheckInteger
    ''' before it is sent as an Int.
    ''' </summary>
    Public Function RESOURCES_REZERVACIJE_STATUSI_Insert(oVrsta As RES_ResoutceRezervacijaStatus) As Integer

        Try
            Command = Nothing
            SQL = "REZ_RESOURCES_REZERVACIJE_STATUSI_Insert"
            InitializeCommand()
            Call AddParameter("@RRS_NAME", SqlDbType.NVarChar, 50, oVrsta.NAZIV)
            Call AddParameter("@RRS_HEADER_COLOR", SqlDbType.Int, 50, CheckInteger(oVrsta.HEADER_COLOR))

            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function
    ''' <summary>
    ''' This is the only method that ends with ExecuteStoredProcedure rather than ExecuteScalar, so
    ''' its Integer result comes from that helper.
    ''' </summary>
    Public Function RESOURCES_REZERVACIJE_STATUSI_Update(oVrsta As RES_ResoutceRezervacijaStatus) As Integer
        Try
            Command = Nothing
            SQL = "REZ_RESOURCES_REZERVACIJE_STATUSI_Update"
            InitializeCommand()
            Call AddParameter("@RRS_NAME", SqlDbType.NVarChar, 50, oVrsta.NAZIV)
            Call AddParameter("@RRS_ID", SqlDbType.Int, 50, CheckInteger(oVrsta.ID))
            Call AddParameter("@RRS_HEADER_COLOR", SqlDbType.Int, 50, CheckInteger(oVrsta.HEADER_COLOR))

            Return Me.ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function RESOURCES_REZERVACIJE_STATUSI_GetByID(iID As Integer) As DataTable
        Try
            Me.Command = Nothing
            Dim oTable As New DataTable
            Me.SQL = "REZ_RESOURCES_REZERVACIJE_STATUSI_GetByID"
            Call Me.InitializeCommand()
            Call Me.AddParameter("@RRS_ID", SqlDbType.Int, 15, iID)
            Call Me.FillDataTable(oTable)
            Return oTable
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function RESOURCES_REZERVACIJE_STATUSI_Delete(iID As Integer) As Integer
        Try
            Me.Command = Nothing
            SQL = "REZ_RESOURCES_REZERVACIJE_STATUSI_Delete"
            Call Me.InitializeCommand()
            Call Me.AddParameter("@RRS_ID", SqlDbType.Int, 15, iID)
            Return Me.ExecuteScalar

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


#End Region

End Class
