' Wraps database stored procedures for importing documents: one lists documents by date range,
' company OIB and warehouse, one loads a single import by ID, one updates an import by ID, and two
' insert an import header and its line items. Every method follows the same sequence on members
' inherited from DRATATO.DAL_Common: clear Command, set SQL to the procedure name, call
' InitializeCommand, add parameters, then fill or execute. Because each call rewrites the same
' Command and SQL members on the instance, one instance should run only one call at a time.
Imports DRATATO

Public Class DAL_DB_NAVA

    Inherits DRATATO.DAL_Common

#Region " Constructors & destructors "

    ''' <summary>
    ''' The connection string is handed straight to the base class, which owns the connection used
    ''' by every method here.
    ''' </summary>
    Sub New(ByVal ConString As String)
        MyBase.New(ConString)
    End Sub

    ''' <summary>
    ''' Overloads hides the base Dispose with a parameterless version that only forwards to it, so
    ''' disposing through either type reaches the same cleanup.
    ''' </summary>
    Public Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub


#End Region

#Region "SELECT"

    ''' <summary>
    ''' Lists documents for the date range and warehouse in oFilter, scoped to the current company.
    ''' The rows come back as a new DataTable filled by the base class.
    ''' </summary>
    Public Function GET_NAVA_DOCUMENTS(oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            ' Any command left from an earlier call is cleared before InitializeCommand builds one
            ' for the new procedure name.
            Me.Command = Nothing
            ' Assigning the function name creates the table that FillDataTable fills, and that
            ' same table is the return value.
            GET_NAVA_DOCUMENTS = New DataTable
            Me.SQL = "UvozPodataka_GET_NAVA_DOCUMENTS"

            Call Me.InitializeCommand()

            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            ' The company OIB is taken from the global settings in G_Postavke_DB, not from the
            ' filter, so results always follow the currently configured company.
            Me.AddParameter("@Poduzece_OIB", SqlDbType.VarChar, 20, CheckString(G_Postavke_DB.COMPANY.OIB))
            Me.AddParameter("@SKLADISTE_NAZIV", SqlDbType.NVarChar, 25, CheckString(oFilter.SKLADISTE))

            Call Me.FillDataTable(GET_NAVA_DOCUMENTS)


        Catch ex As Exception
            ' Callers receive a plain Exception with the caught message and the caught exception's
            ' own InnerException, not the caught exception itself, so its type and stack trace are
            ' not kept.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Loads one import by ID into a DataSet whose fill is named "DS"; the tables inside depend on
    ''' what the procedure returns.
    ''' </summary>
    Public Function UvozPodataka_GET_BYID(iID As Integer) As DataSet
        Try
            Me.Command = Nothing
            UvozPodataka_GET_BYID = New DataSet
            Me.SQL = "UvozPodataka_GET_BYID"

            Call Me.InitializeCommand()

            Me.AddParameter("@ID", SqlDbType.Int, 25, CheckInteger(iID))
            Call Me.FillDataSet(UvozPodataka_GET_BYID, "DS")

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Runs the update procedure for one import and returns its scalar result converted to Integer;
    ''' the meaning of that number is defined by the procedure.
    ''' </summary>
    Public Function UvozPodataka_Update_Import(iID As Integer) As Integer

        Try
            Me.Command = Nothing
            Me.SQL = "UvozPodataka_Update_Import"

            Call Me.InitializeCommand()

            Me.AddParameter("@ID", SqlDbType.Int, 25, CheckInteger(iID))


            UvozPodataka_Update_Import = Me.ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Inserts one line item and returns the procedure's scalar result as an Integer. The item
    ''' names its header through UvozPodatakaID.
    ''' </summary>
    Public Function UvozPodatakaStavka_Insert(oImput As cls_NAVA_STAVKA) As Integer

        Try
            Me.Command = Nothing
            Me.SQL = "UvozPodatakaStavke_Insert"

            Call Me.InitializeCommand()

            ' The text and integer fields go through CheckString and CheckInteger, while the
            ' decimal fields below are passed as they are, so their values reach the database
            ' without that normalization.
            Me.AddParameter("@UvozPodatakaID", SqlDbType.Int, 50, CheckInteger(oImput.UvozPodatakaID))
            Me.AddParameter("@ArtikalNaziv", SqlDbType.NVarChar, 100, CheckString(oImput.ArtikalNaziv))
            Me.AddParameter("@ArtikalSIFRA", SqlDbType.NVarChar, 20, CheckString(oImput.ArtikalSIFRA))
            Me.AddParameter("@ArtikalGrupaNaziv", SqlDbType.NVarChar, 50, CheckString(oImput.ArtikalGrupaNaziv))
            Me.AddParameter("@ArtikalGrupaID", SqlDbType.Int, 50, CheckInteger(oImput.ArtikalGrupaID))
            Me.AddParameter("@ArtikalJedinicaMjere", SqlDbType.NVarChar, 10, CheckString(oImput.ArtikalJedinicaMjere))
            ' The Artiklal_ fields hold per-article values, such as the tax rate and the wholesale
            ' and retail prices, while the Stavka_ fields further down hold values for this line
            ' as a whole.
            Me.AddParameter("@Artiklal_PDV_Stopa", SqlDbType.Decimal, 50, oImput.Artiklal_PDV_Stopa)
            Me.AddParameter("@Artiklal_PN", SqlDbType.Decimal, 50, oImput.Artiklal_PN)
            Me.AddParameter("@Artiklal_VPC", SqlDbType.Decimal, 50, oImput.Artiklal_VPC)
            Me.AddParameter("@Artiklal_MPC", SqlDbType.Decimal, 50, oImput.Artiklal_MPC)
            Me.AddParameter("@Artiklal_Usluga", SqlDbType.Decimal, 50, oImput.Artiklal_Usluga)
            Me.AddParameter("@StavkaKolicina", SqlDbType.Decimal, 50, oImput.StavkaKolicina)
            Me.AddParameter("@PopustIznos_MPC", SqlDbType.Decimal, 50, oImput.PopustIznos_MPC)
            Me.AddParameter("@Stavka_NC", SqlDbType.Decimal, 50, oImput.Stavka_NC)
            Me.AddParameter("@Stavka_VPC", SqlDbType.Decimal, 50, oImput.Stavka_VPC)
            Me.AddParameter("@Stavka_MPC", SqlDbType.Decimal, 50, oImput.Stavka_MPC)

            Me.AddParameter("@Artiklal_MPC_SaPopustom", SqlDbType.Decimal, 50, oImput.Artiklal_MPC_SaPopustom)
            Me.AddParameter("@Artical_PopustPostotak", SqlDbType.Decimal, 50, oImput.Artical_PopustPostotak)
            ' The _OLD values travel beside the current price and tax rate, so the procedure
            ' receives both the earlier and the new figures in the same call.
            Me.AddParameter("@Artiklal_MPC_OLD", SqlDbType.Decimal, 50, oImput.Artiklal_MPC_OLD)
            Me.AddParameter("@Artiklal_PDV_Stopa_OLD", SqlDbType.Decimal, 50, oImput.Artiklal_PDV_Stopa_OLD)
            ' The GUID is passed directly, without a Check helper, as a UniqueIdentifier.
            Me.AddParameter("@UvozPodatakaStavkaID_G", SqlDbType.UniqueIdentifier, 50, oImput.UvozPodatakaStavkaID_G)

            UvozPodatakaStavka_Insert = Me.ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Inserts one import header and returns the procedure's scalar result as an Integer.
    ''' </summary>
    Public Function UvozPodataka_Insert(oImput As cls_NAVA_ZAGLAVLJE) As Integer

        Try
            Me.Command = Nothing
            Me.SQL = "UvozPodataka_Insert"

            Call Me.InitializeCommand()
            ' Status is always sent as "I" regardless of the input object, so every header
            ' inserted through this method starts in that state.
            Me.AddParameter("@Status", SqlDbType.NVarChar, 25, "I")

            Me.AddParameter("@PoslovnaGodina", SqlDbType.Int, 50, CheckInteger(oImput.PoslovnaGodina))
            Me.AddParameter("@ProdajnoMjesto", SqlDbType.NVarChar, 20, CheckString(oImput.ProdajnoMjesto))
            Me.AddParameter("@VrstaDokumenta", SqlDbType.NVarChar, 3, CheckString(oImput.VrstaDokumenta))
            Me.AddParameter("@BrojDokumenta", SqlDbType.NVarChar, 25, CheckString(oImput.BrojDokumenta))
            ' All four dates go through CheckDate, so each one is normalized the same way before
            ' it is sent.
            Me.AddParameter("@DatumKnjizenja", SqlDbType.DateTime, 50, CheckDate(oImput.DatumKnjizenja))
            Me.AddParameter("@DatumDokumenta", SqlDbType.DateTime, 50, CheckDate(oImput.DatumDokumenta))
            Me.AddParameter("@DatumDospjeca", SqlDbType.DateTime, 50, CheckDate(oImput.DatumDospjeca))
            Me.AddParameter("@DatumIzmjene", SqlDbType.DateTime, 50, CheckDate(oImput.DatumIzmjene))
            Me.AddParameter("@PoslovniPartnerID", SqlDbType.Int, 50, CheckInteger(oImput.PoslovniPartnerID))
            Me.AddParameter("@PoslovniPartnerOib", SqlDbType.NVarChar, 20, CheckString(oImput.PoslovniPartnerOib))
            Me.AddParameter("@PoslovniPartnerNaziv", SqlDbType.NVarChar, 50, CheckString(oImput.PoslovniPartnerNaziv))
            Me.AddParameter("@PoslovniPartnerAdresa", SqlDbType.NVarChar, 50, CheckString(oImput.PoslovniPartnerAdresa))
            Me.AddParameter("@PoslovniPartnerZip", SqlDbType.NVarChar, 20, CheckString(oImput.PoslovniPartnerZip))
            Me.AddParameter("@PoslovniPartnerMjesto", SqlDbType.NVarChar, 50, CheckString(oImput.PoslovniPartnerMjesto))
            Me.AddParameter("@PoslovniPartnerDrzavaSifra", SqlDbType.NVarChar, 2, CheckString(oImput.PoslovniPartnerDrzavaSifra))
            Me.AddParameter("@VrstaRacuna", SqlDbType.NVarChar, 2, CheckString(oImput.VrstaRacuna))
            Me.AddParameter("@IznosRacuna", SqlDbType.Decimal, 50, oImput.IznosRacuna)
            Me.AddParameter("@Neoporezivo", SqlDbType.Decimal, 50, oImput.Neoporezivo)
            ' The taxable base and tax amount are sent as separate pairs for the 25, 13 and 5
            ' rates, and Neoporezivo carries the untaxed part.
            Me.AddParameter("@Porez_25_Osnovica", SqlDbType.Decimal, 50, oImput.Porez_25_Osnovica)
            Me.AddParameter("@Porez_25_Iznos", SqlDbType.Decimal, 50, oImput.Porez_25_Iznos)
            Me.AddParameter("@Porez_13_Osnovica", SqlDbType.Decimal, 50, oImput.Porez_13_Osnovica)
            Me.AddParameter("@Porez_13_Iznos", SqlDbType.Decimal, 50, oImput.Porez_13_Iznos)
            Me.AddParameter("@Porez_5_Osnovica", SqlDbType.Decimal, 50, oImput.Porez_5_Osnovica)
            Me.AddParameter("@Porez_5_Iznos", SqlDbType.Decimal, 50, oImput.Porez_5_Iznos)
            Me.AddParameter("@PovratnaNaknada", SqlDbType.Decimal, 50, oImput.PovratnaNaknada)
            Me.AddParameter("@NabavnaVrijednostRobe", SqlDbType.Decimal, 50, oImput.NabavnaVrijednostRobe)
            Me.AddParameter("@ProdajnaVrijednostRobe", SqlDbType.Decimal, 50, oImput.ProdajnaVrijednostRobe)
            Me.AddParameter("@ProdajnaVrijednostRobeSaPdv", SqlDbType.Decimal, 50, oImput.ProdajnaVrijednostRobeSaPdv)
            Me.AddParameter("@RazlikaUCijeni", SqlDbType.Decimal, 50, oImput.RazlikaUCijeni)
            Me.AddParameter("@IznosRabata", SqlDbType.Decimal, 50, oImput.IznosRabata)
            Me.AddParameter("@ZavisniTrosak", SqlDbType.Decimal, 50, oImput.ZavisniTrosak)
            Me.AddParameter("@ProdajnaVrijednostUsluge", SqlDbType.Decimal, 50, oImput.ProdajnaVrijednostUsluge)
            Me.AddParameter("@ProdajnaVrijednostUslugeSaPdv", SqlDbType.Decimal, 50, oImput.ProdajnaVrijednostUslugeSaPdv)
            Me.AddParameter("@SkladistaVrsta", SqlDbType.NVarChar, 2, CheckString(oImput.SkladistaVrsta))
            Me.AddParameter("@SkladisteNaziv", SqlDbType.NVarChar, 10, CheckString(oImput.SkladisteNaziv))
            Me.AddParameter("@MjestoTroska", SqlDbType.NVarChar, 10, CheckString(oImput.MjestoTroska))
            Me.AddParameter("@ProdajnoMjestoOdrediste", SqlDbType.NVarChar, 10, CheckString(oImput.ProdajnoMjestoOdrediste))
            Me.AddParameter("@Opis", SqlDbType.NVarChar, 100, CheckString(oImput.Opis))
            Me.AddParameter("@AvansBezPdv", SqlDbType.Decimal, 50, oImput.AvansBezPdv)
            Me.AddParameter("@AvansSaPdv", SqlDbType.Decimal, 50, oImput.AvansSaPdv)
            Me.AddParameter("@ZavisniTrosakNeRacun", SqlDbType.Decimal, 50, oImput.ZavisniTrosakNeRacun)
            Me.AddParameter("@IznosRacunaPrimke", SqlDbType.Decimal, 50, oImput.IznosRacunaPrimke)
            ' The three payment-method codes are one-character strings, and each one is paired by
            ' position with the IznosPlacanja amount of the same number below.
            Me.AddParameter("@NacinPlacanja_1", SqlDbType.NVarChar, 1, CheckString(oImput.NacinPlacanja_1))
            Me.AddParameter("@NacinPlacanja_2", SqlDbType.NVarChar, 1, CheckString(oImput.NacinPlacanja_2))
            Me.AddParameter("@NacinPlacanja_3", SqlDbType.NVarChar, 1, CheckString(oImput.NacinPlacanja_3))
            Me.AddParameter("@IznosPlacanja_1", SqlDbType.Decimal, 50, oImput.IznosPlacanja_1)
            Me.AddParameter("@IznosPlacanja_2", SqlDbType.Decimal, 50, oImput.IznosPlacanja_2)
            Me.AddParameter("@IznosPlacanja_3", SqlDbType.Decimal, 50, oImput.IznosPlacanja_3)
            ' Unlike GET_NAVA_DOCUMENTS, the header takes its company OIB from the input object
            ' rather than from global settings, and it is limited to 11 characters here.
            Me.AddParameter("@Poduzece_OIB", SqlDbType.NVarChar, 11, CheckString(oImput.Poduzece_OIB))
            Me.AddParameter("@Source", SqlDbType.NVarChar, 1, CheckString(oImput.Source))
            ' The value of SO_Telravo_Poveznica is sent in the procedure's @SO_Produx_Poveznica
            ' parameter.
            Me.AddParameter("@SO_Produx_Poveznica", SqlDbType.NVarChar, 20, CheckString(oImput.SO_Telravo_Poveznica))
            ' StorniraRacun is passed as text of up to 25 characters, the same size used for
            ' BrojDokumenta.
            Me.AddParameter("@StorniraRacun", SqlDbType.NVarChar, 25, CheckString(oImput.StorniraRacun))

            ' ExecuteScalar's result is converted implicitly to Integer, so a non-numeric result
            ' would raise a conversion error that the catch below rethrows.
            UvozPodataka_Insert = Me.ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region


End Class
