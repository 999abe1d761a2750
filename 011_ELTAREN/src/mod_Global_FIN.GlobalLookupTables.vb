' Declares the program-wide caches that other code fills and reads: lookup tables as DataTable
' fields, single business objects, Infragistics value lists for grid dropdowns, a few flags and a
' date format string. Every reference field starts as Nothing, so code that reads one must run
' after the code that loads it. Because the module holds one copy of each field, a reload in one
' place is seen everywhere. Value-type fields declared as Nothing take their type's default
' instead.
Imports DRATATO

Partial Public Module mod_Global_FIN
    ''' <summary>
    ''' Built once when the module initializes. Because it is a Public field and not a Const, it can
    ''' be reassigned, and every comparison against it sees the current value.
    ''' </summary>
    Public G_DATE_FISKAL2 As Date = New Date(2026, 1, 1)

    ''' <summary>
    ''' dd gives a two-digit day (5 becomes 05), and MMMM gives the full month name in the current
    ''' culture. The dots are literal separators, including the trailing one.
    ''' </summary>
    Public DATE_FORMAT As String = "dd.MMMM.yyyy."
    '-----------------------------------------------------------
    Public G_KPD_Sifrarnik As cls_KPD_SIFRARNIK

    'Sifrarnici Maloprodaje
    Public G_PRO_LISTS As DataTable = Nothing
    Public G_EQUIPMENT_ROOT_TEMPLATE As EQ_EquipmentTemplate = Nothing
    Public G_WO_Status As DataTable = Nothing
    Public G_SER_RADNJE As DataTable = Nothing
    ''' <summary>
    ''' Assigning Nothing to an Integer stores 0, so this starts at 0 rather than at an empty
    ''' marker.
    ''' </summary>
    Public G_LAST_BILL_ID As Integer = Nothing
    Public G_SER_STATUSES As DataTable = Nothing

    ''' <summary>
    ''' The MP and VP premises and device objects are separate fields, so setting one side leaves
    ''' the other untouched.
    ''' </summary>
    Public G_POSLOVNI_PROSTOR_MP As FIS_PoslovniProstor = Nothing
    Public G_NAPLATNI_UREDJAJ_MP As FIS_NaplatniUredjaj = Nothing
    Public G_MP_SKLADISTE As RM_Skladiste = Nothing
    Public G_SKLADISTA As DataTable = Nothing
    Public G_SKLADISTA_LOKACIJE As DataTable = Nothing
    Public G_SKLADISNI_DOKUMENTI As DataTable = Nothing
    Public G_RM_POSTAVKE As RM_Postavke = Nothing
    Public G_MJESTA_TROSKA As DataTable = Nothing

    'Membershipi
    Public G_MEMBERSHIPS_ALL As DataTable = Nothing
    Public G_MEMBERSHIPS_TYPES As DataTable = Nothing
    Public G_MEMBERSHIPS_TITLES As DataTable = Nothing
    Public G_MEMBERSHIP_TERMINALS As DataTable = Nothing

    ''' <summary>
    ''' Nothing assigned to a Boolean is False, so this flag starts cleared.
    ''' </summary>
    Public b_MEMBERSHIPS_CHANGED As Boolean = Nothing
    Public G_POSTAVKE_MEMBERSHIP As MEM_Postavke_System = Nothing
    Public G_ZADUZENJA_TIPOVI As DataTable = Nothing

    Public G_MJERENJA_VRSTE As DataTable = Nothing
    '***********************
    Public WithEvents G_QUICK_PRIJAVA As frm_UI_QUICK

    Public G_BILL_TYPES As DataTable = Nothing
    Public G_BILL_SPECIFICATIONS As DataTable = Nothing


    Public G_Art_Type As DataTable = Nothing
    Public G_Account_Status As DataTable = Nothing
    Public G_SO_Status As DataTable = Nothing

    Public G_ArticleGroups As DataTable = Nothing
    Public G_ArticleGroupsMain As DataTable = Nothing
    Public G_Articles As DataTable = Nothing
    ''' <summary>
    ''' Unlike its neighbours, this is a DataSet, so readers must pick a table inside it.
    ''' </summary>
    Public G_Accounts As DataSet = Nothing
    Public G_BILL_DESCRIPTIONS As DataTable = Nothing
    Public G_TOUCH_GRUPE As DataTable = Nothing
    Public G_CERTIFIKAT As cls_fis_certifikat = Nothing

    Public G_EQUIPMENT_NAMES_LIST As DataTable = Nothing
    Public G_EQUIPMENT_TEMPLATES As DataTable = Nothing
    Public G_POMAGALA As DataTable = Nothing
    Public G_MONRI_PAYMENTS As DataTable = Nothing
    Public G_FIS_KATALOG As DataTable = Nothing

    Public G_POSLOVNI_PROSTOR_VP As FIS_PoslovniProstor = Nothing
    Public G_NAPLATNI_UREDJAJ_VP As FIS_NaplatniUredjaj = Nothing
    Public G_VP_SKLADISTE As RM_Skladiste = Nothing


    Public ProductsO As Infragistics.Win.ValueList = Nothing  'zajednicka lista za listu artikala (moze se pozivti prije nego je kreirana forma iz koje se poziva)
    Public CodesO As Infragistics.Win.ValueList = Nothing
    Public BarcodesO As Infragistics.Win.ValueList = Nothing
    Public TaxesO As Infragistics.Win.ValueList = Nothing
    '****************************************************************************
    Public Materials As Infragistics.Win.ValueList = Nothing
    Public MaterialCodes As Infragistics.Win.ValueList = Nothing
    '****************************************************************************
    'lista tipova dokumenata
    Public G_DOKUMENTI As DataTable = Nothing

    ''' <summary>
    ''' This Integer starts at 0 and the Boolean below starts at False, because each takes its
    ''' type's default from Nothing.
    ''' </summary>
    Public G_SERVIS_SKLADISTE_TYPE As Integer = Nothing
    Public G_ARTICAL_STANJE_CHANHED As Boolean = Nothing

    Public G_PUTNE_ISPRAVE As DataTable = Nothing
    '' Tehnologije
    Public G_TEHNOLOGIJE As DataTable = Nothing
    Public G_TEHNOLOGIJA_GRUPE As DataTable = Nothing

    '' Resursi
    Public G_RESOURCES_TYPES As DataTable = Nothing
    Public G_REZERVATION_STATUSES As DataTable = Nothing
    Public G_RESOURCE_LOCATIONS As DataTable = Nothing
    '****************************************************************************

    Public G_EVIDENCIJE_VRSTE As DataTable = Nothing
    Public G_EVIDENCIJE_TIPOVI As DataTable = Nothing


#Region "CONFIG OBJEKTI"

#End Region



End Module
