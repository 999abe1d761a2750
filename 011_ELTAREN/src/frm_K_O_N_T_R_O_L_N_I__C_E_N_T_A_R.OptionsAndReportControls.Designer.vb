Partial Class frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnRekapitulacijaPoArtiklimaPP As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnNU As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPP As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnBillClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnZiro As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOdrzavanje As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnProdajaPoDanima As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRekapitulacijaPoGrupamaArtikala As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListKupaca As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOFFER As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRekapAvansa As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRacuniPoNacPlacanjaByDay As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnGrupeArtikalaTouch As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnListaDuznika As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnKarticaKupca As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnIOS As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnProdajaPoMjesecima As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnArtiklRacuni As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnZaduzenja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnStanjeSkladistaNoNabPrice As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDnevnaPromjenaCijena As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnArtikliPonude As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListBlockedCompanies As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRekapitulacijaPoArtiklimaGroup As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnVaga As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRecepti As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListSO As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRECEPTI_TO_HZZO_FILE As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPomagala As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnKnjigaPopisaGroupDoc As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnMONRI As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents _frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents btnALATI As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents btnFIS As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnArtiklRacuniUlazni As Infragistics.Win.Misc.UltraButton
End Class
