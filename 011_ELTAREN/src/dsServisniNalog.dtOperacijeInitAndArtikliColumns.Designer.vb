Partial Public Class dsServisniNalog
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtOperacijeDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtOperacijeRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtOperacijeRowChanged As dtOperacijeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtOperacijeRowDeleting As dtOperacijeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtOperacijeRowDeleted As dtOperacijeRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddtOperacijeRow(ByVal row As dtOperacijeRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtOperacijeRow( _
                    ByVal SNO_ID As String,  _
                    ByVal SNO_TEH_ID As String,  _
                    ByVal parentdtSNRowByFK_dtSN_dtOperacije As dtSNRow,  _
                    ByVal SNO_DURATION As String,  _
                    ByVal SNO_USERS_COUNT As String,  _
                    ByVal SNO_USER_ID As String,  _
                    ByVal SNO_HITNO As String,  _
                    ByVal SNO_OPIS As String,  _
                    ByVal SNO_ACTIV_AFTER_SNO_ID As String,  _
                    ByVal SNO_DATE_PLAN_START As String,  _
                    ByVal SNO_DATE_PLAN_FINISHED As String,  _
                    ByVal SNO_DATE_FINISHED As String,  _
                    ByVal SNO_SNS_ID As String,  _
                    ByVal SNS_NAME As String,  _
                    ByVal TEH_NAZIV As String,  _
                    ByVal USER_ASSIGNED As String,  _
                    ByVal SN_LABEL As String,  _
                    ByVal PARENT_OPERACIJA_TEH As String,  _
                    ByVal DataColumn6 As String,  _
                    ByVal DataColumn7 As String) As dtOperacijeRow
            Dim rowdtOperacijeRow As dtOperacijeRow = CType(Me.NewRow,dtOperacijeRow)
            Dim columnValuesArray() As Object = New Object() {SNO_ID, SNO_TEH_ID, Nothing, SNO_DURATION, SNO_USERS_COUNT, SNO_USER_ID, SNO_HITNO, SNO_OPIS, SNO_ACTIV_AFTER_SNO_ID, SNO_DATE_PLAN_START, SNO_DATE_PLAN_FINISHED, SNO_DATE_FINISHED, SNO_SNS_ID, SNS_NAME, TEH_NAZIV, USER_ASSIGNED, SN_LABEL, PARENT_OPERACIJA_TEH, DataColumn6, DataColumn7}
            If (Not (parentdtSNRowByFK_dtSN_dtOperacije) Is Nothing) Then
                columnValuesArray(2) = parentdtSNRowByFK_dtSN_dtOperacije(25)
            End If
            rowdtOperacijeRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtOperacijeRow)
            Return rowdtOperacijeRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtOperacijeDataTable = CType(MyBase.Clone,dtOperacijeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtOperacijeDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnSNO_ID = MyBase.Columns("SNO_ID")
            Me.columnSNO_TEH_ID = MyBase.Columns("SNO_TEH_ID")
            Me.columnSNO_SN_ID = MyBase.Columns("SNO_SN_ID")
            Me.columnSNO_DURATION = MyBase.Columns("SNO_DURATION")
            Me.columnSNO_USERS_COUNT = MyBase.Columns("SNO_USERS_COUNT")
            Me.columnSNO_USER_ID = MyBase.Columns("SNO_USER_ID")
            Me.columnSNO_HITNO = MyBase.Columns("SNO_HITNO")
            Me.columnSNO_OPIS = MyBase.Columns("SNO_OPIS")
            Me.columnSNO_ACTIV_AFTER_SNO_ID = MyBase.Columns("SNO_ACTIV_AFTER_SNO_ID")
            Me.columnSNO_DATE_PLAN_START = MyBase.Columns("SNO_DATE_PLAN_START")
            Me.columnSNO_DATE_PLAN_FINISHED = MyBase.Columns("SNO_DATE_PLAN_FINISHED")
            Me.columnSNO_DATE_FINISHED = MyBase.Columns("SNO_DATE_FINISHED")
            Me.columnSNO_SNS_ID = MyBase.Columns("SNO_SNS_ID")
            Me.columnSNS_NAME = MyBase.Columns("SNS_NAME")
            Me.columnTEH_NAZIV = MyBase.Columns("TEH_NAZIV")
            Me.columnUSER_ASSIGNED = MyBase.Columns("USER_ASSIGNED")
            Me.columnSN_LABEL = MyBase.Columns("SN_LABEL")
            Me.columnPARENT_OPERACIJA_TEH = MyBase.Columns("PARENT_OPERACIJA_TEH")
            Me.columnDataColumn6 = MyBase.Columns("DataColumn6")
            Me.columnDataColumn7 = MyBase.Columns("DataColumn7")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnSNO_ID = New Global.System.Data.DataColumn("SNO_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNO_ID)
            Me.columnSNO_TEH_ID = New Global.System.Data.DataColumn("SNO_TEH_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNO_TEH_ID)
            Me.columnSNO_SN_ID = New Global.System.Data.DataColumn("SNO_SN_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNO_SN_ID)
            Me.columnSNO_DURATION = New Global.System.Data.DataColumn("SNO_DURATION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNO_DURATION)
            Me.columnSNO_USERS_COUNT = New Global.System.Data.DataColumn("SNO_USERS_COUNT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNO_USERS_COUNT)
            Me.columnSNO_USER_ID = New Global.System.Data.DataColumn("SNO_USER_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNO_USER_ID)
            Me.columnSNO_HITNO = New Global.System.Data.DataColumn("SNO_HITNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNO_HITNO)
            Me.columnSNO_OPIS = New Global.System.Data.DataColumn("SNO_OPIS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNO_OPIS)
            Me.columnSNO_ACTIV_AFTER_SNO_ID = New Global.System.Data.DataColumn("SNO_ACTIV_AFTER_SNO_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNO_ACTIV_AFTER_SNO_ID)
            Me.columnSNO_DATE_PLAN_START = New Global.System.Data.DataColumn("SNO_DATE_PLAN_START", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNO_DATE_PLAN_START)
            Me.columnSNO_DATE_PLAN_FINISHED = New Global.System.Data.DataColumn("SNO_DATE_PLAN_FINISHED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNO_DATE_PLAN_FINISHED)
            Me.columnSNO_DATE_FINISHED = New Global.System.Data.DataColumn("SNO_DATE_FINISHED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNO_DATE_FINISHED)
            Me.columnSNO_SNS_ID = New Global.System.Data.DataColumn("SNO_SNS_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNO_SNS_ID)
            Me.columnSNS_NAME = New Global.System.Data.DataColumn("SNS_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNS_NAME)
            Me.columnTEH_NAZIV = New Global.System.Data.DataColumn("TEH_NAZIV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTEH_NAZIV)
            Me.columnUSER_ASSIGNED = New Global.System.Data.DataColumn("USER_ASSIGNED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSER_ASSIGNED)
            Me.columnSN_LABEL = New Global.System.Data.DataColumn("SN_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSN_LABEL)
            Me.columnPARENT_OPERACIJA_TEH = New Global.System.Data.DataColumn("PARENT_OPERACIJA_TEH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPARENT_OPERACIJA_TEH)
            Me.columnDataColumn6 = New Global.System.Data.DataColumn("DataColumn6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn6)
            Me.columnDataColumn7 = New Global.System.Data.DataColumn("DataColumn7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn7)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdtOperacijeRow() As dtOperacijeRow
            Return CType(Me.NewRow,dtOperacijeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtOperacijeRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtOperacijeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtOperacijeRowChanged(Me, New dtOperacijeRowChangeEvent(CType(e.Row,dtOperacijeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtOperacijeRowChanging(Me, New dtOperacijeRowChangeEvent(CType(e.Row,dtOperacijeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtOperacijeRowDeleted(Me, New dtOperacijeRowChangeEvent(CType(e.Row,dtOperacijeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtOperacijeRowDeleting(Me, New dtOperacijeRowChangeEvent(CType(e.Row,dtOperacijeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedtOperacijeRow(ByVal row As dtOperacijeRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsServisniNalog = New dsServisniNalog()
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
            attribute2.FixedValue = "dtOperacijeDataTable"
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dtOperacijeArtikliDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtOperacijeArtikliRow)
        
        Private columnSNOA_ART_ID As Global.System.Data.DataColumn
        
        Private columnSNOA_TAX_ID As Global.System.Data.DataColumn
        
        Private columnSNOA_JM As Global.System.Data.DataColumn
        
        Private columnSNOA_VPC As Global.System.Data.DataColumn
        
        Private columnSNOA_COUNT As Global.System.Data.DataColumn
        
        Private columnSNOA_ART_OPIS As Global.System.Data.DataColumn
        
        Private columnART_NAZIV As Global.System.Data.DataColumn
        
        Private columnART_SIFRA As Global.System.Data.DataColumn
        
        Private columnART_IS_USLUGA As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtOperacijeArtikli"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SNOA_ART_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNOA_ART_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SNOA_TAX_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNOA_TAX_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SNOA_JMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNOA_JM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SNOA_VPCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNOA_VPC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SNOA_COUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNOA_COUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SNOA_ART_OPISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNOA_ART_OPIS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ART_NAZIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnART_NAZIV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ART_SIFRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnART_SIFRA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ART_IS_USLUGAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnART_IS_USLUGA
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtOperacijeArtikliRow
            Get
                Return CType(Me.Rows(index),dtOperacijeArtikliRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtOperacijeArtikliRowChanging As dtOperacijeArtikliRowChangeEventHandler
        
    End Class
    
End Class
