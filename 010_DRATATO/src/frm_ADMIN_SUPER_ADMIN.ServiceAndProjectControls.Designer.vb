Partial Class frm_ADMIN_SUPER_ADMIN
    Inherits System.Windows.Forms.Form

    Friend WithEvents cb_SER_IS_SASIJA_UNIQUE As System.Windows.Forms.CheckBox
    Friend WithEvents lblTitle7 As System.Windows.Forms.Label
    Friend WithEvents pan8 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle8 As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents cbRM_USE_SHORT_PRIMKA As System.Windows.Forms.CheckBox
    Friend WithEvents lblTitle9 As System.Windows.Forms.Label
    Friend WithEvents cbLOG_POREZNA As System.Windows.Forms.CheckBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents cb_SER_USE_YEAR_IN_LABEL As System.Windows.Forms.CheckBox
    Friend WithEvents cb_SER_HAVE_OPERACIJE As System.Windows.Forms.CheckBox
    Friend WithEvents cbSER_STAR_FORM_OPERACIJE_ACTIVITY As System.Windows.Forms.CheckBox
    Friend WithEvents cb_FIN_NO_VP_IN_MP As System.Windows.Forms.CheckBox
    Friend WithEvents lblSYS_NEW_SETUP_PATH As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnSYS_NEW_SETUP_PATH As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_FIN_SQL_ART_SCRIPT As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btn_FIN_SQL_ART_SCRIPT As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cbEvidencije As System.Windows.Forms.CheckBox
    Friend WithEvents btn_RM_OB_IZJAVA_PRODAVATELJA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblRM_OB_IZJAVA_PRODAVATELJA As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cbSER_HAVE_EVIDENCIJE As System.Windows.Forms.CheckBox
    Friend WithEvents cbODRZAVANJE_KARTICA_IZMJENA_ACTIVE As System.Windows.Forms.CheckBox
    Friend WithEvents cbSER_HAVE_SN_ZATVARANJA As System.Windows.Forms.CheckBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cbSER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR As System.Windows.Forms.CheckBox
    Friend WithEvents cbFIN_HAVE_PROFITNI_CENTAR As System.Windows.Forms.CheckBox
    Friend WithEvents lblTitle6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbTipTranslate As System.Windows.Forms.RadioButton
    Friend WithEvents rbTipOsnovni As System.Windows.Forms.RadioButton
    Friend WithEvents cb_PRO_USE_PROJECT_DOC_PATH_FOR_TASK As System.Windows.Forms.CheckBox
    Friend WithEvents cb_PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME As System.Windows.Forms.CheckBox
    Friend WithEvents cbSER_ONLY_USLUGA_ADD_IN_NALOG As System.Windows.Forms.CheckBox
    Friend WithEvents cbRM_CAN_DELIVER_USLUGA As System.Windows.Forms.CheckBox
    Friend WithEvents cbBASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents UltraButton4 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblEXTERN_PRODUX As System.Windows.Forms.Label
    Friend WithEvents cbFIN_HAVE_CJENICI As System.Windows.Forms.CheckBox
End Class
