' Holds module-level globals visible across the project: one PN_PutniNalogPostavke instance, a
' connection flag, and the BW_PN code set.
Imports DRATATO

Module mod_PN_Global

    Public G_Postavke_PN As PN_PutniNalogPostavke

    Public NettworckConnection As Boolean

    ''' <summary>
    ''' Values run consecutively from 20 through 27.
    ''' </summary>
    Enum BW_PN

        PN_SETINGS_UPDATE = 20
        PN_SETINGS_GET = 21
        PN_PUTBINALOZI_GET_BY_FILTER = 22
        PN_LOKOVOZNJE_GET_BY_FILTER = 23
        PN_AKONTACIJE_GET_BY_PNID = 24
        PN_TROSKOVI_GET_BY_PNID = 25
        PN_UPDATE_IZVJESTAJ = 26
        PN_LOKOVOZNJE_GET_FOR_PRINT = 27

    End Enum

End Module
