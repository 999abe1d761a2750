<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_IZV_CHOSE_0
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnArtiklPonude As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnArtiklRacuni As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListaDuznika As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListKupaca As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRacuniPoKorisnicima As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRacuniPoNacPlacanja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRUC As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnUnsignedBills As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRekapitulacijaPoArtiklima As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnProdajaPoDanima As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRekapitulacijaPoGrupamaArtikala As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRekapAvansa As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnArtikliCjenik As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRacuniPoNacPlacanjaByDay As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRekapUtrzaka As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnIOS As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnKarticaKupca As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnProdajaPoMjesecima As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnIRA_GROUP As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRUC_Artikli_Racuni As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOtpFakt As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnArtSO As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDugovanja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListBlockedCompanies As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOtvoreniRacuni As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnNotFacturedOtpremnice As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRekapitulacijaPoArtiklimaGroup As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCjenikKupaca As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListaPologa As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnMultyBills As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRekapSO As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnArtiklRacuniUlazni As Infragistics.Win.Misc.UltraButton
End Class
