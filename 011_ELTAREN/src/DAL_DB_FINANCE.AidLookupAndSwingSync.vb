' Wraps a set of stored procedures, one typed method each: a lookup by code that returns a
' DataTable, a charge insert-or-update, a read of invoices for export, header and line-item writes
' for WMS documents, and two flags on a bill. Every method runs the same sequence on inherited
' state. It clears Command, sets SQL to the procedure name, calls InitializeCommand, adds
' parameters, then runs FillDataTable or ExecuteScalar. Command and SQL are instance members that
' each call resets, so two calls on the same instance should not run at once.
Partial Public Class DAL_DB_FINANCE
    Inherits DRATATO.DAL_Common

#Region "RECEPT_POMAGALA"
    Public Function RECEPT_POMAGALA_GetBySifra(ByVal sSifra As String) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "FIN_RECEPT_POMAGALA_GetBySifra"
            InitializeCommand()
            ' sSifra is passed unchanged, without the CheckString wrapper the other methods put
            ' around strings.
            AddParameter("@PMG_SIFRA", SqlDbType.NVarChar, 50, sSifra)
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            ' The caller gets a plain Exception with the same message, whose inner exception is
            ' ex.InnerException rather than ex, so the caught exception's own type and stack trace
            ' are not attached.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

#Region "ZADUZENJA_SWING"
    ''' <summary>
    ''' Sends one charge, keyed by the two labels, to the insert-or-update procedure and returns its
    ''' scalar result as the Integer. Labels, user id and date go through the mod_Global Check
    ''' helpers, but IZNOS does not.
    ''' </summary>
    Public Function ZADUZENJA_SWING_InsertUpdate(ByVal DATE_RN As Date, ByVal RN_LABEL As String, ByVal IZNOS As Double, ByVal SO_LABEL As String, ByVal USER_ID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "ZADUZENJA_SWING_InsertUpdate"
            InitializeCommand()

            AddParameter("@SO_LABEL", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(SO_LABEL))
            AddParameter("@RN_BR", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(RN_LABEL))
            ' IZNOS is a Double bound as SqlDbType.Decimal, so it is converted to a decimal value
            ' when the command runs.
            AddParameter("@ZAD_IZNOS", SqlDbType.Decimal, 50, IZNOS)
            AddParameter("@USER_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(USER_ID))
            AddParameter("@ZAD_DATE", SqlDbType.DateTime, 1000, DRATATO.mod_Global.CheckDate(DATE_RN))

            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#Region "BJ_EXPORT"


    ''' <summary>
    ''' Takes no parameters, so the procedure alone decides which invoices come back, all in one
    ''' DataTable.
    ''' </summary>
    Public Function PRODUX_SWING__GetRacuni() As DataTable
        Try
            Dim dt As New DataTable
            SQL = "PRODUX_SWING__GetRacuni"
            Command = Nothing
            InitializeCommand()
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

#Region "PRODUX_SWING_WMS"

    ''' <summary>
    ''' Writes one WMS document header from a cls_SWING_WMS_ZAGLAVLJE and returns the procedure's
    ''' scalar result as an Integer. Line items are written separately by
    ''' PRODUX_SWING_WMS_STAVKA_IU, which takes a dok_wms_id that the caller supplies.
    ''' </summary>
    Public Function PRODUX_SWING_WMS_IU(ByVal oZAG As cls_SWING_WMS_ZAGLAVLJE) As Integer
        Try
            Command = Nothing
            SQL = "PRODUX_SWING_WMS_IU"
            InitializeCommand()
            ' Only the fields wrapped in CheckString pass through that helper. The document type,
            ' number, name, year, date, UUID and DOC_ amounts are bound straight from oZAG.
            AddParameter("@SkladisteSifra", SqlDbType.NVarChar, 20, DRATATO.mod_Global.CheckString(oZAG.SkladisteSifra))
            AddParameter("@SkladisteSifra2", SqlDbType.NVarChar, 20, DRATATO.mod_Global.CheckString(oZAG.SkladisteSifra2))
            AddParameter("@PoslovnaGodina", SqlDbType.Int, 50, oZAG.PoslovnaGodina)
            AddParameter("@VrstaDokumenta", SqlDbType.NVarChar, 6, oZAG.VrstaDokumenta)
            AddParameter("@BrojDokumenta", SqlDbType.NVarChar, 25, oZAG.BrojDokumenta)
            ' @PRODUX_DOC_NAME is fed from oZAG.TELRAVO_DOC_NAME, so renaming either side means
            ' changing this line.
            AddParameter("@PRODUX_DOC_NAME", SqlDbType.NVarChar, 25, oZAG.TELRAVO_DOC_NAME)
            AddParameter("@DatumDokumenta", SqlDbType.DateTime, 5, oZAG.DatumDokumenta)
            AddParameter("@SDZ_UUID", SqlDbType.UniqueIdentifier, 50, oZAG.SDZ_UUID)
            AddParameter("@PoslovniPartnerOib", SqlDbType.VarChar, 20, DRATATO.mod_Global.CheckString(oZAG.PoslovniPartnerOib))
            AddParameter("@PoslovniPartnerNaziv", SqlDbType.VarChar, 20, DRATATO.mod_Global.CheckString(oZAG.PoslovniPartnerNaziv))
            AddParameter("@PoslovniPartnerAdresa", SqlDbType.VarChar, 20, DRATATO.mod_Global.CheckString(oZAG.PoslovniPartnerAdresa))
            AddParameter("@PoslovniPartnerZIP", SqlDbType.VarChar, 20, DRATATO.mod_Global.CheckString(oZAG.PoslovniPartnerZIP))
            AddParameter("@PoslovniPartnerMjesto", SqlDbType.VarChar, 20, DRATATO.mod_Global.CheckString(oZAG.PoslovniPartnerMjesto))
            AddParameter("@PoslovniPartnerDrzava", SqlDbType.VarChar, 20, DRATATO.mod_Global.CheckString(oZAG.PoslovniPartnerDrzava))
            AddParameter("@DOC_NC", SqlDbType.Decimal, 50, oZAG.DOC_NC)
            AddParameter("@DOC_VPC", SqlDbType.Decimal, 50, oZAG.DOC_VPC)
            AddParameter("@DOC_MPC", SqlDbType.Decimal, 50, oZAG.DOC_MPC)
            AddParameter("@DOC_RABAT", SqlDbType.Decimal, 50, oZAG.DOC_RABAT)
            AddParameter("@DOC_PN", SqlDbType.Decimal, 50, oZAG.DOC_PN)
            AddParameter("@PREDMET_NALOGA", SqlDbType.VarChar, 50, DRATATO.mod_Global.CheckString(oZAG.PREDMET_NALOGA))
            AddParameter("@SO_LABEL", SqlDbType.VarChar, 50, DRATATO.mod_Global.CheckString(oZAG.SO_LABEL))
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Writes one line item from a cls_SWING_WMS_STAVKA. Each price and its amount (NC/NC_IZNOS,
    ''' VPC/VPC_IZNOS, NC_NO_ZT/NC_NO_ZT_IZNOS) is sent as it stands on the object, so any
    ''' arithmetic linking them happens before this call or in the procedure.
    ''' </summary>
    Public Function PRODUX_SWING_WMS_STAVKA_IU(ByVal oSTA As cls_SWING_WMS_STAVKA) As Integer
        Try
            Command = Nothing
            SQL = "PRODUX_SWING_WMS_STAVKA_IU"
            InitializeCommand()
            AddParameter("@ART_SIFRA", SqlDbType.NVarChar, 20, DRATATO.mod_Global.CheckString(oSTA.ART_SIFRA))
            AddParameter("@ART_NAZIV", SqlDbType.NVarChar, 20, DRATATO.mod_Global.CheckString(oSTA.ART_NAZIV))
            AddParameter("@ART_MJERA", SqlDbType.VarChar, 20, DRATATO.mod_Global.CheckString(oSTA.ART_MJERA))
            AddParameter("@COUNT", SqlDbType.Decimal, 50, oSTA.COUNT)
            AddParameter("@dok_wms_id", SqlDbType.Int, 5, oSTA.dok_wms_id)
            AddParameter("@SDS_UUID", SqlDbType.UniqueIdentifier, 50, oSTA.SDS_UUID)
            AddParameter("@NC", SqlDbType.Decimal, 50, oSTA.NC)
            AddParameter("@NC_IZNOS", SqlDbType.Decimal, 50, oSTA.NC_IZNOS)
            AddParameter("@VPC", SqlDbType.Decimal, 50, oSTA.VPC)
            AddParameter("@VPC_IZNOS", SqlDbType.Decimal, 50, oSTA.VPC_IZNOS)
            AddParameter("@MPC", SqlDbType.Decimal, 50, oSTA.MPC)
            AddParameter("@PN", SqlDbType.Decimal, 50, oSTA.PN)
            AddParameter("@RABAT", SqlDbType.Decimal, 50, oSTA.RABAT)
            ' The object's TAX_PERCENT field goes to the @TAX_POSTOTAK parameter.
            AddParameter("@TAX_POSTOTAK", SqlDbType.Decimal, 50, oSTA.TAX_PERCENT)
            AddParameter("@DOC_TYPE_ID", SqlDbType.Int, 5, oSTA.DOC_TYPE_ID)
            AddParameter("@NC_NO_ZT", SqlDbType.Decimal, 50, oSTA.NC_NO_ZT)
            AddParameter("@NC_NO_ZT_IZNOS", SqlDbType.Decimal, 50, oSTA.NC_NO_ZT_IZNOS)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#Region "Finansije"

    ''' <summary>
    ''' Marks the bill with BL_ID iID as exported. The scalar result is discarded and 1 is returned
    ''' whenever no exception occurs, so the return value carries nothing from the database.
    ''' </summary>
    Public Function FIN_BILL_SET_EXPORTED(ByVal iID As Integer) As Integer
        Try
            'BL_ID
            SQL = "FIN_BILL_SET_EXPORTED"
            Command = Nothing
            InitializeCommand()
            AddParameter("@BL_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(iID))
            ExecuteScalar()
            Return 1
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function
#End Region

#Region "SEND ERACUN"
    ''' <summary>
    ''' Sets the e-invoice exception flag of bill iID to iSetExeption, which is passed as given
    ''' without CheckInteger, and returns the procedure's scalar result.
    ''' </summary>
    Public Function FIN_BILL_SET_SEND_ERACUN_EXEPTION(ByVal iID As Integer, iSetExeption As Integer) As Integer
        Try
            'BL_ID
            SQL = "FIN_BILL_SET_SEND_ERACUN_EXEPTION"
            Command = Nothing
            InitializeCommand()
            AddParameter("@BL_FISK2_IS_EXEPTION", SqlDbType.Int, 50, iSetExeption)
            AddParameter("@BL_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(iID))

            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
End Class
