''' <summary>
''' Names the ELTAREN screens give to numbers of other parts: frm_BASE_DB_Get action numbers (each
''' value is the Case of frm_BASE_DB_Get that does the named job), frm_ITEM_LIST list types,
''' frm_BASE_CompanyList / frm_ITEM_GRID modes, and a few settings values.
''' </summary>

#Region "frm_BASE_DB_Get actions"

''' <summary>Warehouse document for the external export (516 EXPORT_TELRAVO_TO_SWING); company price list (741 CJENICI_GetByFilter).</summary>
Public Enum DATA_ACTION
    ACTION_SKLADISNI_DOCUMENT_HEADER_MASTER_GET = 516
    ACTION_FIN_CJENIK_COMPANY_GET = 741
End Enum

''' <summary>Membership card screens: 410 insert, 411 update, 416 card log, 422 debits of a filter, 430 debit types.</summary>
Public Enum toAction
    MEM_MC_New = 410
    MEM_MC_Update = 411
    MEM_MC_History = 416
    MEM_ZAD_Search = 422
    FIN_ZAD_Tipovi_List = 430
End Enum

''' <summary>413 loads the membership settings with the types and titles; 415 a membership card by ID.</summary>
Public Enum Enum_DB_Get_Action
    MEM_GET_TitleTypes = 413
    MEM_GET_CLAN_ISKAZNICA = 415
End Enum

''' <summary>413 membership types and titles; 431 the membership log of a filter.</summary>
Public Enum ENUM_FIN_ACTIONS
    FIN_DB_UCITAJ_CLANSKE_TIPOVE_TITLES = 413
    FIN_ISPIS_CLANSKE_ISKAZNICE_HISTORY = 431
End Enum

''' <summary>454 entries/exits of a filter; 411 membership update.</summary>
Public Enum FinAction
    UI_LoadData_By_Filter_DT = 454
    MEMBERSHIP_UPDATE = 411
End Enum

''' <summary>456 the quick entry of a card read at the door (returns the UI_Item).</summary>
Public Enum enumGetAction
    eFindCardForImportUI = 456
End Enum

''' <summary>116 the work sheet data of an operation.</summary>
Public Enum BASE_COMAND_DB
    SER_GET_DIRECTOR_REPORT_OPERACIJE = 116
End Enum

''' <summary>726 the packagings of an article.</summary>
Public Enum base_DB_TRANSACTION_TYPE
    FIN_ArticleAmbalaza_READ_LIST = 726
End Enum

''' <summary>722 the payment slip data of bills.</summary>
Public Enum ACTION_SQL
    GET_FIN_UPLATNICE = 722
End Enum

''' <summary>Measurement card actions (frm_MEM_Mjerenje).</summary>
Public Module mod_BASE
    Public Enum enumAction
        G_MEM_MEASUREMENT_LOAD_UPLATNICE = 425
        G_MEMBERSHIPS_TYPES_TITLES_LOAD = 413
        G_MEM_MEASURMENT_GET_HISTORY = 416
        G_MEM_MEASURMENT_ADD = 433
        G_MEM_MEASURMENT_UPDATE = 434
        G_MEM_MEASURMENT_GET = 437
    End Enum
End Module

#End Region

#Region "frm_ITEM_LIST list types"

''' <summary>Cost centres (12).</summary>
Public Enum CATALOG_ITEM_TYPES
    MATERIAL = 12
End Enum

''' <summary>Bill descriptions (6), bill specifications (56), cost centres shown as profit centres (12 with option 1).</summary>
Public Enum LIST_TYPE
    DESCRIPTION_LIST = 6
    PROFITNI_CENTAR_LIST = 12
    BILL_SPECIFICATION = 56
End Enum

''' <summary>The branches of a company (no list of this part shows them: the list stays empty).</summary>
Public Enum eFORMS
    FINANCE_PODJELA_FIRMI_KOMPENZACIJA = 70
End Enum

''' <summary>The input invoices' bill kinds: list 56 (bill specifications), opened with option 4.</summary>
Public Enum CommonArticalGrp
    FIN_Artikli = 56
End Enum

''' <summary>Bill types (1) and main article groups (4).</summary>
Public Enum e_doc_MAT_PODRUCJE
    FINA_RACUN_IZLAZNI_VP = 1
    FINA_NAD_ARTIKAL_GRUPA = 4
End Enum

''' <summary>Measurement types (63).</summary>
Public Enum ItemKind
    Measurement_Type = 63
End Enum

''' <summary>Membership cards (5) and measurement types (63).</summary>
Public Module Module_ENUM
    Public Const enumClanarineLista_MemberCardID As Integer = 5
    Public Const enumClanarineLista_MEM_MeasurementTypes As Integer = 63
End Module

#End Region

#Region "other modes and values"

''' <summary>frm_BASE_CompanyList mode 1: the company list.</summary>
Public Enum enumCompClass
    COMP_CUSTOMER = 1
End Enum
Public Enum USER_AUTH_TYPE
    MEMBERSHIPS = 1
End Enum
Public Enum COMP_ITEMST_MODE
    POSLOVNI_PARTNER = 1
End Enum
Public Enum COMPANY_TYPE
    OSTALI_PARTNERI = 1
End Enum

''' <summary>frm_ITEM_GRID kinds (the grid shows every kind the same way).</summary>
Public Enum ITEM_GRID_TYPE
    NOT_FACTURED_OTPREMNICE = 71
    PRODAJNA_DOKUMENTA_FOR_IMPORT = 72
End Enum
Public Enum BASE_GRID_TYPES
    Rekap = 73
    SER_Nalog_MATERIAL_ORGANIZED = 74
End Enum
Public Enum FORMS_LIST
    OBRAZAC_SERVISNOG_NALOGA = 75
End Enum

''' <summary>BASE_User.GetEvidencijaRights: 0 none, 1 view, 2 administer.</summary>
Public Enum TypeOfRights
    RightDenide = 0
    RightView = 1
    RightAdministate = 2
End Enum

''' <summary>Card modes: 1 read only; 3 a new one (copied from the chosen values).</summary>
Public Enum enumEditMode
    READ = 1
End Enum
Public Enum ACTION_MODE
    AddWithCopy = 3
End Enum

''' <summary>CRM enquiry kind 2: an enquiry of a customer (note kinds 2-4 open on the enquiry card, ShowNoteDetail).</summary>
Public Enum CRM_UPIT_TYPE
    UPIT_KORISNIKA = 2
End Enum

''' <summary>frm_IZV_FIN_RUC_ARTICAL: 1 the purchase price of recipe articles from their materials.</summary>
Public Enum e_fin_izv_chosed_option
    normativi_art_ruc = 1
End Enum

''' <summary>Copies printed: a test print is one copy.</summary>
Public Enum ePrintDoc
    Test = 1
End Enum

''' <summary>MEM_CARD_TYPE 1: the card with the red cross layout.</summary>
Public Enum ENUM_FIN_CARD_TYPE
    CL_CARD_CRVENI_KRIS = 1
End Enum

''' <summary>frm_IZV_FRIZ_RADNJE INDEX: 1 closed (finished) entries.</summary>
Public Enum SCH_STATUS_TYPE
    FINISH = 1
End Enum

''' <summary>Scale and its port not set (0).</summary>
Public Enum enm_PERIFERIJA_VAGA_TYPE
    enm_NONE = 0
End Enum
Public Enum enm_ComPort
    enm_COM_NONE = 0
End Enum

''' <summary>CONSTANTS.CONTACT_TYPE: contact card mode 1 (editing the contact person).</summary>
Public Class Constants
    Public Enum CONTACT_TYPE
        CONTACT_PERSON = 1
    End Enum
End Class

#End Region

''' <summary>Kind of work order: 4 the operations work order (SER_HAVE_OPERACIJE).</summary>
Public Enum G_VRSTA_RADNOG_NALOGA
    OPERACIJA = 4
End Enum

''' <summary>Sales actions of frm_BASE_DB_Get: 725 the seller order lines of a filter.</summary>
Public Module mod_PRODAJA
    Public Enum DB_ACTIONS
        FIN_SO_ARTIKLI_POJED_Get = 725
    End Enum
End Module

''' <summary>Global names the settings screens show.</summary>
Public Module mod_Global_Names
    ''' <summary>The licence file beside the program (DRATATO's var_lic_file).</summary>
    Public ReadOnly Property G_LicenceFile As String
        Get
            Return DRATATO.mod_Licenca.var_lic_file
        End Get
    End Property
End Module
