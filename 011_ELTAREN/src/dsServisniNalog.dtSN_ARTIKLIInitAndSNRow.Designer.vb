Partial Class dsServisniNalog
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtSN_ARTIKLIDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtSN_ARTIKLIRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnSNA_ID = MyBase.Columns("SNA_ID")
            Me.columnSNA_SN_ID = MyBase.Columns("SNA_SN_ID")
            Me.columnSNA_ART_ID = MyBase.Columns("SNA_ART_ID")
            Me.columnSNA_ART_OPIS = MyBase.Columns("SNA_ART_OPIS")
            Me.columnSNA_ART_OPIS2 = MyBase.Columns("SNA_ART_OPIS2")
            Me.columnSNA_MJERA = MyBase.Columns("SNA_MJERA")
            Me.columnSNA_COUNT = MyBase.Columns("SNA_COUNT")
            Me.columnSNA_PRICE = MyBase.Columns("SNA_PRICE")
            Me.columnSNA_MPC = MyBase.Columns("SNA_MPC")
            Me.columnSNA_MPC_WITH_DISCOUNT = MyBase.Columns("SNA_MPC_WITH_DISCOUNT")
            Me.columnSNA_TAX_ID = MyBase.Columns("SNA_TAX_ID")
            Me.columnSNA_DISCOUNT = MyBase.Columns("SNA_DISCOUNT")
            Me.columnSNA_OF_ID = MyBase.Columns("SNA_OF_ID")
            Me.columnSNA_ORDER = MyBase.Columns("SNA_ORDER")
            Me.columnSNA_ORDER_LABEL = MyBase.Columns("SNA_ORDER_LABEL")
            Me.columnSNA_USR_ID = MyBase.Columns("SNA_USR_ID")
            Me.columnSNA_PN = MyBase.Columns("SNA_PN")
            Me.columnSNA_IS_DODATNO = MyBase.Columns("SNA_IS_DODATNO")
            Me.columnART_SIFRA = MyBase.Columns("ART_SIFRA")
            Me.columnART_SIFRA_KPD = MyBase.Columns("ART_SIFRA_KPD")
            Me.columnTAX_VALUE = MyBase.Columns("TAX_VALUE")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnSNA_ID = New Global.System.Data.DataColumn("SNA_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNA_ID)
            Me.columnSNA_SN_ID = New Global.System.Data.DataColumn("SNA_SN_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNA_SN_ID)
            Me.columnSNA_ART_ID = New Global.System.Data.DataColumn("SNA_ART_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNA_ART_ID)
            Me.columnSNA_ART_OPIS = New Global.System.Data.DataColumn("SNA_ART_OPIS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNA_ART_OPIS)
            Me.columnSNA_ART_OPIS2 = New Global.System.Data.DataColumn("SNA_ART_OPIS2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNA_ART_OPIS2)
            Me.columnSNA_MJERA = New Global.System.Data.DataColumn("SNA_MJERA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNA_MJERA)
            Me.columnSNA_COUNT = New Global.System.Data.DataColumn("SNA_COUNT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNA_COUNT)
            Me.columnSNA_PRICE = New Global.System.Data.DataColumn("SNA_PRICE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNA_PRICE)
            Me.columnSNA_MPC = New Global.System.Data.DataColumn("SNA_MPC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNA_MPC)
            Me.columnSNA_MPC_WITH_DISCOUNT = New Global.System.Data.DataColumn("SNA_MPC_WITH_DISCOUNT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNA_MPC_WITH_DISCOUNT)
            Me.columnSNA_TAX_ID = New Global.System.Data.DataColumn("SNA_TAX_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNA_TAX_ID)
            Me.columnSNA_DISCOUNT = New Global.System.Data.DataColumn("SNA_DISCOUNT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNA_DISCOUNT)
            Me.columnSNA_OF_ID = New Global.System.Data.DataColumn("SNA_OF_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNA_OF_ID)
            Me.columnSNA_ORDER = New Global.System.Data.DataColumn("SNA_ORDER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNA_ORDER)
            Me.columnSNA_ORDER_LABEL = New Global.System.Data.DataColumn("SNA_ORDER_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNA_ORDER_LABEL)
            Me.columnSNA_USR_ID = New Global.System.Data.DataColumn("SNA_USR_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNA_USR_ID)
            Me.columnSNA_PN = New Global.System.Data.DataColumn("SNA_PN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNA_PN)
            Me.columnSNA_IS_DODATNO = New Global.System.Data.DataColumn("SNA_IS_DODATNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNA_IS_DODATNO)
            Me.columnART_SIFRA = New Global.System.Data.DataColumn("ART_SIFRA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_SIFRA)
            Me.columnART_SIFRA_KPD = New Global.System.Data.DataColumn("ART_SIFRA_KPD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_SIFRA_KPD)
            Me.columnTAX_VALUE = New Global.System.Data.DataColumn("TAX_VALUE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTAX_VALUE)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdtSN_ARTIKLIRow() As dtSN_ARTIKLIRow
            Return CType(Me.NewRow,dtSN_ARTIKLIRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtSN_ARTIKLIRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtSN_ARTIKLIRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtSN_ARTIKLIRowChanged(Me, New dtSN_ARTIKLIRowChangeEvent(CType(e.Row,dtSN_ARTIKLIRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtSN_ARTIKLIRowChanging(Me, New dtSN_ARTIKLIRowChangeEvent(CType(e.Row,dtSN_ARTIKLIRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtSN_ARTIKLIRowDeleted(Me, New dtSN_ARTIKLIRowChangeEvent(CType(e.Row,dtSN_ARTIKLIRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtSN_ARTIKLIRowDeleting(Me, New dtSN_ARTIKLIRowChangeEvent(CType(e.Row,dtSN_ARTIKLIRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedtSN_ARTIKLIRow(ByVal row As dtSN_ARTIKLIRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsServisniNalog = New dsServisniNalog
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtSN_ARTIKLIDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class dtSNRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtSN As dtSNDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtSN = CType(Me.Table,dtSNDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_LABEL' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_DATUM_PRIJEMA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_DATUM_PRIJEMAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_DATUM_PRIJEMA' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_DATUM_PRIJEMAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_DATUM_ZAVRSETKA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_DATUM_ZAVRSETKAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_DATUM_ZAVRSETKA' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_DATUM_ZAVRSETKAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_DATUM_OBAVJESTI() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_DATUM_OBAVJESTIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_DATUM_OBAVJESTI' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_DATUM_OBAVJESTIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_DATUM_PREUZIMANJA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_DATUM_PREUZIMANJAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_DATUM_PREUZIMANJA' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_DATUM_PREUZIMANJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_DATUM_STATUSA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_DATUM_STATUSAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_DATUM_STATUSA' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_DATUM_STATUSAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_DATUM_KUPNJE_OPREME() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_DATUM_KUPNJE_OPREMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_DATUM_KUPNJE_OPREME' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_DATUM_KUPNJE_OPREMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_PROIZVOD_OPREMA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_PROIZVOD_OPREMAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_PROIZVOD_OPREMA' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_PROIZVOD_OPREMAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_PROIZVOD_MODEL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_PROIZVOD_MODELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_PROIZVOD_MODEL' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_PROIZVOD_MODELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_PROIZVOD_SERIJSKI_BROJ() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_PROIZVOD_SERIJSKI_BROJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_PROIZVOD_SERIJSKI_BROJ' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_PROIZVOD_SERIJSKI_BROJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_PRILOZI() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_PRILOZIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_PRILOZI' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_PRILOZIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_OPIS_KVARA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_OPIS_KVARAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_OPIS_KVARA' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_OPIS_KVARAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_NAPOMENA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.SN_NAPOMENAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_NAPOMENA' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.SN_NAPOMENAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PARTNER_PHONE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.PARTNER_PHONEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PARTNER_PHONE' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.PARTNER_PHONEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PARTNER_MOBILE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.PARTNER_MOBILEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PARTNER_MOBILE' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.PARTNER_MOBILEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PARTNER_ADDRESS() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.PARTNER_ADDRESSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PARTNER_ADDRESS' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.PARTNER_ADDRESSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PARTNER_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.PARTNER_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PARTNER_NAME' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.PARTNER_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VLASNIK_PHONE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.VLASNIK_PHONEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VLASNIK_PHONE' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.VLASNIK_PHONEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OIB() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSN.OIBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OIB' in table 'dtSN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSN.OIBColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
