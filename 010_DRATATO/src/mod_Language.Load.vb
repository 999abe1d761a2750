''' <summary>
''' Loading of the language table; needs mod_Functions.LoadLanguage (frm_BASE_DB_Get action 170).
''' </summary>
Partial Public Module mod_Language

    ''' <summary>
    ''' Loads the texts of the language table into G_HASH_LANGUAGE once per login (LoadPostavkeDB
    ''' calls it while G_IS_LANGUAGE_LOADED is False; logging out sets the flag back to False).
    ''' </summary>
    Public Sub lang_SetLanguage()
        mod_Functions.LoadLanguage()
        G_IS_LANGUAGE_LOADED = G_HASH_LANGUAGE IsNot Nothing
    End Sub

End Module
