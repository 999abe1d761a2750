' Wraps stored procedures behind public methods of the partial data-access class. Each method
' clears the inherited Command, names a procedure in the inherited SQL field, and calls
' InitializeCommand. It then binds parameters from a BASE_FILTER or from its own arguments, and
' either fills a DataTable or DataSet or returns ExecuteScalar as an Integer. The read methods
' return export rows for a date window, for one day or for a single ID. The [Financijsko] methods
' write a header row, its account and tax lines, delete a date window, or reset a counter. Command
' and SQL are members, not locals, so each call overwrites the state the previous call left.
Imports DRATATO

Partial Public Class DAL_DB_FINANCE
    Inherits DRATATO.DAL_Common

    ''' <summary>
    ''' Returns the rows of XX_EXPORT_DO_SPEC_RECEPTI for the filter's DateFrom to DateTo window. No
    ''' other filter field is read.
    ''' </summary>
    Public Function EXPORT_DO_SPEC_RECEPTI(oFilter As BASE_FILTER) As DataTable
        Try

            ' Every method here follows the same order: reset Command, then set SQL, then call
            ' InitializeCommand. The CommandTimeout line just after InitializeCommand relies on
            ' that call having produced a Command again.
            Command = Nothing
            Dim table As New DataTable
            SQL = "XX_EXPORT_DO_SPEC_RECEPTI"
            InitializeCommand()
            ' CommandTimeout is in seconds, so 600 gives the procedure ten minutes. Without this
            ' line, the command's default timeout would apply.
            Command.CommandTimeout = 600
            ' Both bounds go through CheckDate. The method checks neither order nor range, so a
            ' DateFrom later than DateTo is passed on unchanged.
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            ' FillDataTable loads the result into table. The table is returned even when it holds
            ' no rows.
            FillDataTable(table)
            Return table
        Catch ex As Exception
            ' The new exception keeps ex.Message but takes ex.InnerException, not ex, as its inner
            ' exception. Callers therefore get a plain Exception, without the type or stack trace
            ' of the caught one. Every method below closes with the same pattern.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Same date-window shape as EXPORT_DO_SPEC_RECEPTI; only the procedure named in SQL differs.
    ''' </summary>
    Public Function EXPORT_DO_SPEC_IZDATNICE(oFilter As BASE_FILTER) As DataTable
        Try

            Command = Nothing
            Dim table As New DataTable
            SQL = "XX_EXPORT_DO_SPEC_IZDATNICE"
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            FillDataTable(table)
            Return table
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Same date-window shape again, calling XX_EXPORT_DO_SPEC_ZPC.
    ''' </summary>
    Public Function EXPORT_DO_SPEC_ZPC(oFilter As BASE_FILTER) As DataTable
        Try

            Command = Nothing
            Dim table As New DataTable
            SQL = "XX_EXPORT_DO_SPEC_ZPC"
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            FillDataTable(table)
            Return table
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Reads one day of data into a DataSet table named EXPORT. DateFrom is the day and DateTo is
    ''' not read. POSLOVNI_PROSTOR_ID, BILL_ID, VRSTA_ID and IS_TRANSAKCIJSKI are passed alongside
    ''' it.
    ''' </summary>
    Public Function EXPORT_DO_GET_BILL_EXPORT_DATA(oImput As BASE_FILTER) As DataSet
        Try

            Command = Nothing
            Dim ds As New DataSet
            SQL = "XX_EXPORT_DO_GET_BILL_EXPORT_DATA"
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@DATE_DAY", SqlDbType.DateTime, 25, CheckDate(oImput.DateFrom))
            ' @PP_ID is fed from POSLOVNI_PROSTOR_ID, and @BS_ID below is fed from VRSTA_ID, so
            ' the filter's field names do not match the parameter names. All three IDs pass
            ' through CheckInteger.
            AddParameter("@PP_ID", SqlDbType.Int, 1000, CheckInteger(oImput.POSLOVNI_PROSTOR_ID))

            AddParameter("@BILL_ID", SqlDbType.Int, 1000, CheckInteger(oImput.BILL_ID))
            AddParameter("@BS_ID", SqlDbType.Int, 1000, CheckInteger(oImput.VRSTA_ID))
            ' IS_TRANSAKCIJSKI is bound as Int without CheckInteger, unlike the IDs above. Its
            ' value reaches AddParameter exactly as the filter holds it.
            AddParameter("@IS_TRANSAKCIJSKI", SqlDbType.Int, 1000, oImput.IS_TRANSAKCIJSKI)

            ' Callers find the rows under the table name EXPORT, which the next three methods use
            ' as well.
            FillDataSet(ds, "EXPORT")
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function EXPORT_DO_GET_PRIMKA_EXPORT_DATA(oImput As BASE_FILTER) As DataSet
        Try
            Command = Nothing
            Dim ds As New DataSet
            SQL = "XX_EXPORT_DO_GET_PRIMKA_EXPORT_DATA"
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@SDZ_ID", SqlDbType.Int, 1000, CheckInteger(oImput.ID))
            FillDataSet(ds, "EXPORT")
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function EXPORT_DO_GET_EXPORT_DATA(oImput As BASE_FILTER) As DataSet
        Try

            Command = Nothing
            Dim ds As New DataSet
            SQL = "XX_EXPORT_DO_GET_DOCUMENT_DATA"
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@SDZ_ID", SqlDbType.Int, 1000, CheckInteger(oImput.ID))
            FillDataSet(ds, "EXPORT")
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function EXPORT_DO_GET_ZPC_DATA(oImput As BASE_FILTER) As DataSet
        Try

            Command = Nothing
            Dim ds As New DataSet
            SQL = "XX_EXPORT_DO_GET_ZPC_DATA"
            InitializeCommand()
            Command.CommandTimeout = 600
            ' The filter's general ID field is reused as @ZPC_ID here. The caller must put the ZPC
            ' identifier into ID rather than an @SDZ_ID value.
            AddParameter("@ZPC_ID", SqlDbType.Int, 1000, CheckInteger(oImput.ID))
            FillDataSet(ds, "EXPORT")
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Takes the same date window as the SPEC exports and adds one fixed flag.
    ''' </summary>
    Public Function EXPORT_ARTIKLI_KONTO_UNASSIGNED(oFilter As BASE_FILTER) As DataTable
        Try

            Command = Nothing
            Dim table As New DataTable
            SQL = "XX_EXPORT_ARTIKLI_KONTO_UNASSIGNED"
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            ' @ONLY_KONTO_NULL is always sent as True, so callers cannot choose its value through
            ' this method.
            AddParameter("@ONLY_KONTO_NULL", SqlDbType.Bit, 25, True)

            FillDataTable(table)
            Return table
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function EXPORT_GET_DATA_NAVA(oFilter As BASE_FILTER) As DataTable
        Try

            Command = Nothing
            Dim table As New DataTable
            ' This name has no XX_ prefix, unlike the other export procedures in this file.
            SQL = "EXPORT_GET_DATA_NAVA"
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            FillDataTable(table)
            Return table
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Writes one header row through [Financijsko].TELRAVO_UvozPodataka_Insert and returns
    ''' ExecuteScalar as an Integer. The Konto and PDV line inserts below each take an
    ''' UvozPodataka_id Integer to tie a line to a header. The trailing Optional arguments default
    ''' to empty strings and zeros, and these go through the same AddParameter calls as values
    ''' passed explicitly.
    ''' </summary>
    Public Function TELRAVO_UvozPodataka_Insert(sPoslovnaGodina As Integer, sProdajnoMjesto As String, sVrstaDokumenta As String, sBrojDokumenta As String, datDatumDokumenta As Date, sPoslovniPartnerOib As String, sPoslovniPartnerNaziv As String, sPoslovniPartnerAdresa As String, sPoslovniPartnerZIP As String, sVrstaRacuna As String, dIznosRacuna As Double, dNeoporezivo As Double, dPovratnaNaknada As Double, dNabavnaVrijednostRobe As Double, dRazlikaUCijeni As Double, sPoslovniPartnerMjesto As String, datValuta As Date, datKnjizenja As Date, PoslovniPartnerDrzavaSifra As String, IznosRabata As Double, dPRICE_PRODAJNA As Double, dZavisniTrosak As Double, dIznosRacunaEUR As Double, dProdajnaVrijednostRobeSaPdv As Double, dDESC_DOC As String, dProdajnaVrijednostUsluge As Double, dProdajnaVrijednostUslugeSaPdv As Double, sSklVrsta As String, Optional sMjestoTroska As String = "", Optional sPP_Odrediste As String = "", Optional dNABAVNA_VRIJEDNOST_PROIZVODA As Double = 0, Optional sBrojDokumentaIzvoriste As String = "", Optional dAvansSaPdv As Double = 0, Optional dAvansBezPdv As Double = 0, Optional sOznakaPlacanja As String = "", Optional sTELRAVO_DOC_NAME As String = "", Optional dIznosRacunaTransakcijski As Double = 0, Optional dZavisniTrosak_NO_BILL As Double = 0) As Integer
        Try
            Command = Nothing
            SQL = "[Financijsko].TELRAVO_UvozPodataka_Insert"
            InitializeCommand()
            ' @Status is always sent as an empty string, and this method never reads it back.
            AddParameter("@Status", SqlDbType.VarChar, 10, "")
            AddParameter("@PoslovnaGodina", SqlDbType.SmallInt, 250, CheckInteger(sPoslovnaGodina))
            AddParameter("@ProdajnoMjesto", SqlDbType.VarChar, 20, CheckString(sProdajnoMjesto))
            AddParameter("@VrstaDokumenta", SqlDbType.VarChar, 3, CheckString(sVrstaDokumenta))
            AddParameter("@BrojDokumenta", SqlDbType.VarChar, 25, CheckString(sBrojDokumenta))
            ' The document date goes only through Mod_Main.DateToMinHour. The due date and posting
            ' date below also pass through CheckDate afterwards, so the document date skips that
            ' extra call.
            AddParameter("@DatumDokumenta", SqlDbType.DateTime, 50, Mod_Main.DateToMinHour(datDatumDokumenta))
            AddParameter("@PoslovniPartnerOib", SqlDbType.VarChar, 20, CheckString(sPoslovniPartnerOib))
            AddParameter("@PoslovniPartnerNaziv", SqlDbType.VarChar, 50, CheckString(sPoslovniPartnerNaziv))
            AddParameter("@PoslovniPartnerAdresa", SqlDbType.VarChar, 50, CheckString(sPoslovniPartnerAdresa))
            ' Parameters are not added in signature order: Mjesto comes before ZIP here. In the
            ' signature, sPoslovniPartnerMjesto comes after dRazlikaUCijeni, and callers must
            ' follow that signature order.
            AddParameter("@PoslovniPartnerMjesto", SqlDbType.VarChar, 50, CheckString(sPoslovniPartnerMjesto))
            AddParameter("@PoslovniPartnerZIP", SqlDbType.VarChar, 50, CheckString(sPoslovniPartnerZIP))
            AddParameter("@VrstaRacuna", SqlDbType.VarChar, 3, CheckString(sVrstaRacuna))
            ' Amounts arrive as Double and are bound as Decimal. No precision or scale is passed
            ' to AddParameter, only a size.
            AddParameter("@IznosRacuna", SqlDbType.Decimal, 50, dIznosRacuna)
            AddParameter("@Neoporezivo", SqlDbType.Decimal, 50, dNeoporezivo)
            AddParameter("@PovratnaNaknada", SqlDbType.Decimal, 50, dPovratnaNaknada)
            AddParameter("@NabavnaVrijednostRobe", SqlDbType.Decimal, 50, dNabavnaVrijednostRobe)
            AddParameter("@RazlikaUCijeni", SqlDbType.Decimal, 50, dRazlikaUCijeni)
            AddParameter("@DatumDospjeca", SqlDbType.DateTime, 50, CheckDate(Mod_Main.DateToMinHour(datValuta)))

            AddParameter("@DatumKnjizenja", SqlDbType.DateTime, 50, CheckDate(Mod_Main.DateToMinHour(datKnjizenja)))

            ' The country code is VarChar with size 2, so a two-character code is expected.
            AddParameter("@PoslovniPartnerDrzavaSifra", SqlDbType.VarChar, 2, CheckString(PoslovniPartnerDrzavaSifra))

            AddParameter("@IznosRabata", SqlDbType.Decimal, 50, IznosRabata)
            ' @ProdajnaVrijednostRobe takes dPRICE_PRODAJNA, not an argument with a matching name.
            AddParameter("@ProdajnaVrijednostRobe", SqlDbType.Decimal, 50, dPRICE_PRODAJNA)
            AddParameter("@ZavisniTrosak", SqlDbType.Decimal, 50, dZavisniTrosak)
            AddParameter("@IznosRacunaEUR", SqlDbType.Decimal, 50, dIznosRacunaEUR)
            AddParameter("@ProdajnaVrijednostRobeSaPdv", SqlDbType.Decimal, 50, dProdajnaVrijednostRobeSaPdv)
            ' @DESC_DOC, and @VrstaSkladista three lines below, are bound raw without CheckString.
            ' A Nothing argument therefore reaches AddParameter as Nothing.
            AddParameter("@DESC_DOC", SqlDbType.NVarChar, 1000, dDESC_DOC)
            AddParameter("@ProdajnaVrijednostUsluge", SqlDbType.Decimal, 50, dProdajnaVrijednostUsluge)
            AddParameter("@ProdajnaVrijednostUslugeSaPdv", SqlDbType.Decimal, 50, dProdajnaVrijednostUslugeSaPdv)
            AddParameter("@VrstaSkladista", SqlDbType.Char, 1, sSklVrsta)
            AddParameter("@MjestoTroska", SqlDbType.VarChar, 10, CheckString(sMjestoTroska))
            AddParameter("@ProdajnoMjestoOdrediste", SqlDbType.VarChar, 20, CheckString(sPP_Odrediste))
            AddParameter("@NabavnaVrijednostProizvoda", SqlDbType.Decimal, 20, dNABAVNA_VRIJEDNOST_PROIZVODA)
            AddParameter("@BrojDokumentaIzvoriste", SqlDbType.VarChar, 20, CheckString(sBrojDokumentaIzvoriste))

            AddParameter("@AvansSaPdv", SqlDbType.Decimal, 50, dAvansSaPdv)
            AddParameter("@AvansBezPdv", SqlDbType.Decimal, 50, dAvansBezPdv)
            ' @OznakaPlacanja is VarChar with size 1, so a one-character code is expected.
            AddParameter("@OznakaPlacanja", SqlDbType.VarChar, 1, CheckString(sOznakaPlacanja))
            AddParameter("@TELRAVO_DOC_NAME", SqlDbType.NVarChar, 50, CheckString(sTELRAVO_DOC_NAME))

            AddParameter("@IznosRacunaTransakcijski", SqlDbType.Decimal, 50, dIznosRacunaTransakcijski)
            AddParameter("@ZavisniTrosak_NO_BILL", SqlDbType.Decimal, 50, dZavisniTrosak_NO_BILL)
            ' ExecuteScalar's result is converted to the Integer return type. A result that cannot
            ' convert raises an error, and the Catch below rewraps it.
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Adds one account line under the header given by UvozPodataka_id. sStrana and sOznaka are
    ''' bound as one-character VarChar.
    ''' </summary>
    Public Function TELRAVO_UvozPodatakaStavkeKonto_Insert(UvozPodataka_id As Integer, sKontoPrihoda As String, dIznosPrihoda As Double, dIznosPrihodaSaPdv As Double, sStrana As String, dRabatSaPdv As Double, dRabatBezPdv As Double, sOznaka As String) As Integer
        Try
            Command = Nothing
            SQL = "[Financijsko].TELRAVO_UvozPodatakaStavkeKonto_Insert"
            InitializeCommand()
            AddParameter("@UvozPodatakaID", SqlDbType.Int, 250, CheckInteger(UvozPodataka_id))
            AddParameter("@KontoPrihoda", SqlDbType.VarChar, 10, CheckString(sKontoPrihoda))
            AddParameter("@IznosPrihoda", SqlDbType.Decimal, 50, dIznosPrihoda)
            AddParameter("@IznosSaPdv", SqlDbType.Decimal, 50, dIznosPrihodaSaPdv)
            AddParameter("@Strana", SqlDbType.VarChar, 1, CheckString(sStrana))
            ' dIznosPrihoda feeds both @IznosPrihoda and @IznosBezPdv, so those two always get the
            ' same amount. dIznosPrihodaSaPdv goes only to @IznosSaPdv. Example: a line with
            ' 100.00 net and 125.00 gross sends 100 twice and 125 once.
            AddParameter("@IznosBezPdv", SqlDbType.Decimal, 50, dIznosPrihoda)
            AddParameter("@RabatSaPdv", SqlDbType.Decimal, 50, dRabatSaPdv)
            AddParameter("@RabatBezPdv", SqlDbType.Decimal, 50, dRabatBezPdv)
            AddParameter("@Oznaka ", SqlDbType.VarChar, 1, CheckString(sOznaka))
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Adds one tax line under a header: base, rate and tax amount. None of these values is checked
    ''' or rounded here.
    ''' </summary>
    Public Function TELRAVO_UvozPodatakaStavkePDV_Insert(UvozPodataka_id As Integer, dOsnovica As Double, dPorez_stopa As Double, dPorez_iznos As Double, Optional iCOUNT_DIST_TAXES As Integer = 0) As Integer
        Try
            Command = Nothing
            SQL = "[Financijsko].TELRAVO_UvozPodatakaStavkePDV_Insert"
            InitializeCommand()
            AddParameter("@UvozPodatakaID", SqlDbType.Int, 250, CheckInteger(UvozPodataka_id))
            AddParameter("@Osnovica", SqlDbType.Decimal, 50, dOsnovica)
            AddParameter("@Porez_stopa", SqlDbType.Decimal, 50, dPorez_stopa)
            AddParameter("@Porez_iznos", SqlDbType.Decimal, 50, dPorez_iznos)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Sends the same four values as TELRAVO_UvozPodatakaStavkePDV_Insert plus thirteen more
    ''' amounts, all to the separate procedure ending in Insert2.
    ''' </summary>
    Public Function TELRAVO_UvozPodatakaStavkePDV_Insert2(UvozPodataka_id As Integer, dOsnovica As Double, dPorez_stopa As Double, dPorez_iznos As Double, dNabavnaVrijednostRobe As Double, dRazlikaUCijeni As Double, dPRICE_PRODAJNA As Double, dProdajnaVrijednostRobeSaPdv As Double, dProdajnaVrijednostUsluge As Double, dProdajnaVrijednostUslugeSaPdv As Double, dAvansSaPdv As Double, dAvansBezPdv As Double, dZavisniTrosak As Double, dRabatRobaBezPdv As Double, dRabatRobaSaPdv As Double, dDarovniBonSaPdv As Double, dDarovniBonBezPdv As Double, Optional iCOUNT_DIST_TAXES As Integer = 0) As Integer
        Try
            Command = Nothing
            SQL = "[Financijsko].TELRAVO_UvozPodatakaStavkePDV_Insert2"
            InitializeCommand()
            AddParameter("@UvozPodatakaID", SqlDbType.Int, 250, CheckInteger(UvozPodataka_id))
            AddParameter("@Osnovica", SqlDbType.Decimal, 50, dOsnovica)
            AddParameter("@Porez_stopa", SqlDbType.Decimal, 50, dPorez_stopa)
            AddParameter("@Porez_iznos", SqlDbType.Decimal, 50, dPorez_iznos)
            AddParameter("@NabavnaVrijednostRobe", SqlDbType.Decimal, 50, dNabavnaVrijednostRobe)
            AddParameter("@RazlikaUCijeni", SqlDbType.Decimal, 50, dRazlikaUCijeni)
            AddParameter("@ProdajnaVrijednostRobe", SqlDbType.Decimal, 50, dPRICE_PRODAJNA)
            AddParameter("@ProdajnaVrijednostRobeSaPdv", SqlDbType.Decimal, 50, dProdajnaVrijednostRobeSaPdv)
            AddParameter("@ProdajnaVrijednostUsluge", SqlDbType.Decimal, 50, dProdajnaVrijednostUsluge)
            AddParameter("@ProdajnaVrijednostUslugeSaPdv", SqlDbType.Decimal, 50, dProdajnaVrijednostUslugeSaPdv)
            AddParameter("@AvansSaPdv", SqlDbType.Decimal, 50, dAvansSaPdv)
            AddParameter("@AvansBezPdv", SqlDbType.Decimal, 50, dAvansBezPdv)
            AddParameter("@ZavisniTrosak", SqlDbType.Decimal, 50, dZavisniTrosak)
            AddParameter("@RabatRobaBezPdv", SqlDbType.Decimal, 50, dRabatRobaBezPdv)
            AddParameter("@RabatRobaSaPdv", SqlDbType.Decimal, 50, dRabatRobaSaPdv)
            ' The DarovniBon amounts are added BezPdv first, while the signature takes
            ' dDarovniBonSaPdv first. Callers follow the signature order.
            AddParameter("@DarovniBonBezPdv", SqlDbType.Decimal, 50, dDarovniBonBezPdv)
            AddParameter("@DarovniBonSaPdv", SqlDbType.Decimal, 50, dDarovniBonSaPdv)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Sends the filter's DateFrom to DateTo window, each bound through CheckDate, to the delete
    ''' procedure and returns its scalar as an Integer. Unlike the header and line inserts, it sets
    ''' the 600-second timeout.
    ''' </summary>
    Public Function TELRAVO_UvozPodataka_DELETE_DAY(oFilter As BASE_FILTER) As Integer
        Try
            Command = Nothing
            SQL = "[Financijsko].TELRAVO_UvozPodataka_DELETE_DAY"
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function TELRAVO_UvozPodataka_GetOtpremniceData(sPP_Oznaka As String) As DataTable
        Try

            Command = Nothing
            Dim table As New DataTable
            ' Unlike the other readers here, this one takes a plain string argument instead of a
            ' BASE_FILTER.
            SQL = "[Financijsko].TELRAVO_UvozPodataka_GetOtpremniceData"
            InitializeCommand()
            Command.CommandTimeout = 600
            ' The value is sent as NVarChar with size 10 after CheckString.
            AddParameter("@PP_OZNAKA", SqlDbType.NVarChar, 10, CheckString(sPP_Oznaka))
            FillDataTable(table)
            Return table
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function TELRAVO_ResetCounter(oFilter As BASE_FILTER) As Integer
        Try
            Command = Nothing
            SQL = "[Financijsko].TELRAVO_ResetCounter"
            InitializeCommand()
            Command.CommandTimeout = 600
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            AddParameter("@PP", SqlDbType.NVarChar, 25, CheckString(oFilter.POSLOVNI_PROSTOR))
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Unlike the other methods, this one binds DateFrom and POSLOVNI_PROSTOR_ID directly, without
    ''' CheckDate or CheckInteger. It sets no CommandTimeout and names its result table EXP rather
    ''' than EXPORT.
    ''' </summary>
    Public Function EXPORT_PANTHEON(oFilter As BASE_FILTER) As System.Data.DataSet
        Try
            Command = Nothing
            SQL = "XX_EXPORT_PANTHEON"
            InitializeCommand()
            ' The DataSet is created after InitializeCommand here. That order has no effect,
            ' because only FillDataSet uses the DataSet.
            Dim dt As New DataSet
            AddParameter("@DATE_EXPORT", SqlDbType.DateTime, 25, oFilter.DateFrom)
            AddParameter("@PP_ID", SqlDbType.Int, 25, oFilter.POSLOVNI_PROSTOR_ID)
            FillDataSet(dt, "EXP")
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


End Class
