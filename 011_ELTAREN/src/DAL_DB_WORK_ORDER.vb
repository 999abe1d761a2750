' Reads and writes work orders, their article lines and their status list in the database by
' calling one stored procedure per method. Every method follows the same sequence on members
' inherited from DAL_Common: it stores the procedure name in SQL, clears Command, calls
' InitializeCommand, adds typed parameters with AddParameter, then runs FillDataTable,
' FillDataSet, ExecuteScalar or ExecuteStoredProcedure. SQL and Command are instance state that
' each call overwrites, so both are set before InitializeCommand in every method. WORKORDER_Insert
' and WORKORDER_Update save the header first and then go through the header's dtImput rows,
' inserting, updating or deleting each line through WO_WorkOrderArticalItem.
Imports DRATATO

''' <summary>
''' Data-access class for work orders; connection handling and command execution come from
''' DAL_Common.
''' </summary>
Public Class DAL_DB_WORK_ORDER
    Inherits DAL_Common

    ''' <summary>
    ''' The connection string is handed to the base class unchanged, and the base class opens and
    ''' runs every command.
    ''' </summary>
    Public Sub New(ByVal ConString As String)
        MyBase.New(ConString)
    End Sub
    ''' <summary>
    ''' Shadows hides the base Dispose instead of overriding it, so a caller holding a DAL_Common
    ''' reference reaches the base method directly; both paths end in MyBase.Dispose.
    ''' </summary>
    Public Shadows Sub Dispose()
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Returns the material rows for one work order. The function name serves as the return
    ''' variable, so the empty table created first is the one FillDataTable fills and the caller
    ''' receives.
    ''' </summary>
    Public Function WO_MATERIALS_BY_NORMATIVS_GetBy_WO_ID(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            WO_MATERIALS_BY_NORMATIVS_GetBy_WO_ID = New DataTable
            SQL = "WO_MATERIALS_BY_NORMATIVS_GetBy_WO_ID"
            Command = Nothing
            InitializeCommand()
            AddParameter("@WO_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.WO_ID))
            FillDataTable(WO_MATERIALS_BY_NORMATIVS_GetBy_WO_ID)
        Catch ex As Exception
            ' The rethrow builds a plain System.Exception from the message and the inner
            ' exception. Callers get the text but not the caught exception's type or object, and
            ' every method in this class handles errors this way.
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Takes both the work order ID and the warehouse ID from the filter, so the procedure's result
    ''' depends on which SKLADISTE_ID the caller set.
    ''' </summary>
    Public Function WO_PROVJERA_DOSTUPNOSTI(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            WO_PROVJERA_DOSTUPNOSTI = New DataTable
            SQL = "WO_PROVJERA_DOSTUPNOSTI_GetBy_WO_ID"
            Command = Nothing
            InitializeCommand()
            AddParameter("@WO_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.WO_ID))
            AddParameter("@SKL_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            FillDataTable(WO_PROVJERA_DOSTUPNOSTI)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Lists work orders matching the filter's company, status, year, date range, user and search
    ''' text, all taken from one BASE_FILTER.
    ''' </summary>
    Public Function WORKORDERS_Get_By_Filter(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            WORKORDERS_Get_By_Filter = New DataTable
            SQL = "WO_WORKORDER_Get_By_Filter"
            Command = Nothing
            InitializeCommand()
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
            AddParameter("@STATUS_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.STATUS_ID))
            AddParameter("@YEAR", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.YEAR))

            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@USR_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.KorisnikID))
            ' INDEX is the only filter value passed without a mod_Global check, so whatever the
            ' filter holds is sent as-is.
            AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)
            ' The search text parameter is sized at 50 characters.
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, mod_Global.CheckString(oFilter.FindString))

            FillDataTable(WORKORDERS_Get_By_Filter)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Looks up work orders by the normative ID stored in the filter.
    ''' </summary>
    Public Function WORKORDER_Get_By_NORM_ID(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            WORKORDER_Get_By_NORM_ID = New DataTable
            SQL = "WO_WORKORDER_Get_By_NORM_ID"
            Command = Nothing
            InitializeCommand()
            AddParameter("@NORM_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.NORMATIV_ID))
            FillDataTable(WORKORDER_Get_By_NORM_ID)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Saves a new work order header, writes its ID back into oImput.ID, then writes its article
    ''' lines. The lines get that ID, so the header must be executed first.
    ''' </summary>
    Public Function WORKORDER_Insert(ByVal oImput As WO_WorkOrder) As Integer
        Try
            SQL = "WO_WORKORDER_Insert"
            Command = Nothing
            Dim ID As Integer
            InitializeCommand()
            AddParameter("@WO_NAME", SqlDbType.NVarChar, 70, mod_Global.CheckString(oImput.NAME))
            AddParameter("@WO_COMPANY_ID", SqlDbType.BigInt, 35, mod_Global.CheckInteger(oImput.COMPANY_ID))
            AddParameter("@WO_CONTACT_ID", SqlDbType.UniqueIdentifier, 35, mod_Global.CheckGUID(oImput.CONTACT_ID))
            AddParameter("@WO_DESCRIPTION", SqlDbType.NVarChar, 1250, mod_Global.CheckString(oImput.DESCRIPTION))
            ' USER_CREATED is converted with CInt before the check, so it must be convertible to
            ' Integer or the call throws and ends in the Catch.
            AddParameter("@WO_USR_ID_CREATED", SqlDbType.Int, 35, mod_Global.CheckInteger(CInt(oImput.USER_CREATED)))
            AddParameter("@WO_USR_ID_RESPONSABLE", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.USR_ID_RESPONSABLE))
            AddParameter("@WO_WOS_ID", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.STATUS_ID))
            AddParameter("@WO_PRICE", SqlDbType.Decimal, 18, oImput.PRICE)
            AddParameter("@WO_PDV", SqlDbType.Decimal, 18, oImput.PDV)
            ' The creation time is the current local time from Now, not a value taken from oImput.
            ' WORKORDER_Update instead sends oImput.DATE_CREATED.
            AddParameter("@WO_DATE_CREATED", SqlDbType.DateTime, 15, Now)
            AddParameter("@WO_DATE_DOCUMENT", SqlDbType.DateTime, 15, mod_Global.CheckDate(oImput.DATE_DOCUMENT))
            AddParameter("@WO_DATE_PLANED_FINISH", SqlDbType.DateTime, 15, mod_Global.CheckDate(oImput.DATE_PLANED_FINISH))
            AddParameter("@WO_SO_ID", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.SO_ID))
            ' The scalar the procedure returns is taken as the new header ID and implicitly
            ' converted to Integer.
            ID = ExecuteScalar()
            oImput.ID = ID

            Dim i As Integer
            Dim oWorkOrderArticalItem As WO_WorkOrderArticalItem
            ' Goes through every row of dtImput; with no rows only the header is saved.
            For i = 0 To oImput.dtImput.Rows.Count - 1
                ' Each row becomes a WO_WorkOrderArticalItem tied to the header ID just assigned,
                ' so lines added before the header existed still get the right parent.
                oWorkOrderArticalItem = New WO_WorkOrderArticalItem(oImput.dtImput.Rows(i), oImput.ID)
                ' A positive ID marks a line that already exists. Example: ID 7 with DELETED True
                ' is deleted, and ID 7 with DELETED False is updated.
                If (oWorkOrderArticalItem.ID > 0) Then
                    If oWorkOrderArticalItem.DELETED = True Then
                        oWorkOrderArticalItem.Delete()
                    Else
                        oWorkOrderArticalItem.Update()
                    End If
                Else
                    ' A line without an ID is inserted only if it is not deleted and has an
                    ' article. Example: ID 0 with ARTIKAL_ID 15 is inserted, while ID 0 with
                    ' ARTIKAL_ID 0, or any new line marked deleted, is skipped. And evaluates both
                    ' sides.
                    If (oWorkOrderArticalItem.DELETED = False) And (oWorkOrderArticalItem.ARTIKAL_ID > 0) Then
                        oWorkOrderArticalItem.Insert()
                    End If
                End If
            Next

            Return ID
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Updates the header identified by oImput.ID, then applies the same line rules as
    ''' WORKORDER_Insert, using the existing ID for each line.
    ''' </summary>
    Public Function WORKORDER_Update(ByVal oImput As WO_WorkOrder) As Integer
        Try
            SQL = "WO_WORKORDER_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@WO_ID", SqlDbType.Int, 150, oImput.ID)
            AddParameter("@WO_NAME", SqlDbType.NVarChar, 70, mod_Global.CheckString(oImput.NAME))
            AddParameter("@WO_COMPANY_ID", SqlDbType.BigInt, 35, mod_Global.CheckInteger(oImput.COMPANY_ID))
            AddParameter("@WO_CONTACT_ID", SqlDbType.UniqueIdentifier, 35, mod_Global.CheckGUID(oImput.CONTACT_ID))
            AddParameter("@WO_DESCRIPTION", SqlDbType.NVarChar, 1250, mod_Global.CheckString(oImput.DESCRIPTION))
            ' The creator parameter is filled from the logged-in user G_Korisnik_Logged, not from
            ' a field of oImput.
            AddParameter("@WO_USR_ID_CREATED", SqlDbType.Int, 35, mod_Global.CheckInteger(G_Korisnik_Logged.ID))
            AddParameter("@WO_USR_ID_RESPONSABLE", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.USR_ID_RESPONSABLE))
            AddParameter("@WO_WOS_ID", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.STATUS_ID))
            AddParameter("@WO_PRICE", SqlDbType.Decimal, 18, oImput.PRICE)
            AddParameter("@WO_PDV", SqlDbType.Decimal, 18, oImput.PDV)
            ' Unlike the insert, the stored creation date is sent back unchanged from
            ' oImput.DATE_CREATED.
            AddParameter("@WO_DATE_CREATED", SqlDbType.DateTime, 15, mod_Global.CheckDate(oImput.DATE_CREATED))
            AddParameter("@WO_DATE_DOCUMENT", SqlDbType.DateTime, 15, mod_Global.CheckDate(oImput.DATE_DOCUMENT))
            AddParameter("@WO_DATE_PLANED_FINISH", SqlDbType.DateTime, 15, mod_Global.CheckDate(oImput.DATE_PLANED_FINISH))
            AddParameter("@WO_SO_ID", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.SO_ID))
            ' The scalar result is discarded here; only the line loop follows.
            ExecuteScalar()
            Dim i As Integer
            Dim oWorkOrderArticalItem As WO_WorkOrderArticalItem
            ' Same dispatch as in WORKORDER_Insert: delete or update existing lines, insert new
            ' lines that have an article and are not marked deleted, skip the rest.
            For i = 0 To oImput.dtImput.Rows.Count - 1
                oWorkOrderArticalItem = New WO_WorkOrderArticalItem(oImput.dtImput.Rows(i), oImput.ID)
                If (oWorkOrderArticalItem.ID > 0) Then
                    If oWorkOrderArticalItem.DELETED = True Then
                        oWorkOrderArticalItem.Delete()
                    Else
                        oWorkOrderArticalItem.Update()
                    End If
                Else
                    If (oWorkOrderArticalItem.DELETED = False) And (oWorkOrderArticalItem.ARTIKAL_ID > 0) Then
                        oWorkOrderArticalItem.Insert()
                    End If
                End If
            Next

            ' Returns 1 whenever the header and all lines were processed without an exception; any
            ' failure goes to the Catch instead.
            Return 1
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Sets only the label of one work order, sent as VarChar of up to 10 characters, and returns
    ''' the procedure's scalar result.
    ''' </summary>
    Public Function WORKORDER_UpdateLabel(ByVal oImput As WO_WorkOrder) As Integer
        Try
            SQL = "WO_WORKORDER_UpdateLabel"
            Command = Nothing
            InitializeCommand()
            AddParameter("@WO_ID", SqlDbType.Int, 150, oImput.ID)
            AddParameter("@WO_LABEL", SqlDbType.VarChar, 10, mod_Global.CheckString(oImput.WO_LABELA))
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Loads one work order into a DataSet whose first table is named ALL, so callers look up
    ''' results by that name.
    ''' </summary>
    Public Function WORKORDER_GetByID(ByVal iID As Integer) As DataSet
        Try

            Command = Nothing
            WORKORDER_GetByID = New DataSet
            SQL = "WO_WORKORDER_GetByID"
            InitializeCommand()
            AddParameter("@WO_ID", SqlDbType.Int, 15, iID)
            ' FillDataSet fills the DataSet that the function name holds, and that same object is
            ' returned.
            FillDataSet(WORKORDER_GetByID, "ALL")
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes one work order by ID and returns the procedure's scalar result.
    ''' </summary>
    Public Function WORKORDER_Delete(ByVal iID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "WO_WORKORDER_Delete"
            InitializeCommand()
            AddParameter("@WO_ID", SqlDbType.Int, 15, iID)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Loads the print data for one work order into a DataSet with the table name WO. The ID is
    ''' sent as BigInt, unlike the Int used in WORKORDER_GetByID.
    ''' </summary>
    Public Function WORKORDER_GET_PRINT(ByVal iWO_ID As Integer) As DataSet
        Try
            WORKORDER_GET_PRINT = New DataSet
            SQL = "WO_WORKORDER_GET_PRINT"
            Command = Nothing
            InitializeCommand()
            AddParameter("@WO_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(iWO_ID))
            ' FillDataSet fills the DataSet that the function name holds, and that same object is
            ' returned.
            FillDataSet(WORKORDER_GET_PRINT, "WO")
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Runs the refresh procedure for one work order on behalf of the filter's user and returns its
    ''' scalar result as an Integer.
    ''' </summary>
    Public Function WORKORDER_REFRESH_WO_SKLAD_DOK(ByVal oFilter As BASE_FILTER) As Integer
        Try
            SQL = "WO_REFRESH_WO_SKLAD_DOK"
            Command = Nothing
            Dim ID As Integer
            InitializeCommand()
            AddParameter("@WO_ID", SqlDbType.Int, 150, oFilter.WO_ID)
            ' The checked user ID is bound to a VarChar parameter of size 10, so it reaches the
            ' procedure as text.
            AddParameter("@USR_ID", SqlDbType.VarChar, 10, mod_Global.CheckInteger(oFilter.KorisnikID))
            ID = ExecuteScalar()
            Return ID
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Same call pattern as WORKORDER_REFRESH_WO_SKLAD_DOK but runs WO_REFRESH_WO_PRM_NC.
    ''' </summary>
    Public Function WORKORDER_REFRESH_WO_PRM_NC(ByVal oFilter As BASE_FILTER) As Integer
        Try
            SQL = "WO_REFRESH_WO_PRM_NC"
            Command = Nothing
            Dim ID As Integer
            InitializeCommand()
            AddParameter("@WO_ID", SqlDbType.Int, 150, oFilter.WO_ID)
            AddParameter("@USR_ID", SqlDbType.VarChar, 10, mod_Global.CheckInteger(oFilter.KorisnikID))
            ID = ExecuteScalar()
            Return ID
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Inserts one article line for the work order in oImput.WO_ID and returns the procedure's
    ''' scalar result. This method takes an item object, while the header methods go through the
    ''' item's own Insert.
    ''' </summary>
    Public Function WORKORDERARTICAL_Insert(ByVal oImput As WO_WorkOrderArticalItem) As Integer
        Try
            Command = Nothing
            SQL = "WO_WORKORDERARTICAL_Insert"
            InitializeCommand()
            AddParameter("@WOA_WO_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.WO_ID))
            AddParameter("@WOA_ART_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.ARTIKAL_ID))
            AddParameter("@WOA_ART_OPIS", SqlDbType.NVarChar, 1000, mod_Global.CheckString(oImput.ARTIKAL_OPIS))
            AddParameter("@WOA_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            AddParameter("@WOA_PRICE", SqlDbType.Decimal, 50, oImput.PRICE)
            AddParameter("@WOA_NORM_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.NORMATIV_ID))
            AddParameter("@WOA_MJERA", SqlDbType.VarChar, 10, mod_Global.CheckString(oImput.ARTIKAL_MJERA))
            AddParameter("@WOA_ART_OPIS2", SqlDbType.NVarChar, 500, mod_Global.CheckString(oImput.ARTIKAL_OPIS2))
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Updates one article line identified by oImput.ID. All item fields, including the parent
    ''' WO_ID, are sent again.
    ''' </summary>
    Public Sub WORKORDERARTICAL_Update(ByVal oImput As WO_WorkOrderArticalItem)
        Try

            Command = Nothing
            SQL = "WO_WORKORDERARTICAL_Update"
            InitializeCommand()
            AddParameter("@WOA_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.ID))
            AddParameter("@WOA_WO_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.WO_ID))
            AddParameter("@WOA_ART_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.ARTIKAL_ID))
            AddParameter("@WOA_ART_OPIS", SqlDbType.NVarChar, 1000, mod_Global.CheckString(oImput.ARTIKAL_OPIS))
            AddParameter("@WOA_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            AddParameter("@WOA_PRICE", SqlDbType.Decimal, 50, oImput.PRICE)
            AddParameter("@WOA_NORM_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.NORMATIV_ID))
            AddParameter("@WOA_MJERA", SqlDbType.VarChar, 10, mod_Global.CheckString(oImput.ARTIKAL_MJERA))
            AddParameter("@WOA_ART_OPIS2", SqlDbType.NVarChar, 500, mod_Global.CheckString(oImput.ARTIKAL_OPIS2))
            ' Runs the procedure without reading a result, so nothing is returned to the caller.
            ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Function WORKORDERARTICAL_GetByID(ByVal iID As Integer) As System.Data.DataTable
        Try
            Command = Nothing
            WORKORDERARTICAL_GetByID = New DataTable
            SQL = "WO_WORKORDERARTICAL_GetByID"
            InitializeCommand()
            AddParameter("@WOA_ID", SqlDbType.Int, 15, iID)
            FillDataTable(WORKORDERARTICAL_GetByID)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Moves one article line up or down in its order, depending on bGoUp, and returns the
    ''' procedure's scalar result.
    ''' </summary>
    Public Function WORKORDERARTICAL_REORDER(ByVal iID As Integer, ByVal bGoUp As Boolean) As Integer
        Try
            Command = Nothing
            SQL = "WO_WORKORDERARTICAL_REORDER"
            InitializeCommand()
            AddParameter("@WOA_ID", SqlDbType.Int, 15, iID)
            ' The Boolean is bound as a Bit parameter.
            AddParameter("@GO_UP", SqlDbType.Bit, 15, bGoUp)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes one article line by ID.
    ''' </summary>
    Public Sub WORKORDERARTICAL_Delete(ByVal iID As Integer)
        Try
            Command = Nothing
            SQL = "WO_WORKORDERARTICAL_Delete"
            InitializeCommand()
            AddParameter("@WOA_ID", SqlDbType.Int, 15, iID)
            ' ExecuteScalar runs the delete, and its result is discarded.
            ExecuteScalar()

        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Function WORKORDERARTICAL_GetByTaskID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            WORKORDERARTICAL_GetByTaskID = New DataTable
            SQL = "WO_WORKORDERARTICAL_GetByTaskID"
            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 50, iID)
            FillDataTable(WORKORDERARTICAL_GetByTaskID)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Loads article lines for one user and one date, with both values run through mod_Global
    ''' checks before binding.
    ''' </summary>
    Public Function WORKORDERARTICAL_GetByUserDate(ByVal iID As Integer, ByVal datImput As Date) As DataTable
        Try
            Command = Nothing
            WORKORDERARTICAL_GetByUserDate = New DataTable
            SQL = "WO_WORKORDERARTICAL_GetByUserDate"
            InitializeCommand()
            AddParameter("@USER_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(iID))
            AddParameter("@DATE_IMPUT", SqlDbType.DateTime, 50, mod_Global.CheckDate(datImput))
            FillDataTable(WORKORDERARTICAL_GetByUserDate)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Returns every work order status; this is the only query here with no parameters.
    ''' </summary>
    Public Function WORKORDERSTATUS_GetByAll() As DataTable
        Try
            Command = Nothing
            WORKORDERSTATUS_GetByAll = New DataTable
            SQL = "WO_WORKORDERSTATUS_GetByAll"
            InitializeCommand()
            FillDataTable(WORKORDERSTATUS_GetByAll)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns the status row with the given ID as a DataTable.
    ''' </summary>
    Public Function WORKORDERSTATUS_GetByID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            WORKORDERSTATUS_GetByID = New DataTable
            SQL = "WO_WORKORDERSTATUS_GetByID"
            InitializeCommand()
            AddParameter("@WOS_ID", SqlDbType.Int, 15, iID)
            FillDataTable(WORKORDERSTATUS_GetByID)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Creates a status from its name and final-state flag and returns the procedure's scalar
    ''' result.
    ''' </summary>
    Public Function WORKORDERSTATUS_Insert(ByVal oImput As WO_Status) As Integer
        Try
            SQL = "WO_WORKORDERSTATUS_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@WOS_NAZIV", SqlDbType.NVarChar, 70, mod_Global.CheckString(oImput.NAZIV))
            AddParameter("@WOS_IS_FINAL", SqlDbType.Bit, 15, oImput.IS_FINAL)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Updates the name and final-state flag of the status identified by oImput.ID and returns the
    ''' procedure's scalar result.
    ''' </summary>
    Public Function WORKORDERSTATUS_Update(ByVal oImput As WO_Status) As Integer
        Try
            SQL = "WO_WORKORDERSTATUS_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@WOS_ID", SqlDbType.Int, 8, mod_Global.CheckInteger(oImput.ID))
            AddParameter("@WOS_NAZIV", SqlDbType.NVarChar, 70, mod_Global.CheckString(oImput.NAZIV))
            AddParameter("@WOS_IS_FINAL", SqlDbType.Bit, 15, oImput.IS_FINAL)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes a status by ID, running the procedure through ExecuteScalar and discarding the
    ''' result.
    ''' </summary>
    Public Sub WORKORDERSTATUS_Delete(ByVal iID As Integer)
        Try
            Command = Nothing
            SQL = "WO_WORKORDERSTATUS_Delete"
            InitializeCommand()
            AddParameter("@WOS_ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
