Option Strict Off
Option Explicit On

Partial Public Class dsPostavke
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtDB_POSTAVKEDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtDB_POSTAVKERow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SER_PRINT_TITLE_NALAZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSER_PRINT_TITLE_NALAZ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FIN_HAVE_NAPOJNICEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_HAVE_NAPOJNICE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SER_PRINT_KPD_ON_RNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSER_PRINT_KPD_ON_RN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FIN_IS_OBRACUN_PO_NAPLATIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_IS_OBRACUN_PO_NAPLATI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SET_SIFRA_ISPIS_PONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSET_SIFRA_ISPIS_PON
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtDB_POSTAVKERow
            Get
                Return CType(Me.Rows(index),dtDB_POSTAVKERow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddtDB_POSTAVKERow(ByVal row As dtDB_POSTAVKERow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtDB_POSTAVKERow(ByVal COMPANY As String, ByVal COMPANY_DATA_B1 As String, ByVal COMPANY_DATA_B2 As String, ByVal OFFER_DESCRIPTION As String, ByVal BILL_DESCRIPTION As String, ByVal FIN_ALLOW_PRICE_CHANGE As String, ByVal FIN_ALLOW_SO_DELETE As String, ByVal FIN_BILL_OFFSET As String, ByVal BASE_PROGRAM_VERZIJA As String, ByVal FIN_BILL_PREFIX As String, ByVal FIN_BILL_SUFIX As String, ByVal FIN_OFFER_PREFIX As String, ByVal FIN_OFFER_SUFIX As String, ByVal FIN_PRINT_LOGO As String, ByVal FIN_PRINT_BARCODE As String, ByVal FIN_HEADER_COLOR As String, ByVal COMPANY_LOGO As String, ByVal FIN_ALLOW_PRINT_CONTACT_BILL As String, ByVal FIN_HAVE_SELLER_ORDERS As String, ByVal FIN_HAVE_RACUN_OTPREMNICA As String, ByVal FIN_BILL_TYPE_ID As String, ByVal SER_FIX_CONDITIONS As String, ByVal SER_PRINT_BARCODE As String, ByVal SER_MANDATORY_USER As String, ByVal SER_VOZILA_PATH As String, ByVal SER_NALOZI_PATH As String, ByVal SER_BILL_CHOSED_OPTION As String, ByVal SER_SKLADISTE_ID As String, ByVal FIN_SO_WITHOUT_ITEMS As String, ByVal FIN_PRINT_OFFER_USER_CREATED As String, ByVal FIN_IS_IN_PDV As String, ByVal FIN_FISKAL_ACTIVE As String, ByVal FIN_AUTO_BLAGAJNA As String, ByVal FIN_ARTICLI_STANJE As String, ByVal FIN_LOGIN_POS_INDEX As String, ByVal SET_SIFRA_ISPIS As String, ByVal SET_SHOW_FOOTER_IK As String, ByVal FIN_BILL_COMPANY_MANDATORY As String, ByVal FIN_BILL_PRINT_BILL_LOCATION As String, ByVal FIN_BILL_PRINT_BILL_TYPE As String, ByVal FIN_AUTO_RABAT As String, ByVal SYS_YEAR_CLOSED As String, ByVal SYS_YEAR_CLOSED_ALLOW_EDIT As String, ByVal SYS_NEW_SETUP_PATH As String, ByVal FIN_SO_DOC_PATH As String, ByVal SYS_HAVE_PP_MARZA As String, ByVal SYS_PP_MARZA_DEFAULT_DESC As String, ByVal FIN_CHECK_COMPANY_DATA As String, ByVal FIN_CHECK_AVAILABILITY As String, ByVal SYS_HAVE_PNP As String, ByVal SER_IS_REGISTRACIJA_UNIQUE As String, ByVal SER_IS_SASIJA_UNIQUE As String, ByVal SER_USE_YEAR_IN_LABEL As String, ByVal SER_HAVE_OPERACIJE As String, ByVal FIN_NO_VP_IN_MP As String, ByVal SYS_KOM_ALL_SKLADISTA As String, ByVal DATE_LOCKED_TO As String, ByVal BASE_VERZIJA_TELRAVO As String, ByVal EVID_STROJEVI_PATH As String, ByVal CRM_NOTE_PATH As String, ByVal RM_OB_IZJAVA_PRODAVATELJA As String, ByVal FIN_ARTICALS_PATH As String, ByVal SER_HAVE_EVIDENCIJE As String, ByVal FIN_HAVE_AMBALAZA As String, ByVal FIN_DESC_FONT_SIZE As String, ByVal TAX_VALUE As Double, ByVal BS_NAZIV As String, ByVal IMG_LOGO As String, ByVal HEADER_COLOR As String, ByVal RCPT_ISPORUCITELJ_NAZIV As String, ByVal RCPT_ISPORUCITELJ_SIFRA As String, ByVal CompanyName As String, ByVal OIB As String, ByVal COMPANY_MB As String, ByVal ACCOUNT_NUMBER As String, ByVal ADDRES_STREET As String, ByVal ADDRESS_CITY As String, ByVal FIN_HAVE_HZZO_RECEPTI As String, ByVal RCPT_POMAGALO_TAX_VALUE As String, ByVal RCPT_NP_VISE As String, ByVal RCPT_NP_HZZO As String, ByVal RCPT_HZZO_CompanyName As String, ByVal RCPT_SIFRA_NADLEZNE_ISPOSTAVE As String, ByVal FIN_PRINT_PROMET_BLAGAJNICI As String, ByVal FIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND As String, ByVal FIN_PODRUZNICA_PRINT As String, ByVal BASE_CONVERSION_FIX_VALUE As String, ByVal BASE_VALUTA As String, ByVal BASE_CONVERSION_FIX_DESCRIPTION As String, ByVal BASE_CONVERSION_SHOW_INFO As String, ByVal BASE_CONVERSION_VALUTA As String, ByVal BASE_CONVERSION_FIX_DESCRIPTION_SHORT As String, ByVal FIN_DECLARATION_PRINT_BARCODE As String, ByVal BASE_VALUTA_ISO As String, ByVal FIN_OFFER_DESCRIPTION_EUR As String, ByVal SER_STATUS_CHECK_URL As String, ByVal RM_OBLIGATORY_FILD_INSERT As String, ByVal RM_OBLIGATORY_FILD_NAME As String, ByVal SER_PRINT_HEADER As String, ByVal SER_NALAZ_ANAMNEZA_HEADER_TEXT As String, ByVal SER_PRINT_TITLE_NALAZ As String, ByVal FIN_HAVE_NAPOJNICE As Boolean, ByVal SER_PRINT_KPD_ON_RN As String, ByVal FIN_IS_OBRACUN_PO_NAPLATI As String, ByVal SET_SIFRA_ISPIS_PON As String) As dtDB_POSTAVKERow
            Dim rowdtDB_POSTAVKERow As dtDB_POSTAVKERow = CType(Me.NewRow,dtDB_POSTAVKERow)
            Dim columnValuesArray() As Object = New Object() {COMPANY, COMPANY_DATA_B1, COMPANY_DATA_B2, OFFER_DESCRIPTION, BILL_DESCRIPTION, FIN_ALLOW_PRICE_CHANGE, FIN_ALLOW_SO_DELETE, FIN_BILL_OFFSET, BASE_PROGRAM_VERZIJA, FIN_BILL_PREFIX, FIN_BILL_SUFIX, FIN_OFFER_PREFIX, FIN_OFFER_SUFIX, FIN_PRINT_LOGO, FIN_PRINT_BARCODE, FIN_HEADER_COLOR, COMPANY_LOGO, FIN_ALLOW_PRINT_CONTACT_BILL, FIN_HAVE_SELLER_ORDERS, FIN_HAVE_RACUN_OTPREMNICA, FIN_BILL_TYPE_ID, SER_FIX_CONDITIONS, SER_PRINT_BARCODE, SER_MANDATORY_USER, SER_VOZILA_PATH, SER_NALOZI_PATH, SER_BILL_CHOSED_OPTION, SER_SKLADISTE_ID, FIN_SO_WITHOUT_ITEMS, FIN_PRINT_OFFER_USER_CREATED, FIN_IS_IN_PDV, FIN_FISKAL_ACTIVE, FIN_AUTO_BLAGAJNA, FIN_ARTICLI_STANJE, FIN_LOGIN_POS_INDEX, SET_SIFRA_ISPIS, SET_SHOW_FOOTER_IK, FIN_BILL_COMPANY_MANDATORY, FIN_BILL_PRINT_BILL_LOCATION, FIN_BILL_PRINT_BILL_TYPE, FIN_AUTO_RABAT, SYS_YEAR_CLOSED, SYS_YEAR_CLOSED_ALLOW_EDIT, SYS_NEW_SETUP_PATH, FIN_SO_DOC_PATH, SYS_HAVE_PP_MARZA, SYS_PP_MARZA_DEFAULT_DESC, FIN_CHECK_COMPANY_DATA, FIN_CHECK_AVAILABILITY, SYS_HAVE_PNP, SER_IS_REGISTRACIJA_UNIQUE, SER_IS_SASIJA_UNIQUE, SER_USE_YEAR_IN_LABEL, SER_HAVE_OPERACIJE, FIN_NO_VP_IN_MP, SYS_KOM_ALL_SKLADISTA, DATE_LOCKED_TO, BASE_VERZIJA_TELRAVO, EVID_STROJEVI_PATH, CRM_NOTE_PATH, RM_OB_IZJAVA_PRODAVATELJA, FIN_ARTICALS_PATH, SER_HAVE_EVIDENCIJE, FIN_HAVE_AMBALAZA, FIN_DESC_FONT_SIZE, TAX_VALUE, BS_NAZIV, IMG_LOGO, HEADER_COLOR, RCPT_ISPORUCITELJ_NAZIV, RCPT_ISPORUCITELJ_SIFRA, CompanyName, OIB, COMPANY_MB, ACCOUNT_NUMBER, ADDRES_STREET, ADDRESS_CITY, FIN_HAVE_HZZO_RECEPTI, RCPT_POMAGALO_TAX_VALUE, RCPT_NP_VISE, RCPT_NP_HZZO, RCPT_HZZO_CompanyName, RCPT_SIFRA_NADLEZNE_ISPOSTAVE, FIN_PRINT_PROMET_BLAGAJNICI, FIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND, FIN_PODRUZNICA_PRINT, BASE_CONVERSION_FIX_VALUE, BASE_VALUTA, BASE_CONVERSION_FIX_DESCRIPTION, BASE_CONVERSION_SHOW_INFO, BASE_CONVERSION_VALUTA, BASE_CONVERSION_FIX_DESCRIPTION_SHORT, FIN_DECLARATION_PRINT_BARCODE, BASE_VALUTA_ISO, FIN_OFFER_DESCRIPTION_EUR, SER_STATUS_CHECK_URL, RM_OBLIGATORY_FILD_INSERT, RM_OBLIGATORY_FILD_NAME, SER_PRINT_HEADER, SER_NALAZ_ANAMNEZA_HEADER_TEXT, SER_PRINT_TITLE_NALAZ, FIN_HAVE_NAPOJNICE, SER_PRINT_KPD_ON_RN, FIN_IS_OBRACUN_PO_NAPLATI, SET_SIFRA_ISPIS_PON}
            rowdtDB_POSTAVKERow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtDB_POSTAVKERow)
            Return rowdtDB_POSTAVKERow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtDB_POSTAVKEDataTable = CType(MyBase.Clone,dtDB_POSTAVKEDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtDB_POSTAVKEDataTable()
        End Function
        
    End Class
    
End Class
