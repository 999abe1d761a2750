' Wraps stored procedures that update bills and their line items, and that look bills up by
' related keys. Every method follows the same sequence: assign the procedure name to SQL, set
' Command to Nothing, call InitializeCommand, add parameters, then run ExecuteScalar,
' ExecuteStoredProcedure, FillDataSet or FillDataTable. SQL and Command are shared members, so
' each call replaces the previous call's command, and calls on one instance must not overlap.
' Several bill updates first call FixBillToFiskal so that the fields they send reflect its
' in-place changes, and both line-item writers set G_ARTICAL_STANJE_CHANHED. Failures are rethrown
' as a plain Exception that carries the caught message and the caught exception's inner exception.
Imports DRATATO
Imports System.Data.SqlClient
Partial Public Class DAL_DB_FINANCE
    Inherits DRATATO.DAL_Common

    ''' <summary>
    ''' Writes an e-invoice result back to the bill matched by its document label. This overload and
    ''' the two below call the same procedure and differ only in which fields of the result object
    ''' feed the four parameters. Here the status is turned into text by
    ''' eRacun_GetStatusFromID_PONDI_ZLATNI_RN before it is sent. The scalar the procedure returns
    ''' is converted to Integer on return.
    ''' </summary>
    Public Function BILL_Update_Fiskal_STATUS(oFIS_RES As PONDI_OUT_RN_OBJ) As Integer
        Try
            SQL = "FIN_BILLS_Update_eRN_data"

            Command = Nothing
            InitializeCommand()
            AddParameter("@BL_LABEL", SqlDbType.NVarChar, 30, oFIS_RES.documentId)
            AddParameter("@BL_FISK2_ID", SqlDbType.NVarChar, 50, CheckString(oFIS_RES.id.ToString))
            AddParameter("@BL_FISK2_STATUS", SqlDbType.NVarChar, 50, CheckString(mod_eRacunConector.eRacun_GetStatusFromID_PONDI_ZLATNI_RN(oFIS_RES.status)))
            AddParameter("@BL_DATE_DOCUMENT", SqlDbType.DateTime, 35, CheckDate(oFIS_RES.issuedOn))

            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function BILL_Update_Fiskal_STATUS(oFIS_RES As MER_OUT_RN_OBJ) As Integer
        Try
            SQL = "FIN_BILLS_Update_eRN_data"

            Command = Nothing
            InitializeCommand()
            AddParameter("@BL_LABEL", SqlDbType.NVarChar, 30, oFIS_RES.DocumentNr)
            AddParameter("@BL_FISK2_ID", SqlDbType.NVarChar, 50, CheckString(oFIS_RES.ElectronicId.ToString))
            AddParameter("@BL_FISK2_STATUS", SqlDbType.NVarChar, 50, oFIS_RES.StatusName)
            AddParameter("@BL_DATE_DOCUMENT", SqlDbType.DateTime, 35, CheckDate(oFIS_RES.Sent))

            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Third overload. It uses the same status mapping as the first, applied to trenutniStatus, and
    ''' takes vrijemeIzdavanja as the document date.
    ''' </summary>
    Public Function BILL_Update_Fiskal_STATUS(oFIS_RES As ZLATNI_OUT_RN_OBJ) As Integer
        Try
            SQL = "FIN_BILLS_Update_eRN_data"

            Command = Nothing
            InitializeCommand()
            AddParameter("@BL_LABEL", SqlDbType.NVarChar, 30, oFIS_RES.brojDokumenta)
            AddParameter("@BL_FISK2_ID", SqlDbType.NVarChar, 50, CheckString(oFIS_RES.id.ToString))
            AddParameter("@BL_FISK2_STATUS", SqlDbType.NVarChar, 50, CheckString(mod_eRacunConector.eRacun_GetStatusFromID_PONDI_ZLATNI_RN(oFIS_RES.trenutniStatus)))
            AddParameter("@BL_DATE_DOCUMENT", SqlDbType.DateTime, 35, CheckDate(oFIS_RES.vrijemeIzdavanja))

            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Saves the fiscalization fields held on the bill and returns the same instance it received.
    ''' FixBillToFiskal runs before any parameter is read, so the adjusted values are the ones sent.
    ''' Unlike in BILLS_UpdateStornAvansReference, that call is not guarded here, so if it throws,
    ''' nothing is sent and the caller gets the rethrown exception. The scalar result is discarded.
    ''' </summary>
    Public Function BILL_Update_Fiskal(oImput As FIN_Bill) As FIN_Bill
        Try
            SQL = "FIN_BILLS_FISKAL_Update"

            Command = Nothing
            InitializeCommand()

            oImput.FixBillToFiskal()

            AddParameter("@BL_ID", SqlDbType.Int, 150, oImput.ID)
            AddParameter("@BL_COMPANY_ID", SqlDbType.BigInt, 35, CheckInteger(oImput.COMPANY_ID))
            AddParameter("@BL_CONTACT_ID", SqlDbType.UniqueIdentifier, 35, CheckGUID(oImput.CONTACT_ID))
            AddParameter("@BL_DESCRIPTION", SqlDbType.NVarChar, 2000, CheckString(oImput.DESCRIPTION))
            AddParameter("@BL_FIS_VRIJEME_SLANJA", SqlDbType.DateTime, 15, CheckDate(oImput.Fisk_fis_vrijeme_slanja))
            AddParameter("@BL_FIS_VRIJEME_OBRADE", SqlDbType.DateTime, 15, CheckDate(oImput.Fisk_fis_vrijeme_obrade))
            AddParameter("@BL_FIS_ZASTITNI_KOD", SqlDbType.NVarChar, 40, CheckString(oImput.Fisk_zastitni_kod))
            AddParameter("@BL_FIS_JIR", SqlDbType.NVarChar, 50, CheckString(oImput.Fisk_fis_jir))
            AddParameter("@BL_FIS_PARAGON_BROJ", SqlDbType.NVarChar, 40, CheckString(oImput.Fisk_fis_paragon_broj))
            AddParameter("@BL_FIS_NAKNADNA_DOSTAVA", SqlDbType.Bit, 35, CheckInteger(oImput.Fisk_naknadna_dostava))
            AddParameter("@BL_FIS_UUID", SqlDbType.NVarChar, 50, CheckString(oImput.Fisk_uuid))
            AddParameter("@BL_FIS_ERROR", SqlDbType.NVarChar, 50, CheckString(oImput.Fisk_greska))
            ExecuteScalar()

            Return oImput
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns the same instance it received, and the ExecuteScalar result is dropped. A failure of
    ''' the procedure itself is still rethrown by the outer Try.
    ''' </summary>
    Public Function BILLS_UpdateStornAvansReference(oImput As FIN_Bill) As FIN_Bill
        Try
            SQL = "FIN_BILLS_UpdateStornAvansReference"

            Command = Nothing
            InitializeCommand()

            ' Only the ID is sent, but the bill is still adjusted in place by FixBillToFiskal
            ' before the call, and the caller sees those changes. This call does not fiscalize, so
            ' a failed protective-code generation does not stop the reference update.
            Try
                oImput.FixBillToFiskal()
            Catch
            End Try

            AddParameter("@BL_ID", SqlDbType.Int, 150, oImput.ID)

            ExecuteScalar()

            Return oImput
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Saves the NAPOJNICA values of the bill after the same unguarded FixBillToFiskal call as
    ''' BILL_Update_Fiskal, and returns the same instance.
    ''' </summary>
    Public Function BILL_Update_NAPOJNICA(oImput As FIN_Bill) As FIN_Bill
        Try
            SQL = "FIN_BILLS_NAPOJNICA_Update"

            Command = Nothing
            InitializeCommand()

            oImput.FixBillToFiskal()

            AddParameter("@BL_ID", SqlDbType.Int, 150, oImput.ID)
            ' The total is sent as it is, without a Check helper, unlike the date and payment ID
            ' below.
            AddParameter("@BL_FIS_NAPOJNICA_TOTAL", SqlDbType.Decimal, 35, oImput.BL_FIS_NAPOJNICA_TOTAL)
            AddParameter("@BL_FIS_NAPOJNICA_DATE", SqlDbType.DateTime, 15, CheckDate(oImput.BL_FIS_NAPOJNICA_DATE))
            AddParameter("@BL_NAPOJNICA_PAY_ID", SqlDbType.Int, 15, CheckInteger(oImput.BL_NAPOJNICA_PAY_ID))
            ' The fiscalized flag is fixed at 1, so every call records the NAPOJNICA as
            ' fiscalized, whatever the bill holds.
            AddParameter("@BL_FIS_NAPOJNICA_IS_FISCALIZED", SqlDbType.Bit, 40, 1)
            AddParameter("@BL_FIS_NAPOJNICA_UUID", SqlDbType.VarChar, 50, oImput.BL_FIS_NAPOJNICA_UUID.ToString)

            ExecuteScalar()
            Return oImput

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Overwrites only the description. There is no FixBillToFiskal call here, so the bill object
    ''' is left unchanged.
    ''' </summary>
    Public Sub BILL_Update_Napomena(oImput As FIN_Bill)
        Try
            SQL = "FIN_BILLS_UPDATE_DESCRIPTION"

            Command = Nothing
            InitializeCommand()
            AddParameter("@BL_ID", SqlDbType.Int, 150, oImput.ID)
            AddParameter("@BL_DESCRIPTION", SqlDbType.NVarChar, 2000, CheckString(oImput.DESCRIPTION))

            ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Sends only the ID and BL_EUR_TECAJ, and the rate goes in directly as a Decimal without a
    ''' Check helper.
    ''' </summary>
    Public Sub BILL_Update_Tecaj(oImput As FIN_Bill)
        Try
            SQL = "FIN_BILLS_Update_EUR_TECAJ"

            Command = Nothing
            InitializeCommand()
            AddParameter("@BL_ID", SqlDbType.Int, 150, oImput.ID)
            AddParameter("@BL_EUR_TECAJ", SqlDbType.Decimal, 35, oImput.BL_EUR_TECAJ)

            ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Stores only Fisk_zastitni_kod. Unlike BILL_Update_Fiskal, it passes the value without
    ''' CheckString.
    ''' </summary>
    Public Sub BILL_UpdateZastitniKod(oImput As FIN_Bill)
        Try
            SQL = "FIN_BILLS_UPDATE_ZASTITNI_KOD"

            Command = Nothing
            InitializeCommand()
            AddParameter("@BL_ID", SqlDbType.Int, 150, oImput.ID)
            AddParameter("@BL_FIS_ZASTITNI_KOD", SqlDbType.NVarChar, 40, oImput.Fisk_zastitni_kod)

            ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' The bill ID is the only input, so no other field of oImput is read.
    ''' </summary>
    Public Sub BILL_UpdateFIS_BILL_SEND(oImput As FIN_Bill)
        Try
            SQL = "FIN_BILL_UpdateFIS_BILL_SEND"

            Command = Nothing
            InitializeCommand()
            AddParameter("@BL_ID", SqlDbType.Int, 150, oImput.ID)

            ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Function BILL_Update_NP(oImput As DRATATO.BASE_FILTER) As Integer

        Try
            SQL = "FIN_BILLS_UpdateNP"

            Command = Nothing
            InitializeCommand()
            AddParameter("@BL_ID", SqlDbType.Int, 150, oImput.BILL_ID)
            AddParameter("@NEW_NP_ID", SqlDbType.Int, 150, oImput.PAYMENT_TYPE_ID)
            AddParameter("@USER_ID", SqlDbType.Int, 150, oImput.USER_ASSIGNED_ID)

            BILL_Update_NP = ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Looks up by NU_ID and returns the procedure's scalar as an Integer. The value is held in
    ''' iRET, then assigned to the function name.
    ''' </summary>
    Public Function BILLS_GetBy_NU_ID(ByVal iID As Integer) As Integer
        Dim iRET As Integer

        Try
            Command = Nothing

            SQL = "FIN_BILLS_GetBy_NU_ID"

            InitializeCommand()

            AddParameter("@NU_ID", SqlDbType.Int, 15, iID)

            iRET = ExecuteScalar()

            BILLS_GetBy_NU_ID = iRET
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns the bill as a DataSet, filled by FillDataSet with the "ALL" argument, unlike the
    ''' DataTable lookups further down. A new DataSet is created on each call, so callers never
    ''' share one.
    ''' </summary>
    Public Function BILL_GetByID(ByVal iID As Integer) As DataSet
        Dim oDS As DataSet

        Try
            Command = Nothing
            oDS = New DataSet

            SQL = "FIN_BILLS_GetByID"

            InitializeCommand()

            AddParameter("@BL_ID", SqlDbType.Int, 15, iID)

            FillDataSet(oDS, "ALL")

            BILL_GetByID = oDS

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes by bill ID and passes the procedure's scalar back as an Integer.
    ''' </summary>
    Public Function BILL_Delete(ByVal iID As Integer) As Integer
        Dim iRET As Integer

        Try
            Command = Nothing

            SQL = "FIN_BILLS_Delete"

            InitializeCommand()

            AddParameter("@BL_ID", SqlDbType.Int, 15, iID)

            iRET = ExecuteScalar()

            BILL_Delete = iRET
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function BILL_PRINT_GetByCONTRACTID(ByVal iID As Integer) As DataSet
        Dim oDS As DataSet

        Try
            Command = Nothing
            oDS = New DataSet

            SQL = "FIN_BILL_PRINT_GetByCONTRACTID"

            InitializeCommand()

            AddParameter("@ID", SqlDbType.Int, 15, iID)

            FillDataSet(oDS, "ALL")

            BILL_PRINT_GetByCONTRACTID = oDS

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' The Integer ID is sent as BigInt after CheckInteger, while the sibling lookups below declare
    ''' Int.
    ''' </summary>
    Public Function BILLS_Get_By_SO_ID(ByVal iID As Integer) As DataTable
        Dim oDT As DataTable

        Try
            oDT = New DataTable

            SQL = "FIN_BILLS_Get_By_SO_ID"

            Command = Nothing

            InitializeCommand()

            AddParameter("@SO_ID", SqlDbType.BigInt, 25, CheckInteger(iID))

            FillDataTable(oDT)

            BILLS_Get_By_SO_ID = oDT

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function BILLS_Get_By_MEM_ID(ByVal iID As Integer) As DataTable
        Dim oDT As DataTable

        Try
            oDT = New DataTable

            SQL = "FIN_BILLS_Get_By_MEM_ID"

            Command = Nothing


            InitializeCommand()

            AddParameter("@MEM_ID", SqlDbType.Int, 25, CheckInteger(iID))

            FillDataTable(oDT)

            BILLS_Get_By_MEM_ID = oDT

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function BILLS_Get_By_RESOURCE_ID(ByVal iID As Integer) As DataTable
        Dim oDT As DataTable

        Try
            oDT = New DataTable

            SQL = "FIN_BILLS_Get_By_RESOURCE_ID"

            Command = Nothing


            InitializeCommand()

            AddParameter("@RES_ID", SqlDbType.Int, 25, CheckInteger(iID))

            FillDataTable(oDT)

            BILLS_Get_By_RESOURCE_ID = oDT

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' The Guid is passed straight through, without the CheckGUID call that BILL_Update_Fiskal
    ''' applies to CONTACT_ID.
    ''' </summary>
    Public Function BILLS_Get_By_CONTACT_ID(ByVal gID As Guid) As DataTable
        Dim oDT As DataTable

        Try
            oDT = New DataTable

            SQL = "FIN_BILLS_Get_By_CONTACT_ID"

            Command = Nothing


            InitializeCommand()

            AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 25, gID)

            FillDataTable(oDT)

            BILLS_Get_By_CONTACT_ID = oDT

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' The method name says REZERVATION, but the procedure and parameter use RR_ID. The ID is sent
    ''' without CheckInteger.
    ''' </summary>
    Public Function BILLS_Get_By_REZERVATION_ID(ByVal iID As Integer) As DataTable
        Dim oDT As DataTable

        Try
            oDT = New DataTable

            SQL = "FIN_BILLS_Get_By_RR_ID"

            Command = Nothing


            InitializeCommand()

            AddParameter("@RR_ID", SqlDbType.Int, 25, iID)

            FillDataTable(oDT)

            BILLS_Get_By_REZERVATION_ID = oDT

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Like the RR_ID lookup, it sends the ID unchecked as an Int and returns a new DataTable.
    ''' </summary>
    Public Function BILLS_Get_By_SN_ID(ByVal iID As Integer) As DataTable
        Dim oDT As DataTable

        Try
            oDT = New DataTable

            SQL = "FIN_BILLS_Get_By_SN_ID"

            Command = Nothing


            InitializeCommand()

            AddParameter("@SN_ID", SqlDbType.Int, 25, iID)

            FillDataTable(oDT)

            BILLS_Get_By_SN_ID = oDT

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function BILLS_GetBillByLabel(sBillLabel As String) As Integer
        Dim iRET As Integer

        Try
            Command = Nothing

            SQL = "FIN_GetBillByLabel"

            InitializeCommand()

            AddParameter("@BillLabel", SqlDbType.NVarChar, 50, CheckString(sBillLabel))

            iRET = ExecuteScalar()

            BILLS_GetBillByLabel = iRET
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function BILLARTICAL_Insert(oImput As FIN_BillArticalItem) As Integer
        Dim iRET As Integer

        Try
            Command = Nothing

            SQL = "FIN_BILLARTICAL_Insert"

            InitializeCommand()

            AddParameter("@BA_BL_ID", SqlDbType.Int, 50, CheckInteger(oImput.BILL_ID))
            AddParameter("@BA_ART_ID", SqlDbType.Int, 50, CheckInteger(oImput.ArticleID))
            AddParameter("@BA_ART_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.ARTIKAL_OPIS))
            AddParameter("@BA_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            AddParameter("@BA_PRICE", SqlDbType.Decimal, 50, oImput.PRICE)
            AddParameter("@BA_TAX_ID", SqlDbType.Int, 50, CheckInteger(oImput.TAXES_ID))
            AddParameter("@BA_DISCOUNT", SqlDbType.Decimal, 50, oImput.DISCOUNT)
            AddParameter("@BA_OF_ID", SqlDbType.Int, 50, CheckInteger(oImput.FAZA_ID))
            AddParameter("@BA_ORDER", SqlDbType.Int, 50, CheckInteger(oImput.ORDER))
            AddParameter("@BA_ORDER_LABEL", SqlDbType.VarChar, 10, CheckString(oImput.REDNI_BROJ))
            AddParameter("@BA_MJERA", SqlDbType.VarChar, 10, CheckString(oImput.ARTIKAL_MJERA))
            AddParameter("@BA_ART_OPIS2", SqlDbType.NVarChar, 500, CheckString(oImput.ARTIKAL_OPIS2))
            AddParameter("@BA_MPC", SqlDbType.Decimal, 50, oImput.MPC)
            AddParameter("@BA_MPC_WITH_DISCOUNT", SqlDbType.Decimal, 50, oImput.MPC_WITH_DISCOUNT)
            AddParameter("@BA_PN", SqlDbType.Decimal, 50, oImput.POVRATNA_NAKNADA_JED)
            AddParameter("@BA_PP_MARZA_NABAVNA_CIJENA", SqlDbType.Decimal, 50, oImput.BA_PP_MARZA_NABAVNA_CIJENA)

            iRET = ExecuteScalar()

            ' Set only after ExecuteScalar returns, so a failed insert leaves the flag as it was.
            G_ARTICAL_STANJE_CHANHED = True

            BILLARTICAL_Insert = iRET
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Sub BILLARTICAL_Update(oImput As FIN_BillArticalItem)
        Try
            Command = Nothing

            SQL = "FIN_BILLARTICAL_Update"

            InitializeCommand()

            AddParameter("@BA_ID", SqlDbType.Int, 50, CheckInteger(oImput.ID))
            AddParameter("@BA_BL_ID", SqlDbType.Int, 50, CheckInteger(oImput.BILL_ID))
            AddParameter("@BA_ART_ID", SqlDbType.Int, 50, CheckInteger(oImput.ArticleID))
            AddParameter("@BA_ART_OPIS", SqlDbType.NVarChar, 1000, CheckString(oImput.ARTIKAL_OPIS))
            AddParameter("@BA_COUNT", SqlDbType.Decimal, 50, oImput.COUNT)
            AddParameter("@BA_PRICE", SqlDbType.Decimal, 50, oImput.PRICE)
            AddParameter("@BA_TAX_ID", SqlDbType.Int, 50, CheckInteger(oImput.TAXES_ID))
            AddParameter("@BA_DISCOUNT", SqlDbType.Decimal, 50, oImput.DISCOUNT)
            AddParameter("@BA_OF_ID", SqlDbType.Int, 50, CheckInteger(oImput.FAZA_ID))
            AddParameter("@BA_ORDER", SqlDbType.Int, 50, CheckInteger(oImput.ORDER))
            AddParameter("@BA_ORDER_LABEL", SqlDbType.VarChar, 10, CheckString(oImput.REDNI_BROJ))
            AddParameter("@BA_MJERA", SqlDbType.VarChar, 10, CheckString(oImput.ARTIKAL_MJERA))
            AddParameter("@BA_ART_OPIS2", SqlDbType.NVarChar, 500, CheckString(oImput.ARTIKAL_OPIS2))
            AddParameter("@BA_MPC", SqlDbType.Decimal, 50, oImput.MPC)
            AddParameter("@BA_MPC_WITH_DISCOUNT", SqlDbType.Decimal, 50, oImput.MPC_WITH_DISCOUNT)
            AddParameter("@BA_PN", SqlDbType.Decimal, 50, oImput.POVRATNA_NAKNADA_JED)
            AddParameter("@BA_PP_MARZA_NABAVNA_CIJENA", SqlDbType.Decimal, 50, oImput.BA_PP_MARZA_NABAVNA_CIJENA)
            AddParameter("@BA_STAVKA_VP", SqlDbType.Decimal, 50, oImput.BA_STAVKA_VP)

            ' Set before the procedure runs, so the flag is True even when the update then fails.
            ' In BILLARTICAL_Insert the flag is set only after success.
            G_ARTICAL_STANJE_CHANHED = True

            ExecuteStoredProcedure()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Returns one line item, selected by its ID, in a new DataTable.
    ''' </summary>
    Public Function BILLARTICAL_GetByID(ByVal iID As Integer) As DataTable
        Dim oDT As DataTable

        Try
            Command = Nothing
            oDT = New DataTable

            SQL = "FIN_BILLARTICAL_GetByID"

            InitializeCommand()

            AddParameter("@BA_ID", SqlDbType.Int, 15, iID)

            FillDataTable(oDT)

            BILLARTICAL_GetByID = oDT
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function BILLARTICAL_REORDER(ByVal iID As Integer, ByVal bGoUp As Boolean) As Integer
        Try
            Command = Nothing

            SQL = "FIN_BILLARTICAL_REORDER"

            InitializeCommand()

            AddParameter("@BA_ID", SqlDbType.Int, 15, iID)

            AddParameter("@GO_UP", SqlDbType.Bit, 15, bGoUp)

            BILLARTICAL_REORDER = ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
