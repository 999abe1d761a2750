' Runs database procedures for normatives, their component articles, their operations and the
' article lines of each operation. Each public method clears the inherited Command, puts a
' procedure name in SQL and calls InitializeCommand. It then adds typed parameters from a
' BASE_FILTER, a business object or plain arguments, and either fills a DataTable or DataSet,
' returns an ExecuteScalar value, or calls ExecuteStoredProcedure. SQL and Command are inherited
' instance state, so every call overwrites what the previous call on the same instance left there.
' NORMATIVS_Insert, NORMATIV_OPERACIJE_Insert and NORMATIV_OPERACIJE_Update save the header first,
' then walk the object's child DataTable and call Delete, Update or Insert on a row object built
' from each row. Failures leave every method as a new plain Exception.
Imports System.Data.SqlClient
Imports DRATATO

''' <summary>
''' All command state (SQL, Command) and every helper used here comes from DRATATO.DAL_Common:
''' AddParameter, AddParameter_IMAGE, the Check functions, FillDataTable, FillDataSet, ExecuteScalar
''' and ExecuteStoredProcedure. The class declares no fields of its own, so each method builds
''' everything it needs inside that one call.
''' </summary>
Public Class DAL_DB_NORMATIV
    Inherits DRATATO.DAL_Common

    ''' <summary>
    ''' Only hands the connection string to the base constructor; the body does nothing else.
    ''' </summary>
    Sub New(ConString As String)
        MyBase.New(ConString)
    End Sub

    ''' <summary>
    ''' Declared with Overloads and the base's own signature, so it hides the base Dispose instead
    ''' of overriding it. Because it only forwards to MyBase.Dispose, the effect is the same
    ''' whichever of the two declarations a caller reaches.
    ''' </summary>
    Public Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub

#Region "NORMATIVS"


