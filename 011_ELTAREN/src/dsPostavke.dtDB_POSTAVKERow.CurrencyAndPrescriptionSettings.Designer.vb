Option Strict Off
Option Explicit On

Partial Public Class dsPostavke
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtDB_POSTAVKERow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ADDRES_STREET() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.ADDRES_STREETColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ADDRES_STREET' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.ADDRES_STREETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ADDRESS_CITY() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.ADDRESS_CITYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ADDRESS_CITY' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.ADDRESS_CITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_HAVE_HZZO_RECEPTI() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_HAVE_HZZO_RECEPTIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_HAVE_HZZO_RECEPTI' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_HAVE_HZZO_RECEPTIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_POMAGALO_TAX_VALUE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.RCPT_POMAGALO_TAX_VALUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_POMAGALO_TAX_VALUE' in table 'dtDB_POSTAVKE' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.RCPT_POMAGALO_TAX_VALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_NP_VISE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.RCPT_NP_VISEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_NP_VISE' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.RCPT_NP_VISEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_NP_HZZO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.RCPT_NP_HZZOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_NP_HZZO' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.RCPT_NP_HZZOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_HZZO_CompanyName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.RCPT_HZZO_CompanyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_HZZO_CompanyName' in table 'dtDB_POSTAVKE' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.RCPT_HZZO_CompanyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_SIFRA_NADLEZNE_ISPOSTAVE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.RCPT_SIFRA_NADLEZNE_ISPOSTAVEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_SIFRA_NADLEZNE_ISPOSTAVE' in table 'dtDB_POSTAVKE' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.RCPT_SIFRA_NADLEZNE_ISPOSTAVEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_PRINT_PROMET_BLAGAJNICI() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_PRINT_PROMET_BLAGAJNICIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_PRINT_PROMET_BLAGAJNICI' in table 'dtDB_POSTAVKE' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_PRINT_PROMET_BLAGAJNICIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_ISPIS_AMBALAZA_ONLY_ON_DEMANDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND' in table 'dtDB_POSTAVKE' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_ISPIS_AMBALAZA_ONLY_ON_DEMANDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_PODRUZNICA_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_PODRUZNICA_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_PODRUZNICA_PRINT' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_PODRUZNICA_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BASE_CONVERSION_FIX_VALUE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.BASE_CONVERSION_FIX_VALUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BASE_CONVERSION_FIX_VALUE' in table 'dtDB_POSTAVKE' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.BASE_CONVERSION_FIX_VALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BASE_VALUTA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.BASE_VALUTAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BASE_VALUTA' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.BASE_VALUTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BASE_CONVERSION_FIX_DESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.BASE_CONVERSION_FIX_DESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BASE_CONVERSION_FIX_DESCRIPTION' in table 'dtDB_POSTAVKE' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.BASE_CONVERSION_FIX_DESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BASE_CONVERSION_SHOW_INFO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.BASE_CONVERSION_SHOW_INFOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BASE_CONVERSION_SHOW_INFO' in table 'dtDB_POSTAVKE' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.BASE_CONVERSION_SHOW_INFOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BASE_CONVERSION_VALUTA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.BASE_CONVERSION_VALUTAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BASE_CONVERSION_VALUTA' in table 'dtDB_POSTAVKE' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.BASE_CONVERSION_VALUTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BASE_CONVERSION_FIX_DESCRIPTION_SHORT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.BASE_CONVERSION_FIX_DESCRIPTION_SHORTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BASE_CONVERSION_FIX_DESCRIPTION_SHORT' in table 'dtDB_POSTAVKE"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.BASE_CONVERSION_FIX_DESCRIPTION_SHORTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_DECLARATION_PRINT_BARCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_DECLARATION_PRINT_BARCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_DECLARATION_PRINT_BARCODE' in table 'dtDB_POSTAVKE' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_DECLARATION_PRINT_BARCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BASE_VALUTA_ISO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.BASE_VALUTA_ISOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BASE_VALUTA_ISO' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.BASE_VALUTA_ISOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_OFFER_DESCRIPTION_EUR() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_OFFER_DESCRIPTION_EURColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_OFFER_DESCRIPTION_EUR' in table 'dtDB_POSTAVKE' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_OFFER_DESCRIPTION_EURColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SER_STATUS_CHECK_URL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SER_STATUS_CHECK_URLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER_STATUS_CHECK_URL' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SER_STATUS_CHECK_URLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RM_OBLIGATORY_FILD_INSERT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.RM_OBLIGATORY_FILD_INSERTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RM_OBLIGATORY_FILD_INSERT' in table 'dtDB_POSTAVKE' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.RM_OBLIGATORY_FILD_INSERTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RM_OBLIGATORY_FILD_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.RM_OBLIGATORY_FILD_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RM_OBLIGATORY_FILD_NAME' in table 'dtDB_POSTAVKE' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.RM_OBLIGATORY_FILD_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SER_PRINT_HEADER() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SER_PRINT_HEADERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER_PRINT_HEADER' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SER_PRINT_HEADERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SER_NALAZ_ANAMNEZA_HEADER_TEXT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SER_NALAZ_ANAMNEZA_HEADER_TEXTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER_NALAZ_ANAMNEZA_HEADER_TEXT' in table 'dtDB_POSTAVKE' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SER_NALAZ_ANAMNEZA_HEADER_TEXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SER_PRINT_TITLE_NALAZ() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SER_PRINT_TITLE_NALAZColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER_PRINT_TITLE_NALAZ' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SER_PRINT_TITLE_NALAZColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_HAVE_NAPOJNICE() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_HAVE_NAPOJNICEColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_HAVE_NAPOJNICE' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_HAVE_NAPOJNICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SER_PRINT_KPD_ON_RN() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SER_PRINT_KPD_ON_RNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER_PRINT_KPD_ON_RN' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SER_PRINT_KPD_ON_RNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_IS_OBRACUN_PO_NAPLATI() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_IS_OBRACUN_PO_NAPLATIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_IS_OBRACUN_PO_NAPLATI' in table 'dtDB_POSTAVKE' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_IS_OBRACUN_PO_NAPLATIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SET_SIFRA_ISPIS_PON() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.SET_SIFRA_ISPIS_PONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SET_SIFRA_ISPIS_PON' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.SET_SIFRA_ISPIS_PONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCOMPANYNull() As Boolean
            Return Me.IsNull(Me.tabledtDB_POSTAVKE.COMPANYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCOMPANYNull()
            Me(Me.tabledtDB_POSTAVKE.COMPANYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCOMPANY_DATA_B1Null() As Boolean
            Return Me.IsNull(Me.tabledtDB_POSTAVKE.COMPANY_DATA_B1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCOMPANY_DATA_B1Null()
            Me(Me.tabledtDB_POSTAVKE.COMPANY_DATA_B1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCOMPANY_DATA_B2Null() As Boolean
            Return Me.IsNull(Me.tabledtDB_POSTAVKE.COMPANY_DATA_B2Column)
        End Function
        
    End Class
    
End Class
