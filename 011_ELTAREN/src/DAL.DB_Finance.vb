' Wraps a set of named database procedures for finance, retail and bill queries, each exposed as
' one method that turns a filter object, or a single ID, into parameters and returns a DataTable
' or an Integer. Every method follows the same sequence. It assigns the procedure name to the
' inherited SQL member and sets Command to Nothing. It then calls InitializeCommand, adds its
' parameters, and runs one of FillDataTable, ExecuteScalar or ExecuteStoredProcedure. SQL and
' Command are instance state shared by all these methods, so each call overwrites the previous
' call's setup. Errors are rethrown as a plain Exception carrying the original message and the
' original's InnerException, so callers lose the original exception type.
Partial Public Class DAL_DB_FINANCE
    Inherits DRATATO.DAL_Common

    ''' <summary>
    ''' Returns the procedure's single scalar result as an Integer, scoped by warehouse and year
    ''' taken from the filter.
    ''' </summary>
    Public Function MP_PROMJENE_CIJENA_ZAGLAVLJE_RENUMERIRANJE(ByVal oFilter As DRATATO.BASE_FILTER) As Integer
        Try
            SQL = "MP_PROMJENE_CIJENA_ZAGLAVLJE_RENUMERIRANJE"
            Command = Nothing
            ' InitializeCommand must create a new Command here, because Command was just set to
            ' Nothing and the next line dereferences it.
            InitializeCommand()

            ' Allows the renumbering up to 600 seconds. Methods without this line keep whatever
            ' timeout InitializeCommand sets.
            Command.CommandTimeout = 600

            AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            AddParameter("@GODINA", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.YEAR))

            ' The scalar is converted to Integer by assigning it to the function name, which is
            ' also the value returned.
            MP_PROMJENE_CIJENA_ZAGLAVLJE_RENUMERIRANJE = ExecuteScalar()
        Catch ex As Exception
            ' The new exception takes ex.InnerException rather than ex itself. A failure with no
            ' inner exception therefore reaches the caller with only its message and a fresh stack
            ' trace.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Takes the same five parameters as MP_ZBIRNO_KORISNIK (user, company, date range, business
    ''' premises). The two differ only in procedure name and in the longer timeout the other one
    ''' sets.
    ''' </summary>
    Public Function MP_ZBIRNO_NACINIPLACANJA(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            ' The function name is created as an empty table first, so FillDataTable has a target.
            ' On failure the exception is rethrown, so the caller never receives a partly filled
            ' table.
            MP_ZBIRNO_NACINIPLACANJA = New DataTable
            SQL = "MP_ZBIRNO_NACINIPLACANJA"
            Command = Nothing
            InitializeCommand()

            AddParameter("@USR_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.KorisnikID))

            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, DRATATO.mod_Global.CheckInteger(oFilter.CompanyID))

            AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@PP_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))

            FillDataTable(MP_ZBIRNO_NACINIPLACANJA)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Uses the same parameter set as MP_ZBIRNO_NACINIPLACANJA, but with a 600-second timeout. A
    ''' parameter change to one of the two will usually need the same change in the other.
    ''' </summary>
    Public Function MP_ZBIRNO_KORISNIK(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            MP_ZBIRNO_KORISNIK = New DataTable
            SQL = "MP_ZBIRNO_KORISNIK"
            Command = Nothing
            InitializeCommand()

            Command.CommandTimeout = 600

            AddParameter("@USR_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.KorisnikID))

            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, DRATATO.mod_Global.CheckInteger(oFilter.CompanyID))

            AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@PP_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))

            FillDataTable(MP_ZBIRNO_KORISNIK)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Adds contact, payment type, premises, device and two bill flags to the user, company and
    ''' date filter. Both flags go to the procedure as Int parameters through CheckInteger.
    ''' </summary>
    Public Function BILLS_Get_MP_By_Filter(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            BILLS_Get_MP_By_Filter = New DataTable
            SQL = "MP_BILLS_GetByFilter"
            Command = Nothing
            InitializeCommand()

            AddParameter("@USR_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.KorisnikID))

            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, DRATATO.mod_Global.CheckInteger(oFilter.CompanyID))
            AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 25, DRATATO.mod_Global.CheckGUID(oFilter.ContactID))

            AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))

            ' Here @PAY_INDEX is fed from PAYMENT_TYPE_ID. In BILLS_Get_By_Filter, PAYMENT_TYPE_ID
            ' goes to @BL_PAY_ID instead, and @PAY_INDEX comes from PLACANJE_INDEX.
            AddParameter("@PAY_INDEX", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.PAYMENT_TYPE_ID))
            AddParameter("@PP_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))

            AddParameter("@RACUNI_NAKNADNO_DOSTAVLJENI", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.RACUNI_NAKNADNO_DOSTAVLJENI))
            AddParameter("@RACUNI_R1", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.RACUNI_R1))

            FillDataTable(BILLS_Get_MP_By_Filter)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Uses a narrower filter than BILLS_Get_MP_By_Filter: user, date range, premises and device,
    ''' with no company or contact parameter.
    ''' </summary>
    Public Function RACUNI_NAPOJNICE_By_Filter(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            RACUNI_NAPOJNICE_By_Filter = New DataTable
            SQL = "BILLS_FOR_NAPOJNICE_GetByFilter"
            Command = Nothing
            InitializeCommand()

            AddParameter("@USR_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.KorisnikID))

            AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))

            AddParameter("@PP_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))

            FillDataTable(RACUNI_NAPOJNICE_By_Filter)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Builds the widest filter in the class. Most values pass through the mod_Global Check
    ''' helpers. The amount range and payment index are controlled by the filter's IS_IZNOS and
    ''' IS_PLACANJE flags.
    ''' </summary>
    Public Function BILLS_Get_By_Filter(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            BILLS_Get_By_Filter = New DataTable
            SQL = "FIN_BILLS_Get_By_Filter"
            Command = Nothing
            InitializeCommand()
            AddParameter("@COMPANY_ID", SqlDbType.BigInt, 25, DRATATO.mod_Global.CheckInteger(oFilter.CompanyID))
            ' This GUID parameter is declared with size 35, while every other parameter in the
            ' class uses 25, or 50 for the search string.
            AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 35, DRATATO.mod_Global.CheckGUID(oFilter.ContactID))
            AddParameter("@YEAR", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.YEAR))
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@USR_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.KorisnikID))
            AddParameter("@BL_PAY_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.PAYMENT_TYPE_ID))
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oFilter.FindString))
            ' Both bounds are sent as DBNull.Value unless IS_IZNOS is True. For example, IS_IZNOS
            ' False with IZNOS_OD 100 sends NULL for both bounds, so the stored amounts never
            ' reach the procedure. When the flag is True, the bounds are passed raw, without a
            ' Check helper.
            If oFilter.IS_IZNOS = True Then
                AddParameter("@TOTAL_OD", SqlDbType.Decimal, 25, oFilter.IZNOS_OD)
                AddParameter("@TOTAL_DO", SqlDbType.Decimal, 25, oFilter.IZNOS_DO)
            Else
                AddParameter("@TOTAL_OD", SqlDbType.Decimal, 25, DBNull.Value)
                AddParameter("@TOTAL_DO", SqlDbType.Decimal, 25, DBNull.Value)
            End If

            ' When IS_PLACANJE is False, @PAY_INDEX receives CheckInteger(0) rather than
            ' DBNull.Value, so the procedure gets whatever that helper yields for zero.
            If oFilter.IS_PLACANJE = True Then
                AddParameter("@PAY_INDEX", SqlDbType.Int, 25, oFilter.PLACANJE_INDEX)
            Else
                AddParameter("@PAY_INDEX", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(0))
            End If
            AddParameter("@PP_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            AddParameter("@NU_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.NAPLATNI_UREDJAJ_ID))
            AddParameter("@MEM_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.CLANSKA_ISKAZNICA_ID))
            AddParameter("@DOKUMENT_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.DOKUMENT_ID))
            AddParameter("@VRSTA_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.VRSTA_ID))
            ' The parameter name and the filter property it reads, MJESTO_TROSKA_ID, differ.
            ' Renaming either side must keep this pairing.
            AddParameter("@PROFITNI_CENTAR_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.MJESTO_TROSKA_ID))
            AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.SKLADISTE_ID))
            FillDataTable(BILLS_Get_By_Filter)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Filters only by the date range. Every other filter field is ignored.
    ''' </summary>
    Public Function BILLS_HZZO(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            BILLS_HZZO = New DataTable
            SQL = "FIN_BILLS_HZZO"
            Command = Nothing
            InitializeCommand()

            AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))

            FillDataTable(BILLS_HZZO)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Sends no parameters, so the table holds whatever the procedure returns unfiltered. Command
    ''' is cleared before the table is created here, unlike the other methods, and this does not
    ''' change the result.
    ''' </summary>
    Public Function BILLS_GetALL() As DataTable
        Try
            Command = Nothing
            BILLS_GetALL = New DataTable
            SQL = "FIN_BILLS_GetALL"
            InitializeCommand()
            FillDataTable(BILLS_GetALL)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Takes only the premises ID from the filter. BILLS_GetUNSendBills_FISKAL2 and
    ''' FIN_BILLS_GetUnsignedBillsCount use the same single parameter.
    ''' </summary>
    Public Function BILLS_GetUnsignedBills(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            BILLS_GetUnsignedBills = New DataTable
            SQL = "FIN_BILLS_GetUnsignedBills"
            Command = Nothing
            InitializeCommand()

            AddParameter("@PP_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            FillDataTable(BILLS_GetUnsignedBills)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function BILLS_GetUNSendBills_FISKAL2(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            BILLS_GetUNSendBills_FISKAL2 = New DataTable
            SQL = "FIN_BILLS_GetUNSendBills_FISKAL2"
            Command = Nothing
            InitializeCommand()

            AddParameter("@PP_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            FillDataTable(BILLS_GetUNSendBills_FISKAL2)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function BILLS_AddGroupToBillCompanies(ByVal oFilter As DRATATO.BASE_FILTER) As Integer
        Try
            SQL = "BILLS_AddGroupToBillCompanies"
            Command = Nothing
            InitializeCommand()

            AddParameter("@BUSSINES_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.GROUP_ID))
            BILLS_AddGroupToBillCompanies = ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' All four IDs are passed raw, without CheckInteger, so whatever values the filter holds go to
    ''' AddParameter unchanged.
    ''' </summary>
    Public Function FIN_BILL_GET_OPEN_AVANSI(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            FIN_BILL_GET_OPEN_AVANSI = New DataTable
            SQL = "FIN_BILL_GET_OPEN_AVANSI"
            Command = Nothing
            InitializeCommand()

            AddParameter("@SO_ID", SqlDbType.Int, 25, oFilter.SO_ID)
            AddParameter("@OFF_ID", SqlDbType.Int, 25, oFilter.OFFER_ID)
            AddParameter("@RR_ID", SqlDbType.Int, 25, oFilter.REZERVACIJA_ID)
            AddParameter("@SN_ID", SqlDbType.Int, 25, oFilter.SERVISNI_NALOG_ID)

            FillDataTable(FIN_BILL_GET_OPEN_AVANSI)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function BILL_GET_GET_AVANS_ZATVARANJA(ByVal iAVANS_ID As Integer) As DataTable
        Try
            BILL_GET_GET_AVANS_ZATVARANJA = New DataTable
            SQL = "FIN_BILL_GET_GET_AVANS_ZATVARANJA"
            Command = Nothing
            InitializeCommand()

            AddParameter("@AVANS_ID", SqlDbType.Int, 25, iAVANS_ID)

            FillDataTable(BILL_GET_GET_AVANS_ZATVARANJA)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function FIN_BILLS_GetUnsignedBillsCount(ByVal oFilter As DRATATO.BASE_FILTER) As Integer
        Try
            SQL = "FIN_BILLS_GetUnsignedBillsCount"
            Command = Nothing
            InitializeCommand()

            AddParameter("@PP_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.POSLOVNI_PROSTOR_ID))
            FIN_BILLS_GetUnsignedBillsCount = ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
