' Runs named database commands for MP_POLOZI records and for price-change headers and their items,
' using the command helpers inherited from DAL_Common. Every method follows one sequence: clear
' Command, put the command name in SQL, call InitializeCommand, add parameters, then either fill a
' DataTable or DataSet or call ExecuteScalar. Command and SQL are instance state that each call
' rewrites, so interleaved calls on one instance would overwrite each other's setup. The header
' insert and update also walk the header's item table and write each row through MP_ZPC_Item,
' which opens its own DAL_DB_Maloprodaja for every item call.
Imports DRATATO
Public Class DAL_DB_Maloprodaja
    Inherits DRATATO.DAL_Common

    ''' <summary>
    ''' Hands the connection string to DAL_Common; MP_Polog and MP_ZPC_Item create a fresh instance
    ''' from G_ConString for every operation.
    ''' </summary>
    Public Sub New(ConString As String)
        MyBase.New(ConString)
    End Sub

    ''' <summary>
    ''' Overloads with the same signature hides the base Dispose here but only forwards to it, so
    ''' disposing through this type does nothing extra.
    ''' </summary>
    Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub

#Region "MP_POLOZI"
    Public Function MP_POLOZI_GetByID(ByVal iID As Integer) As DataTable
        Try
            ' Clearing Command first drops the command left by an earlier call on this instance;
            ' the same reset comes before InitializeCommand in every method.
            Command = Nothing
            Dim ods_DataSet As DataTable = New DataTable
            SQL = "MP_POLOZI_GetByID"
            InitializeCommand()
            AddParameter("@PLZ_ID", SqlDbType.Int, 15, iID)
            FillDataTable(ods_DataSet)

            Return ods_DataSet
        Catch ex As Exception
            ' Rethrows as a plain Exception built from the caught message and the caught
            ' exception's own InnerException, so callers see neither the original exception type
            ' nor its stack trace; every method here does the same.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Only these four BASE_FILTER members reach the command, each first passed through a
    ''' mod_Global Check helper; any other filter settings are ignored here.
    ''' </summary>
    Public Function MP_POLOZI_GetByFilter(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            Dim ods_DataSet As DataTable = New DataTable
            SQL = "MP_POLOZI_GetByFilter"
            InitializeCommand()
            AddParameter("@PP_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, mod_Global.CheckDate(oFilter.DateTo))
            FillDataTable(ods_DataSet)

            Return ods_DataSet
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' The scalar the command returns is converted implicitly to Integer and handed back;
    ''' MP_Polog.Insert passes it to its own caller without storing it.
    ''' </summary>
    Public Function MP_POLOZI_Insert(ByVal oImput As MP_Polog) As Integer
        Try

            SQL = "MP_POLOZI_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@PLZ_PP_ID", SqlDbType.Int, 8, CheckInteger(oImput.POSLOVNI_PROSTOR_ID))
            AddParameter("@PLZ_NU_ID", SqlDbType.Int, 8, CheckInteger(oImput.NAPLATNI_UREDJAJ_ID))
            AddParameter("@PLZ_DATUM", SqlDbType.DateTime, 70, mod_Global.CheckDate(oImput.DATUM))
            AddParameter("@PLZ_IZNOS", SqlDbType.Decimal, 70, oImput.IZNOS)
            AddParameter("@PLZ_OPIS", SqlDbType.NVarChar, 70, mod_Global.CheckString(oImput.OPIS))
            AddParameter("@PLZ_IS_UPLATA", SqlDbType.Decimal, 70, oImput.IS_UPLATA)
            Return ExecuteScalar()

        Catch ex As Exception

            Throw New Exception(ex.Message, ex.InnerException)

        End Try
    End Function

    Public Function MP_POLOZI_Update(ByVal oImput As MP_Polog) As Integer
        Try
            SQL = "MP_POLOZI_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@PLZ_ID", SqlDbType.Int, 8, CheckInteger(oImput.ID))
            AddParameter("@PLZ_PP_ID", SqlDbType.Int, 8, CheckInteger(oImput.POSLOVNI_PROSTOR_ID))
            AddParameter("@PLZ_NU_ID", SqlDbType.Int, 8, CheckInteger(oImput.NAPLATNI_UREDJAJ_ID))
            AddParameter("@PLZ_DATUM", SqlDbType.DateTime, 70, mod_Global.CheckDate(oImput.DATUM))
            AddParameter("@PLZ_IZNOS", SqlDbType.Decimal, 70, oImput.IZNOS)
            AddParameter("@PLZ_OPIS", SqlDbType.NVarChar, 70, mod_Global.CheckString(oImput.OPIS))
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Deletes by key alone; the returned scalar is converted to Integer as in the insert.
    ''' </summary>
    Public Function MP_POLOZI_Delete(ByVal iID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "MP_POLOZI_Delete"
            InitializeCommand()
            AddParameter("@PLZ_ID", SqlDbType.Int, 15, iID)
            Return ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#Region "MP_PROMJENE_CIJENA"
    ''' <summary>
    ''' Returns a DataSet rather than a DataTable; callers must look inside it for the tables
    ''' FillDataSet adds.
    ''' </summary>
    Public Function MP_PROMJENE_CIJENA_ZAGLAVLJE_GetByID(ByVal iID As Integer) As DataSet
        Try
            Command = Nothing
            Dim ods_DataSet As DataSet = New DataSet
            SQL = "MP_PROMJENE_CIJENA_ZAGLAVLJE_GetByID"
            InitializeCommand()
            AddParameter("@PCZ_ID", SqlDbType.Int, 15, iID)
            FillDataSet(ods_DataSet, "ALL")

            Return ods_DataSet
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Writes the header first so its new ID exists before any item is written, then reconciles
    ''' every row of dtImput against that ID. Items are written one call at a time, so a failure
    ''' part way through leaves the header and earlier items already executed, since nothing here
    ''' reverts them.
    ''' </summary>
    Public Function PROMJENE_CIJENA_ZAGLAVLJE_Insert(ByVal oImput As MP_ZPC) As Integer
        Try
            SQL = "MP_PROMJENE_CIJENA_ZAGLAVLJE_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@PCZ_USER_ID", SqlDbType.BigInt, 35, mod_Global.CheckInteger(oImput.USER_ID))
            AddParameter("@PCZ_CALC_ID", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.CALC_ID))
            AddParameter("@PCZ_SKL_ID", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.SKL_ID))
            ' @PCZ_PP_ID always gets CheckInteger(0), here and in the update.
            AddParameter("@PCZ_PP_ID", SqlDbType.Decimal, 18, mod_Global.CheckInteger(0))
            AddParameter("@PCZ_DATE", SqlDbType.DateTime, 15, mod_Global.CheckDate(oImput.DATUM_DOKUMENTA))
            AddParameter("@ZPC_NAPOMENA", SqlDbType.NVarChar, 500, mod_Global.CheckString(oImput.DESCRIPTION))
            ' The scalar result is taken as the new header ID; setting oImput.ID at once lets the
            ' loop and the caller see it.
            Dim iID As Integer = ExecuteScalar()

            oImput.ID = iID

            ' For each row: ID above 0 and DELETED calls Delete, ID above 0 otherwise calls
            ' Update, ID of 0 or less and not DELETED calls Insert. For example a row with PCS_ID
            ' 0 and DELETED True was never saved and is skipped, while PCS_ID 17 with DELETED
            ' False is updated.
            For i As Integer = 0 To oImput.dtImput.Rows.Count - 1
                ' The item takes the header ID from the argument, not from the row, so rows added
                ' before the header existed still point at this header.
                Dim oZPC_Item As MP_ZPC_Item = New MP_ZPC_Item(oImput.dtImput.Rows(i), oImput.ID)

                If oZPC_Item.ID > 0 Then
                    If oZPC_Item.DELETED Then
                        oZPC_Item.Delete()
                    Else
                        oZPC_Item.Update()
                    End If
                Else
                    If Not oZPC_Item.DELETED Then
                        oZPC_Item.Insert()
                    End If
                End If

            Next
            Return iID
        Catch ex As Exception

            Throw New Exception(ex.Message, ex.InnerException)

        End Try
    End Function

    Public Function PROMJENE_CIJENA_ZAGLAVLJE_Update(ByVal oImput As MP_ZPC) As Integer
        Try
            SQL = "MP_PROMJENE_CIJENA_ZAGLAVLJE_Update"
            Command = Nothing
            InitializeCommand()

            AddParameter("@PCZ_ID", SqlDbType.Int, 150, oImput.ID)
            AddParameter("@PCZ_USER_ID", SqlDbType.BigInt, 35, mod_Global.CheckInteger(oImput.USER_ID))
            AddParameter("@PCZ_CALC_ID", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.CALC_ID))
            AddParameter("@PCZ_SKL_ID", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.SKL_ID))
            AddParameter("@PCZ_PP_ID", SqlDbType.Decimal, 18, mod_Global.CheckInteger(0))
            AddParameter("@PCZ_DATE", SqlDbType.DateTime, 15, mod_Global.CheckDate(oImput.DATUM_DOKUMENTA))
            AddParameter("@ZPC_NAPOMENA", SqlDbType.NVarChar, 500, mod_Global.CheckString(oImput.DESCRIPTION))
            ExecuteScalar()


            For i As Integer = 0 To oImput.dtImput.Rows.Count - 1
                Dim oZPC_Item As MP_ZPC_Item = New MP_ZPC_Item(oImput.dtImput.Rows(i), oImput.ID)

                If oZPC_Item.ID > 0 Then
                    If oZPC_Item.DELETED Then
                        oZPC_Item.Delete()
                    Else
                        oZPC_Item.Update()
                    End If
                Else
                    If Not oZPC_Item.DELETED Then
                        oZPC_Item.Insert()
                    End If
                End If

            Next
            Return 1
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Runs only the header delete command; items are not touched by this method.
    ''' </summary>
    Public Function PROMJENE_CIJENA_ZAGLAVLJE_Delete(ByVal iID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "MP_PROMJENE_CIJENA_ZAGLAVLJE_Delete"
            InitializeCommand()
            AddParameter("@PCZ_ID", SqlDbType.Int, 15, iID)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Returns the scalar result as the new item ID, which MP_ZPC_Item.Insert writes back into the
    ''' item's ID.
    ''' </summary>
    Public Function PROMJENE_CIJENA_STAVKA_Insert(ByVal oImput As MP_ZPC_Item) As Integer
        Try
            SQL = "MP_PROMJENE_CIJENA_STAVKA_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@PCS_PCZ_ID", SqlDbType.BigInt, 35, mod_Global.CheckInteger(oImput.ZAGLAVLJE_ID))
            AddParameter("@PCS_ART_ID", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.ART_ID))
            AddParameter("@PCS_TAX_ID", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.TAX_ID))
            AddParameter("@PCS_TAX_ID_NEW", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.TAX_ID_NEW))
            AddParameter("@PCS_SDS_ID", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.SDS_ID))
            AddParameter("@PCS_CIJENA_OLD", SqlDbType.Decimal, 35, oImput.CIJENA_OLD)
            AddParameter("@PCS_STANJE_NA_ZALIHI", SqlDbType.Decimal, 35, oImput.STANJE_NA_ZALIHI)
            AddParameter("@PCS_CIJENA_NEW", SqlDbType.Decimal, 35, oImput.CIJENA_NEW)
            ' UPDATE_PRICE is filled from the row's CHANGE_PRICE column by the MP_ZPC_Item
            ' constructors.
            AddParameter("@UPDATE_CJENIK", SqlDbType.Bit, 35, oImput.UPDATE_PRICE)
            Dim iID As Integer = ExecuteScalar()

            Return iID

        Catch ex As Exception

            Throw New Exception(ex.Message, ex.InnerException)

        End Try
    End Function

    Public Function PROMJENE_CIJENA_STAVKA_Update(ByVal oImput As MP_ZPC_Item) As Integer
        Try
            SQL = "MP_PROMJENE_CIJENA_STAVKA_Update"
            Command = Nothing
            InitializeCommand()

            AddParameter("@PCS_ID", SqlDbType.Int, 150, oImput.ID)
            AddParameter("@PCS_PCZ_ID", SqlDbType.BigInt, 35, mod_Global.CheckInteger(oImput.ZAGLAVLJE_ID))
            AddParameter("@PCS_ART_ID", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.ART_ID))
            AddParameter("@PCS_TAX_ID", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.TAX_ID))
            AddParameter("@PCS_TAX_ID_NEW", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.TAX_ID_NEW))
            AddParameter("@PCS_SDS_ID", SqlDbType.Int, 35, mod_Global.CheckInteger(oImput.SDS_ID))
            AddParameter("@PCS_CIJENA_OLD", SqlDbType.Decimal, 35, oImput.CIJENA_OLD)
            AddParameter("@PCS_STANJE_NA_ZALIHI", SqlDbType.Decimal, 35, oImput.STANJE_NA_ZALIHI)
            AddParameter("@PCS_CIJENA_NEW", SqlDbType.Decimal, 35, oImput.CIJENA_NEW)
            AddParameter("@UPDATE_CJENIK", SqlDbType.Bit, 35, oImput.UPDATE_PRICE)
            ExecuteScalar()

            Return 1
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Deletes a single item by its ID; called from MP_ZPC_Item.Delete during header
    ''' reconciliation.
    ''' </summary>
    Public Function PROMJENE_CIJENA_STAVKA_Delete(ByVal iID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "MP_PROMJENE_CIJENA_STAVKA_Delete"
            InitializeCommand()
            AddParameter("@PCS_ID", SqlDbType.Int, 15, iID)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

End Class
