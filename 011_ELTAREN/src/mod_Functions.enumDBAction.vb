''' <summary>
''' The names mod_Functions gives the frm_BASE_DB_Get actions it runs to fill the global caches; the
''' numbers are the action cases that fill those caches (e.g. 611 fills G_SKLADISTA, 190 - in
''' DRATATO's frm_BASE_DB_Get - fills G_PAYMENT_TYPES).
''' </summary>
Partial Module mod_Functions

    Public Enum enumDBAction
        SO_PaymentType_GetAll = 190
        OLD_MeasurementType_GetAll = 432
        RB_Settings_GetLocal = 603
        Socijalni_Skladiste_GetAll = 611
        Socijalni_Mjesto_Troska_GetAll = 630
        SelerOrder_GetAllMontiPayments = 736
        FINANCE_KATALOG = 810
        Evidencija_VRSTA_GetAll = 9902
        Evidencija_type_GetAll = 9903
    End Enum

End Module
