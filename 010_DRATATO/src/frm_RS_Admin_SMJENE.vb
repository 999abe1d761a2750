''' <summary>Settings of the shifts (smjene) module, saved with RADNI_SATI_POSTAVKE_SMJENE_UPDATE.</summary>
Public Class frm_RS_Admin_SMJENE
    Inherits frm_RS_Admin_RADNI_SATI

    Public Sub New()
        ' Two flags put the buttons at y = 20 + 2 * 28 = 76; RS_IS_RESOURSE_MANDATORY is the same
        ' G_Postavke_DB property the work-hours form shows.
        MyBase.New(New String(,) {{"RS_BILL_BLOCK_IF_NOT_IN_SMJENA", "Blokiraj račun ako djelatnik nije u smjeni"},
                                  {"RS_IS_RESOURSE_MANDATORY", "Resurs obavezan"}}, "Postavke - smjene")
    End Sub

    Protected Overrides Sub SaveSettings(oDB As DAL_DB_BASE_MODUL)
        oDB.RADNI_SATI_POSTAVKE_SMJENE_UPDATE(G_Postavke_DB)
    End Sub

End Class
