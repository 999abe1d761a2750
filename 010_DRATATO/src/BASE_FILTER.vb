''' <summary>
''' Carries the criteria of a search or list as plain mutable state: IDs with display labels, date
''' and time ranges, amount bounds, option indexes and on/off flags. Every property only stores and
''' returns its backing field, so property-backed members and public fields behave alike: no
''' validation, no defaults of their own and no rules linking one member to another. Unset members
''' keep .NET defaults: 0 for numbers, False for flags, Nothing for strings, Guid.Empty for Guid
''' keys and Date.MinValue for dates. Comparing against those defaults is the only way to tell an
''' unset criterion from a set one. Being a class, one instance handed to several callers is shared,
''' so a change made by one is seen by all.
''' </summary>
Public Class BASE_FILTER
    ''' <summary>
    ''' Most criteria come as a label plus a key, here CompanyName and CompanyID; nothing keeps the
    ''' two in step, so changing one leaves the other as it was.
    ''' </summary>
    Private m_CompanyName As String
    Private m_CompanyID As Integer
    Private m_ContactName As String
    ''' <summary>
    ''' ContactID is a Guid, unlike the Integer company and user keys, so "no contact" reads as
    ''' Guid.Empty rather than 0.
    ''' </summary>
    Private m_ContactID As Guid
    Private m_Korisnik As String
    Private m_KorisnikID As Integer
    ''' <summary>
    ''' FindString starts as Nothing, not "", so String.IsNullOrEmpty is the check that covers both
    ''' the unset and the cleared state.
    ''' </summary>
    Private m_FindString As String
    ''' <summary>
    ''' YEAR is stored apart from DateFrom and DateTo; nothing here derives one from the other.
    ''' </summary>
    Private m_YEAR As Integer
    ''' <summary>
    ''' Both dates default to Date.MinValue (1 January 0001), and no check keeps DateFrom on or
    ''' before DateTo, so a reversed range is stored as given.
    ''' </summary>
    Private m_DateFrom As Date
    Private m_DateTo As Date
    Private m_PAYMENT_TYPE_ID As Integer
    Private m_PAYMENT_TYPE As String
    Private m_PROJECT_ID As Integer
    Private m_PROJECT As String
    ''' <summary>
    ''' INDEX and every x_INDEX member start at 0, so an index of 0 cannot be told apart from one
    ''' never set.
    ''' </summary>
    Private m_INDEX As Integer
    ''' <summary>
    ''' IS_FIRMA, IS_KONTAKT and IS_FIRMA_KONTAKTS are independent Booleans, and nothing stops more
    ''' than one being True at once.
    ''' </summary>
    Private m_IS_FIRMA As Boolean
    Private m_IS_KONTAKT As Boolean
    Private m_IS_FIRMA_KONTAKTS As Boolean
    ''' <summary>
    ''' Public fields like this have no property wrapper, yet they act the same as the
    ''' property-backed members, whose getters and setters add no logic.
    ''' </summary>
    Public GROUP_ID As Integer
    Public GROUP As String
    ''' <summary>
    ''' GROUP_ID_NO is a separate key next to GROUP_ID and GROUP_MAIN_ID; the class does not relate
    ''' the three.
    ''' </summary>
    Public GROUP_ID_NO As Integer
    Public GROUP_MAIN_ID As Integer
    Public GROUP_MAIN As String
    Private m_OFFER_ID As Integer
    Private m_BILL_ID As Integer
    Public BILL_LABEL As String
    ''' <summary>
    ''' Each IS_x flag and its x_INDEX (UPLATA here, TYPE and OZ below, PLACANJE further down) are
    ''' stored separately, so setting an index leaves its flag untouched.
    ''' </summary>
    Private m_IS_UPLATA As Boolean
    Private m_UPLATA_INDEX As Integer
    Private m_IS_TYPE As Boolean
    Private m_TYPE_INDEX As Integer
    Private m_IS_OZ As Boolean
    Private m_OZ_INDEX As Integer
    Private m_ARTIKL_ID As Integer
    Private m_ARTIKL As String
    Private m_TIP_ID As Integer
    Private m_TIP As String
    Private m_VoziloID As Integer
    Private m_Vozilo As String
    Public STATUS_ID As Integer
    Public STATUS As String
    Public VRSTA_ID As Integer
    Public VRSTA As String
    Public BLAGAJNA_ID As Integer
    Public BLAGAJNA As String
    Public SKLADISTE_ID As Integer
    Public SKLADISTE As String
    Public SKLADISTE2_ID As Integer
    Public SKLADISTE2 As String
    Public BILL_SPECIFICATION_ID As Integer
    Public DOKUMENT_ID As Integer
    Public DOKUMENT As String
    Public LOAD_REMINDERS As Boolean
    Public HAVE_NC_ZERO As Boolean

    ''' <summary>
    ''' GRUPE_LIST and GRUPE_ID_LIST are single strings that this class neither builds nor splits,
    ''' so their separator format is whatever the code filling them uses.
    ''' </summary>
    Public GRUPE_LIST As String
    Public GRUPE_ID_LIST As String
    Public USER_ASSIGNED_ID As Integer
    Public USER_ASSIGNED As String
    ''' <summary>
    ''' CONTACT_ASSIGNED_ID and the EQUIPMENT_*_ID members below are Guids, unset when equal to
    ''' Guid.Empty.
    ''' </summary>
    Public CONTACT_ASSIGNED_ID As Guid
    Public CONTACT_ASSIGNED As String

    ''' <summary>
    ''' These are three separate flags rather than one choice: all three may be True, or all False,
    ''' at the same time.
    ''' </summary>
    Public COMPANY_ALL As Boolean
    Public COMPANY_ONLY_PODRUZNICE As Boolean
    Public COMPANY_ONLY_FIRME As Boolean
    Public EQUIPMENT_ID As Guid
    Public EQUIPMENT_LABEL As String
    Public EQUIPMENT_MAIN_ID As Guid
    Public EQUIPMENT_MAIN_NAME As String
    Public EQUIPMENT_PART_ID As Guid
    Public EQUIPMENT_PART_NAME As String
    Public EQUIPMENT_TEMPLATE_ID As Guid
    Public EQUIPMENT_PROPERTY_ID As Guid
    Public EQUIPMENT_TEMPLATE_GROUP_ID As Guid
    Public EQUIPMENT_TEMPLATE_GROUP_PART_ID As Guid
    Public EQUIPMENT_TEMPLATE As String
    Public SERVISNI_NALOG_ID As Integer
    Public SERVISNI_NALOG As String
    Public POSLOVNI_PROSTOR_ID As Integer
    Public POSLOVNI_PROSTOR As String
    Public NAPLATNI_UREDJAJ_ID As Integer
    Public NAPLATNI_UREDJAJ As String
    Public RM_DOC_ID As Integer
    Public RM_DOC_LABEL As String
    Public IS_RACUNI As Boolean
    ''' <summary>
    ''' IS_IZNOS is held apart from the bounds, which default to 0 and are not ordered; for example,
    ''' IZNOS_OD = 500 with IZNOS_DO = 100 is kept as is.
    ''' </summary>
    Public IS_IZNOS As Boolean
    Public IZNOS_OD As Double
    Public IZNOS_DO As Double
    Public NO_COMPANY_ID As Integer
    Public NO_COMPANY As String
    Public RACUNI_R1 As Boolean
    Public RACUNI_NAKNADNO_DOSTAVLJENI As Boolean
    Public IS_GROUP_BY As Boolean

    ''' <summary>
    ''' TimeFrom and TimeTo are full Date values defaulting to Date.MinValue, and the class never
    ''' combines them with DateFrom or DateTo.
    ''' </summary>
    Public TimeFrom As Date
    Public TimeTo As Date
    Public USE_BILLS_WITHOUT_SN As Boolean
    Public CLANARINA_TIP_ID As Integer
    Public CLANARINA_TIP As String
    Public CLANSKA_ISKAZNICA_ID As Integer
    Public CLANSKA_ISKAZNICA_IDENTIFICATION As String
    Public SO_ID As Integer
    Public SO_LABEL As String

    ''' <summary>
    ''' Importer, producer and supplier each keep their own label and key pair, independent of
    ''' CompanyName and CompanyID and of one another.
    ''' </summary>
    Public CompanyName_Uvoznik As String
    Public CompanyID_Uvoznik As Integer
    Public CompanyName_Proizvodjac As String
    Public CompanyID_Proizvodjac As Integer
    Public CompanyName_DOBAVLJAC As String
    Public CompanyID_DOBAVLJAC As Integer
    Public WO_ID As Integer
    Public WO_LABEL As String
    Public NORMATIV_ID As Integer
    Public ARTIKL_NORM_ID As Integer
    Public ARTIKL_NORM As String
    ''' <summary>
    ''' ARTIKL_IS_KOMISIJA and ARTIKL_WITH_NORMATIV are Integers, not Booleans, so any Integer is
    ''' accepted and more than two states can be expressed.
    ''' </summary>
    Public ARTIKL_IS_KOMISIJA As Integer
    Public ARTIKL_WITH_NORMATIV As Integer
    Public REZERVACIJA_ID As Integer
    Public RESURS_ID As Integer
    Public RESURS As String
    ''' <summary>
    ''' ID is a general Integer key; ID_G further down is a separate Guid key, and the two are never
    ''' linked.
    ''' </summary>
    Public ID As Integer
    Public OIB As String
    Public SIFRA As String
    Public ZADUZENJE_ID As Integer
    ''' <summary>
    ''' DATE_BIRTHDAY defaults to Date.MinValue like the other dates.
    ''' </summary>
    Public DATE_BIRTHDAY As Date
    Public NO_STORNED_BILL As Boolean
    Public INCLUDE_ARTICAL_AVANSI As Boolean
    Public INCLUDE_RACUNI_AVANSI As Boolean
    Public ORG_UNIT_ID As Integer
    Public ORG_UNIT_NAME As String
    Public ACTIVITY As Integer
    Public IS_TRANSAKCIJSKI As Boolean
    Public IS_RESERVED As Boolean
    Public MJESTO_TROSKA_ID As Integer
    Public MJESTO_TROSKA As String
    ''' <summary>
    ''' IS_MULTY and the Boolean fields after it default to False.
    ''' </summary>
    Public IS_MULTY As Boolean
    Public ARTIKAL_SIFRA As String
    Public SO_IS_NARUDZBA_DOBAVLJACA As Boolean
    Public DATE_INDEX As Integer
    Public OPERACIJA_ID As Integer
    Public OPER_TEH As String
    Public TEHNOLOGIJA_ID As Integer
    Public STROJ As String
    Public STROJ_ID As Integer
    Public LOKACIJA_ID As Integer
    Public LOKACIJA As String
    Public TIP_ID As Integer
    Public TIP As String
    Public EVID_TIP_ID As Integer
    Public EVID_TIP As String
    Public OU_ID As Integer
    Public OU As String
    Public IS_DJELATNIK As Boolean
    Public IS_ACTIVE As Boolean
    ''' <summary>
    ''' STATUS_FINAL is an Integer kept apart from STATUS_ID, with no range check on either.
    ''' </summary>
    Public STATUS_FINAL As Integer
    Public NormativAsignedToArtical As Integer
    ''' <summary>
    ''' CHOSED_OPTION and CHOSED_OPTION_2 take any Integer, and 0 is both the default and a possible
    ''' choice.
    ''' </summary>
    Public CHOSED_OPTION As Integer
    Public CHOSED_OPTION_2 As Integer
    Public CLASS_ID As Integer
    Public TAX_ID As Integer
    Public TAX_NAME As String
    Public ID_G As Guid
    Public TYPE_ID As Integer
    ''' <summary>
    ''' SKIP_SN_with_SO and ADD_SN_WITHOUT_SO are independent, so both may be True together.
    ''' </summary>
    Public SKIP_SN_with_SO As Boolean
    Public ADD_SN_WITHOUT_SO As Boolean
    Public REZERVATION_RESOURCE_USER_ID As Integer
    Public ONLY_NOT_TRANSFERD As Boolean
    ''' <summary>
    ''' NOTE_ID is a Guid key, so Guid.Empty marks it as unset, while NOTE_LABEL starts as Nothing.
    ''' </summary>
    Public NOTE_ID As Guid
    Public NOTE_LABEL As String

    ''' <summary>
    ''' Vozilo and VoziloID are another label and key pair whose properties only pass values
    ''' through.
    ''' </summary>
    Public Property Vozilo() As String
        Get
            Return m_Vozilo
        End Get
        Set(ByVal value As String)
            m_Vozilo = value
        End Set
    End Property

    Public Property VoziloID() As Integer
        Get
            Return m_VoziloID
        End Get
        Set(ByVal value As Integer)
            m_VoziloID = value
        End Set
    End Property

    Public Property ARTIKL_ID() As Integer
        Get
            Return m_ARTIKL_ID
        End Get
        Set(ByVal value As Integer)
            m_ARTIKL_ID = value
        End Set
    End Property

    Public Property ARTIKL() As String
        Get
            Return m_ARTIKL
        End Get
        Set(ByVal value As String)
            m_ARTIKL = value
        End Set
    End Property
    ''' <summary>
    ''' Setting IS_OZ does not touch OZ_INDEX, and the reverse holds too.
    ''' </summary>
    Public Property IS_OZ() As Boolean
        Get
            Return m_IS_OZ
        End Get
        Set(ByVal value As Boolean)
            m_IS_OZ = value
        End Set
    End Property
    Public Property OZ_INDEX() As Integer
        Get
            Return m_OZ_INDEX
        End Get
        Set(ByVal value As Integer)
            m_OZ_INDEX = value
        End Set
    End Property
    Public Property IS_TYPE() As Boolean
        Get
            Return m_IS_TYPE
        End Get
        Set(ByVal value As Boolean)
            m_IS_TYPE = value
        End Set
    End Property
    Public Property TYPE_INDEX() As Integer
        Get
            Return m_TYPE_INDEX
        End Get
        Set(ByVal value As Integer)
            m_TYPE_INDEX = value
        End Set
    End Property

#Region "PAYCHECK"
    ''' <summary>
    ''' IS_UPLATA and UPLATA_INDEX follow the same flag-plus-index pattern and are just as unlinked.
    ''' </summary>
    Public Property IS_UPLATA() As Boolean
        Get
            Return m_IS_UPLATA
        End Get
        Set(ByVal value As Boolean)
            m_IS_UPLATA = value
        End Set
    End Property
    Public Property UPLATA_INDEX() As Integer
        Get
            Return m_UPLATA_INDEX
        End Get
        Set(ByVal value As Integer)
            m_UPLATA_INDEX = value
        End Set
    End Property
