' Holds system-wide settings, some as public fields and some as private fields behind plain
' get/set properties, and loads them from the database when an instance is constructed. When the
' global G_ConString is set, New asks DAL_DB_BASE_MODUL.BASE_Get_DB_Settings for a DataSet. It
' hands the first row of the first table to SetData and keeps that table in DT_DATA. It then adds
' IMG_LOGO and HEADER_COLOR text columns, built from COMPANY_LOGO and BOJA_ZAGLAVLJA. SetData has
' to run before those columns are filled, because New never assigns the two properties it checks.
' Without a connection string, every member keeps its type default.
Partial Public Class BASE_Postavke_System

    ''' <summary>
    ''' Public fields like this one have no property wrapper, so any caller can overwrite them
    ''' without a check. When New skips loading because G_ConString is Nothing, Booleans stay False,
    ''' numbers stay 0, and strings and arrays stay Nothing.
    ''' </summary>
    Public SET_FIN_KUPON_POS As Boolean
    Public ISAPI_IS_ACTIVE As Boolean
    Public RM_MAP_ART_IZD_EXT As Integer

    ''' <summary>
    ''' ova vrijednost sadrži konekcioni string do prethodne godine
    ''' </summary>
    Public FIN_LAST_YEAR_CON_STR As String


    Public FIS_ACTIVE As Boolean
    Public FIS_AG_ID As Integer
    ''' <summary>
    ''' Stays Date.MinValue unless something assigns it, so a comparison with the current date sees
    ''' the earliest possible value.
    ''' </summary>
    Public FIS_DATE_KATALOG_REFRESHED As Date

    Public FIN_WOOCOMERCE_TABLE_SUFIX As String
    Public WOOCOMERCE_WARHOUSE_SINC As Boolean
    Public WOOCOMERCE_CREATE_NEW As Boolean


    Private m_COMPANY As BASE_Company
    Private m_COMPANY_ID As Integer

    Private m_COMPANY_DATA_B1 As String, m_COMPANY_DATA_B2 As String

    Private m_FTP_PASSWORD As String
    Private m_FTP_USERNAME As String
    Private m_FTP_SERVER As String

    Private m_OFFER_DESCRIPTION As String


    Private m_SMTP_USERNAME As String
    Private m_SMTP_PASSWORD As String
    Private m_SMTP_SERVER As String
    Private m_SMTP_SSL_USE As Boolean

    ''' <summary>
    ''' The id and the Double value are stored separately. Setting one through its property leaves
    ''' the other unchanged, so whoever writes them must keep the pair consistent.
    ''' </summary>
    Private m_DEFAULT_TAX_ID As Integer
    Private m_DEFAULT_TAX As Double

    Public SET_SMS_ACTIVATED As Boolean

    Private m_FIN_ALLOW_PRICE_CHANGE As Boolean
    Public FIN_ALLOW_OFFER_CHANGE As Boolean
    Public FIN_ALLOW_PRINT_CONTACT_BILL As Boolean
    Public FIN_HAVE_RACUN_OTPREMNICA As Boolean
    Public FIN_ALLOW_SO_DELETE As Boolean
    Public FIN_AUTO_BLAGAJNA As Boolean
    Public FIN_SO_CHECK_DOST_FACT As Boolean
    ''' <summary>
    ''' The wrapping property stores any Integer as given, so zero or negative values pass through
    ''' unchanged.
    ''' </summary>
    Private m_FIN_OFFER_DAYS_VALID As Integer
    Private m_FIN_BILL_PATH As String
    Private m_FIN_OFFER_PATH As String
    ''' <summary>
    ''' Both offsets are plain Integers with no range check in their properties.
    ''' </summary>
    Private m_FIN_OFFER_OFFSET As Integer
    Private m_FIN_BILL_OFFSET As Integer
    Private m_FIN_HAVE_SELLER_ORDERS As Boolean
    Private m_BASE_COMPANY_DOCUMENTS As String
    Private m_BASE_PROGRAM_VERZIJA As String

    Public CRM_NOTE_PATH As String
    Public RM_OB_IZJAVA_PRODAVATELJA As String


    Private m_TEMPLATE_OFFER As String
    Private m_TEMPLATE_BILL As String
    Private m_TEMPLATE_SELER_ORDER As String
    Private m_TEMPLATE_ORDER As String
    Private m_TEMPLATE_AVANS As String

    Private m_FIN_BILL_VALUTA As Integer
    Private m_FIN_TEMPLATE_LOCATION As Integer

    ''' <summary>
    ''' New checks this field to decide whether IMG_LOGO is left empty or filled with Base64 text.
    ''' </summary>
    Private m_COMPANY_LOGO As Byte()

    Private m_OFFER_PREFIX As String
    Private m_OFFER_SUFIX As String

    Private m_BILL_PREFIX As String
    Private m_BILL_SUFIX As String

    ''' <summary>
    ''' Treated by New as a packed 32-bit ARGB value that Color.FromArgb splits into alpha, red,
    ''' green and blue bytes. Zero is taken to mean no colour.
    ''' </summary>
    Private m_BOJA_ZAGLAVLJA As Integer
    Private m_FIN_PRINT_LOGO As Boolean
    Private m_FIN_PRINT_BARCODE As Boolean

    Public BILL_VRSTA_ID As Integer
    Public BILL_VRSTA_NAZIV As String
    Public BILL_VRSTA_ISPIS As String

    Public SER_PRINT_BARCODE As Boolean
    Public SER_MANDATORY_USER As Boolean
    Public SER_FIX_CONDITIONS As String
    Public BILL_DESCRIPTION As String

    Public FIN_PRINT_OFFER_USER_CREATED As Boolean


    Public FIN_IS_IN_PDV As Boolean
    Public FIN_IS_OBRACUN_PO_NAPLATI As Boolean
    Public FIN_OBRACUN_PO_NAPLATI_TEXT As String

    Public FIN_NOT_IN_PDV_TEXT As String
    Public FIN_FISKAL_ACTIVE As Boolean

    ''' <summary>
    ''' A Boolean and an Integer field share this one declaration line.
    ''' </summary>
    Public FIN_ARTICLI_STANJE As Boolean , FIN_CIJENE_NIVO_INDEX As Integer

    Public FIN_LOGIN_POS_INDEX As Integer

    Public SET_SIFRA_ISPIS As Boolean
    Public SET_SIFRA_ISPIS_PON As Boolean

    Public SET_SHOW_FOOTER_IK As Boolean

    Public SER_VOZILA_PATH As String
    Public SER_NALOZI_PATH As String
    Public SER_OPER_PICTURE_PATH As String

    Public SER_PREDLOZAK_RADNI_LIST As String

    Public SER_BILL_CHOSED_OPTION As Integer
    Public SER_SKLADISTE_ID As Integer

    Public FIN_SO_LABEL_CHANGE As Boolean


    Public FIN_BILL_COMPANY_MANDATORY As Boolean

    Public FIN_BILL_COMPANY_CHECK As Boolean

    Public FIN_BILL_PRINT_BILL_LOCATION As Boolean
    Public FIN_BILL_PRINT_BILL_TYPE As Boolean
    Public FIN_MP_POPUST_INDEX As Integer

    Public SMS_USERNAME As String
    Public SMS_PASSWORD As String
    Public SMS_NAZIV As String
    Public SMS_REZERVACIJA As String
    Public SMS_IOS As String


    Public SMS_PONUDA As String
    Public SMS_RACUN As String
    Public SMS_UPLATA As String

    Public TELRAVO_USERNAME As String
    Public TELRAVO_PASSWORD As String

 
    Public FIN_AUTO_RABAT As Boolean


    Public SYS_YEAR_CLOSED_ALLOW_EDIT As Boolean
    Public SYS_YEAR_CLOSED As Boolean

    Public FIN_SO_DOC_PATH As String

    ''' <summary>
    ''' Nothing here keeps DATE_LOCKED_FROM earlier than DATE_LOCKED_TO. Both are Date.MinValue when
    ''' nothing is loaded.
    ''' </summary>
    Public DATE_LOCKED_TO As Date
    Public DATE_LOCKED_FROM As Date

    Public SYS_HAVE_PP_MARZA As Boolean
    Public SYS_PP_MARZA_DEFAULT_DESC As String

    Public SYS_HAVE_PNP As Boolean

    Public FIN_CHECK_AVAILABILITY As Boolean

    Public SER_IS_REGISTRACIJA_UNIQUE As Boolean

    Public SER_IS_SASIJA_UNIQUE As Boolean

    Public SER_PRINT_HEADER As Boolean

    Public SER_PRINT_TITLE_NALAZ As Boolean
    Public SER_USE_YEAR_IN_LABEL As Boolean

    Public SER_HAVE_OPERACIJE As Boolean


    ''' <summary>
    ''' The byte array and the Image are separate fields, and assigning one does not update the
    ''' other. Code that changes the picture therefore has to set both.
    ''' </summary>
    Public SER_PREDMET_IMAGE_BYTE_ARR As Byte()
    Public SER_PREDMET_IMAGE As Image

    Public FIN_NO_VP_IN_MP As Boolean
    Public SER_HAVE_SN_ZATVARANJA As Boolean


    Public FIN_CHECK_BARCODE_ON_BILL_INSERT As Boolean
    Public SER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR As Boolean

    Public FIN_MAX_COUNT As Integer
    Public FIN_HAVE_PROFITNI_CENTAR As Boolean

    Public SYS_NEW_SETUP_PATH As String

    Public SER_STATUS_RAD As String
    Public SER_STATUS_ID_RAD As Integer

    Public SER_DATE_ZAVRSETKA_MANDATORY As Boolean

    Public SER_DATE_ORANGE_OFFSET As Integer
    Public SER_ASSIGN_USER_BEFORE_BILL As Boolean

    Public EVID_STROJEVI_PATH As String

    Public FIN_ARTICALS_PATH As String

    Public FIN_DESC_FONT_SIZE As Integer
    Public FIN_HAVE_CJENICI As Boolean
    Public SER_HAVE_EVIDENCIJE As Boolean

    Public FIN_HAVE_AMBALAZA As Boolean
    Public FIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND As Boolean
    Public FIN_HAVE_EUR_BILL_PONUDA As Boolean

    Public FIN_MONRY_PAYMENT_ACTIVE As Boolean

    Public SER_MT_ID_SN As Integer

    Public SER_MT_ID_SN_PRO As Integer

    Public PRO_TYPE_ID As Integer

    Public PRO_IS_ODOBRENJE_ACTIVE As Boolean

    Public PRO_USER_OCUPATION_ID As Integer
    Public PRO_IS_TASK_MANDATORY_FOR_INCOME As Boolean
    Public PRO_HAVE_XXXX As Boolean

    Public PROJ_IS_MAINFORM_MODAL As Boolean

    Public PROJ_DOCUMENT_PATH As String

    Public PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME As Boolean
    Public PRO_USE_PROJECT_DOC_PATH_FOR_TASK As Boolean
    Public PRO_DEFAULT_FACTURED_STATUS_ID As Integer
    Public PRO_TRANSFER_PROJECT_LABEL_TO_BILL_DESCRIPTION As Boolean

    Public PRO_TRANSFER_PROJECT_LABEL_TO_OFFER_DESCRIPTION As Boolean
    Public PRO_DEFAULT_TIME_END As Date


    Public FIN_URA_PATH As String

    Public FIN_STOP_TRANSACTION_WITHOUT_DELAY As Boolean

    Public FIN_FOOL_EUR_BILL As Boolean

    Public RM_CAN_DELIVER_USLUGA As Boolean

    Public BASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME As Boolean

    Public FIN_HAVE_NAPOJNICE As Boolean
    Public FIN_UPLATNICA_ART_OPIS_PRINT As Boolean

    Public RM_OBLIGATORY_FILD_INSERT As Boolean
    Public RM_OBLIGATORY_FILD_NAME As String

    Public FIN_OFFER_DESCRIPTION_EUR As String

    Public FIN_BILL_DESCRIPTION_EUR As String

    Public FIN_COUNT_THREE_DEC_PLACES As Boolean

    Public FIN_CHECK_STANJE_VP As Boolean

    Public BASE_USERS_DOC_PATH As String

    Public SER_CHECK_ROBA_ON_FINAL_STATUS As Boolean

    Public CRM_STATUS_ID_UPIT_AFTER_PROJECT_CREATED As Integer

    Public CRM_STATUS_ID_UPIT_AFTER_REZERVACIJA_CREATED As Integer

    Public CRM_UPIT_REMINDER_OFFSET As Integer

    Public FIN_MAX_ANUAL_INCOME As Double

    Public SER_HAVE_EQUIPMENT As Boolean

    Public MP_ACCEPT_PRICES_FROM_OFFER As Boolean

    Public FIN_PRINT_PROMET_BLAGAJNICI As Boolean

    Public FIN_HAVE_ERACUN As Boolean

    Public BASE_SELECT_CHARACTERS As String

    Public FIN_PROFITNI_CENTAR_URA_MANDATOTY As Boolean
    Public FIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY As Boolean
    Public SER_HAVE_PROIZVODNJA_PROLAZNO_SKLADISTE As Boolean
    Public SER_PROIZVODNJA_PROLAZNO_SKLADISTE_ID As Integer

    Public SER_OPIS_OPTION As Integer

    Public FIN_PODRUZNICA_PRINT As Boolean

    Public FIN_BILL_GROUP_USLUGE As Boolean
    Public SER_CHECK_ROBA_ON_PROLAZNO_SKLADISTE_FINAL_STATUS As Boolean

    Public SER_CHECK_ROBA_IN_NALOG_FACTURED_FINAL_STATUS As Boolean

    Public FIN_HAVE_HZZO_RECEPTI As Boolean
    Public RCPT_POMAGALO_TAX_ID As Integer
    Public RCPT_POMAGALO_TAX_VALUE As Double
    Public RCPT_ISPORUCITELJ_NAZIV As String
    Public RCPT_ISPORUCITELJ_SIFRA As String
    Public RCPT_SIFRA_NADLEZNE_ISPOSTAVE As String
    Public RCPT_AKTIVNOST_DOPUNSKO_DEFAULT As String
    Public RCPT_AKTIVNOST_OSNOVNO_DEFAULT As String
    Public RCPT_NP_VISE_ID As Integer

    Public RCPT_NP_VISE As String

    Public RCPT_NP_HZZO_ID As Integer

    Public RCPT_NP_HZZO As String

    Public RCPT_HZZO_COMPANY_ID As Integer
    Public RCPT_HZZO_COMPANY As String
    Public RCPT_DEFAULT_ISPOSTAVA_ID As Integer
    Public RCPT_DEFAULT_ISPOSTAVA_NAME As String

    Public TELRAVO_PATH As String

    Public FIN_CJENICI_TIP As Integer
    Public SER_EQUIPMENT_MODE As Boolean
    Public SER_EQUIPMENT_MODE_ONLINE_CONN_STRING As String
    'RS
    Public RS_MODULE_ACTIVE As Boolean
    Public RS_EXPECTED_DATE_END_MANDATOTY As Boolean
    Public RS_BILL_BLOCK_IF_NOT_LOGGRD As Boolean
    Public RS_BILL_BLOCK_IF_EXPECTED_DATE_REACHED As Boolean
    Public RS_IS_RESOURSE_MANDATORY As Boolean
    Public RS_MODULE_SMJENE_ACTIVE As Boolean
    Public RS_BILL_BLOCK_IF_NOT_IN_SMJENA As Boolean
    Public QR_CODE_POS_WIDTH As Integer
    Public SER_MODULE_OPTOMETRIJA As Boolean
    Public FIN_AUTO_RABAT_INFO As Boolean
    Public FIN_AUTO_RABAT_OTPREMNICE_FACTURE As Boolean

    Public FIN_SHOW_ON_BILL_BARCOD As Boolean

    Public FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA As Boolean

    Public SER_TEHNOLOGY_DEF As String
    Public SER_TEHNOLOGY_DEF_ID As Integer
    ''' <summary>
    ''' Stays Nothing when G_ConString is Nothing. After a successful load it is the settings table
    ''' itself, including the IMG_LOGO and HEADER_COLOR columns that New adds.
    ''' </summary>
    Public DT_DATA As System.Data.DataTable

    Public FIN_AUTO_DEBT_ON_BILL As Boolean
    Public SYS_DATE_BACKUP_FOOL As Date
    Public SYS_DATE_BACKUP_DIFF As Date
    Public SYS_DATE_BACKUP_LOCAL As Date
    Public SYS_DATE_BACKUP_NETWORK As Date
    Public SYS_BACKUP_SKIP_INFO As Boolean

    Public REZ_TYPE As Integer

    Public MAIL_REZERVACIJA_PARTNER As String
    Public VALUTA As String

    Public BASE_VALUTA_ISO As String

    Public CONVERSION_VALUTA As String

    Public CONVERSION_SHOW_INFO As Boolean
    Public CONVERSION_FIX_VALUE As Double
    Public CONVERSION_FIX_DESCRIPTION As String
    Public BASE_CONVERSION_FIX_DESCRIPTION_SHORT As String
    Public FIN_DECLARATION_PRINT_BARCODE As Boolean
    Public DECLARATION_ADRESS_NEW_LINE As Boolean

    Public MEM_HAVE_LOYALTY As Boolean
    Public MEM_LOYALTY_EARNED_POINT_RATIO As Double
    Public MEM_LOYALTY_POINT_SPENT_RATIO As Double
    Public MEM_LOYALTY_ART_ID As Integer
    Public MEM_LOYALTY_ARTICAL_NAME As String
    Public SER_STATUS_CHECK_URL As String
    Public SER_NALAZ_ANAMNEZA_HEADER_TEXT As String
    Public SER_NALAZ_PATH As String

    Public BASE_CHECK_CONTACT_PHONE As Boolean
    Public BASE_CHECK_CONTACT_NAZIV As Boolean
    Public BASE_CONTACT_MOBILE_E164_CHECK As Boolean

    Public RM_HIDE_IZDATNICA_NC As Boolean

    Public FIN_ARTIKLI_GRUPA_OBLIGATORY As Boolean

    Public FIN_SATI_RADA_U_SLIJEDECEM_DANU As Integer

    ''' <summary>
    ''' Like the other properties here, the getter returns the backing field and the setter stores
    ''' the value as given. There is no validation, no change notification and no database write, so
    ''' a change lasts only for this object.
    ''' </summary>
    Public Property FIN_PRINT_LOGO() As Boolean
        Get
            Return Me.m_FIN_PRINT_LOGO
        End Get
        Set(ByVal Value As Boolean)
            Me.m_FIN_PRINT_LOGO = Value
        End Set
    End Property

    Public Property FIN_PRINT_BARCODE() As Boolean
        Get
            Return Me.m_FIN_PRINT_BARCODE
        End Get
        Set(ByVal Value As Boolean)
            Me.m_FIN_PRINT_BARCODE = Value
        End Set
    End Property

    ''' <summary>
    ''' Worked example of how New renders this value: 16711680 is hex 00FF0000, so FromArgb gives
    ''' alpha 0, red 255, green 0, blue 0, and ToHtml yields "#FF0000". -16776961 is hex FF0000FF
    ''' and yields "#0000FF", with the alpha byte dropped.
    ''' </summary>
    Public Property BOJA_ZAGLAVLJA() As Integer
        Get
            Return Me.m_BOJA_ZAGLAVLJA
        End Get
        Set(ByVal Value As Integer)
            Me.m_BOJA_ZAGLAVLJA = Value
        End Set
    End Property

    ''' <summary>
    ''' Prefix and suffix strings are stored as given. Nothing is accepted and is not turned into an
    ''' empty string.
    ''' </summary>
    Public Property OFFER_PREFIX() As String
        Get
            Return Me.m_OFFER_PREFIX
        End Get
        Set(ByVal Value As String)
            Me.m_OFFER_PREFIX = Value
        End Set
    End Property

    Public Property OFFER_SUFIX() As String
        Get
            Return Me.m_OFFER_SUFIX
        End Get
        Set(ByVal Value As String)
            Me.m_OFFER_SUFIX = Value
        End Set
    End Property

    Public Property BILL_PREFIX() As String
        Get
            Return Me.m_BILL_PREFIX
        End Get
        Set(ByVal Value As String)
            Me.m_BILL_PREFIX = Value
        End Set
    End Property

    Public Property BILL_SUFIX() As String
        Get
            Return Me.m_BILL_SUFIX
        End Get
        Set(ByVal Value As String)
            Me.m_BILL_SUFIX = Value
        End Set
    End Property

    ''' <summary>
    ''' Byte arrays are reference types, so the getter hands out the stored array itself and the
    ''' setter keeps the caller's array. Editing those bytes afterwards changes the logo held here.
    ''' </summary>
    Public Property COMPANY_LOGO() As Byte()
        Get
            Return Me.m_COMPANY_LOGO
        End Get
        Set(ByVal Value As Byte())
            Me.m_COMPANY_LOGO = Value
        End Set
    End Property

    Public Property FIN_TEMPLATE_LOCATION() As Integer
        Get
            Return Me.m_FIN_TEMPLATE_LOCATION
        End Get
        Set(ByVal Value As Integer)
            Me.m_FIN_TEMPLATE_LOCATION = Value
        End Set
    End Property

    Public Property FIN_BILL_VALUTA() As Integer
        Get
            Return Me.m_FIN_BILL_VALUTA
        End Get
        Set(ByVal Value As Integer)
            Me.m_FIN_BILL_VALUTA = Value
        End Set
    End Property

    Public Property FIN_HAVE_SELLER_ORDERS() As Boolean
        Get
            Return Me.m_FIN_HAVE_SELLER_ORDERS
        End Get
        Set(ByVal Value As Boolean)
            Me.m_FIN_HAVE_SELLER_ORDERS = Value
        End Set
    End Property

    Public Property TEMPLATE_AVANS() As String
        Get
            Return Me.m_TEMPLATE_AVANS
        End Get
        Set(ByVal Value As String)
            Me.m_TEMPLATE_AVANS = Value
        End Set
    End Property

    Public Property TEMPLATE_ORDER() As String
        Get
            Return Me.m_TEMPLATE_ORDER
        End Get
        Set(ByVal Value As String)
            Me.m_TEMPLATE_ORDER = Value
        End Set
    End Property

    Public Property TEMPLATE_OFFER() As String
        Get
            Return Me.m_TEMPLATE_OFFER
        End Get
        Set(ByVal Value As String)
            Me.m_TEMPLATE_OFFER = Value
        End Set
    End Property

    Public Property TEMPLATE_BILL() As String
        Get
            Return Me.m_TEMPLATE_BILL
        End Get
        Set(ByVal Value As String)
            Me.m_TEMPLATE_BILL = Value
        End Set
    End Property

    Public Property TEMPLATE_SELER_ORDER() As String
        Get
            Return Me.m_TEMPLATE_SELER_ORDER
        End Get
        Set(ByVal Value As String)
            Me.m_TEMPLATE_SELER_ORDER = Value
        End Set
    End Property

    Public Property FIN_OFFER_OFFSET() As Integer
        Get
            Return Me.m_FIN_OFFER_OFFSET
        End Get
        Set(ByVal Value As Integer)
            Me.m_FIN_OFFER_OFFSET = Value
        End Set
    End Property

    Public Property FIN_BILL_OFFSET() As Integer
        Get
            Return Me.m_FIN_BILL_OFFSET
        End Get
        Set(ByVal Value As Integer)
            Me.m_FIN_BILL_OFFSET = Value
        End Set
    End Property

    Public Property FIN_ALLOW_PRICE_CHANGE() As Boolean
        Get
            Return Me.m_FIN_ALLOW_PRICE_CHANGE
        End Get
        Set(ByVal Value As Boolean)
            Me.m_FIN_ALLOW_PRICE_CHANGE = Value
        End Set
    End Property

    Public Property SMTP_SSL_USE() As Boolean
        Get
            Return Me.m_SMTP_SSL_USE
        End Get
        Set(ByVal Value As Boolean)
            Me.m_SMTP_SSL_USE = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike its neighbours it omits Me., which makes no difference: m_COMPANY_ID is the same
    ''' instance field either way.
    ''' </summary>
    Public Property COMPANY_ID() As Integer
        Get
            Return m_COMPANY_ID
        End Get
        Set(ByVal Value As Integer)
            m_COMPANY_ID = Value
        End Set
    End Property

    Public Property BASE_PROGRAM_VERZIJA() As String
        Get
            Return Me.m_BASE_PROGRAM_VERZIJA
        End Get
        Set(ByVal Value As String)
            Me.m_BASE_PROGRAM_VERZIJA = Value
        End Set
    End Property


    Public Property FIN_BILL_PATH() As String
        Get
            Return Me.m_FIN_BILL_PATH
        End Get
        Set(ByVal Value As String)
            Me.m_FIN_BILL_PATH = Value
        End Set
    End Property


    Public Property FIN_OFFER_PATH() As String
        Get
            Return Me.m_FIN_OFFER_PATH
        End Get
        Set(ByVal Value As String)
            Me.m_FIN_OFFER_PATH = Value
        End Set
    End Property


    Public Property BASE_COMPANY_DOCUMENTS() As String
        Get
            Return Me.m_BASE_COMPANY_DOCUMENTS
        End Get
        Set(ByVal Value As String)
            Me.m_BASE_COMPANY_DOCUMENTS = Value
        End Set
    End Property

    Public Property COMPANY() As BASE_Company
        Get
            Return Me.m_COMPANY
        End Get
        Set(ByVal Value As BASE_Company)
            Me.m_COMPANY = Value
        End Set
    End Property

    Public Property COMPANY_DATA_B1() As String
        Get
            Return Me.m_COMPANY_DATA_B1
        End Get
        Set(ByVal Value As String)
            Me.m_COMPANY_DATA_B1 = Value
        End Set
    End Property


    Public Property COMPANY_DATA_B2() As String
        Get
            Return Me.m_COMPANY_DATA_B2
        End Get
        Set(ByVal Value As String)
            Me.m_COMPANY_DATA_B2 = Value
        End Set
    End Property

    Public Property FTP_PASSWORD() As String
        Get
            Return Me.m_FTP_PASSWORD
        End Get
        Set(ByVal Value As String)
            Me.m_FTP_PASSWORD = Value
        End Set
    End Property


    Public Property FTP_USERNAME() As String
        Get
            Return Me.m_FTP_USERNAME
        End Get
        Set(ByVal Value As String)
            Me.m_FTP_USERNAME = Value
        End Set
    End Property


    Public Property FTP_SERVER() As String
        Get
            Return Me.m_FTP_SERVER
        End Get
        Set(ByVal Value As String)
            Me.m_FTP_SERVER = Value
        End Set
    End Property


    Public Property OFFER_DESCRIPTION() As String
        Get
            Return Me.m_OFFER_DESCRIPTION
        End Get
        Set(ByVal Value As String)
            Me.m_OFFER_DESCRIPTION = Value
        End Set
    End Property



    Public Property SMTP_USERNAME() As String
        Get
            Return Me.m_SMTP_USERNAME
        End Get
        Set(ByVal Value As String)
            Me.m_SMTP_USERNAME = Value
        End Set
    End Property


    Public Property SMTP_PASSWORD() As String
        Get
            Return Me.m_SMTP_PASSWORD
        End Get
        Set(ByVal Value As String)
            Me.m_SMTP_PASSWORD = Value
        End Set
    End Property


    Public Property SMTP_SERVER() As String
        Get
            Return Me.m_SMTP_SERVER
        End Get
        Set(ByVal Value As String)
            Me.m_SMTP_SERVER = Value
        End Set
    End Property
    Public Property FIN_OFFER_DAYS_VALID() As Integer
        Get
            Return Me.m_FIN_OFFER_DAYS_VALID
        End Get
        Set(ByVal Value As Integer)
            Me.m_FIN_OFFER_DAYS_VALID = Value
        End Set
    End Property

    Public Property DEFAULT_TAX() As Double
        Get
            Return Me.m_DEFAULT_TAX
        End Get
        Set(ByVal Value As Double)
            Me.m_DEFAULT_TAX = Value
        End Set
    End Property

    Public Property DEFAULT_TAX_ID() As Integer
        Get
            Return Me.m_DEFAULT_TAX_ID
        End Get
        Set(ByVal Value As Integer)
            Me.m_DEFAULT_TAX_ID = Value
        End Set
    End Property



    ''' <summary>
    ''' Loads settings only when G_ConString is set. Otherwise it returns at once and leaves every
    ''' member at its default.
    ''' </summary>
    Public Sub New()
        Try
            ' Is and = have equal precedence and are evaluated left to right, so this reads as
            ' (G_ConString Is Nothing) = False. It is true only when a connection string exists.
            If G_ConString Is Nothing = False Then
                Dim ds As System.Data.DataSet

                Dim Dal_Utility As DAL_DB_BASE_MODUL

                'ucitaj postavke 
                Dal_Utility = New DAL_DB_BASE_MODUL(G_ConString)
                ' Only Tables(0) is used. If this returns Nothing or a DataSet with no tables, the
                ' next line throws and the outer Catch rethrows the error.
                ds = Dal_Utility.BASE_Get_DB_Settings()

                ' Only the first row feeds SetData and the logo and colour values. Any further
                ' rows stay in DT_DATA untouched.
                If ds.Tables(0).Rows.Count > 0 Then
                    ' Runs before the column work because the checks below read COMPANY_LOGO and
                    ' BOJA_ZAGLAVLJA, which this constructor does not set itself. SetData also
                    ' sees the table before IMG_LOGO is replaced and HEADER_COLOR is added.
                    Me.SetData(ds.Tables(0).Rows(0))
                    ' Assigned before the columns change, yet DT_DATA reflects those changes,
                    ' because it refers to the same DataTable object, not a copy.
                    Me.DT_DATA = ds.Tables(0)

                    'dodajemo kolonu kako bi imali sliku zapisanu

                    Try

                        ' An existing IMG_LOGO column is removed first because adding a name that
                        ' already exists throws. Columns.Add with only a name creates a String
                        ' column, which suits the Base64 text and empty strings written below.
                        If ds.Tables(0).Columns.Contains("IMG_LOGO") Then
                            ds.Tables(0).Columns.Remove("IMG_LOGO")
                        End If
                        ds.Tables(0).Columns.Add("IMG_LOGO")
                        ' This column gets no such check. If the loaded table already has it, Add
                        ' throws and the empty inner Catch skips the rest of the block, leaving
                        ' IMG_LOGO as DBNull and the existing HEADER_COLOR as it was.
                        ds.Tables(0).Columns.Add("HEADER_COLOR")


                        Dim b As Byte()
                        ' The bytes are read again from the row's COMPANY_LOGO column. The
                        ' COMPANY_LOGO property only chooses which branch below runs.
                        b = GetValue(ds.Tables(0).Rows(0), "COMPANY_LOGO")

                        ' A missing logo is written as an empty string, not left as DBNull.
                        If Me.COMPANY_LOGO Is Nothing Then
                            ds.Tables(0).Rows(0)("IMG_LOGO") = ""
                        Else

                            ' Each 3 bytes become 4 Base64 characters, padded with "=": bytes 1,
                            ' 2, 3 give "AQID", and a 10-byte logo gives 16 characters. If b is
                            ' Nothing, this call throws and the inner Catch leaves IMG_LOGO as
                            ' DBNull.
                            Dim s As String = Convert.ToBase64String(b)
                            ds.Tables(0).Rows(0)("IMG_LOGO") = s

                        End If

                        ' Zero gives an empty string, so a stored 0 never becomes "#000000".
                        ' Opaque black is -16777216 (hex FF000000), which does render as
                        ' "#000000".
                        If Me.BOJA_ZAGLAVLJA = 0 Then
                            ds.Tables(0).Rows(0)("HEADER_COLOR") = ""
                        Else

                            ' ToHtml returns "#RRGGBB" for a colour built by FromArgb, since such
                            ' a colour has no name, so only red, green and blue reach the column.
                            ds.Tables(0).Rows(0)("HEADER_COLOR") = Drawing.ColorTranslator.ToHtml(Drawing.Color.FromArgb(Me.BOJA_ZAGLAVLJA))

                        End If
                    Catch ex As Exception

                    End Try


                Else
                    ' Reached when the settings query returns a table with no rows. The outer
                    ' Catch wraps this again, so callers get this message in a plain Exception
                    ' with no inner exception.
                    Throw New Exception("NEMA POSTAVKI!")

                End If

            End If

        Catch ex As Exception
            ' Throws a new plain Exception carrying the caught message and the caught exception's
            ' own InnerException, not the caught exception itself. Callers therefore cannot catch
            ' by the original exception type, and the original stack trace is not attached.
            Throw New Exception(ex.Message, ex.InnerException)

        End Try


    End Sub
End Class
