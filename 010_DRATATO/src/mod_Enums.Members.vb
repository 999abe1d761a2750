''' <summary>
''' Named values other parts pass to DRATATO's forms (as DRATATO.X): list types of frm_ITEM_LIST,
''' kinds of frm_BASE_CompanyList (every kind lists all partners), template kinds of
''' frm_BASE_ChoseFORM.LoadPredlosci_DB, form modes and frm_BASE_DB_Get actions.
''' </summary>
Partial Module mod_Enums

    ''' <summary>List types of frm_ITEM_LIST: FIN_PlanKonta is DRATATO's chart of accounts; the
    ''' other two are the article's packaging (20) and storage (54) lists of ELTAREN's frm_ITEM_LIST.</summary>
    Public Enum base_ITEM_LIST_TYPE
        FIN_PlanKonta = 14
        FIN_ArticleAmbalaza = 20
        FIN_ArtiacleStorage = 54
    End Enum

    ''' <summary>Kind of partner list (frm_BASE_CompanyList's iMode).</summary>
    Public Enum enumCompanyType
        ComTypUmbrellaOrganization = 1
    End Enum

    ''' <summary>Kind of partner list (frm_BASE_CompanyList's iMode).</summary>
    Public Enum ENUM_BASE_COMPANY_TYPE
        company_cl = 1
    End Enum

    ''' <summary>Template kind (PREDLOSCI.PRE_TYPE) for LoadPredlosci_DB; 3 = offers (2 seller
    ''' orders, 4 articles).</summary>
    Public Enum END_MODULES
        FINANCIJE_ULAZ = 3
    End Enum

    ''' <summary>Form mode for SetMode (3 opens a new record, as Mode.Insert).</summary>
    Public Enum BASE_FRM_MODE
        AddMode = 3
    End Enum

    ''' <summary>Actions of frm_BASE_DB_Get (19: a user by ID, ResObj a BASE_User).</summary>
    Public Enum BASE_ACTIONS
        BASE_NEW_USER_BY_ID = 19
    End Enum

End Module

''' <summary>Constants other parts pass to DRATATO's and their own lists.</summary>
Public Class STATIC_VALUES

    ''' <summary>Warehouse kind, as frm_RM_SkladisteLista's second argument (1 wholesale, 2 retail,
    ''' 3 all, 4 material).</summary>
    Public Enum TYPE_SKLADISTE
        MALOPRODAJNO = 2
    End Enum

    ''' <summary>Kind of partner list (frm_BASE_CompanyList's iMode).</summary>
    Public Enum COMPANY_FILTER_TYPE
        DOBAVLJA = 1
    End Enum

End Class
