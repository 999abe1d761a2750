' Provides the database calls for vehicles, equipment locations, equipment types and equipment
' records. Each method maps one entity object, filter or ID onto one named database procedure.
' Every method follows the same sequence on Command and SQL, which it shares through DAL_Common:
' clear Command, assign the procedure name to SQL, call InitializeCommand, add named parameters,
' then run ExecuteScalar, ExecuteStoredProcedure, FillDataSet or FillDataTable. Because every call
' reassigns those shared members, two calls on the same instance must not interleave. Any failure
' is rethrown as a plain Exception that keeps the original message and inner exception.
Imports DRATATO
Imports DRATATO.mod_Global

Partial Public Class DAL_DB_SERVIS
    Inherits DAL_Common

#Region " Konstruktor/destruktor "

    ''' <summary>
    ''' Passes the connection string unchanged to the DAL_Common constructor, and every later call
    ''' on this instance relies on it.
    ''' </summary>
    Public Sub New(ByVal ConString As String)
        MyBase.New(ConString)
    End Sub

    ''' <summary>
    ''' Overloads with the same signature hides the base Dispose rather than overriding it, so a
    ''' call made through a DAL_Common reference goes straight to the base method; both paths end in
    ''' MyBase.Dispose.
    ''' </summary>
    Public Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub

#End Region

#Region " Vozilo "

    ''' <summary>
    ''' Sends every field of a cls_Vozilo except its ID to the insert procedure and returns the
    ''' single value ExecuteScalar yields, converted by the function's Integer return type.
    ''' </summary>
    Public Function SER_VOZILO_Insert(oImput As cls_Vozilo) As Integer
        Try
            ' Command is cleared before InitializeCommand in every method here, so no command
            ' object left by an earlier call on this shared instance is reused.
            Command = Nothing
            Me.SQL = "SRV_VOZILO_Insert"
            Me.InitializeCommand()

            ' IDs, GUIDs, strings and dates pass through the mod_Global Check helpers before
            ' binding, and each VZ_ name must match the procedure's parameter name exactly.
            Me.AddParameter("@VZ_VLASNIK_COMPANY_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(oImput.VLASNIK_COMPANY_ID))
            Me.AddParameter("@VZ_VLASNIK_CONTACT_ID", SqlDbType.UniqueIdentifier, 50, mod_Global.CheckGUID(oImput.VLASNIK_CONTACT_ID))
            Me.AddParameter("@VZ_MARKA", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.MARKA))
            Me.AddParameter("@VZ_MODEL", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.MODEL))
            Me.AddParameter("@VZ_REGISTRACIJA", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.REGISTRACIJA))
            ' GODISTE is the only vehicle value bound without a Check helper, so it reaches the
            ' Int parameter exactly as the property holds it.
            Me.AddParameter("@VZ_GODISTE", SqlDbType.Int, 50, oImput.GODISTE)
            Me.AddParameter("@VZ_KW", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.KW))
            Me.AddParameter("@VZ_MOTOR", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.MOTOR))
            Me.AddParameter("@VZ_GUME", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.GUME))
            Me.AddParameter("@VZ_CCM", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.CCM))
            Me.AddParameter("@VZ_SASIJA", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.SASIJA))
            Me.AddParameter("@VZ_BOJA", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.BOJA))
            Me.AddParameter("@VZ_TEHNICKI", SqlDbType.DateTime, 10, mod_Global.CheckDate(oImput.TEHNICKI))

            ' NAPOMENA is given size 1000, while the other text fields are given 50.
            Me.AddParameter("@VZ_NAPOMENA", SqlDbType.NVarChar, 1000, mod_Global.CheckString(oImput.NAPOMENA))

            Me.AddParameter("@VZ_TEZINA", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.TEZINA))
            Me.AddParameter("@VZ_ZEMLJA_PORIJEKLA", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.ZEMLJA_PORIJEKLA))
            Me.AddParameter("@VZ_MOTOR_KODNA_OZNAKA", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.MOTOR_KODNA_OZNAKA))
            Me.AddParameter("@VZ_DATUM_PRVA_TRGISTRACIJA", SqlDbType.DateTime, 10, mod_Global.CheckDate(oImput.DATUM_PRVA_TRGISTRACIJA))

            Return Me.ExecuteScalar()
        Catch ex As Exception
            ' Rethrowing as a new Exception keeps the message and inner exception but not the
            ' original type, so callers cannot catch, for example, a SqlException from these
            ' methods by its type; every method in this class ends this way.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Uses the same parameters as SER_VOZILO_Insert plus VZ_ID to select the row. Because this is
    ''' a Sub, the result of ExecuteStoredProcedure is dropped, and callers learn of a failure only
    ''' through an exception.
    ''' </summary>
    Public Sub SER_VOZILO_Update(oImput As cls_Vozilo)
        Try
            Command = Nothing
            Me.SQL = "SRV_VOZILO_Update"
            Me.InitializeCommand()

            Me.AddParameter("@VZ_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.ID))
            Me.AddParameter("@VZ_VLASNIK_COMPANY_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(oImput.VLASNIK_COMPANY_ID))
            Me.AddParameter("@VZ_VLASNIK_CONTACT_ID", SqlDbType.UniqueIdentifier, 50, mod_Global.CheckGUID(oImput.VLASNIK_CONTACT_ID))
            Me.AddParameter("@VZ_MARKA", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.MARKA))
            Me.AddParameter("@VZ_MODEL", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.MODEL))
            Me.AddParameter("@VZ_REGISTRACIJA", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.REGISTRACIJA))
            Me.AddParameter("@VZ_GODISTE", SqlDbType.Int, 50, oImput.GODISTE)
            Me.AddParameter("@VZ_KW", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.KW))
            Me.AddParameter("@VZ_MOTOR", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.MOTOR))
            Me.AddParameter("@VZ_GUME", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.GUME))
            Me.AddParameter("@VZ_CCM", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.CCM))
            Me.AddParameter("@VZ_SASIJA", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.SASIJA))
            Me.AddParameter("@VZ_BOJA", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.BOJA))
            Me.AddParameter("@VZ_TEHNICKI", SqlDbType.DateTime, 10, mod_Global.CheckDate(oImput.TEHNICKI))

            Me.AddParameter("@VZ_NAPOMENA", SqlDbType.NVarChar, 1000, mod_Global.CheckString(oImput.NAPOMENA))

            Me.AddParameter("@VZ_TEZINA", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.TEZINA))
            Me.AddParameter("@VZ_ZEMLJA_PORIJEKLA", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.ZEMLJA_PORIJEKLA))
            Me.AddParameter("@VZ_MOTOR_KODNA_OZNAKA", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.MOTOR_KODNA_OZNAKA))
            Me.AddParameter("@VZ_DATUM_PRVA_TRGISTRACIJA", SqlDbType.DateTime, 10, mod_Global.CheckDate(oImput.DATUM_PRVA_TRGISTRACIJA))

            Me.ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other lookups, this one returns a DataSet, filled through FillDataSet under the
    ''' name "DS", so callers look the result up by that name.
    ''' </summary>
    Public Function SER_VOZILO_GetByID(iID As Integer) As DataSet
        Try
            Command = Nothing

            Dim oDS As New DataSet
            Me.SQL = "SRV_VOZILO_GetByID"
            Me.InitializeCommand()

            Me.AddParameter("@VZ_ID", SqlDbType.Int, 15, iID)
            Me.FillDataSet(oDS, "DS")

            Return oDS
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Deletes by VZ_ID and returns whatever scalar the procedure yields, as an Integer; the
    ''' meaning of that number is set by the procedure.
    ''' </summary>
    Public Function SER_VOZILO_Delete(iID As Integer) As Integer
        Try
            Command = Nothing
            Me.SQL = "SRV_VOZILO_Delete"
            Me.InitializeCommand()

            Me.AddParameter("@VZ_ID", SqlDbType.Int, 15, iID)

            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' The procedure name uses VOZILA and Get_By_Filter, unlike the other vehicle procedure names,
    ''' and it must stay spelled exactly as the database defines it.
    ''' </summary>
    Public Function SER_VOZILO_GetByFilter(oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            Dim oDS As New DataTable
            Me.SQL = "SRV_VOZILA_Get_By_Filter"
            Me.InitializeCommand()

            ' All five filter values go through the same Check helpers as the entity fields before
            ' they reach the contact, company, search text and date range parameters.
            Me.AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 50, mod_Global.CheckGUID(oFilter.ContactID))
            Me.AddParameter("@COMPANY_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oFilter.CompanyID))
            Me.AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, mod_Global.CheckString(oFilter.FindString))
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 50, mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 50, mod_Global.CheckDate(oFilter.DateTo))

            Me.FillDataTable(oDS)
            Return oDS
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns the procedure's rows for one vehicle in a new DataTable. The method name starts with
    ''' SRV_, like the procedure, rather than with the SER_ prefix of the other vehicle methods.
    ''' </summary>
    Public Function SRV_VOZILO_GetDocumentCountsByVoziloID(iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable()
            Me.SQL = "SRV_VOZILO_GetDocumentCountsByVoziloID"
            Me.InitializeCommand()

            Me.AddParameter("@VZ_ID", SqlDbType.Int, 50, iID)

            Me.FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region


#Region " Servis opreme."

#Region "STROJEVIOPREMA_LOKACIJE"

    ''' <summary>
    ''' Here SQL is set before Command is cleared; in every method, both steps come before
    ''' InitializeCommand.
    ''' </summary>
    Public Function STROJEVIOPREMA_LOKACIJE_GetAll() As DataTable
        Try
            Dim oDT As New DataTable
            Me.SQL = "STROJEVIOPREMA_LOKACIJE_GetAll"
            Command = Nothing
            Me.InitializeCommand()
            ' No parameters are added, so the procedure runs without arguments.
            Me.FillDataTable(oDT)
            Return oDT
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' NAZIV is bound as it stands, without CheckString, unlike the vehicle text fields; the scalar
    ''' result comes back as an Integer.
    ''' </summary>
    Public Function STROJEVIOPREMA_LOKACIJE_Insert(oItem As SER_STROJEVIOPREMA_LOKACIJA) As Integer
        Try
            Command = Nothing
            SQL = "STROJEVIOPREMA_LOKACIJE_Insert"
            InitializeCommand()

            Me.AddParameter("@SOL_NAZIV", SqlDbType.NVarChar, 50, oItem.NAZIV)

            Return Me.ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Unlike SER_VOZILO_Update, this returns the value of ExecuteStoredProcedure to the caller;
    ''' only the ID goes through CheckInteger.
    ''' </summary>
    Public Function STROJEVIOPREMA_LOKACIJE_Update(oItem As SER_STROJEVIOPREMA_LOKACIJA) As Integer
        Try
            Command = Nothing
            SQL = "STROJEVIOPREMA_LOKACIJE_Update"
            InitializeCommand()

            Me.AddParameter("@SOL_NAZIV", SqlDbType.NVarChar, 50, oItem.NAZIV)
            Me.AddParameter("@SOL_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oItem.ID))

            Return Me.ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Returns the location rows in a DataTable, whereas the matching vehicle lookup returns a
    ''' DataSet, so callers must handle the different container.
    ''' </summary>
    Public Function STROJEVIOPREMA_LOKACIJE_GetByID(iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim oDS As New DataTable
            Me.SQL = "STROJEVIOPREMA_LOKACIJE_GetByID"
            Me.InitializeCommand()

            Me.AddParameter("@SOL_ID", SqlDbType.Int, 15, iID)
            Me.FillDataTable(oDS)

            Return oDS
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Returns the scalar the delete procedure yields, converted to Integer.
    ''' </summary>
    Public Function STROJEVIOPREMA_LOKACIJE_Delete(iID As Integer) As Integer
        Try
            Command = Nothing
            Me.SQL = "STROJEVIOPREMA_LOKACIJE_Delete"
            Me.InitializeCommand()

            Me.AddParameter("@SOL_ID", SqlDbType.Int, 15, iID)

            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#Region "STROJEVIOPREMA_TIP"

    ''' <summary>
    ''' The TIP methods repeat the LOKACIJE pattern exactly, with SOT_ parameter names in place of
    ''' SOL_.
    ''' </summary>
    Public Function STROJEVIOPREMA_TIP_GetAll() As DataTable
        Try
            Dim oDT As New DataTable
            Me.SQL = "STROJEVIOPREMA_TIP_GetAll"
            Command = Nothing
            Me.InitializeCommand()
            Me.FillDataTable(oDT)
            Return oDT
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' NAZIV is again bound without CheckString.
    ''' </summary>
    Public Function STROJEVIOPREMA_TIP_Insert(oItem As SER_STROJEVIOPREMA_TIP) As Integer
        Try
            Command = Nothing
            SQL = "STROJEVIOPREMA_TIP_Insert"
            InitializeCommand()

            Me.AddParameter("@SOT_NAZIV", SqlDbType.NVarChar, 50, oItem.NAZIV)

            Return Me.ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Returns the value of ExecuteStoredProcedure; SOT_ID is the only value passed through a Check
    ''' helper.
    ''' </summary>
    Public Function STROJEVIOPREMA_TIP_Update(oItem As SER_STROJEVIOPREMA_TIP) As Integer
        Try
            Command = Nothing
            SQL = "STROJEVIOPREMA_TIP_Update"
            InitializeCommand()

            Me.AddParameter("@SOT_NAZIV", SqlDbType.NVarChar, 50, oItem.NAZIV)
            Me.AddParameter("@SOT_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oItem.ID))

            Return Me.ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Returns the type rows for one ID in a new DataTable.
    ''' </summary>
    Public Function STROJEVIOPREMA_TIP_GetByID(iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim oDS As New DataTable
            Me.SQL = "STROJEVIOPREMA_TIP_GetByID"
            Me.InitializeCommand()

            Me.AddParameter("@SOT_ID", SqlDbType.Int, 15, iID)
            Me.FillDataTable(oDS)

            Return oDS
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Returns the scalar the delete procedure yields, as an Integer.
    ''' </summary>
    Public Function STROJEVIOPREMA_TIP_Delete(iID As Integer) As Integer
        Try
            Command = Nothing
            Me.SQL = "STROJEVIOPREMA_TIP_Delete"
            Me.InitializeCommand()

            Me.AddParameter("@SOT_ID", SqlDbType.Int, 15, iID)

            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Inserts an equipment record from a SER_STROJEVIOPREMA. Each SO_ property name matches its
    ''' parameter name one to one, so a missing or misspelled field shows up directly when compared
    ''' with the procedure.
    ''' </summary>
    Public Function STROJEVIOPREMA_Insert(oImput As SER_STROJEVIOPREMA) As Integer
        Try
            Command = Nothing
            Me.SQL = "STROJEVIOPREMA_Insert"
            Me.InitializeCommand()

            Me.AddParameter("@SO_COMPANY_ID_PROIZVEO", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.SO_COMPANY_ID_PROIZVEO))
            Me.AddParameter("@SO_COMPANY_ID_DOBAVLJAC", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.SO_COMPANY_ID_DOBAVLJAC))
            Me.AddParameter("@SO_NAZIV", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.SO_NAZIV))
            Me.AddParameter("@SO_SIFRA", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.SO_SIFRA))
            Me.AddParameter("@SO_SERIJSKI_BROJ", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.SO_SERIJSKI_BROJ))
            Me.AddParameter("@SO_TIP_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.SO_TIP_ID))
            Me.AddParameter("@SO_LOKACIJA_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.SO_LOKACIJA_ID))
            ' All five date values go through CheckDate with size 10, the same pattern the vehicle
            ' dates follow.
            Me.AddParameter("@SO_DATUM_NABAVA", SqlDbType.DateTime, 10, mod_Global.CheckDate(oImput.SO_DATUM_NABAVA))
            Me.AddParameter("@SO_DATUM_RAZDUZENJA", SqlDbType.DateTime, 10, mod_Global.CheckDate(oImput.SO_DATUM_RAZDUZENJA))
            Me.AddParameter("@SO_DATUM_ZADUTENJA", SqlDbType.DateTime, 10, mod_Global.CheckDate(oImput.SO_DATUM_ZADUTENJA))
            ' SO_ACTIVE and the three price values are bound without Check helpers, so they reach
            ' the Bit and Decimal parameters exactly as the object holds them.
            Me.AddParameter("@SO_ACTIVE", SqlDbType.Bit, 50, oImput.SO_ACTIVE)
            Me.AddParameter("@SO_OZNAKA", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.SO_OZNAKA))
            Me.AddParameter("@SO_KARAKTERISTIKE", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.SO_KARAKTERISTIKE))
            Me.AddParameter("@SO_NAPOMENA", SqlDbType.NVarChar, 1000, mod_Global.CheckString(oImput.SO_NAPOMENA))
            Me.AddParameter("@SO_INVENTARSKI_BR", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.SO_INVENTARSKI_BR))
            Me.AddParameter("@SO_USER_ID_ASSIGNED", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.SO_USER_ID_ASSIGNED))
            Me.AddParameter("@SO_URA", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.SO_URA))
            Me.AddParameter("@SO_PRICE_NABAVA", SqlDbType.Decimal, 50, oImput.SO_PRICE_NABAVA)
            Me.AddParameter("@SO_PRICE_SAT_NABAVA", SqlDbType.Decimal, 50, oImput.SO_PRICE_SAT_NABAVA)
            Me.AddParameter("@SO_PRICE_SAT_VPC", SqlDbType.Decimal, 50, oImput.SO_PRICE_SAT_VPC)
            Me.AddParameter("@SO_GODINA_PROIZVODNJE", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.SO_GODINA_PROIZVODNJE))
            Me.AddParameter("@SO_DATUM_NEXT_NADZOR", SqlDbType.DateTime, 10, mod_Global.CheckDate(oImput.SO_DATUM_NEXT_NADZOR))
            Me.AddParameter("@SO_DATUM_NEXT_VALIDACIJA", SqlDbType.DateTime, 10, mod_Global.CheckDate(oImput.SO_DATUM_NEXT_VALIDACIJA))

            ' These two text values are given size 2000, the largest size used in this class.
            Me.AddParameter("@SO_SASTAVNI_DJELOVI", SqlDbType.NVarChar, 2000, mod_Global.CheckString(oImput.SO_SASTAVNI_DJELOVI))
            Me.AddParameter("@SO_PLAN_ODRZAVANJA", SqlDbType.NVarChar, 2000, mod_Global.CheckString(oImput.SO_PLAN_ODRZAVANJA))

            ' Returns the scalar result as an Integer, as the other insert methods do.
            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

End Class
