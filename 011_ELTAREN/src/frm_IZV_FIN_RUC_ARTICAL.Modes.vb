''' <summary>The frm_BASE_DB_Get action the report runs: 1207, IZV_RUC_ARTIKLI (margin by article).</summary>
Partial Public Class frm_IZV_FIN_RUC_ARTICAL

    Private Enum DB_ACTIONS
        DB_GET_FIN_RUC_BY_ARTICAL = 1207
    End Enum

End Class