#Region "/* GET METHOD */"
    Public Function NORMATIVS_GetByFilter(oFilter As BASE_FILTER) As DataTable
        Try
            ' The function name is also the result variable. The empty DataTable is created first
            ' and FillDataTable fills that same object, so the object created here is what the
            ' function returns. The other read methods in this class use the same pattern with a
            ' DataTable or DataSet.
            NORMATIVS_GetByFilter = New DataTable
            SQL = "NORMATIVS_GetByFilter"
            ' Every method in the class clears Command and sets SQL, in either order, before
            ' calling InitializeCommand, and adds parameters only after that call. Keep this order
            ' in new methods so that no parameters from an earlier call on this instance are
            ' reused.
            Command = Nothing
            InitializeCommand()
            ' @ART_ID is fed from the filter's ARTIKL_NORM_ID and @NORM_ARTIKAL_ID from ARTIKL_ID.
            ' The procedure receives the values in this crossed pairing, so keep it as it is if
            ' either filter property is renamed.
            AddParameter("@ART_ID", SqlDbType.Int, 25, CheckInteger(oFilter.ARTIKL_NORM_ID))
            AddParameter("@NORM_ARTIKAL_ID", SqlDbType.Int, 25, CheckInteger(oFilter.ARTIKL_ID))
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            AddParameter("@NormativAsignedToArtical", SqlDbType.Int, 25, CheckInteger(oFilter.NormativAsignedToArtical))
            FillDataTable(NORMATIVS_GetByFilter)
        Catch ex As Exception
            ' The new Exception keeps the original message and the original's InnerException. The
            ' caught exception itself, with its type and stack trace, is not attached. Every Catch
            ' that wraps in this class works the same way, so callers can only tell failures apart
            ' by their message.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Sends no parameters at all; which rows come back for export is decided inside the procedure
    ''' alone.
    ''' </summary>
    Public Function NORMATIVS_GetForExport() As DataTable
        Try
            NORMATIVS_GetForExport = New DataTable
            SQL = "NORMATIVS_GetForExport"
            Command = Nothing
            InitializeCommand()
            FillDataTable(NORMATIVS_GetForExport)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Also parameterless: only the procedure name separates this read from NORMATIVS_GetForExport.
    ''' </summary>
    Public Function NORMATIVS_GetARTIKLI_WITH_NORMATIV_T2() As DataTable
        Try
            NORMATIVS_GetARTIKLI_WITH_NORMATIV_T2 = New DataTable
            SQL = "NORMATIVS_GetARTIKLI_WITH_NORMATIV_T2"
            Command = Nothing
            InitializeCommand()
            FillDataTable(NORMATIVS_GetARTIKLI_WITH_NORMATIV_T2)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Sends a normative ID, the filter's SKLADISTE_ID and a DateTo cut-off, each through its Check
    ''' helper. NORMATIVS_ART_NORM_PRICE sends the same three parameter names from plain arguments
    ''' without those helpers.
    ''' </summary>
    Public Function NORMATIV_KALKULACIJA(oFilter As BASE_FILTER) As DataTable
        Try
            NORMATIV_KALKULACIJA = New DataTable
            SQL = "NORMATIV_KALKULACIJA"
            Command = Nothing
            InitializeCommand()
            AddParameter("@NORM_ID", SqlDbType.Int, 25, CheckInteger(oFilter.NORMATIV_ID))
            AddParameter("@SKL_ID", SqlDbType.Int, 25, CheckInteger(oFilter.SKLADISTE_ID))
            AddParameter("@DATE_TO", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            FillDataTable(NORMATIV_KALKULACIJA)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Saves a new normative header, then its component rows from DT_IMPUTS. The ExecuteScalar
    ''' result is treated as the new ID and written to oItem.ID before any row object is built,
    ''' because each PRO_NormativArticalItem receives oItem.ID as its parent in the constructor. The
    ''' order is therefore header first, rows second.
    ''' </summary>
    Public Function NORMATIVS_Insert(oItem As MAT_Nornativ) As Integer
        Try
            Command = Nothing
            SQL = "NORMATIVS_Insert"
            InitializeCommand()

            AddParameter("@NORM_NAME", SqlDbType.NVarChar, 50, CheckString(oItem.NASLOV))
            ' The creator comes from the global G_Korisnik_Logged and the creation time is the
            ' client machine's Now; oItem supplies neither, so whatever it holds for them is
            ' ignored.
            AddParameter("@NORM_USER_ID_CREATED", SqlDbType.Int, 50, CheckInteger(G_Korisnik_Logged.ID))
            AddParameter("@NORM_DATE_CREATED", SqlDbType.DateTime, 50, CheckDate(Now))
            AddParameter("@NORM_ARTIKAL_ID", SqlDbType.Int, 50, CheckInteger(oItem.ARTIKAL_ID))
            AddParameter("@NORM_DESCRIPTION", SqlDbType.NVarChar, 250, CheckString(oItem.OPIS))
            ' The indices go to DECIMAL(18,4) columns as they are, so 2.5 is stored as 2.5. The same
            ' applies to the two indices below.
            AddParameter("@NORM_INDEX_WORK", SqlDbType.Decimal, 50, oItem.INDEX_WORK)
            AddParameter("@NORM_INDEX_POWER", SqlDbType.Decimal, 50, oItem.INDEX_POWER)
            AddParameter("@NORM_INDEX_REST", SqlDbType.Decimal, 50, oItem.INDEX_REST)
            ' NORM_TYPE goes through CheckInteger, unlike the three Decimal indices just above.
            AddParameter("@NORM_TYPE", SqlDbType.Int, 50, CheckInteger(oItem.NORM_TYPE))

            ' The scalar is converted to Integer implicitly. This value is the normative ID used
            ' by the row loop and returned at the end.
            Dim iID As Integer = ExecuteScalar()
            oItem.ID = iID


            ' A Nothing DT_IMPUTS skips component saving entirely, and an empty table runs the
            ' loop zero times, with the same result: only the header is saved.
            If oItem.DT_IMPUTS IsNot Nothing Then
                Try

                    ' The outcome for each row depends on ID, DELETED and ARTIKAL_ID. With ID > 0,
                    ' a DELETED row is deleted and any other row is updated. With ID <= 0, the row
                    ' is inserted only if it is not DELETED and ARTIKAL_ID > 0. Example: ID 0,
                    ' ARTIKAL_ID 15, DELETED False is inserted. ID 0 with DELETED True, or with
                    ' ARTIKAL_ID 0, is skipped, so rows added and then removed before saving are
                    ' never sent.
                    For i As Integer = 0 To oItem.DT_IMPUTS.Rows.Count - 1
                        Dim oImput As New PRO_NormativArticalItem(oItem.DT_IMPUTS.Rows(i), oItem.ID)
                        If oImput.ID > 0 Then
                            If oImput.DELETED Then
                                oImput.Delete()
                            Else
                                oImput.Update()
                            End If
                        Else
                            If oImput.DELETED = False And oImput.ARTIKAL_ID > 0 Then
                                oImput.Insert()
                            End If
                        End If
                    Next

                Catch ex As Exception
                    ' A failure on any component row is shown and rethrown, so the caller gets
                    ' the error instead of the new ID. The norm header and the rows before the
                    ' failing one stay saved; rows after it are not processed.
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                    Throw
                End Try
            End If


            ' Returns the same ID that was stored in oItem.ID above.
            Return iID
        Catch ex As Exception
            ' A rethrow from the row loop also arrives here and is wrapped once more before it
            ' reaches the caller, after SHOW_EXCEPTION_MESSAGE has already shown the message.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Sends only the name and the ID. Description, indices, type, article and component rows are
    ''' not passed by this method and so cannot be changed through it.
    ''' </summary>
    Public Sub NORMATIVS_Update(oItem As MAT_Nornativ)
        Try
            Command = Nothing
            SQL = "NORMATIVS_Update"
            InitializeCommand()
            AddParameter("@NORM_NAME", SqlDbType.NVarChar, 50, CheckString(oItem.NASLOV))
            AddParameter("@NORM_ID", SqlDbType.Int, 50, CheckInteger(oItem.ID))
            ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Only the normative ID is passed; the procedure receives no article ID from this call.
    ''' </summary>
    Public Sub NORMATIV_ASIGN_TO_ARTICAL(_NORM_ID As Integer)
        Try
            Command = Nothing
            SQL = "NORMATIV_ASIGN_TO_ARTICAL"
            InitializeCommand()
            AddParameter("@NORM_ID", SqlDbType.Int, 50, CheckInteger(_NORM_ID))
            ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region




    ''' <summary>
    ''' The ID goes in raw, without CheckInteger, so 0 or a negative value reaches the procedure
    ''' exactly as given. The other ID-argument reads below do the same.
    ''' </summary>
    Public Function NORMATIVS_GetByArticalID(iID As Integer) As DataTable
        Try
            Command = Nothing
            NORMATIVS_GetByArticalID = New DataTable
            SQL = "NORMATIVS_GetByArticalID"
            InitializeCommand()
            AddParameter("@ART_ID", SqlDbType.Int, 15, iID)
            FillDataTable(NORMATIVS_GetByArticalID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns a DataSet rather than a DataTable. FillDataSet is given REZ as the table name, so
    ''' any lookup of the result table by name uses REZ.
    ''' </summary>
    Public Function NORMATIVS_GetByID(iID As Integer) As DataSet
        Try
            Command = Nothing
            NORMATIVS_GetByID = New DataSet
            SQL = "NORMATIVS_GetByID"
            InitializeCommand()
            AddParameter("@NORM_ID", SqlDbType.Int, 15, iID)
            FillDataSet(NORMATIVS_GetByID, "REZ")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns whatever single value the delete procedure yields, converted to Integer by the
    ''' function's return type. A failure is wrapped like every other failure in this class.
    ''' </summary>
    Public Function NORMATIVS_Delete(iID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "NORMATIVS_Delete"
            InitializeCommand()
            AddParameter("@NORM_ID", SqlDbType.Int, 35, iID)
            NORMATIVS_Delete = ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function NORMATIVS_ART_NORM_PRICE(iNORM_ID As Integer, iSladID As Integer, dDateTo As Date) As DataTable
        Try
            Command = Nothing
            NORMATIVS_ART_NORM_PRICE = New DataTable
            SQL = "NORMATIVS_ART_NORM_PRICE"
            InitializeCommand()
            AddParameter("@NORM_ID", SqlDbType.Int, 15, iNORM_ID)
            AddParameter("@SKL_ID", SqlDbType.Int, 15, iSladID)
            AddParameter("@DATE_TO", SqlDbType.DateTime, 15, dDateTo)
            FillDataTable(NORMATIVS_ART_NORM_PRICE)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#Region "NORMATIV ARTIKALS"

    ''' <summary>
    ''' Inserts one normative component and returns the procedure's scalar. Only the normative ID,
    ''' the article ID and COUNT come from oImput.
    ''' </summary>
    Public Function NORMATIVARTIKALS_Insert(oImput As PRO_NormativArticalItem) As Integer
        Try
            Command = Nothing
            SQL = "NORMATIV_ARTIKALS_Insert"
            InitializeCommand()
            AddParameter("@NA_NORM_ID", SqlDbType.Int, 50, CheckInteger(oImput.NORNATIV_ID))
            AddParameter("@NA_ARTIKAL_ID", SqlDbType.Int, 50, CheckInteger(oImput.ARTIKAL_ID))
            ' COUNT is sent without a Check helper; every Decimal parameter in this class is
            ' passed raw in the same way.
            AddParameter("@NA_AMOUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            ' @NA_WIDTH and @NA_HEIGHT are always sent as 0, here and in NORMATIVARTIKALS_Update.
            AddParameter("@NA_WIDTH", SqlDbType.Decimal, 50, 0)
            AddParameter("@NA_HEIGHT", SqlDbType.Decimal, 50, 0)
            NORMATIVARTIKALS_Insert = ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Sub NORMATIVARTIKALS_Update(oImput As PRO_NormativArticalItem)
        Try
            Command = Nothing
            SQL = "NORMATIV_ARTIKALS_Update"
            InitializeCommand()
            AddParameter("@NA_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            AddParameter("@NA_NORM_ID", SqlDbType.Int, 50, CheckInteger(oImput.NORNATIV_ID))
            AddParameter("@NA_ARTIKAL_ID", SqlDbType.Int, 50, CheckInteger(oImput.ARTIKAL_ID))
            AddParameter("@NA_AMOUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            AddParameter("@NA_WIDTH", SqlDbType.Decimal, 50, 0)
            AddParameter("@NA_HEIGHT", SqlDbType.Decimal, 50, 0)

            ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Function NORMATIVARTIKALS_GetByID(iID As Integer) As DataTable
        Try
            Command = Nothing
            NORMATIVARTIKALS_GetByID = New DataTable
            SQL = "NORMATIV_ARTIKALS_GetByID"
            InitializeCommand()

            AddParameter("@NA_ID", SqlDbType.Int, 15, iID)

            FillDataTable(NORMATIVARTIKALS_GetByID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Runs through ExecuteScalar and throws the result away. NORMATIV_OPERACIJE_ARTIKLI_Delete and
    ''' NORMATIV_OPERACIJE_Delete do the same.
    ''' </summary>
    Public Sub NORMATIVARTIKALS_Delete(iID As Integer)
        Try
            Command = Nothing
            SQL = "NORMATIV_ARTIKALS_Delete"
            InitializeCommand()
            AddParameter("@NA_ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region

#Region "NORMATIV_OPERACIJE_ARTIKLI"
    Public Function NORMATIV_OPERACIJE_ARTIKLI_Insert(oImput As PRO_NormativOperacijaArticleItem) As Integer
        Try

            Command = Nothing
            SQL = "NORMATIV_OPERACIJE_ARTIKLI_Insert"
            InitializeCommand()

            AddParameter("@NOA_NO_ID", SqlDbType.Int, 50, CheckInteger(oImput.OPERACIJA_ID))
            AddParameter("@NOA_ART_ID", SqlDbType.Int, 50, CheckInteger(oImput.ArticleID))
            AddParameter("@NOA_ART_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.ARTIKAL_OPIS))
            ' @NOA_JM is VarChar with size 10, while the operation's own @NO_JM is NVarChar 10.
            AddParameter("@NOA_JM", SqlDbType.VarChar, 10, CheckString(oImput.ARTIKAL_MJERA))
            AddParameter("@NOA_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            AddParameter("@NOA_VPC", SqlDbType.Decimal, 50, oImput.PRICE)
            AddParameter("@NOA_NC", SqlDbType.Decimal, 50, oImput.NC)
            AddParameter("@NOA_TAX_ID", SqlDbType.Int, 50, CheckInteger(oImput.TAX_ID))
            ' The editing user is taken from the item's USER_ID, not from the global
            ' G_Korisnik_Logged that the normative insert and the status update use.
            AddParameter("@USR_ID_EDIT", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID))

            NORMATIV_OPERACIJE_ARTIKLI_Insert = ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Sub NORMATIV_OPERACIJE_ARTIKLI_Update(oImput As PRO_NormativOperacijaArticleItem)
        Try
            Command = Nothing
            SQL = "NORMATIV_OPERACIJE_ARTIKLI_Update"
            InitializeCommand()

            AddParameter("@NOA_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            AddParameter("@NOA_NO_ID", SqlDbType.Int, 50, CheckInteger(oImput.OPERACIJA_ID))
            AddParameter("@NOA_ART_ID", SqlDbType.Int, 50, CheckInteger(oImput.ArticleID))
            AddParameter("@NOA_ART_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.ARTIKAL_OPIS))
            AddParameter("@NOA_JM", SqlDbType.VarChar, 10, CheckString(oImput.ARTIKAL_MJERA))
            AddParameter("@NOA_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            AddParameter("@NOA_VPC", SqlDbType.Decimal, 50, oImput.PRICE)
            AddParameter("@NOA_NC", SqlDbType.Decimal, 50, oImput.NC)
            AddParameter("@NOA_TAX_ID", SqlDbType.Int, 50, CheckInteger(oImput.TAX_ID))
            AddParameter("@USR_ID_EDIT", SqlDbType.Int, 50, CheckInteger(oImput.USER_ID))

            ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Function NORMATIV_OPERACIJE_ARTIKLI_GetByID(iID As Integer) As DataTable
        Try
            Command = Nothing
            NORMATIV_OPERACIJE_ARTIKLI_GetByID = New DataTable
            SQL = "NORMATIV_OPERACIJE_ARTIKLI_GetByID"
            InitializeCommand()
            AddParameter("@NOA_ID", SqlDbType.Int, 15, iID)
            FillDataTable(NORMATIV_OPERACIJE_ARTIKLI_GetByID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function NORMATIV_OPERACIJE_ARTIKLI_REORDER(iID As Integer, bGoUp As Boolean) As Integer
        Try
            Command = Nothing
            SQL = "NORMATIV_OPERACIJE_ARTIKLI_REORDER"
            InitializeCommand()
            AddParameter("@NOA_ID", SqlDbType.Int, 15, iID)
            AddParameter("@GO_UP", SqlDbType.Bit, 15, bGoUp)
            NORMATIV_OPERACIJE_ARTIKLI_REORDER = ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' The user ID goes in raw; only the date passes through CheckDate.
    ''' </summary>
    Public Function NORMATIV_OPERACIJE_ARTIKLI_GetUsersTasks(iUserID As Integer, datDate As Date) As DataTable
        Try
            Command = Nothing
            NORMATIV_OPERACIJE_ARTIKLI_GetUsersTasks = New DataTable
            SQL = "NORMATIV_OPERACIJE_ARTIKLI_GetUsersTasks"
            InitializeCommand()
            AddParameter("@USR_ID", SqlDbType.Int, 15, iUserID)
            AddParameter("@DATE", SqlDbType.DateTime, 50, CheckDate(datDate))
            FillDataTable(NORMATIV_OPERACIJE_ARTIKLI_GetUsersTasks)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Sub NORMATIV_OPERACIJE_ARTIKLI_Delete(iID As Integer)
        Try
            Command = Nothing
            SQL = "NORMATIV_OPERACIJE_ARTIKLI_Delete"
            InitializeCommand()
            AddParameter("@NOA_ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Sends user, company, bill and a date range from the filter and fills a DataSet under the
    ''' name rs. NORMATIV_OPERACIJE_GetBy_Nalog_ID sends the same five values, also under rs, but to
    ''' a different procedure.
    ''' </summary>
    Public Function NORMATIV_OPERACIJE_ARTIKLI_GetByFilter(oFilter As BASE_FILTER) As DataSet
        Try
            Command = Nothing
            NORMATIV_OPERACIJE_ARTIKLI_GetByFilter = New DataSet
            SQL = "NORMATIV_OPERACIJE_ARTIKLI_GetByFilter"
            InitializeCommand()
            AddParameter("@USER_ID", SqlDbType.Int, 50, CheckInteger(oFilter.KorisnikID))
            AddParameter("@COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oFilter.CompanyID))
            AddParameter("@BILL_ID", SqlDbType.Int, 50, CheckInteger(oFilter.BILL_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_STOP", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))
            FillDataSet(NORMATIV_OPERACIJE_ARTIKLI_GetByFilter, "rs")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function NORMATIV_OPERACIJE_ARTIKLI_GetByTaskID(iID As Integer) As DataTable
        Try
            Command = Nothing
            NORMATIV_OPERACIJE_ARTIKLI_GetByTaskID = New DataTable
            SQL = "NORMATIV_OPERACIJE_ARTIKLI_GetByTaskID"
            InitializeCommand()
            AddParameter("@ID", SqlDbType.Int, 50, iID)
            FillDataTable(NORMATIV_OPERACIJE_ARTIKLI_GetByTaskID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Both values pass through Check helpers, unlike the raw arguments of
    ''' NORMATIV_OPERACIJE_ARTIKLI_GetUsersTasks.
    ''' </summary>
    Public Function NORMATIV_OPERACIJE_ARTIKLI_GetByUserDate(iID As Integer, datImput As Date) As DataTable
        Try
            Command = Nothing
            NORMATIV_OPERACIJE_ARTIKLI_GetByUserDate = New DataTable
            SQL = "NORMATIV_OPERACIJE_ARTIKLI_GetByUserDate"
            InitializeCommand()
            AddParameter("@USER_ID", SqlDbType.Int, 50, CheckInteger(iID))
            AddParameter("@DATE_IMPUT", SqlDbType.DateTime, 50, CheckDate(datImput))
            FillDataTable(NORMATIV_OPERACIJE_ARTIKLI_GetByUserDate)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

#Region "SERVISNI NALOG STAVKA OPERACIJA"

    Public Function SRV_OTPREMLJENO_GetBy_FILTER(oFilter As BASE_FILTER) As DataTable
        Try
            SRV_OTPREMLJENO_GetBy_FILTER = New DataTable
            SQL = "SRV_OTPREMLJENO_GetBy_FILTER"
            Command = Nothing
            InitializeCommand()

            AddParameter("@SN_ID", SqlDbType.Int, 25, CheckInteger(oFilter.SERVISNI_NALOG_ID))
            FillDataTable(SRV_OTPREMLJENO_GetBy_FILTER)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Saves an operation with all the values below, then its article lines from dtImput. The
    ''' ExecuteScalar result becomes oImput.ID and is also passed to each line object as its parent
    ''' ID.
    ''' </summary>
    Public Function NORMATIV_OPERACIJE_Insert(oImput As PRO_NormativOperacija) As Integer
        Try

            Command = Nothing
            SQL = "NO_NORMATIV_OPERACIJE_Insert"
            InitializeCommand()

            AddParameter("@NO_TEH_ID", SqlDbType.Int, 50, CheckInteger(oImput.TEH_ID))
            AddParameter("@NO_NORM_ID", SqlDbType.Int, 50, CheckInteger(oImput.NORMATIV_ID))
            AddParameter("@NO_JM", SqlDbType.NVarChar, 10, CheckString(oImput.JM))
            AddParameter("@NO_PRICE_SAT_VPC_STROJ", SqlDbType.Decimal, 50, oImput.SAT_VPC_STROJ)
            AddParameter("@NO_PRICE_SAT_NABAVA_STROJ", SqlDbType.Decimal, 50, oImput.SAT_NABAVA_STROJ)
            ' @NO_PRICE_SAT_NC_RADNIK is fed from SAT_NABAVA_RADNIK. The parameter and property
            ' names differ, so match them by this line rather than by name.
            AddParameter("@NO_PRICE_SAT_NC_RADNIK", SqlDbType.Decimal, 50, oImput.SAT_NABAVA_RADNIK)
            AddParameter("@NO_PRICE_SAT_VPC_RADNIK", SqlDbType.Decimal, 50, oImput.SAT_VPC_RADNIK)
            AddParameter("@NO_HOURS_RADNIK", SqlDbType.Decimal, 50, oImput.HOURS_RADNIK)
            AddParameter("@NO_HOURS_STROJ", SqlDbType.Decimal, 50, oImput.HOURS_STROJ)
            AddParameter("@NO_USERS_COUNT", SqlDbType.Decimal, 50, oImput.USERS_COUNT)
            AddParameter("@NO_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.OPIS))
            ' @NO_ACTIV_AFTER_NO_ID reads oImput.ACTIV_AFTER_SNO_ID. Note the SNO in the property
            ' name and the NO in the parameter name.
            AddParameter("@NO_ACTIV_AFTER_NO_ID", SqlDbType.Int, 10, CheckInteger(oImput.ACTIV_AFTER_SNO_ID))
            AddParameter("@NO_STROJ_ID", SqlDbType.Int, 50, CheckInteger(oImput.STROJ_ID))
            ' The byte array goes through CheckImage and the separate AddParameter_IMAGE helper,
            ' which takes no size argument.
            AddParameter_IMAGE("@NO_IMAGE", SqlDbType.Image, CheckImage(oImput.SNO_IMAGE_BYTE_ARR))
            AddParameter("@NO_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            ' ID_DUPLICATED is sent only on insert; NORMATIV_OPERACIJE_Update does not pass it.
            AddParameter("@NO_ID_DUPLICATED", SqlDbType.Int, 50, CheckInteger(oImput.ID_DUPLICATED))

            Dim iID As Integer = ExecuteScalar()
            oImput.ID = iID

            If oImput.dtImput IsNot Nothing Then
                Try

                    ' Lines follow the same rules as normative components. With ID > 0 the line is
                    ' deleted or updated depending on DELETED. A new line is inserted only if it
                    ' is not DELETED and ArticleID > 0. Example: ID 0 with ArticleID 0 is skipped.
                    For i As Integer = 0 To oImput.dtImput.Rows.Count - 1
                        Dim oimputItem As New PRO_NormativOperacijaArticleItem(oImput.dtImput.Rows(i), iID)
                        If oimputItem.ID > 0 Then
                            If oimputItem.DELETED Then
                                oimputItem.Delete()
                            Else
                                oimputItem.Update()
                            End If
                        Else
                            If oimputItem.DELETED = False And oimputItem.ArticleID > 0 Then
                                oimputItem.Insert()
                            End If
                        End If
                    Next

                Catch ex As Exception
                    ' As with norm components, a failing item row is shown and rethrown. The
                    ' operation stays saved (its ID is already on oImput), later rows in the
                    ' table are skipped, and the caller gets the error.
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                    Throw
                End Try
            End If



            ' Returns the same ID already stored in oImput.ID.
            Return iID
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function NORMATIV_OPERACIJE_Update(oImput As PRO_NormativOperacija) As Integer
        Try
            Command = Nothing
            SQL = "NO_NORMATIV_OPERACIJE_Update"
            InitializeCommand()

            AddParameter("@NO_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            AddParameter("@NO_TEH_ID", SqlDbType.Int, 50, CheckInteger(oImput.TEH_ID))
            AddParameter("@NO_JM", SqlDbType.NVarChar, 10, CheckString(oImput.JM))
            AddParameter("@NO_PRICE_SAT_VPC_STROJ", SqlDbType.Decimal, 50, oImput.SAT_VPC_STROJ)
            AddParameter("@NO_PRICE_SAT_NABAVA_STROJ", SqlDbType.Decimal, 50, oImput.SAT_NABAVA_STROJ)
            AddParameter("@NO_PRICE_SAT_NC_RADNIK", SqlDbType.Decimal, 50, oImput.SAT_NABAVA_RADNIK)
            AddParameter("@NO_PRICE_SAT_VPC_RADNIK", SqlDbType.Decimal, 50, oImput.SAT_VPC_RADNIK)
            AddParameter("@NO_HOURS_RADNIK", SqlDbType.Decimal, 50, oImput.HOURS_RADNIK)
            AddParameter("@NO_HOURS_STROJ", SqlDbType.Decimal, 50, oImput.HOURS_STROJ)
            AddParameter("@NO_USERS_COUNT", SqlDbType.Decimal, 50, oImput.USERS_COUNT)
            AddParameter("@NO_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.OPIS))
            AddParameter("@NO_ACTIV_AFTER_NO_ID", SqlDbType.Int, 10, CheckInteger(oImput.ACTIV_AFTER_SNO_ID))
            AddParameter("@NO_STROJ_ID", SqlDbType.Int, 50, CheckInteger(oImput.STROJ_ID))
            AddParameter_IMAGE("@NO_IMAGE", SqlDbType.Image, CheckImage(oImput.SNO_IMAGE_BYTE_ARR))
            AddParameter("@NO_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)


            ' iID is only returned; unlike the insert, it is not written back to oImput.ID.
            Dim iID As Integer = ExecuteScalar()

            If oImput.dtImput IsNot Nothing Then
                Try

                    For i As Integer = 0 To oImput.dtImput.Rows.Count - 1
                        ' Lines attach to oImput.ID, so the caller must have set it to the saved
                        ' operation's ID before calling.
                        Dim oimputItem As New PRO_NormativOperacijaArticleItem(oImput.dtImput.Rows(i), oImput.ID)
                        If oimputItem.ID > 0 Then
                            If oimputItem.DELETED Then
                                oimputItem.Delete()
                            Else
                                oimputItem.Update()
                            End If
                        Else
                            If oimputItem.DELETED = False And oimputItem.ArticleID > 0 Then
                                oimputItem.Insert()
                            End If
                        End If
                    Next

                Catch ex As Exception
                    ' An item row failure is shown and rethrown, so the update reports the error;
                    ' rows after the failing one are not saved.
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                    Throw
                End Try
            End If



            ' Returns the update procedure's scalar, which is not necessarily the operation ID.
            Return iID
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function NO_NORMATIV_OPERACIJE_UpdateStatus(oImput As BASE_FILTER) As Integer
        Try
            Command = Nothing
            SQL = "NO_NORMATIV_OPERACIJE_UpdateStatus"
            InitializeCommand()

            AddParameter("@SNO_ID", SqlDbType.Int, 50, CheckInteger(oImput.OPERACIJA_ID))
            AddParameter("@SNO_SNS_ID", SqlDbType.Int, 50, CheckInteger(oImput.STATUS_ID))
            AddParameter("@USER_ID", SqlDbType.Int, 50, CheckInteger(G_Korisnik_Logged.ID))
            Dim iID As Integer = ExecuteScalar()

            Return iID
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function NORMATIV_OPERACIJE_GetByID(iID As Integer) As DataSet
        Try
            Command = Nothing
            NORMATIV_OPERACIJE_GetByID = New DataSet
            SQL = "NO_NORMATIV_OPERACIJE_GetByID"
            InitializeCommand()
            AddParameter("@NO_ID", SqlDbType.Int, 15, iID)
            ' FillDataSet is given SO as the table name.
            FillDataSet(NORMATIV_OPERACIJE_GetByID, "SO")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Sub NORMATIV_OPERACIJE_Delete(iID As Integer)
        Try
            Command = Nothing
            SQL = "NO_NORMATIV_OPERACIJE_Delete"
            InitializeCommand()
            AddParameter("@NO_ID", SqlDbType.Int, 15, iID)
            ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Function NORMATIV_OPERACIJE_GetBy_Nalog_ID(oFilter As BASE_FILTER) As DataSet
        Try
            Command = Nothing
            NORMATIV_OPERACIJE_GetBy_Nalog_ID = New DataSet
            SQL = "NO_NORMATIV_OPERACIJE_GetBy_Nalog_ID"
            InitializeCommand()
            AddParameter("@USER_ID", SqlDbType.Int, 50, CheckInteger(oFilter.KorisnikID))
            AddParameter("@COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oFilter.CompanyID))
            AddParameter("@BILL_ID", SqlDbType.Int, 50, CheckInteger(oFilter.BILL_ID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_STOP", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))
            FillDataSet(NORMATIV_OPERACIJE_GetBy_Nalog_ID, "rs")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Sends only the filter's CompanyID_DOBAVLJAC, not CompanyID.
    ''' </summary>
    Public Function SER_ArtikliToOrderFromOperacije(oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            SER_ArtikliToOrderFromOperacije = New DataTable
            SQL = "SER_ArtikliToOrderFromOperacije"
            InitializeCommand()
            ' CommandTimeout is in seconds, so this allows ten minutes. It must come after
            ' InitializeCommand, because Command was set to Nothing just above and is only usable
            ' once InitializeCommand has run.
            Command.CommandTimeout = 600

            AddParameter("@COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oFilter.CompanyID_DOBAVLJAC))

            FillDataTable(SER_ArtikliToOrderFromOperacije)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function NO_NORMATIV_OPERACIJE_GetBy_Filter(oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            NO_NORMATIV_OPERACIJE_GetBy_Filter = New DataTable
            SQL = "NO_NORMATIV_OPERACIJE_GetBy_Filter"
            InitializeCommand()
            Command.CommandTimeout = 600

            AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oFilter.ContactID))
            AddParameter("@COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oFilter.CompanyID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))
            AddParameter("@YEAR", SqlDbType.Int, 50, CheckInteger(oFilter.YEAR))
            AddParameter("@INDEX", SqlDbType.Int, 50, oFilter.INDEX)
            AddParameter("@STATUS_ID", SqlDbType.Int, 50, CheckInteger(oFilter.STATUS_ID))
            AddParameter("@VRSTA_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VRSTA_ID))
            AddParameter("@USR_ID", SqlDbType.Int, 50, CheckInteger(oFilter.KorisnikID))
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            AddParameter("@VOZILO_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VoziloID))
            AddParameter("@NALOG_ID", SqlDbType.Int, 50, CheckInteger(oFilter.SERVISNI_NALOG_ID))
            AddParameter("@TEH_ID", SqlDbType.Int, 50, CheckInteger(oFilter.TEHNOLOGIJA_ID))
            AddParameter("@OPER_ID_NO", SqlDbType.Int, 50, CheckInteger(oFilter.ID))

            FillDataTable(NO_NORMATIV_OPERACIJE_GetBy_Filter)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Sends the same fourteen parameters as NO_NORMATIV_OPERACIJE_GetBy_Filter, but to the _V2
    ''' procedure, and fills a DataSet named DS. Keep the two parameter lists in step when the
    ''' filter changes.
    ''' </summary>
    Public Function NO_NORMATIV_OPERACIJE_GetBy_Filter_V2(oFilter As BASE_FILTER) As DataSet
        Try
            Command = Nothing
            NO_NORMATIV_OPERACIJE_GetBy_Filter_V2 = New DataSet
            SQL = "NO_NORMATIV_OPERACIJE_GetBy_Filter_V2"
            InitializeCommand()
            Command.CommandTimeout = 600

            AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oFilter.ContactID))
            AddParameter("@COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oFilter.CompanyID))
            AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))
            AddParameter("@YEAR", SqlDbType.Int, 50, CheckInteger(oFilter.YEAR))
            AddParameter("@INDEX", SqlDbType.Int, 50, oFilter.INDEX)
            AddParameter("@STATUS_ID", SqlDbType.Int, 50, CheckInteger(oFilter.STATUS_ID))
            AddParameter("@VRSTA_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VRSTA_ID))
            AddParameter("@USR_ID", SqlDbType.Int, 50, CheckInteger(oFilter.KorisnikID))
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))
            AddParameter("@VOZILO_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VoziloID))
            AddParameter("@NALOG_ID", SqlDbType.Int, 50, CheckInteger(oFilter.SERVISNI_NALOG_ID))
            AddParameter("@TEH_ID", SqlDbType.Int, 50, CheckInteger(oFilter.TEHNOLOGIJA_ID))
            AddParameter("@OPER_ID_NO", SqlDbType.Int, 50, CheckInteger(oFilter.ID))

            FillDataSet(NO_NORMATIV_OPERACIJE_GetBy_Filter_V2, "DS")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Sends only the user ID, under the same 600-second timeout.
    ''' </summary>
    Public Function NO_NORMATIV_OPERACIJE_GetBy_KorisnikID(oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            NO_NORMATIV_OPERACIJE_GetBy_KorisnikID = New DataTable
            SQL = "NO_NORMATIV_OPERACIJE_GetBy_KorisnikID"
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@USR_ID", SqlDbType.Int, 50, CheckInteger(oFilter.KorisnikID))
            FillDataTable(NO_NORMATIV_OPERACIJE_GetBy_KorisnikID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function NO_NORMATIV_OPERACIJE_GetOperacijeForActiviryAfter(iID As Integer) As DataTable
        Try
            Command = Nothing
            NO_NORMATIV_OPERACIJE_GetOperacijeForActiviryAfter = New DataTable
            SQL = "NO_NORMATIV_OPERACIJE_GetOperacijeForActiviryAfter"
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@NO_ID", SqlDbType.Int, 50, CheckInteger(iID))
            FillDataTable(NO_NORMATIV_OPERACIJE_GetOperacijeForActiviryAfter)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Changes only the ACTIV_AFTER link of one operation, with the normative ID sent alongside.
    ''' All three integers go in raw without CheckInteger, and the procedure's scalar is returned.
    ''' </summary>
    Public Function NO_NORMATIV_OPERACIJE_Update_NO_ACTIV_AFTER_NO_ID(iNO_ID As Integer, iNormativ_ID As Integer, iACTIV_AFTER_SNO_ID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "NO_NORMATIV_OPERACIJE_Update_NO_ACTIV_AFTER_NO_ID"
            InitializeCommand()

            AddParameter("@NO_ID", SqlDbType.Int, 50, iNO_ID)
            AddParameter("@NORMATIV_ID", SqlDbType.Int, 50, iNormativ_ID)
            AddParameter("@NO_ACTIV_AFTER_NO_ID", SqlDbType.Int, 10, iACTIV_AFTER_SNO_ID)

            Dim iID As Integer = ExecuteScalar()

            Return iID
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region


End Class
