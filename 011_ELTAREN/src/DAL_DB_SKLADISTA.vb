' Gives the warehouse module its database access: each public method runs one stored procedure
' through the command members inherited from DAL_Common and returns a filled DataTable, an Int32
' scalar, or nothing. Every method follows the same order: clear Command, put the procedure name
' in SQL, call InitializeCommand, optionally raise CommandTimeout, add parameters, then call
' FillDataTable or ExecuteScalar. Command and SQL are instance state shared by every method, so
' each call rebuilds the command, and calls on one instance must not overlap. Insert and update
' values come from the entity objects RM_Skladiste, RM_SkladisteLokacije, RM_MjestoTroska and
' RM_ZavisniTrosakVrsta. Reports, exports and batch jobs read their arguments from a BASE_FILTER,
' and a few also read the logged-in user or settings from the global modules. Any failure is
' rethrown as a plain Exception that keeps the message and the original's inner exception.
Imports System.Data.SqlClient
Imports DRATATO.mod_Global
Imports DRATATO

''' <summary>
''' Declares no fields of its own, so all state it touches (Command, SQL and whatever connection
''' DAL_Common keeps) lives in the base class and is reused by every method below.
''' </summary>
Public Class DAL_DB_SKLADISTA
    Inherits DAL_Common

    ''' <summary>
    ''' Adds nothing to construction; whatever DAL_Common does with the connection string is all
    ''' that happens when an instance is created.
    ''' </summary>
    Public Sub New(ConString As String)
        MyBase.New(ConString)
    End Sub

    ''' <summary>
    ''' Only forwards to MyBase.Dispose. It is declared Overloads rather than Overrides, so a call
    ''' through a DAL_Common reference binds to the base method, but both routes end in the same
    ''' base cleanup.
    ''' </summary>
    Public Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' The table is created before the query runs and is returned by assigning to the function
    ''' name, so a successful call never returns Nothing. The caller gets the same object that
    ''' FillDataTable populated.
    ''' </summary>
    Public Function MAT_SKLADISTE_GetAll() As DataTable
        Try
            ' Clearing Command first keeps parameters added by an earlier call on this instance
            ' from carrying over. Other methods dereference Command right after InitializeCommand,
            ' which shows that InitializeCommand builds a new command from SQL.
            Me.Command = Nothing
            MAT_SKLADISTE_GetAll = New DataTable
            Me.SQL = "MAT_SKLADISTE_GetAll"
            Me.InitializeCommand()
            Me.FillDataTable(MAT_SKLADISTE_GetAll)
        Catch ex As Exception
            ' The new Exception carries only the message and the original's InnerException, not
            ' the original itself. A SqlException's type, error number and stack trace are
            ' therefore not reachable from what the caller catches, and a Catch for SqlException
            ' around these calls will not match.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns the procedure's rows in a DataTable rather than a single record, so callers read row
    ''' 0 themselves and must handle a table with no rows when the ID does not exist.
    ''' </summary>
    Public Function MAT_SKLADISTE_GetByID(ByVal iID As Int32) As DataTable
        Try
            Me.Command = Nothing
            MAT_SKLADISTE_GetByID = New DataTable
            Me.SQL = "MAT_SKLADISTE_GetByID"

            Me.InitializeCommand()
            Me.AddParameter("@SKL_ID", SqlDbType.Int, 15, iID)
            Me.FillDataTable(MAT_SKLADISTE_GetByID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Sends every field of the RM_Skladiste to the insert procedure and returns the single value
    ''' the procedure selects, converted to Int32 on Return. If that value cannot convert, the
    ''' conversion error is wrapped like any other failure.
    ''' </summary>
    Public Function MAT_SKLADISTE_Insert(ByVal oImput As RM_Skladiste) As Int32
        Try
            Me.SQL = "MAT_SKLADISTE_Insert"
            Me.Command = Nothing
            Me.InitializeCommand()
            ' Only NAZIV and PP_ID pass through mod_Global checks. The Bit flags and SIFRA are
            ' sent exactly as they are held on the object.
            Me.AddParameter("@SKL_NAME", SqlDbType.NVarChar, 70, mod_Global.CheckString(oImput.NAZIV))
            Me.AddParameter("@SKL_IS_ROBNO", SqlDbType.Bit, 70, oImput.IS_ROBNO)
            Me.AddParameter("@SKL_IS_MATERIJALNO", SqlDbType.Bit, 70, oImput.IS_MATERIJALNO)
            Me.AddParameter("@SKL_IS_DEFAULT", SqlDbType.Bit, 70, oImput.IS_DEFAULT)
            Me.AddParameter("@SKL_IS_MALOPRODAJA", SqlDbType.Bit, 70, oImput.IS_MALOPRODAJA)
            Me.AddParameter("@SKL_PP_ID", SqlDbType.Int, 8, mod_Global.CheckInteger(oImput.PP_ID))
            Me.AddParameter("@SKL_IS_PROLAZNO", SqlDbType.Bit, 70, oImput.IS_PROLAZNO)
            Me.AddParameter("@SKL_AUTO_TRANSFER", SqlDbType.Bit, 70, oImput.AUTO_TRANSFER)
            ' SIFRA is declared NVarChar 20, narrower than the 70 used for the name, and unlike
            ' the name it is not passed through CheckString.
            Me.AddParameter("@SKL_SIFRA", SqlDbType.NVarChar, 20, oImput.SIFRA)
            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function MAT_SKLADISTE_Update(ByVal oImput As RM_Skladiste) As Int32
        Try
            Me.SQL = "MAT_SKLADISTE_Update"
            Me.Command = Nothing
            Me.InitializeCommand()
            ' The row key comes from oImput.ID through CheckInteger. Whatever that yields for an
            ' unset ID is what the procedure uses to find the row.
            Me.AddParameter("@SKL_ID", SqlDbType.Int, 8, mod_Global.CheckInteger(oImput.ID))
            Me.AddParameter("@SKL_NAME", SqlDbType.NVarChar, 70, mod_Global.CheckString(oImput.NAZIV))
            Me.AddParameter("@SKL_IS_ROBNO", SqlDbType.Bit, 70, oImput.IS_ROBNO)
            Me.AddParameter("@SKL_IS_MATERIJALNO", SqlDbType.Bit, 70, oImput.IS_MATERIJALNO)
            Me.AddParameter("@SKL_IS_MALOPRODAJA", SqlDbType.Bit, 70, oImput.IS_MALOPRODAJA)
            Me.AddParameter("@SKL_IS_DEFAULT", SqlDbType.Bit, 70, oImput.IS_DEFAULT)
            Me.AddParameter("@SKL_PP_ID", SqlDbType.Int, 8, mod_Global.CheckInteger(oImput.PP_ID))
            Me.AddParameter("@SKL_IS_PROLAZNO", SqlDbType.Bit, 70, oImput.IS_PROLAZNO)
            Me.AddParameter("@SKL_AUTO_TRANSFER", SqlDbType.Bit, 70, oImput.AUTO_TRANSFER)
            Me.AddParameter("@SKL_SIFRA", SqlDbType.NVarChar, 20, oImput.SIFRA)
            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Runs the delete procedure through ExecuteScalar and discards its result. The caller learns
    ''' nothing about how many rows were affected, and only an exception signals failure.
    ''' </summary>
    Public Sub MAT_SKLADISTE_Delete(ByVal iID As Int32)
        Try
            Me.Command = Nothing
            Me.SQL = "MAT_SKLADISTE_Delete"
            Me.InitializeCommand()
            Me.AddParameter("@SKL_ID", SqlDbType.Int, 15, iID)
            Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Function MAT_SKLADISTE_GetByName(sGrupa As String) As Int32
        Try
            Me.SQL = "MAT_SKLADISTE_GetByName"
            Me.Command = Nothing
            Me.InitializeCommand()
            Me.AddParameter("@SKL_NAME", SqlDbType.NVarChar, 70, mod_Global.CheckString(sGrupa))
            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Reads the list through RM_SKLADISTALOKACIJE_GetALL. The method name drops the RM_ prefix
    ''' that the procedure name keeps, so search by the SQL string when tracing it to the database.
    ''' </summary>
    Public Function SKLADISTALOKACIJE_GetALL() As DataTable
        Try
            Me.Command = Nothing
            SKLADISTALOKACIJE_GetALL = New DataTable
            Me.SQL = "RM_SKLADISTALOKACIJE_GetALL"
            Me.InitializeCommand()
            Me.FillDataTable(SKLADISTALOKACIJE_GetALL)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function SKLADISTALOKACIJE_GetByID(ByVal iID As Int32) As DataTable
        Try
            Me.Command = Nothing
            SKLADISTALOKACIJE_GetByID = New DataTable
            Me.SQL = "RM_SKLADISTALOKACIJE_GetByID"

            Me.InitializeCommand()
            Me.AddParameter("@SL_ID", SqlDbType.Int, 15, iID)
            Me.FillDataTable(SKLADISTALOKACIJE_GetByID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function SKLADISTALOKACIJE_Insert(ByVal oImput As RM_SkladisteLokacije) As Int32
        Try
            Me.SQL = "RM_SKLADISTALOKACIJE_Insert"
            Me.Command = Nothing
            Me.InitializeCommand()
            Me.AddParameter("@SL_NAZIV", SqlDbType.NVarChar, 70, mod_Global.CheckString(oImput.NAZIV))
            Me.AddParameter("@SL_SKLAD_ID", SqlDbType.Int, 15, mod_Global.CheckInteger(oImput.SKLADISTE_ID))
            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Sends only the ID and name. SKLADISTE_ID is not passed, so this update leaves a location's
    ''' parent as it was, and changing the parent is not done by this method.
    ''' </summary>
    Public Function SKLADISTALOKACIJE_Update(ByVal oImput As RM_SkladisteLokacije) As Int32
        Try
            Me.SQL = "RM_SKLADISTALOKACIJE_Update"
            Me.Command = Nothing
            Me.InitializeCommand()
            Me.AddParameter("@SL_ID", SqlDbType.Int, 8, mod_Global.CheckInteger(oImput.ID))
            Me.AddParameter("@SL_NAZIV", SqlDbType.NVarChar, 70, mod_Global.CheckString(oImput.NAZIV))
            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Sub SKLADISTALOKACIJE_Delete(ByVal iID As Int32)
        Try
            Me.Command = Nothing
            Me.SQL = "RM_SKLADISTALOKACIJE_Delete"
            Me.InitializeCommand()
            Me.AddParameter("@SL_ID", SqlDbType.Int, 15, iID)
            Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Has no parameters and no timeout change, so it runs with whatever CommandTimeout
    ''' InitializeCommand leaves on the command.
    ''' </summary>
    Public Function MJESTA_TROSKA_GetAll() As DataTable
        Try
            Me.Command = Nothing
            MJESTA_TROSKA_GetAll = New DataTable
            Me.SQL = "RM_MJESTATROSKA_GetAll"
            Me.InitializeCommand()
            Me.FillDataTable(MJESTA_TROSKA_GetAll)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    Public Function MJESTA_TROSKA_GetByID(ByVal iID As Int32) As DataTable
        Try
            Me.Command = Nothing
            MJESTA_TROSKA_GetByID = New DataTable
            Me.SQL = "RM_MJESTATROSKA_GetByID"

            Me.InitializeCommand()
            Me.AddParameter("@MT_ID", SqlDbType.Int, 15, iID)
            Me.FillDataTable(MJESTA_TROSKA_GetByID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Sends seven parameters built from RM_MjestoTroska and returns the procedure's scalar as
    ''' Int32. TIP_ID and IS_PROFITNI_CENTAR go in unchecked, while the text fields pass through
    ''' CheckString.
    ''' </summary>
    Public Function MJESTA_TROSKA_Insert(ByVal oImput As RM_MjestoTroska) As Int32
        Try
            Me.SQL = "RM_MJESTATROSKA_Insert"
            Me.Command = Nothing
            Me.InitializeCommand()
            Me.AddParameter("@MT_NAZIV", SqlDbType.NVarChar, 100, mod_Global.CheckString(oImput.NAZIV))
            ' The value for @MT_SIFRA_VANJSKA comes from SIFRA and is declared NVarChar 10.
            ' @MT_PP_OZNAKA is filled from PP_OZNAKA_ODREDISTA.
            Me.AddParameter("@MT_SIFRA_VANJSKA", SqlDbType.NVarChar, 10, mod_Global.CheckString(oImput.SIFRA))
            Me.AddParameter("@MT_PP_OZNAKA", SqlDbType.NVarChar, 100, mod_Global.CheckString(oImput.PP_OZNAKA_ODREDISTA))
            ' @MT_ACTIVE is declared Bit but receives the integer result of
            ' CheckInteger(IS_ACTIVE). When that integer is converted to bit, any nonzero value
            ' becomes 1 and zero stays 0.
            Me.AddParameter("@MT_ACTIVE", SqlDbType.Bit, 50, mod_Global.CheckInteger(oImput.IS_ACTIVE))
            ' @MT_USERS_ID is always 0. Neither the object nor the logged-in session supplies a
            ' user here, and Update below does the same.
            Me.AddParameter("@MT_USERS_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(0))
            Me.AddParameter("@MT_TIP_ID", SqlDbType.Int, 50, oImput.TIP_ID)
            Me.AddParameter("@MT_IS_PROFITNI_CENTAR", SqlDbType.Bit, 50, oImput.IS_PROFITNI_CENTAR)
            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MJESTA_TROSKA_Update(ByVal oImput As RM_MjestoTroska) As Int32
        Try
            Me.SQL = "RM_MJESTATROSKA_Update"
            Me.Command = Nothing
            Me.InitializeCommand()
            Me.AddParameter("@MT_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.ID))
            Me.AddParameter("@MT_NAZIV", SqlDbType.NVarChar, 100, mod_Global.CheckString(oImput.NAZIV))
            Me.AddParameter("@MT_SIFRA_VANJSKA", SqlDbType.NVarChar, 10, mod_Global.CheckString(oImput.SIFRA))
            Me.AddParameter("@MT_PP_OZNAKA", SqlDbType.NVarChar, 100, mod_Global.CheckString(oImput.PP_OZNAKA_ODREDISTA))
            Me.AddParameter("@MT_ACTIVE", SqlDbType.Bit, 50, mod_Global.CheckInteger(oImput.IS_ACTIVE))
            Me.AddParameter("@MT_USERS_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(0))
            Me.AddParameter("@MT_TIP_ID", SqlDbType.Int, 50, oImput.TIP_ID)
            Me.AddParameter("@MT_IS_PROFITNI_CENTAR", SqlDbType.Bit, 50, oImput.IS_PROFITNI_CENTAR)
            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Sub MJESTA_TROSKA_Delete(ByVal iID As Int32)
        Try
            Me.Command = Nothing
            Me.SQL = "RM_MJESTATROSKA_Delete"
            Me.InitializeCommand()
            Me.AddParameter("@MT_ID", SqlDbType.Int, 15, iID)
            Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Lists every row from RM_ZAVISNI_TROSKOVI_VRSTE_GetAll with no parameters, running under
    ''' whatever timeout InitializeCommand sets.
    ''' </summary>
    Public Function RM_ZAVISNI_TROSKOVI_VRSTE_GetAll() As DataTable
        Try
            Me.Command = Nothing
            RM_ZAVISNI_TROSKOVI_VRSTE_GetAll = New DataTable
            Me.SQL = "RM_ZAVISNI_TROSKOVI_VRSTE_GetAll"
            Me.InitializeCommand()
            Me.FillDataTable(RM_ZAVISNI_TROSKOVI_VRSTE_GetAll)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function RM_ZAVISNI_TROSKOVI_VRSTE_GetByID(ByVal iID As Int32) As DataTable
        Try
            Me.Command = Nothing
            RM_ZAVISNI_TROSKOVI_VRSTE_GetByID = New DataTable
            Me.SQL = "RM_ZAVISNI_TROSKOVI_VRSTE_GetByID"

            Me.InitializeCommand()
            Me.AddParameter("@ZTV_ID", SqlDbType.Int, 15, iID)
            Me.FillDataTable(RM_ZAVISNI_TROSKOVI_VRSTE_GetByID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Sends only the name from RM_ZavisniTrosakVrsta and returns the procedure's scalar converted
    ''' to Int32.
    ''' </summary>
    Public Function RM_ZAVISNI_TROSKOVI_VRSTE_Insert(ByVal oImput As RM_ZavisniTrosakVrsta) As Int32
        Try
            Me.SQL = "RM_ZAVISNI_TROSKOVI_VRSTE_Insert"
            Me.Command = Nothing
            Me.InitializeCommand()
            Me.AddParameter("@ZTV_NAME", SqlDbType.NVarChar, 70, mod_Global.CheckString(oImput.NAZIV))
            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Sends the ID and the name. Name is the only field this class ever writes for this entity.
    ''' </summary>
    Public Function RM_ZAVISNI_TROSKOVI_VRSTE_Update(ByVal oImput As RM_ZavisniTrosakVrsta) As Int32
        Try
            Me.SQL = "RM_ZAVISNI_TROSKOVI_VRSTE_Update"
            Me.Command = Nothing
            Me.InitializeCommand()
            Me.AddParameter("@ZTV_ID", SqlDbType.Int, 8, mod_Global.CheckInteger(oImput.ID))
            Me.AddParameter("@ZTV_NAME", SqlDbType.NVarChar, 70, mod_Global.CheckString(oImput.NAZIV))
            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Sub RM_ZAVISNI_TROSKOVI_VRSTE_Delete(ByVal iID As Int32)
        Try
            Me.Command = Nothing
            Me.SQL = "RM_ZAVISNI_TROSKOVI_VRSTE_Delete"
            Me.InitializeCommand()
            Me.AddParameter("@ZTV_ID", SqlDbType.Int, 15, iID)
            Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Function RM_ZAVISNI_TROSKOVI_VRSTE_GetByName(sGrupa As String) As Int32
        Try
            Me.SQL = "RM_ZAVISNI_TROSKOVI_VRSTE_GetByName"
            Me.Command = Nothing
            Me.InitializeCommand()
            Me.AddParameter("@ZTV_NAME", SqlDbType.NVarChar, 70, mod_Global.CheckString(sGrupa))
            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' The procedure is RM_DOKUMENTI_GetAll. It takes no parameters and keeps the timeout
    ''' InitializeCommand sets.
    ''' </summary>
    Public Function DOKUMENTI_GetAll() As DataTable
        Try
            Me.Command = Nothing
            DOKUMENTI_GetAll = New DataTable
            Me.SQL = "RM_DOKUMENTI_GetAll"
            Me.InitializeCommand()
            Me.FillDataTable(DOKUMENTI_GetAll)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Runs a batch procedure and discards its result. Only oFilter.ID is read from the filter, and
    ''' the wait is raised to 600 seconds; SqlCommand.CommandTimeout is in seconds, so that is ten
    ''' minutes.
    ''' </summary>
    Public Sub RM_SKL_RECALC_NC_BY_ID(oFilter As BASE_FILTER)
        Try
            Me.Command = Nothing
            Me.SQL = "RM_SKL_RECALC_NC_BY_ID"
            Me.InitializeCommand()
            ' Must follow InitializeCommand. Command was set to Nothing just above, so setting the
            ' timeout earlier would throw a NullReferenceException, and any value set on an older
            ' command would be lost anyway.
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ID))
            Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the warehouse, document and year from the filter, plus the logged-in user's ID, and
    ''' ignores the procedure's result. mod_Global.G_Korisnik_Logged must be populated before this
    ''' is called, because its ID is read unconditionally.
    ''' </summary>
    Public Sub RM_SKL_DOK_ZAGLAVLJE_RENUMERIRANJE(oFilter As BASE_FILTER)
        Try
            Me.Command = Nothing
            Me.SQL = "RM_SKL_DOK_ZAGLAVLJE_RENUMERIRANJE"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            Me.AddParameter("@SDZ_DOCUMENT_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.DOKUMENT_ID))
            ' The year goes in as Int here. The margin reports further down send their @GODINA as
            ' BigInt, both coming from the same YEAR field.
            Me.AddParameter("@GODINA", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.YEAR))
            Me.AddParameter("@USER_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(mod_Global.G_Korisnik_Logged.ID))
            Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub RM_AUTO_MEDJUSKLADISNICE(oFilter As BASE_FILTER)
        Try
            Me.Command = Nothing
            Me.SQL = "RM_AUTO_MEDJUSKLADISNICE"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@SKLADISTE_UL_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            Me.AddParameter("@SKLADISTE_IZL_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE2_ID))
            Me.AddParameter("@ART_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ARTIKL_ID))
            Me.AddParameter("@KORISNIK_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(mod_Global.G_Korisnik_Logged.ID))
            Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub RM_AUTO_TRANSFER(iSKLAD_ULAZ As String, iSKLAD_IZLAZ As String)
        Try
            Me.Command = Nothing
            Me.SQL = "RM_AUTO_TRANSFER"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@SKLADISTE_UL_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(iSKLAD_ULAZ))
            Me.AddParameter("@SKLADISTE_IZL_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(iSKLAD_IZLAZ))
            Me.AddParameter("@KORISNIK_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(mod_Global.G_Korisnik_Logged.ID))
            Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Report reader with a ten-minute timeout. It sends company, warehouse, date range, document,
    ''' NO_COMPANY_ID and TAX_ID. Both company values go in as BigInt, and the dates pass through
    ''' CheckDate.
    ''' </summary>
    Public Function MR_IZV_REKAKLULACIJA_SKL_DOC(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            MR_IZV_REKAKLULACIJA_SKL_DOC = New DataTable
            Me.SQL = "MR_IZV_REKAKLULACIJA_SKL_DOC"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            Me.AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            Me.AddParameter("@DOCUMENT_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.DOKUMENT_ID))
            Me.AddParameter("@NO_COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.NO_COMPANY_ID))
            Me.AddParameter("@TAX_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.TAX_ID))

            Me.FillDataTable(MR_IZV_REKAKLULACIJA_SKL_DOC)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Takes only the warehouse from the filter, under the 600-second timeout, and returns the rows
    ''' the procedure selects.
    ''' </summary>
    Public Function RM_IZV_ARTIKLI_NOT_0(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            RM_IZV_ARTIKLI_NOT_0 = New DataTable
            Me.SQL = "RM_IZV_ARTIKLI_NOT_0"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            Me.FillDataTable(RM_IZV_ARTIKLI_NOT_0)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function RM_IZV_REKAP_IZDATNICA_PO_MJESTU_TROSKA(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            RM_IZV_REKAP_IZDATNICA_PO_MJESTU_TROSKA = New DataTable
            Me.SQL = "RM_IZV_REKAP_IZDATNICA_PO_MJESTU_TROSKA"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            Me.AddParameter("@MJESTO_TROSKA", SqlDbType.NVarChar, 70, mod_Global.CheckString(oFilter.MJESTO_TROSKA))
            Me.FillDataTable(RM_IZV_REKAP_IZDATNICA_PO_MJESTU_TROSKA)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function RM_IZV_OBLIGATORY_FILD_INSERT(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            RM_IZV_OBLIGATORY_FILD_INSERT = New DataTable
            Me.SQL = "RM_IZV_OBLIGATORY_FILD_INSERT"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_STOP", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            Me.AddParameter("@ARTIKAL_ID", SqlDbType.Int, 70, mod_Global.CheckInteger(oFilter.ARTIKL_ID))
            Me.AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            Me.AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 50, mod_Global.CheckGUID(oFilter.ContactID))

            Me.FillDataTable(RM_IZV_OBLIGATORY_FILD_INSERT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function RM_IZV_REKAP_UI_GROUP_DOC(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            RM_IZV_REKAP_UI_GROUP_DOC = New DataTable
            Me.SQL = "RM_IZV_REKAP_UI_GROUP_DOC"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_STOP", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            Me.AddParameter("@SKIP_BILL_NC", SqlDbType.Int, 25, oFilter.CHOSED_OPTION)
            Me.AddParameter("@GROUP_BY_GROUP", SqlDbType.Int, 25, oFilter.IS_GROUP_BY)
            Me.FillDataTable(RM_IZV_REKAP_UI_GROUP_DOC)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function RM_IZV_REKAP_UI(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            RM_IZV_REKAP_UI = New DataTable
            Me.SQL = "RM_IZV_REKAP_UI"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_STOP", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            Me.AddParameter("@SKL_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            Me.FillDataTable(RM_IZV_REKAP_UI)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function MR_IZV_REKAKLULACIJA_SKL_DOC_ARTIKLI(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            MR_IZV_REKAKLULACIJA_SKL_DOC_ARTIKLI = New DataTable
            Me.SQL = "MR_IZV_REKAKLULACIJA_SKL_DOC_ARTIKLI"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            Me.AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            Me.AddParameter("@DOCUMENT_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.DOKUMENT_ID))
            Me.AddParameter("@NO_COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.NO_COMPANY_ID))
            Me.AddParameter("@SO_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SO_ID))
            Me.AddParameter("@IS_RACUNI", SqlDbType.Bit, 25, oFilter.IS_RACUNI)
            Me.AddParameter("@AG_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_ID))
            Me.AddParameter("@AGM_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_MAIN_ID))
            Me.AddParameter("@ART_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ARTIKL_ID))

            Me.FillDataTable(MR_IZV_REKAKLULACIJA_SKL_DOC_ARTIKLI)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function MR_IZV_REKAKLULACIJA_GROUP_ARTIKLI(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            MR_IZV_REKAKLULACIJA_GROUP_ARTIKLI = New DataTable
            Me.SQL = "MR_IZV_REKAKLULACIJA_GROUP_ARTIKLI"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            Me.AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            Me.AddParameter("@DOCUMENT_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.DOKUMENT_ID))
            Me.AddParameter("@NO_COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.NO_COMPANY_ID))
            Me.AddParameter("@SO_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SO_ID))
            Me.AddParameter("@ART_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ARTIKL_ID))
            Me.AddParameter("@IS_RACUNI", SqlDbType.Bit, 25, oFilter.IS_RACUNI)
            Me.AddParameter("@AG_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_ID))
            Me.AddParameter("@AGM_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_MAIN_ID))
            Me.AddParameter("@IS_GROUP_BY_PARTNER", SqlDbType.Bit, 25, oFilter.IS_GROUP_BY)

            Me.FillDataTable(MR_IZV_REKAKLULACIJA_GROUP_ARTIKLI)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function EXPORT_SKLAD_DOC_By_Filter(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            EXPORT_SKLAD_DOC_By_Filter = New DataTable
            Me.SQL = "EXPORT_SKLAD_DOC_By_Filter"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            Me.AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            Me.AddParameter("@DOCUMENT_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.DOKUMENT_ID))
            Me.AddParameter("@NO_COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.NO_COMPANY_ID))
            Me.FillDataTable(EXPORT_SKLAD_DOC_By_Filter)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Only the date range is read from the filter. Warehouse and company settings on the filter
    ''' are ignored by this call.
    ''' </summary>
    Public Function RM_IZV_REKAP_PRIMKA_UR(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            RM_IZV_REKAP_PRIMKA_UR = New DataTable
            Me.SQL = "RM_IZV_REKAP_PRIMKA_UR"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))

            Me.FillDataTable(RM_IZV_REKAP_PRIMKA_UR)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function RM_IZV_PRIMKA_OLD_NC_PRICES(iSDZ_ID As Integer) As DataTable
        Try
            Me.Command = Nothing
            RM_IZV_PRIMKA_OLD_NC_PRICES = New DataTable
            Me.SQL = "RM_IZV_PRIMKA_OLD_NC_PRICES"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@SDZ_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(iSDZ_ID))

            Me.FillDataTable(RM_IZV_PRIMKA_OLD_NC_PRICES)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' The method name starts with MR_ but the procedure run is
    ''' RM_IZV_REKAKLULACIJA_PP_MARZA_NABAVA. Only the year is sent, as BigInt.
    ''' </summary>
    Public Function MR_IZV_REKAKLULACIJA_PP_MARZA_NABAVA(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            MR_IZV_REKAKLULACIJA_PP_MARZA_NABAVA = New DataTable
            Me.SQL = "RM_IZV_REKAKLULACIJA_PP_MARZA_NABAVA"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@GODINA", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.YEAR))
            Me.FillDataTable(MR_IZV_REKAKLULACIJA_PP_MARZA_NABAVA)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Identical to the NABAVA reader above except for the procedure name: one year parameter, same
    ''' timeout, rows returned as a DataTable.
    ''' </summary>
    Public Function MR_IZV_REKAKLULACIJA_PP_MARZA_PRODAJA(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            MR_IZV_REKAKLULACIJA_PP_MARZA_PRODAJA = New DataTable
            Me.SQL = "RM_IZV_REKAKLULACIJA_PP_MARZA_PRODAJA"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@GODINA", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.YEAR))
            Me.FillDataTable(MR_IZV_REKAKLULACIJA_PP_MARZA_PRODAJA)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function EXPORT_TELRAVO_SKLDOC_By_Filter(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            EXPORT_TELRAVO_SKLDOC_By_Filter = New DataTable
            Me.SQL = "EXPORT_TELRAVO_SKLDOC_By_Filter"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            Me.AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            Me.AddParameter("@DOCUMENT_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.DOKUMENT_ID))
            Me.AddParameter("@NO_COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.NO_COMPANY_ID))
            Me.AddParameter("@SDZ_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ID))
            Me.FillDataTable(EXPORT_TELRAVO_SKLDOC_By_Filter)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function EXPORT_TELRAVO_TO_SWING(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            EXPORT_TELRAVO_TO_SWING = New DataTable
            Me.SQL = "EXPORT_TELRAVO_TO_SWING"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@SDZ_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ID))
            Me.FillDataTable(EXPORT_TELRAVO_TO_SWING)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function EXPORT_TELRAVO_OFFER_By_Filter(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            EXPORT_TELRAVO_OFFER_By_Filter = New DataTable
            Me.SQL = "EXPORT_TELRAVO_OFFER_By_Filter"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            Me.AddParameter("@OFF_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ID))
            Me.FillDataTable(EXPORT_TELRAVO_OFFER_By_Filter)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function EXPORT_TELRAVO_SO_By_Filter(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            EXPORT_TELRAVO_SO_By_Filter = New DataTable
            Me.SQL = "EXPORT_TELRAVO_SO_By_Filter"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            Me.AddParameter("@SO_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ID))
            Me.FillDataTable(EXPORT_TELRAVO_SO_By_Filter)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function EXPORT_TELRAVO_IVENTURA(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            EXPORT_TELRAVO_IVENTURA = New DataTable
            Me.SQL = "EXPORT_TELRAVO_IVENTURA"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ID))
            Me.FillDataTable(EXPORT_TELRAVO_IVENTURA)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Same single-ID shape as the method above, only the procedure differs.
    ''' </summary>
    Public Function EXPORT_TELRAVO_SN(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            EXPORT_TELRAVO_SN = New DataTable
            Me.SQL = "EXPORT_TELRAVO_SN"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ID))
            Me.FillDataTable(EXPORT_TELRAVO_SN)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function RM_DNEVNIK_SKLADISTA_Get_By_Filter(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            RM_DNEVNIK_SKLADISTA_Get_By_Filter = New DataTable
            Me.SQL = "RM_DNEVNIK_SKLADISTA_Get_By_Filter"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            Me.AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            Me.AddParameter("@USR_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.KorisnikID))
            Me.AddParameter("@DOCUMENT_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.DOKUMENT_ID))
            ' The find string is declared VarChar 50, not the NVarChar that the other text
            ' parameters in this class use, so it is sent as non-Unicode text.
            Me.AddParameter("@FIND_STRING", SqlDbType.VarChar, 50, mod_Global.CheckString(oFilter.FindString))
            Me.AddParameter("@MJESTO_TROSKA_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.MJESTO_TROSKA_ID))
            Me.AddParameter("@HAVE_NC_ZERO", SqlDbType.Bit, 25, mod_Global.CheckInteger(oFilter.HAVE_NC_ZERO))
            Me.FillDataTable(RM_DNEVNIK_SKLADISTA_Get_By_Filter)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function RM_SWING_GetDocumentsToTransfer(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            RM_SWING_GetDocumentsToTransfer = New DataTable
            Me.SQL = "RM_SWING_GetDocumentsToTransfer"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            Me.AddParameter("@DOCUMENT_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.DOKUMENT_ID))
            Me.AddParameter("@SN_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SERVISNI_NALOG_ID))
            Me.AddParameter("@SO_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SO_ID))
            Me.AddParameter("@ONLY_NOT_TRANSFERD", SqlDbType.Bit, 25, mod_Global.CheckInteger(oFilter.ONLY_NOT_TRANSFERD))

            Me.FillDataTable(RM_SWING_GetDocumentsToTransfer)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Here the timeout is set after the parameters. That works because any point after
    ''' InitializeCommand and before FillDataTable takes effect for the query.
    ''' </summary>
    Public Function RM_REKAPITULACIJA_IZLAZ_PRODAJA(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            RM_REKAPITULACIJA_IZLAZ_PRODAJA = New DataTable
            Me.SQL = "RM_REKAPITULACIJA_IZLAZ_PRODAJA"
            Me.InitializeCommand()
            Me.AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            Me.AddParameter("@ARTIKAL_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ARTIKL_ID))
            Me.Command.CommandTimeout = 600
            Me.FillDataTable(RM_REKAPITULACIJA_IZLAZ_PRODAJA)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Sends only warehouse and article, under the 600-second timeout, and returns the rows as a
    ''' DataTable.
    ''' </summary>
    Public Function RM_KarticaMaterijala(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            RM_KarticaMaterijala = New DataTable
            Me.SQL = "RM_KarticaMaterijala"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            Me.AddParameter("@ARTIKAL_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ARTIKL_ID))
            Me.FillDataTable(RM_KarticaMaterijala)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function RM_StanjeSkladista(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            RM_StanjeSkladista = New DataTable
            Me.SQL = "RM_STANJE_BY_FILTER"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            Me.AddParameter("@DATE_TO", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@GROUP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_ID))
            Me.AddParameter("@GROUP_MAIN_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_MAIN_ID))
            Me.AddParameter("@COMPANY_ID_DOBAVLJAC", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.CompanyID_DOBAVLJAC))
            ' ARTIKL_WITH_NORMATIV goes in as Int without a Check call, as do the two
            ' ARTIKL_IS_KOMISIJA parameters in the readers below.
            Me.AddParameter("@ART_WITH_NORMATIV", SqlDbType.Int, 25, oFilter.ARTIKL_WITH_NORMATIV)
            Me.FillDataTable(RM_StanjeSkladista)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    Public Function RM_STANJE_BY_FILTER_NO_NABAVA(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            RM_STANJE_BY_FILTER_NO_NABAVA = New DataTable
            Me.SQL = "RM_STANJE_BY_FILTER_NO_NABAVA"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            Me.AddParameter("@DATE_TO", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@GROUP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_ID))
            Me.AddParameter("@GROUP_MAIN_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_MAIN_ID))
            Me.AddParameter("@COMPANY_ID_DOBAVLJAC", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.CompanyID_DOBAVLJAC))
            Me.AddParameter("@ART_WITH_NORMATIV", SqlDbType.Int, 25, oFilter.ARTIKL_WITH_NORMATIV)
            Me.AddParameter("@ART_IS_KOMISIJA", SqlDbType.Int, 25, oFilter.ARTIKL_IS_KOMISIJA)
            Me.AddParameter("@ACTIVITY", SqlDbType.Int, 15, mod_Global.CheckInteger(oFilter.ACTIVITY))
            Me.AddParameter("@LOKACIJA_ID", SqlDbType.Int, 15, mod_Global.CheckInteger(oFilter.LOKACIJA_ID))

            Me.FillDataTable(RM_STANJE_BY_FILTER_NO_NABAVA)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function RM_STANJE_BY_FILTER_NO_OPEN_NALOG_ARTIKLI(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            RM_STANJE_BY_FILTER_NO_OPEN_NALOG_ARTIKLI = New DataTable
            Me.SQL = "RM_STANJE_BY_FILTER_NO_OPEN_NALOG_ARTIKLI"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            Me.AddParameter("@DATE_TO", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@GROUP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_ID))
            Me.AddParameter("@GROUP_MAIN_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_MAIN_ID))
            Me.AddParameter("@COMPANY_ID_DOBAVLJAC", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.CompanyID_DOBAVLJAC))
            Me.AddParameter("@ART_WITH_NORMATIV", SqlDbType.Int, 25, oFilter.ARTIKL_WITH_NORMATIV)
            Me.AddParameter("@ART_IS_KOMISIJA", SqlDbType.Int, 25, oFilter.ARTIKL_IS_KOMISIJA)
            Me.AddParameter("@ACTIVITY", SqlDbType.Int, 15, mod_Global.CheckInteger(oFilter.ACTIVITY))
            Me.FillDataTable(RM_STANJE_BY_FILTER_NO_OPEN_NALOG_ARTIKLI)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Has exactly the parameter list of RM_STANJE_BY_FILTER_NO_NABAVA, so filter handling is
    ''' identical and only the procedure differs.
    ''' </summary>
    Public Function RM_STANJE_BY_FILTER_NO_NABAVA_ALL_ART(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            RM_STANJE_BY_FILTER_NO_NABAVA_ALL_ART = New DataTable
            Me.SQL = "RM_STANJE_BY_FILTER_NO_NABAVA_ALL_ART"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            Me.AddParameter("@DATE_TO", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@GROUP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_ID))
            Me.AddParameter("@GROUP_MAIN_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_MAIN_ID))
            Me.AddParameter("@COMPANY_ID_DOBAVLJAC", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.CompanyID_DOBAVLJAC))
            Me.AddParameter("@ART_WITH_NORMATIV", SqlDbType.Int, 25, oFilter.ARTIKL_WITH_NORMATIV)
            Me.AddParameter("@ART_IS_KOMISIJA", SqlDbType.Int, 25, oFilter.ARTIKL_IS_KOMISIJA)
            Me.AddParameter("@ACTIVITY", SqlDbType.Int, 15, mod_Global.CheckInteger(oFilter.ACTIVITY))
            Me.AddParameter("@LOKACIJA_ID", SqlDbType.Int, 15, mod_Global.CheckInteger(oFilter.LOKACIJA_ID))

            Me.FillDataTable(RM_STANJE_BY_FILTER_NO_NABAVA_ALL_ART)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Besides the filter, reads two values from mod_Global_FIN.G_RM_POSTAVKE, so those settings
    ''' must be loaded before this runs. Unlike the other stock readers, the cutoff here comes from
    ''' oFilter.DateTo.
    ''' </summary>
    Public Function RM_STANJE_INCLUDE_NORMATIVS(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            RM_STANJE_INCLUDE_NORMATIVS = New DataTable
            Me.SQL = "RM_STANJE_INCLUDE_NORMATIVS"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            ' @SKLADISTE_ID_2 is taken from the global settings rather than the filter. The
            ' warehouse configured there is always sent alongside oFilter.SKLADISTE_ID.
            Me.AddParameter("@SKLADISTE_ID_2", SqlDbType.Int, 25, mod_Global.CheckInteger(mod_Global_FIN.G_RM_POSTAVKE.SER_SKLAD_ID_GOTOVI_PROIZVODI))
            Me.AddParameter("@DATE_TO", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            Me.AddParameter("@GROUP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_ID))
            Me.AddParameter("@GROUP_MAIN_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.GROUP_MAIN_ID))
            Me.AddParameter("@COMPANY_ID_DOBAVLJAC", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.CompanyID_DOBAVLJAC))
            Me.AddParameter("@ACTIVITY", SqlDbType.Int, 15, mod_Global.CheckInteger(oFilter.ACTIVITY))
            ' An unset setting (Date.MinValue) is passed through as is; any other date is moved
            ' one day forward. For example, a setting on the 15th sends the 16th as
            ' @DATE_NORMATIV_FROM.
            If (mod_Global_FIN.G_RM_POSTAVKE.SER_DATE_IZD_REPRO.Equals(Date.MinValue)) Then
                Me.AddParameter("@DATE_NORMATIV_FROM", SqlDbType.DateTime, 25, mod_Global.CheckDate(mod_Global_FIN.G_RM_POSTAVKE.SER_DATE_IZD_REPRO))
            Else
                Me.AddParameter("@DATE_NORMATIV_FROM", SqlDbType.DateTime, 25, mod_Global.CheckDate(mod_Global_FIN.G_RM_POSTAVKE.SER_DATE_IZD_REPRO.AddDays(1)))
            End If

            Me.FillDataTable(RM_STANJE_INCLUDE_NORMATIVS)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    Public Function RM_RekapitulacijaArtikala(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            RM_RekapitulacijaArtikala = New DataTable
            Me.SQL = "RM_RekapitulacijaArtikala"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            Me.AddParameter("@ART_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ARTIKL_ID))
            Me.AddParameter("@DATE_TO", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            Me.AddParameter("@DATE_FROM", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            Me.FillDataTable(RM_RekapitulacijaArtikala)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Takes no parameters but still raises the timeout to 600 seconds before filling the table.
    ''' </summary>
    Public Function RM_IZV_GET_NOT_FACTURED_OTPREMNICE() As DataTable
        Try
            Me.Command = Nothing
            RM_IZV_GET_NOT_FACTURED_OTPREMNICE = New DataTable
            Me.SQL = "RM_IZV_GET_NOT_FACTURED_OTPREMNICE"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.FillDataTable(RM_IZV_GET_NOT_FACTURED_OTPREMNICE)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Fills and returns the rows the procedure selects, so the caller gets a DataTable back from
    ''' this call rather than a scalar. ContactID goes through CheckGUID into a UniqueIdentifier.
    ''' </summary>
    Public Function RM_ASSIGN_NOT_FACTURED_OTPREMNICE_TO_SO(oFilter As BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            RM_ASSIGN_NOT_FACTURED_OTPREMNICE_TO_SO = New DataTable
            Me.SQL = "RM_ASSIGN_NOT_FACTURED_OTPREMNICE_TO_SO"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@DATE_TO", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            Me.AddParameter("@SO_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SO_ID))
            Me.AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            Me.AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 50, mod_Global.CheckGUID(oFilter.ContactID))

            Me.FillDataTable(RM_ASSIGN_NOT_FACTURED_OTPREMNICE_TO_SO)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Sub RM_RECALCULATE_INVENTURA_PRICES_AND_COUNTS_ON_NEW_DATE(oFilter As BASE_FILTER)
        Try
            Me.Command = Nothing
            Me.SQL = "RM_RECALCULATE_INVENTURA_PRICES_AND_COUNTS_ON_NEW_DATE"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 600
            Me.AddParameter("@IVENTURA_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.ID))
            Me.AddParameter("@DATE_INVENTURA", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class
