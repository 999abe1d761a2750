Partial Public Class dsServisniNalog
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtOperacijeArtikliRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtOperacijeArtikli As dtOperacijeArtikliDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSNOA_VPCNull() As Boolean
            Return Me.IsNull(Me.tabledtOperacijeArtikli.SNOA_VPCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSNOA_VPCNull()
            Me(Me.tabledtOperacijeArtikli.SNOA_VPCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSNOA_COUNTNull() As Boolean
            Return Me.IsNull(Me.tabledtOperacijeArtikli.SNOA_COUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSNOA_COUNTNull()
            Me(Me.tabledtOperacijeArtikli.SNOA_COUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSNOA_ART_OPISNull() As Boolean
            Return Me.IsNull(Me.tabledtOperacijeArtikli.SNOA_ART_OPISColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSNOA_ART_OPISNull()
            Me(Me.tabledtOperacijeArtikli.SNOA_ART_OPISColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsART_NAZIVNull() As Boolean
            Return Me.IsNull(Me.tabledtOperacijeArtikli.ART_NAZIVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetART_NAZIVNull()
            Me(Me.tabledtOperacijeArtikli.ART_NAZIVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsART_SIFRANull() As Boolean
            Return Me.IsNull(Me.tabledtOperacijeArtikli.ART_SIFRAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetART_SIFRANull()
            Me(Me.tabledtOperacijeArtikli.ART_SIFRAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsART_IS_USLUGANull() As Boolean
            Return Me.IsNull(Me.tabledtOperacijeArtikli.ART_IS_USLUGAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetART_IS_USLUGANull()
            Me(Me.tabledtOperacijeArtikli.ART_IS_USLUGAColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class dtDokumentiRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtDokumenti As dtDokumentiDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtDokumenti = CType(Me.Table,dtDokumentiDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MediaFullPath() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDokumenti.MediaFullPathColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MediaFullPath' in table 'dtDokumenti' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDokumenti.MediaFullPathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MediaName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDokumenti.MediaNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MediaName' in table 'dtDokumenti' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDokumenti.MediaNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MediaExt() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDokumenti.MediaExtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MediaExt' in table 'dtDokumenti' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDokumenti.MediaExtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMediaFullPathNull() As Boolean
            Return Me.IsNull(Me.tabledtDokumenti.MediaFullPathColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMediaFullPathNull()
            Me(Me.tabledtDokumenti.MediaFullPathColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMediaNameNull() As Boolean
            Return Me.IsNull(Me.tabledtDokumenti.MediaNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMediaNameNull()
            Me(Me.tabledtDokumenti.MediaNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMediaExtNull() As Boolean
            Return Me.IsNull(Me.tabledtDokumenti.MediaExtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMediaExtNull()
            Me(Me.tabledtDokumenti.MediaExtColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class dtSN_ARTIKLIRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtSN_ARTIKLI As dtSN_ARTIKLIDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtSN_ARTIKLI = CType(Me.Table,dtSN_ARTIKLIDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SNA_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN_ARTIKLI.SNA_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNA_ID' in table 'dtSN_ARTIKLI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN_ARTIKLI.SNA_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SNA_SN_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN_ARTIKLI.SNA_SN_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNA_SN_ID' in table 'dtSN_ARTIKLI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN_ARTIKLI.SNA_SN_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SNA_ART_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN_ARTIKLI.SNA_ART_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNA_ART_ID' in table 'dtSN_ARTIKLI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN_ARTIKLI.SNA_ART_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SNA_ART_OPIS() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN_ARTIKLI.SNA_ART_OPISColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNA_ART_OPIS' in table 'dtSN_ARTIKLI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN_ARTIKLI.SNA_ART_OPISColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SNA_ART_OPIS2() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN_ARTIKLI.SNA_ART_OPIS2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNA_ART_OPIS2' in table 'dtSN_ARTIKLI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN_ARTIKLI.SNA_ART_OPIS2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SNA_MJERA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN_ARTIKLI.SNA_MJERAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNA_MJERA' in table 'dtSN_ARTIKLI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN_ARTIKLI.SNA_MJERAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SNA_COUNT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN_ARTIKLI.SNA_COUNTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNA_COUNT' in table 'dtSN_ARTIKLI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN_ARTIKLI.SNA_COUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SNA_PRICE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN_ARTIKLI.SNA_PRICEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNA_PRICE' in table 'dtSN_ARTIKLI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN_ARTIKLI.SNA_PRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SNA_MPC() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN_ARTIKLI.SNA_MPCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNA_MPC' in table 'dtSN_ARTIKLI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN_ARTIKLI.SNA_MPCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SNA_MPC_WITH_DISCOUNT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN_ARTIKLI.SNA_MPC_WITH_DISCOUNTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNA_MPC_WITH_DISCOUNT' in table 'dtSN_ARTIKLI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN_ARTIKLI.SNA_MPC_WITH_DISCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SNA_TAX_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN_ARTIKLI.SNA_TAX_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNA_TAX_ID' in table 'dtSN_ARTIKLI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN_ARTIKLI.SNA_TAX_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SNA_DISCOUNT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN_ARTIKLI.SNA_DISCOUNTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNA_DISCOUNT' in table 'dtSN_ARTIKLI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN_ARTIKLI.SNA_DISCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SNA_OF_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN_ARTIKLI.SNA_OF_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNA_OF_ID' in table 'dtSN_ARTIKLI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN_ARTIKLI.SNA_OF_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SNA_ORDER() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN_ARTIKLI.SNA_ORDERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNA_ORDER' in table 'dtSN_ARTIKLI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN_ARTIKLI.SNA_ORDERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SNA_ORDER_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN_ARTIKLI.SNA_ORDER_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNA_ORDER_LABEL' in table 'dtSN_ARTIKLI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN_ARTIKLI.SNA_ORDER_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SNA_USR_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN_ARTIKLI.SNA_USR_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNA_USR_ID' in table 'dtSN_ARTIKLI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN_ARTIKLI.SNA_USR_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SNA_PN() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN_ARTIKLI.SNA_PNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNA_PN' in table 'dtSN_ARTIKLI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN_ARTIKLI.SNA_PNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SNA_IS_DODATNO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN_ARTIKLI.SNA_IS_DODATNOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNA_IS_DODATNO' in table 'dtSN_ARTIKLI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN_ARTIKLI.SNA_IS_DODATNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ART_SIFRA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN_ARTIKLI.ART_SIFRAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ART_SIFRA' in table 'dtSN_ARTIKLI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN_ARTIKLI.ART_SIFRAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ART_SIFRA_KPD() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN_ARTIKLI.ART_SIFRA_KPDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ART_SIFRA_KPD' in table 'dtSN_ARTIKLI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN_ARTIKLI.ART_SIFRA_KPDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TAX_VALUE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN_ARTIKLI.TAX_VALUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TAX_VALUE' in table 'dtSN_ARTIKLI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN_ARTIKLI.TAX_VALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSNA_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtSN_ARTIKLI.SNA_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSNA_IDNull()
            Me(Me.tabledtSN_ARTIKLI.SNA_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSNA_SN_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtSN_ARTIKLI.SNA_SN_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSNA_SN_IDNull()
            Me(Me.tabledtSN_ARTIKLI.SNA_SN_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSNA_ART_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtSN_ARTIKLI.SNA_ART_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSNA_ART_IDNull()
            Me(Me.tabledtSN_ARTIKLI.SNA_ART_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSNA_ART_OPISNull() As Boolean
            Return Me.IsNull(Me.tabledtSN_ARTIKLI.SNA_ART_OPISColumn)
        End Function
        
    End Class
    
End Class
