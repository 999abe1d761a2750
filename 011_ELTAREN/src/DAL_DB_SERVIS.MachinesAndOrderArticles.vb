' Wraps stored procedures for SO_ records (STROJEVIOPREMA) and service-order article lines (SNA_),
' plus one lookup by service-order ID. Each method uses the same sequence on the instance members
' Command and SQL: clear Command, set SQL to the procedure name, call InitializeCommand, add
' parameters through AddParameter (mostly wrapped in CheckInteger, CheckString or CheckDate), then
' run it with FillDataTable, FillDataSet, ExecuteScalar or ExecuteStoredProcedure. Because Command
' and SQL live on the instance, two calls running at once on the same object would overwrite each
' other's setup. Filter-based lookups take their values from a DRATATO.BASE_FILTER.
Imports DRATATO
Imports System.Data.SqlDbType

Partial Public Class DAL_DB_SERVIS
    Inherits DAL_Common

#Region "SERVIS_EDI_STROJEVI"

    ''' <summary>
    ''' Sends every field of a SER_STROJEVIOPREMA to the update procedure, keyed by SO_ID, and
    ''' returns the Integer that ExecuteStoredProcedure reports.
    ''' </summary>
    Public Function STROJEVIOPREMA_Update(ByVal oImput As SER_STROJEVIOPREMA) As Integer
        Try
            ' Every method here clears Command and sets SQL before InitializeCommand, and adds
            ' parameters only after it; keep that order when adding a method.
            Command = Nothing
            SQL = "STROJEVIOPREMA_Update"
            InitializeCommand()

            AddParameter("@SO_ID", SqlDbType.Int, 50, CheckInteger(oImput.SO_ID))
            AddParameter("@SO_COMPANY_ID_PROIZVEO", SqlDbType.Int, 50, CheckInteger(oImput.SO_COMPANY_ID_PROIZVEO))
            AddParameter("@SO_COMPANY_ID_DOBAVLJAC", SqlDbType.Int, 50, CheckInteger(oImput.SO_COMPANY_ID_DOBAVLJAC))
            AddParameter("@SO_NAZIV", SqlDbType.NVarChar, 50, CheckString(oImput.SO_NAZIV))
            AddParameter("@SO_SIFRA", SqlDbType.NVarChar, 50, CheckString(oImput.SO_SIFRA))
            AddParameter("@SO_SERIJSKI_BROJ", SqlDbType.NVarChar, 50, CheckString(oImput.SO_SERIJSKI_BROJ))
            AddParameter("@SO_TIP_ID", SqlDbType.Int, 50, CheckInteger(oImput.SO_TIP_ID))
            AddParameter("@SO_LOKACIJA_ID", SqlDbType.Int, 50, CheckInteger(oImput.SO_LOKACIJA_ID))
            AddParameter("@SO_DATUM_NABAVA", SqlDbType.DateTime, 10, CheckDate(oImput.SO_DATUM_NABAVA))
            AddParameter("@SO_DATUM_RAZDUZENJA", SqlDbType.DateTime, 10, CheckDate(oImput.SO_DATUM_RAZDUZENJA))
            AddParameter("@SO_DATUM_ZADUTENJA", SqlDbType.DateTime, 10, CheckDate(oImput.SO_DATUM_ZADUTENJA))
            ' SO_ACTIVE and the three price values below are passed as they are, without a Check
            ' helper, unlike the other fields.
            AddParameter("@SO_ACTIVE", SqlDbType.Bit, 50, oImput.SO_ACTIVE)
            AddParameter("@SO_OZNAKA", SqlDbType.NVarChar, 50, CheckString(oImput.SO_OZNAKA))
            AddParameter("@SO_KARAKTERISTIKE", SqlDbType.NVarChar, 50, CheckString(oImput.SO_KARAKTERISTIKE))
            ' The note gets size 1000 and the two texts at the end get 2000; the other text
            ' parameters are sized 50.
            AddParameter("@SO_NAPOMENA", SqlDbType.NVarChar, 1000, CheckString(oImput.SO_NAPOMENA))
            AddParameter("@SO_INVENTARSKI_BR", SqlDbType.NVarChar, 50, CheckString(oImput.SO_INVENTARSKI_BR))
            AddParameter("@SO_USER_ID_ASSIGNED", SqlDbType.Int, 50, CheckInteger(oImput.SO_USER_ID_ASSIGNED))
            AddParameter("@SO_URA", SqlDbType.NVarChar, 50, CheckString(oImput.SO_URA))
            AddParameter("@SO_PRICE_NABAVA", SqlDbType.Decimal, 50, oImput.SO_PRICE_NABAVA)
            AddParameter("@SO_PRICE_SAT_NABAVA", SqlDbType.Decimal, 50, oImput.SO_PRICE_SAT_NABAVA)
            AddParameter("@SO_PRICE_SAT_VPC", SqlDbType.Decimal, 50, oImput.SO_PRICE_SAT_VPC)
            AddParameter("@SO_GODINA_PROIZVODNJE", SqlDbType.Int, 50, CheckInteger(oImput.SO_GODINA_PROIZVODNJE))
            AddParameter("@SO_DATUM_NEXT_NADZOR", SqlDbType.DateTime, 10, CheckDate(oImput.SO_DATUM_NEXT_NADZOR))
            AddParameter("@SO_DATUM_NEXT_VALIDACIJA", SqlDbType.DateTime, 10, CheckDate(oImput.SO_DATUM_NEXT_VALIDACIJA))
            AddParameter("@SO_SASTAVNI_DJELOVI", SqlDbType.NVarChar, 2000, CheckString(oImput.SO_SASTAVNI_DJELOVI))
            AddParameter("@SO_PLAN_ODRZAVANJA", SqlDbType.NVarChar, 2000, CheckString(oImput.SO_PLAN_ODRZAVANJA))

            Return ExecuteStoredProcedure()
        Catch e As Exception
            ' Callers get a plain Exception carrying the original message and the original's inner
            ' exception, not the original exception, so its type and stack trace are not passed
            ' on; every method here rethrows this way.
            Throw New Exception(e.Message, e.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns the rows the GetByID procedure selects for one SO_ID; iID goes in directly, without
    ''' CheckInteger.
    ''' </summary>
    Public Function STROJEVIOPREMA_GetByID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "STROJEVIOPREMA_GetByID"
            InitializeCommand()

            AddParameter("@SO_ID", SqlDbType.Int, 15, iID)
            FillDataTable(dt)
            Return dt
        Catch e As Exception
            Throw New Exception(e.Message, e.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Runs through ExecuteScalar rather than ExecuteStoredProcedure as the update does, and
    ''' returns that value as an Integer.
    ''' </summary>
    Public Function STROJEVIOPREMA_Delete(ByVal iID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "STROJEVIOPREMA_Delete"
            InitializeCommand()

            AddParameter("@SO_ID", SqlDbType.Int, 15, iID)
            Return ExecuteScalar()
        Catch e As Exception
            Throw New Exception(e.Message, e.InnerException)
        End Try
    End Function

    Public Function STROJEVIOPREMA_GetByFilter(oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "STROJEVIOPREMA_Get_By_Filter"
            InitializeCommand()

            AddParameter("@SO_LOKACIJA_ID", SqlDbType.Int, 50, CheckInteger(oFilter.LOKACIJA_ID))
            AddParameter("@SO_TIP_ID", SqlDbType.Int, 50, CheckInteger(oFilter.TIP_ID))
            AddParameter("@SO_USER_ID_ASSIGNED", SqlDbType.Int, 50, CheckInteger(oFilter.USER_ASSIGNED_ID))
            AddParameter("@COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oFilter.CompanyID))
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))

            FillDataTable(dt)
            Return dt
        Catch e As Exception
            Throw New Exception(e.Message, e.InnerException)
        End Try
    End Function

#End Region

#Region "SERVISNINALOZIARTICAL"

    Public Function SERVISNINALOZIARTICAL_Insert(ByVal oImput As SER_NalogArticleItem) As Integer
        Try
            Command = Nothing
            SQL = "SRV_SERVISNINALOZI_ARTICALS_Insert"
            InitializeCommand()

            ' Item properties map to parameters whose names differ: NALOG_ID to @SNA_SN_ID,
            ' FAZA_ID to @SNA_OF_ID and REDNI_BROJ to @SNA_ORDER_LABEL.
            AddParameter("@SNA_SN_ID", SqlDbType.Int, 50, CheckInteger(oImput.NALOG_ID))
            AddParameter("@SNA_ART_ID", SqlDbType.Int, 50, CheckInteger(oImput.ArticleID))
            AddParameter("@SNA_ART_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.ARTIKAL_OPIS))
            ' COUNT, PRICE, DISCOUNT, both MPC values and IS_DODATNO pass through without a Check
            ' helper.
            AddParameter("@SNA_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            AddParameter("@SNA_PRICE", SqlDbType.Decimal, 50, oImput.PRICE)
            AddParameter("@SNA_TAX_ID", SqlDbType.Int, 50, CheckInteger(oImput.TAXES_ID))
            AddParameter("@SNA_DISCOUNT", SqlDbType.Decimal, 50, oImput.DISCOUNT)
            AddParameter("@SNA_OF_ID", SqlDbType.Int, 50, CheckInteger(oImput.FAZA_ID))
            AddParameter("@SNA_ORDER", SqlDbType.Int, 50, CheckInteger(oImput.ORDER))
            ' The order label and unit are sent as VarChar with size 10, not NVarChar like the
            ' description fields.
            AddParameter("@SNA_ORDER_LABEL", SqlDbType.VarChar, 10, CheckString(oImput.REDNI_BROJ))
            AddParameter("@SNA_MJERA", SqlDbType.VarChar, 10, CheckString(oImput.ARTIKAL_MJERA))
            AddParameter("@SNA_ART_OPIS2", SqlDbType.NVarChar, 500, CheckString(oImput.ARTIKAL_OPIS2))
            AddParameter("@SNA_MPC", SqlDbType.Decimal, 50, oImput.MPC)
            AddParameter("@SNA_MPC_WITH_DISCOUNT", SqlDbType.Decimal, 50, oImput.MPC_WITH_DISCOUNT)
            AddParameter("@SNA_USR_ID", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID))
            AddParameter("@SNA_IS_DODATNO", SqlDbType.Bit, 50, oImput.IS_DODATNO)

            Return ExecuteScalar()
        Catch e As Exception
            Throw New Exception(e.Message, e.InnerException)
        End Try
    End Function

    Public Sub SERVISNINALOZIARTICAL_Update(ByVal oImput As SER_NalogArticleItem)
        Try
            Command = Nothing
            SQL = "SRV_SERVISNINALOZI_ARTICALS_Update"
            InitializeCommand()

            AddParameter("@SNA_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            AddParameter("@SNA_SN_ID", SqlDbType.Int, 50, CheckInteger(oImput.NALOG_ID))
            AddParameter("@SNA_ART_ID", SqlDbType.Int, 50, CheckInteger(oImput.ArticleID))
            AddParameter("@SNA_ART_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.ARTIKAL_OPIS))
            AddParameter("@SNA_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            AddParameter("@SNA_PRICE", SqlDbType.Decimal, 50, oImput.PRICE)
            AddParameter("@SNA_TAX_ID", SqlDbType.Int, 50, CheckInteger(oImput.TAXES_ID))
            AddParameter("@SNA_DISCOUNT", SqlDbType.Decimal, 50, oImput.DISCOUNT)
            AddParameter("@SNA_OF_ID", SqlDbType.Int, 50, CheckInteger(oImput.FAZA_ID))
            AddParameter("@SNA_ORDER", SqlDbType.Int, 50, CheckInteger(oImput.ORDER))
            AddParameter("@SNA_ORDER_LABEL", SqlDbType.VarChar, 10, CheckString(oImput.REDNI_BROJ))
            AddParameter("@SNA_MJERA", SqlDbType.VarChar, 10, CheckString(oImput.ARTIKAL_MJERA))
            AddParameter("@SNA_ART_OPIS2", SqlDbType.NVarChar, 500, CheckString(oImput.ARTIKAL_OPIS2))
            AddParameter("@SNA_MPC", SqlDbType.Decimal, 50, oImput.MPC)
            AddParameter("@SNA_MPC_WITH_DISCOUNT", SqlDbType.Decimal, 50, oImput.MPC_WITH_DISCOUNT)
            AddParameter("@SNA_USR_ID", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID))
            AddParameter("@SNA_IS_DODATNO", SqlDbType.Bit, 50, oImput.IS_DODATNO)

            ExecuteStoredProcedure()
        Catch e As Exception
            Throw New Exception(e.Message, e.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the rows selected for one SNA_ID; the ID is passed without CheckInteger.
    ''' </summary>
    Public Function SERVISNINALOZIARTICAL_GetByID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "SRV_SERVISNINALOZI_ARTICALS_GetByID"
            InitializeCommand()

            AddParameter("@SNA_ID", SqlDbType.Int, 15, iID)
            FillDataTable(dt)
            Return dt
        Catch e As Exception
            Throw New Exception(e.Message, e.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Passes a line's SNA_ID and a direction flag as a bit; how the line moves is decided by the
    ''' procedure, and its ExecuteScalar value is returned as an Integer.
    ''' </summary>
    Public Function SERVISNINALOZIARTICAL_REORDER(ByVal iID As Integer, ByVal bGoUp As Boolean) As Integer
        Try
            Command = Nothing
            SQL = "SRV_SERVISNINALOZI_ARTICALS_REORDER"
            InitializeCommand()

            AddParameter("@SNA_ID", SqlDbType.Int, 15, iID)
            AddParameter("@GO_UP", SqlDbType.Bit, 15, bGoUp)
            Return ExecuteScalar()
        Catch e As Exception
            Throw New Exception(e.Message, e.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' The user ID goes in directly while the date goes through CheckDate; both are passed to the
    ''' procedure as given, with no range built here.
    ''' </summary>
    Public Function SERVISNINALOZIARTICAL_GetUsersTasks(ByVal iUserID As Integer, ByVal datDate As Date) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "SRV_SERVISNINALOZI_ARTICALS_GetUsersTasks"
            InitializeCommand()

            AddParameter("@USR_ID", SqlDbType.Int, 15, iUserID)
            AddParameter("@DATE", SqlDbType.DateTime, 50, CheckDate(datDate))

            FillDataTable(dt)
            Return dt
        Catch e As Exception
            Throw New Exception(e.Message, e.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Uses ExecuteScalar but, as a Sub, throws its value away.
    ''' </summary>
    Public Sub SERVISNINALOZIARTICAL_Delete(ByVal iID As Integer)
        Try
            Command = Nothing
            SQL = "SRV_SERVISNINALOZI_ARTICALS_Delete"
            InitializeCommand()
            AddParameter("@SNA_ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()
        Catch e As Exception
            Throw New Exception(e.Message, e.InnerException)
        End Try
    End Sub

    Public Function SERVISNINALOZIARTICAL_GetByFilter(oFilter As DRATATO.BASE_FILTER) As DataSet
        Try
            Command = Nothing
            Dim ds As New DataSet
            SQL = "SRV_SERVISNINALOZI_ARTICALS_GetByFilter"
            InitializeCommand()

            AddParameter("@USER_ID", SqlDbType.Int, 50, CheckInteger(oFilter.KorisnikID))
            AddParameter("@COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oFilter.CompanyID))
            AddParameter("@BILL_ID", SqlDbType.Int, 50, CheckInteger(oFilter.BILL_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_STOP", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))

            FillDataSet(ds, "rs")
            Return ds
        Catch e As Exception
            Throw New Exception(e.Message, e.InnerException)
        End Try
    End Function

    Public Function SERVISNINALOZIARTICAL_GetByTaskID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "SRV_SERVISNINALOZI_ARTICALS_GetByTaskID"
            InitializeCommand()

            ' This procedure takes its key as @ID rather than an SNA_ prefixed name.
            AddParameter("@ID", SqlDbType.Int, 50, iID)

            FillDataTable(dt)
            Return dt
        Catch e As Exception
            Throw New Exception(e.Message, e.InnerException)
        End Try
    End Function

    Public Function SERVISNINALOZIARTICAL_GetByUserDate(ByVal iID As Integer, ByVal datImput As Date) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "SRV_SERVISNINALOZI_ARTICALS_GetByUserDate"
            InitializeCommand()

            AddParameter("@USER_ID", SqlDbType.Int, 50, CheckInteger(iID))
            AddParameter("@DATE_IMPUT", SqlDbType.DateTime, 50, CheckDate(datImput))

            FillDataTable(dt)
            Return dt
        Catch e As Exception
            Throw New Exception(e.Message, e.InnerException)
        End Try
    End Function
    Public Function SRV_OTPREMLJENO_GetBy_FILTER(oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Dim dt As New DataTable
            ' SQL is set before Command is cleared here, the reverse of the other methods; both
            ' still come before InitializeCommand.
            SQL = "SRV_OTPREMLJENO_GetBy_FILTER"
            Command = Nothing
            InitializeCommand()
            AddParameter("@SN_ID", SqlDbType.Int, 25, CheckInteger(oFilter.SERVISNI_NALOG_ID))
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region


End Class
