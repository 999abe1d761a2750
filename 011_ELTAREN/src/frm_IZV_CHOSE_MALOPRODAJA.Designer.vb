<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_IZV_CHOSE_MALOPRODAJA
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
    Friend WithEvents btnRacuniPoKorisnicima As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRacuniPoNacPlacanja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnZapisnik_o_PromjeniCijena As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnKnjigaPopisa As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListaPologa As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDnevniBlagajnickiIzvjestaj As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPrintEtikete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRekapUtrzak As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnUnsignedBills As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnArtNeuskl As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btbRUC As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRekap_R1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnKnjigaPrometa As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRekapitulacijaPoArtiklimaPP As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnProdajaPoDanima As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRekapitulacijaPoGrupamaArtikala As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListKupaca As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRekapAvansa As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRacuniPoNacPlacanjaByDay As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnKarticaKupca As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnIOS As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnProdajaPoMjesecima As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnZaduzenja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnBillClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDnevnaPromjenaCijena As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnArtikliCjenik As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRekapUvoznik As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnArtiklRacuni As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnKnjigaPopisaGroupDoc As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnArtiklRacuniUlazni As Infragistics.Win.Misc.UltraButton
End Class
