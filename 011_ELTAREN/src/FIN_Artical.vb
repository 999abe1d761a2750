' Holds one article as public fields that mirror the article columns. The constructors fill it in
' one of three ways: through Refresh for an id, optionally with a warehouse for stock; through a
' code lookup followed by Refresh; or through SetData straight from a row. Refresh reads the
' article with m_SkladisteID and passes the first row to SetData, so every later Refresh keeps
' reading stock for the same warehouse. Insert and Update hand the whole object to the data layer.
' Each database method opens its own DAL_DB_FINANCE and disposes it in Finally.
Imports DRATATO

''' <summary>
''' One article (ARTIKLI). New(iID) loads it; New(iID, iSkladisteID) also loads its stock in that
''' warehouse; New(DataRow) takes a row of FIN_ARTIKLI_GetAll without a database call.
''' </summary>
Public Class FIN_Artical

    ''' <summary>
    ''' 0 until a constructor, SetData or Insert sets it. Refresh with 0 still queries, but it skips
    ''' the packaging load.
    ''' </summary>
    Public ArticleID As Integer
    Public NAZIV As String = ""
    Public OPIS As String = ""
    Public SIFRA As String = ""
    Public BAR_KOD As String = ""
    Public MJERA As String = ""
    Public SIFRA_DOBAVLJACA As String = ""
    Public ART_SIFRA_KPD As String = ""
    Public DRZAVA_PORJEKLA As String = ""
    Public ART_SASTAV As String = ""
    Public ART_DESC As String = ""

    Public GROUP_ID As Integer
    Public GROUP As String = ""
    Public DOBAVLJAC_ID As Integer
    Public DOBAVLJAC As String = ""
    Public PROIZVODJAC_ID As Integer
    Public PROIZVODJAC As String = ""
    Public UVOZNIK_ID As Integer
    Public UVOZNIK As String = ""
    Public NORMATIV_ID As Integer
    Public KONTO_ID As Integer
    Public KONTO_BROJ As String = ""
    Public KALKULACIJA_ID As Integer
    Public KALKULACIJA As String = ""
    Public ZPC_ID As Integer
    Public DEF_SKLADISTE_ID_KARTICA As Integer

    Public TAXES_ID As Integer
    Public TAX_value As Double
    Public TAX_PNP_VALUE As Double
    Public TAX_IS_PP_MARZA As Boolean
    Public TAX_NAME As String

    Public PRICE As Double
    Public PRICE_EURO As Double
    Public MPC As Double
    Public MPC2 As Double
    Public MPC3 As Double
    Public MPC4 As Double
    Public ART_FIRST_MPC As Double
    Public PRICE_NABAVA As Double
    Public PRICE_NABAVA_DISCOUNT As Double
    Public PRICE_NABAVA_ZAVISNI As Double
    Public PRICE_NABAVA_PDV As Double
    Public POVRATNA_NAKNADA As Double
    Public PP_IZNOS As Double
    Public PP_PERCENTAGE As Double
    ''' <summary>
    ''' Starts at 1, and SetData also turns a stored 0 into 1, so a loaded article never has a pack
    ''' size of 0.
    ''' </summary>
    Public ART_PAKIRANJE As Double = 1
    Public ART_KOL_MIN As Double
    Public ART_KOL_OPTIMAL As Double
    Public JAMSTVO As Integer
    Public ART_VAL_ID As Integer
    Public ART_VAL_NAME As String = ""
    Public ART_VAL_IZNOS As Double

    Public IS_USLUGA As Boolean
    Public IS_ROBA As Boolean
    Public IS_MATERIJAL As Boolean
    Public IS_KOMISIJA As Boolean
    Public ISACTIVE As Boolean = True
    Public ART_ASK_ADDITIONAL_DATA As Boolean
    Public ART_ASK_ADDITIONAL_DATA_NUM As Boolean
    Public ART_ASK_QUANTITY As Boolean
    Public FISK_PACKAGING_USAGETYPECODE As Integer

    ''' <summary>
    ''' Set to the construction time. SetData replaces it only when the row gives a non-Nothing
    ''' date.
    ''' </summary>
    Public DATUM_UNOSA As Date = Now
    Public ART_IMAGE As Byte()
    ''' <summary>Stock in the warehouse given to New(iID, iSkladisteID); 0 otherwise.</summary>
    Public ART_COUNT_ON_SKLADISTE As Double
    ''' <summary>Packaging rows (FIN_ARTIKLI_AMBALAZA) of the article, when packaging is in use.</summary>
    Public dtAmbalaza As New DataTable
    ''' <summary>The article's row as the last Refresh read it (the article card's print data source).</summary>
    Public m_dtArtical As New DataTable

    ''' <summary>
    ''' Stays 0 unless the two-argument constructor sets it. Refresh passes it on every call, and
    ''' ART_COUNT_ON_SKLADISTE follows it.
    ''' </summary>
    Private m_SkladisteID As Integer

#Region "BASIC"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Loads at once, so a database error surfaces from the constructor.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        ArticleID = iID
        Refresh()
    End Sub

    Public Sub New(ByVal iID As Integer, ByVal iSkladisteID As Integer)
        ArticleID = iID
        m_SkladisteID = iSkladisteID
        Refresh()
    End Sub

    ''' <summary>
    ''' No database call is made, so m_dtArtical and dtAmbalaza stay empty tables and m_SkladisteID
    ''' stays 0.
    ''' </summary>
    Public Sub New(ByVal oRow As DataRow)
        SetData(oRow)
    End Sub

    ''' <summary>The article whose code is sSifra (bBySifra: found by code, as the bill's fixed-code articles are);
    ''' with no such code ArticleID stays 0.</summary>
    Public Sub New(ByVal sSifra As String, ByVal bBySifra As Boolean)
        Dim DAL_DB_FIN__ As New DAL_DB_FINANCE(G_ConString)
        Try
            Dim oTable As DataTable = DAL_DB_FIN__.FIN_ARTIKLI_GetBySifra(sSifra)
            ' Only the first matching row is used. With no match Refresh is never called and every
            ' field keeps its declared default.
            If oTable.Rows.Count > 0 Then
                ArticleID = CInt(GetValue(oTable.Rows(0), "ART_ID"))
                Refresh()
            End If
        Finally
            DAL_DB_FIN__.Dispose()
        End Try
    End Sub

    Public Sub Refresh()
        Dim DAL_DB_FIN__ As New DAL_DB_FINANCE(G_ConString)
        Try
            ' With m_SkladisteID 0 this is a plain article read; with a warehouse id the same read
            ' also carries that warehouse's stock.
            Dim oTable As DataTable = DAL_DB_FIN__.FIN_ARTIKLI_GetByID(ArticleID, m_SkladisteID)
            ' Replaced on every Refresh, even when the table has no rows, so the print data can be
            ' empty while the fields still hold earlier values.
            m_dtArtical = oTable
            ' With no matching row every field keeps its earlier value.
            If oTable.Rows.Count > 0 Then SetData(oTable.Rows(0))

            ' When packaging is off or ArticleID is 0, dtAmbalaza keeps whatever table it held
            ' before.
            If G_Postavke_DB.FIN_HAVE_AMBALAZA And ArticleID > 0 Then
                Dim oFilter As New BASE_FILTER
                oFilter.ID = ArticleID
                dtAmbalaza = DAL_DB_FIN__.ARTIKLI_AMBALAZA_GetBy_ART_ID(oFilter)
            End If
        Catch ex As Exception
            ' The new exception carries the message and ex's inner exception, but not ex itself.
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            DAL_DB_FIN__.Dispose()
        End Try
    End Sub

    ''' <summary>Columns absent from the row (e.g. a list row) leave the field at its default.</summary>
    Public Sub SetData(ByVal oRow As DataRow)
        ' The id is overwritten from the row, so a row for another article turns this object into
        ' that article.
        ArticleID = CInt(GetValue(oRow, "ART_ID"))
        NAZIV = GetStringValue(oRow, "ART_NAZIV")
        OPIS = GetStringValue(oRow, "ART_OPIS")
        SIFRA = GetStringValue(oRow, "ART_SIFRA")
        BAR_KOD = GetStringValue(oRow, "ART_BAR_KOD")
        MJERA = GetStringValue(oRow, "ART_MJERA")
        SIFRA_DOBAVLJACA = GetStringValue(oRow, "ART_SIFRA_DOBAVLJACA")
        ART_SIFRA_KPD = GetStringValue(oRow, "ART_SIFRA_KPD")
        DRZAVA_PORJEKLA = GetStringValue(oRow, "ART_ZEMLJA_PORJEKLA")
        ART_SASTAV = GetStringValue(oRow, "ART_SASTAV")
        ART_DESC = GetStringValue(oRow, "ART_DESC")

        GROUP_ID = CInt(GetValue(oRow, "ART_GROUP_ID"))
        GROUP = GetStringValue(oRow, "AG_NAME")
        DOBAVLJAC_ID = CInt(GetValue(oRow, "ART_DOBAVLJAC_ID"))
        DOBAVLJAC = GetStringValue(oRow, "ART_DOBAVLJAC")
        PROIZVODJAC_ID = CInt(GetValue(oRow, "ART_PROIZVODJAC_ID"))
        PROIZVODJAC = GetStringValue(oRow, "ART_PROIZVODJAC")
        UVOZNIK_ID = CInt(GetValue(oRow, "ART_UVOZNIK_ID"))
        UVOZNIK = GetStringValue(oRow, "ART_UVOZNIK")
        NORMATIV_ID = CInt(GetValue(oRow, "ART_NORMATIV_ID"))
        KONTO_ID = CInt(GetValue(oRow, "ART_KNT_ID"))
        KONTO_BROJ = GetStringValue(oRow, "KNT_BROJ")
        KALKULACIJA_ID = CInt(GetValue(oRow, "ART_KALKULACIJA_ID"))
        KALKULACIJA = GetStringValue(oRow, "KALKULACIJA")
        ZPC_ID = CInt(GetValue(oRow, "ART_ZPC_ID"))
        DEF_SKLADISTE_ID_KARTICA = CInt(GetValue(oRow, "ART_DEF_SKLADISTE_ID_KARTICA"))

        TAXES_ID = CInt(GetValue(oRow, "ART_TAXES_ID"))
        ' The tax values come from the joined tax row; TAX_NAME has no default and stays Nothing
        ' until SetData runs.
        TAX_value = CDbl(GetValue(oRow, "TAX_VALUE"))
        TAX_PNP_VALUE = CDbl(GetValue(oRow, "TAX_PNP_VALUE"))
        TAX_IS_PP_MARZA = CBool(GetValue(oRow, "TAX_IS_PP_MARZA"))
        TAX_NAME = GetStringValue(oRow, "TAX_NAME")

        PRICE = CDbl(GetValue(oRow, "ART_PRICE"))
        PRICE_EURO = CDbl(GetValue(oRow, "ART_PRICE_EURO"))
        MPC = CDbl(GetValue(oRow, "ART_MPC"))
        MPC2 = CDbl(GetValue(oRow, "ART_MPC2"))
        MPC3 = CDbl(GetValue(oRow, "ART_MPC3"))
        MPC4 = CDbl(GetValue(oRow, "ART_MPC4"))
        ART_FIRST_MPC = CDbl(GetValue(oRow, "ART_FIRST_MPC"))
        PRICE_NABAVA = CDbl(GetValue(oRow, "ART_PRICE_NABAVA"))
        PRICE_NABAVA_DISCOUNT = CDbl(GetValue(oRow, "ART_PRICE_NABAVA_DISCOUNT"))
        PRICE_NABAVA_ZAVISNI = CDbl(GetValue(oRow, "ART_PRICE_NABAVA_ZAVISNI"))
        PRICE_NABAVA_PDV = CDbl(GetValue(oRow, "ART_PRICE_NABAVA_PDV"))
        POVRATNA_NAKNADA = CDbl(GetValue(oRow, "ART_POVRATNA_NAKNADA"))
        PP_IZNOS = CDbl(GetValue(oRow, "ART_PP_IZNOS"))
        PP_PERCENTAGE = CDbl(GetValue(oRow, "ART_PP_PERCENTAGE"))
        ART_PAKIRANJE = CDbl(GetValue(oRow, "ART_PAKIRANJE"))
        ' Covers a stored 0 as well as a row where GetValue yields 0. For example, 0 becomes 1,
        ' while 6 stays 6.
        If ART_PAKIRANJE = 0 Then ART_PAKIRANJE = 1
        ART_KOL_MIN = CDbl(GetValue(oRow, "ART_KOL_MIN"))
        ART_KOL_OPTIMAL = CDbl(GetValue(oRow, "ART_KOL_OPTIMAL"))
        JAMSTVO = CInt(GetValue(oRow, "ART_JAMSTVO"))
        ART_VAL_ID = CInt(GetValue(oRow, "ART_VAL_ID"))
        ART_VAL_NAME = GetStringValue(oRow, "VAL_NAZIV")
        ART_VAL_IZNOS = CDbl(GetValue(oRow, "ART_VAL_IZNOS"))

        IS_USLUGA = CBool(GetValue(oRow, "ART_IS_USLUGA"))
        IS_ROBA = CBool(GetValue(oRow, "ART_IS_ROBA"))
        IS_MATERIJAL = CBool(GetValue(oRow, "ART_IS_MATERIJAL"))
        IS_KOMISIJA = CBool(GetValue(oRow, "ART_IS_KOMISIJA"))
        ISACTIVE = CBool(GetValue(oRow, "ART_ACTIVE"))
        ART_ASK_ADDITIONAL_DATA = CBool(GetValue(oRow, "ART_ASK_ADDITIONAL_DATA"))
        ART_ASK_ADDITIONAL_DATA_NUM = CBool(GetValue(oRow, "ART_ASK_ADDITIONAL_DATA_NUM"))
        ART_ASK_QUANTITY = CBool(GetValue(oRow, "ART_ASK_QUANTITY"))
        FISK_PACKAGING_USAGETYPECODE = CInt(GetValue(oRow, "FISK_PACKAGING_USAGETYPECODE"))

        ' The value is checked for Nothing first, so a missing date keeps the construction time
        ' instead of failing in CDate.
        If GetValue(oRow, "ART_DATUM_UNOSA") IsNot Nothing Then DATUM_UNOSA = CDate(GetValue(oRow, "ART_DATUM_UNOSA"))
        ' TryCast gives Nothing for any value that is not a byte array, so a missing image never
        ' throws.
        ART_IMAGE = TryCast(GetValue(oRow, "ART_IMAGE"), Byte())
        ' Only the warehouse read supplies this stock; with no warehouse it is expected to come
        ' back as 0.
        ART_COUNT_ON_SKLADISTE = CDbl(GetValue(oRow, "ART_COUNT_ON_SKLADISTE"))
    End Sub

    ''' <summary>ArticleID is replaced by the id the insert returns.</summary>
    Public Sub Insert()
        Dim DAL_DB_FIN__ As New DAL_DB_FINANCE(G_ConString)
        Try
            ' The whole object is passed, so every field must be set before the call. ArticleID
            ' then becomes the new id.
            ArticleID = DAL_DB_FIN__.FIN_ARTIKLI_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            DAL_DB_FIN__.Dispose()
        End Try
    End Sub

    Public Sub Update()
        Dim DAL_DB_FIN__ As New DAL_DB_FINANCE(G_ConString)
        Try
            ' Writes the object's current field values. Calling Refresh afterwards re-reads what
            ' was stored.
            DAL_DB_FIN__.FIN_ARTIKLI_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            DAL_DB_FIN__.Dispose()
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' The article's document folder (TELRAVO_PATH\ART\id), created when missing; "" when no root
    ''' is set or it does not exist.
    ''' </summary>
    Public Function GetDocumentPath() As String
        Dim Path As String = ""
        Try
            ' The online root comes from the database settings and the offline root from the local
            ' settings; both are trimmed.
            If Not IsOfflineMode() Then
                Path = G_Postavke_DB.TELRAVO_PATH.Trim
            Else
                Path = G_Postavke_LOCAL.TELRAVO_PATH_OFFLINE.Trim
            End If
            ' A missing or empty root returns "" before any folder is created.
            If Path = "" OrElse Not DirectoryExists(Path) Then Return ""
            ' The backslash is added only when missing, so root D:\Docs and id 42 give
            ' D:\Docs\ART\42.
            If Not Path.EndsWith("\") Then Path = Path & "\"
            Path = Path & "ART\" & Me.ArticleID.ToString
            If Not DirectoryExists(Path) Then
                ' Only an iCodeID of -1 is treated as failure and gives "". Any other code returns
                ' the path.
                If CreateDirectory(Path).iCodeID = -1 Then Return ""
            End If
        Catch ex As Exception
            ' After the message box the method returns Path as built so far, which can be the root
            ' or a partial path rather than "".
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Return Path
    End Function

End Class
