' Wraps SQL Server stored procedures for service orders, so that screens can read them as
' DataTables or DataSets and write to them through scalar calls. Every method follows the same
' sequence on state shared by the instance: it clears Command, sets SQL to a procedure name, calls
' InitializeCommand, adds parameters, then fills a table or set or runs ExecuteScalar. The
' filter-based reads take their values from a BASE_FILTER and raise the command timeout for longer
' queries. The GUID-based delete also queues a sync record when the equipment mode is running
' offline. Every error is rethrown as a plain Exception that keeps the original message and inner
' exception.
Imports System.Data.SqlClient
Imports DRATATO.mod_Global
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid

Partial Public Class DAL_DB_SERVIS
    Inherits DAL_Common

    ''' <summary>
    ''' Only the ID is read from oSN. The status written comes from the local settings entry for the
    ''' default factured status, and the user comes from the logged-in account, so a caller cannot
    ''' choose another status or user through this method.
    ''' </summary>
    Public Function SERVISNI_NALOZI_UpdateStatus(oSN As SER_Nalog) As Integer
        Try
            ' Command and SQL are shared members of this instance, so the order used in every
            ' method here is kept: clear Command, set SQL, call InitializeCommand, then add
            ' parameters.
            Me.Command = Nothing
            '---------------------------------------------------
            Me.SQL = "SRV_SERVISNI_NALOZI_UpdateStatus"
            Me.InitializeCommand()
            '---------------------------------------------------
            Me.AddParameter("@SN_ID", SqlDbType.Int, 50, CheckInteger(oSN.ID))

            Me.AddParameter("@SN_SNS_ID", SqlDbType.Int, 50, CheckInteger(G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS_ID))

            Me.AddParameter("@USER_ID", SqlDbType.Int, 50, CheckInteger(G_Korisnik_Logged.ID))

            ' The value returned is whatever the procedure yields as its first column of the first
            ' row, converted to the Integer return type.
            Return Me.ExecuteScalar()

        Catch ex As Exception
            ' Rewrapping keeps the caught exception's message and its InnerException, but not its
            ' type or stack trace. A caller that catches SqlException will therefore never see one
            ' from here, only a plain Exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Stores iSN_SOA_ID on the order iSN_ID. Both values go through CheckInteger before they are
    ''' sent, as in the status update above.
    ''' </summary>
    Public Function SERVISNI_NALOZI_Update_SOA_ID(iSN_ID As Integer, iSN_SOA_ID As Integer) As Integer
        Try
            Me.Command = Nothing
            '---------------------------------------------------
            Me.SQL = "SRV_SERVISNI_NALOZI_Update_SOA_ID"
            Me.InitializeCommand()
            '---------------------------------------------------
            Me.AddParameter("@SN_ID", SqlDbType.Int, 50, CheckInteger(iSN_ID))

            Me.AddParameter("@SN_SOA_ID", SqlDbType.Int, 50, CheckInteger(iSN_SOA_ID))
            Return Me.ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Reads the orders linked to an SO id. The id is passed as given, without the CheckInteger
    ''' wrapping that the update methods use.
    ''' </summary>
    Public Function SERVISNI_NALOZI_GetBySOID(iID As Integer) As DataTable
        Dim dt As DataTable
        Try
            Me.Command = Nothing
            ' The table is created before the query, so a query that matches nothing returns an
            ' empty table rather than Nothing. If FillDataTable fails, the exception propagates
            ' and no table is returned.
            dt = New DataTable
            Me.SQL = "SRV_SERVISNI_NALOZI_GetBySOID"
            Me.InitializeCommand()
            Me.AddParameter("@SO_ID", SqlDbType.Int, 15, iID)

            Me.FillDataTable(dt)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dt
    End Function
    Public Function SERVISNI_NALOZI_GetByParentID(iID As Integer) As DataTable
        Dim dt As DataTable
        Try
            Me.Command = Nothing
            dt = New DataTable
            Me.SQL = "SRV_SERVISNI_NALOZI_GetByParentID"
            Me.InitializeCommand()
            Me.AddParameter("@SN_ID", SqlDbType.Int, 15, iID)

            Me.FillDataTable(dt)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Returns whatever per-document counts the procedure produces for one order. Its columns are
    ''' decided entirely by the procedure.
    ''' </summary>
    Public Function SERVISNI_NALOZI_GetDocumentCountsByNalogID(iID As Integer) As DataTable
        Dim dt As DataTable
        Try
            Me.Command = Nothing
            dt = New DataTable
            Me.SQL = "SRV_SERVISNI_NALOZI_GetDocumentCountsByNalogID"
            Me.InitializeCommand()
            Me.AddParameter("@SN_ID", SqlDbType.Int, 15, iID)

            Me.FillDataTable(dt)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Returns a DataSet rather than a table, so the procedure may send several result sets back in
    ''' one call.
    ''' </summary>
    Public Function SERVISNI_NALOZI_GetByID(iID As Integer) As DataSet
        Dim ds As DataSet
        Try
            Me.Command = Nothing
            ds = New DataSet
            Me.SQL = "SRV_SERVISNI_NALOZI_GetByID"
            Me.InitializeCommand()
            Me.AddParameter("@SN_ID", SqlDbType.Int, 15, iID)
            ' The name "SN" is handed to FillDataSet for the result. How any further result sets
            ' are named depends on FillDataSet.
            Me.FillDataSet(ds, "SN")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Despite taking a whole filter, only SERVISNI_NALOG_ID is sent, so every other field on
    ''' oFilter is ignored by this history query.
    ''' </summary>
    Public Function HISTORY_SERVISNI_NALOZI_GetByID(oFilter As BASE_FILTER) As DataTable
        Dim dt As DataTable
        Try
            Me.Command = Nothing
            dt = New DataTable
            Me.SQL = "SRV_HISTORY_SERVISNI_NALOZI_GetByID"
            Me.InitializeCommand()
            ' CommandTimeout is in seconds, so 10 * 60 allows 600 seconds (ten minutes). Methods
            ' that don't set it keep whatever InitializeCommand leaves.
            Me.Command.CommandTimeout = 10 * 60
            '-----------------------------------------------
            Me.AddParameter("@SN_ID", SqlDbType.Int, 50, oFilter.SERVISNI_NALOG_ID)

            '-----------------------------------------------
            Me.FillDataTable(dt)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' The parameter names here must match the procedure's exactly. INDEX, USE_BILLS_WITHOUT_SN and
    ''' DATE_INDEX are passed raw, while the other filter fields go through the Check helpers first.
    ''' </summary>
    Public Function SERVISNINALOZI_ARTICALS_Get_By_Filter(oFilter As BASE_FILTER) As DataTable
        Dim dt As DataTable
        Try
            Me.Command = Nothing
            dt = New DataTable
            Me.SQL = "SRV_SERVISNINALOZI_ARTICALS_Get_By_Filter"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 10 * 60
            '-----------------------------------------------
            Me.AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oFilter.ContactID))

            Me.AddParameter("@COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oFilter.CompanyID))

            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))

            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))

            Me.AddParameter("@YEAR", SqlDbType.Int, 50, CheckInteger(oFilter.YEAR))
            ' INDEX is passed without a Check helper, so its raw filter value reaches the
            ' procedure as is.
            Me.AddParameter("@INDEX", SqlDbType.Int, 50, oFilter.INDEX)

            Me.AddParameter("@STATUS_ID", SqlDbType.Int, 50, CheckInteger(oFilter.STATUS_ID))

            Me.AddParameter("@VRSTA_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VRSTA_ID))
            Me.AddParameter("@USR_ID", SqlDbType.Int, 50, CheckInteger(oFilter.KorisnikID))
            Me.AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            Me.AddParameter("@VOZILO_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VoziloID))
            ' The Bit parameter takes the filter's USE_BILLS_WITHOUT_SN directly, with no
            ' conversion helper.
            Me.AddParameter("@USE_BILLS_WITHOUT_SN", SqlDbType.Bit, 50, oFilter.USE_BILLS_WITHOUT_SN)
            Me.AddParameter("@DATE_INDEX", SqlDbType.Int, 50, oFilter.DATE_INDEX)

            Me.AddParameter("@TEHNOLOGIJA_ID", SqlDbType.Int, 50, CheckInteger(oFilter.TEHNOLOGIJA_ID))
            Me.FillDataTable(dt)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Both procedures receive the same parameter list, so any parameter added here must be
    ''' accepted by both of them.
    ''' </summary>
    Public Function SRV_SERVISNI_NALOZI_ARTGROUP_BY_KORISNIK(oFilter As BASE_FILTER) As DataTable
        Dim dt As DataTable
        Try
            Me.Command = Nothing
            dt = New DataTable
            ' Only an ID of exactly 1 selects the article-group procedure. For example, ID 1 gives
            ' SRV_SERVISNI_NALOZI_ARTGROUP_BY_KORISNIK, while 0, 2 or -1 all give the main-group
            ' procedure.
            If oFilter.ID = 1 Then
                Me.SQL = "SRV_SERVISNI_NALOZI_ARTGROUP_BY_KORISNIK"
            Else
                Me.SQL = "SRV_SERVISNI_NALOZI_ART_MAIN_GROUP_BY_KORISNIK"
            End If

            Me.InitializeCommand()
            Me.Command.CommandTimeout = 10 * 60
            '-----------------------------------------------

            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))

            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))

            Me.AddParameter("@YEAR", SqlDbType.Int, 50, CheckInteger(oFilter.YEAR))
            Me.AddParameter("@INDEX", SqlDbType.Int, 50, oFilter.INDEX)

            Me.AddParameter("@STATUS_ID", SqlDbType.Int, 50, CheckInteger(oFilter.STATUS_ID))

            Me.AddParameter("@VRSTA_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VRSTA_ID))
            Me.AddParameter("@USR_ID", SqlDbType.Int, 50, CheckInteger(oFilter.KorisnikID))

            Me.AddParameter("@VOZILO_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VoziloID))

            Me.AddParameter("@USE_BILLS_WITHOUT_SN", SqlDbType.Bit, 50, oFilter.USE_BILLS_WITHOUT_SN)

            ' GROUP_MAIN_ID is sent whichever procedure was chosen above.
            Me.AddParameter("@ART_GROUP_MAIN_ID", SqlDbType.Int, 50, CheckInteger(oFilter.GROUP_MAIN_ID))
            Me.FillDataTable(dt)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dt
    End Function
    Public Function SERVISNI_NALOZI_IZV_PLACANJA(oFilter As BASE_FILTER) As DataTable
        Dim dt As DataTable
        Try
            Me.Command = Nothing
            dt = New DataTable
            Me.SQL = "SRV_IZV_NALOZI_PLACANJA"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 10 * 60
            '-----------------------------------------------
            Me.AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oFilter.ContactID))

            Me.AddParameter("@COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oFilter.CompanyID))

            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))

            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))

            Me.AddParameter("@YEAR", SqlDbType.Int, 50, CheckInteger(oFilter.YEAR))
            Me.AddParameter("@INDEX", SqlDbType.Int, 50, oFilter.INDEX)

            Me.AddParameter("@STATUS_ID", SqlDbType.Int, 50, CheckInteger(oFilter.STATUS_ID))

            Me.AddParameter("@VRSTA_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VRSTA_ID))
            Me.AddParameter("@USR_ID", SqlDbType.Int, 50, CheckInteger(oFilter.KorisnikID))
            Me.AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            Me.AddParameter("@VOZILO_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VoziloID))

            ' TIP_ID and STROJ_ID narrow the report by type and by machine, each sent through
            ' CheckInteger.
            Me.AddParameter("@TIP_ID", SqlDbType.Int, 50, CheckInteger(oFilter.TIP_ID))

            Me.AddParameter("@SN_STROJ_ID", SqlDbType.Int, 50, CheckInteger(oFilter.STROJ_ID))

            Me.AddParameter("@DATE_INDEX", SqlDbType.Int, 50, oFilter.DATE_INDEX)

            Me.FillDataTable(dt)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' This is the main order search. It covers the broadest parameter set in this class and shares
    ''' the long timeout.
    ''' </summary>
    Public Function SERVISNI_NALOZI_Get_By_Filter(oFilter As BASE_FILTER) As DataTable
        Dim dt As DataTable
        Try
            Me.Command = Nothing
            dt = New DataTable
            Me.SQL = "SRV_SERVISNI_NALOZI_Get_By_Filter"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 10 * 60
            '-----------------------------------------------
            Me.AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oFilter.ContactID))

            Me.AddParameter("@COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oFilter.CompanyID))

            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))

            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))

            Me.AddParameter("@YEAR", SqlDbType.Int, 50, CheckInteger(oFilter.YEAR))
            Me.AddParameter("@INDEX", SqlDbType.Int, 50, oFilter.INDEX)

            Me.AddParameter("@STATUS_ID", SqlDbType.Int, 50, CheckInteger(oFilter.STATUS_ID))

            Me.AddParameter("@VRSTA_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VRSTA_ID))
            Me.AddParameter("@USR_ID", SqlDbType.Int, 50, CheckInteger(oFilter.KorisnikID))
            Me.AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            Me.AddParameter("@VOZILO_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VoziloID))

            Me.AddParameter("@TIP_ID", SqlDbType.Int, 50, CheckInteger(oFilter.TIP_ID))

            Me.AddParameter("@SN_STROJ_ID", SqlDbType.Int, 50, CheckInteger(oFilter.STROJ_ID))
            ' The procedure's @ENL_ID is filled from the filter's OPERACIJA_ID field, so that is
            ' the field to set when filtering on it.
            Me.AddParameter("@ENL_ID", SqlDbType.Int, 50, CheckInteger(oFilter.OPERACIJA_ID))

            Me.AddParameter("@DATE_INDEX", SqlDbType.Int, 50, oFilter.DATE_INDEX)


            Me.AddParameter("@OU_ID", SqlDbType.Int, 50, CheckInteger(oFilter.OU_ID))

            ' SKIP_SN_with_SO goes through CheckInteger even though the parameter is declared as
            ' Bit, so the integer result is what reaches the Bit parameter.
            Me.AddParameter("@SKIP_SN_with_SO", SqlDbType.Bit, 50, CheckInteger(oFilter.SKIP_SN_with_SO))

            Me.FillDataTable(dt)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Returns a DataSet whose result is named "wo". The filter is built from equipment GUIDs, the
    ''' type, kind and date range, and free text.
    ''' </summary>
    Public Function SERVISNI_NALOZI_Get_By_Filter_T5(oFilter As BASE_FILTER) As DataSet
        Dim ds As DataSet
        Try
            Me.Command = Nothing
            ds = New DataSet
            Me.SQL = "SRV_SERVISNI_NALOZI_Get_By_Filter_T5"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 10 * 60
            '-----------------------------------------------
            Me.AddParameter("@VRSTA_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VRSTA_ID))

            Me.AddParameter("@TIP_ID", SqlDbType.Int, 50, CheckInteger(oFilter.TIP_ID))
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))

            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))
            ' The five equipment GUIDs each go through CheckGUID, so any of them can be left unset
            ' on the filter independently of the others.
            Me.AddParameter("@EQUIPMENT_MAIN_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oFilter.EQUIPMENT_MAIN_ID))

            Me.AddParameter("@EQUIPMENT_PART_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oFilter.EQUIPMENT_PART_ID))

            Me.AddParameter("@EQUIPMENT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oFilter.EQUIPMENT_ID))

            Me.AddParameter("@EQUIPMENT_TEMPLATE_GROUP_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oFilter.EQUIPMENT_TEMPLATE_GROUP_ID))

            Me.AddParameter("@EQUIPMENT_TEMPLATE_GROUP_PART_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oFilter.EQUIPMENT_TEMPLATE_GROUP_PART_ID))
            Me.AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            ' Callers look up the result by the name "wo" given here.
            Me.FillDataSet(ds, "wo")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return ds
    End Function
    ''' <summary>
    ''' Machine search over a date range, year, index, status and kind.
    ''' </summary>
    Public Function SERVISNI_NALOZI_STROJEVI_Get_By_Filter(oFilter As BASE_FILTER) As DataTable
        Dim dt As DataTable
        Try
            Me.Command = Nothing
            dt = New DataTable
            Me.SQL = "SRV_SERVISNI_NALOZI_Strojevi_Get_By_Filter"
            Me.InitializeCommand()
            Me.Command.CommandTimeout = 10 * 60

            '-----------------------------------------------

            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))

            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))

            Me.AddParameter("@YEAR", SqlDbType.Int, 50, CheckInteger(oFilter.YEAR))
            Me.AddParameter("@INDEX", SqlDbType.Int, 50, oFilter.INDEX)

            Me.AddParameter("@STATUS_ID", SqlDbType.Int, 50, CheckInteger(oFilter.STATUS_ID))

            Me.AddParameter("@VRSTA_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VRSTA_ID))
            ' The procedure's @STROJ_ID is filled from the filter's VoziloID field, not from
            ' STROJ_ID, which the payment report uses instead.
            Me.AddParameter("@STROJ_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VoziloID))

            Me.AddParameter("@DATE_INDEX", SqlDbType.Int, 50, oFilter.DATE_INDEX)
            Me.FillDataTable(dt)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Deletes by integer id. The result is whatever ExecuteScalar returns from the procedure,
    ''' converted to Integer.
    ''' </summary>
    Public Function SERVISNI_NALOZI_Delete(iID As Integer) As Integer
        Try
            Me.Command = Nothing
            '---------------------------------------------------
            Me.SQL = "SRV_SERVISNI_NALOZI_Delete"
            Me.InitializeCommand()
            '---------------------------------------------------
            Me.AddParameter("@SN_ID", SqlDbType.Int, 35, iID)
            Return Me.ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Deletes by GUID, and when the equipment mode is running offline, also queues the same call
    ''' so it can be replayed later.
    ''' </summary>
    Public Function SERVISNI_NALOZI_Delete_NoOrderCheck(gID As Guid) As Integer
        Try
            Me.Command = Nothing
            '---------------------------------------------------
            Me.SQL = "SRV_SERVISNI_NALOZI_DeleteNoOrderCheck"
            Me.InitializeCommand()
            '---------------------------------------------------
            Me.AddParameter("@SN_ID_U", SqlDbType.UniqueIdentifier, 35, gID)
            ' The local delete runs first. If it throws, control jumps to the outer Catch and
            ' nothing is queued, so a sync record is only written after the delete call has
            ' returned.
            Dim iResult = Me.ExecuteScalar()

            'sync call runs only if the server is offline
            If G_Postavke_DB.SER_EQUIPMENT_MODE And G_Postavke_LOCAL.SER_EQUIPMENT_MODE_IS_OFFLINE Then

                ' Any failure while queueing is passed on to the caller, even though the local
                ' delete has already run.
                Try
                    ' The queue insert uses its own connection from G_ConString rather than the
                    ' shared Command, so it does not disturb the command just run. Using disposes
                    ' that connection even if ExecuteNonQuery throws.
                    Using cn As New SqlConnection(G_ConString)

                    ' The stored text repeats the same procedure call with the GUID written inline
                    ' as a quoted literal. Guid.ToString gives the default hyphenated form of hex
                    ' digits.
                    Dim oSQLStatement As String = "exec SRV_SERVISNI_NALOZI_DeleteNoOrderCheck @SN_ID_U='" + gID.ToString + "'"
                    ' SYNC_Insert receives the logged-in user, a fixed title, the statement text,
                    ' object type 6 and the order GUID. Its parameter names, including
                    ' @SYINC_USER_ID, must stay exactly as the procedure declares them.
                    Dim sSQL = "exec SYNC_Insert @SYINC_USER_ID=@USER_ID,@SYNC_TITLE='SRV_SERVISNI_NALOZI_DeleteNoOrderCheck' ,@SYNC_SQL=@SQL_STATEMENT, @SYNC_OBJECT_TYPE=6, @SYNC_OBJECT_ID_U=@OBJECT_ID_U"

                    Dim cmd As New SqlCommand(sSQL, cn)
                    cmd.Parameters.Add("@USER_ID", SqlDbType.Int).Value = G_Korisnik_Logged.ID
                    ' A size of -1 maps the parameter to NVARCHAR(MAX), so statement length is not
                    ' capped by this parameter.
                    cmd.Parameters.Add("@SQL_STATEMENT", SqlDbType.NVarChar, -1).Value = oSQLStatement
                    cmd.Parameters.Add("@OBJECT_ID_U", SqlDbType.UniqueIdentifier).Value = gID
                    cn.Open()
                    ' The row count returned by ExecuteNonQuery is ignored. Only an exception
                    ' signals a failed insert.
                    cmd.ExecuteNonQuery()
                    cn.Close()
                    End Using

                Catch ex As Exception
                    ' Throw on its own rethrows the same exception with its stack intact. The
                    ' outer Catch then wraps it again into a plain Exception, just as it does for
                    ' a failed delete.
                    Throw
                End Try
            End If 'If G_Postavke_DB.SER_EQUIPMENT_MODE And G_Postavke_LOCAL.SER_EQUIPMENT_MODE_IS_OFFLINE Then
            '---------------------------------------------------

            Return iResult


        Catch ex As Exception
            ' Any failure, from the delete or from the queue insert, reaches the caller as a plain
            ' Exception with the original message and inner exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


End Class
