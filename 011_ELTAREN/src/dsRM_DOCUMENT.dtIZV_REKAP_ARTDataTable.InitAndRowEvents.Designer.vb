Option Strict Off
Option Explicit On

Partial Public Class dsRM_DOCUMENT
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtIZV_REKAP_ARTDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtIZV_REKAP_ARTRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MT_NAZIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMT_NAZIV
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtIZV_REKAP_ARTRow
            Get
                Return CType(Me.Rows(index),dtIZV_REKAP_ARTRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtIZV_REKAP_ARTRowChanging As dtIZV_REKAP_ARTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtIZV_REKAP_ARTRowChanged As dtIZV_REKAP_ARTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtIZV_REKAP_ARTRowDeleting As dtIZV_REKAP_ARTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtIZV_REKAP_ARTRowDeleted As dtIZV_REKAP_ARTRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddtIZV_REKAP_ARTRow(ByVal row As dtIZV_REKAP_ARTRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtIZV_REKAP_ARTRow( _
                    ByVal SKL_NAME As String,  _
                    ByVal CompanyName As String,  _
                    ByVal COMPANY_ID As String,  _
                    ByVal STAVKA_OPIS As String,  _
                    ByVal SDZ_ID As String,  _
                    ByVal BILL_ID As String,  _
                    ByVal ART_ID As String,  _
                    ByVal ART_MJERA As String,  _
                    ByVal ART_SIFRA As String,  _
                    ByVal ART_NAZIV As String,  _
                    ByVal ART_IS_KOMISIJA As String,  _
                    ByVal ULAZ As String,  _
                    ByVal IZLAZ As String,  _
                    ByVal STANJE As String,  _
                    ByVal IZNOS_NABAVA As String,  _
                    ByVal IZNOS_VPC As String,  _
                    ByVal IZNOS_MPC As String,  _
                    ByVal DOC_LABEL As String,  _
                    ByVal AG_NAME As String,  _
                    ByVal VPC As String,  _
                    ByVal MPC As String,  _
                    ByVal PN_IZNOS As String,  _
                    ByVal DATE_DOCUMENT As String,  _
                    ByVal TAX_NAME As String,  _
                    ByVal VPC_DISCOUNT As String,  _
                    ByVal MPC_DISCOUNT As String,  _
                    ByVal SDS_DISCOUNT As String,  _
                    ByVal MT_NAZIV As String) As dtIZV_REKAP_ARTRow
            Dim rowdtIZV_REKAP_ARTRow As dtIZV_REKAP_ARTRow = CType(Me.NewRow,dtIZV_REKAP_ARTRow)
            Dim columnValuesArray() As Object = New Object() {SKL_NAME, CompanyName, COMPANY_ID, STAVKA_OPIS, SDZ_ID, BILL_ID, ART_ID, ART_MJERA, ART_SIFRA, ART_NAZIV, ART_IS_KOMISIJA, ULAZ, IZLAZ, STANJE, IZNOS_NABAVA, IZNOS_VPC, IZNOS_MPC, DOC_LABEL, AG_NAME, VPC, MPC, PN_IZNOS, DATE_DOCUMENT, TAX_NAME, VPC_DISCOUNT, MPC_DISCOUNT, SDS_DISCOUNT, MT_NAZIV}
            rowdtIZV_REKAP_ARTRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtIZV_REKAP_ARTRow)
            Return rowdtIZV_REKAP_ARTRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtIZV_REKAP_ARTDataTable = CType(MyBase.Clone,dtIZV_REKAP_ARTDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtIZV_REKAP_ARTDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnSKL_NAME = MyBase.Columns("SKL_NAME")
            Me.columnCompanyName = MyBase.Columns("CompanyName")
            Me.columnCOMPANY_ID = MyBase.Columns("COMPANY_ID")
            Me.columnSTAVKA_OPIS = MyBase.Columns("STAVKA_OPIS")
            Me.columnSDZ_ID = MyBase.Columns("SDZ_ID")
            Me.columnBILL_ID = MyBase.Columns("BILL_ID")
            Me.columnART_ID = MyBase.Columns("ART_ID")
            Me.columnART_MJERA = MyBase.Columns("ART_MJERA")
            Me.columnART_SIFRA = MyBase.Columns("ART_SIFRA")
            Me.columnART_NAZIV = MyBase.Columns("ART_NAZIV")
            Me.columnART_IS_KOMISIJA = MyBase.Columns("ART_IS_KOMISIJA")
            Me.columnULAZ = MyBase.Columns("ULAZ")
            Me.columnIZLAZ = MyBase.Columns("IZLAZ")
            Me.columnSTANJE = MyBase.Columns("STANJE")
            Me.columnIZNOS_NABAVA = MyBase.Columns("IZNOS_NABAVA")
            Me.columnIZNOS_VPC = MyBase.Columns("IZNOS_VPC")
            Me.columnIZNOS_MPC = MyBase.Columns("IZNOS_MPC")
            Me.columnDOC_LABEL = MyBase.Columns("DOC_LABEL")
            Me.columnAG_NAME = MyBase.Columns("AG_NAME")
            Me.columnVPC = MyBase.Columns("VPC")
            Me.columnMPC = MyBase.Columns("MPC")
            Me.columnPN_IZNOS = MyBase.Columns("PN_IZNOS")
            Me.columnDATE_DOCUMENT = MyBase.Columns("DATE_DOCUMENT")
            Me.columnTAX_NAME = MyBase.Columns("TAX_NAME")
            Me.columnVPC_DISCOUNT = MyBase.Columns("VPC_DISCOUNT")
            Me.columnMPC_DISCOUNT = MyBase.Columns("MPC_DISCOUNT")
            Me.columnSDS_DISCOUNT = MyBase.Columns("SDS_DISCOUNT")
            Me.columnMT_NAZIV = MyBase.Columns("MT_NAZIV")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnSKL_NAME = New Global.System.Data.DataColumn("SKL_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSKL_NAME)
            Me.columnCompanyName = New Global.System.Data.DataColumn("CompanyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyName)
            Me.columnCOMPANY_ID = New Global.System.Data.DataColumn("COMPANY_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMPANY_ID)
            Me.columnSTAVKA_OPIS = New Global.System.Data.DataColumn("STAVKA_OPIS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTAVKA_OPIS)
            Me.columnSDZ_ID = New Global.System.Data.DataColumn("SDZ_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_ID)
            Me.columnBILL_ID = New Global.System.Data.DataColumn("BILL_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBILL_ID)
            Me.columnART_ID = New Global.System.Data.DataColumn("ART_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_ID)
            Me.columnART_MJERA = New Global.System.Data.DataColumn("ART_MJERA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_MJERA)
            Me.columnART_SIFRA = New Global.System.Data.DataColumn("ART_SIFRA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_SIFRA)
            Me.columnART_NAZIV = New Global.System.Data.DataColumn("ART_NAZIV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_NAZIV)
            Me.columnART_IS_KOMISIJA = New Global.System.Data.DataColumn("ART_IS_KOMISIJA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_IS_KOMISIJA)
            Me.columnULAZ = New Global.System.Data.DataColumn("ULAZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnULAZ)
            Me.columnIZLAZ = New Global.System.Data.DataColumn("IZLAZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIZLAZ)
            Me.columnSTANJE = New Global.System.Data.DataColumn("STANJE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTANJE)
            Me.columnIZNOS_NABAVA = New Global.System.Data.DataColumn("IZNOS_NABAVA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIZNOS_NABAVA)
            Me.columnIZNOS_VPC = New Global.System.Data.DataColumn("IZNOS_VPC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIZNOS_VPC)
            Me.columnIZNOS_MPC = New Global.System.Data.DataColumn("IZNOS_MPC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIZNOS_MPC)
            Me.columnDOC_LABEL = New Global.System.Data.DataColumn("DOC_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOC_LABEL)
            Me.columnAG_NAME = New Global.System.Data.DataColumn("AG_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAG_NAME)
            Me.columnVPC = New Global.System.Data.DataColumn("VPC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVPC)
            Me.columnMPC = New Global.System.Data.DataColumn("MPC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMPC)
            Me.columnPN_IZNOS = New Global.System.Data.DataColumn("PN_IZNOS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPN_IZNOS)
            Me.columnDATE_DOCUMENT = New Global.System.Data.DataColumn("DATE_DOCUMENT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATE_DOCUMENT)
            Me.columnTAX_NAME = New Global.System.Data.DataColumn("TAX_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTAX_NAME)
            Me.columnVPC_DISCOUNT = New Global.System.Data.DataColumn("VPC_DISCOUNT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVPC_DISCOUNT)
            Me.columnMPC_DISCOUNT = New Global.System.Data.DataColumn("MPC_DISCOUNT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMPC_DISCOUNT)
            Me.columnSDS_DISCOUNT = New Global.System.Data.DataColumn("SDS_DISCOUNT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_DISCOUNT)
            Me.columnMT_NAZIV = New Global.System.Data.DataColumn("MT_NAZIV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMT_NAZIV)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdtIZV_REKAP_ARTRow() As dtIZV_REKAP_ARTRow
            Return CType(Me.NewRow,dtIZV_REKAP_ARTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtIZV_REKAP_ARTRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtIZV_REKAP_ARTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtIZV_REKAP_ARTRowChangedEvent) Is Nothing) Then
                RaiseEvent dtIZV_REKAP_ARTRowChanged(Me, New dtIZV_REKAP_ARTRowChangeEvent(CType(e.Row,dtIZV_REKAP_ARTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtIZV_REKAP_ARTRowChangingEvent) Is Nothing) Then
                RaiseEvent dtIZV_REKAP_ARTRowChanging(Me, New dtIZV_REKAP_ARTRowChangeEvent(CType(e.Row,dtIZV_REKAP_ARTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtIZV_REKAP_ARTRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtIZV_REKAP_ARTRowDeleted(Me, New dtIZV_REKAP_ARTRowChangeEvent(CType(e.Row,dtIZV_REKAP_ARTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtIZV_REKAP_ARTRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtIZV_REKAP_ARTRowDeleting(Me, New dtIZV_REKAP_ARTRowChangeEvent(CType(e.Row,dtIZV_REKAP_ARTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedtIZV_REKAP_ARTRow(ByVal row As dtIZV_REKAP_ARTRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsRM_DOCUMENT = New dsRM_DOCUMENT()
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
            attribute2.FixedValue = "dtIZV_REKAP_ARTDataTable"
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
    Partial Public Class RM_STAVKERow
        Inherits Global.System.Data.DataRow
        
        Private tableRM_STAVKE As RM_STAVKEDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRM_STAVKE = CType(Me.Table,RM_STAVKEDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.SDS_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_ID' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.SDS_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_SDZ_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.SDS_SDZ_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_SDZ_ID' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.SDS_SDZ_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_ART_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_STAVKE.SDS_ART_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_ART_ID' in table 'RM_STAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_STAVKE.SDS_ART_IDColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
