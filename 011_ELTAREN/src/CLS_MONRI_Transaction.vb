' Holds one card-payment transaction record and moves it between three forms: a pipe-delimited
' terminal reply string, a database row, and a printed slip. A record is built in one of three
' ways: by parsing the reply (the sData constructor), by loading a DataRow, or by ID, which reads
' the row through DAL_DB_MONRI. Insert stores the fields and writes the new database key back into
' TM_ID, after which Refresh can reload the row by that key. Is_INSERTED_ID_DB looks rows up by
' invoice number instead. Each database method opens a new DAL_DB_MONRI on G_ConString and keeps
' it in m_oDB.
Imports DRATATO

Public Class cls_MONRI_Transaction

    ''' <summary>
    ''' Data-access object of the latest call; Refresh, Insert and Is_INSERTED_ID_DB each replace it
    ''' with a new one on G_ConString before use rather than reusing an earlier one.
    ''' </summary>
    Dim m_oDB As DAL_DB_MONRI

    ''' <summary>
    ''' Database key; stays 0 after parsing a terminal reply until Insert assigns it, and Refresh
    ''' looks the row up by it.
    ''' </summary>
    Public TM_ID As Integer
    ''' <summary>
    ''' Whole raw reply text when built by parsing, kept alongside the fields split out of it.
    ''' </summary>
    Public TM_MESSAGE As String
    Public TM_TERMINAL_ID As String
    ''' <summary>
    ''' Amount and the other string fields hold the reply text as received, with no numeric or date
    ''' conversion, so TM_TRANSACTION_DATE and TM_TRANSACTION_TIME are plain text too.
    ''' </summary>
    Public TM_AMOUNT As String
    Public TM_ACCOUNT_NUM As String
    Public TM_INV_NUMBER As String
    Public TM_APPROVAL_CODE As String
    Public TM_AUTORIZATION_CODE As String
    Public TM_AUTORIZATION_MESSAGE As String
    Public TM_TRANSACTION_STATUS As String
    Public TM_TRANSACTION_TYPE As String
    Public TM_TRANSACTION_DATE As String
    Public TM_TRANSACTION_TIME As String
    Public TM_CARD_NAME As String
    Public TM_TID As String
    Public TM_BATCH_NUMBER As String
    Public TM_AUTORIZATION_SEQ As String
    Public TM_M_ID As String
    Public TM_M_ADDRESS As String
    Public TM_M_NAME As String
    Public TM_IS_EMV_TRANSACTION As String
    Public TM_AID_EMV_APLICATION_ID As String
    Public TM_VERIFICATION_METHOD As String
    Public TM_EMV_CRIPTO_DATA As String
    Public TM_EMV_APLICATION_DATA As String
    Public TM_EMV_APPLICATION_NAME As String
    Public TM_IS_CONTACTLES As String
    Public TM_M_TITLE As String
    Public TM_M_ADDRESS_2 As String
    Public TM_M_CITY As String
    Public TM_M_ZIP As String
    Public TM_M_COUNTRY As String
    Public TM_M_PHONE As String
    Public TM_CARD_ISSUER_MERCHAT_ID As String
    Public TM_PRINT_AUTH_RESULT As String
    Public TM_PRINT_AUTH_RESULT_CODE As String
    Public TM_PRINT_AUTH_RESULT_STRING As String
    Public TM_NUMBER_OF_INSTALMENTS As String
    Public TM_IS_DCC As String
    Public TM_DCC_AMOUNT As String
    Public TM_DCC_CURRENCY_CODE As String
    Public TM_DCC_CURRENCY_LABEL As String
    Public TM_DCC_EXCHANGE_RATE As String
    Public TM_DCC_EXCHANGE_MARGIN As String
    Public TM_DCC_TRANSACTION_REFERENCE_NUMBER As String
    ''' <summary>
    ''' User, creation time, bill link and approval flag are not in the terminal reply; the parsing
    ''' constructor sets them to 0, Now, the passed bill Guid and False.
    ''' </summary>
    Public TM_USER_ID As Integer
    Public TM_DATE_CREATED As Date
    Public TM_BILL_UUID As System.Guid
    Public TM_APPROVED As Boolean


    Sub Refresh()
        m_oDB = New DAL_DB_MONRI(G_ConString)
        Try
            Dim ldt As DataTable
            ' Reads by the current TM_ID, so the key must be set first, as the Integer constructor
            ' does.
            ldt = m_oDB.FIN_TRANSACTIONS_MONRI_GetByID(Me.TM_ID)
            ' Only the first row is used; with no row every field keeps its current value and no
            ' error is raised.
            If ldt.Rows.Count > 0 Then
                LoadRowData(ldt.Rows(0))
            Else

            End If
        Catch ex As Exception
            ' Errors reach the caller as a plain Exception with the same message; the inner
            ' exception passed on is the original's own inner exception, not the original.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Maps a gateway response code to a fixed message text by exact string comparison; e.g.
    ''' "gatecon_1154" returns its text from the branch below, while "gatecon_9999", an empty string
    ''' or Nothing falls through to "".
    ''' </summary>
    Function GetMomriAutorizationMessage(ByVal sMonri_code As String) As String
        GetMomriAutorizationMessage = ""
        Try
            If sMonri_code = "gatecon_1105" Then
                GetMomriAutorizationMessage = "Odbio izdavatelj kartice"
            ElseIf sMonri_code = "gatecon_1050" Then
                GetMomriAutorizationMessage = "Odbijena transakcija"
            ElseIf sMonri_code = "gatecon_1151" Then
                GetMomriAutorizationMessage = "Nedovoljno sredstava"
            ElseIf sMonri_code = "gatecon_1154" Then
                GetMomriAutorizationMessage = "Istekla kartica"
            ElseIf sMonri_code = "gatecon_1161" Then
                GetMomriAutorizationMessage = "Prekoračen limit"
            ElseIf sMonri_code = "gatecon_1155" Then
                GetMomriAutorizationMessage = "Neispravan PIN"
            Else
                GetMomriAutorizationMessage = ""
            End If
        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' Copies each stored column into the matching field by column name; TM_ID, TM_MESSAGE,
    ''' TM_USER_ID, TM_DATE_CREATED, TM_BILL_UUID and TM_APPROVED go through GetValue, the rest
    ''' through GetStringValue. Any exception ends loading silently: fields read before it hold the
    ''' row's values, the rest keep what they had, and the final Trim is skipped.
    ''' </summary>
    Sub LoadRowData(ByVal oRow As DataRow)
        Try
            TM_ID = GetValue(oRow, "TM_ID")
            TM_MESSAGE = GetValue(oRow, "TM_MESSAGE")
            TM_TERMINAL_ID = GetStringValue(oRow, "TM_TERMINAL_ID")
            TM_AMOUNT = GetStringValue(oRow, "TM_AMOUNT")
            TM_ACCOUNT_NUM = GetStringValue(oRow, "TM_ACCOUNT_NUM")
            TM_INV_NUMBER = GetStringValue(oRow, "TM_INV_NUMBER")
            TM_APPROVAL_CODE = GetStringValue(oRow, "TM_APPROVAL_CODE")
            TM_AUTORIZATION_CODE = GetStringValue(oRow, "TM_AUTORIZATION_CODE")
            TM_AUTORIZATION_MESSAGE = GetStringValue(oRow, "TM_AUTORIZATION_MESSAGE")
            TM_TRANSACTION_STATUS = GetStringValue(oRow, "TM_TRANSACTION_STATUS")
            TM_TRANSACTION_TYPE = GetStringValue(oRow, "TM_TRANSACTION_TYPE")
            TM_TRANSACTION_DATE = GetStringValue(oRow, "TM_TRANSACTION_DATE")
            TM_TRANSACTION_TIME = GetStringValue(oRow, "TM_TRANSACTION_TIME")
            TM_CARD_NAME = GetStringValue(oRow, "TM_CARD_NAME")
            TM_TID = GetStringValue(oRow, "TM_TID")
            TM_BATCH_NUMBER = GetStringValue(oRow, "TM_BATCH_NUMBER")
            TM_AUTORIZATION_SEQ = GetStringValue(oRow, "TM_AUTORIZATION_SEQ")
            TM_M_ID = GetStringValue(oRow, "TM_M_ID")
            TM_M_ADDRESS = GetStringValue(oRow, "TM_M_ADDRESS")
            TM_IS_EMV_TRANSACTION = GetStringValue(oRow, "TM_IS_EMV_TRANSACTION")
            TM_AID_EMV_APLICATION_ID = GetStringValue(oRow, "TM_AID_EMV_APLICATION_ID")
            TM_VERIFICATION_METHOD = GetStringValue(oRow, "TM_VERIFICATION_METHOD")
            TM_EMV_CRIPTO_DATA = GetStringValue(oRow, "TM_EMV_CRIPTO_DATA")
            TM_EMV_APLICATION_DATA = GetStringValue(oRow, "TM_EMV_APLICATION_DATA")
            TM_EMV_APPLICATION_NAME = GetStringValue(oRow, "TM_EMV_APPLICATION_NAME")
            TM_IS_CONTACTLES = GetStringValue(oRow, "TM_IS_CONTACTLES")
            TM_M_TITLE = GetStringValue(oRow, "TM_M_TITLE")
            TM_M_ADDRESS_2 = GetStringValue(oRow, "TM_M_ADDRESS_2")
            TM_M_CITY = GetStringValue(oRow, "TM_M_CITY")
            TM_M_ZIP = GetStringValue(oRow, "TM_M_ZIP")
            TM_M_COUNTRY = GetStringValue(oRow, "TM_M_COUNTRY")
            TM_M_PHONE = GetStringValue(oRow, "TM_M_PHONE")
            TM_USER_ID = GetValue(oRow, "TM_USER_ID")
            TM_DATE_CREATED = GetValue(oRow, "TM_DATE_CREATED")
            TM_BILL_UUID = GetValue(oRow, "TM_BILL_UUID")
            TM_APPROVED = GetValue(oRow, "TM_APPROVED")
            TM_CARD_ISSUER_MERCHAT_ID = GetStringValue(oRow, "TM_CARD_ISSUER_MERCHAT_ID")
            TM_PRINT_AUTH_RESULT = GetStringValue(oRow, "TM_PRINT_AUTH_RESULT")
            TM_PRINT_AUTH_RESULT_CODE = GetStringValue(oRow, "TM_PRINT_AUTH_RESULT_CODE")
            TM_PRINT_AUTH_RESULT_STRING = GetStringValue(oRow, "TM_PRINT_AUTH_RESULT_STRING")
                TM_NUMBER_OF_INSTALMENTS = GetStringValue(oRow, "TM_NUMBER_OF_INSTALMENTS")
                TM_IS_DCC = GetStringValue(oRow, "TM_IS_DCC")
                TM_DCC_AMOUNT = GetStringValue(oRow, "TM_DCC_AMOUNT")
                TM_DCC_CURRENCY_CODE = GetStringValue(oRow, "TM_DCC_CURRENCY_CODE")
                TM_DCC_CURRENCY_LABEL = GetStringValue(oRow, "TM_DCC_CURRENCY_LABEL")
                TM_DCC_EXCHANGE_RATE = GetStringValue(oRow, "TM_DCC_EXCHANGE_RATE")
                TM_DCC_EXCHANGE_MARGIN = GetStringValue(oRow, "TM_DCC_EXCHANGE_MARGIN")
                TM_DCC_TRANSACTION_REFERENCE_NUMBER = GetStringValue(oRow, "TM_DCC_TRANSACTION_REFERENCE_NUMBER")

            ' Runs last so it only applies once every column has been read; removes surrounding
            ' blanks from the stored status text.
            TM_TRANSACTION_STATUS = TM_TRANSACTION_STATUS.Trim
        Catch ex As Exception
            'DÓDati su ostali default 
        End Try
    End Sub

    ''' <summary>
    ''' TM_ID is set before Refresh because Refresh selects the row by it; an ID with no row leaves
    ''' all other fields at their defaults.
    ''' </summary>
    Sub New(ByVal iID As Integer)
        Me.TM_ID = iID
        Refresh()
    End Sub
    ''' <summary>
    ''' Builds from a row the caller already fetched, without creating a data-access object.
    ''' </summary>
    Sub New(ByVal oRow As DataRow)
        LoadRowData(oRow)
    End Sub

    ''' <summary>
    ''' Parses a pipe-delimited terminal reply by fixed field positions and links it to the given
    ''' bill; TM_ID stays 0 until Insert.
    ''' </summary>
    Sub New(ByVal sData As String, ByVal gBill_uid As System.Guid)
        Try
            ' The separator is the pipe character; fields are addressed by zero-based position.
            Dim sReply_code As String = "|"
            Dim ar = sData.Split(sReply_code)
            ' At least 53 fields are needed because positions up to 52 are read directly; with
            ' fewer, nothing is assigned, not even TM_MESSAGE or TM_BILL_UUID, and an exception
            ' during parsing is swallowed, leaving whatever was assigned so far.
            If ar.Count > 52 Then
                TM_MESSAGE = sData
                ' Positions 0, 3 to 5, 8, 14, 17, 20, 21, 23, 28, 30, 32 to 34, 38 to 40 and 42 to
                ' 44 are not read.
                TM_TERMINAL_ID = ar(1)
                TM_AMOUNT = ar(2)
                TM_ACCOUNT_NUM = ar(6)
                TM_INV_NUMBER = ar(7)
                TM_APPROVAL_CODE = ar(9)
                TM_AUTORIZATION_CODE = ar(10)
                TM_AUTORIZATION_MESSAGE = ar(11)
                TM_TRANSACTION_STATUS = ar(12)
                TM_TRANSACTION_TYPE = ar(13)
                TM_TRANSACTION_DATE = ar(15)
                TM_TRANSACTION_TIME = ar(16)
                TM_CARD_NAME = ar(18)
                TM_TID = ar(19)
                TM_BATCH_NUMBER = ar(22)
                TM_AUTORIZATION_SEQ = ar(24)
                TM_M_ID = ar(25)
                TM_M_NAME = ar(26)
                TM_M_ADDRESS = ar(27)
                TM_IS_EMV_TRANSACTION = ar(29)
                TM_AID_EMV_APLICATION_ID = ar(31)
                TM_VERIFICATION_METHOD = ar(35)
                TM_EMV_CRIPTO_DATA = ar(36)
                TM_EMV_APLICATION_DATA = ar(37)
                TM_EMV_APPLICATION_NAME = ar(41)
                TM_IS_CONTACTLES = ar(45)
                TM_M_TITLE = ar(46)
                TM_M_ADDRESS_2 = ar(47)
                TM_M_CITY = ar(48)
                TM_M_ZIP = ar(49)
                TM_M_COUNTRY = ar(50)
                TM_M_PHONE = ar(51)
                TM_CARD_ISSUER_MERCHAT_ID = ar(52)
                ' Positions 53 to 63 are optional; FieldAt gives Nothing for any past the end, so
                ' e.g. a 56-field reply (positions 0 to 55) fills the three print-result fields
                ' and leaves TM_NUMBER_OF_INSTALMENTS and all DCC fields Nothing.
                TM_PRINT_AUTH_RESULT = FieldAt(ar, 53)
                TM_PRINT_AUTH_RESULT_CODE = FieldAt(ar, 54)
                TM_PRINT_AUTH_RESULT_STRING = FieldAt(ar, 55)
                TM_NUMBER_OF_INSTALMENTS = FieldAt(ar, 56)
                TM_IS_DCC = FieldAt(ar, 57)
                TM_DCC_AMOUNT = FieldAt(ar, 58)
                TM_DCC_CURRENCY_CODE = FieldAt(ar, 59)
                TM_DCC_CURRENCY_LABEL = FieldAt(ar, 60)
                TM_DCC_EXCHANGE_RATE = FieldAt(ar, 61)
                TM_DCC_EXCHANGE_MARGIN = FieldAt(ar, 62)
                TM_DCC_TRANSACTION_REFERENCE_NUMBER = FieldAt(ar, 63)

                TM_USER_ID = 0
                ' Creation time is the local clock at parse time, separate from the terminal's own
                ' TM_TRANSACTION_DATE and TM_TRANSACTION_TIME.
                TM_DATE_CREATED = Now
                TM_BILL_UUID = gBill_uid
                TM_APPROVED = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Bounds-checked read: returns the element when i is below the array length, else Nothing;
    ''' e.g. an array of length 60 with i 61 gives Nothing.
    ''' </summary>
    Private Shared Function FieldAt(ByVal ar As String(), ByVal i As Integer) As String
        If i < ar.Length Then Return ar(i)
        Return Nothing
    End Function

    ''' <summary>
    ''' Passes the whole object to the data layer and stores the returned value as TM_ID, so after
    ''' success Refresh can reload it; on failure TM_ID is unchanged and the error is rethrown as in
    ''' Refresh.
    ''' </summary>
    Sub Insert()
        m_oDB = New DAL_DB_MONRI(G_ConString)
        Try
            TM_ID = m_oDB.FIN_TRANSACTIONS_MONRI_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' True when at least one stored row has this TM_INV_NUMBER, whatever its TM_ID; lookup
    ''' failures are rethrown as in Refresh, not reported as False.
    ''' </summary>
    Function Is_INSERTED_ID_DB() As Boolean
        Is_INSERTED_ID_DB = False

        m_oDB = New DAL_DB_MONRI(G_ConString)
        Try

            Dim dt As DataTable
            dt = m_oDB.FIN_TRANSACTIONS_MONRI_Get_By_InvoiceNumber(TM_INV_NUMBER)
            If dt.Rows.Count > 0 Then
                Is_INSERTED_ID_DB = True
            Else
                Is_INSERTED_ID_DB = False
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Opens one modal print form per copy, passing this transaction with option 15, and disposes
    ''' each form after it closes; a NumPrint of 0 or less prints nothing. An exception shows an
    ''' error message box and ends the loop, so later copies are skipped.
    ''' </summary>
    Sub PrintTransactionSlip(Optional ByVal NumPrint As Integer = 1)
        Try
            Dim sPrintHeadrer As String = "ISPIS SLIPA"

            For i = 1 To NumPrint
                Dim frm As New frm_PUBLIC_print_POS(sPrintHeadrer, -1)
                frm.SetPrintOptions(15, Me)
                frm.ShowDialog()
                frm.Dispose()
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub



End Class
