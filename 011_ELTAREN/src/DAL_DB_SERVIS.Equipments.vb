' Wraps stored procedures for equipment template property values, equipment records and their
' property values, and a sync table list, returning DataTables, DataSets, GUIDs or scalar results.
' Every method follows the same sequence on the instance's shared Command and SQL members: clear
' Command, set SQL to the procedure name, call InitializeCommand, add parameters with
' AddParameter, then run FillDataTable, FillDataSet or ExecuteScalar. Because Command and SQL are
' instance state, each call overwrites what the previous call left there. The equipment insert and
' update methods save the main row first and then save each row of the input's dtImput as an
' EQ_EquipmentPropertyValue.
Imports DRATATO
Imports DRATATO.mod_Global
Imports System.Data.SqlClient
Partial Public Class DAL_DB_SERVIS
    Inherits DAL_Common


#Region "EQUIPMENT_TEMPLATE_PROPERTIES_VALUES"
    ''' <summary>
    ''' Returns all value rows for one template property, for example to fill a list of allowed
    ''' values for that property.
    ''' </summary>
    Public Function EQUIPMENT_TEMPLATE_PROPERTIES_VALUES_GetByPropertyID(iID As Guid) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "EQUIPMENT_TEMPLATE_PROPERTIES_VALUES_GetByPropertyID"
            InitializeCommand()
            AddParameter("@PROPERTY_ID", SqlDbType.UniqueIdentifier, 15, iID)
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            ' Only the caught exception's message and its InnerException are carried into the new
            ' exception, so the caught exception itself and its stack trace are not kept in the
            ' chain.
            Throw New Exception(ex.Message, ex.InnerException)
        Finally

        End Try
    End Function
    Public Function EQUIPMENT_TEMPLATE_PROPERTIES_VALUES_GetByID(iID As Guid) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "EQUIPMENT_TEMPLATE_PROPERTIES_VALUES_GetByID"
            InitializeCommand()
            AddParameter("@ETPV_ID", SqlDbType.UniqueIdentifier, 15, iID)
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally

        End Try
    End Function
    ''' <summary>
    ''' The key is the ID already set on oImput, so the caller must assign the GUID before calling,
    ''' and the same GUID is returned as the new row's key.
    ''' </summary>
    Public Function EQUIPMENT_TEMPLATE_PROPERTIES_VALUES_Insert(oImput As EQ_EquipmentTemplatePropertyValue) As Guid
        Try
            SQL = "EQUIPMENT_TEMPLATE_PROPERTIES_VALUES_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@ETPV_ID", SqlDbType.UniqueIdentifier, 8, CheckGUID(oImput.ID))
            ' The parameter name here contains a trailing space, and it is passed as written.
            AddParameter("@ETPV_ETP_ID ", SqlDbType.UniqueIdentifier, 8, CheckGUID(oImput.PROPERTY_ID))
            AddParameter("@ETPV_VALUE", SqlDbType.NVarChar, 50, CheckString(oImput.VALUE))
            AddParameter("@ETPV_IS_ACTIVE", SqlDbType.Bit, 8, oImput.IS_ACTIVE)
            ' The creating user comes from the logged user in mod_Global and the creation time
            ' from the client clock via Now, not from oImput.
            AddParameter("@ETPV_USER_ID_CREATED", SqlDbType.Int, 50, G_Korisnik_Logged.ID)
            AddParameter("@ETPV_DATE_CREATED", SqlDbType.DateTime, 8, Now)
            ExecuteScalar()
            Return oImput.ID
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
        End Try

    End Function
    ''' <summary>
    ''' Returns whatever the procedure yields as a scalar, converted to Integer. Only the value text
    ''' and active flag can change here, and the logged user is sent alongside them.
    ''' </summary>
    Public Function EQUIPMENT_TEMPLATE_PROPERTIES_VALUES_Update(oImput As EQ_EquipmentTemplatePropertyValue) As Integer
        Try
            SQL = "EQUIPMENT_TEMPLATE_PROPERTIES_VALUES_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@ETPV_ID", SqlDbType.UniqueIdentifier, 8, CheckGUID(oImput.ID))
            AddParameter("@ETPV_VALUE", SqlDbType.NVarChar, 50, CheckString(oImput.VALUE))
            AddParameter("@ETPV_IS_ACTIVE", SqlDbType.Bit, 8, oImput.IS_ACTIVE)
            AddParameter("@USER_ID", SqlDbType.Int, 8, G_Korisnik_Logged.ID)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
        End Try
    End Function
    ''' <summary>
    ''' The logged user's ID is sent with the key so the procedure can record who deleted the value.
    ''' </summary>
    Public Sub EQUIPMENT_TEMPLATE_PROPERTIES_VALUES_Delete(gID As Guid)
        Try
            Command = Nothing
            SQL = "EQUIPMENT_TEMPLATE_PROPERTIES_VALUES_Delete"
            InitializeCommand()
            AddParameter("@ETPV_ID", SqlDbType.UniqueIdentifier, 15, gID)
            AddParameter("@USER_ID", SqlDbType.Int, 8, G_Korisnik_Logged.ID)
            ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
        End Try

    End Sub
#End Region


#Region "EQUIPMENTS"


    ''' <summary>
    ''' Combines type, template, property, free-text search and index criteria from one BASE_FILTER,
    ''' and each value passes through a Check helper before it is sent.
    ''' </summary>
    Public Function EQUIPMENTS_GeByFilter(oFilter As BASE_FILTER) As DataTable
        Try
            Dim dt As New DataTable
            SQL = "EQUIPMENT_GeByFilter"
            Command = Nothing
            InitializeCommand()
            AddParameter("@TIP_ID", SqlDbType.Int, 15, CheckInteger(oFilter.TIP_ID))
            AddParameter("@TEMPLATE_ID", SqlDbType.UniqueIdentifier, 8, CheckGUID(oFilter.EQUIPMENT_TEMPLATE_ID))
            AddParameter("@PROPERTY_ID", SqlDbType.UniqueIdentifier, 8, CheckGUID(oFilter.EQUIPMENT_PROPERTY_ID))
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            ' The integer index is declared as an NVarChar parameter, so it reaches the procedure
            ' as text.
            AddParameter("@INDEX", SqlDbType.NVarChar, 50, CheckInteger(oFilter.INDEX))
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
        End Try
    End Function
    Public Function EQUIPMENT_GeByPartID(part_id As Guid) As DataTable
        Try
            Dim dt As New DataTable
            SQL = "EQUIPMENT_GeByPartID"
            Command = Nothing
            InitializeCommand()
            AddParameter("@PART_ID", SqlDbType.UniqueIdentifier, 8, CheckGUID(part_id))
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Only ID_G of the filter is read, and it is passed as the group part ID. The result is a
    ''' DataSet, so the procedure can return more than one result set.
    ''' </summary>
    Public Function EQUIPMENT_GetParts(oFilter As BASE_FILTER) As DataSet
        Try
            Dim ds As New DataSet
            SQL = "EQUIPMENT_GetParts"
            Command = Nothing
            InitializeCommand()
            AddParameter("@GROUP_PART_ID", SqlDbType.UniqueIdentifier, 8, CheckGUID(oFilter.ID_G))

            FillDataSet(ds, "ds")
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Takes no parameters and returns the top-level equipment as a DataSet.
    ''' </summary>
    Public Function EQUIPMENT_GetRootEquipments() As DataSet
        Try
            Dim ds As New DataSet
            SQL = "EQUIPMENT_GetRootEquipments"
            Command = Nothing
            InitializeCommand()
            FillDataSet(ds, "ds")
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
        End Try
    End Function


    ''' <summary>
    ''' Returns a DataSet named "DS" rather than a single table, so the procedure may return the
    ''' equipment together with related result sets.
    ''' </summary>
    Public Function EQUIPMENT_GetByID(gID As Guid) As DataSet
        Try
            Command = Nothing
            Dim ds As New DataSet
            SQL = "EQUIPMENT_GetByID"
            InitializeCommand()
            AddParameter("@EQ_ID", SqlDbType.UniqueIdentifier, 15, gID)
            FillDataSet(ds, "DS")
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Returns the child equipment whose parent is gID, which lets callers walk the equipment tree
    ''' one level at a time.
    ''' </summary>
    Public Function EQUIPMENTS_GetByParentID(gID As Guid) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "EQUIPMENTS_GetByParentID"
            InitializeCommand()
            AddParameter("@EQ_ID", SqlDbType.UniqueIdentifier, 15, gID)
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally

        End Try
    End Function
    ''' <summary>
    ''' Declared without a return type and with no Return statement, so callers always get Nothing.
    ''' Creator and creation date are taken from oImput, unlike the template value insert, which
    ''' uses the logged user and Now.
    ''' </summary>
    Public Function EQUIPMENT_Insert(oImput As EQ_Equipment)
        Try
            SQL = "EQUIPMENT_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@EQ_ID", SqlDbType.UniqueIdentifier, 8, CheckGUID(oImput.ID))
            AddParameter("@EQ_NAME_ADITIONAL", SqlDbType.NVarChar, 50, CheckString(oImput.NAME_ADITIONAL))
            AddParameter("@EQ_VOZILO_ID", SqlDbType.Int, 8, CheckInteger(oImput.VOZILO_ID))
            AddParameter("@EQ_PARENT_EQ_ID", SqlDbType.UniqueIdentifier, 8, CheckGUID(oImput.PARENT_EQ_ID))
            AddParameter("@EQ_ACTIVE", SqlDbType.Bit, 8, oImput.IS_ACTIVE)
            AddParameter("@EQ_DESCRIPTION", SqlDbType.NVarChar, 1000, CheckString(oImput.DESCRIPTION))
            AddParameter("@EQ_USER_ID_CREATED", SqlDbType.Int, 8, CheckInteger(oImput.USER_ID_CREATED))
            AddParameter("@EQ_DATE_CREATED", SqlDbType.DateTime, 8, CheckDate(oImput.DATE_CREATED))
            AddParameter("@EQ_ET_ID", SqlDbType.UniqueIdentifier, 8, CheckGUID(oImput.TEMPLATE_ID))
            AddParameter("@EQ_PART_GROUP_ID", SqlDbType.UniqueIdentifier, 8, CheckGUID(oImput.PART_GROUP_ID))
            AddParameter("@EQ_PART_ID", SqlDbType.UniqueIdentifier, 8, CheckGUID(oImput.PART_ID))
            AddParameter("@EQ_ORDER", SqlDbType.Int, 8, oImput.ORDER)
            ExecuteScalar()
            ' A Nothing or empty dtImput skips this step. Otherwise each row is saved in its own
            ' call after the equipment row exists, and no transaction is opened here, so a failure
            ' partway leaves the equipment row and any earlier values written.
            If Not oImput.dtImput Is Nothing Then
                Dim oEquipmentPropertyValue As EQ_EquipmentPropertyValue
                For i As Integer = 0 To oImput.dtImput.Rows.Count - 1
                    oEquipmentPropertyValue = New EQ_EquipmentPropertyValue(oImput.dtImput.Rows(i))
                    oEquipmentPropertyValue.InsertOrUpdate()
                Next
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Only the additional name, active flag, description and order are sent, along with the logged
    ''' user. Vehicle, parent, template and part fields cannot be changed through this method, and
    ''' it also returns Nothing.
    ''' </summary>
    Public Function EQUIPMENT_Update(oImput As EQ_Equipment)
        Try
            SQL = "EQUIPMENT_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@EQ_ID", SqlDbType.UniqueIdentifier, 8, CheckGUID(oImput.ID))
            AddParameter("@EQ_NAME_ADITIONAL", SqlDbType.NVarChar, 50, CheckString(oImput.NAME_ADITIONAL))
            AddParameter("@EQ_ACTIVE", SqlDbType.Bit, 8, oImput.IS_ACTIVE)
            AddParameter("@EQ_DESCRIPTION", SqlDbType.NVarChar, 1000, CheckString(oImput.DESCRIPTION))
            AddParameter("@EQ_USER_ID", SqlDbType.Int, 8, G_Korisnik_Logged.ID)
            AddParameter("@EQ_ORDER", SqlDbType.Int, 8, oImput.ORDER)
            ExecuteScalar()
            If Not oImput.dtImput Is Nothing Then
                Dim oEquipmentPropertyValue As EQ_EquipmentPropertyValue
                For i As Integer = 0 To oImput.dtImput.Rows.Count - 1
                    oEquipmentPropertyValue = New EQ_EquipmentPropertyValue(oImput.dtImput.Rows(i))
                    oEquipmentPropertyValue.InsertOrUpdate()
                Next
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
        End Try
    End Function
    ''' <summary>
    ''' The key sent is EQUIPMENT_MAIN_PART_ID, not ID, so callers must fill that field. Only the
    ''' active flag and order are changed before the property value rows are saved.
    ''' </summary>
    Public Function EQUIPMENT_PART_Update_ACTIVITY_ORDER(oImput As EQ_Equipment)
        Try
            SQL = "EQUIPMENT_PART_Update_Activity_ORDER"
            Command = Nothing
            InitializeCommand()
            AddParameter("@EQ_ID", SqlDbType.UniqueIdentifier, 8, CheckGUID(oImput.EQUIPMENT_MAIN_PART_ID))
            AddParameter("@EQ_ACTIVE", SqlDbType.Bit, 8, oImput.IS_ACTIVE)
            AddParameter("@EQ_ORDER", SqlDbType.Int, 8, oImput.ORDER)
            AddParameter("@EQ_USER_ID", SqlDbType.Int, 8, G_Korisnik_Logged.ID)
            ExecuteScalar()
            If Not oImput.dtImput Is Nothing Then
                Dim oEquipmentPropertyValue As EQ_EquipmentPropertyValue
                For i As Integer = 0 To oImput.dtImput.Rows.Count - 1
                    oEquipmentPropertyValue = New EQ_EquipmentPropertyValue(oImput.dtImput.Rows(i))
                    oEquipmentPropertyValue.InsertOrUpdate()
                Next
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Sends the deleting user and client time, so the procedure can log who removed the equipment
    ''' and when.
    ''' </summary>
    Public Sub EQUIPMENT_Delete(GID As Guid)
        Try
            Command = Nothing
            SQL = "EQUIPMENT_Delete"
            InitializeCommand()
            AddParameter("@EQ_ID", SqlDbType.UniqueIdentifier, 15, GID)

            AddParameter("@EQ_USER_ID", SqlDbType.Int, 8, G_Korisnik_Logged.ID)
            AddParameter("@DATE_ACTION", SqlDbType.DateTime, 8, Now)
            ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
        End Try
    End Sub

