''' <summary>
''' Constants the warehouse forms name through mod_Const: the search fields of frm_FIN_ArticleList
''' (1 code, 2 name, 3 code, name or barcode).
''' </summary>
Partial Module mod_Const

    Public Enum FieldSearchArtiklList
        CODE = 1
        NAZIV = 2
        ART_BAR_KOD = 3
    End Enum

    ''' <summary>frm_BASE_DB_Get actions of the membership screens (values are its Case numbers): 413 settings with the
    ''' types and titles, 415 card, 410/411 insert/update, 416 card log, 422 debits, 425 payment slips, 430 debit types.</summary>
    Public Enum DB_Action
        BASE_LoadClanarineTip = 413
        Get_Membership_Config_Data = 413
        Get_Membership_Card = 415
        Insert_Membership_Card = 410
        Update_Membership_Card = 411
        Get_MEMBERS_CARD_History = 416
        MEM_ZaduzenjeList = 422
        FIN_Ispis_uplatnica = 425
        MEM_Dohvat_TIPOVI_ZADUZENJA = 430
    End Enum

End Module
