''' <summary>
''' Named values that forms pass to each other instead of plain numbers (form modes, list types,
''' calendar entry kinds).
''' </summary>
Public Module mod_Enums

    ''' <summary>Form mode, as SetMode of the record forms takes it.</summary>
    Public Enum Mode
        Edit = 1
        [ReadOnly] = 2
        Insert = 3
    End Enum

    ''' <summary>Form mode for SetMode (DRATATO.enumMode.Add_New opens a new record).</summary>
    Public Enum enumMode
        Edit = 1
        Read = 2
        Insert = 3
        Add_New = 3
    End Enum

    ''' <summary>Form mode of frm_BASE_User (SetMode: 1 edit, 2 read-only, 3 insert).</summary>
    Public Enum E_mode
        Edit = 1
        View = 2
        Insert = 3
    End Enum

    ''' <summary>Mode for ShowContactDetail (2 opens the contact read-only).</summary>
    Public Enum CONTACT_MODE
        READ_ONLY_CONTACT = 2
    End Enum

    ''' <summary>How a contact is shown from the calendar (read-only, as CONTACT_MODE).</summary>
    Public Enum CUSTOMER_TYPE
        KUPAC = 2
    End Enum

    ''' <summary>List types of DRATATO's frm_ITEM_LIST that are named rather than numbered.</summary>
    Public Enum E_ItemType
        KORISNIK_GRUPA = 1001
    End Enum

    ''' <summary>Actions of frm_BASE_DB_Get that are named rather than numbered.</summary>
    Public Enum BasePartActionEnum
        ''' <summary>Loads G_APP_BAZE, the databases to import prescriptions from.</summary>
        DB_TABLE_RECEPT_IMPORT_PROCEDURE = 9910
    End Enum

    ' Kind of a calendar entry (KalendarInfo.TIP_ID; the TIP column of REMINDERS_GetALL).
    Public Enum TIP_KALENDAR_EVENT
        TABLE_ID = 1
    End Enum

    Public Enum TIP_KALENDAR
        REMINDER = 2
    End Enum

    Public Enum TIP_KALENDAR_CONTACT
        TABLE_ID = 3
    End Enum

    Public Enum TIP_KALENDAR_NOTES
        TABLE_ID = 4
    End Enum

    Public Enum TIP_KALENDAR_ZADACI
        TABLE_ID = 5
    End Enum

End Module
