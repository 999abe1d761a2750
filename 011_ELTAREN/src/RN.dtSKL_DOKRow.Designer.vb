Partial Public Class RN
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtSKL_DOKRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_ART_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.SDS_ART_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_ART_ID' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.SDS_ART_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_MAT_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.SDS_MAT_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_MAT_ID' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.SDS_MAT_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_STAVKA_OPIS() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.SDS_STAVKA_OPISColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_STAVKA_OPIS' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.SDS_STAVKA_OPISColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_MJERA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.SDS_MJERAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_MJERA' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.SDS_MJERAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_COUNT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.SDS_COUNTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_COUNT' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.SDS_COUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PRICE_JED() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.SDS_PRICE_JEDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PRICE_JED' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.SDS_PRICE_JEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PRICE_JED_ZAVISNI() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.SDS_PRICE_JED_ZAVISNIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PRICE_JED_ZAVISNI' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.SDS_PRICE_JED_ZAVISNIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PRICE_JED_TOTAL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.SDS_PRICE_JED_TOTALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PRICE_JED_TOTAL' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.SDS_PRICE_JED_TOTALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_DISCOUNT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.SDS_DISCOUNTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_DISCOUNT' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.SDS_DISCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ART_NAZIV() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.ART_NAZIVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ART_NAZIV' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.ART_NAZIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ART_SIFRA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.ART_SIFRAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ART_SIFRA' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.ART_SIFRAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TOTAL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.TOTALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOTAL' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.TOTALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MAT_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.MAT_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAT_NAME' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.MAT_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MAT_SIFRA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.MAT_SIFRAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAT_SIFRA' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.MAT_SIFRAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PRICE_STAVKA_TOTAL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.SDS_PRICE_STAVKA_TOTALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PRICE_STAVKA_TOTAL' in table 'dtSKL_DOK' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.SDS_PRICE_STAVKA_TOTALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PRICE_PAKIRANJE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.SDS_PRICE_PAKIRANJEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PRICE_PAKIRANJE' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.SDS_PRICE_PAKIRANJEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PP() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.SDS_PPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PP' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.SDS_PPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ART_BAR_KOD() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.ART_BAR_KODColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ART_BAR_KOD' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.ART_BAR_KODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDZ_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.SDZ_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDZ_LABEL' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.SDZ_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDZ_DATE_DOCUMENT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.SDZ_DATE_DOCUMENTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDZ_DATE_DOCUMENT' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.SDZ_DATE_DOCUMENTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SKL_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.SKL_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SKL_NAME' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.SKL_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SD_NAZIV() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.SD_NAZIVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SD_NAZIV' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.SD_NAZIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PN() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.SDS_PNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PN' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.SDS_PNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ART_PAKIRANJE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.ART_PAKIRANJEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ART_PAKIRANJE' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.ART_PAKIRANJEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PRICE_JED_PRODAJNI() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.SDS_PRICE_JED_PRODAJNIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PRICE_JED_PRODAJNI' in table 'dtSKL_DOK' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.SDS_PRICE_JED_PRODAJNIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PRICE_JED_PRODAJNI_MPC() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.SDS_PRICE_JED_PRODAJNI_MPCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PRICE_JED_PRODAJNI_MPC' in table 'dtSKL_DOK' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.SDS_PRICE_JED_PRODAJNI_MPCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DataColumn1() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.DataColumn1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn1' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.DataColumn1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DataColumn2() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.DataColumn2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn2' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.DataColumn2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtSKL_DOK.SDS_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_IDNull()
            Me(Me.tabledtSKL_DOK.SDS_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_SDZ_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtSKL_DOK.SDS_SDZ_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_SDZ_IDNull()
            Me(Me.tabledtSKL_DOK.SDS_SDZ_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_ART_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtSKL_DOK.SDS_ART_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_ART_IDNull()
            Me(Me.tabledtSKL_DOK.SDS_ART_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_MAT_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtSKL_DOK.SDS_MAT_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_MAT_IDNull()
            Me(Me.tabledtSKL_DOK.SDS_MAT_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_STAVKA_OPISNull() As Boolean
            Return Me.IsNull(Me.tabledtSKL_DOK.SDS_STAVKA_OPISColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_STAVKA_OPISNull()
            Me(Me.tabledtSKL_DOK.SDS_STAVKA_OPISColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_MJERANull() As Boolean
            Return Me.IsNull(Me.tabledtSKL_DOK.SDS_MJERAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_MJERANull()
            Me(Me.tabledtSKL_DOK.SDS_MJERAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_COUNTNull() As Boolean
            Return Me.IsNull(Me.tabledtSKL_DOK.SDS_COUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_COUNTNull()
            Me(Me.tabledtSKL_DOK.SDS_COUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_PRICE_JEDNull() As Boolean
            Return Me.IsNull(Me.tabledtSKL_DOK.SDS_PRICE_JEDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_PRICE_JEDNull()
            Me(Me.tabledtSKL_DOK.SDS_PRICE_JEDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_PRICE_JED_ZAVISNINull() As Boolean
            Return Me.IsNull(Me.tabledtSKL_DOK.SDS_PRICE_JED_ZAVISNIColumn)
        End Function
        
    End Class
    
End Class
