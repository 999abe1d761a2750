Option Strict Off
Option Explicit On

Partial Public Class dsServisniNalog
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtSNRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CompanyName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.CompanyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CompanyName' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.CompanyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CONTACT_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.CONTACT_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTACT_NAME' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.CONTACT_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_KM() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_KMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_KM' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_KMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_LOKACIJA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_LOKACIJAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_LOKACIJA' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_LOKACIJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_PRIJEMNI_BROJ() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_PRIJEMNI_BROJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_PRIJEMNI_BROJ' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_PRIJEMNI_BROJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_REZERVACIJA_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_REZERVACIJA_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_REZERVACIJA_ID' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_REZERVACIJA_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_ID' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property USER_ODRADIO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.USER_ODRADIOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USER_ODRADIO' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.USER_ODRADIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_USER_ID_ODRADIO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_USER_ID_ODRADIOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_USER_ID_ODRADIO' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_USER_ID_ODRADIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_PARTNER_NARUDZBA_BR() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_PARTNER_NARUDZBA_BRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_PARTNER_NARUDZBA_BR' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_PARTNER_NARUDZBA_BRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_ART_COUNT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_ART_COUNTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_ART_COUNT' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_ART_COUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_DATUM_ROK_ISPORUKE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_DATUM_ROK_ISPORUKEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_DATUM_ROK_ISPORUKE' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_DATUM_ROK_ISPORUKEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ARTICAL_NORMATIV_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.ARTICAL_NORMATIV_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ARTICAL_NORMATIV_NAME' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.ARTICAL_NORMATIV_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PARTNER_EMAIL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.PARTNER_EMAILColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PARTNER_EMAIL' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.PARTNER_EMAILColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_OPIS_DG() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_OPIS_DGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_OPIS_DG' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_OPIS_DGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_OPIS_TH() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_OPIS_THColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_OPIS_TH' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_OPIS_THColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_OPIS_KON() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_OPIS_KONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_OPIS_KON' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_OPIS_KONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BIRTHDATE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.BIRTHDATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BIRTHDATE' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.BIRTHDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property USR_SPECIJALIZACIJA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.USR_SPECIJALIZACIJAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USR_SPECIJALIZACIJA' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.USR_SPECIJALIZACIJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property USR_LICENCA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.USR_LICENCAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USR_LICENCA' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.USR_LICENCAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property USR_TITULA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.USR_TITULAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USR_TITULA' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.USR_TITULAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property USR_TITULA_SUFIX() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.USR_TITULA_SUFIXColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USR_TITULA_SUFIX' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.USR_TITULA_SUFIXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSN_LABELNull() As Boolean
            Return Me.IsNull(Me.tabledtSN.SN_LABELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSN_LABELNull()
            Me(Me.tabledtSN.SN_LABELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSN_DATUM_PRIJEMANull() As Boolean
            Return Me.IsNull(Me.tabledtSN.SN_DATUM_PRIJEMAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSN_DATUM_PRIJEMANull()
            Me(Me.tabledtSN.SN_DATUM_PRIJEMAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSN_DATUM_ZAVRSETKANull() As Boolean
            Return Me.IsNull(Me.tabledtSN.SN_DATUM_ZAVRSETKAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSN_DATUM_ZAVRSETKANull()
            Me(Me.tabledtSN.SN_DATUM_ZAVRSETKAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSN_DATUM_OBAVJESTINull() As Boolean
            Return Me.IsNull(Me.tabledtSN.SN_DATUM_OBAVJESTIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSN_DATUM_OBAVJESTINull()
            Me(Me.tabledtSN.SN_DATUM_OBAVJESTIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSN_DATUM_PREUZIMANJANull() As Boolean
            Return Me.IsNull(Me.tabledtSN.SN_DATUM_PREUZIMANJAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSN_DATUM_PREUZIMANJANull()
            Me(Me.tabledtSN.SN_DATUM_PREUZIMANJAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSN_DATUM_STATUSANull() As Boolean
            Return Me.IsNull(Me.tabledtSN.SN_DATUM_STATUSAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSN_DATUM_STATUSANull()
            Me(Me.tabledtSN.SN_DATUM_STATUSAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSN_DATUM_KUPNJE_OPREMENull() As Boolean
            Return Me.IsNull(Me.tabledtSN.SN_DATUM_KUPNJE_OPREMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSN_DATUM_KUPNJE_OPREMENull()
            Me(Me.tabledtSN.SN_DATUM_KUPNJE_OPREMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSN_PROIZVOD_OPREMANull() As Boolean
            Return Me.IsNull(Me.tabledtSN.SN_PROIZVOD_OPREMAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSN_PROIZVOD_OPREMANull()
            Me(Me.tabledtSN.SN_PROIZVOD_OPREMAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSN_PROIZVOD_MODELNull() As Boolean
            Return Me.IsNull(Me.tabledtSN.SN_PROIZVOD_MODELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSN_PROIZVOD_MODELNull()
            Me(Me.tabledtSN.SN_PROIZVOD_MODELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSN_PROIZVOD_SERIJSKI_BROJNull() As Boolean
            Return Me.IsNull(Me.tabledtSN.SN_PROIZVOD_SERIJSKI_BROJColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSN_PROIZVOD_SERIJSKI_BROJNull()
            Me(Me.tabledtSN.SN_PROIZVOD_SERIJSKI_BROJColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSN_PRILOZINull() As Boolean
            Return Me.IsNull(Me.tabledtSN.SN_PRILOZIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSN_PRILOZINull()
            Me(Me.tabledtSN.SN_PRILOZIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSN_OPIS_KVARANull() As Boolean
            Return Me.IsNull(Me.tabledtSN.SN_OPIS_KVARAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSN_OPIS_KVARANull()
            Me(Me.tabledtSN.SN_OPIS_KVARAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSN_NAPOMENANull() As Boolean
            Return Me.IsNull(Me.tabledtSN.SN_NAPOMENAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSN_NAPOMENANull()
            Me(Me.tabledtSN.SN_NAPOMENAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPARTNER_PHONENull() As Boolean
            Return Me.IsNull(Me.tabledtSN.PARTNER_PHONEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPARTNER_PHONENull()
            Me(Me.tabledtSN.PARTNER_PHONEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPARTNER_MOBILENull() As Boolean
            Return Me.IsNull(Me.tabledtSN.PARTNER_MOBILEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPARTNER_MOBILENull()
            Me(Me.tabledtSN.PARTNER_MOBILEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPARTNER_ADDRESSNull() As Boolean
            Return Me.IsNull(Me.tabledtSN.PARTNER_ADDRESSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPARTNER_ADDRESSNull()
            Me(Me.tabledtSN.PARTNER_ADDRESSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPARTNER_NAMENull() As Boolean
            Return Me.IsNull(Me.tabledtSN.PARTNER_NAMEColumn)
        End Function
        
    End Class
    
End Class
