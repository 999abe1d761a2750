Partial Class frm_ADMIN_SUPER_ADMIN
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rbHorizontal As System.Windows.Forms.RadioButton
    Friend WithEvents rbVertical As System.Windows.Forms.RadioButton
    Friend WithEvents cbRM_HIDE_IVENTURA_LABEL As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents UltraButton5 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblEXTERN_MYSQL_WEB_SHOP As System.Windows.Forms.Label
    Friend WithEvents btnSQL_SOURCE As System.Windows.Forms.Button
    Friend WithEvents lblTouchFontOffest As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cb_DO_BANKA_ZATVARANJA_UI_RACUNA As System.Windows.Forms.CheckBox
    Friend WithEvents cbSER_HAVE_EQUIPMENT As System.Windows.Forms.CheckBox
    Friend WithEvents cb_MP_ACCEPT_PRICES_FROM_OFFER As System.Windows.Forms.CheckBox
    Friend WithEvents cbFIN_PROFITNI_CENTAR_URA_MANDATOTY As System.Windows.Forms.CheckBox
    Friend WithEvents lblSER_NALOZI_PATH As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btnSER_NALOZI_PATH As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents cbSER_HAVE_PROIZVODNJA_PROLAZNO_SKLADISTE As System.Windows.Forms.CheckBox
    Friend WithEvents cbFIN_PRINT_PROMET_BLAGAJNICI As System.Windows.Forms.CheckBox
    Friend WithEvents cbFIN_recepti As System.Windows.Forms.CheckBox
    Friend WithEvents chk_FIN_HAVE_ERACUN As System.Windows.Forms.CheckBox
    Friend WithEvents UltraButton6 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblFIN_MAX_ANUAL_INCOME As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents cbFIN_PONUDA_HAVE_POTVRDA_PREUZ As System.Windows.Forms.CheckBox
    Friend WithEvents cbFIN_COUNT_THREE_DEC_PLACES As System.Windows.Forms.CheckBox
    Friend WithEvents cb_FIN_HAVE_AMBALAZA As System.Windows.Forms.CheckBox
    Friend WithEvents lblFIN_MAX_COUNT As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnFIN_MAX_COUNT As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cbSYS_HAVE_PNP As System.Windows.Forms.CheckBox
    Friend WithEvents cbFIN_EURO_BILL_PONUDA As System.Windows.Forms.CheckBox
    Friend WithEvents cbSYS_HAVE_PP_MARZA As System.Windows.Forms.CheckBox
    Friend WithEvents cb_FIN_HAVE_ZADUZENJA As System.Windows.Forms.CheckBox
    Friend WithEvents cbFIN_ALLOW_DATE_DOCUMENT_EDIT As System.Windows.Forms.CheckBox
    Friend WithEvents cbUSE_PN_OPTION As System.Windows.Forms.CheckBox
    Friend WithEvents cbUSE_PP_OPTION As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowQUERY As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents rbFIN_CJENIK_TIP_VPC As System.Windows.Forms.RadioButton
End Class
