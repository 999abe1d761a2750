Option Strict Off
Option Explicit On

Partial Public Class RN
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtSKL_DOKDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtSKL_DOKRow)
        
        Private columnSDS_ID As Global.System.Data.DataColumn
        
        Private columnSDS_SDZ_ID As Global.System.Data.DataColumn
        
        Private columnSDS_ART_ID As Global.System.Data.DataColumn
        
        Private columnSDS_MAT_ID As Global.System.Data.DataColumn
        
        Private columnSDS_STAVKA_OPIS As Global.System.Data.DataColumn
        
        Private columnSDS_MJERA As Global.System.Data.DataColumn
        
        Private columnSDS_COUNT As Global.System.Data.DataColumn
        
        Private columnSDS_PRICE_JED As Global.System.Data.DataColumn
        
        Private columnSDS_PRICE_JED_ZAVISNI As Global.System.Data.DataColumn
        
        Private columnSDS_PRICE_JED_TOTAL As Global.System.Data.DataColumn
        
        Private columnSDS_DISCOUNT As Global.System.Data.DataColumn
        
        Private columnART_NAZIV As Global.System.Data.DataColumn
        
        Private columnART_SIFRA As Global.System.Data.DataColumn
        
        Private columnTOTAL As Global.System.Data.DataColumn
        
        Private columnMAT_NAME As Global.System.Data.DataColumn
        
        Private columnMAT_SIFRA As Global.System.Data.DataColumn
        
        Private columnSDS_PRICE_STAVKA_TOTAL As Global.System.Data.DataColumn
        
        Private columnSDS_PRICE_PAKIRANJE As Global.System.Data.DataColumn
        
        Private columnSDS_PP As Global.System.Data.DataColumn
        
        Private columnART_BAR_KOD As Global.System.Data.DataColumn
        
        Private columnSDZ_LABEL As Global.System.Data.DataColumn
        
        Private columnSDZ_DATE_DOCUMENT As Global.System.Data.DataColumn
        
        Private columnSKL_NAME As Global.System.Data.DataColumn
        
        Private columnSD_NAZIV As Global.System.Data.DataColumn
        
        Private columnSDS_PN As Global.System.Data.DataColumn
        
        Private columnART_PAKIRANJE As Global.System.Data.DataColumn
        
        Private columnSDS_PRICE_JED_PRODAJNI As Global.System.Data.DataColumn
        
        Private columnSDS_PRICE_JED_PRODAJNI_MPC As Global.System.Data.DataColumn
        
        Private columnDataColumn1 As Global.System.Data.DataColumn
        
        Private columnDataColumn2 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtSKL_DOKRow( _
                    ByVal SDS_ID As String,  _
                    ByVal SDS_SDZ_ID As String,  _
                    ByVal SDS_ART_ID As String,  _
                    ByVal SDS_MAT_ID As String,  _
                    ByVal SDS_STAVKA_OPIS As String,  _
                    ByVal SDS_MJERA As String,  _
                    ByVal SDS_COUNT As String,  _
                    ByVal SDS_PRICE_JED As String,  _
                    ByVal SDS_PRICE_JED_ZAVISNI As String,  _
                    ByVal SDS_PRICE_JED_TOTAL As String,  _
                    ByVal SDS_DISCOUNT As String,  _
                    ByVal ART_NAZIV As String,  _
                    ByVal ART_SIFRA As String,  _
                    ByVal TOTAL As String,  _
                    ByVal MAT_NAME As String,  _
                    ByVal MAT_SIFRA As String,  _
                    ByVal SDS_PRICE_STAVKA_TOTAL As String,  _
                    ByVal SDS_PRICE_PAKIRANJE As String,  _
                    ByVal SDS_PP As String,  _
                    ByVal ART_BAR_KOD As String,  _
                    ByVal SDZ_LABEL As String,  _
                    ByVal SDZ_DATE_DOCUMENT As String,  _
                    ByVal SKL_NAME As String,  _
                    ByVal SD_NAZIV As String,  _
                    ByVal SDS_PN As String,  _
                    ByVal ART_PAKIRANJE As String,  _
                    ByVal SDS_PRICE_JED_PRODAJNI As String,  _
                    ByVal SDS_PRICE_JED_PRODAJNI_MPC As String,  _
                    ByVal DataColumn1 As String,  _
                    ByVal DataColumn2 As String) As dtSKL_DOKRow
            Dim rowdtSKL_DOKRow As dtSKL_DOKRow = CType(Me.NewRow,dtSKL_DOKRow)
            Dim columnValuesArray() As Object = New Object() {SDS_ID, SDS_SDZ_ID, SDS_ART_ID, SDS_MAT_ID, SDS_STAVKA_OPIS, SDS_MJERA, SDS_COUNT, SDS_PRICE_JED, SDS_PRICE_JED_ZAVISNI, SDS_PRICE_JED_TOTAL, SDS_DISCOUNT, ART_NAZIV, ART_SIFRA, TOTAL, MAT_NAME, MAT_SIFRA, SDS_PRICE_STAVKA_TOTAL, SDS_PRICE_PAKIRANJE, SDS_PP, ART_BAR_KOD, SDZ_LABEL, SDZ_DATE_DOCUMENT, SKL_NAME, SD_NAZIV, SDS_PN, ART_PAKIRANJE, SDS_PRICE_JED_PRODAJNI, SDS_PRICE_JED_PRODAJNI_MPC, DataColumn1, DataColumn2}
            rowdtSKL_DOKRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtSKL_DOKRow)
            Return rowdtSKL_DOKRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtSKL_DOKDataTable = CType(MyBase.Clone,dtSKL_DOKDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtSKL_DOKDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnSDS_ID = MyBase.Columns("SDS_ID")
            Me.columnSDS_SDZ_ID = MyBase.Columns("SDS_SDZ_ID")
            Me.columnSDS_ART_ID = MyBase.Columns("SDS_ART_ID")
            Me.columnSDS_MAT_ID = MyBase.Columns("SDS_MAT_ID")
            Me.columnSDS_STAVKA_OPIS = MyBase.Columns("SDS_STAVKA_OPIS")
            Me.columnSDS_MJERA = MyBase.Columns("SDS_MJERA")
            Me.columnSDS_COUNT = MyBase.Columns("SDS_COUNT")
            Me.columnSDS_PRICE_JED = MyBase.Columns("SDS_PRICE_JED")
            Me.columnSDS_PRICE_JED_ZAVISNI = MyBase.Columns("SDS_PRICE_JED_ZAVISNI")
            Me.columnSDS_PRICE_JED_TOTAL = MyBase.Columns("SDS_PRICE_JED_TOTAL")
            Me.columnSDS_DISCOUNT = MyBase.Columns("SDS_DISCOUNT")
            Me.columnART_NAZIV = MyBase.Columns("ART_NAZIV")
            Me.columnART_SIFRA = MyBase.Columns("ART_SIFRA")
            Me.columnTOTAL = MyBase.Columns("TOTAL")
            Me.columnMAT_NAME = MyBase.Columns("MAT_NAME")
            Me.columnMAT_SIFRA = MyBase.Columns("MAT_SIFRA")
            Me.columnSDS_PRICE_STAVKA_TOTAL = MyBase.Columns("SDS_PRICE_STAVKA_TOTAL")
            Me.columnSDS_PRICE_PAKIRANJE = MyBase.Columns("SDS_PRICE_PAKIRANJE")
            Me.columnSDS_PP = MyBase.Columns("SDS_PP")
            Me.columnART_BAR_KOD = MyBase.Columns("ART_BAR_KOD")
            Me.columnSDZ_LABEL = MyBase.Columns("SDZ_LABEL")
            Me.columnSDZ_DATE_DOCUMENT = MyBase.Columns("SDZ_DATE_DOCUMENT")
            Me.columnSKL_NAME = MyBase.Columns("SKL_NAME")
            Me.columnSD_NAZIV = MyBase.Columns("SD_NAZIV")
            Me.columnSDS_PN = MyBase.Columns("SDS_PN")
            Me.columnART_PAKIRANJE = MyBase.Columns("ART_PAKIRANJE")
            Me.columnSDS_PRICE_JED_PRODAJNI = MyBase.Columns("SDS_PRICE_JED_PRODAJNI")
            Me.columnSDS_PRICE_JED_PRODAJNI_MPC = MyBase.Columns("SDS_PRICE_JED_PRODAJNI_MPC")
            Me.columnDataColumn1 = MyBase.Columns("DataColumn1")
            Me.columnDataColumn2 = MyBase.Columns("DataColumn2")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnSDS_ID = New Global.System.Data.DataColumn("SDS_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_ID)
            Me.columnSDS_SDZ_ID = New Global.System.Data.DataColumn("SDS_SDZ_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_SDZ_ID)
            Me.columnSDS_ART_ID = New Global.System.Data.DataColumn("SDS_ART_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_ART_ID)
            Me.columnSDS_MAT_ID = New Global.System.Data.DataColumn("SDS_MAT_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_MAT_ID)
            Me.columnSDS_STAVKA_OPIS = New Global.System.Data.DataColumn("SDS_STAVKA_OPIS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_STAVKA_OPIS)
            Me.columnSDS_MJERA = New Global.System.Data.DataColumn("SDS_MJERA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_MJERA)
            Me.columnSDS_COUNT = New Global.System.Data.DataColumn("SDS_COUNT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_COUNT)
            Me.columnSDS_PRICE_JED = New Global.System.Data.DataColumn("SDS_PRICE_JED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PRICE_JED)
            Me.columnSDS_PRICE_JED_ZAVISNI = New Global.System.Data.DataColumn("SDS_PRICE_JED_ZAVISNI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PRICE_JED_ZAVISNI)
            Me.columnSDS_PRICE_JED_TOTAL = New Global.System.Data.DataColumn("SDS_PRICE_JED_TOTAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PRICE_JED_TOTAL)
            Me.columnSDS_DISCOUNT = New Global.System.Data.DataColumn("SDS_DISCOUNT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_DISCOUNT)
            Me.columnART_NAZIV = New Global.System.Data.DataColumn("ART_NAZIV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_NAZIV)
            Me.columnART_SIFRA = New Global.System.Data.DataColumn("ART_SIFRA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_SIFRA)
            Me.columnTOTAL = New Global.System.Data.DataColumn("TOTAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL)
            Me.columnMAT_NAME = New Global.System.Data.DataColumn("MAT_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAT_NAME)
            Me.columnMAT_SIFRA = New Global.System.Data.DataColumn("MAT_SIFRA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAT_SIFRA)
            Me.columnSDS_PRICE_STAVKA_TOTAL = New Global.System.Data.DataColumn("SDS_PRICE_STAVKA_TOTAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PRICE_STAVKA_TOTAL)
            Me.columnSDS_PRICE_PAKIRANJE = New Global.System.Data.DataColumn("SDS_PRICE_PAKIRANJE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PRICE_PAKIRANJE)
            Me.columnSDS_PP = New Global.System.Data.DataColumn("SDS_PP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PP)
            Me.columnART_BAR_KOD = New Global.System.Data.DataColumn("ART_BAR_KOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_BAR_KOD)
            Me.columnSDZ_LABEL = New Global.System.Data.DataColumn("SDZ_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_LABEL)
            Me.columnSDZ_DATE_DOCUMENT = New Global.System.Data.DataColumn("SDZ_DATE_DOCUMENT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_DATE_DOCUMENT)
            Me.columnSKL_NAME = New Global.System.Data.DataColumn("SKL_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSKL_NAME)
            Me.columnSD_NAZIV = New Global.System.Data.DataColumn("SD_NAZIV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSD_NAZIV)
            Me.columnSDS_PN = New Global.System.Data.DataColumn("SDS_PN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PN)
            Me.columnART_PAKIRANJE = New Global.System.Data.DataColumn("ART_PAKIRANJE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_PAKIRANJE)
            Me.columnSDS_PRICE_JED_PRODAJNI = New Global.System.Data.DataColumn("SDS_PRICE_JED_PRODAJNI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PRICE_JED_PRODAJNI)
            Me.columnSDS_PRICE_JED_PRODAJNI_MPC = New Global.System.Data.DataColumn("SDS_PRICE_JED_PRODAJNI_MPC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PRICE_JED_PRODAJNI_MPC)
            Me.columnDataColumn1 = New Global.System.Data.DataColumn("DataColumn1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn1)
            Me.columnDataColumn2 = New Global.System.Data.DataColumn("DataColumn2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn2)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdtSKL_DOKRow() As dtSKL_DOKRow
            Return CType(Me.NewRow,dtSKL_DOKRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtSKL_DOKRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtSKL_DOKRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtSKL_DOKRowChangedEvent) Is Nothing) Then
                RaiseEvent dtSKL_DOKRowChanged(Me, New dtSKL_DOKRowChangeEvent(CType(e.Row,dtSKL_DOKRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtSKL_DOKRowChangingEvent) Is Nothing) Then
                RaiseEvent dtSKL_DOKRowChanging(Me, New dtSKL_DOKRowChangeEvent(CType(e.Row,dtSKL_DOKRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtSKL_DOKRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtSKL_DOKRowDeleted(Me, New dtSKL_DOKRowChangeEvent(CType(e.Row,dtSKL_DOKRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtSKL_DOKRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtSKL_DOKRowDeleting(Me, New dtSKL_DOKRowChangeEvent(CType(e.Row,dtSKL_DOKRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedtSKL_DOKRow(ByVal row As dtSKL_DOKRow)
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
            attribute2.FixedValue = "dtSKL_DOKDataTable"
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
    Partial Public Class dtWO_STAVKEDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtWO_STAVKERow)
        
        Private columnWOA_COUNT As Global.System.Data.DataColumn
        
        Private columnWOA_NORM_ID As Global.System.Data.DataColumn
        
        Private columnNORM_NAME As Global.System.Data.DataColumn
        
        Private columnART_NAZIV As Global.System.Data.DataColumn
        
        Private columnART_SIFRA As Global.System.Data.DataColumn
        
        Private columnWOA_MJERA As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtWO_STAVKE"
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
        Public ReadOnly Property WOA_COUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWOA_COUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property WOA_NORM_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWOA_NORM_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NORM_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNORM_NAME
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
        Public ReadOnly Property WOA_MJERAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWOA_MJERA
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtWO_STAVKERow
            Get
                Return CType(Me.Rows(index),dtWO_STAVKERow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtWO_STAVKERowChanging As dtWO_STAVKERowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtWO_STAVKERowChanged As dtWO_STAVKERowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtWO_STAVKERowDeleting As dtWO_STAVKERowChangeEventHandler
        
    End Class
    
End Class
