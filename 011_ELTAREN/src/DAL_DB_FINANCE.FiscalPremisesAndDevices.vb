' Reads and writes fiscal business premises and their payment devices through stored procedures.
' Every method clears Command, names the procedure in SQL, calls InitializeCommand, adds
' parameters, and then fills a table, reads a scalar or just executes. Because Command and SQL are
' shared members of the instance, calls on one instance must run one after another. Premises
' insert and update build their fields through AddPoslovniProstorParameters, and update only puts
' @PP_ID in front. Devices point to their premises through @NU_PP_ID.
Imports DRATATO

''' <summary>
''' Business premises (POSLOVNI_PROSTORI, PP_*) and payment devices (NAPLATNI_UREDJAJI, NU_*) of the
''' fiscalisation: the DAL_DB_FINANCE methods FIS_PoslovniProstor, FIS_NaplatniUredjaj and their lists call.
''' </summary>
Partial Public Class DAL_DB_FINANCE

    Public Function FIN_POSLOVNIPROSTOR_GetAll() As DataTable
        Dim DT As New DataTable
        Try
            ' Parameters can only be added after InitializeCommand has built the command for the
            ' procedure named in SQL, so every method here keeps this order: clear Command, set
            ' SQL, call InitializeCommand, then add parameters.
            Command = Nothing
            SQL = "FIN_POSLOVNIPROSTOR_GetAll"
            InitializeCommand()
            FillDataTable(DT)
        Catch ex As Exception
            ' Callers get a plain Exception carrying only the caught message and its inner
            ' exception. The original exception type and stack trace are dropped.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        ' This line is reached only when FillDataTable did not throw, because every failure is
        ' rethrown above.
        Return DT
    End Function

    Public Function FIN_POSLOVNIPROSTOR_GetByID(ByVal iID As Integer) As DataTable
        Dim DT As New DataTable
        Try
            Command = Nothing
            SQL = "FIN_POSLOVNIPROSTOR_GetByID"
            InitializeCommand()
            AddParameter("@PP_ID", SqlDbType.Int, 15, iID)
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function

    ''' <summary>Earlier states of one premises, kept by every update (frm_FIS_PoslovniProstorHistory).</summary>
    Public Function FIN_POSLOVNIPROSTOR_HISTORY_GetByID(ByVal iID As Integer) As DataTable
        Dim DT As New DataTable
        Try
            Command = Nothing
            SQL = "FIN_POSLOVNIPROSTOR_HISTORY_GetByID"
            InitializeCommand()
            AddParameter("@PP_ID", SqlDbType.Int, 15, iID)
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function

    Private Sub AddPoslovniProstorParameters(ByVal oImput As FIS_PoslovniProstor)
        AddParameter("@PP_UUID", SqlDbType.NVarChar, 36, CheckString(oImput.v_identifikator_poruke))
        AddParameter("@PP_VRIJEME_SLANJA", SqlDbType.DateTime, 20, CheckDate(oImput.v_datum_slanja_date))
        AddParameter("@PP_OIB", SqlDbType.NVarChar, 11, CheckString(oImput.v_oib_obveznika))
        AddParameter("@PP_OZNAKA", SqlDbType.NVarChar, 20, CheckString(oImput.v_oznaka_poslovnog_prostora))
        AddParameter("@PP_NAZIV", SqlDbType.NVarChar, 100, CheckString(oImput.NAZIV_POSLOVNOG_PROSTORA))
        AddParameter("@PP_ADR_ULICA", SqlDbType.NVarChar, 50, CheckString(oImput.v_adresa_ulica))
        AddParameter("@PP_ADR_KUCNI_BROJ", SqlDbType.NVarChar, 12, CheckString(oImput.v_adresa_broj))
        AddParameter("@PP_ADR_DODATAK_BROJU", SqlDbType.NVarChar, 2, CheckString(oImput.v_adresa_dodatak_broju))
        AddParameter("@PP_ADR_BROJ_POSTE", SqlDbType.NVarChar, 5, CheckString(oImput.v_adresa_broj_poste))
        AddParameter("@PP_ADR_NASELJE", SqlDbType.NVarChar, 40, CheckString(oImput.v_adresa_naselje))
        AddParameter("@PP_ADR_OPCINA", SqlDbType.NVarChar, 40, CheckString(oImput.v_adresa_opcina))
        AddParameter("@PP_ADR_OSTALI_TIP", SqlDbType.NVarChar, 100, CheckString(oImput.v_adresa_OSTALI_TIPOVI))
        AddParameter("@PP_RADNO_VRIJEME", SqlDbType.NVarChar, 100, CheckString(oImput.v_radno_vrijeme))
        AddParameter("@PP_DATUM_POCETKA", SqlDbType.DateTime, 20, CheckDate(oImput.v_datum_pocetka_primjene_date))
        AddParameter("@PP_OZNAKA_ZATVARANJA", SqlDbType.NVarChar, 1, CheckString(oImput.v_zatvaranje_prostora))
        AddParameter("@PP_SPEC_NAMJENA", SqlDbType.NVarChar, 20, CheckString(oImput.v_specificna_namjena))
        AddParameter("@PP_SLJEDIVOST", SqlDbType.NVarChar, 1, CheckString(oImput.SLJEDIVOST))
        AddParameter("@PP_ACTIVE", SqlDbType.Bit, 1, oImput.IS_ACTIVE)
    End Sub

    ''' <summary>
    ''' Sends the shared premises fields without an ID and returns the procedure's scalar as the
    ''' Integer result.
    ''' </summary>
    Public Function FIN_POSLOVNIPROSTOR_Insert(ByVal oImput As FIS_PoslovniProstor) As Integer
        Try
            Command = Nothing
            SQL = "FIN_POSLOVNIPROSTOR_Insert"
            InitializeCommand()
            AddPoslovniProstorParameters(oImput)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Sub FIN_POSLOVNIPROSTOR_Update(ByVal oImput As FIS_PoslovniProstor)
        Try
            Command = Nothing
            SQL = "FIN_POSLOVNIPROSTOR_Update"
            InitializeCommand()
            AddParameter("@PP_ID", SqlDbType.Int, 15, CInt(oImput.ID))
            AddPoslovniProstorParameters(oImput)
            ' Nothing is read back, so the caller cannot tell how many rows the procedure changed.
            ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Only the premises ID is sent. Any refusal by the procedure reaches the caller as the
    ''' rethrown Exception.
    ''' </summary>
    Public Sub FIN_POSLOVNIPROSTOR_Delete(ByVal iID As Integer)
        Try
            Command = Nothing
            SQL = "FIN_POSLOVNIPROSTOR_Delete"
            InitializeCommand()
            AddParameter("@PP_ID", SqlDbType.Int, 15, iID)
            ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>Payment devices with their premises (PP_OZNAKA); iPP_ID above 0 keeps those of one premises.</summary>
    Public Function BASE_NAPLATNIUREDJAJ_GetAll(ByVal iPP_ID As Integer) As DataTable
        Dim DT As New DataTable
        Try
            Command = Nothing
            SQL = "BASE_NAPLATNIUREDJAJ_GetAll"
            InitializeCommand()
            AddParameter("@PP_ID", SqlDbType.Int, 15, CheckInteger(iPP_ID))
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function

    Public Function BASE_NAPLATNIUREDJAJ_GetByID(ByVal iID As Integer) As DataTable
        Dim DT As New DataTable
        Try
            Command = Nothing
            SQL = "BASE_NAPLATNIUREDJAJ_GetByID"
            InitializeCommand()
            AddParameter("@NU_ID", SqlDbType.Int, 15, iID)
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function

    Public Function BASE_NAPLATNIUREDJAJ_Insert(ByVal oImput As FIS_NaplatniUredjaj) As Integer
        Try
            Command = Nothing
            SQL = "BASE_NAPLATNIUREDJAJ_Insert"
            InitializeCommand()
            AddParameter("@NU_NAME", SqlDbType.NVarChar, 50, CheckString(oImput.OZNAKA))
            AddParameter("@NU_PP_ID", SqlDbType.Int, 15, CheckInteger(oImput.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ACTIVE", SqlDbType.Bit, 1, oImput.IS_ACTIVE)
            AddParameter("@NU_AUTO_POLOG", SqlDbType.Decimal, 18, oImput.NU_AUTO_POLOG)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Sub BASE_NAPLATNIUREDJAJ_Update(ByVal oImput As FIS_NaplatniUredjaj)
        Try
            Command = Nothing
            SQL = "BASE_NAPLATNIUREDJAJ_Update"
            InitializeCommand()
            AddParameter("@NU_ID", SqlDbType.Int, 15, oImput.ID)
            AddParameter("@NU_NAME", SqlDbType.NVarChar, 50, CheckString(oImput.OZNAKA))
            AddParameter("@NU_PP_ID", SqlDbType.Int, 15, CheckInteger(oImput.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ACTIVE", SqlDbType.Bit, 1, oImput.IS_ACTIVE)
            AddParameter("@NU_AUTO_POLOG", SqlDbType.Decimal, 18, oImput.NU_AUTO_POLOG)
            ' As with the premises update, no row count or result comes back from the procedure.
            ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes by device ID alone. Whatever the procedure rejects reaches the caller as the
    ''' rethrown Exception.
    ''' </summary>
    Public Sub BASE_NAPLATNIUREDJAJ_Delete(ByVal iID As Integer)
        Try
            Command = Nothing
            SQL = "BASE_NAPLATNIUREDJAJ_Delete"
            InitializeCommand()
            AddParameter("@NU_ID", SqlDbType.Int, 15, iID)
            ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
