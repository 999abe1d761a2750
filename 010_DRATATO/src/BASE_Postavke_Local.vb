''' <summary>
''' Marked Serializable so that Save can write the whole settings object to the configuration file.
''' Any field or property not set in New starts at its type default: False, 0, Nothing for strings,
''' and Date.MinValue for dates.
''' </summary>
<Serializable()> Public Class BASE_Postavke_Local

    'Global Varijable

    '------------------------------------MEMBER------------------------------------

    Public MEM_PathIskaznica_RDLC As String

    '  SERVIS
    Public SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT As Boolean

    '------ check opcija ----------------------------------------
    Public MEM_HAVE_ZADUZENJA As Boolean
    Public FIN_HAVE_ZADUZENJA As Boolean
    Public SER_ISPIS_KORISNIK_INDEX As Integer

    ''' <summary>
    ''' Each name and ID pair here is two independent fields. Nothing in this class keeps the text
    ''' and the ID in step, so code that changes one must also set the other.
    ''' </summary>
    Public SER_DEFAULT_NALOG_VRSTA As String                             ' default vrste naloga
    Public SER_DEFAULT_NALOG_VRSTA_ID As Integer                         ' default vrste naloga ID
    Public SER_DEFAULT_NALOG_STATUS As String                            ' default vrste naloga
    Public SER_DEFAULT_NALOG_STATUS_ID As Integer                        ' default vrste naloga ID
    Public SER_DEFAULT_OPERACIJA_STATUS As String                       ' default status optop
    Public SER_DEFAULT_OPERACIJA_STATUS_ID As Integer                  ' default status ID_optop
    Public SER_TRANSFER_NALOG_NUM_AND_ORDER_NUM_TO_DESC As Boolean
    Public SER_DEFAULT_NALOG_SERVISER As String                            ' default serviser
    Public SER_DEFAULT_NALOG_SERVISER_ID As Integer                        ' default ID serviser

    Public SER_PREDLOZAK_NALOG As String                                 ' file_predložaka nalogy
    Public SER_PREDLOZAK_PRIMKA As String                                ' file_predložaka primki

    Public SER_CHECK_CONTACT_DATA_MOB As Boolean
    Public SER_CHECK_CONTACT_DATA_MAIL As Boolean
    Public SER_TRANSFER_DATA_TO_BILL_DESC As Boolean
    Public SER_TRANSFER_DESC_TO_FROM_OFFER As Boolean
    Public SER_ISPIS_SIFRA As Boolean
    Public SER_MAXIMIZE_NALOG As Boolean

    Public SER_SET_LOGED_USER_AS_ASSIGNED As Boolean                     ' stavlja ulgovanoga korisnika kao kreatrora servisnog naloga
    Public SER_OPERACIJE_GROUP_BY_NALOG As Boolean
    Public SER_OFFSET_DATE_PLAN_END As Integer

    Public SALON_DEFAULT_FACTURED_STATUS As String                       '  default status bil facturirano
    Public SALON_DEFAULT_FACTURED_STATUS_ID As Integer                   '  default status bil facturirano ID
    Public SER_DEFAULT_STATUS_ID_QUERY_ON_SAVE As Integer                ' default na STATUS SID id u kojem se traži prvenstveno
    Public SER_ASK_ARTICAL_PRINT_ON_BACK As Boolean
    Public SER_ALLOW_SAVE_WITHOUT_DESCRIPTION As Boolean
    Public SER_PRINT_SATI_MATER_ON_SER_PRIMKA As Boolean
    Public SER_ONLY_USLUGA_ADD_IN_NALOG As Boolean
    Public RM_HIDE_IVENTURA_LABEL As Boolean
    Public NALOZI_AUTO_OPEN As Boolean
    Public NALOG_AUTO_PRINT_AND_CLOSE As Boolean
    Public NALOG_NO_PRICE As Boolean
    Public NALOG_PRIMKA_A5 As Boolean
    Public Show_MARZA As Boolean
    Public Show_Rabat As Boolean
    Public Show_ZavisniTrosak As Boolean
    Public HIDE_AL_STANJE As Boolean
    Public HIDE_AL_STANJE_RASPOLOZIVO As Boolean
    Public HIDE_AL_GRUPA As Boolean
    Public HIDE_AL_GRUPA_MAIN As Boolean
    Public HIDE_AL_JED_MJERE As Boolean
    Public HIDE_VPC As Boolean
    Public HIDE_MPC As Boolean
    ''' <summary>
    ''' Defaults in New to the same Integer as Color_ERROR, so negative stock and errors share a
    ''' colour until one of them is changed.
    ''' </summary>
    Public Color_NEGATIVE_STANJE As Integer
    ''' <summary>
    ''' BLAGAJNA_ID and BLAGAJNA, and the default company pair below, are separate fields that must
    ''' be updated together by the caller.
    ''' </summary>
    Public BLAGAJNA_ID As Integer
    Public BLAGAJNA As String
    Public BLAGAJNA_DEFAULT_COMPANY_ID As Integer
    Public BLAGAJNA_DEFAULT_COMPANY As String
    Public GRID_FONT_SIZE As Integer
    Public COPPY_COMPANY_ADDRESS_TO_CONTACT As Boolean
    Public SHOW_PODRUZNICE_CONTACT_IN_MAIN As Boolean
    Public SHOW_BAR_KOD As Boolean
    Public SHOW_OZNAKA_DOBAVLJACA As Boolean
    Public HAVE_EVIDENCIJA_MODUL As Boolean
    Public RM_DOC_DEFAULT_COMPANY_ID As Integer
    Public RM_DOC_DEFAULT_COMPANY As String

    ''' <summary>
    ''' The ID and name of each default warehouse are stored separately, and nothing here links
    ''' them.
    ''' </summary>
    Public SkladisteDefaultMaloprodaja_ID As Integer
    Public SkladisteDefaultMaloprodaja As String
    Public SkladisteDefaultVeleprodaja_ID As Integer
    Public SkladisteDefaultVeleprodaja As String
    Public USE_VALUE_LISTS As Boolean
    Public DISPLAY_START_FORM_INDEX As Integer
    Public SQL_DATABASE_CREATE_PATH As String
    Public FIN_MAXIMIZE_BILL_FORM As Boolean
    Public FIN_BILL_PREUZEO_SHOW As Boolean                ' used on run_new version Informtiv_VP_Bill
    Public MP_HAVE_PONUDE As Boolean
    Public MP_MPC_CHANGE_FOR_USLUGA As Boolean
    Public MP_REKAPITULACIJA_UTRZAKA_FOOL As Boolean
    Public MP_RACUN_OTPREMNICA_PRINT As Boolean
    Public FIN_MP_HAVE_PRIJENOS_VP As Boolean
    Public RM_HAVE_PURCHASE_ORDER As Boolean
    Public USE_PP_OPTION As Boolean
    Public USE_PN_OPTION As Boolean
    Public SHOW_PAKIRANJA_IN_PRIMKA As Boolean
    Public SHOW_PAKIRANJA_IN_BILL As Boolean
    Public HAVE_RESERVATIONS As Boolean
    Public SHOW_BARKOD_IN_OTPREMNICA As Boolean
    Public RM_SHOW_KOLICINA_SUM As Boolean

    Public RM_DEFAULT_SKLADISTE_ID As Integer
    Public RM_DEFAULT_MJESTOTROSKA_ID As Integer
    Public RM_DEFAULT_DOCUMENT_ID As Integer
    Public DO_BANKA_ZATVARANJA_UI_RACUNA As Boolean
    Public REZ_GROUP_RESOURCE As Boolean  ' adds and Group recource Grid
    Public REZ_DEFAULT_STATUS_ID As Integer
    Public REZ_INDEX_ORIJENTATION As Integer
    Public REZ_INDEX_VIEW As Integer
    Public REZ_INDEX_GROUP As Integer ' rezervacija group index
    Public REZ_ALLOW_DROP_RESIZE As Boolean
    Public REZ_DEFAULT_FACTURED_STATUS_ID As Integer
    Public REZ_DEFAULT_NALOG_STATUS_ID As Integer
    Public REZ_AUTO_PRINT_AND_CLOSE As Boolean                 ' priprema za ispis poziva se print form ne cuvaju se postavke forme pociva se str
    Public ALLOW_CHANGE_NOT_FISKALIZED_BILL As Boolean
    Public REZ_MANDATORY_RESOURCE As Boolean
    Public REZ_UNSSIGNED_OWNER_VISIBLE As Boolean
    Public REZ_USE_REZERVACIJA_ARTIKALS As Boolean
    Public EXPORT_MICRONIC As Boolean

    Public FIN_IS_KUPAC_POSITION_RIGHT As Boolean

    Public FIN_USE_NO_RABAT_TAMPLATE_FOR_VP_OFF_BILL As Boolean    ' Vp- verziji skriva rabat, popis i totlsi jer je to na ponudi.

    Public FIN_ARTIKLE_SEARCH_INDEX As Integer
    Public FIN_ARTIKLI_DOSTUPNI_CHECKED As Boolean
    Public FIN_ARTIKLE_RADIO_BUTTON As Integer

    Public FIN_PONUDA_HAVE_POTVRDA_PREUZ As Boolean
    Public SALON_SO_USE As Boolean
    Public SHOW_NEW_BILL As Boolean
    Public SERVIS_IZDATNICA_BY_NORMATIV_REMINDER As Boolean
    Public KAL_CAPACITY_OPTION As Boolean
    '------------------------ SHOW FIELDS---------------------------------
    Public SHOW_CONTACT_COMPANY As Boolean
    Public SHOW_CONTACT_EMAIL As Boolean
    Public SHOW_CONTACT_BIRTHDAY As Boolean
    Public SHOW_CONTACT_POSITION As Boolean
    Public SHOW_CONTACT_DATE_CREATED As Boolean
    Public SHOW_CONTACT_USER_CREATED As Boolean
    Public SHOW_DJELATNIK As Boolean
    Public SHOW_KPD As Boolean
    Public FIN_BILL_PRINT_COPPY As Boolean
    Public SHOW_DEKLARACIJA_DETAIL As Boolean

    Public SET_IZV_REKAP_ART_RB As Integer

    Public TEST_MODE As Boolean
    Public T_O_U_C_H__M_O_D_E As Boolean
    Public T_O_U_C_H__HORIZONTAL As Boolean
    Public GMAIL As String
    Public GMAIL_PASSWORD As String
    Public GMAIL_PREFIX As String
    Public INV_ADD_COUNT As Boolean           ' ako je UI da se inventura prikazuje zbrojeno sa UI
    Public SHOW_DATE_ISPIS As Boolean
    Public OPCIJA_BRZOG_ZATVARANJA_RACUNA As Boolean
    Public AUTO_BACKUP As Boolean
    Public AUTO_BACKUP_PATH As String
    Public DROPBOX_FOLDER As String

    Public DROPBOX_TOKEN As String

    Public AUTO_BACKUP_FTP_PASSWORD As String
    Public AUTO_BACKUP_FTP_SERVER As String
    Public AUTO_BACKUP_FTP_USERNAME As String

    Public RM_TEMP_ETIKETA_PATH As String
    Public RM_TEMP_DEKLARACIJA_PATH As String
    Public TEMP_ETIKETA_STROJEVI_PATH As String
    Public DECLARATION_ETIKETA_DEFAULT_PRINTER As String

    Public KNJIGOVODSTVO_FILE_PATH As String
    Public SER_CAN_BILLED_NALOG_CHANGE As Boolean
    Public SER_STAR_FORM_OPERACIJE_ACTIVITY As Boolean
    Public FIN_FOCUS_ON_COMPANY_LIST As Boolean
    Public FIN_ALLOW_DATE_DOCUMENT_EDIT  As Boolean
    Public AUTENTICATE_BY_SIFRA  As Boolean

    Public MEM_POSJETE_CONTACT_LIST_ACTIVE As Boolean
    Public MEM_POSJETE_ACTIVE As Boolean
    Public MEM_VIRMAN_ISPIS_VALUTA As Boolean
    Public MEM_SHOW_DATUM_VALIDITY_LJECNICKI As Boolean
    Public MEM_COM_PORT_ULAZ As String
    ''' <summary>
    ''' The serial speeds and ports have no default in New, so the speeds are 0 and the ports are
    ''' Nothing until they are set.
    ''' </summary>
    Public MEM_COM_SPEED_ULAZ As Integer
    Public MEM_COM_PORT_IZLAZ As String
    Public MEM_COM_SPEED_IZLAZ As Integer
    Public MEM_COM_PORT_VRATA As String
    Public MEM_COM_SPEED_VRATA As Integer


    Public PROIZVODNJA_SKLAD_ID_IZDATNICE As Integer
    Public PROIZVODNJA_SKLAD_ID_PRIMKE As Integer
    Public PROIZVODNJA_STATUS_ID_DEFAULT As Integer
    Public PROIZVODNJA_STATUS_DEFAULT As String
    Public PROIZVODNJA_ARTIVAL_WITH_NO_NORMATIV_CHOSE As Boolean
    Public PROIZVODNJA_MT_ID_DEFAULT As Integer
    Public PROIZVODNJA_MT_DEFAULT As String

    Public RM_FORM_MAXIMIZED As Boolean                          ' When form is load automaticly maximize
    Public RM_SHOW_URA_DETAIL_IN_PRIMKA As Boolean
    Public RM_ALLOW_NAB_PRICE_0 As Boolean
    Public RM_USE_SHORT_PRIMKA As Boolean
    Public RM_SHOW_OZNAKA_DOBAVLJACA As Boolean
    Public MALOPRODAJA_EXPLORER_BAR As Boolean
    Public FIN_COPPY_OFFER_DESC_TO_BILL As Boolean
    Public FIN_OFFER_STATUS_INDEX As Integer
    Public SER_NALOG_TYPE_INDEX As Integer               ' vrsta insderta ordera 0 normal 1 groupd
    Public SETT_SHOW_CONTACT_COMPANY As Boolean
    Public FIN_SHOW_SKLADISTE_STANJE_ON_INSERT As Boolean
    Public FIN_SO_STAVKE_HIDE As Boolean
    Public FIN_NO_COLORS_IN_ARTICLE_LIST As Boolean
    Public FIN_SO_SHOW_SKLAD_DOC_IN_BILL As Boolean       ' preko opcije poravnjanja zeli da se izlista sa stanjem dokumeta skald
    Public FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL As Boolean    ' preko opcije poravnjanja zeli da se izlista sa stanjem dokumeta skald
    Public FOCUS_PRICE_NO_VALUE_LIST As Boolean

    Public FIN_RM_ASK_PAKIRANJE As Boolean

    ''' <summary>
    ''' Holds the colour as a signed ARGB Integer, as produced by Color.ToArgb in New. Use
    ''' Color.FromArgb to turn it back into a Color. The setter accepts any Integer without checking
    ''' it.
    ''' </summary>
    Public Property Color_OK() As Integer
        Get
            Return m_Color_OK
        End Get
        Set(ByVal value As Integer)
            m_Color_OK = value
        End Set
    End Property

    ''' <summary>
    ''' The setter performs no validation. New sets the default straight into the backing field, so
    ''' it bypasses this setter.
    ''' </summary>
    Public Property Color_ERROR() As Integer
        Get
            Return m_Color_ERROR
        End Get
        Set(ByVal value As Integer)
            m_Color_ERROR = value
        End Set
    End Property

    '----------- envirourment info------------------------------------------
    Public TEMPLATE_OFFER_VP As String
    Public TEMPLATE_OFFER_MP As String  ' poziva se u ponudi Produx_Ponuda odredjuje se template

    Public TEMPLATE_BILL_MP As String
    Public TEMPLATE_BILL_VP As String
    Public TEMPLATE_BILL_VP_EUR As String
    Public TEMPLATE_ORDER As String
    Public TEMPLATE_AVANS As String
    Public REZ_COPY_DATE_TO_DESC As Boolean                ' premke zavrsetak rada i count pass num day
    Public REZ_PASS_NUM_DAY_TO_COUNT As Boolean            ' prebacuje broj dana u count
    Public REZ_QUERY_NUM_DAX_OFFEST As Boolean                   ' postavlja na auto offset
    Public REZ_AUTOREFRESH_MIN As Integer
    Public REZ_DAYLY_TIMESLOT As Integer
    Public REZ_DAYLY_HOUR_START As Double
    Public REZ_DAYLY_HOUR_STOP As Double
    Public WEB_AUTOREFRESH_MIN As Integer
    Public REZ_DEFAULT_HOUR_START As Double
    Public REZ_DEFAULT_HOUR_STOP As Double
    Public REZ_DAYLY_PAUZA_START As Double ' pauza u jedenje 11. 5
    Public REZ_DAYLY_PAUZA_STOP As Double '14

    Public FIN_PRINT_CONTACT_OIB As Boolean         ' ispisuje oib pod adresom
    Public FIN_PRINT_CONTACT_PHONE As Boolean

    Public SER_SET As String

    Public WO_ALLOW_CHANGE As Boolean
    Public WO_ALLOW_cb_WO_AllowMultipleIzdatnice As Boolean

    Public ODRZAVANJE_SUSTAVA_ACTIVE As Boolean
    Public ODRZAVANJE_TEXT As String
    Public FIN_PRINT_POZIV_NA_BROJ As Boolean

    Public FIN_ART_FORM_HEIHGT As Integer
    Public FIN_ART_FORM_WIDTH As Integer
    Public BASE_GUI_COLOR As Integer
    Public FIN_AUTO_BILL As Boolean
    Public FIN_MP_SKLADISTE_CHANGE As Boolean

    Public MEM_AUDIO_HELLO As String
    Public MEM_AUDIO_BYE As String
    Public MEM_AUDIO_ERROR As String
    Public MEM_AUDIO_INVALID As String

    '------------------- MEMBERSHIP -----------------------------
    Public MEM_ORGANIZATION_ID As Integer
    Public MEM_ORGANIZATION As String
    Public MEM_CLANARINA_TIP_ID As Integer
    Public MEM_CLANARINA_TIP As String
    Public MEM_DEFAULT_MEASUREMENT_TYPE_ID As Integer
    Public MEM_AUTO_PRINT_AND_CLOSE As Boolean

    '-------------------------- EXTERNA SUSTAVA ---------------------------------------------
    Public EXTERN_DELTA_OMEGA As String  '  Delta omega pathovi i naziv baze

    Public EXTERN_NAVA As String    '' export daljanje u modul nava
    Public EXTERN_CASE_BLUE As String

    Public EXTERNAL_SN_SNACK_SERVICE_PATH As String  ' putanja na servis programa
    Public EXTERNAL_SN_SNACK_DB_PATH As String       ' put do access baze u kojoj se sacuvava 


    Public EXTERNAL_CARD_APP_RENVORIA As String

    Public EXTERN_PRODUX As String
    Public EXTERN_SWING As String  '  swing
    Public EXTERN_MYSQL_WEB_SHOP As String  '  MYSQL sinhronizacija

    Public WOOCOMERCE_URL As String  ' url do woo comerce servera
    Public WOOCOMERCE_KEY As String     ' woocomerce api key
    Public WOOCOMERCE_SECRET As String       ' woocomerce sequrity code

    Public EXTERN_MYSQL_WEB_SHOP_TYPE_INDEX As Integer
    Public FIN_ART_LIST_COLUMN_FILTER_ACTIVE As Boolean
    Public FIN_ART_LIST_DOBAVLJAC_DATA_SHOW As Boolean
    Public FIN_ARTICAL_LIST_STANJE_UPDATE_OPTION As Integer
    Public FIN_NOT_USE_ARTICALS_VALUE_LIST As Boolean
    Public FIN_ARTICAL_DETAIL_SOURCE_INDEX As Integer

    Public MEM_CARD_TYPE As Integer                 ' index kartice dali je legic il tag
    Public CHECK_CONTACT_OIB_VALIDITY As Boolean
    Public ARTICAL_SIFRA_SEARCH_INDEX As Integer
    Public RM_PRIMKA_VALUTNA As Boolean
    Public RM_PRIMKA_OTKUPNI_BLOK As Boolean
    Public FIN_VP_DATE_RN_MODIFY As Boolean
    Public FIN_RN_OTP_WUTHOUT_VRSTA As Boolean
    Public RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI As Boolean        ' na vpc a ne mpc ramuna nabavni iznos
    Public FIN_ART_AVAILABLE_NO_EDIT As Boolean

    Public FIN_SQL_ART_SCRIPT As String
    Public ODRZAVANJE_KARTICA_IZMJENA_ACTIVE As Boolean  ' isključuje modul kartice dok ga ne nadovežu
    '-----------------------------File STORAGE---------------------------------------
    Public FS_PATH As String
    Public FS_EXTENSION As String

    '-------------------------------- obavijesti alerts ------------------------------------------------
    Public ALERT_MIN_KOLICINA As Boolean
    Public ALERT_NEGATIVNA_MARZA As Boolean
    Public MP_STOP_MIN_KOLICINA As Boolean

    Public BO_PP_ID As Integer
    Public BO_SKL_ID As Integer
    Public FIN_SHOW_NEW_ON_TOOL_BAR As Boolean
    ''' <summary>
    ''' Not set in New, so it stays 0 until configured. Any amount derived from it is 0 until then.
    ''' </summary>
    Public FIN_EUR_DEFAULT_TECAJ As Double
    Public FIN_NUMBER_COPY As Double
    Public FIN_NUMBER_COPY_MONRI As Integer
    Public FIN_SHOW_BILL_BILJESKA As Boolean
    Public POC_FIN_UL_VRSTA_RN_ID As Integer               ' početna vrsta racuna koja razdvaja stare nove racune
    Public POC_FIN_UL_NACIN_PLACANJA_ID As Integer  '' početna način placanja na mppos
    '---------------------------------- status _stanja-------------------------------------
    Public SO_STATUS_ID_POCETNI As Integer ' početni status naloga za robu za potpunu isporuku
    Public SO_STATUS_ID_AFTER_BILL As Integer ' status naloga nakon postavljanje naloga
    Public SO_STATUS_ID_GLS_AFTER_NALJEPNICE As Integer ' status nakon tiska naljepnica
    Public SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT As Integer ' status nakon importa uplate
    Public SO_GLS_PATH As String                   ' putanja do putanja  

    Public FIN_ERACUN_PATH As String
    Public FIN_ERACUN_TYPE As Integer
    Public FIN_ERACUN_USERNAME As String
    Public FIN_ERACUN_PASSWORD As String
    Public FIN_ERACUN_API_TOKEN As String
    Public FIN_ERACUN_DEFAULT_POSLOVNI_PROCES As String
    Public FIN_ERACUN_ASK_FOR_ATTACHMENTS As Boolean

    Public FIN_BARCODE_WEIGT_TEMPLATE As String                  ' definicija teksta za weigt get

    Public LOG_ERROR_ENABLED As Boolean                  ' omogucava logove greška koje vodi aplikacija bez obzira da lije prebačeno na Development
    Public LOG_POREZNA_DISABLED As Boolean  ' omogucava ulaz bez poreznog na efu windows install folder porezna app
    Public LogDirectory As String
    Public MULTYCALENDAR_HIDEN As Boolean               ' skriva multycalendae
    Public FIN_ART_DEF_TYPE_INDEX As Integer
    Public FIN_ART_DEF_JM As String
    Public BASE_SEARCH_DESCRIPTION_DESCRIPTION As Boolean   ' search text in description field

    Public FIN_MT_ID_DEFAULT As Integer        ' default mjesto troska ID
    Public FIN_URA_ZAVISNI_DEFAULT_TAX_ID As Double
    '---------------------------------- PRojekti prouduktivnost--------------------------------------------------------------------------------------------------
    Public PRO_DEFAULT_STAT_ID_PROJ As Integer               ' default status id projekta
    Public PRO_DEFAULT_STAT_ID_TASK As Integer               ' default task status projekta
    Public PRO_DEFAULT_FILTER_STATUS_PROJ As Integer ' nefault status projekta u listi projekta u gridu fiter
    Public PRO_DATE_FINISH_PASS_TO_TASK As Boolean  ' pri promjeni statusa projetka kao zavšrnog datum završetak projekta ide u zadatak
    Public PRO_SHOW_DESC As Boolean        ' prekazuje u projektima

    '--------------------------------- VAGA----------------------------------------------------------------------------
    Public PERIFERIJA_VAGA_TYPE As Integer         ' detinihran en + Index roe 0 = default 1 = kocerovic
    ''' <summary>
    ''' Starts at 0 because New does not set it.
    ''' </summary>
    Public PERIFERIJA_VAGA_COM_PORT_NUM As Integer  ' COM - port na kojem je vaga spojena
    Public FIN_INCLUDE_TRANSAKCIJSKI As Boolean  ' obuhvaća racune koji nisu plaćeni preko blagajne 
    '--------------------------------------RESTRECTIONS------
    Public IS_RESTRECTED_USER As Boolean ' dali je restricted korisnik ?

    Public FIN_TOUCH_FONT_OFFSET As Integer
    Public FIN_NO_PP_IN_REKAPITULACIJA_UTRZAKA As Boolean  ' microstore REKAP UTRZAKA ne uzimaju uzim pp samo po nacinu placanja
    Public CRM_GROUP_INDEX As Integer               ' CRM grud index
    Public RM_GROUP_INDEX As Integer
    Public SER_PATH_LOCAL_NALOZI As String '  posebno se vode lokalno u order manageru
    Public SER_PATH_LOCAL_OPER_PICTURE As String '  posebno se vode lokalno u order manageru
    Public SHOW_SQL_QUERY_IN_DELTA_SYNC As Boolean

    Public SER_EQUIPMENT_MODE_IS_OFFLINE As Boolean '  oprema uređuje u ofline men

    Public PRODUX_PATH_OFFLINE As String


    Public FIN_EXPORT_OTHER_ERP As Boolean   '  event srialize fin cor bajndinga ponbueni rn ili express
    Public VAGA_PATH_TXT As String               ' putanja na txt fileu koji dobija težinu
    Public VAGA_PROGRAM_EXE As String
    Public MONRI_IP As String
    Public MONRI_TERMINAL As String
    ''' <summary>
    ''' Starts at 0 because New does not set it.
    ''' </summary>
    Public MONRI_PORT As Integer
    Public Ocp_Apim_Subscription_Key As String
    ''' <summary>
    ''' Starts at Date.MinValue, so until a first sync stores a value, every real date compares as
    ''' later.
    ''' </summary>
    Public MEM_SNAC_LAST_UI_SINC As Date
    Public POSTAVKA_GROUP_NU As Boolean
    Public SMS_POSL_PROSTOR_ID As Integer
    Public SMS_POSL_PROSTOR As String
    Public RM_OTKUPNI_BLOK_CHECKED As Boolean
    Public FIS_API_KEY As String
    Public WEB_SHOP_SINC_TYPE As Integer ' 0  postavlja knjigu artikala ima lider 1 samo ima artikl 2 default lider
    ''' <summary>
    ''' Starts at Date.MinValue until a sync date is stored.
    ''' </summary>
    Public WEB_SHOP_SINC_LAST_DATE As Date


    '---------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '-------------------------------------------Kraj postavki na raćunu----------------------------
    '------------------------------------------------------------------------------------------------
    Public Sub Save()

        ' Save writes the global G_Postavke_LOCAL, not necessarily Me. Calling Save on any other
        ' instance still persists the global one.
        Try
            ' In VB, a Nothing string compares equal to "", so nothing is written while
            ' ConnectionString is either Nothing or empty.
            If G_Postavke_LOCAL.ConnectionString <> "" Then
                ' The two parts are joined with no separator added, so G_ApplicationPath must
                ' already end with one.
                modFile_SaveObject_Serialized(G_Postavke_LOCAL, G_ApplicationPath & G_ConfigFile)
            End If
        Catch ex As Exception
            ' The exception is shown to the user and is not rethrown. A caller of Save cannot tell
            ' whether the write failed.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Backing fields for the properties below. Only m_Show_SIFRA has an initializer, and it runs
    ''' before the body of New.
    ''' </summary>
    Private m_ConnectionString As String
    Private m_RemindAlarm As Boolean
    Private m_RemindBirthdays As Boolean
    Private m_RemindHospital As Boolean
    Private m_RemindAdvance As Integer   ' in minutes

    Private m_OfferValid As Integer
    ''' <summary>
    ''' Show_SIFRA starts True, while Show_PDV, Show_OPIS and Show_OPIS_DODATNI start False.
    ''' </summary>
    Private m_Show_SIFRA As Boolean = True

    Private m_Show_PDV As Boolean
    Private m_Show_OPIS As Boolean
    Private m_Show_OPIS_DODATNI As Boolean

    Private m_Color_OK As Integer
    Private m_Color_ERROR As Integer

    Public Property Show_OPIS() As Boolean
        Get
            Return m_Show_OPIS
        End Get
        Set(ByVal value As Boolean)
            m_Show_OPIS = value
        End Set
    End Property


    Public Property Show_OPIS_DODATNI() As Boolean
        Get
            Return m_Show_OPIS_DODATNI
        End Get
        Set(ByVal value As Boolean)
            m_Show_OPIS_DODATNI = value
        End Set
    End Property
    Public Property Show_SIFRA() As Boolean
        Get
            Return m_Show_SIFRA
        End Get
        Set(value As Boolean)
            m_Show_SIFRA = value
        End Set
    End Property

    Public Property Show_PDV() As Boolean
        Get
            Return m_Show_PDV
        End Get
        Set(ByVal value As Boolean)
            m_Show_PDV = value
        End Set
    End Property

    Public Property OfferValid() As Integer
        Get
            Return m_OfferValid
        End Get
        Set(ByVal value As Integer)
            m_OfferValid = value
        End Set
    End Property

    Public Property RemindBirthdays() As Boolean
        Get
            Return m_RemindBirthdays
        End Get
        Set(ByVal value As Boolean)
            m_RemindBirthdays = value
        End Set
    End Property

    Public Property RemindHospital() As Boolean
        Get
            Return m_RemindHospital
        End Get
        Set(ByVal value As Boolean)
            m_RemindHospital = value
        End Set
    End Property

    Public Property RemindAdvance() As Integer
        Get
            Return m_RemindAdvance
        End Get
        Set(ByVal value As Integer)
            m_RemindAdvance = value
        End Set
    End Property

    Public Property RemindAlarm() As Boolean
        Get
            Return m_RemindAlarm
        End Get
        Set(ByVal value As Boolean)
            m_RemindAlarm = value
        End Set
    End Property

    ''' <summary>
    ''' Save checks this value on the global instance and writes nothing while it is Nothing or "".
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return m_ConnectionString
        End Get
        Set(ByVal value As String)
            m_ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the defaults that differ from the type defaults, plus a few that are repeated
    ''' explicitly. A newly constructed object therefore reflects these values, while a loaded file
    ''' carries whatever was saved.
    ''' </summary>
    Public Sub New()
        Try
            RemindAlarm = True
            RemindBirthdays = True
            RemindHospital = True
            ' Together with the unit noted on m_RemindAdvance, the default reminder lead time is
            ' 10 minutes.
            RemindAdvance = 10
            OfferValid = 2

            ' The default is written to the field directly rather than through Color_ERROR, so the
            ' property setter does not run. Color_NEGATIVE_STANJE gets the same value two lines
            ' below.
            m_Color_ERROR = -18505
            ' Stored as an Integer from ToArgb. LightGreen is fully opaque, so its alpha byte is
            ' 255 and the Integer is negative, as the error default also is.
            m_Color_OK = Color.LightGreen.ToArgb
            Me.Color_NEGATIVE_STANJE = -18505
            Me.COPPY_COMPANY_ADDRESS_TO_CONTACT = True
            Me.SHOW_PODRUZNICE_CONTACT_IN_MAIN = True       ' aktivehn su kompankje podružnice
            Me.USE_VALUE_LISTS = False
            Me.RM_FORM_MAXIMIZED = True
            Me.RM_SHOW_URA_DETAIL_IN_PRIMKA = True
            Me.FIN_NOT_USE_ARTICALS_VALUE_LIST = True
            Me.DISPLAY_START_FORM_INDEX = 6  ' trgovina

            Me.FIN_NO_COLORS_IN_ARTICLE_LIST = True


            Me.FIN_ARTICAL_LIST_STANJE_UPDATE_OPTION = 2 ' provjerava stanje u optionako je 3 uvijek 2 samo u maloprodaji
            Me.FIN_MAXIMIZE_BILL_FORM = True
            Me.FIN_ART_DEF_TYPE_INDEX = 0
            Me.FIN_ART_DEF_JM = "KOM"
            Me.Ocp_Apim_Subscription_Key = "YOUR_SUBSCRIPTION_KEY"
            Me.REZ_DEFAULT_HOUR_START = 0
            Me.REZ_DEFAULT_HOUR_STOP = 0

        Catch ex As Exception
            ' Any failure in New surfaces as a plain Exception carrying the original message. The
            ' new exception's inner exception is the original's InnerException, not the original
            ' exception itself, so the original type and stack trace are not attached.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

End Class
