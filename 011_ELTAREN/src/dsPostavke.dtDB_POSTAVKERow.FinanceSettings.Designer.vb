Option Strict Off
Option Explicit On

Partial Public Class dsPostavke
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtDB_POSTAVKERow
        Inherits Global.System.Data.DataRow
        
        Private tabledtDB_POSTAVKE As dtDB_POSTAVKEDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_BILL_PREFIX() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_BILL_PREFIXColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_BILL_PREFIX' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_BILL_PREFIXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_BILL_SUFIX() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_BILL_SUFIXColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_BILL_SUFIX' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_BILL_SUFIXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_OFFER_PREFIX() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_OFFER_PREFIXColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_OFFER_PREFIX' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_OFFER_PREFIXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_OFFER_SUFIX() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_OFFER_SUFIXColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_OFFER_SUFIX' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_OFFER_SUFIXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_PRINT_LOGO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_PRINT_LOGOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_PRINT_LOGO' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_PRINT_LOGOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_PRINT_BARCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_PRINT_BARCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_PRINT_BARCODE' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_PRINT_BARCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_HEADER_COLOR() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_HEADER_COLORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_HEADER_COLOR' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_HEADER_COLORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COMPANY_LOGO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.COMPANY_LOGOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMPANY_LOGO' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.COMPANY_LOGOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_ALLOW_PRINT_CONTACT_BILL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_ALLOW_PRINT_CONTACT_BILLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_ALLOW_PRINT_CONTACT_BILL' in table 'dtDB_POSTAVKE' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_ALLOW_PRINT_CONTACT_BILLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_HAVE_SELLER_ORDERS() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_HAVE_SELLER_ORDERSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_HAVE_SELLER_ORDERS' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_HAVE_SELLER_ORDERSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_HAVE_RACUN_OTPREMNICA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_HAVE_RACUN_OTPREMNICAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_HAVE_RACUN_OTPREMNICA' in table 'dtDB_POSTAVKE' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_HAVE_RACUN_OTPREMNICAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_BILL_TYPE_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_BILL_TYPE_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_BILL_TYPE_ID' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_BILL_TYPE_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SER_FIX_CONDITIONS() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SER_FIX_CONDITIONSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER_FIX_CONDITIONS' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SER_FIX_CONDITIONSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SER_PRINT_BARCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SER_PRINT_BARCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER_PRINT_BARCODE' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SER_PRINT_BARCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SER_MANDATORY_USER() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SER_MANDATORY_USERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER_MANDATORY_USER' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SER_MANDATORY_USERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SER_VOZILA_PATH() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SER_VOZILA_PATHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER_VOZILA_PATH' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SER_VOZILA_PATHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SER_NALOZI_PATH() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SER_NALOZI_PATHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER_NALOZI_PATH' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SER_NALOZI_PATHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SER_BILL_CHOSED_OPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SER_BILL_CHOSED_OPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER_BILL_CHOSED_OPTION' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SER_BILL_CHOSED_OPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SER_SKLADISTE_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SER_SKLADISTE_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER_SKLADISTE_ID' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SER_SKLADISTE_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_SO_WITHOUT_ITEMS() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_SO_WITHOUT_ITEMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_SO_WITHOUT_ITEMS' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_SO_WITHOUT_ITEMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_PRINT_OFFER_USER_CREATED() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_PRINT_OFFER_USER_CREATEDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_PRINT_OFFER_USER_CREATED' in table 'dtDB_POSTAVKE' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_PRINT_OFFER_USER_CREATEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_IS_IN_PDV() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_IS_IN_PDVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_IS_IN_PDV' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_IS_IN_PDVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_FISKAL_ACTIVE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_FISKAL_ACTIVEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_FISKAL_ACTIVE' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_FISKAL_ACTIVEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_AUTO_BLAGAJNA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_AUTO_BLAGAJNAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_AUTO_BLAGAJNA' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_AUTO_BLAGAJNAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_ARTICLI_STANJE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_ARTICLI_STANJEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_ARTICLI_STANJE' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_ARTICLI_STANJEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_LOGIN_POS_INDEX() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_LOGIN_POS_INDEXColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_LOGIN_POS_INDEX' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_LOGIN_POS_INDEXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SET_SIFRA_ISPIS() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SET_SIFRA_ISPISColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SET_SIFRA_ISPIS' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SET_SIFRA_ISPISColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SET_SHOW_FOOTER_IK() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SET_SHOW_FOOTER_IKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SET_SHOW_FOOTER_IK' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SET_SHOW_FOOTER_IKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_BILL_COMPANY_MANDATORY() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_BILL_COMPANY_MANDATORYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_BILL_COMPANY_MANDATORY' in table 'dtDB_POSTAVKE' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_BILL_COMPANY_MANDATORYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_BILL_PRINT_BILL_LOCATION() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_BILL_PRINT_BILL_LOCATIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_BILL_PRINT_BILL_LOCATION' in table 'dtDB_POSTAVKE' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_BILL_PRINT_BILL_LOCATIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_BILL_PRINT_BILL_TYPE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_BILL_PRINT_BILL_TYPEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_BILL_PRINT_BILL_TYPE' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_BILL_PRINT_BILL_TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_AUTO_RABAT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_AUTO_RABATColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_AUTO_RABAT' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_AUTO_RABATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SYS_YEAR_CLOSED() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SYS_YEAR_CLOSEDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SYS_YEAR_CLOSED' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SYS_YEAR_CLOSEDColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
