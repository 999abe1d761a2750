Option Strict Off
Option Explicit On

Partial Public Class dsPostavke
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtDB_POSTAVKERow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SYS_YEAR_CLOSED_ALLOW_EDIT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SYS_YEAR_CLOSED_ALLOW_EDITColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SYS_YEAR_CLOSED_ALLOW_EDIT' in table 'dtDB_POSTAVKE' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SYS_YEAR_CLOSED_ALLOW_EDITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SYS_NEW_SETUP_PATH() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SYS_NEW_SETUP_PATHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SYS_NEW_SETUP_PATH' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SYS_NEW_SETUP_PATHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_SO_DOC_PATH() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_SO_DOC_PATHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_SO_DOC_PATH' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_SO_DOC_PATHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SYS_HAVE_PP_MARZA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SYS_HAVE_PP_MARZAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SYS_HAVE_PP_MARZA' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SYS_HAVE_PP_MARZAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SYS_PP_MARZA_DEFAULT_DESC() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SYS_PP_MARZA_DEFAULT_DESCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SYS_PP_MARZA_DEFAULT_DESC' in table 'dtDB_POSTAVKE' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SYS_PP_MARZA_DEFAULT_DESCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_CHECK_COMPANY_DATA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_CHECK_COMPANY_DATAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_CHECK_COMPANY_DATA' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_CHECK_COMPANY_DATAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_CHECK_AVAILABILITY() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_CHECK_AVAILABILITYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_CHECK_AVAILABILITY' in table 'dtDB_POSTAVKE' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_CHECK_AVAILABILITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SYS_HAVE_PNP() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SYS_HAVE_PNPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SYS_HAVE_PNP' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SYS_HAVE_PNPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SER_IS_REGISTRACIJA_UNIQUE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SER_IS_REGISTRACIJA_UNIQUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER_IS_REGISTRACIJA_UNIQUE' in table 'dtDB_POSTAVKE' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SER_IS_REGISTRACIJA_UNIQUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SER_IS_SASIJA_UNIQUE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SER_IS_SASIJA_UNIQUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER_IS_SASIJA_UNIQUE' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SER_IS_SASIJA_UNIQUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SER_USE_YEAR_IN_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SER_USE_YEAR_IN_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER_USE_YEAR_IN_LABEL' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SER_USE_YEAR_IN_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SER_HAVE_OPERACIJE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SER_HAVE_OPERACIJEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER_HAVE_OPERACIJE' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SER_HAVE_OPERACIJEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_NO_VP_IN_MP() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_NO_VP_IN_MPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_NO_VP_IN_MP' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_NO_VP_IN_MPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SYS_KOM_ALL_SKLADISTA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SYS_KOM_ALL_SKLADISTAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SYS_KOM_ALL_SKLADISTA' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SYS_KOM_ALL_SKLADISTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DATE_LOCKED_TO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.DATE_LOCKED_TOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DATE_LOCKED_TO' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.DATE_LOCKED_TOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BASE_VERZIJA_TELRAVO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.BASE_VERZIJA_TELRAVOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BASE_VERZIJA_TELRAVO' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.BASE_VERZIJA_TELRAVOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_STROJEVI_PATH() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.EVID_STROJEVI_PATHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_STROJEVI_PATH' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.EVID_STROJEVI_PATHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CRM_NOTE_PATH() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.CRM_NOTE_PATHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CRM_NOTE_PATH' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.CRM_NOTE_PATHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RM_OB_IZJAVA_PRODAVATELJA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.RM_OB_IZJAVA_PRODAVATELJAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RM_OB_IZJAVA_PRODAVATELJA' in table 'dtDB_POSTAVKE' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.RM_OB_IZJAVA_PRODAVATELJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_ARTICALS_PATH() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_ARTICALS_PATHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_ARTICALS_PATH' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_ARTICALS_PATHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SER_HAVE_EVIDENCIJE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SER_HAVE_EVIDENCIJEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER_HAVE_EVIDENCIJE' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SER_HAVE_EVIDENCIJEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_HAVE_AMBALAZA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_HAVE_AMBALAZAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_HAVE_AMBALAZA' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_HAVE_AMBALAZAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_DESC_FONT_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_DESC_FONT_SIZEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_DESC_FONT_SIZE' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_DESC_FONT_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TAX_VALUE() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.TAX_VALUEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TAX_VALUE' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.TAX_VALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BS_NAZIV() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.BS_NAZIVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BS_NAZIV' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.BS_NAZIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IMG_LOGO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.IMG_LOGOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IMG_LOGO' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.IMG_LOGOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HEADER_COLOR() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.HEADER_COLORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HEADER_COLOR' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.HEADER_COLORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_ISPORUCITELJ_NAZIV() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.RCPT_ISPORUCITELJ_NAZIVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_ISPORUCITELJ_NAZIV' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.RCPT_ISPORUCITELJ_NAZIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_ISPORUCITELJ_SIFRA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.RCPT_ISPORUCITELJ_SIFRAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_ISPORUCITELJ_SIFRA' in table 'dtDB_POSTAVKE' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.RCPT_ISPORUCITELJ_SIFRAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CompanyName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.CompanyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CompanyName' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.CompanyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OIB() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.OIBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OIB' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.OIBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COMPANY_MB() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.COMPANY_MBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMPANY_MB' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.COMPANY_MBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ACCOUNT_NUMBER() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.ACCOUNT_NUMBERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ACCOUNT_NUMBER' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.ACCOUNT_NUMBERColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
