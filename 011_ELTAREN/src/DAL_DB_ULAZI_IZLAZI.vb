' Wraps the stored procedures for entry and exit records and the reports built on them, each
' method a thin call through the inherited DAL_Common members. Every method runs the same
' sequence: set SQL to a procedure name, clear Command, call InitializeCommand, add parameters,
' then run ExecuteScalar or FillDataTable. SQL and Command are members shared by the whole
' instance, so calls on one instance must run one after another and never overlap. Every method
' catches any error and throws a plain Exception carrying the original message and the original's
' inner exception, so callers get neither the original exception type nor the original exception
' object.
Imports System.Data.SqlClient
Public Class DAL_DB_ULAZI_IZLAZI
    Inherits DRATATO.DAL_Common

#Region "BASE"
    ''' <summary>
    ''' Hands the connection string to DAL_Common, which owns the connection used by every call
    ''' below.
    ''' </summary>
    Public Sub New(ConString As String)
        MyBase.New(ConString)
    End Sub

    ''' <summary>
    ''' Overloads the base Dispose by signature and only forwards to it, so disposing through this
    ''' type or through DAL_Common has the same effect.
    ''' </summary>
    Public Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub
#End Region

    ''' <summary>
    ''' Creates one entry or exit row from a UI_Item, passing its actual and planned start and stop
    ''' dates, both contact GUIDs, member id, creating user and description, and returns whatever
    ''' scalar the procedure selects, converted to Integer.
    ''' </summary>
    Public Function ULAZI_IZLAZI_Insert(ByVal oItem As UI_Item) As Integer
        Try
            Me.SQL = "MEM_ULAZI_IZLAZI_Insert"
            Me.Command = Nothing
            Me.InitializeCommand()

            Me.AddParameter("@UI_DATE_START", SqlDbType.DateTime, 15, DRATATO.mod_Global.CheckDate(oItem.DATUM_START))
            Me.AddParameter("@UI_DATE_END", SqlDbType.DateTime, 15, DRATATO.mod_Global.CheckDate(oItem.DATUM_STOP))
            Me.AddParameter("@UI_DATE_PLAN_START", SqlDbType.DateTime, 15, DRATATO.mod_Global.CheckDate(oItem.DATUM_START_PLANED))
            Me.AddParameter("@UI_DATE_PLAN_END", SqlDbType.DateTime, 15, DRATATO.mod_Global.CheckDate(oItem.DATUM_STOP_PLANED))
            Me.AddParameter("@UI_CONTACT_ID", SqlDbType.UniqueIdentifier, 100, DRATATO.mod_Global.CheckGUID(oItem.CONTACT_ID))
            Me.AddParameter("@UI_CONTACT_MAJOR_ID", SqlDbType.UniqueIdentifier, 100, DRATATO.mod_Global.CheckGUID(oItem.CONTACT_ID_MAJOR))
            Me.AddParameter("@UI_MEM_ID", SqlDbType.BigInt, 15, DRATATO.mod_Global.CheckInteger(oItem.MEM_ID))
            ' The type id is not taken from the item and is sent as 0 on every insert; Update does
            ' the same.
            Me.AddParameter("@UI_TYPE_ID", SqlDbType.Int, 15, DRATATO.mod_Global.CheckInteger(0))
            Me.AddParameter("@UI_USER_ID_CREATED", SqlDbType.Int, 15, DRATATO.mod_Global.CheckInteger(oItem.USER_ID_CREATED))
            Me.AddParameter("@UI_DESCRIPTION", SqlDbType.NVarChar, 1000, DRATATO.mod_Global.CheckString(oItem.OPIS))
            ' ExecuteScalar's result is returned as the Integer result, so the procedure's first
            ' selected value decides what callers get back.
            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Records an entry or exit identified by a card identification string instead of a member id,
    ''' together with a sync id, a description, a date and the terminal's address, and returns the
    ''' procedure's scalar as an Integer.
    ''' </summary>
    Public Function ULAZI_IZLAZI_SNACK_SINC(ByVal iUSER_ID_CREATED As Integer, ByVal sCardIdntification As String, ByVal iSincID As Integer, ByVal sOPIS As String, ByVal datDATUM As Date, ByVal _TerminalAddress As String) As Integer
        Try
            Me.SQL = "MEM_ULAZI_IZLAZI_SNACK_SINC"
            Me.Command = Nothing
            Me.InitializeCommand()

            Me.AddParameter("@UI_USER_ID_CREATED", SqlDbType.Int, 15, DRATATO.mod_Global.CheckInteger(iUSER_ID_CREATED))
            Me.AddParameter("@MEM_IDENTIFICATION", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(sCardIdntification))
            Me.AddParameter("@UI_DESCRIPTION", SqlDbType.NVarChar, 1000, DRATATO.mod_Global.CheckString(sOPIS))
            Me.AddParameter("@UI_DATE", SqlDbType.DateTime, 15, DRATATO.mod_Global.CheckDate(datDATUM))
            Me.AddParameter("@UI_SINC_ID", SqlDbType.Int, 15, DRATATO.mod_Global.CheckInteger(iSincID))
            ' The terminal address goes to @TERMINAL_ADDRESS here, while ULAZI_IZLAZI_ISAPI_SINC
            ' sends the same kind of argument as @TERMINAL_IP.
            Me.AddParameter("@TERMINAL_ADDRESS", SqlDbType.VarChar, 50, DRATATO.mod_Global.CheckString(_TerminalAddress))
            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Like ULAZI_IZLAZI_SNACK_SINC but without a sync id or description; only the creating user,
    ''' card identification, date and terminal address reach the procedure.
    ''' </summary>
    Public Function ULAZI_IZLAZI_ISAPI_SINC(ByVal iUSER_ID_CREATED As Integer, ByVal sCardIdntification As String, ByVal datDATUM As Date, ByVal _TerminalAddress As String) As Integer
        Try
            Me.SQL = "MEM_ULAZI_IZLAZI_ISAPI_SINC"
            Me.Command = Nothing
            Me.InitializeCommand()

            Me.AddParameter("@UI_USER_ID_CREATED", SqlDbType.Int, 15, DRATATO.mod_Global.CheckInteger(iUSER_ID_CREATED))
            Me.AddParameter("@MEM_IDENTIFICATION", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(sCardIdntification))
            Me.AddParameter("@UI_DATE", SqlDbType.DateTime, 15, DRATATO.mod_Global.CheckDate(datDATUM))
            Me.AddParameter("@TERMINAL_IP", SqlDbType.VarChar, 50, DRATATO.mod_Global.CheckString(_TerminalAddress))
            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function ULAZI_IZLAZI_Update(ByVal oItem As UI_Item) As Integer
        Try
            Me.SQL = "MEM_ULAZI_IZLAZI_Update"
            Me.Command = Nothing
            Me.InitializeCommand()

            Me.AddParameter("@UI_ID", SqlDbType.Int, 15, DRATATO.mod_Global.CheckInteger(oItem.ID))
            Me.AddParameter("@UI_DATE_START", SqlDbType.DateTime, 15, DRATATO.mod_Global.CheckDate(oItem.DATUM_START))
            Me.AddParameter("@UI_DATE_END", SqlDbType.DateTime, 15, DRATATO.mod_Global.CheckDate(oItem.DATUM_STOP))
            Me.AddParameter("@UI_DATE_PLAN_START", SqlDbType.DateTime, 15, DRATATO.mod_Global.CheckDate(oItem.DATUM_START_PLANED))
            Me.AddParameter("@UI_DATE_PLAN_END", SqlDbType.DateTime, 15, DRATATO.mod_Global.CheckDate(oItem.DATUM_STOP_PLANED))
            Me.AddParameter("@UI_CONTACT_ID", SqlDbType.UniqueIdentifier, 100, DRATATO.mod_Global.CheckGUID(oItem.CONTACT_ID))
            Me.AddParameter("@UI_CONTACT_MAJOR_ID", SqlDbType.UniqueIdentifier, 100, DRATATO.mod_Global.CheckGUID(oItem.CONTACT_ID_MAJOR))
            Me.AddParameter("@UI_MEM_ID", SqlDbType.BigInt, 15, DRATATO.mod_Global.CheckInteger(oItem.MEM_ID))
            Me.AddParameter("@UI_TYPE_ID", SqlDbType.Int, 15, DRATATO.mod_Global.CheckInteger(0))
            Me.AddParameter("@UI_USER_ID_CREATED", SqlDbType.Int, 15, DRATATO.mod_Global.CheckInteger(oItem.USER_ID_CREATED))
            Me.AddParameter("@UI_DESCRIPTION", SqlDbType.NVarChar, 1000, DRATATO.mod_Global.CheckString(oItem.OPIS))
            ' The scalar from the update procedure is discarded; the method returns the caller's
            ' own oItem.ID, so for an item with ID 42 the result is 42 whatever the procedure
            ' selects.
            Me.ExecuteScalar()
            Return oItem.ID
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns the rows the procedure yields for one id in a new DataTable, which stays empty if
    ''' the procedure returns no rows.
    ''' </summary>
    Public Function ULAZI_IZLAZI_GetByID(ByVal iID As Integer) As DataTable
        Try
            ULAZI_IZLAZI_GetByID = New DataTable
            Me.SQL = "MEM_ULAZI_IZLAZI_GetByID"
            Me.Command = Nothing
            Me.InitializeCommand()
            ' The id goes to the procedure as given, without the CheckInteger call used for the
            ' other integer parameters.
            Me.AddParameter("@ID", SqlDbType.Int, 15, iID)
            Me.FillDataTable(ULAZI_IZLAZI_GetByID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function ULAZI_IZLAZI_Delete(ByVal iID As Integer) As Integer
        Try
            Me.Command = Nothing
            Me.SQL = "MEM_ULAZI_IZLAZI_Delete"
            Me.InitializeCommand()
            Me.AddParameter("@UI_ID", SqlDbType.Int, 15, iID)
            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Lists entries and exits for a BASE_FILTER, sending its date range, membership card id,
    ''' INDEX, search text and membership type id; the filter must not be Nothing, since every
    ''' parameter reads one of its members.
    ''' </summary>
    Public Function ULAZI_IZLAZI_GetFILTER(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            ULAZI_IZLAZI_GetFILTER = New DataTable
            Me.SQL = "MEM_ULAZI_IZLAZI_GetFILTER"
            Me.InitializeCommand()
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            Me.AddParameter("@MEM_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.CLANSKA_ISKAZNICA_ID))
            Me.AddParameter("@INDEX", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.INDEX))
            Me.AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oFilter.FindString))
            Me.AddParameter("@MEM_MTY_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.CLANARINA_TIP_ID))
            Me.FillDataTable(ULAZI_IZLAZI_GetFILTER)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Reads the same date range and card id as ULAZI_IZLAZI_GetFILTER plus a contact GUID, and
    ''' returns the procedure's result set as a DataTable instead of a scalar.
    ''' </summary>
    Public Function ULAZI_IZLAZI_GET_COUNT_BY_FILTER(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            ULAZI_IZLAZI_GET_COUNT_BY_FILTER = New DataTable
            Me.SQL = "MEM_ULAZI_IZLAZI_GET_COUNT_BY_FILTER"
            Me.InitializeCommand()
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            Me.AddParameter("@MEM_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.CLANSKA_ISKAZNICA_ID))
            Me.AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 25, DRATATO.mod_Global.CheckGUID(oFilter.ContactID))
            Me.FillDataTable(ULAZI_IZLAZI_GET_COUNT_BY_FILTER)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Quick entry from a typed or scanned card identification: only FindString is read from the
    ''' filter, and the other values come from global state at the moment of the call.
    ''' </summary>
    Public Function ULAZI_QUICK(ByVal oFilter As DRATATO.BASE_FILTER) As Integer
        Try
            Me.Command = Nothing
            Me.SQL = "MEM_ULAZI_IZLAZI_QUICK"
            Me.InitializeCommand()
            Me.AddParameter("@MEM_IDENTIFICATION", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oFilter.FindString))
            ' The creating user is whoever is stored in G_Korisnik_Logged, so that global must be
            ' set before this runs.
            Me.AddParameter("@UI_USER_ID_CREATED", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(DRATATO.mod_Global.G_Korisnik_Logged.ID))
            ' Now() is the local clock at the moment of the call, so the recorded time is when
            ' this method runs, not any time held in the filter.
            Me.AddParameter("@UI_DATE", SqlDbType.DateTime, 25, Now())
            ' @SET_END takes the membership setting REGISTER_ONLY_ENTERANCE as it stands when
            ' called; with that setting True the bit sent is True, and with it False the bit is
            ' False.
            Me.AddParameter("@SET_END", SqlDbType.Bit, 25, mod_Global_FIN.G_POSTAVKE_MEMBERSHIP.REGISTER_ONLY_ENTERANCE)
            Return Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Daily visit report: along with the date range it passes TimeFrom and TimeTo as separate
    ''' DateTime values, so the procedure receives the day range and the time window as distinct
    ''' parameters.
    ''' </summary>
    Public Function IZV_POSJETE_PO_DANIMA(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            IZV_POSJETE_PO_DANIMA = New DataTable
            Me.SQL = "MEM_IZV_POSJETE_PO_DANIMA"
            Me.Command = Nothing
            Me.InitializeCommand()
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            Me.AddParameter("@TIME_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.TimeFrom))
            Me.AddParameter("@TIME_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.TimeTo))
            Me.FillDataTable(IZV_POSJETE_PO_DANIMA)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Per-member visit report with only the date range; unlike the other report calls, the
    ''' procedure name carries no MEM_ prefix.
    ''' </summary>
    Public Function IZV_POSJETE_PO_CLANOVIMA(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            IZV_POSJETE_PO_CLANOVIMA = New DataTable
            Me.SQL = "IZV_POSJETE_PO_CLANOVIMA"
            Me.Command = Nothing
            Me.InitializeCommand()
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            Me.FillDataTable(IZV_POSJETE_PO_CLANOVIMA)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Debtor list filtered only by membership type id; every other filter member is ignored.
    ''' </summary>
    Public Function IZV_MEM_ZADUZENJA_GetDuznici(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            IZV_MEM_ZADUZENJA_GetDuznici = New DataTable
            Me.SQL = "MEM_ZADUZENJA_GetDuznici"
            Me.Command = Nothing
            Me.InitializeCommand()
            Me.AddParameter("@MEM_MTY_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.CLANARINA_TIP_ID))
            Me.FillDataTable(IZV_MEM_ZADUZENJA_GetDuznici)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Detailed charges report, filtered by date range, card id, membership type, company id,
    ''' search text and an index chosen from the filter.
    ''' </summary>
    Public Function MEM_IZV_CLANOVI_ZADUZENJA_DETAIL(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable

        Try

            Me.Command = Nothing

            MEM_IZV_CLANOVI_ZADUZENJA_DETAIL = New DataTable
            Me.SQL = "MEM_IZV_CLANOVI_ZADUZENJA_DETAIL"
            Me.InitializeCommand()

            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            Me.AddParameter("@MEM_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.CLANSKA_ISKAZNICA_ID))

            Me.AddParameter("@MEM_MTY_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.CLANARINA_TIP_ID))
            Me.AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, DRATATO.mod_Global.CheckInteger(oFilter.CompanyID))

            ' The index depends on IS_OZ: with IS_OZ True and OZ_INDEX 3 the procedure gets @INDEX
            ' 3, but with IS_OZ False it gets 0 even if OZ_INDEX is 3; the INDEX member is not
            ' read here.
            If oFilter.IS_OZ = True Then
                ' OZ_INDEX is passed directly, without the CheckInteger call used on the other
                ' branch.
                Me.AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.OZ_INDEX)
            Else
                Me.AddParameter("@INDEX", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(0))
            End If

            Me.AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oFilter.FindString))

            Me.FillDataTable(MEM_IZV_CLANOVI_ZADUZENJA_DETAIL)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function


    Public Function MEM_IZV_CLANOVI_ZADUZENJA_GROUP(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Me.Command = Nothing
            MEM_IZV_CLANOVI_ZADUZENJA_GROUP = New DataTable
            Me.SQL = "MEM_IZV_CLANOVI_ZADUZENJA_GROUP"
            Me.InitializeCommand()

            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            Me.AddParameter("@MEM_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.CLANSKA_ISKAZNICA_ID))

            Me.AddParameter("@MEM_MTY_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.CLANARINA_TIP_ID))
            Me.AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, DRATATO.mod_Global.CheckInteger(oFilter.CompanyID))
            Me.AddParameter("@INDEX", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.INDEX))
            Me.AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oFilter.FindString))
            Me.FillDataTable(MEM_IZV_CLANOVI_ZADUZENJA_GROUP)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function



End Class
