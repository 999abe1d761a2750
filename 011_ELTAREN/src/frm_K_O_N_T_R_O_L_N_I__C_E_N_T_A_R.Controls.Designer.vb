Partial Class frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R
    Inherits System.Windows.Forms.Form

    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents btnSystemSetings As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnNaciniPlacanja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnArtikli As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnGrupeArtikala As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnKontakti As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnFirme As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnKorisnici As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnLicenca As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSetingsFiskalizacija As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRacuniList As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRacuniPoKorisnicima As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRacuniPoPorezima As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnBackup_DB As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnZapisnik_o_PromjeniCijena As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnKnjigaPopisa As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnMeđuskladišnice As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPrimke As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnStanjeSkladista As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRekapitulacijaPoArtiklima As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnADMIN_POS_PRINTER As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListaPologa As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDnevniBlagajnickiIzvjestaj As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnTaxes As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRekapUtrzak As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnIventura As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnArtNeuskl As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnLokalnePostavke As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnA4 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPonude As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btbRUC As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRekap_R1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnFinRekapProdaje As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListUlazRacuna As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnKnjigaPrometa As Infragistics.Win.Misc.UltraButton
End Class
