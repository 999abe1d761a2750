Partial Class frm_ADMIN_SUPER_ADMIN
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmb_SER_NALOG_TYPE As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cb_FIN_HAVE_SELLER_ORDERS As System.Windows.Forms.CheckBox
    Friend WithEvents cbTOUCH_MODE As System.Windows.Forms.CheckBox
    Friend WithEvents cb_WO_ALLOW_CHANGE As System.Windows.Forms.CheckBox
    Friend WithEvents cb_ODRZAVANJE_ACTIVE As System.Windows.Forms.CheckBox
    Friend WithEvents cb_MEM_HAVE_ZADUZENJA As System.Windows.Forms.CheckBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cmbGUI_COLOR As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblCODE As System.Windows.Forms.Label
    Friend WithEvents cbAUTO_BILL As System.Windows.Forms.CheckBox
    Friend WithEvents btnCharCounter As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents UltraButton2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblEXTERN_DELTA_OMEGA As System.Windows.Forms.Label
    Friend WithEvents btnTestExternDB As System.Windows.Forms.Button
    Friend WithEvents cmbDisplayMode As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmb_MEMBERSHIP_CARD_TYPE As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblTitle4 As System.Windows.Forms.Label
    Friend WithEvents lblTitle3 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmbARTICAL_SIFRA_SEARCH_INDEX As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cb_WO_AllowMultipleIzdatnice As System.Windows.Forms.CheckBox
    Friend WithEvents cbRM_PRIMKA_VALUTNA As System.Windows.Forms.CheckBox
    Friend WithEvents cbRM_ALLOW_NAB_PRICE_0 As System.Windows.Forms.CheckBox
    Friend WithEvents cbOdabirBezVrsteRacuna As System.Windows.Forms.CheckBox
    Friend WithEvents cb_RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI As System.Windows.Forms.CheckBox
    Friend WithEvents btnUvozFirmiExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnExcelLanguage As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbRM_PRIMKA_OTKUPNI_BLOK As System.Windows.Forms.CheckBox
    Friend WithEvents cb_FIN_ART_AVAILABLE_NO_EDIT As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents UltraButton3 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblEXTERN_CASE_BLUE As System.Windows.Forms.Label
    Friend WithEvents btnLicenca As System.Windows.Forms.Button
    Friend WithEvents lblLicenca As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbFIN_HAVE_CLANARINE_MALOPRODAJA As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowPrijenosVeleprodaja As System.Windows.Forms.CheckBox
    Friend WithEvents cb_HAVE_PURCHASE_ORDER As System.Windows.Forms.CheckBox
    Friend WithEvents cb_SER_IS_REGISTRACIJA_UNIQUE As System.Windows.Forms.CheckBox
End Class
