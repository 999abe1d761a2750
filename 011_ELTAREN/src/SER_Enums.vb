''' <summary>Mode of the card forms of the service area (journal entry and the like): READ only shows, NEW/INSERT add, EDIT changes.</summary>
Public Enum EDIT_MODE
    READ = 0
    [NEW] = 1
    EDIT = 2
    INSERT = 3
End Enum

''' <summary>Price kind of the service warehouse (m_SKLADISTE_TIP of the work order forms): 2 retail (MPC), 1 wholesale (VPC).</summary>
Public Enum ENUM_RM_MAGACIN_TIP
    VPC = 1
    MPC = 2
End Enum

''' <summary>Warehouse kind as the automotive work order names it: 2 is a retail (sales) unit.</summary>
Public Enum tip_skladista
    Maloprodaja = 2
End Enum

''' <summary>Warehouse kind as the automotive work order names it: 2 is a retail (sales) unit.</summary>
Public Enum WAREHOUSE_TIP
    PRODAJNO_MALOPRODAJNO = 2
End Enum

''' <summary>Mode of the work order forms (m_mode): 1 editing, 2 view only.</summary>
Public Enum BASE_ACTION
    EDIT = 1
    VIEW = 2
    ''' <summary>frm_BASE_DB_Get 119: recapitulation (costs, margin) of the orders of the filter (SRV_REKAPITULACIJA_NALOGA_GetByFilter).</summary>
    GetSERVISNI_NALOG_REZ = 119
End Enum

''' <summary>Mode of the automotive work order form (SetMode): 1 editing, 2 view only.</summary>
Public Enum FormMode
    myEdit = 1
    myView = 2
End Enum

''' <summary>frm_ITEM_LIST options of the work order forms: list 51 (order descriptions) with 0, list 2 (service actions) with 1.</summary>
Public Enum enSourceListOption
    NALOZI = 0
    [DEFAULT] = 1
End Enum

''' <summary>frm_ITEM_LIST option of list 36 (documents of an order): 1 the wholesale documents.</summary>
Public Enum ENUM_RM_DOCUMENT_TYPE
    DOC_VELEPRODAJA = 1
End Enum

''' <summary>frm_BASE_DB_Get action of the order history (items report) of a work order: 1010, HISTORY_SERVISNI_NALOZI_GetByID.</summary>
Public Enum ENUM_BASE_TYPE
    FILTER_SERVICNI_IZVJESTAJ = 1010
End Enum

''' <summary>frm_BASE_DB_Get action of the order history (items report) of a work order: 1010, HISTORY_SERVISNI_NALOZI_GetByID.</summary>
Public Enum BASE_DB_Actions
    Get_rXX_serv_nalog_Stavke = 1010
    SER_GET_SERVISNI_NALOG_MATERIAL_REKAP = 107 ' materials of the order by the recipes (SRV_MATERIALS_BY_NORMATIVS_GetBy_SN_ID)
    SER_GET_SERVISNI_NALOG_MATERIAL_ORGANIZED = 1002 ' the order's articles (SERVISNINALOZI_ARTICALS_Get_By_Filter)
End Enum

''' <summary>frm_BASE_DB_Get actions of the operations work order: 119 recapitulation (SRV_REKAPITULACIJA_NALOGA_GetByFilter), 116 work sheet lines (SERVISNINALOZI_OPERACIJE_GetRadniListData).</summary>
Public Enum BASE_DB_action
    _DB_ACTION_GET_KALKULACIJA_DETAIL_SERVISNI_NALOG = 119
    _DB_ACTION_SER_GET_SERVISNI_NALOG_STAVKE = 116
End Enum

''' <summary>frm_ITEM_GRID layout of the order history items (23).</summary>
Public Enum ENUM_FORM_TYPE_STAVKA
    GRID_SERVISNI_IZVJESTAJ_STAVKE = 23
End Enum

''' <summary>frm_ITEM_GRID layout of the order recapitulation (18).</summary>
Public Enum GRID_TEMPLATE_FOR_REPORT
    TEMP_REP_SER_NALOG_REKAPITULACIJA = 18
End Enum

''' <summary>
''' Lists the machine / equipment card opens: frm_ITEM_LIST 17 machine locations (SOL_*), 18 machine types (SOT_*),
''' 22 records of a machine; SerRadniNalog is the frm_ITEM_GRID layout of the machine's finished orders (the rows of
''' frm_BASE_DB_Get 1001).
''' </summary>
Public Enum enumObjectType
    BasePMjesto = 17
    SerTipStroja = 18
    SerEvidencija = 22
    SerRadniNalog = 1001
End Enum

''' <summary>frm_BASE_DB_Get action of the machine card: 1001, the orders of the filter as a DataSet (SERVISNI_NALOZI_Get_By_Filter_T5).</summary>
Public Enum enumActions
    GET_SER_FINISHED_NALOG = 1001
End Enum

''' <summary>Mode of the automotive work order form: 3 a new order (SetMode).</summary>
Public Enum UpdatingMode
    NoviUnos = 3
End Enum

''' <summary>frm_BASE_DB_Get action of the operations list: 112, the operations of the filter (SRV_SERVISNINALOZI_OPERACIJE_GetBy_Filter).</summary>
Public Enum GET_DATA_ACTION
    GetSER_SERVICES_FOR_OPERATION_FAKE = 112
End Enum

''' <summary>Language keys of the service screens (SetControlStaticText).</summary>
Public Module gLP
    Public Const SER_PREDMET As String = "SER_PREDMET"
End Module

''' <summary>Contact card mode given to ShowContactDetail: 1 editing (G_enumFormMode.EDIT_DATA).</summary>
Public Enum TAB_MODE
    EDIT = 1
End Enum

''' <summary>frm_BASE_DB_Get actions of the operations work order: 123 user by code, 1009 goods not released from the order, 609 goods not invoiced.</summary>
Public Enum ENUM_DB_ACTION
    BASE_USR_GetByKEY = 123
    SER_CHECK_ROBA_ON_NALOG_0 = 1009
    SER_CHECK_ROBA_ON_NALOG_FACTURED = 609
End Enum

''' <summary>Right of a user on a record type (GetEvidencijaRights): 2 entering.</summary>
Public Enum BASE_USER_RIGHTS
    Unos = 2
End Enum

''' <summary>BASE_PrintReport.Save kind: 1 printed straight away.</summary>
Public Enum PRINT_TYPE
    Ispis_direktni = 1
End Enum

''' <summary>frm_BASE_DB_Get action names the optometry order uses: 123 the user with the code typed in.</summary>
Public Class DAL_DB_Main
    Public Enum m_Action
        GET_USER_BY_CODE = 123
    End Enum
End Class