#End Region

#Region "BUISSNES SERVICE ORDER"
    Private m_IS_PLACANJE As Boolean
    Private m_PLACANJE_INDEX As Integer
    ''' <summary>
    ''' IS_PLACANJE and PLACANJE_INDEX use backing fields declared just above instead of the field
    ''' block at the top; the behaviour is the same.
    ''' </summary>
    Public Property IS_PLACANJE() As Boolean
        Get
            Return m_IS_PLACANJE
        End Get
        Set(ByVal value As Boolean)
            m_IS_PLACANJE = value
        End Set
    End Property
    Public Property PLACANJE_INDEX() As Integer
        Get
            Return m_PLACANJE_INDEX
        End Get
        Set(ByVal value As Integer)
            m_PLACANJE_INDEX = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' BILL_ID is property-backed while its label BILL_LABEL is a public field; both are set
    ''' independently.
    ''' </summary>
    Public Property BILL_ID() As Integer
        Get
            Return m_BILL_ID
        End Get
        Set(ByVal value As Integer)
            m_BILL_ID = value
        End Set
    End Property

    Public Property OFFER_ID() As Integer
        Get
            Return m_OFFER_ID
        End Get
        Set(ByVal value As Integer)
            m_OFFER_ID = value
        End Set
    End Property

    ''' <summary>
    ''' IS_FIRMA returns exactly what was last assigned, with no check against IS_KONTAKT.
    ''' </summary>
    Public Property IS_FIRMA() As Boolean
        Get
            Return m_IS_FIRMA
        End Get
        Set(ByVal value As Boolean)
            m_IS_FIRMA = value
        End Set
    End Property

    Public Property IS_FIRMA_KONTAKTS() As Boolean
        Get
            Return m_IS_FIRMA_KONTAKTS
        End Get
        Set(ByVal value As Boolean)
            m_IS_FIRMA_KONTAKTS = value
        End Set
    End Property

    Public Property IS_KONTAKT() As Boolean
        Get
            Return m_IS_KONTAKT
        End Get
        Set(ByVal value As Boolean)
            m_IS_KONTAKT = value
        End Set
    End Property

    Public Property INDEX() As Integer
        Get
            Return m_INDEX
        End Get
        Set(ByVal value As Integer)
            m_INDEX = value
        End Set
    End Property

    Public Property PROJECT() As String
        Get
            Return m_PROJECT
        End Get
        Set(ByVal value As String)
            m_PROJECT = value
        End Set
    End Property

    Public Property PROJECT_ID() As Integer
        Get
            Return m_PROJECT_ID
        End Get
        Set(ByVal value As Integer)
            m_PROJECT_ID = value
        End Set
    End Property

    Public Property PAYMENT_TYPE() As String
        Get
            Return m_PAYMENT_TYPE
        End Get
        Set(ByVal value As String)
            m_PAYMENT_TYPE = value
        End Set
    End Property

    Public Property PAYMENT_TYPE_ID() As Integer
        Get
            Return m_PAYMENT_TYPE_ID
        End Get
        Set(ByVal value As Integer)
            m_PAYMENT_TYPE_ID = value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the value unchanged, with no trimming or case change, so any whitespace
    ''' the caller leaves stays in the criterion.
    ''' </summary>
    Public Property FindString() As String
        Get
            Return m_FindString
        End Get
        Set(ByVal value As String)
            m_FindString = value
        End Set
    End Property

    Public Property ContactName() As String
        Get
            Return m_ContactName
        End Get
        Set(ByVal value As String)
            m_ContactName = value
        End Set
    End Property

    ''' <summary>
    ''' ContactID starts as Guid.Empty until a caller assigns it.
    ''' </summary>
    Public Property ContactID() As Guid
        Get
            Return m_ContactID
        End Get
        Set(ByVal value As Guid)
            m_ContactID = value
        End Set
    End Property

    Public Property Korisnik() As String
        Get
            Return m_Korisnik
        End Get
        Set(ByVal value As String)
            m_Korisnik = value
        End Set
    End Property

    Public Property KorisnikID() As Integer
        Get
            Return m_KorisnikID
        End Get
        Set(ByVal value As Integer)
            m_KorisnikID = value
        End Set
    End Property

    ''' <summary>
    ''' DateTo is returned exactly as stored, including any time-of-day part the caller set.
    ''' </summary>
    Public Property DateTo() As Date
        Get
            Return m_DateTo
        End Get
        Set(ByVal value As Date)
            m_DateTo = value
        End Set
    End Property

    Public Property DateFrom() As Date
        Get
            Return m_DateFrom
        End Get
        Set(ByVal value As Date)
            m_DateFrom = value
        End Set
    End Property

    ''' <summary>
    ''' YEAR accepts any Integer, including 0 and negatives.
    ''' </summary>
    Public Property YEAR() As Integer
        Get
            Return m_YEAR
        End Get
        Set(ByVal value As Integer)
            m_YEAR = value
        End Set
    End Property


    Public Property CompanyName() As String
        Get
            Return m_CompanyName
        End Get
        Set(ByVal value As String)
            m_CompanyName = value
        End Set
    End Property

    ''' <summary>
    ''' CompanyID defaults to 0, so 0 is the only sign that no company was chosen.
    ''' </summary>
    Public Property CompanyID() As Integer
        Get
            Return m_CompanyID
        End Get
        Set(ByVal value As Integer)
            m_CompanyID = value
        End Set
    End Property

End Class
