' Handles database access for material records. Each public method names a database command
' through the inherited SQL property, builds it with InitializeCommand, binds parameters with
' AddParameter, and then either fills a new DataTable or runs ExecuteScalar. Every method resets
' Command to Nothing and assigns SQL before calling InitializeCommand, and adds parameters only
' after that call, so new methods should keep this order. Insert and Update send the same nine
' field parameters, and Update adds the ID first. Errors are rethrown as a plain Exception that
' carries the original message and inner exception.
Imports DRATATO

Public Class DAL_DB_MATERIAL
    Inherits DAL_Common

    ''' <summary>
    ''' The connection string is passed unchanged to the base constructor, and this class keeps no
    ''' state of its own.
    ''' </summary>
    Sub New(ByVal ConString As String)
        MyBase.New(ConString)
    End Sub

    ''' <summary>
    ''' Overloads hides the base Dispose by signature and only forwards to it, so all disposal
    ''' behaviour is defined in DAL_Common.
    ''' </summary>
    Public Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub

    Public Function MAT_MATERIAL_GetByID(ByVal iID As Integer) As DataTable
        Dim oTable As DataTable
        Try
            Command = Nothing
            ' Each call fills a new table, so callers never share rows with an earlier result.
            oTable = New DataTable

            SQL = "MAT_MATERIAL_GetByID"
            InitializeCommand()
            AddParameter("@MAT_ID", SqlDbType.Int, 15, iID)
            FillDataTable(oTable)
            MAT_MATERIAL_GetByID = oTable

        Catch ex As Exception
            ' Callers get the message and inner exception but not the original exception type or
            ' stack trace, so they can only catch a general Exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MAT_MATERIAL_GetAll() As DataTable
        Dim oTable As DataTable
        Try
            Command = Nothing
            oTable = New DataTable


            SQL = "MAT_MATERIAL_GetAll"
            InitializeCommand()
            ' No parameters are bound here, unlike the other methods.
            FillDataTable(oTable)
            MAT_MATERIAL_GetAll = oTable

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MAT_MATERIAL_Insert(ByVal oImput As MAT_Material) As Integer
        Try
            SQL = "MAT_MATERIAL_Insert"
            Command = Nothing
            InitializeCommand()
            ' The text fields and the two ID fields pass through mod_Global checks before binding,
            ' while PRICE, ALARM_AMOUNT and ACTIVE are passed as they are.
            AddParameter("@MAT_NAME", SqlDbType.NVarChar, 100, mod_Global.CheckString(oImput.NAZIV))
            AddParameter("@MAT_SIFRA", SqlDbType.VarChar, 50, mod_Global.CheckString(oImput.SIFRA))
            AddParameter("@MAT_OPIS", SqlDbType.NVarChar, 150, mod_Global.CheckString(oImput.OPIS))
            AddParameter("@MAT_MJERA", SqlDbType.VarChar, 10, mod_Global.CheckString(oImput.MJERA))
            AddParameter("@MAT_PRICE", SqlDbType.Decimal, 50, oImput.PRICE)
            AddParameter("@MAT_ALARM_AMOUNT", SqlDbType.Decimal, 50, oImput.ALARM_AMOUNT)
            AddParameter("@MAT_NORM_ID", SqlDbType.Int, 1, mod_Global.CheckInteger(oImput.Normativ_ID))
            AddParameter("@MAT_ACTIVE", SqlDbType.Bit, 1, oImput.ACTIVE)
            AddParameter("@MAT_SKL_ID", SqlDbType.Int, 1, mod_Global.CheckInteger(oImput.SKLADISTE_ID))


            ' The value from ExecuteScalar is converted implicitly to Integer, and its meaning
            ' comes from the database command rather than from this code.
            MAT_MATERIAL_Insert = ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MAT_MATERIAL_Update(ByVal oImput As MAT_Material) As Integer
        Try
            SQL = "MAT_MATERIAL_Update"
            Command = Nothing
            InitializeCommand()
            ' After ID come the same nine parameters as in Insert, in the same order, so a field
            ' change in one method usually belongs in both.
            AddParameter("@MAT_ID", SqlDbType.Int, 8, mod_Global.CheckInteger(oImput.ID))
            AddParameter("@MAT_NAME", SqlDbType.NVarChar, 100, mod_Global.CheckString(oImput.NAZIV))
            AddParameter("@MAT_SIFRA", SqlDbType.VarChar, 50, mod_Global.CheckString(oImput.SIFRA))
            AddParameter("@MAT_OPIS", SqlDbType.NVarChar, 150, mod_Global.CheckString(oImput.OPIS))
            AddParameter("@MAT_MJERA", SqlDbType.VarChar, 10, mod_Global.CheckString(oImput.MJERA))
            AddParameter("@MAT_PRICE", SqlDbType.Decimal, 50, oImput.PRICE)
            AddParameter("@MAT_ALARM_AMOUNT", SqlDbType.Decimal, 50, oImput.ALARM_AMOUNT)
            AddParameter("@MAT_NORM_ID", SqlDbType.Int, 1, mod_Global.CheckInteger(oImput.Normativ_ID))
            AddParameter("@MAT_ACTIVE", SqlDbType.Bit, 1, oImput.ACTIVE)
            AddParameter("@MAT_SKL_ID", SqlDbType.Int, 1, mod_Global.CheckInteger(oImput.SKLADISTE_ID))


            MAT_MATERIAL_Update = ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Sub MAT_MATERIAL_Delete(ByVal iID As Integer)
        Try
            Command = Nothing

            SQL = "MAT_MATERIAL_Delete"
            InitializeCommand()
            AddParameter("@MAT_ID", SqlDbType.Int, 15, iID)
            ' The scalar result is discarded, so a failure shows up only as an exception.
            ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Function MAT_MATERIAL_GetBySifra(ByVal oImput As MAT_Material) As Integer
        Try
            SQL = "MAT_MATERIAL_GetBySifra"
            Command = Nothing
            InitializeCommand()
            ' Only NAZIV, SIFRA, MJERA and PRICE are sent, and this lookup ignores the other
            ' fields of oImput.
            AddParameter("@MAT_NAME", SqlDbType.NVarChar, 100, mod_Global.CheckString(oImput.NAZIV))
            AddParameter("@MAT_SIFRA", SqlDbType.VarChar, 50, mod_Global.CheckString(oImput.SIFRA))
            AddParameter("@MAT_MJERA", SqlDbType.VarChar, 10, mod_Global.CheckString(oImput.MJERA))
            AddParameter("@MAT_PRICE", SqlDbType.Decimal, 50, oImput.PRICE)


            MAT_MATERIAL_GetBySifra = ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
