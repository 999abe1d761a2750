Partial Public Class RN
    Inherits Global.System.Data.DataSet
    

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class dtPrimkaKalkulacijaDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtPrimkaKalkulacijaRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtPrimkaKalkulacijaRow(ByVal SDS_STAVKA_OPIS As String, ByVal ART_NAZIV As String, ByVal ART_SIFRA As String, ByVal SDS_MJERA As String, ByVal TAX_VALUE As String, ByVal SDS_COUNT As String, ByVal SDS_PRICE_JED As String, ByVal SDS_PRICE_JED_ZAVISNI As String, ByVal SDS_PRICE_JED_TOTAL As String, ByVal SDS_PRICE_JED_PRODAJNI As String, ByVal SDS_PRICE_JED_PRODAJNI_MPC As String, ByVal SDS_DISCOUNT As String, ByVal SDS_PRICE_STAVKA_TOTAL As String, ByVal SDS_PRICE_PAKIRANJE As String, ByVal ART_PAKIRANJE As String, ByVal SDS_PP As String, ByVal SDS_PN As String, ByVal ART_BAR_KOD As String) As dtPrimkaKalkulacijaRow
            Dim rowdtPrimkaKalkulacijaRow As dtPrimkaKalkulacijaRow = CType(Me.NewRow,dtPrimkaKalkulacijaRow)
            Dim columnValuesArray() As Object = New Object() {SDS_STAVKA_OPIS, ART_NAZIV, ART_SIFRA, SDS_MJERA, TAX_VALUE, SDS_COUNT, SDS_PRICE_JED, SDS_PRICE_JED_ZAVISNI, SDS_PRICE_JED_TOTAL, SDS_PRICE_JED_PRODAJNI, SDS_PRICE_JED_PRODAJNI_MPC, SDS_DISCOUNT, SDS_PRICE_STAVKA_TOTAL, SDS_PRICE_PAKIRANJE, ART_PAKIRANJE, SDS_PP, SDS_PN, ART_BAR_KOD}
            rowdtPrimkaKalkulacijaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtPrimkaKalkulacijaRow)
            Return rowdtPrimkaKalkulacijaRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtPrimkaKalkulacijaDataTable = CType(MyBase.Clone,dtPrimkaKalkulacijaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtPrimkaKalkulacijaDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnSDS_STAVKA_OPIS = MyBase.Columns("SDS_STAVKA_OPIS")
            Me.columnART_NAZIV = MyBase.Columns("ART_NAZIV")
            Me.columnART_SIFRA = MyBase.Columns("ART_SIFRA")
            Me.columnSDS_MJERA = MyBase.Columns("SDS_MJERA")
            Me.columnTAX_VALUE = MyBase.Columns("TAX_VALUE")
            Me.columnSDS_COUNT = MyBase.Columns("SDS_COUNT")
            Me.columnSDS_PRICE_JED = MyBase.Columns("SDS_PRICE_JED")
            Me.columnSDS_PRICE_JED_ZAVISNI = MyBase.Columns("SDS_PRICE_JED_ZAVISNI")
            Me.columnSDS_PRICE_JED_TOTAL = MyBase.Columns("SDS_PRICE_JED_TOTAL")
            Me.columnSDS_PRICE_JED_PRODAJNI = MyBase.Columns("SDS_PRICE_JED_PRODAJNI")
            Me.columnSDS_PRICE_JED_PRODAJNI_MPC = MyBase.Columns("SDS_PRICE_JED_PRODAJNI_MPC")
            Me.columnSDS_DISCOUNT = MyBase.Columns("SDS_DISCOUNT")
            Me.columnSDS_PRICE_STAVKA_TOTAL = MyBase.Columns("SDS_PRICE_STAVKA_TOTAL")
            Me.columnSDS_PRICE_PAKIRANJE = MyBase.Columns("SDS_PRICE_PAKIRANJE")
            Me.columnART_PAKIRANJE = MyBase.Columns("ART_PAKIRANJE")
            Me.columnSDS_PP = MyBase.Columns("SDS_PP")
            Me.columnSDS_PN = MyBase.Columns("SDS_PN")
            Me.columnART_BAR_KOD = MyBase.Columns("ART_BAR_KOD")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnSDS_STAVKA_OPIS = New Global.System.Data.DataColumn("SDS_STAVKA_OPIS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_STAVKA_OPIS)
            Me.columnART_NAZIV = New Global.System.Data.DataColumn("ART_NAZIV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_NAZIV)
            Me.columnART_SIFRA = New Global.System.Data.DataColumn("ART_SIFRA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_SIFRA)
            Me.columnSDS_MJERA = New Global.System.Data.DataColumn("SDS_MJERA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_MJERA)
            Me.columnTAX_VALUE = New Global.System.Data.DataColumn("TAX_VALUE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTAX_VALUE)
            Me.columnSDS_COUNT = New Global.System.Data.DataColumn("SDS_COUNT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_COUNT)
            Me.columnSDS_PRICE_JED = New Global.System.Data.DataColumn("SDS_PRICE_JED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PRICE_JED)
            Me.columnSDS_PRICE_JED_ZAVISNI = New Global.System.Data.DataColumn("SDS_PRICE_JED_ZAVISNI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PRICE_JED_ZAVISNI)
            Me.columnSDS_PRICE_JED_TOTAL = New Global.System.Data.DataColumn("SDS_PRICE_JED_TOTAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PRICE_JED_TOTAL)
            Me.columnSDS_PRICE_JED_PRODAJNI = New Global.System.Data.DataColumn("SDS_PRICE_JED_PRODAJNI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PRICE_JED_PRODAJNI)
            Me.columnSDS_PRICE_JED_PRODAJNI_MPC = New Global.System.Data.DataColumn("SDS_PRICE_JED_PRODAJNI_MPC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PRICE_JED_PRODAJNI_MPC)
            Me.columnSDS_DISCOUNT = New Global.System.Data.DataColumn("SDS_DISCOUNT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_DISCOUNT)
            Me.columnSDS_PRICE_STAVKA_TOTAL = New Global.System.Data.DataColumn("SDS_PRICE_STAVKA_TOTAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PRICE_STAVKA_TOTAL)
            Me.columnSDS_PRICE_PAKIRANJE = New Global.System.Data.DataColumn("SDS_PRICE_PAKIRANJE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PRICE_PAKIRANJE)
            Me.columnART_PAKIRANJE = New Global.System.Data.DataColumn("ART_PAKIRANJE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_PAKIRANJE)
            Me.columnSDS_PP = New Global.System.Data.DataColumn("SDS_PP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PP)
            Me.columnSDS_PN = New Global.System.Data.DataColumn("SDS_PN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PN)
            Me.columnART_BAR_KOD = New Global.System.Data.DataColumn("ART_BAR_KOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_BAR_KOD)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdtPrimkaKalkulacijaRow() As dtPrimkaKalkulacijaRow
            Return CType(Me.NewRow,dtPrimkaKalkulacijaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtPrimkaKalkulacijaRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtPrimkaKalkulacijaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtPrimkaKalkulacijaRowChanged(Me, New dtPrimkaKalkulacijaRowChangeEvent(CType(e.Row,dtPrimkaKalkulacijaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtPrimkaKalkulacijaRowChanging(Me, New dtPrimkaKalkulacijaRowChangeEvent(CType(e.Row,dtPrimkaKalkulacijaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtPrimkaKalkulacijaRowDeleted(Me, New dtPrimkaKalkulacijaRowChangeEvent(CType(e.Row,dtPrimkaKalkulacijaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtPrimkaKalkulacijaRowDeleting(Me, New dtPrimkaKalkulacijaRowChangeEvent(CType(e.Row,dtPrimkaKalkulacijaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedtPrimkaKalkulacijaRow(ByVal row As dtPrimkaKalkulacijaRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As RN = New RN()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtPrimkaKalkulacijaDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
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
    Public Class dtWORow
        Inherits Global.System.Data.DataRow
        
        Private tabledtWO As dtWODataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtWO = CType(Me.Table,dtWODataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WO_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtWO.WO_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WO_NAME' in table 'dtWO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtWO.WO_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WO_DATE_CREATED() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtWO.WO_DATE_CREATEDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WO_DATE_CREATED' in table 'dtWO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtWO.WO_DATE_CREATEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WO_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtWO.WO_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WO_LABEL' in table 'dtWO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtWO.WO_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IZDATNICA_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtWO.IZDATNICA_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IZDATNICA_LABEL' in table 'dtWO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtWO.IZDATNICA_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PRIMKA_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtWO.PRIMKA_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PRIMKA_LABEL' in table 'dtWO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtWO.PRIMKA_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property USER_CREATED() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtWO.USER_CREATEDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USER_CREATED' in table 'dtWO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtWO.USER_CREATEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property USER_RESPONSABLE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtWO.USER_RESPONSABLEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USER_RESPONSABLE' in table 'dtWO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtWO.USER_RESPONSABLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WOS_NAZIV() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtWO.WOS_NAZIVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WOS_NAZIV' in table 'dtWO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtWO.WOS_NAZIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsWO_NAMENull() As Boolean
            Return Me.IsNull(Me.tabledtWO.WO_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetWO_NAMENull()
            Me(Me.tabledtWO.WO_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsWO_DATE_CREATEDNull() As Boolean
            Return Me.IsNull(Me.tabledtWO.WO_DATE_CREATEDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetWO_DATE_CREATEDNull()
            Me(Me.tabledtWO.WO_DATE_CREATEDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsWO_LABELNull() As Boolean
            Return Me.IsNull(Me.tabledtWO.WO_LABELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetWO_LABELNull()
            Me(Me.tabledtWO.WO_LABELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIZDATNICA_LABELNull() As Boolean
            Return Me.IsNull(Me.tabledtWO.IZDATNICA_LABELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIZDATNICA_LABELNull()
            Me(Me.tabledtWO.IZDATNICA_LABELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPRIMKA_LABELNull() As Boolean
            Return Me.IsNull(Me.tabledtWO.PRIMKA_LABELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPRIMKA_LABELNull()
            Me(Me.tabledtWO.PRIMKA_LABELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUSER_CREATEDNull() As Boolean
            Return Me.IsNull(Me.tabledtWO.USER_CREATEDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUSER_CREATEDNull()
            Me(Me.tabledtWO.USER_CREATEDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUSER_RESPONSABLENull() As Boolean
            Return Me.IsNull(Me.tabledtWO.USER_RESPONSABLEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUSER_RESPONSABLENull()
            Me(Me.tabledtWO.USER_RESPONSABLEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsWOS_NAZIVNull() As Boolean
            Return Me.IsNull(Me.tabledtWO.WOS_NAZIVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetWOS_NAZIVNull()
            Me(Me.tabledtWO.WOS_NAZIVColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class dtSKL_DOKRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtSKL_DOK As dtSKL_DOKDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtSKL_DOK = CType(Me.Table,dtSKL_DOKDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.SDS_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_ID' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.SDS_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_SDZ_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtSKL_DOK.SDS_SDZ_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_SDZ_ID' in table 'dtSKL_DOK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtSKL_DOK.SDS_SDZ_IDColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
