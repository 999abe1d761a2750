' Copies one row of company-wide settings into the properties of BASE_Postavke_System, one column
' per property, through the mod_Global helpers GetValue and GetStringValue. SetData runs the
' assignments from top to bottom inside a single Try, so the order of the lines decides which
' properties are already updated when a read fails. Partway through, it builds COMPANY from
' COMPANY_ID. Later it turns the stored image bytes into SER_PREDMET_IMAGE, with a bundled
' fallback picture. Any exception is shown in a message box and then passed up to the caller.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Drawing.Imaging


Partial Public Class BASE_Postavke_System

    ''' <summary>
    ''' roTeamRow is declared without a type, so it arrives as Object and is handed unchanged to
    ''' every helper call. The method never checks it itself, so the row the caller passes must
    ''' carry every column name read below. What a missing or empty column yields is left entirely
    ''' to the helpers.
    ''' </summary>
    Public Sub SetData(ByVal roTeamRow)

        ' Every read and the COMPANY construction sit in this one block, so a line's position
        ' decides its exposure to failures. Moving a read earlier means a failure further down no
        ' longer leaves that property at its old value.
        Try
            ' COMPANY_ID is compared with 0 further down, after the FIN and template reads, to
            ' decide whether COMPANY is built. The value read on this line is what that check
            ' sees.
            COMPANY_ID = mod_Global.GetValue(roTeamRow, "COMPANY_ID")
            COMPANY_DATA_B1 = mod_Global.GetStringValue(roTeamRow, "COMPANY_DATA_B1")
            COMPANY_DATA_B2 = mod_Global.GetStringValue(roTeamRow, "COMPANY_DATA_B2")

            ' The FTP credentials and server are stored as text through GetStringValue. Nothing
            ' here connects to the server; the values are only kept on the object.
            FTP_PASSWORD = mod_Global.GetStringValue(roTeamRow, "FTP_PASSWORD")
            FTP_USERNAME = mod_Global.GetStringValue(roTeamRow, "FTP_USERNAME")
            FTP_SERVER = mod_Global.GetStringValue(roTeamRow, "FTP_SERVER")

            ' The three SMTP text values go through GetStringValue, while SMTP_SSL_USE on the line
            ' below goes through GetValue. That means the flag never passes through the string
            ' helper.
            SMTP_USERNAME = mod_Global.GetStringValue(roTeamRow, "SMTP_USERNAME")
            SMTP_PASSWORD = mod_Global.GetStringValue(roTeamRow, "SMTP_PASSWORD")
            SMTP_SERVER = mod_Global.GetStringValue(roTeamRow, "SMTP_SERVER")
            SMTP_SSL_USE = mod_Global.GetValue(roTeamRow, "SMTP_SSL_USE")

            OFFER_DESCRIPTION = mod_Global.GetValue(roTeamRow, "OFFER_DESCRIPTION")

            ' DEFAULT_TAX comes from the column TAX_VALUE, while DEFAULT_TAX_ID reads a column of
            ' its own name. Both come from the same row, so the id and the value are always loaded
            ' together.
            DEFAULT_TAX_ID = mod_Global.GetValue(roTeamRow, "DEFAULT_TAX_ID")
            DEFAULT_TAX = mod_Global.GetValue(roTeamRow, "TAX_VALUE")

            FIN_ALLOW_PRICE_CHANGE = mod_Global.GetValue(roTeamRow, "FIN_ALLOW_PRICE_CHANGE")
            FIN_ALLOW_OFFER_CHANGE = mod_Global.GetValue(roTeamRow, "FIN_ALLOW_OFFER_CHANGE")
            FIN_ALLOW_PRINT_CONTACT_BILL = mod_Global.GetValue(roTeamRow, "FIN_ALLOW_PRINT_CONTACT_BILL")
            FIN_ALLOW_SO_DELETE = mod_Global.GetValue(roTeamRow, "FIN_ALLOW_SO_DELETE")

            ' FIN_OFFER_DAYS_VALID reads the column FIN_OFFER_VALID. Column names are plain string
            ' literals the compiler cannot check, so renaming either side means editing this
            ' string by hand.
            FIN_OFFER_DAYS_VALID = mod_Global.GetValue(roTeamRow, "FIN_OFFER_VALID")

            ' Paths are text and use GetStringValue. They are stored exactly as returned; this
            ' method does not check that the folders exist.
            FIN_BILL_PATH = mod_Global.GetStringValue(roTeamRow, "FIN_BILL_PATH")
            FIN_OFFER_PATH = mod_Global.GetStringValue(roTeamRow, "FIN_OFFER_PATH")

            ' Both offsets are stored as read; no arithmetic is done with them here.
            FIN_OFFER_OFFSET = mod_Global.GetValue(roTeamRow, "FIN_OFFER_OFFSET")
            FIN_BILL_OFFSET = mod_Global.GetValue(roTeamRow, "FIN_BILL_OFFSET")
            FIN_HAVE_SELLER_ORDERS = mod_Global.GetValue(roTeamRow, "FIN_HAVE_SELLER_ORDERS")

            FIN_BILL_VALUTA = mod_Global.GetValue(roTeamRow, "FIN_BILL_VALUTA")

            ' FIN_TEMPLATE_LOCATION is read with GetValue, even though the TEMPLATE_* properties
            ' below use GetStringValue. Keep each line's helper as it stands when editing, because
            ' the property receives exactly what that helper returns.
            FIN_TEMPLATE_LOCATION = mod_Global.GetValue(roTeamRow, "FIN_TEMPLATE_LOCATION")
            FIN_HAVE_RACUN_OTPREMNICA = mod_Global.GetValue(roTeamRow, "FIN_HAVE_RACUN_OTPREMNICA")

            BASE_COMPANY_DOCUMENTS = mod_Global.GetStringValue(roTeamRow, "BASE_COMPANY_DOCUMENTS")
            ' The program version is read from BASE_VERZIJA_TELRAVO, not from a column named
            ' BASE_PROGRAM_VERZIJA.
            BASE_PROGRAM_VERZIJA = mod_Global.GetStringValue(roTeamRow, "BASE_VERZIJA_TELRAVO")
            ' The four templates are read as text, one column each, under the same names as their
            ' properties.
            TEMPLATE_BILL = mod_Global.GetStringValue(roTeamRow, "TEMPLATE_BILL")
            TEMPLATE_OFFER = mod_Global.GetStringValue(roTeamRow, "TEMPLATE_OFFER")
            TEMPLATE_ORDER = mod_Global.GetStringValue(roTeamRow, "TEMPLATE_ORDER")
            TEMPLATE_AVANS = mod_Global.GetStringValue(roTeamRow, "TEMPLATE_AVANS")

            ' The prefix and suffix properties drop the FIN_ part of their column names. For
            ' example, BILL_PREFIX reads FIN_BILL_PREFIX and OFFER_SUFIX reads FIN_OFFER_SUFIX.
            BILL_PREFIX = mod_Global.GetStringValue(roTeamRow, "FIN_BILL_PREFIX")
            BILL_SUFIX = mod_Global.GetStringValue(roTeamRow, "FIN_BILL_SUFIX")
            OFFER_PREFIX = mod_Global.GetStringValue(roTeamRow, "FIN_OFFER_PREFIX")
            OFFER_SUFIX = mod_Global.GetStringValue(roTeamRow, "FIN_OFFER_SUFIX")

            FIN_PRINT_LOGO = mod_Global.GetValue(roTeamRow, "FIN_PRINT_LOGO")
            FIN_PRINT_BARCODE = mod_Global.GetValue(roTeamRow, "FIN_PRINT_BARCODE")
            ' BOJA_ZAGLAVLJA reads FIN_HEADER_COLOR, and BILL_VRSTA_ID reads FIN_BILL_TYPE_ID.
            ' Searching the row for the property name alone will not find these columns.
            BOJA_ZAGLAVLJA = mod_Global.GetValue(roTeamRow, "FIN_HEADER_COLOR")
            BILL_VRSTA_ID = mod_Global.GetValue(roTeamRow, "FIN_BILL_TYPE_ID")

            ' BS_ISPIS and BS_NAZIV carry a different prefix from the settings columns around
            ' them. The row passed in must still include them, or the helpers are asked for
            ' columns it lacks.
            BILL_VRSTA_ISPIS = mod_Global.GetValue(roTeamRow, "BS_ISPIS")
            BILL_VRSTA_NAZIV = mod_Global.GetValue(roTeamRow, "BS_NAZIV")
            BILL_DESCRIPTION = mod_Global.GetStringValue(roTeamRow, "BILL_DESCRIPTION")
            SER_FIX_CONDITIONS = mod_Global.GetStringValue(roTeamRow, "SER_FIX_CONDITIONS")
            SER_PRINT_BARCODE = mod_Global.GetValue(roTeamRow, "SER_PRINT_BARCODE")
            SER_OPER_PICTURE_PATH = mod_Global.GetStringValue(roTeamRow, "SER_OPER_PICTURE_PATH")

            FIN_PRINT_OFFER_USER_CREATED = mod_Global.GetValue(roTeamRow, "FIN_PRINT_OFFER_USER_CREATED")

            FIN_IS_IN_PDV = mod_Global.GetValue(roTeamRow, "FIN_IS_IN_PDV")
            FIN_AUTO_BLAGAJNA = mod_Global.GetValue(roTeamRow, "FIN_AUTO_BLAGAJNA")
            FIN_ARTICLI_STANJE = mod_Global.GetValue(roTeamRow, "FIN_ARTICLI_STANJE")
            FIN_AUTO_RABAT = mod_Global.GetValue(roTeamRow, "FIN_AUTO_RABAT")
            ' The same column is read again near the end of the method, and that later read is the
            ' one whose value remains.
            SET_SMS_ACTIVATED = mod_Global.GetValue(roTeamRow, "SET_SMS_ACTIVATED")

            ' Example: COMPANY_ID = 5 builds New BASE_Company(5, ""). COMPANY_ID = 0 or below
            ' shows the info box, leaves COMPANY holding whatever it held before, and carries on
            ' with COMPANY_LOGO. If the BASE_Company constructor throws, control goes to the
            ' Catch, so none of the settings from COMPANY_LOGO onward are loaded.
            If COMPANY_ID > 0 Then
                COMPANY = New BASE_Company(COMPANY_ID, "")
            Else
                ' MessageBox.Show is modal, so the load pauses here until the user presses OK. The
                ' box is informational only: no exception is raised, and the remaining reads still
                ' run.
                MessageBox.Show("Nije postavljena firma!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            COMPANY_LOGO = mod_Global.GetValue(roTeamRow, "COMPANY_LOGO")
            FIN_FISKAL_ACTIVE = mod_Global.GetValue(roTeamRow, "FIN_FISKAL_ACTIVE")

            ' Both index settings are stored as read; this method does not check them against any
            ' range.
            FIN_CIJENE_NIVO_INDEX = mod_Global.GetValue(roTeamRow, "FIN_CIJENE_NIVO_INDEX")
            FIN_LOGIN_POS_INDEX = mod_Global.GetValue(roTeamRow, "FIN_LOGIN_POS_INDEX")
            SET_SIFRA_ISPIS = mod_Global.GetValue(roTeamRow, "SET_SIFRA_ISPIS")
            SET_SIFRA_ISPIS_PON = mod_Global.GetValue(roTeamRow, "SET_SIFRA_ISPIS_PON")

            SET_SHOW_FOOTER_IK = mod_Global.GetValue(roTeamRow, "SET_SHOW_FOOTER_IK")
            SER_VOZILA_PATH = mod_Global.GetStringValue(roTeamRow, "SER_VOZILA_PATH")
            SER_BILL_CHOSED_OPTION = mod_Global.GetValue(roTeamRow, "SER_BILL_CHOSED_OPTION")
            FIN_SO_LABEL_CHANGE = mod_Global.GetValue(roTeamRow, "FIN_SO_LABEL_CHANGE")

            FIN_BILL_COMPANY_MANDATORY = mod_Global.GetValue(roTeamRow, "FIN_BILL_COMPANY_MANDATORY")
            SER_SKLADISTE_ID = mod_Global.GetValue(roTeamRow, "SER_SKLADISTE_ID")

            FIN_BILL_PRINT_BILL_LOCATION = mod_Global.GetValue(roTeamRow, "FIN_BILL_PRINT_BILL_LOCATION")
            FIN_BILL_PRINT_BILL_TYPE = mod_Global.GetValue(roTeamRow, "FIN_BILL_PRINT_BILL_TYPE")

            ' The SMS username, password and name are read with GetValue, unlike the FTP and SMTP
            ' credentials above, which use GetStringValue.
            SMS_USERNAME = mod_Global.GetValue(roTeamRow, "SMS_USERNAME")
            SMS_PASSWORD = mod_Global.GetValue(roTeamRow, "SMS_PASSWORD")
            SMS_NAZIV = mod_Global.GetValue(roTeamRow, "SMS_NAZIV")
            SER_MANDATORY_USER = mod_Global.GetValue(roTeamRow, "SER_MANDATORY_USER")

            ' The two year-closing settings are independent reads; neither one is checked against
            ' the other.
            SYS_YEAR_CLOSED_ALLOW_EDIT = mod_Global.GetValue(roTeamRow, "SYS_YEAR_CLOSED_ALLOW_EDIT")
            SYS_YEAR_CLOSED = mod_Global.GetValue(roTeamRow, "SYS_YEAR_CLOSED")


            SER_NALOZI_PATH = mod_Global.GetStringValue(roTeamRow, "SER_NALOZI_PATH")
            FIN_SO_DOC_PATH = mod_Global.GetStringValue(roTeamRow, "FIN_SO_DOC_PATH")

            ' DATE_LOCKED_TO is read before DATE_LOCKED_FROM. Each is independent, so their order
            ' only matters if one of them throws, which leaves the other one unread.
            DATE_LOCKED_TO = mod_Global.GetValue(roTeamRow, "DATE_LOCKED_TO")
            DATE_LOCKED_FROM = mod_Global.GetValue(roTeamRow, "DATE_LOCKED_FROM")

            SYS_HAVE_PP_MARZA = mod_Global.GetValue(roTeamRow, "SYS_HAVE_PP_MARZA")
            SYS_PP_MARZA_DEFAULT_DESC = mod_Global.GetStringValue(roTeamRow, "SYS_PP_MARZA_DEFAULT_DESC")

            ' FIN_BILL_COMPANY_CHECK reads the column FIN_CHECK_COMPANY_DATA, not a column with
            ' its own name.
            FIN_BILL_COMPANY_CHECK = mod_Global.GetValue(roTeamRow, "FIN_CHECK_COMPANY_DATA")
            FIN_CHECK_AVAILABILITY = mod_Global.GetValue(roTeamRow, "FIN_CHECK_AVAILABILITY")

            SYS_HAVE_PNP = mod_Global.GetValue(roTeamRow, "SYS_HAVE_PNP")

            SER_IS_SASIJA_UNIQUE = mod_Global.GetValue(roTeamRow, "SER_IS_SASIJA_UNIQUE")
            SER_IS_REGISTRACIJA_UNIQUE = mod_Global.GetValue(roTeamRow, "SER_IS_REGISTRACIJA_UNIQUE")
            SER_USE_YEAR_IN_LABEL = mod_Global.GetValue(roTeamRow, "SER_USE_YEAR_IN_LABEL")
            SER_PRINT_HEADER = mod_Global.GetValue(roTeamRow, "SER_PRINT_HEADER")
            SER_PRINT_TITLE_NALAZ = mod_Global.GetValue(roTeamRow, "SER_PRINT_TITLE_NALAZ")
            SER_HAVE_OPERACIJE = mod_Global.GetValue(roTeamRow, "SER_HAVE_OPERACIJE")

            ' The raw column value is kept in SER_PREDMET_IMAGE_BYTE_ARR. It is turned into an
            ' image only further down, after the reads that follow up to FIN_ARTICALS_PATH.
            SER_PREDMET_IMAGE_BYTE_ARR = mod_Global.GetValue(roTeamRow, "SER_PREDMET_IMAGE")
            FIN_NO_VP_IN_MP = mod_Global.GetValue(roTeamRow, "FIN_NO_VP_IN_MP")
            ' SER_STATUS_RAD reads SNS_NAME, while SER_STATUS_ID_RAD on the next line keeps its
            ' own column name.
            SER_STATUS_RAD = mod_Global.GetValue(roTeamRow, "SNS_NAME")
            SER_STATUS_ID_RAD = mod_Global.GetValue(roTeamRow, "SER_STATUS_ID_RAD")

            SER_DATE_ZAVRSETKA_MANDATORY = mod_Global.GetValue(roTeamRow, "SER_DATE_ZAVRSETKA_MANDATORY")
            SER_DATE_ORANGE_OFFSET = mod_Global.GetValue(roTeamRow, "SER_DATE_ORANGE_OFFSET")

            CRM_NOTE_PATH = mod_Global.GetStringValue(roTeamRow, "CRM_NOTE_PATH")
            EVID_STROJEVI_PATH = mod_Global.GetStringValue(roTeamRow, "EVID_STROJEVI_PATH")

            RM_OB_IZJAVA_PRODAVATELJA = mod_Global.GetStringValue(roTeamRow, "RM_OB_IZJAVA_PRODAVATELJA")
            FIN_ARTICALS_PATH = mod_Global.GetStringValue(roTeamRow, "FIN_ARTICALS_PATH")

            ' fImage starts as Nothing on every call, so an image left over from an earlier
            ' SetData cannot carry into this one. Only what Byte2Image puts into the variable
            ' counts.
            Dim fImage As Image = Nothing
            Byte2Image(fImage, SER_PREDMET_IMAGE_BYTE_ARR)
            ' Example: if the stored bytes give an image, that image becomes SER_PREDMET_IMAGE. If
            ' Byte2Image leaves fImage as Nothing, the CAR1 image from the project resources is
            ' used instead. Either way the property is set to a picture rather than Nothing.
            If fImage Is Nothing Then
                SER_PREDMET_IMAGE = My.Resources.CAR1
            Else
                SER_PREDMET_IMAGE = fImage
            End If

            ' FIN_MAX_COUNT and every read after it run only if the image step above finishes
            ' without an exception.
            FIN_MAX_COUNT = mod_Global.GetValue(roTeamRow, "FIN_MAX_COUNT")

            SYS_NEW_SETUP_PATH = mod_Global.GetStringValue(roTeamRow, "SYS_NEW_SETUP_PATH")
            FIN_DESC_FONT_SIZE = mod_Global.GetValue(roTeamRow, "FIN_DESC_FONT_SIZE")

            SER_HAVE_EVIDENCIJE = mod_Global.GetValue(roTeamRow, "SER_HAVE_EVIDENCIJE")
            FIN_HAVE_AMBALAZA = mod_Global.GetValue(roTeamRow, "FIN_HAVE_AMBALAZA")

            SER_ASSIGN_USER_BEFORE_BILL = mod_Global.GetValue(roTeamRow, "SER_ASSIGN_USER_BEFORE_BILL")
            FIN_CHECK_BARCODE_ON_BILL_INSERT = mod_Global.GetValue(roTeamRow, "FIN_CHECK_BARCODE_ON_BILL_INSERT")

            SER_HAVE_SN_ZATVARANJA = mod_Global.GetValue(roTeamRow, "SER_HAVE_SN_ZATVARANJA")
            SER_MT_ID_SN = mod_Global.GetValue(roTeamRow, "SER_MT_ID_SN")
            SER_MT_ID_SN_PRO = mod_Global.GetValue(roTeamRow, "SER_MT_ID_SN_PRO")

            SER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR = mod_Global.GetValue(roTeamRow, "SER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR")

            FIN_HAVE_PROFITNI_CENTAR = mod_Global.GetValue(roTeamRow, "FIN_HAVE_PROFITNI_CENTAR")

            ' The PRO_ ids and flags are read one by one; none of them is looked up or checked
            ' here.
            PRO_TYPE_ID = mod_Global.GetValue(roTeamRow, "PRO_TYPE_ID")
            PRO_IS_ODOBRENJE_ACTIVE = mod_Global.GetValue(roTeamRow, "PRO_IS_ODOBRENJE_ACTIVE")
            PRO_USER_OCUPATION_ID = mod_Global.GetValue(roTeamRow, "PRO_USER_OCUPATION_ID")

            PRO_DEFAULT_FACTURED_STATUS_ID = mod_Global.GetValue(roTeamRow, "PRO_DEFAULT_FACTURED_STATUS_ID")

            PRO_TRANSFER_PROJECT_LABEL_TO_BILL_DESCRIPTION = mod_Global.GetValue(roTeamRow, "PRO_TRANSFER_PROJECT_LABEL_TO_BILL_DESCRIPTION")
            PRO_TRANSFER_PROJECT_LABEL_TO_OFFER_DESCRIPTION = mod_Global.GetValue(roTeamRow, "PRO_TRANSFER_PROJECT_LABEL_TO_OFFER_DESCRIPTION")
            PRO_IS_TASK_MANDATORY_FOR_INCOME = mod_Global.GetValue(roTeamRow, "PRO_IS_TASK_MANDATORY_FOR_INCOME")

            PROJ_DOCUMENT_PATH = mod_Global.GetStringValue(roTeamRow, "PROJ_DOCUMENT_PATH")
            PROJ_IS_MAINFORM_MODAL = mod_Global.GetValue(roTeamRow, "PROJ_IS_MAINFORM_MODAL")

            FIN_URA_PATH = mod_Global.GetStringValue(roTeamRow, "FIN_URA_PATH")

            PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME = mod_Global.GetValue(roTeamRow, "PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME")
            PRO_USE_PROJECT_DOC_PATH_FOR_TASK = mod_Global.GetValue(roTeamRow, "PRO_USE_PROJECT_DOC_PATH_FOR_TASK")
            FIN_STOP_TRANSACTION_WITHOUT_DELAY = mod_Global.GetValue(roTeamRow, "FIN_STOP_TRANSACTION_WITHOUT_DELAY")

            FIN_FOOL_EUR_BILL = mod_Global.GetValue(roTeamRow, "FIN_FOOL_EUR_BILL")

            RM_CAN_DELIVER_USLUGA = mod_Global.GetValue(roTeamRow, "RM_CAN_DELIVER_USLUGA")
            BASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME = mod_Global.GetValue(roTeamRow, "BASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME")

            FIN_HAVE_CJENICI = mod_Global.GetValue(roTeamRow, "FIN_HAVE_CJENICI")
            FIN_OFFER_DESCRIPTION_EUR = mod_Global.GetStringValue(roTeamRow, "FIN_OFFER_DESCRIPTION_EUR")
            FIN_BILL_DESCRIPTION_EUR = mod_Global.GetStringValue(roTeamRow, "FIN_BILL_DESCRIPTION_EUR")
            FIN_HAVE_EUR_BILL_PONUDA = mod_Global.GetValue(roTeamRow, "FIN_HAVE_EUR_BILL_PONUDA")
            FIN_COUNT_THREE_DEC_PLACES = mod_Global.GetValue(roTeamRow, "FIN_COUNT_THREE_DEC_PLACES")

            SER_PREDLOZAK_RADNI_LIST = mod_Global.GetStringValue(roTeamRow, "SER_PREDLOZAK_RADNI_LIST")

            SER_CHECK_ROBA_ON_FINAL_STATUS = mod_Global.GetValue(roTeamRow, "SER_CHECK_ROBA_ON_FINAL_STATUS")

            BASE_USERS_DOC_PATH = mod_Global.GetStringValue(roTeamRow, "BASE_USERS_DOC_PATH")

            CRM_STATUS_ID_UPIT_AFTER_PROJECT_CREATED = mod_Global.GetValue(roTeamRow, "CRM_STATUS_ID_UPIT_AFTER_PROJECT_CREATED")
            CRM_STATUS_ID_UPIT_AFTER_REZERVACIJA_CREATED = mod_Global.GetValue(roTeamRow, "CRM_STATUS_ID_UPIT_AFTER_REZERVACIJA_CREATED")

            ' FIN_MAX_ANUAL_INCOME is stored as read; this method does not compare it with any
            ' total.
            FIN_MAX_ANUAL_INCOME = mod_Global.GetValue(roTeamRow, "FIN_MAX_ANUAL_INCOME")

            FIN_CHECK_STANJE_VP = mod_Global.GetValue(roTeamRow, "FIN_CHECK_STANJE_VP")

            SER_HAVE_EQUIPMENT = mod_Global.GetValue(roTeamRow, "SER_HAVE_EQUIPMENT")

            MP_ACCEPT_PRICES_FROM_OFFER = mod_Global.GetValue(roTeamRow, "MP_ACCEPT_PRICES_FROM_OFFER")

            BASE_SELECT_CHARACTERS = mod_Global.GetStringValue(roTeamRow, "BASE_SELECT_CHARACTERS")

            FIN_HAVE_ERACUN = mod_Global.GetValue(roTeamRow, "FIN_HAVE_ERACUN")

            FIN_PROFITNI_CENTAR_URA_MANDATOTY = mod_Global.GetValue(roTeamRow, "FIN_PROFITNI_CENTAR_URA_MANDATOTY")
            FIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY = mod_Global.GetValue(roTeamRow, "FIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY")

            CRM_UPIT_REMINDER_OFFSET = mod_Global.GetValue(roTeamRow, "CRM_UPIT_REMINDER_OFFSET")

            SER_HAVE_PROIZVODNJA_PROLAZNO_SKLADISTE = mod_Global.GetValue(roTeamRow, "SER_HAVE_PROIZVODNJA_PROLAZNO_SKLADISTE")

            FIN_HAVE_HZZO_RECEPTI = mod_Global.GetValue(roTeamRow, "FIN_HAVE_HZZO_RECEPTI")
            ' RCPT_POMAGALO_TAX_ID and RCPT_POMAGALO_TAX_VALUE form a separate id and value pair
            ' from DEFAULT_TAX_ID and DEFAULT_TAX above.
            RCPT_POMAGALO_TAX_ID = mod_Global.GetValue(roTeamRow, "RCPT_POMAGALO_TAX_ID")
            RCPT_POMAGALO_TAX_VALUE = mod_Global.GetValue(roTeamRow, "RCPT_POMAGALO_TAX_VALUE")

            RCPT_ISPORUCITELJ_NAZIV = mod_Global.GetValue(roTeamRow, "RCPT_ISPORUCITELJ_NAZIV")
            RCPT_ISPORUCITELJ_SIFRA = mod_Global.GetValue(roTeamRow, "RCPT_ISPORUCITELJ_SIFRA")
            RCPT_SIFRA_NADLEZNE_ISPOSTAVE = mod_Global.GetValue(roTeamRow, "RCPT_SIFRA_NADLEZNE_ISPOSTAVE")

            RCPT_AKTIVNOST_DOPUNSKO_DEFAULT = mod_Global.GetValue(roTeamRow, "RCPT_AKTIVNOST_DOPUNSKO_DEFAULT")
            RCPT_AKTIVNOST_OSNOVNO_DEFAULT = mod_Global.GetValue(roTeamRow, "RCPT_AKTIVNOST_OSNOVNO_DEFAULT")
            RCPT_NP_VISE_ID = mod_Global.GetValue(roTeamRow, "RCPT_NP_VISE_ID")

            RCPT_NP_VISE = mod_Global.GetValue(roTeamRow, "RCPT_NP_VISE")

            RCPT_NP_HZZO_ID = mod_Global.GetValue(roTeamRow, "RCPT_NP_HZZO_ID")
            RCPT_NP_HZZO = mod_Global.GetValue(roTeamRow, "RCPT_NP_HZZO")

            RCPT_HZZO_COMPANY_ID = mod_Global.GetValue(roTeamRow, "RCPT_HZZO_COMPANY_ID")
            ' RCPT_HZZO_COMPANY reads the column RCPT_HZZO_CompanyName, the only mixed-case column
            ' name in this method. Edits must keep that exact string.
            RCPT_HZZO_COMPANY = mod_Global.GetValue(roTeamRow, "RCPT_HZZO_CompanyName")

            RCPT_DEFAULT_ISPOSTAVA_ID = mod_Global.GetValue(roTeamRow, "RCPT_DEFAULT_ISPOSTAVA_ID")
            ' RCPT_DEFAULT_ISPOSTAVA_NAME goes through GetStringValue, while the other RCPT name
            ' fields above use GetValue.
            RCPT_DEFAULT_ISPOSTAVA_NAME = mod_Global.GetStringValue(roTeamRow, "RCPT_DEFAULT_ISPOSTAVA_NAME")

            TELRAVO_PATH = mod_Global.GetStringValue(roTeamRow, "TELRAVO_PATH")

            FIN_PRINT_PROMET_BLAGAJNICI = mod_Global.GetValue(roTeamRow, "FIN_PRINT_PROMET_BLAGAJNICI")

            FIN_CJENICI_TIP = mod_Global.GetValue(roTeamRow, "FIN_CJENICI_TIP")

            SER_EQUIPMENT_MODE = mod_Global.GetValue(roTeamRow, "SER_EQUIPMENT_MODE")
            ' The online connection string is stored as text only; nothing here opens a connection
            ' with it.
            SER_EQUIPMENT_MODE_ONLINE_CONN_STRING = mod_Global.GetStringValue(roTeamRow, "SER_EQUIPMENT_MODE_ONLINE_CONN_STRING")

            SER_PROIZVODNJA_PROLAZNO_SKLADISTE_ID = mod_Global.GetValue(roTeamRow, "SER_PROIZVODNJA_PROLAZNO_SKLADISTE_ID")

            ' The RS_ column names, including spellings such as MANDATOTY and LOGGRD, are the
            ' strings looked up in the row. They must match the columns exactly, whatever the
            ' property names suggest.
            RS_MODULE_ACTIVE = mod_Global.GetValue(roTeamRow, "RS_MODULE_ACTIVE")
            RS_EXPECTED_DATE_END_MANDATOTY = mod_Global.GetValue(roTeamRow, "RS_EXPECTED_DATE_END_MANDATOTY")
            RS_BILL_BLOCK_IF_NOT_LOGGRD = mod_Global.GetValue(roTeamRow, "RS_BILL_BLOCK_IF_NOT_LOGGRD")
            RS_BILL_BLOCK_IF_EXPECTED_DATE_REACHED = mod_Global.GetValue(roTeamRow, "RS_BILL_BLOCK_IF_EXPECTED_DATE_REACHED")
            RS_IS_RESOURSE_MANDATORY = mod_Global.GetValue(roTeamRow, "RS_IS_RESOURSE_MANDATORY")

            RS_MODULE_SMJENE_ACTIVE = mod_Global.GetValue(roTeamRow, "RS_MODULE_SMJENE_ACTIVE")
            RS_BILL_BLOCK_IF_NOT_IN_SMJENA = mod_Global.GetValue(roTeamRow, "RS_BILL_BLOCK_IF_NOT_IN_SMJENA")

            QR_CODE_POS_WIDTH = mod_Global.GetValue(roTeamRow, "QR_CODE_POS_WIDTH")

            SER_MODULE_OPTOMETRIJA = mod_Global.GetValue(roTeamRow, "SER_MODULE_OPTOMETRIJA")

            FIN_AUTO_RABAT_INFO = mod_Global.GetValue(roTeamRow, "FIN_AUTO_RABAT_INFO")
            FIN_AUTO_RABAT_OTPREMNICE_FACTURE = mod_Global.GetValue(roTeamRow, "FIN_AUTO_RABAT_OTPREMNICE_FACTURE")

            PRO_DEFAULT_TIME_END = mod_Global.GetValue(roTeamRow, "PRO_DEFAULT_TIME_END")

            FIN_MONRY_PAYMENT_ACTIVE = mod_Global.GetValue(roTeamRow, "FIN_MONRY_PAYMENT_ACTIVE")
            FIN_SHOW_ON_BILL_BARCOD = mod_Global.GetValue(roTeamRow, "FIN_SHOW_ON_BILL_BARCOD")
            FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA = mod_Global.GetValue(roTeamRow, "FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA")
            FIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND = mod_Global.GetValue(roTeamRow, "FIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND")

            ' SER_TEHNOLOGY_DEF reads TEH_NAZIV and SER_TEHNOLOGY_DEF_ID reads TEH_ID. These two
            ' properties take their names from neither column.
            SER_TEHNOLOGY_DEF = mod_Global.GetValue(roTeamRow, "TEH_NAZIV")
            SER_TEHNOLOGY_DEF_ID = mod_Global.GetValue(roTeamRow, "TEH_ID")

            FIN_AUTO_DEBT_ON_BILL = mod_Global.GetValue(roTeamRow, "FIN_AUTO_DEBT_ON_BILL")

            SER_OPIS_OPTION = mod_Global.GetValue(roTeamRow, "SER_OPIS_OPTION")
            FIN_PODRUZNICA_PRINT = mod_Global.GetValue(roTeamRow, "FIN_PODRUZNICA_PRINT")
            ' The four backup dates and the skip flag load together. Like every read here, they
            ' are not validated or compared with each other.
            SYS_DATE_BACKUP_FOOL = mod_Global.GetValue(roTeamRow, "SYS_DATE_BACKUP_FOOL")
            SYS_DATE_BACKUP_DIFF = mod_Global.GetValue(roTeamRow, "SYS_DATE_BACKUP_DIFF")
            SYS_DATE_BACKUP_LOCAL = mod_Global.GetValue(roTeamRow, "SYS_DATE_BACKUP_LOCAL")
            SYS_DATE_BACKUP_NETWORK = mod_Global.GetValue(roTeamRow, "SYS_DATE_BACKUP_NETWORK")
            SYS_BACKUP_SKIP_INFO = mod_Global.GetValue(roTeamRow, "SYS_BACKUP_SKIP_INFO")
            FIN_BILL_GROUP_USLUGE = mod_Global.GetValue(roTeamRow, "FIN_BILL_GROUP_USLUGE")

            SER_CHECK_ROBA_ON_PROLAZNO_SKLADISTE_FINAL_STATUS = mod_Global.GetValue(roTeamRow, "SER_CHECK_ROBA_ON_PROLAZNO_SKLADISTE_FINAL_STATUS")
            SER_CHECK_ROBA_IN_NALOG_FACTURED_FINAL_STATUS = mod_Global.GetValue(roTeamRow, "SER_CHECK_ROBA_IN_NALOG_FACTURED_FINAL_STATUS")

            ' SET_SMS_ACTIVATED already got this same column earlier in the method, and this later
            ' read is the value that stands when SetData finishes. Changing how the flag loads
            ' therefore needs both lines changed alike.
            SET_SMS_ACTIVATED = mod_Global.GetValue(roTeamRow, "SET_SMS_ACTIVATED")

            SMS_REZERVACIJA = mod_Global.GetStringValue(roTeamRow, "SMS_REZERVACIJA")
            SMS_IOS = mod_Global.GetStringValue(roTeamRow, "SMS_IOS")
            SMS_PONUDA = mod_Global.GetStringValue(roTeamRow, "SMS_PONUDA")
            SMS_RACUN = mod_Global.GetStringValue(roTeamRow, "SMS_RACUN")
            SMS_UPLATA = mod_Global.GetStringValue(roTeamRow, "SMS_UPLATA")
            ' The conversion properties drop the BASE_ prefix of their columns; for example,
            ' CONVERSION_FIX_VALUE reads BASE_CONVERSION_FIX_VALUE and VALUTA reads BASE_VALUTA.
            ' BASE_CONVERSION_FIX_DESCRIPTION_SHORT and BASE_VALUTA_ISO keep the prefix.
            CONVERSION_FIX_VALUE = mod_Global.GetValue(roTeamRow, "BASE_CONVERSION_FIX_VALUE")
            CONVERSION_FIX_DESCRIPTION = mod_Global.GetStringValue(roTeamRow, "BASE_CONVERSION_FIX_DESCRIPTION")
            BASE_CONVERSION_FIX_DESCRIPTION_SHORT = mod_Global.GetStringValue(roTeamRow, "BASE_CONVERSION_FIX_DESCRIPTION_SHORT")
            CONVERSION_VALUTA = mod_Global.GetStringValue(roTeamRow, "BASE_CONVERSION_VALUTA")
            VALUTA = mod_Global.GetStringValue(roTeamRow, "BASE_VALUTA")
            BASE_VALUTA_ISO = mod_Global.GetValue(roTeamRow, "BASE_VALUTA_ISO")
            CONVERSION_SHOW_INFO = mod_Global.GetValue(roTeamRow, "BASE_CONVERSION_SHOW_INFO")

            FIN_DECLARATION_PRINT_BARCODE = mod_Global.GetValue(roTeamRow, "FIN_DECLARATION_PRINT_BARCODE")
            DECLARATION_ADRESS_NEW_LINE = mod_Global.GetValue(roTeamRow, "DECLARATION_ADRESS_NEW_LINE")

            MEM_HAVE_LOYALTY = mod_Global.GetValue(roTeamRow, "MEM_HAVE_LOYALTY")
            ' The two loyalty ratios are stored as read; this method does no arithmetic with them.
            MEM_LOYALTY_EARNED_POINT_RATIO = mod_Global.GetValue(roTeamRow, "MEM_LOYALTY_EARNED_POINT_RATIO")
            MEM_LOYALTY_POINT_SPENT_RATIO = mod_Global.GetValue(roTeamRow, "MEM_LOYALTY_POINT_SPENT_RATIO")
            MEM_LOYALTY_ART_ID = mod_Global.GetValue(roTeamRow, "MEM_LOYALTY_ART_ID")
            ' MEM_LOYALTY_ARTICAL_NAME reads the column LOYALITY_ART_NAME, which is spelled
            ' differently from the MEM_LOYALTY_ columns around it.
            MEM_LOYALTY_ARTICAL_NAME = mod_Global.GetStringValue(roTeamRow, "LOYALITY_ART_NAME")

            SER_STATUS_CHECK_URL = mod_Global.GetStringValue(roTeamRow, "SER_STATUS_CHECK_URL")

            FIN_MP_POPUST_INDEX = mod_Global.GetValue(roTeamRow, "FIN_MP_POPUST_INDEX")
            REZ_TYPE = mod_Global.GetValue(roTeamRow, "REZ_TYPE")

            MAIL_REZERVACIJA_PARTNER = mod_Global.GetStringValue(roTeamRow, "MAIL_REZERVACIJA_PARTNER")

            ' The field name is read as text through GetStringValue, while the insert flag beside
            ' it goes through GetValue.
            RM_OBLIGATORY_FILD_NAME = mod_Global.GetStringValue(roTeamRow, "RM_OBLIGATORY_FILD_NAME")
            RM_OBLIGATORY_FILD_INSERT = mod_Global.GetValue(roTeamRow, "RM_OBLIGATORY_FILD_INSERT")

            FIN_SO_CHECK_DOST_FACT = mod_Global.GetValue(roTeamRow, "FIN_SO_CHECK_DOST_FACT")

            SER_NALAZ_ANAMNEZA_HEADER_TEXT = mod_Global.GetStringValue(roTeamRow, "SER_NALAZ_ANAMNEZA_HEADER_TEXT")
            SER_NALAZ_PATH = mod_Global.GetStringValue(roTeamRow, "SER_NALAZ_PATH")

            ' The three contact-check settings are stored as read; no contact is checked while
            ' loading.
            BASE_CHECK_CONTACT_PHONE = mod_Global.GetValue(roTeamRow, "BASE_CHECK_CONTACT_PHONE")

            BASE_CHECK_CONTACT_NAZIV = mod_Global.GetValue(roTeamRow, "BASE_CHECK_CONTACT_NAZIV")

            BASE_CONTACT_MOBILE_E164_CHECK = mod_Global.GetValue(roTeamRow, "BASE_CONTACT_MOBILE_E164_CHECK")

            RM_HIDE_IZDATNICA_NC = mod_Global.GetValue(roTeamRow, "RM_HIDE_IZDATNICA_NC")

            FIN_ARTIKLI_GRUPA_OBLIGATORY = mod_Global.GetValue(roTeamRow, "FIN_ARTIKLI_GRUPA_OBLIGATORY")

            FIN_SATI_RADA_U_SLIJEDECEM_DANU = mod_Global.GetValue(roTeamRow, "FIN_SATI_RADA_U_SLIJEDECEM_DANU")

            FIN_WOOCOMERCE_TABLE_SUFIX = mod_Global.GetStringValue(roTeamRow, "FIN_WOOCOMERCE_TABLE_SUFIX")

            FIN_HAVE_NAPOJNICE = mod_Global.GetValue(roTeamRow, "FIN_HAVE_NAPOJNICE")

            FIN_UPLATNICA_ART_OPIS_PRINT = mod_Global.GetValue(roTeamRow, "FIN_UPLATNICA_ART_OPIS_PRINT")

            WOOCOMERCE_WARHOUSE_SINC = mod_Global.GetValue(roTeamRow, "WOOCOMERCE_WARHOUSE_SINC")
            WOOCOMERCE_CREATE_NEW = mod_Global.GetValue(roTeamRow, "WOOCOMERCE_CREATE_NEW")

            ' The FIS_ settings include a date, which is stored as read; nothing here refreshes or
            ' compares it.
            FIS_ACTIVE = mod_Global.GetValue(roTeamRow, "FIS_ACTIVE")
            FIS_AG_ID = mod_Global.GetValue(roTeamRow, "FIS_AG_ID")
            FIS_DATE_KATALOG_REFRESHED = mod_Global.GetValue(roTeamRow, "FIS_DATE_KATALOG_REFRESHED")

            ' FIN_LAST_YEAR_CON_STR uses GetValue, unlike SER_EQUIPMENT_MODE_ONLINE_CONN_STRING,
            ' which goes through GetStringValue.
            FIN_LAST_YEAR_CON_STR = mod_Global.GetValue(roTeamRow, "FIN_LAST_YEAR_CON_STR")

            ' TELRAVO_USERNAME and TELRAVO_PASSWORD read SET_TELRAVO_* columns. PRODUX_PATH keeps
            ' its own column name, while the PRODUX username and password read SET_PRODUX_*
            ' columns.
            TELRAVO_USERNAME = mod_Global.GetStringValue(roTeamRow, "SET_TELRAVO_USERNAME")
            TELRAVO_PASSWORD = mod_Global.GetStringValue(roTeamRow, "SET_TELRAVO_PASSWORD")
            PRODUX_PATH = mod_Global.GetStringValue(roTeamRow, "PRODUX_PATH")
            PRODUX_USERNAME = mod_Global.GetStringValue(roTeamRow, "SET_PRODUX_USERNAME")
            PRODUX_PASSWORD = mod_Global.GetStringValue(roTeamRow, "SET_PRODUX_PASSWORD")

            SET_FIN_KUPON_POS = mod_Global.GetValue(roTeamRow, "SET_FIN_KUPON_POS")

            FIN_IS_OBRACUN_PO_NAPLATI = mod_Global.GetValue(roTeamRow, "FIN_IS_OBRACUN_PO_NAPLATI")
            FIN_OBRACUN_PO_NAPLATI_TEXT = mod_Global.GetStringValue(roTeamRow, "FIN_OBRACUN_PO_NAPLATI_TEXT")

            FIN_NOT_IN_PDV_TEXT = mod_Global.GetStringValue(roTeamRow, "FIN_NOT_IN_PDV_TEXT")

            ISAPI_IS_ACTIVE = mod_Global.GetValue(roTeamRow, "ISAPI_IS_ACTIVE")

            ' This is the last read. A call that gets past it returns with every property above
            ' assigned from this row, and with COMPANY rebuilt when COMPANY_ID is above 0.
            RM_MAP_ART_IZD_EXT = mod_Global.GetValue(roTeamRow, "RM_MAP_ART_IZD_EXT")

        Catch ex As Exception
            ' The failure is shown to the user and then rethrown, so the caller learns that the
            ' load stopped. Properties assigned before the failing line keep their new values, and
            ' every later property keeps the value it had before this call.
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' A bare Throw rethrows the same exception object with its original stack trace,
            ' unlike Throw ex. The caller therefore sees the place inside SetData where the read
            ' failed, after the error box has already closed.
            Throw
        End Try

    End Sub

End Class
