Option Strict Off
Option Explicit On

Partial Public Class dsRM_DOCUMENT
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RM_STAVKERow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_MAT_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.SDS_MAT_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_MAT_ID' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.SDS_MAT_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_STAVKA_OPIS() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.SDS_STAVKA_OPISColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_STAVKA_OPIS' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.SDS_STAVKA_OPISColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_MJERA() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.SDS_MJERAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_MJERA' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.SDS_MJERAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_COUNT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.SDS_COUNTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_COUNT' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.SDS_COUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PRICE_JED() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.SDS_PRICE_JEDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PRICE_JED' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.SDS_PRICE_JEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PRICE_JED_ZAVISNI() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.SDS_PRICE_JED_ZAVISNIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PRICE_JED_ZAVISNI' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.SDS_PRICE_JED_ZAVISNIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PRICE_JED_TOTAL() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.SDS_PRICE_JED_TOTALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PRICE_JED_TOTAL' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.SDS_PRICE_JED_TOTALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_DISCOUNT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.SDS_DISCOUNTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_DISCOUNT' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.SDS_DISCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ART_NAZIV() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.ART_NAZIVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ART_NAZIV' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.ART_NAZIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ART_SIFRA() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.ART_SIFRAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ART_SIFRA' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.ART_SIFRAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TOTAL() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.TOTALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOTAL' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.TOTALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PRICE_STAVKA_TOTAL() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.SDS_PRICE_STAVKA_TOTALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PRICE_STAVKA_TOTAL' in table 'RM_STAVKE' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.SDS_PRICE_STAVKA_TOTALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PRICE_PAKIRANJE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.SDS_PRICE_PAKIRANJEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PRICE_PAKIRANJE' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.SDS_PRICE_PAKIRANJEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.SDS_PPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PP' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.SDS_PPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ART_BAR_KOD() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.ART_BAR_KODColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ART_BAR_KOD' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.ART_BAR_KODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ART_IS_KOMISIJA() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.ART_IS_KOMISIJAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ART_IS_KOMISIJA' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.ART_IS_KOMISIJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TAX_VALUE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.TAX_VALUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TAX_VALUE' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.TAX_VALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PRICE_JED_PRODAJNI() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.SDS_PRICE_JED_PRODAJNIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PRICE_JED_PRODAJNI' in table 'RM_STAVKE' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.SDS_PRICE_JED_PRODAJNIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PRICE_JED_PRODAJNI_MPC() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.SDS_PRICE_JED_PRODAJNI_MPCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PRICE_JED_PRODAJNI_MPC' in table 'RM_STAVKE' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.SDS_PRICE_JED_PRODAJNI_MPCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ART_PAKIRANJE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.ART_PAKIRANJEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ART_PAKIRANJE' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.ART_PAKIRANJEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PN() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.SDS_PNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PN' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.SDS_PNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PRICE_JED_VALUTA() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.SDS_PRICE_JED_VALUTAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PRICE_JED_VALUTA' in table 'RM_STAVKE' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.SDS_PRICE_JED_VALUTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDZ_VALUTA_TECAJ() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.SDZ_VALUTA_TECAJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDZ_VALUTA_TECAJ' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.SDZ_VALUTA_TECAJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TAX_PNP_VALUE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.TAX_PNP_VALUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TAX_PNP_VALUE' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.TAX_PNP_VALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TAX_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.TAX_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TAX_NAME' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.TAX_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_TAX_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.SDS_TAX_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_TAX_ID' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.SDS_TAX_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ART_SIFRA_DOBAVLJACA() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.ART_SIFRA_DOBAVLJACAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ART_SIFRA_DOBAVLJACA' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.ART_SIFRA_DOBAVLJACAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_NORM_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.SDS_NORM_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_NORM_ID' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.SDS_NORM_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_ADDITIONA_DATA() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.SDS_ADDITIONA_DATAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_ADDITIONA_DATA' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.SDS_ADDITIONA_DATAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_IDNull() As Boolean
            Return Me.IsNull(Me.tableRM_STAVKE.SDS_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_IDNull()
            Me(Me.tableRM_STAVKE.SDS_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_SDZ_IDNull() As Boolean
            Return Me.IsNull(Me.tableRM_STAVKE.SDS_SDZ_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_SDZ_IDNull()
            Me(Me.tableRM_STAVKE.SDS_SDZ_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_ART_IDNull() As Boolean
            Return Me.IsNull(Me.tableRM_STAVKE.SDS_ART_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_ART_IDNull()
            Me(Me.tableRM_STAVKE.SDS_ART_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_MAT_IDNull() As Boolean
            Return Me.IsNull(Me.tableRM_STAVKE.SDS_MAT_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_MAT_IDNull()
            Me(Me.tableRM_STAVKE.SDS_MAT_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_STAVKA_OPISNull() As Boolean
            Return Me.IsNull(Me.tableRM_STAVKE.SDS_STAVKA_OPISColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_STAVKA_OPISNull()
            Me(Me.tableRM_STAVKE.SDS_STAVKA_OPISColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_MJERANull() As Boolean
            Return Me.IsNull(Me.tableRM_STAVKE.SDS_MJERAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_MJERANull()
            Me(Me.tableRM_STAVKE.SDS_MJERAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_COUNTNull() As Boolean
            Return Me.IsNull(Me.tableRM_STAVKE.SDS_COUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_COUNTNull()
            Me(Me.tableRM_STAVKE.SDS_COUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_PRICE_JEDNull() As Boolean
            Return Me.IsNull(Me.tableRM_STAVKE.SDS_PRICE_JEDColumn)
        End Function
        
    End Class
    
End Class
