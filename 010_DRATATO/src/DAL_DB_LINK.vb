''' <summary>
''' Stores and reads saved links through the BASE_LINKOVI stored procedures, using the same
''' clear-command, set SQL, initialise, bind and execute sequence on the shared DAL_Common state.
''' Insert and GetAll take the owner from the global G_Korisnik_Logged, so both need a logged-in
''' user, while update, lookup and delete work by link ID alone. Failures are rethrown as a plain
''' Exception with the caught message and inner exception.
''' </summary>
Public Class DAL_DB_LINK
    Inherits DAL_Common

    Public Sub New(ByVal ConString As String)
        MyBase.New(ConString)
    End Sub

    Public Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Creates a link owned by the logged-in user and returns the ExecuteScalar result; NAZIV and
    ''' CAN_DELETE are bound directly, while the link text and note go through CheckString.
    ''' </summary>
    Public Function LINKOVI_Insert(ByVal oLink As cls_Link) As Integer

        Try
            Command = Nothing

            SQL = "BASE_LINKOVI_Insert"
            InitializeCommand()
            AddParameter("@LNK_KOR_ID", SqlDbType.Int, 50, CheckInteger(G_Korisnik_Logged.ID))
            AddParameter("@LNK_NAZIV", SqlDbType.NVarChar, 100, oLink.NAZIV)
            AddParameter("@LNK_LINK", SqlDbType.NVarChar, 200, CheckString(oLink.LINK))
            AddParameter("@LNK_CAN_DELETE", SqlDbType.Bit, 50, oLink.CAN_DELETE)
            AddParameter("@LNK_NAPOMENA", SqlDbType.NVarChar, 500, CheckString(oLink.NAPOMENA))
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    Public Function LINKOVI_Update(ByVal oLink As cls_Link) As Integer

        Try
            Command = Nothing

            SQL = "BASE_LINKOVI_Update"
            InitializeCommand()
            AddParameter("@LNK_NAZIV", SqlDbType.NVarChar, 100, oLink.NAZIV)
            AddParameter("@LNK_LINK", SqlDbType.NVarChar, 200, CheckString(oLink.LINK))
            AddParameter("@LNK_ID", SqlDbType.Int, 50, CheckInteger(oLink.ID))
            AddParameter("@LNK_CAN_DELETE", SqlDbType.Bit, 50, oLink.CAN_DELETE)
            AddParameter("@LNK_NAPOMENA", SqlDbType.NVarChar, 500, CheckString(oLink.NAPOMENA))

            Return ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    Public Function LINKOVI_GetByID(ByVal iID As Integer) As DataTable

        Try
            Command = Nothing
            Dim DT As New DataTable

            SQL = "BASE_LINKOVI_GetByID"
            InitializeCommand()
            AddParameter("@LNK_ID", SqlDbType.Int, 15, iID)
            FillDataTable(DT)
            Return DT

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    Public Function LINKOVI_GetAll() As DataTable

        Try
            Command = Nothing
            Dim DT As New DataTable

            SQL = "BASE_LINKOVI_GetAll"
            InitializeCommand()
            AddParameter("@LNK_KOR_ID", SqlDbType.Int, 50, CheckInteger(G_Korisnik_Logged.ID))
            FillDataTable(DT)
            Return DT

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function


    ''' <summary>
    ''' Deletes the link by ID and returns the ExecuteScalar result of BASE_LINKOVI_Delete.
    ''' </summary>
    Public Function LINKOVI_Delete(ByVal iID As Integer) As Integer

        Try
            Command = Nothing

            SQL = "BASE_LINKOVI_Delete"
            InitializeCommand()
            AddParameter("@LNK_ID", SqlDbType.Int, 35, iID)

            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

End Class
