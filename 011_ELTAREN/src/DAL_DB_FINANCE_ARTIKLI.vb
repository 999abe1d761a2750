' Runs the stored procedures for articles and article groups. Each public method sets Command to
' Nothing, puts a procedure name in SQL and calls InitializeCommand, in that order. It then adds
' parameters and either fills a DataTable or runs ExecuteScalar or ExecuteStoredProcedure. The
' group Insert and Update share AddGrupaParameters, and the article Insert and Update share
' AddArtikalParameters, so each pair sends the same fields; Update only adds the ID first. Every
' public method rethrows any failure as a plain Exception that keeps just the message and inner
' exception, losing the original type and stack trace.
Imports DRATATO

''' <summary>
''' Articles (ARTIKLI) and their groups (ARTIKAL_GRUPE): lists, lookups, and FIN_Artical's and
''' FIN_ArticalGrupa's load, insert, update and delete.
''' </summary>
Partial Public Class DAL_DB_FINANCE

    ''' <summary>
    ''' None of DAL_DB_FINANCE's parts holds its constructor: the connection string goes straight to
    ''' DAL_Common, as in the other DAL_DB_* classes.
    ''' </summary>
    Public Sub New(ByVal ConString As String)
        MyBase.New(ConString)
    End Sub

    ''' <summary>
    ''' Overloads without Overrides shadows the base Dispose rather than overriding it, so a call
    ''' through a DAL_Common reference goes to the base method directly. In both cases the work is
    ''' done by MyBase.Dispose.
    ''' </summary>
    Public Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub

    Public Function FIN_ARTIKLI_GetAll() As DataTable
        ' DT is declared before Try so the Return after End Try can see it. When the Catch
        ' rethrows, that Return is never reached.
        Dim DT As New DataTable
        Try
            Command = Nothing
            ' SQL must hold the procedure name before InitializeCommand runs. Because SQL and
            ' Command belong to the instance, two calls must not overlap on one object.
            SQL = "FIN_ARTIKLI_GetAll"
            InitializeCommand()
            ' No parameters are added, so the procedure runs unfiltered and every row it returns
            ' goes into DT.
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function

    ''' <summary>Every article group with its main group (G_ArticleGroups).</summary>
    Public Function ARTIKALGRUPE_GetAll() As DataTable
        Dim DT As New DataTable
        Try
            Command = Nothing
            SQL = "FIN_ARTIKALGRUPE_GetAll"
            InitializeCommand()
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function

    Public Function ARTIKALGRUPE_GetByID(ByVal iID As Integer) As DataTable
        Dim DT As New DataTable
        Try
            Command = Nothing
            SQL = "FIN_ARTIKALGRUPE_GetByID"
            InitializeCommand()
            ' iID is sent as given, without CheckInteger, so a 0 goes to the procedure as 0.
            AddParameter("@AG_ID", SqlDbType.Int, 15, iID)
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function

    ''' <summary>The id of the group of that name; 0 when there is none.</summary>
    Public Function ARTIKALGRUPE_GetByName(ByVal sName As String) As Integer
        Try
            Command = Nothing
            SQL = "FIN_ARTIKALGRUPE_GetByName"
            InitializeCommand()
            ' The name is passed through CheckString and sent as NVarChar with size 100.
            AddParameter("@AG_NAME", SqlDbType.NVarChar, 100, CheckString(sName))
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>The id of the group with that code prefix, made (named after the prefix) when none has it.</summary>
    Public Function ARTIKALGRUPE_GetOrCreateBySifraPrefix(ByVal sPrefix As String) As Integer
        Try
            Command = Nothing
            SQL = "FIN_ARTIKALGRUPE_GetOrCreateBySifraPrefix"
            InitializeCommand()
            ' The prefix is declared with size 20, the same size AddGrupaParameters gives
            ' @AG_SIFRA_PREFIX.
            AddParameter("@AG_SIFRA_PREFIX", SqlDbType.NVarChar, 20, CheckString(sPrefix))
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function ARTIKALGRUPE_Insert(ByVal oImput As FIN_ArticalGrupa) As Integer
        Try
            Command = Nothing
            SQL = "FIN_ARTIKALGRUPE_Insert"
            InitializeCommand()
            ' No @AG_ID is sent, only the shared group fields. The method returns the scalar the
            ' procedure selects.
            AddGrupaParameters(oImput)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function ARTIKALGRUPE_Update(ByVal oImput As FIN_ArticalGrupa) As Integer
        Try
            Command = Nothing
            SQL = "FIN_ARTIKALGRUPE_Update"
            InitializeCommand()
            ' The ID is added before the shared fields. Unlike Insert, the method returns
            ' ExecuteStoredProcedure's result, not a selected scalar.
            AddParameter("@AG_ID", SqlDbType.Int, 15, oImput.ID)
            AddGrupaParameters(oImput)
            Return ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function ARTIKALGRUPE_Delete(ByVal iID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "FIN_ARTIKALGRUPE_Delete"
            InitializeCommand()
            AddParameter("@AG_ID", SqlDbType.Int, 15, iID)
            ' Delete likewise returns ExecuteStoredProcedure's result and sends only the group ID.
            Return ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Shared by ARTIKALGRUPE_Insert and ARTIKALGRUPE_Update, so a field added here reaches both
    ''' procedures. The caller must already have called InitializeCommand, because this only appends
    ''' parameters to the current Command.
    ''' </summary>
    Private Sub AddGrupaParameters(ByVal o As FIN_ArticalGrupa)
        ' NAZIV and COLOR are sent as they are, with no Check wrapper. The parent group ID,
        ' account ID and prefix go through CheckInteger or CheckString.
        AddParameter("@AG_NAME", SqlDbType.NVarChar, 100, o.NAZIV)
        AddParameter("@AG_AGM_ID", SqlDbType.Int, 15, CheckInteger(o.NAD_GRUPA_ID))
        AddParameter("@AG_KNT_ID", SqlDbType.Int, 15, CheckInteger(o.KONTO_ID))
        AddParameter("@AG_SIFRA_PREFIX", SqlDbType.NVarChar, 20, CheckString(o.SIFRA_PREFIX))
        AddParameter("@AG_COLOR", SqlDbType.Int, 15, o.COLOR)
    End Sub

    Public Function FIN_ARTIKLI_GetBySifra(ByVal sSifra As String) As DataTable
        Dim DT As New DataTable
        Try
            Command = Nothing
            SQL = "FIN_ARTIKLI_GetBySifra"
            InitializeCommand()
            ' sSifra is sent unwrapped, unlike ARTIKALGRUPE_GetByName, which passes its name
            ' through CheckString.
            AddParameter("@ART_SIFRA", SqlDbType.NVarChar, 50, sSifra)
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function

    ''' <summary>iSkladisteID 0 gives the row without stock (ART_COUNT_ON_SKLADISTE 0).</summary>
    Public Function FIN_ARTIKLI_GetByID(ByVal iID As Integer, ByVal iSkladisteID As Integer) As DataTable
        Dim DT As New DataTable
        Try
            Command = Nothing
            SQL = "FIN_ARTIKLI_GetByID"
            InitializeCommand()
            AddParameter("@ART_ID", SqlDbType.Int, 15, iID)
            ' Only the warehouse ID is wrapped in CheckInteger; the article ID goes unchanged.
            AddParameter("@SKL_ID", SqlDbType.Int, 15, CheckInteger(iSkladisteID))
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function

    Public Function FIN_ARTIKLI_Insert(ByVal oImput As FIN_Artical) As Integer
        Try
            Command = Nothing
            SQL = "FIN_ARTIKLI_Insert"
            InitializeCommand()
            AddArtikalParameters(oImput)
            ' Insert sends no @ART_ID, and the scalar the procedure selects is returned.
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function FIN_ARTIKLI_Update(ByVal oImput As FIN_Artical) As Integer
        Try
            Command = Nothing
            SQL = "FIN_ARTIKLI_Update"
            InitializeCommand()
            ' The key comes from ArticleID, whereas the group update reads ID.
            AddParameter("@ART_ID", SqlDbType.Int, 15, oImput.ArticleID)
            AddArtikalParameters(oImput)
            ' The result is ExecuteStoredProcedure's return value, not a selected scalar as in
            ' FIN_ARTIKLI_Insert.
            Return ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Shared by FIN_ARTIKLI_Insert and FIN_ARTIKLI_Update, so both procedures get the same fields.
    ''' Like AddGrupaParameters, it relies on InitializeCommand having run first.
    ''' </summary>
    Private Sub AddArtikalParameters(ByVal o As FIN_Artical)
        ' NAZIV is the only text field sent without CheckString, so its value reaches @ART_NAZIV
        ' unchanged.
        AddParameter("@ART_NAZIV", SqlDbType.NVarChar, 250, o.NAZIV)
        AddParameter("@ART_OPIS", SqlDbType.NVarChar, 4000, CheckString(o.OPIS))
        AddParameter("@ART_SIFRA", SqlDbType.NVarChar, 50, CheckString(o.SIFRA))
        AddParameter("@ART_BAR_KOD", SqlDbType.NVarChar, 50, CheckString(o.BAR_KOD))
        AddParameter("@ART_MJERA", SqlDbType.NVarChar, 10, CheckString(o.MJERA))
        AddParameter("@ART_SIFRA_DOBAVLJACA", SqlDbType.NVarChar, 50, CheckString(o.SIFRA_DOBAVLJACA))
        AddParameter("@ART_SIFRA_KPD", SqlDbType.NVarChar, 20, CheckString(o.ART_SIFRA_KPD))
        AddParameter("@ART_ZEMLJA_PORJEKLA", SqlDbType.NVarChar, 50, CheckString(o.DRZAVA_PORJEKLA))
        AddParameter("@ART_SASTAV", SqlDbType.NVarChar, 500, CheckString(o.ART_SASTAV))
        AddParameter("@ART_GROUP_ID", SqlDbType.Int, 15, CheckInteger(o.GROUP_ID))
        AddParameter("@ART_DOBAVLJAC_ID", SqlDbType.Int, 15, CheckInteger(o.DOBAVLJAC_ID))
        AddParameter("@ART_PROIZVODJAC_ID", SqlDbType.Int, 15, CheckInteger(o.PROIZVODJAC_ID))
        AddParameter("@ART_UVOZNIK_ID", SqlDbType.Int, 15, CheckInteger(o.UVOZNIK_ID))
        AddParameter("@ART_NORMATIV_ID", SqlDbType.Int, 15, CheckInteger(o.NORMATIV_ID))
        AddParameter("@ART_KNT_ID", SqlDbType.Int, 15, CheckInteger(o.KONTO_ID))
        AddParameter("@ART_ZPC_ID", SqlDbType.Int, 15, CheckInteger(o.ZPC_ID))
        AddParameter("@ART_DEF_SKLADISTE_ID_KARTICA", SqlDbType.Int, 15, CheckInteger(o.DEF_SKLADISTE_ID_KARTICA))
        AddParameter("@ART_TAXES_ID", SqlDbType.Int, 15, CheckInteger(o.TAXES_ID))
        AddParameter("@ART_VAL_ID", SqlDbType.Int, 15, CheckInteger(o.ART_VAL_ID))
        ' Prices, quantities and the warranty below go without a Check wrapper. For Decimal, Int,
        ' Bit and DateTime parameters ADO.NET ignores the size argument, so the 18 does not limit
        ' the value.
        AddParameter("@ART_PRICE", SqlDbType.Decimal, 18, o.PRICE)
        AddParameter("@ART_PRICE_EURO", SqlDbType.Decimal, 18, o.PRICE_EURO)
        AddParameter("@ART_MPC", SqlDbType.Decimal, 18, o.MPC)
        AddParameter("@ART_MPC2", SqlDbType.Decimal, 18, o.MPC2)
        AddParameter("@ART_MPC3", SqlDbType.Decimal, 18, o.MPC3)
        AddParameter("@ART_MPC4", SqlDbType.Decimal, 18, o.MPC4)
        AddParameter("@ART_FIRST_MPC", SqlDbType.Decimal, 18, o.ART_FIRST_MPC)
        AddParameter("@ART_PRICE_NABAVA", SqlDbType.Decimal, 18, o.PRICE_NABAVA)
        AddParameter("@ART_PRICE_NABAVA_DISCOUNT", SqlDbType.Decimal, 18, o.PRICE_NABAVA_DISCOUNT)
        AddParameter("@ART_PRICE_NABAVA_ZAVISNI", SqlDbType.Decimal, 18, o.PRICE_NABAVA_ZAVISNI)
        AddParameter("@ART_PRICE_NABAVA_PDV", SqlDbType.Decimal, 18, o.PRICE_NABAVA_PDV)
        AddParameter("@ART_POVRATNA_NAKNADA", SqlDbType.Decimal, 18, o.POVRATNA_NAKNADA)
        AddParameter("@ART_PP_IZNOS", SqlDbType.Decimal, 18, o.PP_IZNOS)
        AddParameter("@ART_PP_PERCENTAGE", SqlDbType.Decimal, 18, o.PP_PERCENTAGE)
        AddParameter("@ART_PAKIRANJE", SqlDbType.Decimal, 18, o.ART_PAKIRANJE)
        AddParameter("@ART_KOL_MIN", SqlDbType.Decimal, 18, o.ART_KOL_MIN)
        AddParameter("@ART_KOL_OPTIMAL", SqlDbType.Decimal, 18, o.ART_KOL_OPTIMAL)
        AddParameter("@ART_JAMSTVO", SqlDbType.Int, 15, o.JAMSTVO)
        ' The five Bit flags, including ISACTIVE, are passed straight from the object.
        AddParameter("@ART_IS_USLUGA", SqlDbType.Bit, 1, o.IS_USLUGA)
        AddParameter("@ART_IS_ROBA", SqlDbType.Bit, 1, o.IS_ROBA)
        AddParameter("@ART_IS_MATERIJAL", SqlDbType.Bit, 1, o.IS_MATERIJAL)
        AddParameter("@ART_IS_KOMISIJA", SqlDbType.Bit, 1, o.IS_KOMISIJA)
        AddParameter("@ART_ACTIVE", SqlDbType.Bit, 1, o.ISACTIVE)
        AddParameter("@ART_DATUM_UNOSA", SqlDbType.DateTime, 8, CheckDate(o.DATUM_UNOSA))
        ' A missing image is sent as DBNull.Value. CObj gives both branches of If the common type
        ' Object.
        AddParameter_IMAGE("@ART_IMAGE", SqlDbType.Image, If(o.ART_IMAGE Is Nothing, DBNull.Value, CObj(o.ART_IMAGE)))
        ' The editing user comes from the logged-in user, not from o. Both article Insert and
        ' Update therefore need G_Korisnik_Logged to be set.
        AddParameter("@USR_ID_EDIT", SqlDbType.Int, 15, CheckInteger(G_Korisnik_Logged.ID))
    End Sub

End Class
