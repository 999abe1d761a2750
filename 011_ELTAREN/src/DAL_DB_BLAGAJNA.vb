' Reads and writes BLAGAJNE records and runs two filtered queries, each through a stored
' procedure, using the command, parameter and fill helpers inherited from DRATATO.DAL_Common.
' Every method goes through the same steps: clear Command, set SQL to the procedure name, call
' InitializeCommand, add parameters, then fill a DataTable or DataSet or return the result of
' ExecuteScalar. Command and SQL are inherited members that each call sets up again, so one
' instance runs one procedure at a time. Any exception is rethrown as a new Exception built from
' the caught message and inner exception.
Imports System.Data.SqlClient
Imports DRATATO.mod_Global
Public Class DAL_DB_BLAGAJNA
    Inherits DRATATO.DAL_Common
    ''' <summary>
    ''' Only forwards the connection string to DAL_Common, which owns the connection handling.
    ''' </summary>
    Public Sub New(ByVal ConString As String)
        MyBase.New(ConString)
    End Sub
    ''' <summary>
    ''' Overloads hides the base Dispose by signature, and this version only calls it.
    ''' </summary>
    Public Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub
    Public Function BLAGAJNE_GetAll() As DataTable
        Dim returnTable As DataTable
        Try
            ' Clearing Command first means InitializeCommand starts with no command left over from
            ' the previous call on this instance.
            Command = Nothing
            returnTable = New DataTable
            ' In every method here, SQL is assigned before InitializeCommand runs.
            SQL = "BLG_BLAGAJNE_GetAll"
            InitializeCommand()
            FillDataTable(returnTable)
        Catch ex As System.Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return returnTable
    End Function
    Public Function BLAGAJNE_GetByID(ByVal iID As Integer) As DataTable
        Dim returnTable As DataTable
        Try
            Command = Nothing
            returnTable = New DataTable
            SQL = "BLG_BLAGAJNE_GetByID"
            InitializeCommand()
            ' The caller's ID is bound as given, with no CheckInteger, unlike the ID in
            ' BLAGAJNE_Update.
            AddParameter("@BLG_ID", SqlDbType.Int, 15, iID)
            FillDataTable(returnTable)
        Catch ex As System.Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return returnTable
    End Function
    Public Function BLAGAJNE_Insert(ByVal oImput As BLG_Blagajna) As Integer
        Try
            SQL = "BLG_BLAGAJNE_Insert"
            Command = Nothing
            InitializeCommand()
            ' NAZIV goes through CheckString from mod_Global before it is bound as a 70-length
            ' NVarChar.
            AddParameter("@BLG_NAME", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV))
            ' BLG_Blagajna.Insert stores this value as the object's ID, so the procedure's scalar
            ' result has to be the new row's ID.
            Return ExecuteScalar()
        Catch ex As System.Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Sends both the ID and the new NAZIV and returns whatever the procedure gives back as its
    ''' scalar result.
    ''' </summary>
    Public Function BLAGAJNE_Update(ByVal oImput As BLG_Blagajna) As Integer
        Try
            SQL = "BLG_BLAGAJNE_Update"
            Command = Nothing
            InitializeCommand()
            ' The ID passes through CheckInteger before binding, while BLAGAJNE_Delete and
            ' BLAGAJNE_GetByID bind their raw Integer argument.
            AddParameter("@BLG_ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))
            AddParameter("@BLG_NAME", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV))
            Return ExecuteScalar()
        Catch ex As System.Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Needs only the ID, and returns the procedure's scalar result as an Integer.
    ''' </summary>
    Public Function BLAGAJNE_Delete(ByVal iID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "BLG_BLAGAJNE_Delete"
            InitializeCommand()
            AddParameter("@BLG_ID", SqlDbType.Int, 15, iID)
            Return ExecuteScalar()
        Catch ex As System.Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Turns one BASE_FILTER into five procedure parameters and returns a DataSet instead of a
    ''' DataTable.
    ''' </summary>
    Public Function BLG_BLAGAJNICKI_IZVJESTAJ_Get_By_Filter(ByVal oFilter As DRATATO.BASE_FILTER) As DataSet
        Dim returnSet As DataSet
        Try
            returnSet = New DataSet
            SQL = "BLG_BLAGAJNICKI_IZVJESTAJ_Get_By_Filter"
            Command = Nothing
            InitializeCommand()
            ' BLAGAJNA_ID and KorisnikID pass through CheckInteger but are sent as BigInt.
            AddParameter("@BLAGAJNA_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.BLAGAJNA_ID))
            ' Both ends of the date range go through CheckDate before they are bound as DateTime.
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@USR_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.KorisnikID))
            ' When IS_UPLATA is False, @UPLATA is 0 and UPLATA_INDEX is ignored. When it is True,
            ' UPLATA_INDEX is sent without CheckInteger.
            If oFilter.IS_UPLATA Then
                AddParameter("@UPLATA", SqlDbType.Int, 25, oFilter.UPLATA_INDEX)
            Else
                AddParameter("@UPLATA", SqlDbType.Int, 25, mod_Global.CheckInteger(0))
            End If
            ' The procedure's result tables are filled under the name "BLG".
            FillDataSet(returnSet, "BLG")
        Catch ex As System.Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
        Return returnSet
    End Function

    ''' <summary>
    ''' Takes the same four filter parameters as the report query, but reads the result into one
    ''' DataTable.
    ''' </summary>
    Public Function BLG_UPLATE_ISPLATE_Get_By_Filter(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Dim returnSet As DataTable
        Try
            returnSet = New DataTable
            SQL = "BLG_UPLATE_ISPLATE_Get_By_Filter"
            Command = Nothing
            InitializeCommand()
            AddParameter("@BLAGAJNA_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.BLAGAJNA_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@USR_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.KorisnikID))
            ' Unlike the report, @UPLATA is a bit here and carries IS_UPLATA itself, not
            ' UPLATA_INDEX.
            AddParameter("@UPLATA", SqlDbType.Bit, 25, oFilter.IS_UPLATA)
            FillDataTable(returnSet)
        Catch ex As System.Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
        Return returnSet
    End Function
End Class
