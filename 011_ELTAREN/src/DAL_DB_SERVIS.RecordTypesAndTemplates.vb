' Data-access methods for EVIDENCIJE kinds (VRSTE), EVIDENCIJE types (TIPOVI) and per-user rights
' on those types, equipment name lists, equipment templates and template properties, with each
' method wrapping one named stored procedure. Every method runs the same sequence on the shared
' SQL and Command members: it sets the procedure name, clears Command, calls InitializeCommand,
' adds parameters, then either fills a new DataTable or DataSet, or calls ExecuteScalar or
' ExecuteStoredProcedure. Because SQL and Command are instance state used by every method, one
' call must finish that sequence before another starts on the same object. Several writes take the
' acting user from mod_Global.G_Korisnik_Logged rather than from their argument. The GUID-keyed
' inserts return the ID the caller already put on the object.
Option Explicit On
Imports DRATATO
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class DAL_DB_SERVIS : Inherits DAL_Common

    Public Function EVIDENCIJE_GetByFilter(oFilter As BASE_FILTER) As DataTable

        Try
            ' Command is cleared and SQL set before InitializeCommand in every method of this
            ' class; the order of those two assignments differs from method to method.
            Command = Nothing
            Dim oReturnTable As New DataTable
            SQL = "EVID_EVIDENCIJE_Get_By_Filter"
            InitializeCommand()
            AddParameter("@EVIDENCIJA_VRSTA_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VRSTA_ID))
            AddParameter("@EVID_VOZILO_ID_OBJ", SqlDbType.Int, 50, CheckInteger(oFilter.VoziloID))
            AddParameter("@EVID_STROJ_ID_OBJ", SqlDbType.Int, 50, CheckInteger(oFilter.STROJ_ID))
            AddParameter("@EVID_USER_ID_OBJ", SqlDbType.Int, 50, CheckInteger(oFilter.USER_ASSIGNED_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))
            AddParameter("@VRSTA_ID", SqlDbType.Int, 25, CheckInteger(oFilter.VRSTA_ID))
            AddParameter("@USR_ID", SqlDbType.Int, 25, CheckInteger(oFilter.USER_ASSIGNED_ID))
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, CheckInteger(oFilter.CompanyID))
            AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 25, CheckGUID(oFilter.ContactID))

            AddParameter("@TIP_ID", SqlDbType.Int, 25, CheckInteger(oFilter.TIP_ID))
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            AddParameter("@INDEX", SqlDbType.NVarChar, 50, CheckInteger(oFilter.INDEX))

            ' The returned table is the instance created at the top of the method, so a successful
            ' call never returns Nothing, even when the procedure yields no rows.
            FillDataTable(oReturnTable)

            Return oReturnTable

        Catch ex As Exception
            ' Callers get a plain Exception that carries the original message and the original's
            ' InnerException. The caught exception itself is not kept, so its type (for example
            ' SqlException) and its stack trace are not available higher up. Every method in this
            ' class uses this same pattern.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Lists all EVIDENCIJE kinds. No parameters are added, so the result cannot be narrowed here.
    ''' </summary>
    Public Function EVIDENCIJE_VRSTE_GetAll() As DataTable

        Try
            Dim oReturnTable As New DataTable

            SQL = "EVID_EVIDENCIJE_VRSTE_GetAll"
            Command = Nothing
            InitializeCommand()
            FillDataTable(oReturnTable)

            Return oReturnTable

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Inserts a kind and returns the value from ExecuteScalar, converted to Integer on return.
    ''' NAZIV and PERIOD_COUNT_DANA are bound as given, without a Check helper, while TIP_ID goes
    ''' through CheckInteger.
    ''' </summary>
    Public Function EVIDENCIJE_VRSTE_Insert(oVrsta As cls_EVIDENCIJA_VRSTA) As Integer
        Try
            Command = Nothing
            SQL = "EVID_EVIDENCIJE_VRSTE_Insert"
            InitializeCommand()
            AddParameter("@EV_NAZIV", SqlDbType.NVarChar, 50, oVrsta.NAZIV)
            AddParameter("@EV_ET_ID", SqlDbType.Int, 50, CheckInteger(oVrsta.TIP_ID))
            AddParameter("@EV_PERIOD_COUNT_DANA", SqlDbType.Int, 50, oVrsta.PERIOD_COUNT_DANA)
            ' The prefix is never read from oVrsta: Insert and Update both send the same fixed
            ' CheckString("") value.
            AddParameter("@EV_PREFIX", SqlDbType.NVarChar, 10, CheckString(""))

            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function EVIDENCIJE_VRSTE_Update(oVrsta As cls_EVIDENCIJA_VRSTA) As Integer
        Try
            Command = Nothing
            SQL = "EVID_EVIDENCIJE_VRSTE_Update"
            InitializeCommand()
            AddParameter("@EV_NAZIV", SqlDbType.NVarChar, 50, oVrsta.NAZIV)
            AddParameter("@EV_ID", SqlDbType.Int, 50, CheckInteger(oVrsta.ID))
            AddParameter("@EV_ET_ID", SqlDbType.Int, 50, CheckInteger(oVrsta.TIP_ID))
            AddParameter("@EV_PERIOD_COUNT_DANA", SqlDbType.Int, 50, oVrsta.PERIOD_COUNT_DANA)
            AddParameter("@EV_PREFIX", SqlDbType.NVarChar, 10, CheckString(""))

            Return ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function EVIDENCIJE_VRSTE_GetByID(iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim oReturnTable As New DataTable
            SQL = "EVID_EVIDENCIJE_VRSTE_GetByID"
            InitializeCommand()
            AddParameter("@EV_ID", SqlDbType.Int, 15, iID)

            FillDataTable(oReturnTable)

            Return oReturnTable

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes a kind by its integer key and returns the scalar result converted to Integer.
    ''' </summary>
    Public Function EVIDENCIJE_VRSTE_Delete(iID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "EVID_EVIDENCIJE_VRSTE_Delete"
            InitializeCommand()
            AddParameter("@EV_ID", SqlDbType.Int, 15, iID)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    Public Function EVIDENCIJE_TIPOVI_GetAll() As DataTable

        Try
            Dim oReturnTable As New DataTable

            SQL = "EVID_EVIDENCIJE_TIPOVI_GetAll"
            Command = Nothing
            InitializeCommand()
            FillDataTable(oReturnTable)

            Return oReturnTable

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' No user or filter parameter is added. Any per-user selection implied by the name happens
    ''' inside the procedure.
    ''' </summary>
    Public Function EVIDENCIJE_TIPOVI_GetForUsersRights() As DataTable

        Try
            Dim oReturnTable As New DataTable

            SQL = "EVID_EVIDENCIJE_TIPOVI_GetForUsersRights"
            Command = Nothing
            InitializeCommand()
            FillDataTable(oReturnTable)

            Return oReturnTable

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Adds one user-right row linking an EVIDENCIJE type to a user. CanAdministrate is bound to
    ''' the Bit parameter as is, without a Check helper. The scalar result is returned as Integer.
    ''' </summary>
    Public Function EVIDENCIJE_TIPOVI_USERS_Insert(oImput As cls_EvidType_UrerRight) As Integer
        Try
            Command = Nothing
            SQL = "EVID_EVIDENCIJE_TIPOVI_USERS_Insert"
            InitializeCommand()
            AddParameter("@ETU_ET_ID", SqlDbType.Int, 50, CheckInteger(oImput.EVIDENCIJA_TIP_ID))
            AddParameter("@ETU_USR_ID", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID))
            AddParameter("@ETU_CAN_ADMINISTRATE", SqlDbType.Bit, 50, (oImput.CanAdministrate))

            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Rewrites all four columns of an existing right row identified by ETU_ID. Whatever the
    ''' procedure returns is discarded because this is a Sub.
    ''' </summary>
    Public Sub EVIDENCIJE_TIPOVI_USERS_Update(oImput As cls_EvidType_UrerRight)
        Try
            Command = Nothing
            SQL = "EVID_EVIDENCIJE_TIPOVI_USERS_Update"
            InitializeCommand()


            AddParameter("@ETU_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            AddParameter("@ETU_ET_ID", SqlDbType.Int, 50, CheckInteger(oImput.EVIDENCIJA_TIP_ID))
            AddParameter("@ETU_USR_ID", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID))
            AddParameter("@ETU_CAN_ADMINISTRATE", SqlDbType.Bit, 50, (oImput.CanAdministrate))

            ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Function EVIDENCIJE_TIPOVI_USERS_GetByEvidType_ID(oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            Dim oReturnTable As New DataTable
            SQL = "EVID_EVIDENCIJE_TIPOVI_USERS_GetByEvidType_ID"
            InitializeCommand()
            ' TIP_ID is bound as is, without CheckInteger, unlike the equivalent filter fields in
            ' EVIDENCIJE_GetByFilter.
            AddParameter("@ET_ID", SqlDbType.Int, 15, oFilter.TIP_ID)

            FillDataTable(oReturnTable)


            Return oReturnTable

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function EVIDENCIJE_TIPOVI_USERS_GetByID(iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim oReturnTable As New DataTable
            SQL = "EVID_EVIDENCIJE_TIPOVI_USERS_GetByID"
            InitializeCommand()
            AddParameter("@ETU_ID", SqlDbType.Int, 15, iID)

            FillDataTable(oReturnTable)


            Return oReturnTable

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Deletes a right row by key. The ExecuteScalar result is discarded.
    ''' </summary>
    Public Sub EVIDENCIJE_TIPOVI_USERS_Delete(iID As Integer)
        Try
            Command = Nothing
            SQL = "EVID_EVIDENCIJE_TIPOVI_USERS_Delete"
            InitializeCommand()

            AddParameter("@ETU_ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Function EQUIPMENTS_GetDocumentCountsByEquipmentID(m_Template_id As Guid) As DataTable

        Try
            Command = Nothing
            Dim oReturnTable As New DataTable
            SQL = "EQUIPMENT_GetDocumentCountsByEquipmentID"
            InitializeCommand()
            AddParameter("@EQ_ID", SqlDbType.UniqueIdentifier, 50, m_Template_id)


            FillDataTable(oReturnTable)
            Return oReturnTable

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function EQUIPMENT_NAMES_LIST_GetAll() As DataTable

        Try
            Command = Nothing
            Dim oReturnTable As New DataTable
            SQL = "EQUIPMENT_NAMES_LIST_GetAll"
            InitializeCommand()


            FillDataTable(oReturnTable)
            Return oReturnTable

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Returns the name-list row for one integer key as a DataTable, or a table with no rows if
    ''' nothing matches.
    ''' </summary>
    Public Function EQUIPMENT_NAMES_LIST_GetByID(iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim oReturnTable As New DataTable
            SQL = "EQUIPMENT_NAMES_LIST_GetByID"
            InitializeCommand()
            AddParameter("@ENL_ID", SqlDbType.Int, 15, iID)

            FillDataTable(oReturnTable)
            Return oReturnTable

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Creates a name-list entry from NAME and TYPE_ID and returns the scalar result converted to
    ''' Integer.
    ''' </summary>
    Public Function EQUIPMENT_NAMES_LIST_Insert(oImput As EQ_EquipmentNameListItem) As Integer
        Try
            SQL = "EQUIPMENT_NAMES_LIST_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@ENL_NAME", SqlDbType.NVarChar, 50, CheckString(oImput.NAME))
            AddParameter("@ENL_TYPE_ID", SqlDbType.Int, 8, CheckInteger(oImput.TYPE_ID))
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Only ID and NAME are sent, so TYPE_ID, which Insert sets, cannot be changed through this
    ''' method.
    ''' </summary>
    Public Function EQUIPMENT_NAMES_LIST_Update(oImput As EQ_EquipmentNameListItem) As Integer
        Try
            SQL = "EQUIPMENT_NAMES_LIST_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@ENL_ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))
            AddParameter("@ENL_NAME", SqlDbType.NVarChar, 50, CheckString(oImput.NAME))

            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes a name-list entry. The ExecuteScalar result is discarded.
    ''' </summary>
    Public Sub EQUIPMENT_NAMES_LIST_Delete(iID As Integer)
        Try
            Command = Nothing
            SQL = "EQUIPMENT_NAMES_LIST_Delete"
            InitializeCommand()
            AddParameter("@ENL_ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    #Region "EQUIPMENT_TEMPLATES"

    ''' <summary>
    ''' Lists all equipment templates as a single DataTable, with no parameters.
    ''' </summary>
    Public Function EQUIPMENT_TEMPLATES_GetAll() As DataTable

        Try
            Command = Nothing
            Dim oReturnTable As New DataTable
            SQL = "EQUIPMENT_TEMPLATES_GetAll"
            InitializeCommand()


            FillDataTable(oReturnTable)
            Return oReturnTable

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns a DataSet rather than a DataTable, filled under the name "dt", for one template
    ''' GUID.
    ''' </summary>
    Public Function EQUIPMENT_TEMPLATES_GetByID(iID As Guid) As DataSet
        Try
            Command = Nothing
            Dim oReturnTable As New DataSet
            SQL = "EQUIPMENT_TEMPLATES_GetByID"
            InitializeCommand()
            AddParameter("@ET_ID", SqlDbType.UniqueIdentifier, 15, iID)

            FillDataSet(oReturnTable, "dt")
            Return oReturnTable

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Takes no key. The procedure alone decides which template is the main one, and the result is
    ''' filled under "dt" like GetByID.
    ''' </summary>
    Public Function EQUIPMENT_TEMPLATES_GeMainTemplate() As DataSet
        Try
            Command = Nothing
            Dim oReturnTable As New DataSet
            SQL = "EQUIPMENT_TEMPLATES_GetMainTemplate"
            InitializeCommand()

            FillDataSet(oReturnTable, "dt")
            Return oReturnTable

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    Public Function EQUIPMENT_TEMPLATES_Insert(oImput As EQ_EquipmentTemplate) As Guid
        Try
            SQL = "EQUIPMENT_TEMPLATES_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@ET_ID", SqlDbType.UniqueIdentifier, 8, CheckGUID(oImput.ID))
            AddParameter("@ET_NAME", SqlDbType.NVarChar, 50, CheckString(oImput.NAME))
            AddParameter("@ET_TYPE_ID", SqlDbType.Int, 8, CheckInteger(oImput.TYPE_ID))
            AddParameter("@ET_ACTIVE", SqlDbType.Bit, 8, oImput.IS_ACTIVE)
            AddParameter("@ET_USER_ID_CREATED", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID_CREATED))
            AddParameter("@ET_DATE_CREATED", SqlDbType.DateTime, 8, oImput.DATE_CREATED)
            ExecuteScalar()
            Return oImput.ID
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Sends only ID, NAME and IS_ACTIVE from the argument. TYPE_ID, USER_ID_CREATED and
    ''' DATE_CREATED are not passed, so they keep their inserted values as far as this call goes.
    ''' </summary>
    Public Function EQUIPMENT_TEMPLATES_Update(oImput As EQ_EquipmentTemplate) As Integer
        Try
            SQL = "EQUIPMENT_TEMPLATES_Update"
            Command = Nothing
            InitializeCommand()

            AddParameter("@ET_ID", SqlDbType.UniqueIdentifier, 8, CheckGUID(oImput.ID))
            AddParameter("@ET_NAME", SqlDbType.NVarChar, 50, CheckString(oImput.NAME))
            AddParameter("@ET_ACTIVE", SqlDbType.Bit, 8, oImput.IS_ACTIVE)
            ' The acting user comes from the global logged-in user, not from oImput. If
            ' G_Korisnik_Logged is Nothing, reading .ID throws before any procedure runs, and the
            ' Catch rewraps that as a plain Exception.
            AddParameter("@USER_ID", SqlDbType.Int, 8, mod_Global.G_Korisnik_Logged.ID)


            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Deletes a template by GUID and passes the global logged-in user's ID. That user must be set,
    ''' as in Update.
    ''' </summary>
    Public Sub EQUIPMENT_TEMPLATES_Delete(gID As Guid)
        Try
            Command = Nothing
            SQL = "EQUIPMENT_TEMPLATES_Delete"
            InitializeCommand()
            AddParameter("@ET_ID", SqlDbType.UniqueIdentifier, 15, gID)
            AddParameter("@USER_ID", SqlDbType.Int, 8, mod_Global.G_Korisnik_Logged.ID)
            ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    #End Region

    #Region "EQUIPMENT_TEMPLATE_PROPERTIES"

    ''' <summary>
    ''' Fetches one property by its GUID into a DataSet under the name "DS", unlike the "dt" name
    ''' used for templates.
    ''' </summary>
    Public Function EQUIPMENT_TEMPLATE_PROPERTIES_GetBY_ID(iID As Guid) As DataSet
        Try
            Command = Nothing
            Dim oReturnTable As New DataSet
            SQL = "EQUIPMENT_TEMPLATE_PROPERTIES_GetBY_ID"
            InitializeCommand()
            AddParameter("@ETP_ID", SqlDbType.UniqueIdentifier, 15, iID)

            FillDataSet(oReturnTable, "DS")
            Return oReturnTable

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns all properties belonging to one template GUID as a DataTable.
    ''' </summary>
    Public Function EQUIPMENT_TEMPLATE_PROPERTIES_GetByTemplate_ID(iID As Guid) As DataTable
        Try
            Command = Nothing
            Dim oReturnTable As New DataTable
            SQL = "EQUIPMENT_TEMPLATE_PROPERTIES_GetByTemplate_ID"
            InitializeCommand()
            AddParameter("@TEMPLATE_ID", SqlDbType.UniqueIdentifier, 15, iID)

            FillDataTable(oReturnTable)
            Return oReturnTable

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' As with template insert, the caller's oImput.ID is returned and the scalar result is
    ''' dropped. TEMPLATE_ID attaches the property to its template, and ORDER is bound as is,
    ''' without a Check helper.
    ''' </summary>
    Public Function EQUIPMENT_TEMPLATE_PROPERTIES_Insert(oImput As EQ_EquipmentTemplateProperty) As Guid
        Try
            SQL = "EQUIPMENT_TEMPLATE_PROPERTIES_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@ETP_ID", SqlDbType.UniqueIdentifier, 8, CheckGUID(oImput.ID))
            AddParameter("@ETP_ET_ID", SqlDbType.UniqueIdentifier, 8, CheckGUID(oImput.TEMPLATE_ID))
            AddParameter("@ETP_NAME", SqlDbType.NVarChar, 50, CheckString(oImput.NAME))
            AddParameter("@ETP_TYPE_ID", SqlDbType.Int, 8, CheckInteger(oImput.TYPE_ID))
            AddParameter("@ETP_IS_ACTIVE", SqlDbType.Bit, 8, oImput.IS_ACTIVE)
            AddParameter("@ETP_IS_UNIQUE", SqlDbType.Bit, 8, oImput.IS_UNIQUE)
            AddParameter("@ETP_IS_MANDATORY", SqlDbType.Bit, 8, oImput.IS_MANDATORY)
            AddParameter("@ETP_USER_ID_CREATED", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID_CREATED))
            AddParameter("@ETP_DATE_CREATED", SqlDbType.DateTime, 8, oImput.DATE_CREATED)
            AddParameter("@ETP_ORDER", SqlDbType.Int, 8, oImput.ORDER)
            ExecuteScalar()
            Return oImput.ID
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' TEMPLATE_ID, USER_ID_CREATED and DATE_CREATED are not sent, so an update cannot move a
    ''' property to another template. The acting user is taken from the global logged-in user, and
    ''' the scalar result is returned as Integer.
    ''' </summary>
    Public Function EQUIPMENT_TEMPLATE_PROPERTIES_Update(oImput As EQ_EquipmentTemplateProperty) As Integer
        Try
            SQL = "EQUIPMENT_TEMPLATE_PROPERTIES_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@ETP_ID", SqlDbType.UniqueIdentifier, 8, CheckGUID(oImput.ID))
            AddParameter("@ETP_NAME", SqlDbType.NVarChar, 50, CheckString(oImput.NAME))
            AddParameter("@ETP_TYPE_ID", SqlDbType.Int, 8, CheckInteger(oImput.TYPE_ID))
            AddParameter("@ETP_IS_ACTIVE", SqlDbType.Bit, 8, oImput.IS_ACTIVE)
            AddParameter("@ETP_IS_UNIQUE", SqlDbType.Bit, 8, oImput.IS_UNIQUE)
            AddParameter("@ETP_IS_MANDATORY", SqlDbType.Bit, 8, oImput.IS_MANDATORY)
            AddParameter("@USER_ID", SqlDbType.Int, 8, mod_Global.G_Korisnik_Logged.ID)
            AddParameter("@ETP_ORDER", SqlDbType.Int, 8, oImput.ORDER)
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Deletes a property by GUID together with the global logged-in user's ID. The ExecuteScalar
    ''' result is discarded.
    ''' </summary>
    Public Sub EQUIPMENT_TEMPLATE_PROPERTIES_Delete(gID As Guid)
        Try
            Command = Nothing
            SQL = "EQUIPMENT_TEMPLATE_PROPERTIES_Delete"
            InitializeCommand()
            AddParameter("@ETP_ID", SqlDbType.UniqueIdentifier, 15, gID)

            AddParameter("@USER_ID", SqlDbType.Int, 8, mod_Global.G_Korisnik_Logged.ID)
            ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    #End Region

End Class
