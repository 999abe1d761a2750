' Saves bills through stored procedures, using the command state inherited from
' DRATATO.DAL_Common. Each method follows the same order: set SQL to a procedure name, clear
' Command, call InitializeCommand, add parameters, then call ExecuteScalar. BILL_Insert and
' BILL_Update write the bill header first and then go through the item rows in oImput.dtImput,
' choosing per row between Delete, Update, Insert or nothing. BILL_Insert also writes advance rows
' from dtAVANSI. The two Fiskal_F2 methods each set extra fields on an existing bill, found by its
' ID. All four methods catch failures and throw a new Exception that carries the original message
' and the original exception's InnerException.
Imports DRATATO
Imports System.Data
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Partial Public Class DAL_DB_FINANCE
    Inherits DRATATO.DAL_Common

    ''' <summary>
    ''' Writes the header fields of an existing bill and then syncs its item rows. The result of
    ''' ExecuteScalar is not read. The method returns 1 when every write succeeds; any failure is
    ''' thrown instead of returned.
    ''' </summary>
    Public Function BILL_Update(ByVal oImput As FIN_Bill) As Integer
        Try

            ' Unlike the insert procedure, this one is not sent the fiscal sending times, codes,
            ' UUID, cash register settings or RR_ID, so an update does not set those fields.
            SQL = "FIN_BILLS_Update"
            Command = Nothing
            InitializeCommand()
            ' The bill's ID goes straight from oImput.ID, without a Check helper, and selects the
            ' row to update.
            AddParameter("@BL_ID", SqlDbType.Int, 150, oImput.ID)
            AddParameter("@BL_COMPANY_ID", SqlDbType.BigInt, 35, CheckInteger(oImput.COMPANY_ID))
            AddParameter("@BL_CONTACT_ID", SqlDbType.UniqueIdentifier, 35, CheckGUID(oImput.CONTACT_ID))
            ' The name is always sent as DBNull, on update and on insert alike.
            AddParameter("@BL_NAME", SqlDbType.NVarChar, 70, DBNull.Value)
            AddParameter("@BL_DESCRIPTION", SqlDbType.NVarChar, 2000, CheckString(oImput.DESCRIPTION))
            ' On update, the creating user comes from the object; BILL_Insert uses the logged-in
            ' user instead.
            AddParameter("@BL_USR_ID_CREATED", SqlDbType.Int, 35, CheckInteger(oImput.USR_ID_CREATED))
            AddParameter("@BL_USR_ID_FACTURED", SqlDbType.Int, 35, CheckInteger(oImput.USR_ID_FACTURED))
            ' The decimal amounts are passed as they are, while the IDs, strings and dates go
            ' through the Check helpers.
            AddParameter("@BL_PRICE", SqlDbType.Decimal, 18, oImput.PRICE)
            AddParameter("@BL_PDV", SqlDbType.Decimal, 18, oImput.PDV)
            AddParameter("@BL_AVANS", SqlDbType.Decimal, 18, oImput.AVANS)
            AddParameter("@BL_DATE_CREATED", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_CREATED))
            AddParameter("@BL_DATE_DOCUMENT", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_DOCUMENT))
            AddParameter("@BL_DATE_VALUTA", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_VALUTA))
            AddParameter("@BL_DATE_DELIVERED", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_DELIVERED))
            AddParameter("@BL_PAY_ID", SqlDbType.Int, 35, CheckInteger(CheckInteger(oImput.PAYMENT_TYPE_ID)))
            AddParameter("@BL_BT_ID ", SqlDbType.Int, 35, CheckInteger(CheckInteger(oImput.BILL_TYPE_ID)))
            AddParameter("@BL_TAX_ID_AVANS", SqlDbType.BigInt, 35, CheckInteger(oImput.TAX_ID_AVANS))
            AddParameter("@BL_ID_STORNED", SqlDbType.BigInt, 35, CheckInteger(oImput.BILLL_ID_STORNED))
            AddParameter("@BL_SO_ID", SqlDbType.BigInt, 35, CheckInteger(oImput.SO_ID))
            AddParameter("@BL_OFF_ID", SqlDbType.BigInt, 35, CheckInteger(oImput.OFFER_ID))
            AddParameter("@BL_SN_ID", SqlDbType.BigInt, 35, CheckInteger(oImput.SERVICE_NALOG_ID))
            AddParameter("@BL_MEM_ID", SqlDbType.Int, 35, CheckInteger(oImput.MEM_ID))


            AddParameter("@BL_PP_PERCENTAGE", SqlDbType.Decimal, 18, oImput.PP_PERCENTAGE)
            AddParameter("@BL_PP_OSNOVICA", SqlDbType.Decimal, 18, oImput.PP_OSNOVICA)
            AddParameter("@BL_PP_IZNOS", SqlDbType.Decimal, 18, oImput.PP_IZNOS)

            AddParameter("@BL_FIS_TOTAL", SqlDbType.Decimal, 18, oImput.Fisk_total)


            ' Up to three payment-method IDs, each with its own total, are stored side by side.
            AddParameter("@BL_NP1_ID", SqlDbType.Int, 35, CheckInteger(oImput.BL_NP1_ID))
            AddParameter("@BL_TOTAL1", SqlDbType.Decimal, 18, oImput.BL_TOTAL1)
            AddParameter("@BL_NP2_ID", SqlDbType.Int, 35, CheckInteger(oImput.BL_NP2_ID))
            AddParameter("@BL_TOTAL2", SqlDbType.Decimal, 18, oImput.BL_TOTAL2)
            AddParameter("@BL_NP3_ID", SqlDbType.Int, 35, CheckInteger(oImput.BL_NP3_ID))
            AddParameter("@BL_TOTAL3", SqlDbType.Decimal, 18, oImput.BL_TOTAL3)

            AddParameter("@BL_PN_IZNOS", SqlDbType.Decimal, 18, oImput.PN_IZNOS)
            AddParameter("@BL_BS_ID", SqlDbType.Int, 35, CheckInteger(oImput.BS_ID))
            AddParameter("@BL_SKLADISTE_ID", SqlDbType.Int, 35, CheckInteger(oImput.SKLADISTE_ID))
            ' The flag is passed as a raw value, with no Check helper.
            AddParameter("@BL_IS_PP_MARZA", SqlDbType.Bit, 35, oImput.BL_IS_PP_MARZA)

            AddParameter("@BL_PNP", SqlDbType.Decimal, 35, oImput.PNP)
            AddParameter("@BL_PROFITNI_CENTAR_ID", SqlDbType.Int, 35, CheckInteger(oImput.PROFITNI_CENTAR_ID))

            AddParameter("@BL_FIS_LEVEL", SqlDbType.Int, 35, CheckInteger(oImput.BL_FIS_LEVEL))
            ' The sizes given here (11, 70, 3, 13, 25) are the parameter lengths sent to the
            ' procedure.
            AddParameter("@BL_FIS_OIB_CUST", SqlDbType.VarChar, 11, CheckString(oImput.BL_FIS_CUST_OIB))
            AddParameter("@BL_PARTNER_NARUDZBA_BR", SqlDbType.NVarChar, 70, CheckString(oImput.BL_PARTNER_NARUDZBA_BR))
            AddParameter("@BL_FISK2_PROCES", SqlDbType.VarChar, 3, CheckString(oImput.BL_FISK2_PROCES))
            AddParameter("@BL_GLN", SqlDbType.VarChar, 13, CheckString(oImput.BL_GLN))
            AddParameter("@BL_UGOVOR", SqlDbType.NVarChar, 25, CheckString(oImput.BL_UGOVOR))
            AddParameter("@BL_PROJEKT", SqlDbType.NVarChar, 25, CheckString(oImput.BL_PROJEKT))
            AddParameter("@BL_OTPREMNICA", SqlDbType.NVarChar, 25, CheckString(oImput.BL_OTPREMNICA))
            ' The header must be written before the items, because each item is built with the
            ' bill ID as its parent.
            ExecuteScalar()
            ' If there is no item table, only the header is updated.
            If oImput.dtImput IsNot Nothing Then
                For intOrder As Integer = 0 To oImput.dtImput.Rows.Count - 1
                    ' Each DataRow is wrapped with the bill's ID, so every item is saved against
                    ' this bill.
                    Dim oArtItem As New FIN_BillArticalItem(oImput.dtImput.Rows(intOrder), oImput.ID)

                    ' A positive ID means the item already exists in the database. It is then
                    ' deleted if it is flagged DELETED, and updated otherwise.
                    If oArtItem.ID > 0 Then
                        If oArtItem.DELETED = True Then
                            oArtItem.Delete()
                        Else
                            oArtItem.Update()
                        End If


                    Else
                        ' A new item (ID 0 or less) is inserted only if it is not flagged deleted
                        ' and has an ArticleID greater than zero. For example, a row with ID 0 and
                        ' DELETED True is skipped, and so is a row with ID 0 and ArticleID 0.
                        ' Because this is And rather than AndAlso, both sides are always
                        ' evaluated.
                        If oArtItem.DELETED = False And oArtItem.ArticleID > 0 Then
                            oArtItem.Insert()
                        End If
                    End If

                Next
            End If


            Return 1
        Catch ex As Exception
            ' The new exception keeps the message and the original's InnerException, and the
            ' caller receives it.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Inserts a new bill header and returns its new ID. It then saves the item rows and the
    ''' advance rows against that ID. Compared with BILL_Update, it sends fiscal data, cash register
    ''' settings and the reservation and dispatch IDs, and it takes the creating user from the
    ''' logged-in user.
    ''' </summary>
    Public Function BILL_Insert(ByVal oImput As FIN_Bill) As Integer
        Try

            ' This procedure name is different from the one used by the update path, and
            ' ExecuteScalar is expected to return the new bill ID.
            SQL = "FIN_BILLS_FISKAL_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("@BL_COMPANY_ID", SqlDbType.BigInt, 35, CheckInteger(oImput.COMPANY_ID))
            AddParameter("@BL_CONTACT_ID", SqlDbType.UniqueIdentifier, 35, CheckGUID(oImput.CONTACT_ID))
            AddParameter("@BL_NAME", SqlDbType.NVarChar, 70, DBNull.Value)
            AddParameter("@BL_DESCRIPTION", SqlDbType.NVarChar, 2000, CheckString(oImput.DESCRIPTION))
            ' The creating user is always the currently logged-in user. Whatever
            ' oImput.USR_ID_CREATED holds is ignored here.
            AddParameter("@BL_USR_ID_CREATED", SqlDbType.Int, 35, CheckInteger(G_Korisnik_Logged.ID))
            AddParameter("@BL_USR_ID_FACTURED", SqlDbType.Int, 35, CheckInteger(oImput.USR_ID_FACTURED))
            AddParameter("@BL_PRICE", SqlDbType.Decimal, 18, oImput.PRICE)
            AddParameter("@BL_PDV", SqlDbType.Decimal, 18, oImput.PDV)
            AddParameter("@BL_AVANS", SqlDbType.Decimal, 18, oImput.AVANS)
            AddParameter("@BL_DATE_CREATED", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_CREATED))
            AddParameter("@BL_DATE_DOCUMENT", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_DOCUMENT))
            AddParameter("@BL_DATE_VALUTA", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_VALUTA))
            AddParameter("@BL_DATE_DELIVERED", SqlDbType.DateTime, 15, CheckDate(oImput.DATE_DELIVERED))
            AddParameter("@BL_PAY_ID", SqlDbType.Int, 35, CheckInteger(CheckInteger(oImput.PAYMENT_TYPE_ID)))
            AddParameter("@BL_BT_ID ", SqlDbType.Int, 35, CheckInteger(CheckInteger(oImput.BILL_TYPE_ID)))
            AddParameter("@BL_TAX_ID_AVANS", SqlDbType.Int, 35, CheckInteger(oImput.TAX_ID_AVANS))
            AddParameter("@BL_ID_STORNED", SqlDbType.Int, 35, CheckInteger(oImput.BILLL_ID_STORNED))
            AddParameter("@BL_SO_ID", SqlDbType.Int, 35, CheckInteger(oImput.SO_ID))
            AddParameter("@BL_OFF_ID", SqlDbType.Int, 35, CheckInteger(oImput.OFFER_ID))
            AddParameter("@BL_SN_ID", SqlDbType.Int, 35, CheckInteger(oImput.SERVICE_NALOG_ID))
            ' The fiscal values in this block are written only on insert; BILL_Update does not
            ' send them.
            AddParameter("@BL_FIS_OZN_POS_PROS_ID", SqlDbType.Int, 35, CheckInteger(oImput.Fisk_ozn_pos_pros_ID))
            AddParameter("@BL_FIS_OZN_NAP_UREDAJA_ID", SqlDbType.Int, 35, CheckInteger(oImput.Fisk_ozn_nap_uredaja_ID))
            AddParameter("@BL_FIS_UUID", SqlDbType.NVarChar, 50, CheckString(oImput.Fisk_uuid))

            AddParameter("@BL_FIS_TOTAL", SqlDbType.Decimal, 18, oImput.Fisk_total)
            AddParameter("@BL_FIS_VRIJEME_SLANJA", SqlDbType.DateTime, 15, CheckDate(oImput.Fisk_fis_vrijeme_slanja))
            AddParameter("@BL_FIS_VRIJEME_OBRADE", SqlDbType.DateTime, 15, CheckDate(oImput.Fisk_fis_vrijeme_obrade))
            AddParameter("@BL_FIS_ZASTITNI_KOD", SqlDbType.NVarChar, 40, CheckString(oImput.Fisk_zastitni_kod))
            AddParameter("@BL_FIS_JIR", SqlDbType.NVarChar, 50, CheckString(oImput.Fisk_fis_jir))
            AddParameter("@BL_FIS_PARAGON_BROJ", SqlDbType.NVarChar, 40, CheckString(oImput.Fisk_fis_paragon_broj))
            ' The value goes through CheckInteger but is sent as a Bit parameter.
            AddParameter("@BL_FIS_NAKNADNA_DOSTAVA", SqlDbType.Bit, 35, CheckInteger(oImput.Fisk_naknadna_dostava))
            AddParameter("@BL_FIS_NP", SqlDbType.NVarChar, 1, CheckString(oImput.PAYMENT_TYPE_FISKAL_SIGN))

            AddParameter("@BL_SKLADISTE_ID", SqlDbType.Int, 35, CheckInteger(oImput.SKLADISTE_ID))

            ' The automatic cash register setting comes from the global database settings, and the
            ' cash register ID comes from the local settings, not from the bill.
            AddParameter("@AUTO_BLAGAJNA", SqlDbType.Int, 35, G_Postavke_DB.FIN_AUTO_BLAGAJNA)
            AddParameter("@BLG_ID", SqlDbType.Int, 35, CheckInteger(G_Postavke_LOCAL.BLAGAJNA_ID))

            AddParameter("@BL_NP1_ID", SqlDbType.Int, 35, CheckInteger(oImput.BL_NP1_ID))
            AddParameter("@BL_TOTAL1", SqlDbType.Decimal, 18, oImput.BL_TOTAL1)
            AddParameter("@BL_NP2_ID", SqlDbType.Int, 35, CheckInteger(oImput.BL_NP2_ID))
            AddParameter("@BL_TOTAL2", SqlDbType.Decimal, 18, oImput.BL_TOTAL2)
            AddParameter("@BL_NP3_ID", SqlDbType.Int, 35, CheckInteger(oImput.BL_NP3_ID))
            AddParameter("@BL_TOTAL3", SqlDbType.Decimal, 18, oImput.BL_TOTAL3)

            AddParameter("@BL_MEM_ID", SqlDbType.Int, 35, CheckInteger(oImput.MEM_ID))

            AddParameter("@BL_PP_PERCENTAGE", SqlDbType.Decimal, 18, oImput.PP_PERCENTAGE)
            AddParameter("@BL_PP_OSNOVICA", SqlDbType.Decimal, 18, oImput.PP_OSNOVICA)
            AddParameter("@BL_PP_IZNOS", SqlDbType.Decimal, 18, oImput.PP_IZNOS)

            ' The reservation ID is sent only on insert.
            AddParameter("@BL_RR_ID", SqlDbType.Int, 18, CheckInteger(oImput.REZERVACIJA_ID))
            AddParameter("@BL_BS_ID", SqlDbType.Int, 35, CheckInteger(oImput.BS_ID))
            AddParameter("@BL_IS_PP_MARZA", SqlDbType.Bit, 35, oImput.BL_IS_PP_MARZA)

            AddParameter("@BL_PNP", SqlDbType.Decimal, 35, oImput.PNP)
            ' OTPREMNICA_ID is passed raw, with no CheckInteger, unlike the other IDs.
            AddParameter("@SDZ_ID", SqlDbType.Int, 35, oImput.OTPREMNICA_ID)
            AddParameter("@BL_PROFITNI_CENTAR_ID", SqlDbType.Int, 35, CheckInteger(oImput.PROFITNI_CENTAR_ID))

            AddParameter("@BL_FIS_LEVEL", SqlDbType.Int, 35, CheckInteger(oImput.BL_FIS_LEVEL))
            AddParameter("@BL_FIS_OIB_CUST", SqlDbType.VarChar, 11, CheckString(oImput.BL_FIS_CUST_OIB))
            AddParameter("@BL_PARTNER_NARUDZBA_BR", SqlDbType.NVarChar, 70, CheckString(oImput.BL_PARTNER_NARUDZBA_BR))
            AddParameter("@BL_FISK2_PROCES", SqlDbType.VarChar, 3, CheckString(oImput.BL_FISK2_PROCES))
            AddParameter("@BL_GLN", SqlDbType.VarChar, 13, CheckString(oImput.BL_GLN))
            AddParameter("@BL_UGOVOR", SqlDbType.NVarChar, 25, CheckString(oImput.BL_UGOVOR))
            AddParameter("@BL_PROJEKT", SqlDbType.NVarChar, 25, CheckString(oImput.BL_PROJEKT))
            AddParameter("@BL_OTPREMNICA", SqlDbType.NVarChar, 25, CheckString(oImput.BL_OTPREMNICA))

            ' The scalar returned by the procedure becomes the new bill ID.
            Dim intID As Integer = ExecuteScalar()
            ' The ID is written back to the bill object before the items are built. This lets each
            ' item pick it up as its parent, and lets the caller see the new ID.
            oImput.ID = intID



            If oImput.dtImput IsNot Nothing Then
                ' A single Try wraps the whole item loop. The first failing item shows a message,
                ' the items after it are skipped and the error is passed on to the caller.
                Try


                    For intOrder As Integer = 0 To oImput.dtImput.Rows.Count - 1
                        ' Items are sorted with the same rules as in BILL_Update. After an insert,
                        ' rows normally have no ID yet, so most of them go down the Insert branch.
                        Dim oArtItem As New FIN_BillArticalItem(oImput.dtImput.Rows(intOrder), oImput.ID)

                        If oArtItem.ID > 0 Then
                            If oArtItem.DELETED = True Then
                                oArtItem.Delete()
                            Else
                                oArtItem.Update()
                            End If


                        Else
                            If oArtItem.DELETED = False And oArtItem.ArticleID > 0 Then
                                oArtItem.Insert()
                            End If
                        End If

                    Next
                Catch ex As Exception
                    ' The message is shown here, and after the rethrow the outer Catch wraps the
                    ' error again. By then the header row has already been written, and this
                    ' method does not remove it.
                    Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    Throw
                End Try

            End If

            ' Each advance row has its own Try; a failing row shows a message and is passed on. Rows
            ' with an AVANS of exactly zero are not inserted; negative amounts are.
            If oImput.dtAVANSI IsNot Nothing Then
                For intOrder As Integer = 0 To oImput.dtAVANSI.Rows.Count - 1
                    Try
                        ' Advance rows are tied to the new bill through intID, which holds the
                        ' same value as oImput.ID.
                        Dim oArtItem As New FIN_BillAvansItem(oImput.dtAVANSI.Rows(intOrder), intID)
                        If oArtItem.AVANS <> 0 Then
                            oArtItem.Insert()
                        End If
                    Catch ex As Exception
                        Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                        Throw
                    End Try
                Next
            End If

            ' The caller gets the new bill ID, which is the same value now stored in oImput.ID.
            Return intID
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Stores an external ID and date on an existing bill. It returns whatever the procedure's
    ''' scalar result is, converted to Integer.
    ''' </summary>
    Public Function BILL_Update_Fiskal_F2(ByVal Bill_id As Integer, ByVal External_id As String, ByVal External_date As Date) As Integer
        Try

            SQL = "FIN_BILLS_Update_FISKAL2"
            Command = Nothing
            InitializeCommand()
            AddParameter("@BL_ID", SqlDbType.Int, 150, Bill_id)
            ' The external ID goes through CheckString, and the date goes through CheckDate,
            ' before they are sent.
            AddParameter("@BL_FISK2_ID", SqlDbType.NVarChar, 50, CheckString(External_id))
            AddParameter("@BL_FISK2_DATE", SqlDbType.DateTime, 35, CheckDate(External_date))

            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Stores one more external ID for an existing bill, found by Bill_id. It returns the
    ''' procedure's scalar result, converted to Integer.
    ''' </summary>
    Public Function BILL_Update_Fiskal_F2_EVID_DOC(ByVal Bill_id As Integer, ByVal Porezna_id As String) As Integer
        Try

            SQL = "FIN_BILLS_Update_FISKAL2_EVID_DOC"
            Command = Nothing
            InitializeCommand()
            AddParameter("@BL_ID", SqlDbType.Int, 150, Bill_id)
            AddParameter("@BL_FISK2_ID_POREZNA_EVID_DOC", SqlDbType.NVarChar, 50, CheckString(Porezna_id))

            Return ExecuteScalar()
        Catch ex As Exception
            ' Failures are wrapped the same way as in the other methods: the original message and
            ' the original's InnerException go into a new Exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
