' Passes transaction, closing and filtered-list data between the application and SQL Server
' through named database procedures, using the command helpers of DAL_Common. Every method follows
' one sequence on state that is not declared locally: assign the procedure name to SQL, clear
' Command, call InitializeCommand, add parameters with AddParameter, then run ExecuteScalar for
' writes and deletes, or FillDataTable/FillDataSet for reads. Since SQL and Command are shared by
' all these methods, two calls on one instance running at once would overwrite each other's
' command. Most input values pass through CheckInteger, CheckString, CheckDate or CheckGUID before
' becoming parameters.
Imports DRATATO.mod_Global
Imports DRATATO.DAO_FIN_TRANSACTION
Imports DRATATO
Imports DRATATO.DAO
Imports System.Data.SqlClient

Partial Public Class DAL_DB_FINANCE
    Inherits DRATATO.DAL_Common

#Region "BUSINESS"

#Region "TRANSACTIONS"
    Public Function TRANSACTIONS_Update(oImput As FIN_Transaction) As Integer
        Try
            SQL = "FIN_TRANSACTIONS_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@TR_ID", SqlDbType.Int, 18, CheckInteger(oImput.ID))
            AddParameter("@TR_TIP_ID", SqlDbType.Int, 35, CheckInteger(oImput.TIP_ID))
            AddParameter("@TR_IZVOD_RACUN", SqlDbType.VarChar, 21, CheckString(oImput.IZVOD_RACUN))
            AddParameter("@TR_NAZIV", SqlDbType.NVarChar, 70, CheckString(oImput.IZVOD_VLASNIK))
            AddParameter("@TR_BROJ", SqlDbType.NVarChar, 10, CheckString(oImput.IZVOD_BROJ))
            AddParameter("@TR_DATUM", SqlDbType.DateTime, 15, CheckDate(oImput.IZVOD_DATUM))
            ' IS_UPLATA is the only oImput value in this method passed without a Check wrapper, so
            ' it reaches the Bit parameter exactly as the object holds it.
            AddParameter("@TR_IS_UPLATA", SqlDbType.Bit, 18, oImput.IS_UPLATA)
            AddParameter("@TR_RACUN_DUZ_VJER", SqlDbType.VarChar, 21, CheckString(oImput.RACUN_DUZ_VJER))
            AddParameter("@TR_NAZIV_DUZ_VJER", SqlDbType.NVarChar, 70, CheckString(oImput.NAZIV_DUZ_VJER))
            AddParameter("@TR_IZNOS", SqlDbType.Decimal, 35, CheckString((oImput.IZNOS)))
            AddParameter("@TR_DATUM_VALUTE", SqlDbType.DateTime, 35, CheckString((oImput.DATE_VALUTA)))
            AddParameter("@TR_MODEL_ZADUZENJA", SqlDbType.NVarChar, 25, CheckString(oImput.MODEL_ZADUZENJA))
            AddParameter("@TR_MODEL_ODOBRENJA", SqlDbType.NVarChar, 25, CheckString(oImput.MODEL_ODOBRENJA))
            AddParameter("@TR_OPIS_TRANSAKCIJE", SqlDbType.NVarChar, 200, CheckString(oImput.OPIS_TRANSAKCIJE))
            ' COMPANY_ID goes through CheckInteger into a BigInt parameter, the same pairing used
            ' for @COMPANY_ID in ULAZNIRACUN_Get_By_Filter.
            AddParameter("@TR_COMPANY_ID", SqlDbType.BigInt, 18, CheckInteger(oImput.COMPANY_ID))
            AddParameter("@TR_CONTACT_ID", SqlDbType.UniqueIdentifier, 18, CheckGUID(oImput.CONTACT_ID))
            AddParameter("@TR_USER_ID", SqlDbType.Int, 18, CheckInteger(oImput.USER_ID))
            AddParameter("@TR_REKLAMACIJA", SqlDbType.VarChar, 35, CheckString(oImput.REKLAMACIJA))
            AddParameter("@TR_BLG_ID", SqlDbType.Int, 35, CheckInteger(oImput.BLAGAJNA_ID))
            ' @USER_ID comes from the global G_Korisnik_Logged, not from the transaction, so it
            ' can differ from @TR_USER_ID above; if G_Korisnik_Logged is Nothing, reading .ID
            ' throws and the catch below rethrows it.
            AddParameter("@USER_ID", SqlDbType.Int, 15, G_Korisnik_Logged.ID)

            Return ExecuteScalar()

        Catch ex As Exception
            ' Every failure reaches the caller as a base Exception with the caught message and the
            ' caught exception's InnerException; the caught exception's own type and stack trace
            ' are not kept, so callers cannot catch SqlException by type here.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' The only read in this file that fills a DataSet instead of a DataTable; iID is passed
    ''' without CheckInteger.
    ''' </summary>
    Public Function TRANSACTIONS_GetByID(iID As Integer) As DataSet
        Try
            Command = Nothing
            Dim Result As New DataSet
            SQL = "FIN_TRANSACTIONS_GetByID"

            InitializeCommand()
            AddParameter("@TR_ID", SqlDbType.Int, 15, iID)
            FillDataSet(Result, "ALL")

            Return Result
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deleting a transaction also sends the acting user's id from G_Korisnik_Logged, unlike
    ''' ZATVARANJA_Delete, which sends only the record id.
    ''' </summary>
    Public Function TRANSACTIONS_Delete(iID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "FIN_TRANSACTIONS_Delete"

            InitializeCommand()
            AddParameter("@TR_ID", SqlDbType.Int, 15, iID)
            AddParameter("@USER_ID", SqlDbType.Int, 15, G_Korisnik_Logged.ID)

            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

#Region "ZATVARANJA"
    Public Function ZATVARANJA_Get_By_SN_ID(iID As Integer) As DataTable
        Try
            Dim Result As New DataTable
            SQL = "FIN_ZATVARANJA_Get_By_SN_ID"
            Command = Nothing
            InitializeCommand()
            ' iID is already an Integer but still goes through CheckInteger, keeping the
            ' conversion path used for object fields; ZATVARANJA_GetByID passes its id directly.
            AddParameter("@SN_ID", SqlDbType.Int, 25, CheckInteger(iID))
            FillDataTable(Result)
            Return Result
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function ZATVARANJA_Get_By_ZaduzenjeID(iID As Integer) As DataTable
        Try
            Dim Result As New DataTable
            SQL = "FIN_ZATVARANJA_Get_By_ZaduzenjeID"
            Command = Nothing
            InitializeCommand()
            AddParameter("@ZAD_ID", SqlDbType.Int, 25, CheckInteger(iID))
            FillDataTable(Result)
            Return Result
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function ZATVARANJA_Get_By_UlazniRacunID(iID As Integer) As DataTable
        Try
            Dim Result As New DataTable
            SQL = "FIN_ZATVARANJA_Get_By_UlazniRacunID"
            Command = Nothing
            InitializeCommand()
            AddParameter("@UR_ID", SqlDbType.Int, 25, CheckInteger(iID))
            FillDataTable(Result)
            Return Result
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function ZATVARANJA_Get_By_Bill_ID(iID As Integer) As DataTable
        Try
            Dim Result As New DataTable
            SQL = "FIN_ZATVARANJA_Get_By_BillID"
            Command = Nothing
            InitializeCommand()
            AddParameter("@BILL_ID", SqlDbType.Int, 25, CheckInteger(iID))
            FillDataTable(Result)
            Return Result
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function ZATVARANJA_Get_By_TransactionID(iID As Integer) As DataTable
        Try
            Dim Result As New DataTable
            SQL = "FIN_ZATVARANJA_Get_By_TransactionID"
            Command = Nothing
            InitializeCommand()
            AddParameter("@TR_ID", SqlDbType.Int, 25, CheckInteger(iID))
            FillDataTable(Result)
            Return Result
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function ZATVARANJA_Insert(oImput As FIN_Zatvaranje) As Integer
        Try
            SQL = "FIN_ZATVARANJA_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@ZAT_DATUM", SqlDbType.DateTime, 15, CheckDate(oImput.DATUM))
            AddParameter("@ZAT_IZNOS", SqlDbType.Decimal, 35, CheckString(oImput.IZNOS))
            AddParameter("@ZAT_BL_ID", SqlDbType.Int, 18, CheckInteger(oImput.BILL_ID))
            AddParameter("@ZAT_TR_ID", SqlDbType.Int, 18, CheckInteger(oImput.TRANSACTION_ID))
            AddParameter("@ZAT_USER_ID", SqlDbType.Int, 18, CheckInteger(oImput.USER_ID))
            ' Insert fills @ZAT_IZLAZNI_RN from the string BILL_ULAZNI. ZATVARANJA_Update fills
            ' the same parameter from BILL_ULAZNI as well.
            AddParameter("@ZAT_IZLAZNI_RN", SqlDbType.NVarChar, 50, CheckString(oImput.BILL_ULAZNI))
            ' A record can refer to two bills (BL_ID, BL_ID_2), two UR ids, two transactions, and
            ' ZAD, SN and ZT ids; each is sent whether set or not, and CheckInteger decides what
            ' an unset one becomes.
            AddParameter("@ZAT_ZT_ID", SqlDbType.Int, 18, CheckInteger(oImput.ZATVARANJE_ID))
            AddParameter("@ZAT_BL_ID_2", SqlDbType.Int, 18, CheckInteger(oImput.BILL_2_ID))
            AddParameter("@ZAT_UR_ID", SqlDbType.Int, 18, CheckInteger(oImput.BILL_ULAZNI_ID))
            AddParameter("@ZAT_UR_ID_2", SqlDbType.Int, 18, CheckInteger(oImput.BILL_ULAZNI_ID2))
            AddParameter("@ZAT_OPIS", SqlDbType.NVarChar, 200, CheckString(oImput.OPIS))
            AddParameter("@ZAT_ZAD_ID", SqlDbType.Int, 18, CheckInteger(oImput.ZADUZENJE_ID))
            AddParameter("@ZAT_TR_ID_2", SqlDbType.Int, 18, CheckInteger(oImput.TRANSACTION_ID2))
            AddParameter("@ZAT_SN_ID", SqlDbType.Int, 18, CheckInteger(oImput.SN_ID))

            Dim iRet As Integer = ExecuteScalar()
            Return iRet
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' oImput.ID must identify an existing record; all fourteen other values are sent on every
    ''' call, so fields left unset on the object go out as whatever the Check functions make of
    ''' them.
    ''' </summary>
    Public Function ZATVARANJA_Update(oImput As FIN_Zatvaranje) As Integer
        Try
            SQL = "FIN_ZATVARANJA_Update"
            Command = Nothing
            InitializeCommand()
            AddParameter("@ZAT_ID", SqlDbType.Int, 18, CheckInteger(oImput.ID))
            AddParameter("@ZAT_DATUM", SqlDbType.DateTime, 15, CheckDate(oImput.DATUM))
            AddParameter("@ZAT_IZNOS", SqlDbType.Decimal, 35, CheckString(oImput.IZNOS))
            AddParameter("@ZAT_BL_ID", SqlDbType.Int, 18, CheckInteger(oImput.BILL_ID))
            AddParameter("@ZAT_TR_ID", SqlDbType.Int, 18, CheckInteger(oImput.TRANSACTION_ID))
            AddParameter("@ZAT_USER_ID", SqlDbType.Int, 18, CheckInteger(oImput.USER_ID))
            AddParameter("@ZAT_IZLAZNI_RN", SqlDbType.NVarChar, 50, CheckString(oImput.BILL_ULAZNI))
            AddParameter("@ZAT_ZT_ID", SqlDbType.Int, 18, CheckInteger(oImput.ZATVARANJE_ID))
            AddParameter("@ZAT_BL_ID_2", SqlDbType.Int, 18, CheckInteger(oImput.BILL_2_ID))
            AddParameter("@ZAT_UR_ID", SqlDbType.Int, 18, CheckInteger(oImput.BILL_ULAZNI_ID))
            AddParameter("@ZAT_UR_ID_2", SqlDbType.Int, 18, CheckInteger(oImput.BILL_ULAZNI_ID2))
            AddParameter("@ZAT_OPIS", SqlDbType.NVarChar, 200, CheckString(oImput.OPIS))
            AddParameter("@ZAT_ZAD_ID", SqlDbType.Int, 18, CheckInteger(oImput.ZADUZENJE_ID))
            AddParameter("@ZAT_TR_ID_2", SqlDbType.Int, 18, CheckInteger(oImput.TRANSACTION_ID2))
            AddParameter("@ZAT_SN_ID", SqlDbType.Int, 18, CheckInteger(oImput.SN_ID))

            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Passes iID unconverted, unlike the Get_By_* lookups, and returns a new DataTable with the
    ''' rows the procedure selects for that id.
    ''' </summary>
    Public Function ZATVARANJA_GetByID(iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim Result As New DataTable
            SQL = "FIN_ZATVARANJA_GetByID"

            InitializeCommand()
            AddParameter("@ZAT_ID", SqlDbType.Int, 15, iID)
            FillDataTable(Result)

            Return Result
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function ZATVARANJA_Delete(iID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "FIN_ZATVARANJA_Delete"

            InitializeCommand()
            AddParameter("@ZAT_ID", SqlDbType.Int, 15, iID)

            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#Region "ULAZNI RACUNI"


    Public Function ULAZNIRACUN_Get_By_Filter(oFilter As BASE_FILTER) As DataTable
        Try
            Dim Result As New DataTable

            SQL = "FIN_ULAZNIRACUN_Get_By_Filter"
            Command = Nothing
            InitializeCommand()
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, CheckInteger(oFilter.CompanyID))
            AddParameter("@YEAR", SqlDbType.Int, 25, CheckInteger(oFilter.YEAR))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            AddParameter("@USR_ID", SqlDbType.Int, 25, CheckInteger(oFilter.KorisnikID))
            AddParameter("@UR_NP_ID", SqlDbType.Int, 25, CheckInteger(oFilter.PAYMENT_TYPE_ID))
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, CheckString(oFilter.FindString))

            'total
            If oFilter.INDEX = 0 Then
                ' With INDEX 0 both amount bounds go as DBNull, so IZNOS_OD and IZNOS_DO are
                ' ignored whatever they hold; for example INDEX 0 with IZNOS_OD 100 sends NULL and
                ' NULL, while INDEX 2 with IZNOS_OD 100 and IZNOS_DO 500 sends 100 and 500.
                AddParameter("@TOTAL_OD", SqlDbType.Decimal, 25, DBNull.Value)
                AddParameter("@TOTAL_DO", SqlDbType.Decimal, 25, DBNull.Value)
            Else
                ' The bounds are passed as the filter holds them, without a Check wrapper.
                AddParameter("@TOTAL_OD", SqlDbType.Decimal, 25, oFilter.IZNOS_OD)
                AddParameter("@TOTAL_DO", SqlDbType.Decimal, 25, oFilter.IZNOS_DO)
            End If

            ' @INDEX is sent in both branches, so the procedure receives the same value that
            ' decided whether the bounds were nulled.
            AddParameter("@INDEX", SqlDbType.Int, 25, CheckInteger(oFilter.INDEX))

            'PLACANJE
            If oFilter.IS_PLACANJE = True Then
                ' PLACANJE_INDEX is used only when IS_PLACANJE is True; otherwise 0 is sent, so a
                ' PLACANJE_INDEX of 3 has no effect while IS_PLACANJE is False.
                AddParameter("@PAY_INDEX", SqlDbType.Int, 25, oFilter.PLACANJE_INDEX)
            Else
                AddParameter("@PAY_INDEX", SqlDbType.Int, 25, CheckInteger(0))
            End If

            ' SERVISNI_NALOG_ID and MJESTO_TROSKA_ID are sent under the differently named
            ' parameters @SN_ID and @PROFITNI_CENTAR_ID.
            AddParameter("@SN_ID", SqlDbType.Int, 25, CheckInteger(oFilter.SERVISNI_NALOG_ID))
            AddParameter("@PROFITNI_CENTAR_ID", SqlDbType.Int, 25, CheckInteger(oFilter.MJESTO_TROSKA_ID))


            ' Runs only after every parameter has been added; each call fills a fresh DataTable,
            ' so nothing carries over from one filter to the next.
            FillDataTable(Result)

            Return Result

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#End Region


End Class
