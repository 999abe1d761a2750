''' <summary>
''' Reads and writes transaction records and payment records through methods built on DAL_Common.
''' Every method sets Command to Nothing and sets SQL to a procedure name before it calls
''' InitializeCommand, and most then bind parameters. The readers then fill a new DataTable with
''' FillDataTable. The writers return ExecuteScalar's result as an Integer. Most values pass through
''' the mod_Global Check helpers before binding, and UpdateBill_uuid also records the ID of
''' G_Korisnik_Logged, so that user must already be set. FIN_TRANSACTIONS_MONRI_Get_By_InvoiceNumber
''' runs the same procedure as Get_By_Filter but binds only the invoice number. Any failure is
''' rethrown as a plain Exception with the original message and the original's inner exception.
''' </summary>
Public Class DAL_DB_MONRI
    Inherits DRATATO.DAL_Common

#Region "Constructor"

    Public Sub New(ByVal ConString As String)
        MyBase.New(ConString)
    End Sub

    Public Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub

#End Region

#Region "FIN_TRANSACTIONS_MONRI"
    ''' <summary>
    ''' returns a filled datatable of FIN_TRANSACTIONS_MONRI for a given TransactionID
    ''' </summary>
    Public Function FIN_TRANSACTIONS_MONRI_GetByID(iID As Integer) As DataTable
        Dim tblData As DataTable

        Try
            Command = Nothing
            tblData = New DataTable

            SQL = "FIN_TRANSACTIONS_MONRI_GetByID"

            InitializeCommand()
            AddParameter("@TM_ID", SqlDbType.Int, 15, iID)

            FillDataTable(tblData)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return tblData

    End Function
    Public Function FIN_TRANSACTIONS_MONRI_Get_By_InvoiceNumber(TM_INV_NUMBER As String) As DataTable
        Dim tblData As DataTable

        Try
            Command = Nothing

            tblData = New DataTable

            SQL = "FIN_TRANSACTIONS_MONRI_Get_By_Filter"

            InitializeCommand()
            AddParameter("TM_INV_NUMBER", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(TM_INV_NUMBER))

            FillDataTable(tblData)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return tblData
    End Function
    Public Function FIN_TRANSACTIONS_MONRI_UpdateBill_uuid(iTM_ID As Integer, gBILL_UUID As Guid) As Integer

        Try
            Command = Nothing
            SQL = "FIN_TRANSACTIONS_MONRI_UpdateBill_uuid"
            InitializeCommand()
            AddParameter("@TM_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(iTM_ID))
            AddParameter("@TM_BILL_UUID", SqlDbType.UniqueIdentifier, 50, DRATATO.mod_Global.CheckGUID(gBILL_UUID))
            AddParameter("@USER_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(DRATATO.mod_Global.G_Korisnik_Logged.ID))

            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function FIN_TRANSACTIONS_MONRI_Insert(oImput As cls_MONRI_Transaction) As Integer

        Try
            SQL = "FIN_TRANSACTIONS_MONRI_Insert"
            Command = Nothing
            InitializeCommand()
            AddParameter("TM_MESSAGE", SqlDbType.NVarChar, 1000, DRATATO.mod_Global.CheckString(oImput.TM_MESSAGE))
            AddParameter("TM_TERMINAL_ID", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_TERMINAL_ID))
            AddParameter("TM_AMOUNT", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_AMOUNT))
            AddParameter("TM_ACCOUNT_NUM", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_ACCOUNT_NUM))
            AddParameter("TM_INV_NUMBER", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_INV_NUMBER))
            AddParameter("TM_APPROVAL_CODE", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_APPROVAL_CODE))
            AddParameter("TM_AUTORIZATION_CODE", SqlDbType.NVarChar, 10, DRATATO.mod_Global.CheckString(oImput.TM_AUTORIZATION_CODE))
            AddParameter("TM_AUTORIZATION_MESSAGE", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_AUTORIZATION_MESSAGE))
            AddParameter("TM_TRANSACTION_STATUS", SqlDbType.NVarChar, 10, DRATATO.mod_Global.CheckString(oImput.TM_TRANSACTION_STATUS))
            AddParameter("TM_TRANSACTION_TYPE", SqlDbType.NVarChar, 10, DRATATO.mod_Global.CheckString(oImput.TM_TRANSACTION_TYPE))
            AddParameter("TM_TRANSACTION_DATE", SqlDbType.NVarChar, 10, DRATATO.mod_Global.CheckString(oImput.TM_TRANSACTION_DATE))
            AddParameter("TM_TRANSACTION_TIME", SqlDbType.NVarChar, 10, DRATATO.mod_Global.CheckString(oImput.TM_TRANSACTION_TIME))
            AddParameter("TM_CARD_NAME", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_CARD_NAME))
            AddParameter("TM_TID", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_TID))
            AddParameter("TM_BATCH_NUMBER", SqlDbType.NVarChar, 10, DRATATO.mod_Global.CheckString(oImput.TM_BATCH_NUMBER))
            AddParameter("TM_AUTORIZATION_SEQ", SqlDbType.NVarChar, 10, DRATATO.mod_Global.CheckString(oImput.TM_AUTORIZATION_SEQ))
            AddParameter("TM_M_ID", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_M_ID))
            AddParameter("TM_M_NAME", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_M_NAME))
            AddParameter("TM_M_ADDRESS", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_M_ADDRESS))
            AddParameter("TM_IS_EMV_TRANSACTION", SqlDbType.NVarChar, 10, DRATATO.mod_Global.CheckString(oImput.TM_IS_EMV_TRANSACTION))
            AddParameter("TM_AID_EMV_APLICATION_ID", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_AID_EMV_APLICATION_ID))
            AddParameter("TM_VERIFICATION_METHOD", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_VERIFICATION_METHOD))
            AddParameter("TM_EMV_CRIPTO_DATA", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_EMV_CRIPTO_DATA))
            AddParameter("TM_EMV_APLICATION_DATA", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_EMV_APLICATION_DATA))
            AddParameter("TM_EMV_APPLICATION_NAME", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_EMV_APPLICATION_NAME))
            AddParameter("TM_IS_CONTACTLES", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_IS_CONTACTLES))
            AddParameter("TM_M_TITLE", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_M_TITLE))
            AddParameter("TM_M_ADDRESS_2", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_M_ADDRESS_2))
            AddParameter("TM_M_CITY", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_M_CITY))
            AddParameter("TM_M_ZIP", SqlDbType.NVarChar, 10, DRATATO.mod_Global.CheckString(oImput.TM_M_ZIP))
            AddParameter("TM_M_COUNTRY", SqlDbType.NVarChar, 20, DRATATO.mod_Global.CheckString(oImput.TM_M_COUNTRY))
            AddParameter("TM_M_PHONE", SqlDbType.NVarChar, 20, DRATATO.mod_Global.CheckString(oImput.TM_M_PHONE))
            AddParameter("TM_USER_ID", SqlDbType.Int, 20, DRATATO.mod_Global.CheckInteger(oImput.TM_USER_ID))
            AddParameter("TM_DATE_CREATED", SqlDbType.DateTime, 20, DRATATO.mod_Global.CheckDate(oImput.TM_DATE_CREATED))
            AddParameter("TM_BILL_UUID", SqlDbType.UniqueIdentifier, 20, DRATATO.mod_Global.CheckGUID(oImput.TM_BILL_UUID))
            AddParameter("TM_APPROVED", SqlDbType.Bit, 20, DRATATO.mod_Global.CheckInteger(CInt(oImput.TM_APPROVED)))
            AddParameter("TM_CARD_ISSUER_MERCHAT_ID", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_CARD_ISSUER_MERCHAT_ID))
            AddParameter("TM_PRINT_AUTH_RESULT", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_PRINT_AUTH_RESULT))
            AddParameter("TM_PRINT_AUTH_RESULT_CODE", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_PRINT_AUTH_RESULT_CODE))
            AddParameter("TM_PRINT_AUTH_RESULT_STRING", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_PRINT_AUTH_RESULT_STRING))
            AddParameter("TM_NUMBER_OF_INSTALMENTS", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_NUMBER_OF_INSTALMENTS))
            AddParameter("TM_IS_DCC", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_IS_DCC))
            AddParameter("TM_DCC_AMOUNT", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_DCC_AMOUNT))
            AddParameter("TM_DCC_CURRENCY_CODE", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_DCC_CURRENCY_CODE))
            AddParameter("TM_DCC_CURRENCY_LABEL", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_DCC_CURRENCY_LABEL))
            AddParameter("TM_DCC_EXCHANGE_RATE", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_DCC_EXCHANGE_RATE))
            AddParameter("TM_DCC_EXCHANGE_MARGIN", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_DCC_EXCHANGE_MARGIN))
            AddParameter("TM_DCC_TRANSACTION_REFERENCE_NUMBER", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.TM_DCC_TRANSACTION_REFERENCE_NUMBER))

            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function FIN_TRANSACTIONS_MONRI_Get_By_Filter(oFilter As DRATATO.BASE_FILTER) As DataTable
        Dim tblData As DataTable

        Try
            Command = Nothing
            tblData = New DataTable

            SQL = "FIN_TRANSACTIONS_MONRI_Get_By_Filter"

            InitializeCommand()
            AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            AddParameter("@USR_ID", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.USER_ASSIGNED_ID))

            FillDataTable(tblData)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return tblData
    End Function
#End Region

#Region "PAYMENT MONRI"
    Public Function FIN_PAYMENT_MONRI_GetAll(iID As Integer) As DataTable
        Dim tblData As DataTable

        Try
            Command = Nothing
            tblData = New DataTable

            SQL = "FIN_PAYMENT_MONRI_GetAll"
            InitializeCommand()
            FillDataTable(tblData)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return tblData
    End Function
    Public Function FIN_PAYMENT_MONRI_UPDATE_PAY_ID(monry_payment_id As Integer, payment_id As Integer) As Integer
        Try
            SQL = "FIN_PAYMENT_MONRI_UPDATE_PAY_ID"
            Command = Nothing
            InitializeCommand()
            AddParameter("PM_ID", SqlDbType.Int, 1000, DRATATO.mod_Global.CheckInteger(monry_payment_id))
            AddParameter("PM_PAY_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(payment_id))

            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

End Class
