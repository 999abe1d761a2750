Option Strict Off
Option Explicit On

' Column members of the typed table that its designer parts name but none declares, in the generator's form.
Partial Public Class dsPostavke

    Partial Public Class dtDB_POSTAVKEDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ACCOUNT_NUMBERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnACCOUNT_NUMBER
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ADDRESS_CITYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnADDRESS_CITY
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ADDRES_STREETColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnADDRES_STREET
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BASE_CONVERSION_FIX_DESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBASE_CONVERSION_FIX_DESCRIPTION
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BASE_CONVERSION_FIX_DESCRIPTION_SHORTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBASE_CONVERSION_FIX_DESCRIPTION_SHORT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BASE_CONVERSION_FIX_VALUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBASE_CONVERSION_FIX_VALUE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BASE_CONVERSION_SHOW_INFOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBASE_CONVERSION_SHOW_INFO
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BASE_CONVERSION_VALUTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBASE_CONVERSION_VALUTA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BASE_VALUTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBASE_VALUTA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BASE_VALUTA_ISOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBASE_VALUTA_ISO
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BASE_VERZIJA_TELRAVOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBASE_VERZIJA_TELRAVO
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BS_NAZIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBS_NAZIV
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COMPANY_LOGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPANY_LOGO
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COMPANY_MBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPANY_MB
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CRM_NOTE_PATHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCRM_NOTE_PATH
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompanyName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DATE_LOCKED_TOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDATE_LOCKED_TO
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EVID_STROJEVI_PATHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_STROJEVI_PATH
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_ALLOW_PRINT_CONTACT_BILLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_ALLOW_PRINT_CONTACT_BILL
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_ARTICALS_PATHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_ARTICALS_PATH
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_ARTICLI_STANJEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_ARTICLI_STANJE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_AUTO_BLAGAJNAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_AUTO_BLAGAJNA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_AUTO_RABATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_AUTO_RABAT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_BILL_COMPANY_MANDATORYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_BILL_COMPANY_MANDATORY
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_BILL_PRINT_BILL_LOCATIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_BILL_PRINT_BILL_LOCATION
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_BILL_PRINT_BILL_TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_BILL_PRINT_BILL_TYPE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_BILL_SUFIXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_BILL_SUFIX
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_BILL_TYPE_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_BILL_TYPE_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_CHECK_AVAILABILITYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_CHECK_AVAILABILITY
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_CHECK_COMPANY_DATAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_CHECK_COMPANY_DATA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_DECLARATION_PRINT_BARCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_DECLARATION_PRINT_BARCODE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_DESC_FONT_SIZEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_DESC_FONT_SIZE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_FISKAL_ACTIVEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_FISKAL_ACTIVE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_HAVE_AMBALAZAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_HAVE_AMBALAZA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_HAVE_HZZO_RECEPTIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_HAVE_HZZO_RECEPTI
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_HAVE_RACUN_OTPREMNICAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_HAVE_RACUN_OTPREMNICA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_HAVE_SELLER_ORDERSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_HAVE_SELLER_ORDERS
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_HEADER_COLORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_HEADER_COLOR
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_ISPIS_AMBALAZA_ONLY_ON_DEMANDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_IS_IN_PDVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_IS_IN_PDV
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_LOGIN_POS_INDEXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_LOGIN_POS_INDEX
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_NO_VP_IN_MPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_NO_VP_IN_MP
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_OFFER_DESCRIPTION_EURColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_OFFER_DESCRIPTION_EUR
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_OFFER_PREFIXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_OFFER_PREFIX
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_OFFER_SUFIXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_OFFER_SUFIX
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_PODRUZNICA_PRINTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_PODRUZNICA_PRINT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_PRINT_BARCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_PRINT_BARCODE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_PRINT_LOGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_PRINT_LOGO
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_PRINT_OFFER_USER_CREATEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_PRINT_OFFER_USER_CREATED
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_PRINT_PROMET_BLAGAJNICIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_PRINT_PROMET_BLAGAJNICI
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_SO_DOC_PATHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_SO_DOC_PATH
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIN_SO_WITHOUT_ITEMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_SO_WITHOUT_ITEMS
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HEADER_COLORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHEADER_COLOR
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IMG_LOGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMG_LOGO
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OIBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOIB
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RCPT_HZZO_CompanyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_HZZO_CompanyName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RCPT_ISPORUCITELJ_NAZIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_ISPORUCITELJ_NAZIV
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RCPT_ISPORUCITELJ_SIFRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_ISPORUCITELJ_SIFRA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RCPT_NP_HZZOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_NP_HZZO
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RCPT_NP_VISEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_NP_VISE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RCPT_POMAGALO_TAX_VALUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_POMAGALO_TAX_VALUE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RCPT_SIFRA_NADLEZNE_ISPOSTAVEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_SIFRA_NADLEZNE_ISPOSTAVE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RM_OBLIGATORY_FILD_INSERTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRM_OBLIGATORY_FILD_INSERT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RM_OBLIGATORY_FILD_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRM_OBLIGATORY_FILD_NAME
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RM_OB_IZJAVA_PRODAVATELJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRM_OB_IZJAVA_PRODAVATELJA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SER_BILL_CHOSED_OPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSER_BILL_CHOSED_OPTION
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SER_FIX_CONDITIONSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSER_FIX_CONDITIONS
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SER_HAVE_EVIDENCIJEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSER_HAVE_EVIDENCIJE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SER_HAVE_OPERACIJEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSER_HAVE_OPERACIJE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SER_IS_REGISTRACIJA_UNIQUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSER_IS_REGISTRACIJA_UNIQUE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SER_IS_SASIJA_UNIQUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSER_IS_SASIJA_UNIQUE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SER_MANDATORY_USERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSER_MANDATORY_USER
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SER_NALAZ_ANAMNEZA_HEADER_TEXTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSER_NALAZ_ANAMNEZA_HEADER_TEXT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SER_NALOZI_PATHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSER_NALOZI_PATH
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SER_PRINT_BARCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSER_PRINT_BARCODE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SER_PRINT_HEADERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSER_PRINT_HEADER
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SER_SKLADISTE_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSER_SKLADISTE_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SER_STATUS_CHECK_URLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSER_STATUS_CHECK_URL
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SER_USE_YEAR_IN_LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSER_USE_YEAR_IN_LABEL
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SER_VOZILA_PATHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSER_VOZILA_PATH
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SET_SHOW_FOOTER_IKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSET_SHOW_FOOTER_IK
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SET_SIFRA_ISPISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSET_SIFRA_ISPIS
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SYS_HAVE_PNPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSYS_HAVE_PNP
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SYS_HAVE_PP_MARZAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSYS_HAVE_PP_MARZA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SYS_KOM_ALL_SKLADISTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSYS_KOM_ALL_SKLADISTA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SYS_NEW_SETUP_PATHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSYS_NEW_SETUP_PATH
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SYS_PP_MARZA_DEFAULT_DESCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSYS_PP_MARZA_DEFAULT_DESC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SYS_YEAR_CLOSEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSYS_YEAR_CLOSED
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SYS_YEAR_CLOSED_ALLOW_EDITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSYS_YEAR_CLOSED_ALLOW_EDIT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TAX_VALUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTAX_VALUE
            End Get
        End Property
    End Class

End Class
