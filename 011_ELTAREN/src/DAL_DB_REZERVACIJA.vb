' Maps calls from the rest of the program onto SQL Server stored procedures for
' REZ_ResoutceRezervacija records, their REZ_ArticleItem lines and their REZ_ContactItem rows.
' Each method follows the same order on the command state inherited from DAL_Common: it clears
' Command, names the procedure in SQL, calls InitializeCommand, adds parameters, then runs
' ExecuteScalar, ExecuteStoredProcedure, FillDataTable or FillDataSet. Saving a parent record also
' walks its DT_IMPUTS table and sends each row to REZ_ArticleItem, whose Insert, Update and Delete
' come back to this class's article procedures. Most values are normalized through mod_Global
' Check helpers before binding, and failures are rethrown as a new Exception.
Imports DRATATO

''' <summary>
''' Command and SQL are instance members used by every method, so each method rebuilds them from
''' scratch and one instance serves one call at a time.
''' </summary>
Public Class DAL_DB_REZERVACIJA
        Inherits DRATATO.DAL_Common
#Region "Dispose"
        ''' <summary>
        ''' Releases the connection resources held by DAL_Common by delegating to the base Dispose.
        ''' </summary>
        Public Overloads Sub Dispose()
            MyBase.Dispose()
        End Sub
#End Region
        ''' <summary>
        ''' The connection string is handed straight to DAL_Common, which opens and runs every
        ''' procedure called here.
        ''' </summary>
        Sub New(ByVal ConString As String)
            MyBase.New(ConString)
        End Sub
#Region "resource"

        ''' <summary>
        ''' Inserts the parent record, writes the new key back into oItem.ID, then syncs its article
        ''' rows and returns the new key.
        ''' </summary>
        Public Function RESOURCES_REZERVACIJE_Insert(ByVal oItem As REZ_ResoutceRezervacija) As Integer

            Try
                ' Clearing Command before InitializeCommand means parameters from an earlier call
                ' on this instance are not reused; parameters must be added only after
                ' InitializeCommand.
                Command = Nothing
                SQL = "REZ_RESOURCES_REZERVACIJE_Insert"
                'Define Comand
                InitializeCommand()
                AddParameter("@RR_KOR_ID_KREIRAO", SqlDbType.Int, 50, mod_Global.CheckInteger(oItem.KOR_ID_KREIRAO))
                AddParameter("@RR_KOR_ID_DODJELJEN", SqlDbType.Int, 50, mod_Global.CheckInteger(oItem.KOR_ID_DODJELJEN))
                AddParameter("@RR_COMPANY_ID", SqlDbType.BigInt, 50, mod_Global.CheckInteger(oItem.COMPANY_ID))
                AddParameter("@RR_CONTACT_ID", SqlDbType.UniqueIdentifier, 50, mod_Global.CheckGUID(oItem.CONTACT_ID))
                AddParameter("@RR_NOTE_ID", SqlDbType.UniqueIdentifier, 50, mod_Global.CheckGUID(oItem.KORESPODENCIJA_ID))
                ' Both the created and modified timestamps are the current local time at the
                ' moment of the call, not values from oItem.
                AddParameter("@RR_DATUM_KREIRAN", SqlDbType.DateTime, 50, mod_Global.CheckDate(Now))
                AddParameter("@RR_DATUM_IZMJENJEN", SqlDbType.DateTime, 50, mod_Global.CheckDate(Now))
                AddParameter("@RR_DATUM_START", SqlDbType.DateTime, 50, mod_Global.CheckDate(oItem.DATUM_START))
                AddParameter("@RR_DATUM_STOP", SqlDbType.DateTime, 50, mod_Global.CheckDate(oItem.DATUM_STOP))
                AddParameter("@RR_DATUM_PODSJETNIK", SqlDbType.DateTime, 50, mod_Global.CheckDate(oItem.DATUM_PODSJETNIK))
                AddParameter("@RR_RES_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oItem.RESOURCE_ID))
                AddParameter("@RR_RS_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oItem.STATUS_ID))
                AddParameter("@RR_NASLOV", SqlDbType.NVarChar, 255, mod_Global.CheckString(oItem.NASLOV))
                AddParameter("@RR_LOKACIJA", SqlDbType.NVarChar, 255, mod_Global.CheckString(oItem.LOKACIJA))
                AddParameter("@RR_OPIS", SqlDbType.NVarChar, 500, mod_Global.CheckString(oItem.OPIS))
                AddParameter("@RR_IS_ALL_DAY_EVENT", SqlDbType.Bit, 50, mod_Global.CheckString(oItem.IS_ALL_DAY_EVENT))
                AddParameter("@RR_IS_REMINDER", SqlDbType.Bit, 50, mod_Global.CheckString(oItem.IS_REMINDER))
                ' These four values skip the mod_Global Check helpers and reach the procedure
                ' exactly as oItem holds them.
                AddParameter("@RR_BROJ_ODRASLIH", SqlDbType.Int, 50, oItem.BROJ_ODRASLIH)
                AddParameter("@RR_BROJ_DJECE", SqlDbType.Int, 255, oItem.BROJ_DJECE)
                AddParameter("@RR_NP_ID", SqlDbType.Int, 255, oItem.NP_ID)
                AddParameter("@RR_CIJENA_MP", SqlDbType.Decimal, 500, oItem.CIJENA_MP)

                AddParameter("@RR_KARTICA_BROJ", SqlDbType.VarChar, 30, mod_Global.CheckString(oItem.KARTICA_BROJ))
                AddParameter("@RR_KARTICA_KONTROLNI_BROJ", SqlDbType.VarChar, 30, mod_Global.CheckString(oItem.KARTICA_KONTROLNI_BROJ))
                AddParameter("@RR_KARTICA_VALJANOST", SqlDbType.DateTime, 255, mod_Global.CheckDate(oItem.KARTICA_VALJANOST))

                AddParameter("@RR_MEM_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oItem.MEM_ID))


                AddParameter("@RR_UPIT_ID", SqlDbType.UniqueIdentifier, 50, mod_Global.CheckGUID(oItem.UPIT_ID))


                ' The item's RR_RADNISATI_ID is bound under the same parameter name that the
                ' filter methods fill from REZERVATION_RESOURCE_USER_ID.
                AddParameter("@RR_RADNISATI_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oItem.RR_RADNISATI_ID))


                Dim IdLink As Integer

                ' The procedure's first result column is taken as the new record key.
                IdLink = ExecuteScalar()
                ' The key is stored before the article loop because each REZ_ArticleItem below is
                ' built with oItem.ID as its parent; without this, new lines would be linked to
                ' the old ID value.
                oItem.ID = IdLink

                ' A Nothing DT_IMPUTS skips article handling entirely; an empty table runs the
                ' loop zero times.
                If Not oItem.DT_IMPUTS Is Nothing Then
                    Try
                        Dim iComponent As Integer
                        Dim oArticle As REZ_ArticleItem
                        ' Each DataRow becomes a REZ_ArticleItem tied to the parent ID, and the
                        ' row's own ID and DELETED flag pick the action.
                        For iComponent = 0 To oItem.DT_IMPUTS.Rows.Count - 1
                            oArticle = New REZ_ArticleItem(oItem.DT_IMPUTS.Rows(iComponent), oItem.ID)
                            ' Existing lines (ID > 0) are deleted when flagged, otherwise updated.
                            If oArticle.ID > 0 Then
                                If oArticle.DELETED Then
                                    oArticle.Delete()
                                Else
                                    oArticle.Update()
                                End If
                            Else
                                ' New lines are inserted only when not flagged deleted and
                                ' carrying an article; for example ID 0, DELETED False, ArticleID
                                ' 17 is inserted, while ID 0 with DELETED True, or with ArticleID
                                ' 0, is silently skipped.
                                If Not oArticle.DELETED And oArticle.ArticleID > 0 Then
                                    oArticle.Insert()
                                End If
                            End If

                        Next

                    Catch ex As Exception
                        ' An article failure is shown to the user and not rethrown, so the parent
                        ' insert stays committed and the remaining rows after the failing one are
                        ' not processed.
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try

                End If

                ' The returned key is the same value already written into oItem.ID.
                Return IdLink
            Catch ex As Exception

                ' The rethrown exception carries the caught message and the caught exception's
                ' InnerException, not the caught exception itself, so its type and stack trace are
                ' not kept.
                Throw New Exception(ex.Message, ex.InnerException)
            End Try
        End Function

        ''' <summary>
        ''' Changes the start and stop times and the assigned user for record iID through
        ''' REZ_Update_UserDate, stamping the change with the current time and the logged-in user.
        ''' </summary>
        Public Sub REZ_RESOURCES_UpdateUser(ByVal iID As Integer, ByVal iKOR_ID_DODJELJEN As Integer, ByVal dateStart As Date, ByVal dateStop As Date)

            Try
                Command = Nothing
                SQL = "REZ_Update_UserDate"
                'Define Comand
                InitializeCommand()
                AddParameter("@RR_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(iID))
                AddParameter("@RR_DATUM_START", SqlDbType.DateTime, 50, mod_Global.CheckDate(dateStart))
                AddParameter("@RR_DATUM_STOP", SqlDbType.DateTime, 50, mod_Global.CheckDate(dateStop))
                AddParameter("@RR_KOR_ID_DODJELJEN", SqlDbType.Int, 50, mod_Global.CheckInteger(iKOR_ID_DODJELJEN))

                ' The modifier is read from mod_Global.G_Korisnik_Logged, so a logged-in user must
                ' be set before calling.
                AddParameter("@DATUM_IZMJENE", SqlDbType.DateTime, 50, mod_Global.CheckDate(Now))
                AddParameter("@KOR_ID_IZMJENIO", SqlDbType.Int, 50, mod_Global.CheckInteger(mod_Global.G_Korisnik_Logged.ID))

                ExecuteStoredProcedure()

            Catch ex As Exception

                Throw New Exception(ex.Message, ex.InnerException)
            End Try
        End Sub

        ''' <summary>
        ''' Changes the start and stop times and the resource for record iID through
        ''' REZ_Update_ResourceDate, with the same modification stamp as REZ_RESOURCES_UpdateUser.
        ''' </summary>
        Public Sub REZ_RESOURCES_UpdateResource(ByVal iID As Integer, ByVal iRR_RES_ID As Integer, ByVal dateStart As Date, ByVal dateStop As Date)

            Try
                Command = Nothing
                SQL = "REZ_Update_ResourceDate"
                'Define Comand
                InitializeCommand()
                AddParameter("@RR_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(iID))
                AddParameter("@RR_DATUM_START", SqlDbType.DateTime, 50, mod_Global.CheckDate(dateStart))
                AddParameter("@RR_DATUM_STOP", SqlDbType.DateTime, 50, mod_Global.CheckDate(dateStop))
                AddParameter("@RR_RES_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(iRR_RES_ID))

                AddParameter("@DATUM_IZMJENE", SqlDbType.DateTime, 50, mod_Global.CheckDate(Now))
                AddParameter("@KOR_ID_IZMJENIO", SqlDbType.Int, 50, mod_Global.CheckInteger(mod_Global.G_Korisnik_Logged.ID))

                ExecuteStoredProcedure()

            Catch ex As Exception

                Throw New Exception(ex.Message, ex.InnerException)
            End Try
        End Sub


        ''' <summary>
        ''' Updates the parent record identified by oItem.ID with all its fields, then syncs its
        ''' article rows the same way as the insert.
        ''' </summary>
        Public Sub RESOURCES_REZERVACIJE_Update(ByVal oItem As REZ_ResoutceRezervacija)

            Try
                Command = Nothing
                SQL = "REZ_RESOURCES_REZERVACIJE_Update"
                'Define Comand
                InitializeCommand()
                AddParameter("@RR_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oItem.ID))
                ' The creator parameter is filled from the logged-in user, not from
                ' oItem.KOR_ID_KREIRAO.
                AddParameter("@RR_KOR_ID_KREIRAO", SqlDbType.Int, 50, mod_Global.CheckInteger(mod_Global.G_Korisnik_Logged.ID))
                AddParameter("@RR_KOR_ID_DODJELJEN", SqlDbType.Int, 50, mod_Global.CheckInteger(oItem.KOR_ID_DODJELJEN))
                AddParameter("@RR_COMPANY_ID", SqlDbType.BigInt, 50, mod_Global.CheckInteger(oItem.COMPANY_ID))
                AddParameter("@RR_CONTACT_ID", SqlDbType.UniqueIdentifier, 50, mod_Global.CheckGUID(oItem.CONTACT_ID))
                AddParameter("@RR_NOTE_ID", SqlDbType.UniqueIdentifier, 50, mod_Global.CheckGUID(oItem.KORESPODENCIJA_ID))
                ' Both timestamp parameters receive the current time here as well; whether the
                ' procedure stores the created value is decided in SQL.
                AddParameter("@RR_DATUM_KREIRAN", SqlDbType.DateTime, 50, mod_Global.CheckDate(Now))
                AddParameter("@RR_DATUM_IZMJENJEN", SqlDbType.DateTime, 50, mod_Global.CheckDate(Now))
                AddParameter("@RR_DATUM_START", SqlDbType.DateTime, 50, mod_Global.CheckDate(oItem.DATUM_START))
                AddParameter("@RR_DATUM_STOP", SqlDbType.DateTime, 50, mod_Global.CheckDate(oItem.DATUM_STOP))
                AddParameter("@RR_DATUM_PODSJETNIK", SqlDbType.DateTime, 50, mod_Global.CheckDate(oItem.DATUM_PODSJETNIK))

                AddParameter("@RR_RS_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oItem.STATUS_ID))
                AddParameter("@RR_RES_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oItem.RESOURCE_ID))
                AddParameter("@RR_NASLOV", SqlDbType.NVarChar, 255, mod_Global.CheckString(oItem.NASLOV))
                AddParameter("@RR_LOKACIJA", SqlDbType.NVarChar, 255, mod_Global.CheckString(oItem.LOKACIJA))
                AddParameter("@RR_OPIS", SqlDbType.NVarChar, 500, mod_Global.CheckString(oItem.OPIS))
                AddParameter("@RR_IS_ALL_DAY_EVENT", SqlDbType.Bit, 50, mod_Global.CheckString(oItem.IS_ALL_DAY_EVENT))
                AddParameter("@RR_IS_REMINDER", SqlDbType.Bit, 50, mod_Global.CheckString(oItem.IS_REMINDER))
                AddParameter("@RR_BROJ_ODRASLIH", SqlDbType.Int, 50, oItem.BROJ_ODRASLIH)
                AddParameter("@RR_BROJ_DJECE", SqlDbType.Int, 255, oItem.BROJ_DJECE)
                AddParameter("@RR_NP_ID", SqlDbType.Int, 255, oItem.NP_ID)
                AddParameter("@RR_CIJENA_MP", SqlDbType.Decimal, 500, oItem.CIJENA_MP)


                AddParameter("@RR_KARTICA_BROJ", SqlDbType.VarChar, 30, mod_Global.CheckString(oItem.KARTICA_BROJ))
                AddParameter("@RR_KARTICA_KONTROLNI_BROJ", SqlDbType.VarChar, 30, mod_Global.CheckString(oItem.KARTICA_KONTROLNI_BROJ))
                AddParameter("@RR_KARTICA_VALJANOST", SqlDbType.DateTime, 255, mod_Global.CheckDate(oItem.KARTICA_VALJANOST))

                AddParameter("@RR_MEM_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oItem.MEM_ID))


                AddParameter("@RR_UPIT_ID", SqlDbType.UniqueIdentifier, 50, mod_Global.CheckGUID(oItem.UPIT_ID))


                AddParameter("@RR_RADNISATI_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oItem.RR_RADNISATI_ID))


                ' The parent update runs before the article loop, and article rows reuse the
                ' existing oItem.ID as their parent key.
                ExecuteStoredProcedure()


                ' The decision rules match the insert: existing rows are deleted or updated, new
                ' rows with an article and no delete flag are inserted, and others are skipped.
                If Not oItem.DT_IMPUTS Is Nothing Then
                    Try
                        Dim iComponent As Integer
                        Dim oArticle As REZ_ArticleItem
                        For iComponent = 0 To oItem.DT_IMPUTS.Rows.Count - 1
                            oArticle = New REZ_ArticleItem(oItem.DT_IMPUTS.Rows(iComponent), oItem.ID)
                            If oArticle.ID > 0 Then
                                If oArticle.DELETED Then
                                    oArticle.Delete()
                                Else
                                    oArticle.Update()
                                End If
                            Else
                                If Not oArticle.DELETED And oArticle.ArticleID > 0 Then
                                    oArticle.Insert()
                                End If
                            End If

                        Next

                    Catch ex As Exception
                        ' As in the insert, an article error is shown and not rethrown, leaving
                        ' the parent update in place.
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try

                End If

            Catch ex As Exception

                Throw New Exception(ex.Message, ex.InnerException)
            End Try
        End Sub

        ''' <summary>
        ''' Sets only the status of record oItem.ID. It returns 1 whenever the procedure runs
        ''' without an exception, ignoring the scalar result, while errors surface as exceptions.
        ''' </summary>
        Public Function RESOURCES_REZERVACIJE_UpdateStatus(ByVal oItem As REZ_ResoutceRezervacija) As Integer

            Try
                Command = Nothing
                SQL = "REZ_RESOURCES_REZERVACIJE_UpdateStatus"
                'Define Comand
                InitializeCommand()
                AddParameter("@RR_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oItem.ID))
                AddParameter("@RR_RS_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oItem.STATUS_ID))
                ExecuteScalar()

                Return 1
            Catch ex As Exception

                Throw New Exception(ex.Message, ex.InnerException)
            End Try
        End Function

        ''' <summary>
        ''' Loads record iID into a new DataSet, and any table returned by the procedure lands in
        ''' that set.
        ''' </summary>
        Public Function RESOURCES_REZERVACIJE_GetByID(ByVal iID As Integer) As DataSet
            Dim dtResult As DataSet
            Try
                Command = Nothing
                dtResult = New DataSet
                SQL = "REZ_RESOURCES_REZERVACIJE_GetByID"
                InitializeCommand()
                AddParameter("@RR_ID", SqlDbType.Int, 15, iID)
                ' The results are filed under the name "REZ", so callers looking up the table by
                ' name must use that string.
                FillDataSet(dtResult, "REZ")
            Catch ex As Exception
                Throw New Exception(ex.Message, ex.InnerException)
            End Try
            Return dtResult
        End Function

        ''' <summary>
        ''' Searches records using the BASE_FILTER fields below and returns a single table; each
        ''' value is normalized by the Check helpers, so unset filter fields reach the procedure in
        ''' their normalized form.
        ''' </summary>
        Public Function RESOURCES_REZERVACIJE_Get_By_Filter(ByVal oFilter As BASE_FILTER) As DataTable

            Dim dtResult As DataTable
            Try
                Command = Nothing
                dtResult = New DataTable

                SQL = "REZ_RESOURCES_REZERVACIJE_GET_BY_FILTER"
                InitializeCommand()

                AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
                AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 25, mod_Global.CheckGUID(oFilter.ContactID))
                AddParameter("@USER_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.KorisnikID))
                AddParameter("@STATUS_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.STATUS_ID))
                AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
                AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
                AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, mod_Global.CheckString(oFilter.FindString))
                AddParameter("@TIP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.TIP_ID))

                ' Filter field names differ from parameter names here: CompanyID_Proizvodjac feeds
                ' @POSL_JED_ID, RESURS_ID feeds @RES_ID and REZERVATION_RESOURCE_USER_ID feeds
                ' @RR_RADNISATI_ID.
                AddParameter("@POSL_JED_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID_Proizvodjac))
                AddParameter("@RES_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.RESURS_ID))
                AddParameter("@RR_RADNISATI_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.REZERVATION_RESOURCE_USER_ID))

                FillDataTable(dtResult)

            Catch ex As Exception
                Throw New Exception(ex.Message, ex.InnerException)
            End Try

            Return dtResult
        End Function


        Public Function RESOURCES_REZERVACIJE_Get_By_Filter_WITH_ARTICALS(ByVal oFilter As BASE_FILTER) As DataSet

            Dim dtResult As DataSet
            Try
                Command = Nothing
                dtResult = New DataSet

                SQL = "REZ_RESOURCES_REZERVACIJE_GET_BY_FILTER_WITH_ARTICALS"
                InitializeCommand()

                AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.CompanyID))
                AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 25, mod_Global.CheckGUID(oFilter.ContactID))
                AddParameter("@USER_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.KorisnikID))
                AddParameter("@STATUS_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.STATUS_ID))
                AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
                AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
                AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, mod_Global.CheckString(oFilter.FindString))
                AddParameter("@TIP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.TIP_ID))
                AddParameter("@RR_RADNISATI_ID", SqlDbType.BigInt, 25, mod_Global.CheckInteger(oFilter.REZERVATION_RESOURCE_USER_ID))
                ' Tables are filed under the name "APP", different from the "REZ" used by
                ' RESOURCES_REZERVACIJE_GetByID.
                FillDataSet(dtResult, "APP")

            Catch ex As Exception
                Throw New Exception(ex.Message, ex.InnerException)
            End Try

            Return dtResult
        End Function


        ''' <summary>
        ''' Deletes record iID and returns the procedure's first result value converted to Integer,
        ''' so its meaning depends on what the procedure selects.
        ''' </summary>
        Public Function RESOURCES_REZERVACIJE_Delete(ByVal iID As Integer) As Integer

            Try
                Command = Nothing
                SQL = "REZ_RESOURCES_REZERVACIJE_Delete"
                InitializeCommand()
                AddParameter("@RR_ID", SqlDbType.Int, 35, iID)
                Return ExecuteScalar()
            Catch ex As Exception
                Throw New Exception(ex.Message, ex.InnerException)
            End Try
        End Function
        ''' <summary>
        ''' Runs REZ_RESOURCES_REZERVACIJE_DismissReminder for record iID and returns its first
        ''' result value as an Integer.
        ''' </summary>
        Public Function RESOURCES_REZERVACIJE_DeleteReminder(ByVal iID As Integer, ByVal iKOR_ID As Integer) As Integer

            Try
                Command = Nothing
                SQL = "REZ_RESOURCES_REZERVACIJE_DismissReminder"
                InitializeCommand()
                AddParameter("@RR_ID", SqlDbType.Int, 35, iID)
                Return ExecuteScalar()
            Catch ex As Exception
                Throw New Exception(ex.Message, ex.InnerException)
            End Try
        End Function


        ''' <summary>
        ''' Inserts one article line for the parent REZERVACIJA_ID and returns the new line key from
        ''' the procedure's first result column.
        ''' </summary>
        Public Function RESOURCESREZERVACIJEARTICALS_Insert(ByVal oImput As REZ_ArticleItem) As Integer

            Try
                Command = Nothing
                SQL = "REZ_REZERVACIJE_ARTICALS_Insert"
                'Define Comand
                InitializeCommand()
                AddParameter("@RA_RR_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.REZERVACIJA_ID))
                AddParameter("@RA_ART_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.ArticleID))
                AddParameter("@RA_ART_OPIS", SqlDbType.NVarChar, 1000, mod_Global.CheckString(oImput.ARTIKAL_OPIS))
                ' Quantity, price, discount and the two MPC values are bound as Decimal without
                ' the Check helpers, so they arrive as the item holds them.
                AddParameter("@RA_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
                AddParameter("@RA_PRICE", SqlDbType.Decimal, 50, oImput.PRICE)
                AddParameter("@RA_TAX_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.TAXES_ID))
                AddParameter("@RA_DISCOUNT", SqlDbType.Decimal, 50, oImput.DISCOUNT)
                AddParameter("@RA_OF_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.FAZA_ID))
                AddParameter("@RA_ORDER", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.ORDER))
                AddParameter("@RA_ORDER_LABEL", SqlDbType.VarChar, 10, mod_Global.CheckString(oImput.REDNI_BROJ))
                AddParameter("@RA_MJERA", SqlDbType.VarChar, 10, mod_Global.CheckString(oImput.ARTIKAL_MJERA))
                AddParameter("@RA_ART_OPIS2", SqlDbType.NVarChar, 500, mod_Global.CheckString(oImput.ARTIKAL_OPIS2))
                AddParameter("@RA_MPC", SqlDbType.Decimal, 50, oImput.MPC)
                AddParameter("@RA_MPC_WITH_DISCOUNT", SqlDbType.Decimal, 50, oImput.MPC_WITH_DISCOUNT)
                ' The line's owner comes from the item's USER_ID, unlike the parent methods, which
                ' read the logged-in user directly.
                AddParameter("@RA_USR_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.USER_ID))
                Return ExecuteScalar()

            Catch ex As Exception

                Throw New Exception(ex.Message, ex.InnerException)
            End Try
        End Function

        ''' <summary>
        ''' Updates article line oImput.ID with the same field set as the insert, including its
        ''' parent key, so a line can be rebound to another parent.
        ''' </summary>
        Public Sub RESOURCESREZERVACIJEARTICALS_Update(ByVal oImput As REZ_ArticleItem)
            Try
                Command = Nothing
                SQL = "REZ_REZERVACIJE_ARTICALS_Update"
                'Define Comand
                InitializeCommand()
                AddParameter("@RA_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.ID))
                AddParameter("@RA_RR_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.REZERVACIJA_ID))
                AddParameter("@RA_ART_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.ArticleID))
                AddParameter("@RA_ART_OPIS", SqlDbType.NVarChar, 1000, mod_Global.CheckString(oImput.ARTIKAL_OPIS))
                AddParameter("@RA_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
                AddParameter("@RA_PRICE", SqlDbType.Decimal, 50, oImput.PRICE)
                AddParameter("@RA_TAX_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.TAXES_ID))
                AddParameter("@RA_DISCOUNT", SqlDbType.Decimal, 50, oImput.DISCOUNT)
                AddParameter("@RA_OF_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.FAZA_ID))
                AddParameter("@RA_ORDER", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.ORDER))
                AddParameter("@RA_ORDER_LABEL", SqlDbType.VarChar, 10, mod_Global.CheckString(oImput.REDNI_BROJ))
                AddParameter("@RA_MJERA", SqlDbType.VarChar, 10, mod_Global.CheckString(oImput.ARTIKAL_MJERA))
                AddParameter("@RA_ART_OPIS2", SqlDbType.NVarChar, 500, mod_Global.CheckString(oImput.ARTIKAL_OPIS2))
                AddParameter("@RA_MPC", SqlDbType.Decimal, 50, oImput.MPC)
                AddParameter("@RA_MPC_WITH_DISCOUNT", SqlDbType.Decimal, 50, oImput.MPC_WITH_DISCOUNT)
                AddParameter("@RA_USR_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.USER_ID))
                ExecuteStoredProcedure()

            Catch ex As Exception

                Throw New Exception(ex.Message, ex.InnerException)
            End Try
        End Sub

        ''' <summary>
        ''' Returns article line iID as a single DataTable.
        ''' </summary>
        Public Function RESOURCESREZERVACIJEARTICALS_GetByID(ByVal iID As Integer) As DataTable
            Dim dtResult As DataTable
            Try
                Command = Nothing
                dtResult = New DataTable
                SQL = "REZ_REZERVACIJE_ARTICALS_GetByID"
                InitializeCommand()
                AddParameter("@RA_ID", SqlDbType.Int, 15, iID)
                FillDataTable(dtResult)
            Catch ex As Exception
                Throw New Exception(ex.Message, ex.InnerException)
            End Try
            Return dtResult
        End Function

        ''' <summary>
        ''' Deletes article line iID; the scalar result is discarded and only an exception signals
        ''' failure.
        ''' </summary>
        Public Sub RESOURCESREZERVACIJEARTICALS_Delete(ByVal iID As Integer)

            Try
                Command = Nothing
                SQL = "REZ_REZERVACIJE_ARTICALS_Delete"
                'Define Comand
                InitializeCommand()
                AddParameter("@RA_ID", SqlDbType.Int, 15, iID)
                ExecuteScalar()

            Catch ex As Exception

                Throw New Exception(ex.Message, ex.InnerException)
            End Try
        End Sub

#End Region


#Region "Kontakti"
        ''' <summary>
        ''' Inserts a REZ_ContactItem row for its REZERVATION_ID and returns the new row key from
        ''' the first result column.
        ''' </summary>
        Public Function REZERVACIJE_CONTACTS_Insert(ByVal oImput As REZ_ContactItem) As Integer

            Try
                Command = Nothing
                SQL = "REZ_REZERVACIJE_CONTACTS_Insert"
                'Define Comand
                InitializeCommand()
                AddParameter("@RC_REZERVATION_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.REZERVATION_ID))
                AddParameter("@RC_CONTACT_ID", SqlDbType.UniqueIdentifier, 50, mod_Global.CheckGUID(oImput.CONTACT_ID))
                ' ISPRAVA_ID is normalized with CheckInteger and then bound as an NVarChar
                ' parameter.
                AddParameter("@RC_ISPRAVA_ID", SqlDbType.NVarChar, 1000, mod_Global.CheckInteger(oImput.ISPRAVA_ID))
                AddParameter("@RC_ISPRAVA_BROJ", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.ISPRAVA_BROJ))
                AddParameter("@RC_USLUGA_NAZIV", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.USLUGA_NAZIV))
                AddParameter("@RC_DATE_START", SqlDbType.DateTime, 50, mod_Global.CheckDate(oImput.DATE_START))
                AddParameter("@RC_DATE_STOP", SqlDbType.DateTime, 50, mod_Global.CheckDate(oImput.DATE_STOP))

                ' The creator is the logged-in user from mod_Global, not a value carried by
                ' oImput.
                AddParameter("@RC_USER_CREATED_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(G_Korisnik_Logged.ID))
                AddParameter("@RC_DESCRIPTION", SqlDbType.NVarChar, 500, mod_Global.CheckString(oImput.DESCRIPTION))

                Return ExecuteScalar()

            Catch ex As Exception

                Throw New Exception(ex.Message, ex.InnerException)
            End Try
        End Function
        ''' <summary>
        ''' Updates contact row oImput.ID; no creator parameter is sent here, so whatever the
        ''' procedure holds for the creator is left to SQL.
        ''' </summary>
        Public Sub REZERVACIJE_CONTACTS_Update(ByVal oImput As REZ_ContactItem)
            Try
                Command = Nothing
                SQL = "REZ_REZERVACIJE_CONTACTS_Update"
                'Define Comand
                InitializeCommand()

                AddParameter("@RC_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.ID))
                AddParameter("@RC_REZERVATION_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oImput.REZERVATION_ID))
                AddParameter("@RC_CONTACT_ID", SqlDbType.UniqueIdentifier, 50, mod_Global.CheckGUID(oImput.CONTACT_ID))
                AddParameter("@RC_ISPRAVA_ID", SqlDbType.NVarChar, 1000, mod_Global.CheckInteger(oImput.ISPRAVA_ID))
                AddParameter("@RC_ISPRAVA_BROJ", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.ISPRAVA_BROJ))
                AddParameter("@RC_USLUGA_NAZIV", SqlDbType.NVarChar, 50, mod_Global.CheckString(oImput.USLUGA_NAZIV))
                AddParameter("@RC_DATE_START", SqlDbType.DateTime, 50, mod_Global.CheckDate(oImput.DATE_START))
                AddParameter("@RC_DATE_STOP", SqlDbType.DateTime, 50, mod_Global.CheckDate(oImput.DATE_STOP))

                AddParameter("@RC_DESCRIPTION", SqlDbType.NVarChar, 500, mod_Global.CheckString(oImput.DESCRIPTION))

                ExecuteStoredProcedure()

            Catch ex As Exception

                Throw New Exception(ex.Message, ex.InnerException)
            End Try
        End Sub

        ''' <summary>
        ''' Returns contact row iID as a single DataTable.
        ''' </summary>
        Public Function REZERVACIJE_CONTACTS_GetByID(ByVal iID As Integer) As DataTable
            Dim dtResult As DataTable
            Try
                Command = Nothing
                dtResult = New DataTable
                SQL = "REZ_REZERVACIJE_CONTACTS_GetByID"
                InitializeCommand()
                AddParameter("@RC_ID", SqlDbType.Int, 15, iID)
                FillDataTable(dtResult)
            Catch ex As Exception
                Throw New Exception(ex.Message, ex.InnerException)
            End Try
            Return dtResult
        End Function

        ''' <summary>
        ''' Lists contact rows filtered by parent record, date range, resource and company, plus the
        ''' INDEX value.
        ''' </summary>
        Public Function REZERVACIJE_CONTACTS_GET_BY_FILTER(ByVal oFilter As BASE_FILTER) As DataTable
            Dim dtResult As DataTable
            Try
                Command = Nothing
                dtResult = New DataTable

                SQL = "REZ_REZERVACIJE_CONTACTS_GET_BY_FILTER"
                InitializeCommand()
                AddParameter("@RC_REZERVATION_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.REZERVACIJA_ID))
                AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
                AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
                AddParameter("@RESURS_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.RESURS_ID))
                ' INDEX is the only filter value here passed without a Check helper, so it reaches
                ' the procedure unchanged.
                AddParameter("@INDEX", SqlDbType.Int, 25, oFilter.INDEX)
                AddParameter("@COMPANY_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.CompanyID))

                FillDataTable(dtResult)
            Catch ex As Exception
                Throw New Exception(ex.Message, ex.InnerException)
            End Try
            Return dtResult
        End Function
        Public Function REZERVACIJE_FIND_FREE_RESOURCE(ByVal oFilter As BASE_FILTER) As DataTable
            Dim dtResult As DataTable
            Try
                Command = Nothing
                dtResult = New DataTable

                SQL = "REZ_FIND_FREE_RESOURCE"
                InitializeCommand()

                AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
                AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
                AddParameter("@POSL_JED_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.CompanyID_Proizvodjac))
                AddParameter("@TIP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.TIP_ID))

                FillDataTable(dtResult)
            Catch ex As Exception
                Throw New Exception(ex.Message, ex.InnerException)
            End Try
            Return dtResult
        End Function
        ''' <summary>
        ''' Deletes contact row iID; the scalar result is ignored and failure is reported only by
        ''' exception.
        ''' </summary>
        Public Sub REZERVACIJE_CONTACTS_Delete(ByVal iID As Integer)

            Try
                Command = Nothing
                SQL = "REZ_REZERVACIJE_CONTACTS_Delete"
                'Define Comand
                InitializeCommand()
                AddParameter("@RC_ID", SqlDbType.Int, 15, iID)
                ExecuteScalar()

            Catch ex As Exception

                Throw New Exception(ex.Message, ex.InnerException)
            End Try
        End Sub
#End Region

    End Class