#End Region

#Region "EQUIPMENT_PROPERTIES_VALUES"
    ''' <summary>
    ''' Whether a row is inserted or updated is decided inside the procedure from the property and
    ''' equipment IDs. A value can reference a template value through PROPERTY_VALUE_ID, carry free
    ''' text of up to 100 characters, or both.
    ''' </summary>
    Public Function EQUIPMENT_PROPERTIES_VALUES_InsertOrUpdate(oImput As EQ_EquipmentPropertyValue) As Integer
        Try
            SQL = "EQUIPMENT_PROPERTIES_VALUES_InsertOrUpdate"
            Command = Nothing
            InitializeCommand()
            AddParameter("@EPV_ETP_ID", SqlDbType.UniqueIdentifier, 8, CheckGUID(oImput.PROPERTY_ID))
            AddParameter("@EPV_EQ_ID", SqlDbType.UniqueIdentifier, 8, CheckGUID(oImput.EQUIPMENT_ID))
            AddParameter("@EPV_ETPV_ID", SqlDbType.UniqueIdentifier, 8, CheckGUID(oImput.PROPERTY_VALUE_ID))
            AddParameter("@EPV_VALUE", SqlDbType.NVarChar, 100, CheckString(oImput.PROPERTY_VALUE))
            AddParameter("@USER_ID", SqlDbType.Int, 8, G_Korisnik_Logged.ID)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
        End Try
    End Function
#End Region

#Region "SINKRONIZACIJA"

    ''' <summary>
    ''' Runs the procedure with no parameters and returns every row it yields, so nothing in oFilter
    ''' affects the result.
    ''' </summary>
    Public Function SYNC_TABLE_GetAll(oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "SYNC_TABLE_GetAll"
            InitializeCommand()
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally

        End Try
    End Function
#End Region


End Class
