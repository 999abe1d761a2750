' Represents one finance transaction row and moves it between the database and the UI. Refresh
' loads it by ID through DAL_DB_FINANCE.TRANSACTIONS_GetByID, copies the columns into properties
' and works out the edit flags. A second constructor builds an unsaved instance from a DataRow
' that uses different column names. Insert and Update first check the relevant date's year against
' the configured base currency, call the data layer, then call Refresh so the object matches what
' was stored. ID must be set before Refresh or Delete are called, and Insert sets it from the data
' layer's return value.
Imports DRATATO

Public Class FIN_Transaction
    ''' <summary>
    ''' Key used by Refresh and Delete; stays 0 on a new instance until Insert assigns the ID
    ''' returned by the data layer.
    ''' </summary>
    Private m_ID As Integer
    Private m_IZVOD_RACUN As String
    Private m_IZVOD_VLASNIK As String
    Private m_IZVOD_BROJ As String
    Private m_IZVOD_DATUM As Date
    Private m_IS_UPLATA As Boolean
    Private m_RACUN_DUZ_VJER As String
    Private m_NAZIV_DUZ_VJER As String
    Private m_IZNOS As Double

    Private m_MODEL_ZADUZENJA As String
    Private m_MODEL_ODOBRENJA As String

    Private m_OPIS_TRANSAKCIJE As String
    Private m_DATE_VALUTA As Date
    Private m_COMPANY_ID As Integer
    Private m_COMPANY_NAME As String
    Private m_PAYMENT_TYPE_ID As Integer
    Private m_PAYMENT_TYPE As String

    Private m_BILL_ID As Integer
    Private m_BILL_BROJ As String
    Private m_USER_ID As Integer
    Private m_USER_NAZIV As String

    Private m_CONTACT_ID As Guid
    Private m_CONTACT_NAME As String
    Private m_TIP_ID As Integer
    Private m_REKLAMACIJA As String
    ''' <summary>
    ''' Both edit flags are set only by Refresh, so instances from the parameterless or DataRow
    ''' constructors keep the Boolean default False.
    ''' </summary>
    Private m_CAN_EDIT As Boolean
    Private m_CAN_EDIT_PARTIAL As Boolean
    Private m_OTVORENO As Double

    'Dodatno za ZALROVIO uplate isplate
    Public BLAGAJNA_ID As Integer
    ''' <summary>
    ''' Cash-desk fields are filled only by Refresh; neither the DataRow constructor nor this
    ''' class's other code sets them.
    ''' </summary>
    Public BLAGAJNA As String
    Public BLABAJNA_BROJ_UPLATE_ISPLATE As String
    Public DATE_CREATED As Date
    Public TR_LABEL As String


    ''' <summary>
    ''' Reloads every loaded property from the first row of the first table returned for Me.ID. If
    ''' no row comes back, nothing is changed, so the object keeps whatever values it already had.
    ''' </summary>
    Public Sub Refresh()
        Dim dbFinance As New DAL_DB_FINANCE(G_ConString)
        Try
            Dim ds As DataSet = dbFinance.TRANSACTIONS_GetByID(Me.ID)
            If ds.Tables(0).Rows.Count > 0 Then
                ' ID is overwritten from TR_ID, so after a successful load it always matches the
                ' stored key.
                Me.ID = GetValue(ds.Tables(0).Rows(0), "TR_ID")
                Me.IZVOD_RACUN = GetValue(ds.Tables(0).Rows(0), "TR_IZVOD_RACUN")
                Me.TIP_ID = GetValue(ds.Tables(0).Rows(0), "TR_TIP_ID")
                Me.IZVOD_VLASNIK = GetValue(ds.Tables(0).Rows(0), "TR_NAZIV")
                Me.IZVOD_DATUM = GetValue(ds.Tables(0).Rows(0), "TR_DATUM")
                Me.IZVOD_BROJ = GetValue(ds.Tables(0).Rows(0), "TR_BROJ")
                Me.IS_UPLATA = GetValue(ds.Tables(0).Rows(0), "TR_IS_UPLATA")
                Me.RACUN_DUZ_VJER = GetValue(ds.Tables(0).Rows(0), "TR_RACUN_DUZ_VJER")
                Me.NAZIV_DUZ_VJER = GetValue(ds.Tables(0).Rows(0), "TR_NAZIV_DUZ_VJER")
                Me.IZVOD_RACUN = GetValue(ds.Tables(0).Rows(0), "TR_IZVOD_RACUN")
                Me.IZNOS = GetValue(ds.Tables(0).Rows(0), "TR_IZNOS")
                Me.DATE_VALUTA = GetValue(ds.Tables(0).Rows(0), "TR_DATUM_VALUTE")
                Me.MODEL_ZADUZENJA = GetValue(ds.Tables(0).Rows(0), "TR_MODEL_ZADUZENJA")
                Me.MODEL_ODOBRENJA = GetValue(ds.Tables(0).Rows(0), "TR_MODEL_ODOBRENJA")
                Me.OPIS_TRANSAKCIJE = GetValue(ds.Tables(0).Rows(0), "TR_OPIS_TRANSAKCIJE")
                Me.COMPANY_ID = GetValue(ds.Tables(0).Rows(0), "TR_COMPANY_ID")
                Me.CONTACT_ID = GetValue(ds.Tables(0).Rows(0), "TR_CONTACT_ID")
                Me.COMPANY_NAME = GetValue(ds.Tables(0).Rows(0), "CompanyName")
                Me.CONTACT_NAME = GetValue(ds.Tables(0).Rows(0), "CONTACT_NAME")
                Me.USER_ID = GetValue(ds.Tables(0).Rows(0), "TR_USER_ID")
                Me.USER_NAZIV = GetValue(ds.Tables(0).Rows(0), "USER_NAZIV")
                Me.MODEL_ODOBRENJA = GetValue(ds.Tables(0).Rows(0), "TR_MODEL_ODOBRENJA")
                Me.REKLAMACIJA = GetValue(ds.Tables(0).Rows(0), "TR_REKLAMACIJA")
                ' The open amount comes from TRAN_OTVOREN, which has a different prefix from the
                ' TR_ columns around it; this is the only place OTVORENO is filled.
                Me.OTVORENO = GetValue(ds.Tables(0).Rows(0), "TRAN_OTVOREN")

                'za zalrovio
                Me.BLAGAJNA = GetValue(ds.Tables(0).Rows(0), "BLG_NAME")
                Me.BLAGAJNA_ID = GetValue(ds.Tables(0).Rows(0), "TR_BLG_ID")
                Me.BLABAJNA_BROJ_UPLATE_ISPLATE = GetValue(ds.Tables(0).Rows(0), "TR_BLG_BROJ")
                Me.DATE_CREATED = GetValue(ds.Tables(0).Rows(0), "TR_DATE_CREATED")
                ' TR_LABEL is read with DRATATO.mod_Global.GetStringValue, while every other
                ' column here goes through GetValue.
                Me.TR_LABEL = DRATATO.mod_Global.GetStringValue(ds.Tables(0).Rows(0), "TR_LABEL")

                ' A TIP_ID 1 transaction that has a REKLAMACIJA value loses full editing but keeps
                ' partial editing; every other case allows both. In VB a Nothing string compares
                ' equal to "", so a null REKLAMACIJA counts as empty. Example: TIP_ID 1 with "x"
                ' gives CAN_EDIT False, but TIP_ID 2 with "x" gives True. CAN_EDIT_PARTIAL ends up
                ' True in both branches.
                If Me.TIP_ID = 1 And Me.REKLAMACIJA <> "" Then
                    Me.CAN_EDIT = False
                    Me.CAN_EDIT_PARTIAL = True
                Else
                    Me.CAN_EDIT = True
                    Me.CAN_EDIT_PARTIAL = True
                End If

            End If
        Catch ex As Exception
            ' The rethrown exception keeps only the message and the original's InnerException. The
            ' caught exception's type and stack trace are not carried over.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Filled only by Refresh; the DataRow constructor leaves it at 0.
    ''' </summary>
    Public Property OTVORENO As Double
        Get
            Return m_OTVORENO
        End Get
        Set(ByVal value As Double)
            m_OTVORENO = value
        End Set
    End Property

    Public Property CAN_EDIT_PARTIAL As Boolean
        Get
            Return m_CAN_EDIT_PARTIAL
        End Get
        Set(ByVal value As Boolean)
            m_CAN_EDIT_PARTIAL = value
        End Set
    End Property

    Public Property CAN_EDIT As Boolean
        Get
            Return m_CAN_EDIT
        End Get
        Set(ByVal value As Boolean)
            m_CAN_EDIT = value
        End Set
    End Property

    Public Property REKLAMACIJA As String
        Get
            Return m_REKLAMACIJA
        End Get
        Set(ByVal value As String)
            m_REKLAMACIJA = value
        End Set
    End Property

    ''' <summary>
    ''' Decides which date Insert and Update check (1 checks IZVOD_DATUM, 2 checks DATE_VALUTA) and
    ''' feeds the edit rule in Refresh.
    ''' </summary>
    Public Property TIP_ID As Integer
        Get
            Return m_TIP_ID
        End Get
        Set(ByVal value As Integer)
            m_TIP_ID = value
        End Set
    End Property

    Public Property CONTACT_NAME As String
        Get
            Return m_CONTACT_NAME
        End Get
        Set(ByVal value As String)
            m_CONTACT_NAME = value
        End Set
    End Property

    Public Property CONTACT_ID As Guid
        Get
            Return m_CONTACT_ID
        End Get
        Set(ByVal value As Guid)
            m_CONTACT_ID = value
        End Set
    End Property


    Public Property USER_NAZIV As String
        Get
            Return m_USER_NAZIV
        End Get
        Set(ByVal value As String)
            m_USER_NAZIV = value
        End Set
    End Property

    Public Property USER_ID As Integer
        Get
            Return m_USER_ID
        End Get
        Set(ByVal value As Integer)
            m_USER_ID = value
        End Set
    End Property

    ''' <summary>
    ''' No loader in this class sets the bill fields, so they hold only what callers assign.
    ''' </summary>
    Public Property BILL_BROJ As String
        Get
            Return m_BILL_BROJ
        End Get
        Set(ByVal value As String)
            m_BILL_BROJ = value
        End Set
    End Property



    Public Property BILL_ID As Integer
        Get
            Return m_BILL_ID
        End Get
        Set(ByVal value As Integer)
            m_BILL_ID = value
        End Set
    End Property


    Public Property PAYMENT_TYPE As String
        Get
            Return m_PAYMENT_TYPE
        End Get
        Set(ByVal value As String)
            m_PAYMENT_TYPE = value
        End Set
    End Property

    ''' <summary>
    ''' Like the bill fields, the payment-type fields are never set by Refresh or the DataRow
    ''' constructor.
    ''' </summary>
    Public Property PAYMENT_TYPE_ID As Integer
        Get
            Return m_PAYMENT_TYPE_ID
        End Get
        Set(ByVal value As Integer)
            m_PAYMENT_TYPE_ID = value
        End Set
    End Property

    Public Property MODEL_ODOBRENJA As String
        Get
            Return m_MODEL_ODOBRENJA
        End Get
        Set(ByVal value As String)
            m_MODEL_ODOBRENJA = value
        End Set
    End Property


    Public Property MODEL_ZADUZENJA As String
        Get
            Return m_MODEL_ZADUZENJA
        End Get
        Set(ByVal value As String)
            m_MODEL_ZADUZENJA = value
        End Set
    End Property

    Public Property NAZIV_DUZ_VJER As String
        Get
            Return m_NAZIV_DUZ_VJER
        End Get
        Set(ByVal value As String)
            m_NAZIV_DUZ_VJER = value
        End Set
    End Property
    Public Property IZVOD_RACUN As String
        Get
            Return m_IZVOD_RACUN
        End Get
        Set(ByVal value As String)
            m_IZVOD_RACUN = value
        End Set
    End Property

    Public Property OPIS_TRANSAKCIJE As String
        Get
            Return m_OPIS_TRANSAKCIJE
        End Get
        Set(ByVal value As String)
            m_OPIS_TRANSAKCIJE = value
        End Set
    End Property

    Public Property IZVOD_BROJ As String
        Get
            Return m_IZVOD_BROJ
        End Get
        Set(ByVal value As String)
            m_IZVOD_BROJ = value
        End Set
    End Property


    Public Property COMPANY_NAME As String
        Get
            Return m_COMPANY_NAME
        End Get
        Set(ByVal value As String)
            m_COMPANY_NAME = value
        End Set
    End Property

    Public Property COMPANY_ID As Integer
        Get
            Return m_COMPANY_ID
        End Get
        Set(ByVal value As Integer)
            m_COMPANY_ID = value
        End Set
    End Property


    Public Property RACUN_DUZ_VJER As String
        Get
            Return m_RACUN_DUZ_VJER
        End Get
        Set(ByVal value As String)
            m_RACUN_DUZ_VJER = value
        End Set
    End Property
    Public Property IZNOS As Double
        Get
            Return m_IZNOS
        End Get
        Set(ByVal value As Double)
            m_IZNOS = value
        End Set
    End Property


    Public Property IS_UPLATA As Boolean
        Get
            Return m_IS_UPLATA
        End Get
        Set(ByVal value As Boolean)
            m_IS_UPLATA = value
        End Set
    End Property
    Public Property ID As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal value As Integer)
            m_ID = value
        End Set
    End Property

    Public Property IZVOD_VLASNIK As String
        Get
            Return m_IZVOD_VLASNIK
        End Get
        Set(ByVal value As String)
            m_IZVOD_VLASNIK = value
        End Set
    End Property


    ''' <summary>
    ''' Checked by Insert and Update only when TIP_ID is 1.
    ''' </summary>
    Public Property IZVOD_DATUM As Date
        Get
            Return m_IZVOD_DATUM
        End Get
        Set(ByVal value As Date)
            m_IZVOD_DATUM = value
        End Set
    End Property
    ''' <summary>
    ''' Loaded from TR_DATUM_VALUTE or DATUM_VALUTE, and checked by Insert and Update only when
    ''' TIP_ID is 2.
    ''' </summary>
    Public Property DATE_VALUTA As Date
        Get
            Return m_DATE_VALUTA
        End Get
        Set(ByVal value As Date)
            m_DATE_VALUTA = value
        End Set
    End Property

    ''' <summary>
    ''' Loads straight away. If no row exists for iID, the instance keeps only that ID and default
    ''' values.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        Me.ID = iID
        Refresh()
    End Sub

    ''' <summary>
    ''' Leaves every field at its default, for a new transaction that the caller fills in before
    ''' calling Insert.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Reads columns named without the TR_ prefix and always sets TIP_ID to 1, so later Insert or
    ''' Update calls validate IZVOD_DATUM. A Nothing row leaves all defaults. Company, contact, user
    ''' ID, cash-desk and edit-flag values are not set here.
    ''' </summary>
    Public Sub New(ByVal oRow As DataRow)
        Try
            If Not oRow Is Nothing Then
                Me.ID = GetValue(oRow, "ID")
                Me.IZVOD_RACUN = GetValue(oRow, "IZVOD_RACUN")
                Me.IZVOD_VLASNIK = GetValue(oRow, "IZVOD_VLASNIK")
                Me.IZVOD_BROJ = GetValue(oRow, "IZVOD_BROJ")
                Me.IZVOD_DATUM = GetValue(oRow, "IZVOD_DATUM")
                Me.IS_UPLATA = GetValue(oRow, "IS_UPLATA")
                Me.TIP_ID = 1
                Me.RACUN_DUZ_VJER = GetValue(oRow, "RACUN_DUZ_VJER")
                Me.NAZIV_DUZ_VJER = GetValue(oRow, "NAZIV_DUZ_VJER")
                Me.IZNOS = GetValue(oRow, "IZNOS")
                Me.MODEL_ZADUZENJA = GetValue(oRow, "MODEL_ZADUZENJA")
                Me.MODEL_ODOBRENJA = GetValue(oRow, "MODEL_ODOBRENJA")
                Me.DATE_VALUTA = GetValue(oRow, "DATUM_VALUTE")
                Me.OPIS_TRANSAKCIJE = GetValue(oRow, "OPIS_TRANSAKCIJE")
                Me.REKLAMACIJA = GetValue(oRow, "REKLAMACIJA")
                Me.USER_NAZIV = GetValue(oRow, "USER_NAZIV")
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Validation runs inside the Try, so a validation failure is caught and rethrown with the same
    ''' message and a Nothing inner exception. A TIP_ID other than 1 or 2, or a base currency other
    ''' than HRK or EUR, skips the check.
    ''' </summary>
    Public Sub Insert()
        Dim dbFinance As New DAL_DB_FINANCE(G_ConString)
        Try
            If TIP_ID = 1 Then
                ' HRK is accepted only for years up to 2022 and EUR only from 2023. Example:
                ' IZVOD_DATUM in 2022 with base EUR gives 2022 < 2023, so it throws before
                ' anything is written.
                If IZVOD_DATUM.Year > 2022 And G_Postavke_DB.BASE_VALUTA_ISO = "HRK" Then
                    Throw New Exception("Datum dokumenta nije podržan za valutu HRK!", Nothing)
                ElseIf IZVOD_DATUM.Year < 2023 And G_Postavke_DB.BASE_VALUTA_ISO = "EUR" Then
                    Throw New Exception("Datum dokumenta nije podržan za valutu EUR!", Nothing)
                End If
            ElseIf TIP_ID = 2 Then
                If DATE_VALUTA.Year > 2022 And G_Postavke_DB.BASE_VALUTA_ISO = "HRK" Then
                    Throw New Exception("Datum dokumenta nije podržan za valutu HRK!", Nothing)
                ElseIf DATE_VALUTA.Year < 2023 And G_Postavke_DB.BASE_VALUTA_ISO = "EUR" Then
                    Throw New Exception("Datum dokumenta nije podržan za valutu EUR!", Nothing)
                End If
            End If

            ' The data layer returns the new key, and Refresh needs it to read back the stored row
            ' along with values computed there, such as OTVORENO, the names and the edit flags.
            Me.ID = dbFinance.TRANSACTIONS_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same date and currency rule as Insert, but here the checks sit outside the Try, so
    ''' their exceptions reach the caller unwrapped and no database call is made.
    ''' </summary>
    Public Sub Update()
        If TIP_ID = 1 Then
            If IZVOD_DATUM.Year > 2022 And G_Postavke_DB.BASE_VALUTA_ISO = "HRK" Then
                Throw New Exception("Datum dokumenta nije podržan za valutu HRK!", Nothing)
            ElseIf IZVOD_DATUM.Year < 2023 And G_Postavke_DB.BASE_VALUTA_ISO = "EUR" Then
                Throw New Exception("Datum dokumenta nije podržan za valutu EUR!", Nothing)
            End If
        ElseIf TIP_ID = 2 Then
            If DATE_VALUTA.Year > 2022 And G_Postavke_DB.BASE_VALUTA_ISO = "HRK" Then
                Throw New Exception("Datum dokumenta nije podržan za valutu HRK!", Nothing)
            ElseIf DATE_VALUTA.Year < 2023 And G_Postavke_DB.BASE_VALUTA_ISO = "EUR" Then
                Throw New Exception("Datum dokumenta nije podržan za valutu EUR!", Nothing)
            End If
        End If

        Dim dbFinance As New DAL_DB_FINANCE(G_ConString)
        Try
            dbFinance.TRANSACTIONS_Update(Me)
            ' Reloading after the update replaces the local values with the stored ones and
            ' recomputes CAN_EDIT.
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Leaves the object's properties unchanged whether or not the row was deleted, and does not
    ''' call Refresh.
    ''' </summary>
    Public Sub Delete()
        Dim dbFinance As New DAL_DB_FINANCE(G_ConString)
        Try
            Dim pom As Integer = dbFinance.TRANSACTIONS_Delete(Me.ID)

            ' A return value of -1 means the data layer refused the delete. The user gets an
            ' information box instead of an exception, and the message says only the last
            ' transaction may be deleted. Any other return value is silently accepted.
            If pom = -1 Then
                MessageBox.Show(Mod_Main.GetErrorMessage("Dozvoljeno je brisanje samo zadnje transakcije!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class
