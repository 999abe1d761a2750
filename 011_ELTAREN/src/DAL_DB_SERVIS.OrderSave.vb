' Saves a service order (SER_Nalog): insert and update each call a stored procedure with the
' order's fields, then save the order's article rows and equipment links. All database calls here
' share the inherited Command and SQL fields. Each method clears Command, sets SQL to a procedure
' name, calls InitializeCommand, adds parameters and runs ExecuteScalar. Because of that shared
' state, the order's own call must finish before the article and equipment saves start their own.
' When both offline flags are set, a SQL script that repeats the save is also written through
' SYNC_Insert on a separate connection.
Imports System.Data.SqlClient
Imports DRATATO
Partial Public Class DAL_DB_SERVIS
    Inherits DAL_Common


#Region "SER_NALOG"

    ''' <summary>
    ''' Inserts a new order and returns the ID that the procedure reports. It also writes that ID
    ''' into oSN.ID, so the article rows below are linked to the new record.
    ''' </summary>
    Public Function SERVISNI_NALOZI_Insert(ByVal oSN As SER_Nalog) As Integer
        Try
            ' Command is shared by every method of this class, so it is cleared before
            ' InitializeCommand builds the call for this procedure.
            Command = Nothing

            SQL = "SRV_SERVISNI_NALOZI_Insert"
            InitializeCommand()

            ' Text, date, integer and GUID values go through the Check helpers before binding.
            ' Decimal values such as KM, VPI and ART_COUNT are passed as they are.
            AddParameter("@SN_PROIZVOD_OPREMA", SqlDbType.NVarChar, 100, CheckString(oSN.PROIZVOD_OPREMA))
            AddParameter("@SN_PROIZVOD_MODEL", SqlDbType.NVarChar, 50, CheckString(oSN.PROIZVOD_MODEL))
            AddParameter("@SN_PROIZVOD_SERIJSKI_BROJ", SqlDbType.NVarChar, 50, CheckString(oSN.PROIZVOD_SERIJSKI_BROJ))
            AddParameter("@SN_PRILOZI", SqlDbType.NVarChar, 100, CheckString(oSN.PRILOZI))
            AddParameter("@SN_OPIS_KVARA", SqlDbType.NVarChar, 4000, CheckString(oSN.OPIS_KVARA))
            AddParameter("@SN_NAPOMENA", SqlDbType.NVarChar, 2000, CheckString(oSN.NAPOMENA))
            AddParameter("@SN_LABEL", SqlDbType.VarChar, 20, CheckString(oSN.BROJNALOGA))
            AddParameter("@SN_DATUM_PRIJEMA", SqlDbType.DateTime, 50, CheckDate(oSN.DATE_PRIJEM))
            AddParameter("@SN_DATUM_ZAVRSETKA", SqlDbType.DateTime, 50, CheckDate(oSN.DATE_FINISHED))
            AddParameter("@SN_DATUM_OBAVJESTI", SqlDbType.DateTime, 50, CheckDate(oSN.DATE_OBAVIJESTI))
            AddParameter("@SN_DATUM_PREUZIMANJA", SqlDbType.DateTime, 50, CheckDate(oSN.DATE_PICK_UP))
            AddParameter("@SN_DATUM_KUPNJE_OPREME", SqlDbType.DateTime, 50, CheckDate(oSN.DATE_PREDMET_KUPNJA))
            AddParameter("@SN_DATUM_ROK_ISPORUKE", SqlDbType.DateTime, 50, CheckDate(oSN.DATE_ROK_ISPORUKE))
            ' On insert, the receiving user is taken from the order itself. Update sends the
            ' logged-in user instead.
            AddParameter("@SN_USER_ID_ZAPRIMIO", SqlDbType.Int, 50, CheckInteger(oSN.USR_ID_CREATED))
            AddParameter("@SN_USER_ID_ODRADIO", SqlDbType.Int, 50, CheckInteger(oSN.USR_ID_ODRADIO))
            AddParameter("@SN_SNV_ID", SqlDbType.Int, 50, CheckInteger(oSN.VRSTA_ID))
            AddParameter("@SN_SNS_ID", SqlDbType.Int, 50, CheckInteger(oSN.STATUS_ID))
            AddParameter("@SN_COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oSN.COMPANY_ID))
            AddParameter("@SN_CONTACT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oSN.CONTACT_ID))
            AddParameter("@SN_VOZILO_ID", SqlDbType.Int, 50, CheckInteger(oSN.VOZILO_ID))
            AddParameter("@SN_KM", SqlDbType.Decimal, 50, oSN.KM)
            AddParameter("@SN_LOKACIJA", SqlDbType.NVarChar, 50, CheckString(oSN.LOKACIJA))
            AddParameter("@SN_TIP_ID", SqlDbType.Int, 50, CheckInteger(oSN.TIP_ID))
            AddParameter("@OFF_ID", SqlDbType.Int, 50, CheckInteger(oSN.OFFER_ID))
            AddParameter("@SN_NAPOMENA_INTERNAL", SqlDbType.NVarChar, 2000, CheckString(oSN.NAPOMENA_INTERNA))
            AddParameter("@SN_PRIJEMNI_BROJ", SqlDbType.NVarChar, 50, CheckString(oSN.PRIJAMNI_BROJ))
            AddParameter("@SN_REZERVACIJA_ID", SqlDbType.Int, 50, CheckInteger(oSN.REZERVACIJA_ID))
            AddParameter("@SN_SO_ID", SqlDbType.Int, 50, CheckInteger(oSN.SO_ID))
            AddParameter("@SN_SN_ID_PARENT", SqlDbType.Int, 50, CheckInteger(oSN.RN_PARENT_ID))
            AddParameter("@SN_PARTNER_NARUDZBA_BR", SqlDbType.NVarChar, 70, CheckString(oSN.SN_PARTNER_NARUDZBA_BR))
            AddParameter("@SN_STROJ_ID", SqlDbType.Int, 50, CheckInteger(oSN.STROJ_ID))
            AddParameter("@SN_VPI", SqlDbType.Decimal, 50, oSN.NALOG_VPI)
            AddParameter("@SN_EQ_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oSN.EQUIPMENT_ID))
            AddParameter("@SN_EQ_MAIN_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oSN.EQUIPMENT_MAIN_ID))
            AddParameter("@SN_ID_U", SqlDbType.UniqueIdentifier, 50, CheckGUID(oSN.ID_U))
            AddParameter("@SN_ART_NORMATIV_ID", SqlDbType.Int, 50, CheckInteger(oSN.ART_NORMATIV_ID))
            AddParameter("@SN_ART_COUNT", SqlDbType.Decimal, 50, oSN.ART_COUNT)
            AddParameter("@SN_OU_ID", SqlDbType.Int, 50, CheckInteger(oSN.OrganisationUnitID))
            AddParameter("@SN_OPIS_DG", SqlDbType.NVarChar, 2000, CheckString(oSN.SN_OPIS_DG))
            AddParameter("@SN_OPIS_TH", SqlDbType.NVarChar, 1000, CheckString(oSN.SN_OPIS_TH))
            AddParameter("@SN_OPIS_KON", SqlDbType.NVarChar, 1000, CheckString(oSN.SN_OPIS_KON))

            ' The scalar the procedure returns becomes the new order ID. It must be stored in
            ' oSN.ID before the article loop, because each SER_NalogArticleItem is built with
            ' oSN.ID.
            Dim intID As Integer = ExecuteScalar()
            oSN.ID = intID

            ' Offline mode needs both the database setting and the local flag. The replay script
            ' is queued only after the order is saved here, so a failed insert above leaves no
            ' queued entry.
            If (G_Postavke_DB.SER_EQUIPMENT_MODE And G_Postavke_LOCAL.SER_EQUIPMENT_MODE_IS_OFFLINE) Then
                Try
                    Using cn_sync As New System.Data.SqlClient.SqlConnection(G_ConString)

                    ' The replay script carries only some of the fields: intake date, note, user,
                    ' kind, main equipment, a literal @SN_TIP_ID of 5 and ID_U. Single quotes in
                    ' the note are doubled so the text stays inside its N'...' literal. For
                    ' example, it's becomes it''s.
                    Dim sql_sync As String = "exec SRV_SERVISNI_NALOZI_Insert @SN_DATUM_PRIJEMA='" & DateToSQL_StringFormat(oSN.DATE_PRIJEM, False) & "',@SN_NAPOMENA=N'" & Replace(oSN.NAPOMENA, "'", "''") & "',@SN_USER_ID_ZAPRIMIO=" & oSN.USR_ID_CREATED.ToString & ",@SN_SNV_ID=" & oSN.VRSTA_ID.ToString & ",@SN_EQ_MAIN_ID='" & oSN.EQUIPMENT_MAIN_ID.ToString & "',@SN_TIP_ID=5, @SN_ID_U='" & oSN.ID_U.ToString & "'"
                    ' The queue entry is tagged with object type 6 and the order's ID_U. That GUID
                    ' ties the entry to the order no matter which numeric ID the replaying side
                    ' assigns.
                    Dim sql_comand_sync = "exec SYNC_Insert @SYINC_USER_ID=@SYINC_USER_ID,@SYNC_TITLE=@SYNC_TITLE ,@SYNC_SQL=@SYNC_SQL, @SYNC_OBJECT_TYPE=6, @SYNC_OBJECT_ID_U=@SYNC_OBJECT_ID_U"

                    ' The sync entry is written on its own connection, not through Command, so it
                    ' is committed regardless of what happens to the article rows below.
                    Dim sql_com As New System.Data.SqlClient.SqlCommand(sql_comand_sync, cn_sync)
                    sql_com.Parameters.AddWithValue("@SYINC_USER_ID", oSN.USR_ID_CREATED)
                    sql_com.Parameters.AddWithValue("@SYNC_TITLE", "SRV_SERVISNI_NALOZI_Insert")
                    sql_com.Parameters.AddWithValue("@SYNC_SQL", sql_sync)
                    sql_com.Parameters.AddWithValue("@SYNC_OBJECT_ID_U", oSN.ID_U.ToString)
                    cn_sync.Open()
                    sql_com.ExecuteNonQuery()
                    cn_sync.Close()
                    End Using
                Catch ex As Exception
                    ' A failure while queuing is only shown to the user. The order is already
                    ' saved, and the article and equipment steps still run.
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            End If


            ' Each row of dtImput becomes an article item for this order. A row with an ID above 0
            ' already exists, so it is deleted or updated according to its DELETED flag. A row
            ' without an ID is inserted only if it is not deleted and has an ArticleID above 0. A
            ' new row that was removed before saving is skipped.
            If Not oSN.dtImput Is Nothing Then
                For i As Integer = 0 To oSN.dtImput.Rows.Count - 1
                    Dim item As New SER_NalogArticleItem(oSN.dtImput.Rows(i), oSN.ID)
                    If item.ID > 0 Then
                        If item.DELETED Then
                            item.Delete()
                        Else
                            item.Update()
                        End If
                    Else
                        If Not item.DELETED And item.ArticleID > 0 Then item.Insert()
                    End If
                Next
            End If

            ' Equipment links are saved last. That method catches its own errors, so a failure
            ' there does not make the insert throw.
            SN_EQUIPMENTS_InsertUpdateDelete(oSN)

            ' The ID returned here is the same value already written to oSN.ID.
            Return intID
        Catch ex As Exception
            ' The caller receives a plain Exception with the original message and the original's
            ' inner exception, not the original exception object.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Walks dtImputEquipments and sends only rows whose RowState is not Unchanged. Their INSERTED
    ''' and DELETED flags choose between the delete and insert procedures. A combination with no
    ''' matching branch makes no call. Any exception ends the loop and the method returns False
    ''' instead of throwing. Rows handled before the error stay saved.
    ''' </summary>
    Public Function SN_EQUIPMENTS_InsertUpdateDelete(ByVal oSN As SER_Nalog) As Boolean
        Dim res As Boolean = False
        Try
            For i As Integer = 0 To oSN.dtImputEquipments.Rows.Count - 1
                If oSN.dtImputEquipments.Rows(i).RowState <> DataRowState.Unchanged Then
                    ' GetValue results are converted implicitly to Guid and Boolean, so these
                    ' columns must hold values of those types.
                    Dim ID_EQ_U As Guid = GetValue(oSN.dtImputEquipments.Rows(i), "SNE_EQ_ID")
                    Dim ID_SN_U As Guid = GetValue(oSN.dtImputEquipments.Rows(i), "SNE_SN_ID_U")
                    Dim DELETED As Boolean = GetValue(oSN.dtImputEquipments.Rows(i), "DELETED")
                    Dim INSERTED As Boolean = GetValue(oSN.dtImputEquipments.Rows(i), "INSERTED")
                    If INSERTED Then
                        If DELETED Then
                            SRV_SERVISNINALOZI_EQUIPMENT_Delete(ID_EQ_U, ID_SN_U)
                        End If
                    Else
                        If Not DELETED Then
                            SRV_SERVISNINALOZI_EQUIPMENT_Insert(ID_EQ_U, ID_SN_U)
                        End If
                    End If
                End If
            Next
            ' True is set only after every row has been visited without an exception.
            res = True
        Catch ex As Exception

        End Try
        Return res
    End Function

    ''' <summary>
    ''' Links one piece of equipment to an order, with both identified by GUID. It returns the
    ''' procedure's scalar result.
    ''' </summary>
    Public Function SRV_SERVISNINALOZI_EQUIPMENT_Insert(ByVal EQ_ID As Guid, ByVal SN_ID_U As Guid) As Integer
        Try
            Command = Nothing

            SQL = "SRV_SERVISNINALOZI_EQUIPMENT_Insert"
            InitializeCommand()

            AddParameter("@SNE_SN_ID_U", SqlDbType.UniqueIdentifier, 50, CheckGUID(SN_ID_U))
            AddParameter("@SNE_EQ_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(EQ_ID))
            ' The acting user comes from the logged-in user, not from the order.
            AddParameter("@USER_ID", SqlDbType.Int, 8, G_Korisnik_Logged.ID)

            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Removes the link between one piece of equipment and an order. It takes the same parameters
    ''' as the insert and returns the procedure's scalar.
    ''' </summary>
    Public Function SRV_SERVISNINALOZI_EQUIPMENT_Delete(ByVal EQ_ID As Guid, ByVal SN_ID_U As Guid) As Integer
        Try
            Command = Nothing

            SQL = "SRV_SERVISNINALOZI_EQUIPMENT_Delete"
            InitializeCommand()

            AddParameter("@SNE_SN_ID_U", SqlDbType.UniqueIdentifier, 50, CheckGUID(SN_ID_U))
            AddParameter("@SNE_EQ_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(EQ_ID))
            AddParameter("@USER_ID", SqlDbType.Int, 8, G_Korisnik_Logged.ID)

            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Updates an existing order, identified by oSN.ID. It then runs the same offline queuing,
    ''' article and equipment steps as insert, so oSN.ID must already be set before calling.
    ''' </summary>
    Public Function SERVISNI_NALOZI_Update(ByVal oSN As SER_Nalog) As Integer
        Try
            Command = Nothing

            SQL = "SRV_SERVISNI_NALOZI_Update"
            InitializeCommand()

            ' @SN_ID selects the row to update. Unlike insert, this call sends no TIP_ID, ID_U,
            ' REZERVACIJA_ID or parent ID.
            AddParameter("@SN_ID", SqlDbType.Int, 50, CheckInteger(oSN.ID))
            AddParameter("@SN_PROIZVOD_OPREMA", SqlDbType.NVarChar, 100, CheckString(oSN.PROIZVOD_OPREMA))
            AddParameter("@SN_PROIZVOD_MODEL", SqlDbType.NVarChar, 50, CheckString(oSN.PROIZVOD_MODEL))
            AddParameter("@SN_PROIZVOD_SERIJSKI_BROJ", SqlDbType.NVarChar, 50, CheckString(oSN.PROIZVOD_SERIJSKI_BROJ))
            AddParameter("@SN_PRILOZI", SqlDbType.NVarChar, 100, CheckString(oSN.PRILOZI))
            AddParameter("@SN_OPIS_KVARA", SqlDbType.NVarChar, 4000, CheckString(oSN.OPIS_KVARA))
            AddParameter("@SN_NAPOMENA", SqlDbType.NVarChar, 2000, CheckString(oSN.NAPOMENA))
            ' The order label is bound without CheckString, unlike the insert call.
            AddParameter("@SN_LABEL", SqlDbType.VarChar, 20, oSN.BROJNALOGA)
            AddParameter("@SN_DATUM_PRIJEMA", SqlDbType.DateTime, 50, CheckDate(oSN.DATE_PRIJEM))
            AddParameter("@SN_DATUM_ZAVRSETKA", SqlDbType.DateTime, 50, CheckDate(oSN.DATE_FINISHED))
            AddParameter("@SN_DATUM_OBAVJESTI", SqlDbType.DateTime, 50, CheckDate(oSN.DATE_OBAVIJESTI))
            AddParameter("@SN_DATUM_PREUZIMANJA", SqlDbType.DateTime, 50, CheckDate(oSN.DATE_PICK_UP))
            AddParameter("@SN_DATUM_KUPNJE_OPREME", SqlDbType.DateTime, 50, CheckDate(oSN.DATE_PREDMET_KUPNJA))
            AddParameter("@SN_DATUM_ROK_ISPORUKE", SqlDbType.DateTime, 50, CheckDate(oSN.DATE_ROK_ISPORUKE))
            ' The receiving user is overwritten with whoever is logged in at the time of the
            ' update.
            AddParameter("@SN_USER_ID_ZAPRIMIO", SqlDbType.Int, 50, CheckInteger(G_Korisnik_Logged.ID))
            AddParameter("@SN_USER_ID_ODRADIO", SqlDbType.Int, 50, CheckInteger(oSN.USR_ID_ODRADIO))
            AddParameter("@SN_SNV_ID", SqlDbType.Int, 50, CheckInteger(oSN.VRSTA_ID))
            AddParameter("@SN_SNS_ID", SqlDbType.Int, 50, CheckInteger(oSN.STATUS_ID))
            AddParameter("@SN_COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oSN.COMPANY_ID))
            AddParameter("@SN_CONTACT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oSN.CONTACT_ID))
            AddParameter("@SN_VOZILO_ID", SqlDbType.Int, 50, CheckInteger(oSN.VOZILO_ID))
            AddParameter("@SN_KM", SqlDbType.Decimal, 50, oSN.KM)
            AddParameter("@SN_LOKACIJA", SqlDbType.NVarChar, 50, CheckString(oSN.LOKACIJA))
            AddParameter("@OFF_ID", SqlDbType.Int, 50, CheckInteger(oSN.OFFER_ID))
            AddParameter("@SN_NAPOMENA_INTERNAL", SqlDbType.NVarChar, 2000, CheckString(oSN.NAPOMENA_INTERNA))
            AddParameter("@SN_PRIJEMNI_BROJ", SqlDbType.NVarChar, 50, CheckString(oSN.PRIJAMNI_BROJ))
            AddParameter("@SN_SO_ID", SqlDbType.Int, 50, CheckInteger(oSN.SO_ID))
            AddParameter("@SN_PARTNER_NARUDZBA_BR", SqlDbType.NVarChar, 70, CheckString(oSN.SN_PARTNER_NARUDZBA_BR))
            AddParameter("@SN_STROJ_ID", SqlDbType.Int, 50, CheckInteger(oSN.STROJ_ID))
            AddParameter("@SN_VPI", SqlDbType.Decimal, 50, oSN.NALOG_VPI)
            AddParameter("@SN_EQ_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oSN.EQUIPMENT_ID))
            AddParameter("@SN_EQ_MAIN_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oSN.EQUIPMENT_MAIN_ID))
            AddParameter("@SN_ART_NORMATIV_ID", SqlDbType.Int, 50, CheckInteger(oSN.ART_NORMATIV_ID))
            AddParameter("@SN_ART_COUNT", SqlDbType.Decimal, 50, oSN.ART_COUNT)
            AddParameter("@SN_OU_ID", SqlDbType.Int, 50, CheckInteger(oSN.OrganisationUnitID))
            AddParameter("@SN_OPIS_DG", SqlDbType.NVarChar, 2000, CheckString(oSN.SN_OPIS_DG))
            AddParameter("@SN_OPIS_TH", SqlDbType.NVarChar, 1000, CheckString(oSN.SN_OPIS_TH))
            AddParameter("@SN_OPIS_KON", SqlDbType.NVarChar, 1000, CheckString(oSN.SN_OPIS_KON))
            ' As in insert, the order is saved before the sync entry is queued. A failed update
            ' throws here and queues nothing.
            Dim intID As Integer = ExecuteScalar()


            ' The sync entry uses the same two-flag condition as insert. Errors in queuing are
            ' shown and do not undo the update.
            If (G_Postavke_DB.SER_EQUIPMENT_MODE And G_Postavke_LOCAL.SER_EQUIPMENT_MODE_IS_OFFLINE) Then
                Try
                    Using cn_sync As New System.Data.SqlClient.SqlConnection(G_ConString)

                    ' For update, the replay script is a direct UPDATE keyed by SN_ID_U rather
                    ' than a procedure call. It covers only the intake date, note, kind and main
                    ' equipment. Quotes in the note are doubled, just as in the insert script.
                    Dim sql_sync As String = "UPDATE [dbo].[SERVISNI_NALOZI] SET SN_DATUM_PRIJEMA='" & DateToSQL_StringFormat(oSN.DATE_PRIJEM, False) & "',SN_NAPOMENA=N'" & Replace(oSN.NAPOMENA, "'", "''") & "',SN_SNV_ID=" & oSN.VRSTA_ID.ToString & ",SN_EQ_MAIN_ID='" & oSN.EQUIPMENT_MAIN_ID.ToString & "' WHERE SN_ID_U='" & oSN.ID_U.ToString & "'"
                    Dim sql_comand_sync = "exec SYNC_Insert @SYINC_USER_ID=@SYINC_USER_ID,@SYNC_TITLE=@SYNC_TITLE ,@SYNC_SQL=@SYNC_SQL, @SYNC_OBJECT_TYPE=6, @SYNC_OBJECT_ID_U=@SYNC_OBJECT_ID_U"

                    Dim sql_com As New System.Data.SqlClient.SqlCommand(sql_comand_sync, cn_sync)
                    ' The queue entry is attributed to the order's creator, not to the user making
                    ' the update.
                    sql_com.Parameters.AddWithValue("@SYINC_USER_ID", oSN.USR_ID_CREATED)
                    sql_com.Parameters.AddWithValue("@SYNC_TITLE", "SRV_SERVISNI_NALOZI_Insert")
                    sql_com.Parameters.AddWithValue("@SYNC_SQL", sql_sync)
                    sql_com.Parameters.AddWithValue("@SYNC_OBJECT_ID_U", oSN.ID_U.ToString)
                    cn_sync.Open()
                    sql_com.ExecuteNonQuery()
                    cn_sync.Close()
                    End Using
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            End If

            ' This is the same article dispatch as in insert. Rows with an ID are updated or
            ' deleted, and new rows are inserted only when not deleted and when they have an
            ' ArticleID.
            If Not oSN.dtImput Is Nothing Then
                For i As Integer = 0 To oSN.dtImput.Rows.Count - 1
                    Dim item As New SER_NalogArticleItem(oSN.dtImput.Rows(i), oSN.ID)
                    If item.ID > 0 Then
                        If item.DELETED Then
                            item.Delete()
                        Else
                            item.Update()
                        End If
                    Else
                        If Not item.DELETED And item.ArticleID > 0 Then item.Insert()
                    End If
                Next
            End If

            ' Equipment-link errors are caught inside this call and are not rethrown here.
            SN_EQUIPMENTS_InsertUpdateDelete(oSN)

            ' Update returns the constant 1 once all steps finish. Failures reach the caller as
            ' exceptions, not as a different return value.
            Return 1
        Catch ex As Exception
            ' As in insert, the caller receives a new plain Exception carrying the message and
            ' inner exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

End Class
