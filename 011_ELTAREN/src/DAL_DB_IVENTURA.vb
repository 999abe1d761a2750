''' <summary>
''' Wraps a set of stored procedures for a document made of one header row and its item rows. Every
''' call follows the same sequence: clear Command, set SQL to the procedure name, call
''' InitializeCommand, add typed parameters, then fill a DataTable or DataSet or execute. Insert and
''' Update save the header first and then pass the same object to
''' IVENTURA_Stavke_InsertUpdateDelete, which sends each changed row of dtImputStavke to Insert,
''' Update or Delete on RM_InventuraStavka. Command and SQL are held outside the methods and
''' overwritten by every call, so one instance should run one call at a time. Each method rethrows a
''' failure as a new Exception carrying the original message and inner exception.
''' </summary>
Public Class DAL_DB_IVENTURA
Inherits DRATATO.DAL_Common


    Public Sub New(ByVal ConString As String)
        MyBase.New(ConString)
    End Sub

    ''' <summary>
    ''' Overloads hides the base Dispose by signature and only forwards to it.
    ''' </summary>
    Public Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub

#Region "RM_POS"

    ''' <summary>
    ''' Returns rows for one warehouse between two dates. Each filter value goes through
    ''' CheckInteger or CheckDate first, so what is sent for an empty filter field is decided by
    ''' those helpers.
    ''' </summary>
    Public Function RM_IVENTURA_Get_By_Filter(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable


        Try
            Dim dtData As New DataTable


            SQL = "RM_IVENTURA_Get_By_Filter"

            Command = Nothing


            InitializeCommand()
            ' For fixed-length types such as Int and DateTime, SqlParameter ignores the size
            ' argument, so 25 here has no effect.
            AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.SKLADISTE_ID))

            AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            FillDataTable(dtData)

            Return dtData
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns the new header id, which comes from the procedure's scalar result.
    ''' </summary>
    Public Function RM_IVENTURA_Insert(ByVal oImput As RM_Inventura) As Integer

        Try

            SQL = "RM_IVENTURA_Insert"

            Command = Nothing


            InitializeCommand()
            AddParameter("@SI_SKL_ID", SqlDbType.Int, 35, DRATATO.mod_Global.CheckInteger(oImput.SKLADISTE_ID))
            AddParameter("@SI_URS_ID_ODGOVORAN", SqlDbType.Int, 35, DRATATO.mod_Global.CheckInteger(oImput.USR_ID_ODGOVORAN))


            ' The creator is always the logged-in user, never a value taken from oImput.
            AddParameter("@SI_USR_ID_CREATED", SqlDbType.Int, 35, DRATATO.mod_Global.CheckInteger(DRATATO.mod_Global.G_Korisnik_Logged.ID))
            AddParameter("@SI_DESCRIPTION", SqlDbType.NVarChar, 2000, DRATATO.mod_Global.CheckString(oImput.DESCRIPTION))
            AddParameter("@SI_DATE_CREATED", SqlDbType.DateTime, 15, DRATATO.mod_Global.CheckDate(oImput.DATE_CREATED))
            AddParameter("@SI_DATE_DOCUMENT", SqlDbType.DateTime, 15, DRATATO.mod_Global.CheckDate(oImput.DATE_DOCUMENT))
            ' IS_PARTIAL is the only value here sent without a Check helper.
            AddParameter("@SI_IS_PARTIAL", SqlDbType.Bit, 35, oImput.IS_PARTIAL)
            AddParameter("@SI_NAME", SqlDbType.NVarChar, 70, DRATATO.mod_Global.CheckString(oImput.NAME))


            Dim iID As Integer = ExecuteScalar()
            ' The new id must be written back before the items are saved, because each new item
            ' row is built with oImput.DOC_ZAGLAVLJE_ID as its header id.
            oImput.DOC_ZAGLAVLJE_ID = iID

            IVENTURA_Stavke_InsertUpdateDelete(oImput)

            Return iID
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function RM_IVENTURA_Update(ByVal oImput As RM_Inventura) As Integer

        Try

            SQL = "RM_IVENTURA_Update"

            Command = Nothing


            InitializeCommand()
            AddParameter("@SI_ID", SqlDbType.Int, 35, DRATATO.mod_Global.CheckInteger(oImput.DOC_ZAGLAVLJE_ID))
            AddParameter("@SI_SKL_ID", SqlDbType.Int, 35, DRATATO.mod_Global.CheckInteger(oImput.SKLADISTE_ID))
            AddParameter("@SI_URS_ID_ODGOVORAN", SqlDbType.Int, 35, DRATATO.mod_Global.CheckInteger(oImput.USR_ID_ODGOVORAN))


            ' As in the insert, @SI_USR_ID_CREATED is overwritten with the logged-in user on every
            ' update.
            AddParameter("@SI_USR_ID_CREATED", SqlDbType.Int, 35, DRATATO.mod_Global.CheckInteger(DRATATO.mod_Global.G_Korisnik_Logged.ID))
            AddParameter("@SI_DESCRIPTION", SqlDbType.NVarChar, 2000, DRATATO.mod_Global.CheckString(oImput.DESCRIPTION))
            AddParameter("@SI_DATE_CREATED", SqlDbType.DateTime, 15, DRATATO.mod_Global.CheckDate(oImput.DATE_CREATED))
            AddParameter("@SI_DATE_DOCUMENT", SqlDbType.DateTime, 15, DRATATO.mod_Global.CheckDate(oImput.DATE_DOCUMENT))

            AddParameter("@SI_IS_PARTIAL", SqlDbType.Bit, 35, oImput.IS_PARTIAL)
            AddParameter("@SI_NAME", SqlDbType.NVarChar, 70, DRATATO.mod_Global.CheckString(oImput.NAME))

            ExecuteScalar()

            IVENTURA_Stavke_InsertUpdateDelete(oImput)

            Return 1
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Rule per changed row: ID &gt; 0 and DELETED calls Delete; ID &gt; 0 otherwise calls Update;
    ''' ID &lt;= 0, not DELETED and ARTIKAL_ID &gt; 0 calls Insert; anything else is skipped.
    ''' Example: a row added in the grid and then marked deleted has ID 0 and DELETED True, so
    ''' nothing is sent for it. The Catch rethrows, so a normal return is always True.
    ''' </summary>
    Public Function IVENTURA_Stavke_InsertUpdateDelete(ByVal oImput As RM_Inventura) As Boolean
        Dim bRet As Boolean = False
        Try


            For iIndexStavke As Integer = 0 To oImput.dtImputStavke.Rows.Count - 1


                ' Rows still Unchanged since loading or the last AcceptChanges are never sent to
                ' the database.
                If oImput.dtImputStavke.Rows(iIndexStavke).RowState <> DataRowState.Unchanged Then

                    ' The item object gets both the row and the header id, and it performs the
                    ' save itself through its own methods.
                    Dim oStavkaFakture As New RM_InventuraStavka(oImput.dtImputStavke.Rows(iIndexStavke), oImput.DOC_ZAGLAVLJE_ID)

                    If oStavkaFakture.ID > 0 Then

                        If oStavkaFakture.DELETED Then
                            oStavkaFakture.Delete()
                        Else
                            oStavkaFakture.Update()
                        End If

                    Else
                        ' A new row with ARTIKAL_ID 0, such as an empty grid line, is not
                        ' inserted.
                        If Not oStavkaFakture.DELETED And oStavkaFakture.ARTIKAL_ID > 0 Then
                            oStavkaFakture.Insert()
                        End If

                    End If

                End If

            Next



            bRet = True

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return bRet
    End Function
    ''' <summary>
    ''' Code reading the result picks tables by position, so it depends on the procedure returning
    ''' its result sets in that order.
    ''' </summary>
    Public Function RM_IVENTURA_GetByID(ByVal iID As Integer) As DataSet

        Try
            Command = Nothing

            Dim oData As New DataSet

            SQL = "RM_IVENTURA_GetByID"
            InitializeCommand()
            AddParameter("@SI_ID", SqlDbType.Int, 15, iID)
            FillDataSet(oData, "ALL") '0 = zaglavlje, 1 = stavke

            Return oData
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns the procedure's scalar result converted to Integer.
    ''' </summary>
    Public Function RM_IVENTURA_Delete(ByVal iID As Integer) As Integer
        Try
            Command = Nothing

            SQL = "RM_IVENTURA_Delete"
            InitializeCommand()
            AddParameter("@SI_ID", SqlDbType.Int, 15, iID)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function
    '-------------------------------------
    Public Function RM_IVENTURA_STAVKE_Insert(ByVal oImput As RM_InventuraStavka) As Integer
        ' Sends the header id, article, description, both counts, both prices, tax id and PN, and
        ' returns the scalar result as the new item id. The decimal values are passed as they are,
        ' without a Check helper.
        Try
            Command = Nothing
            SQL = "RM_IVENTURA_STAVKE_Insert"
            InitializeCommand()
            AddParameter("@SIS_SI_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(oImput.DOC_ZAGLAVLJE_ID))

            AddParameter("@SIS_ART_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(oImput.ARTIKAL_ID))
            AddParameter("@SIS_STAVKA_OPIS", SqlDbType.NVarChar, 1000, DRATATO.mod_Global.CheckString(oImput.STAVKA_OPIS))

            AddParameter("@SIS_COUNT_KNJIGOVOTSTVO", SqlDbType.Decimal, 50, oImput.COUNT_KNJIGOVOTSTVO)
            AddParameter("@SIS_COUNT_STVARNO", SqlDbType.Decimal, 50, oImput.COUNT_STVARNO)

            AddParameter("@SIS_VPC", SqlDbType.Decimal, 50, oImput.PRICE_VPC)
            AddParameter("@SIS_MPC", SqlDbType.Decimal, 50, oImput.PRICE_MPC)

            AddParameter("@SIS_TAX_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(oImput.TAX_ID))



            AddParameter("@SIS_PN", SqlDbType.Decimal, 50, oImput.ART_PN)

            Dim iID As Integer = ExecuteScalar()
            Return iID
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function
    ''' <summary>
    ''' Sends only the ids, article, description and the two counts. Prices, tax id and PN are not
    ''' passed on update.
    ''' </summary>
    Public Sub RM_IVENTURA_STAVKE_Update(ByVal oImput As RM_InventuraStavka)
        Try
            Command = Nothing
            SQL = "RM_IVENTURA_STAVKE_Update"

            InitializeCommand()

            AddParameter("@SIS_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(oImput.ID))
            AddParameter("@SIS_SI_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(oImput.DOC_ZAGLAVLJE_ID))

            AddParameter("@SIS_ART_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(oImput.ARTIKAL_ID))
            AddParameter("@SIS_STAVKA_OPIS", SqlDbType.NVarChar, 1000, DRATATO.mod_Global.CheckString(oImput.STAVKA_OPIS))

            AddParameter("@SIS_COUNT_KNJIGOVOTSTVO", SqlDbType.Decimal, 50, oImput.COUNT_KNJIGOVOTSTVO)
            AddParameter("@SIS_COUNT_STVARNO", SqlDbType.Decimal, 50, oImput.COUNT_STVARNO)

            ' This is the only item write that uses ExecuteStoredProcedure; no return value is
            ' read.
            ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
    Public Function RM_IVENTURA_STAVKE_GetByID(ByVal iID As Integer) As DataTable

        Try
            Command = Nothing

            Dim oData As New DataTable
            SQL = "RM_IVENTURA_STAVKE_GetByID"

            InitializeCommand()

            AddParameter("@SIS_ID", SqlDbType.Int, 15, iID)

            FillDataTable(oData)

            Return oData
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Sub RM_IVENTURA_STAVKE_Delete(ByVal iID As Integer)
        Try
            Command = Nothing
            SQL = "RM_IVENTURA_STAVKE_Delete"

            InitializeCommand()


            AddParameter("@SIS_ID", SqlDbType.Int, 15, iID)

            ' The scalar result is ignored.
            ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub RM_IVENTURA_STAVKE_DeleteByZaglavljeID(ByVal iID As Integer)
        Try
            Command = Nothing
            SQL = "RM_IVENTURA_STAVKE_DeleteByZaglavljeID"

            InitializeCommand()


            AddParameter("@SI_ID", SqlDbType.Int, 15, iID)

            ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Function RM_IVENTURA_Get_PocetnoStanje(ByVal iID As Integer) As DataTable

        Try
            Command = Nothing

            Dim dtData As New DataTable

            SQL = "RM_IVENTURA_Get_PocetnoStanje"
            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 25, iID)
            FillDataTable(dtData)

            Return dtData
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

End Class
