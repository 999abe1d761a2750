'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsPrimkaKalkulacija"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsPrimkaKalkulacija
    Inherits Global.System.Data.DataSet
    
    Private tabledtPrimkaKalkulacija As dtPrimkaKalkulacijaDataTable
    
    Private tableDT_ZAGLAVLE As DT_ZAGLAVLEDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("dtPrimkaKalkulacija")) Is Nothing) Then
                MyBase.Tables.Add(New dtPrimkaKalkulacijaDataTable(ds.Tables("dtPrimkaKalkulacija")))
            End If
            If (Not (ds.Tables("DT_ZAGLAVLE")) Is Nothing) Then
                MyBase.Tables.Add(New DT_ZAGLAVLEDataTable(ds.Tables("DT_ZAGLAVLE")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtPrimkaKalkulacija() As dtPrimkaKalkulacijaDataTable
        Get
            Return Me.tabledtPrimkaKalkulacija
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_ZAGLAVLE() As DT_ZAGLAVLEDataTable
        Get
            Return Me.tableDT_ZAGLAVLE
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsPrimkaKalkulacija = CType(MyBase.Clone,dsPrimkaKalkulacija)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("dtPrimkaKalkulacija")) Is Nothing) Then
                MyBase.Tables.Add(New dtPrimkaKalkulacijaDataTable(ds.Tables("dtPrimkaKalkulacija")))
            End If
            If (Not (ds.Tables("DT_ZAGLAVLE")) Is Nothing) Then
                MyBase.Tables.Add(New DT_ZAGLAVLEDataTable(ds.Tables("DT_ZAGLAVLE")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tabledtPrimkaKalkulacija = CType(MyBase.Tables("dtPrimkaKalkulacija"),dtPrimkaKalkulacijaDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtPrimkaKalkulacija) Is Nothing) Then
                Me.tabledtPrimkaKalkulacija.InitVars
            End If
        End If
        Me.tableDT_ZAGLAVLE = CType(MyBase.Tables("DT_ZAGLAVLE"),DT_ZAGLAVLEDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDT_ZAGLAVLE) Is Nothing) Then
                Me.tableDT_ZAGLAVLE.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsPrimkaKalkulacija"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsPrimkaKalkulacija.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledtPrimkaKalkulacija = New dtPrimkaKalkulacijaDataTable()
        MyBase.Tables.Add(Me.tabledtPrimkaKalkulacija)
        Me.tableDT_ZAGLAVLE = New DT_ZAGLAVLEDataTable()
        MyBase.Tables.Add(Me.tableDT_ZAGLAVLE)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtPrimkaKalkulacija() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeDT_ZAGLAVLE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsPrimkaKalkulacija = New dsPrimkaKalkulacija()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class dtPrimkaKalkulacijaDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtPrimkaKalkulacijaRow)
        
        Private columnSDS_STAVKA_OPIS As Global.System.Data.DataColumn
        
        Private columnART_NAZIV As Global.System.Data.DataColumn
        
        Private columnART_SIFRA As Global.System.Data.DataColumn
        
        Private columnSDS_MJERA As Global.System.Data.DataColumn
        
        Private columnTAX_VALUE As Global.System.Data.DataColumn
        
        Private columnSDS_COUNT As Global.System.Data.DataColumn
        
        Private columnSDS_PRICE_JED As Global.System.Data.DataColumn
        
        Private columnSDS_PRICE_JED_ZAVISNI As Global.System.Data.DataColumn
        
        Private columnSDS_PRICE_JED_TOTAL As Global.System.Data.DataColumn
        
        Private columnSDS_PRICE_JED_PRODAJNI As Global.System.Data.DataColumn
        
        Private columnSDS_PRICE_JED_PRODAJNI_MPC As Global.System.Data.DataColumn
        
        Private columnSDS_DISCOUNT As Global.System.Data.DataColumn
        
        Private columnSDS_PRICE_STAVKA_TOTAL As Global.System.Data.DataColumn
        
        Private columnSDS_PRICE_PAKIRANJE As Global.System.Data.DataColumn
        
        Private columnART_PAKIRANJE As Global.System.Data.DataColumn
        
        Private columnSDS_PP As Global.System.Data.DataColumn
        
        Private columnSDS_PN As Global.System.Data.DataColumn
        
        Private columnART_BAR_KOD As Global.System.Data.DataColumn
        
        Private columnART_IS_KOMISIJA As Global.System.Data.DataColumn
        
        Private columnTAX_PNP_VALUE As Global.System.Data.DataColumn
        
        Private columnSDS_NORM_ID As Global.System.Data.DataColumn
        
        Private columnART_SIFRA_DOBAVLJACA As Global.System.Data.DataColumn
        
        Private columnSDS_ADDITIONA_DATA As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtPrimkaKalkulacija"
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
        Public ReadOnly Property SDS_STAVKA_OPISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_STAVKA_OPIS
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
        Public ReadOnly Property SDS_MJERAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_MJERA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TAX_VALUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTAX_VALUE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SDS_COUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_COUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SDS_PRICE_JEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_PRICE_JED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SDS_PRICE_JED_ZAVISNIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_PRICE_JED_ZAVISNI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SDS_PRICE_JED_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_PRICE_JED_TOTAL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SDS_PRICE_JED_PRODAJNIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_PRICE_JED_PRODAJNI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SDS_PRICE_JED_PRODAJNI_MPCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_PRICE_JED_PRODAJNI_MPC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SDS_DISCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_DISCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SDS_PRICE_STAVKA_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_PRICE_STAVKA_TOTAL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SDS_PRICE_PAKIRANJEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_PRICE_PAKIRANJE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ART_PAKIRANJEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnART_PAKIRANJE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SDS_PPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_PP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SDS_PNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_PN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ART_BAR_KODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnART_BAR_KOD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ART_IS_KOMISIJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnART_IS_KOMISIJA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TAX_PNP_VALUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTAX_PNP_VALUE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SDS_NORM_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_NORM_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ART_SIFRA_DOBAVLJACAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnART_SIFRA_DOBAVLJACA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SDS_ADDITIONA_DATAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_ADDITIONA_DATA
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtPrimkaKalkulacijaRow
            Get
                Return CType(Me.Rows(index),dtPrimkaKalkulacijaRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtPrimkaKalkulacijaRowChanging As dtPrimkaKalkulacijaRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtPrimkaKalkulacijaRowChanged As dtPrimkaKalkulacijaRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtPrimkaKalkulacijaRowDeleting As dtPrimkaKalkulacijaRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtPrimkaKalkulacijaRowDeleted As dtPrimkaKalkulacijaRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddtPrimkaKalkulacijaRow(ByVal row As dtPrimkaKalkulacijaRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtPrimkaKalkulacijaRow( _
                    ByVal SDS_STAVKA_OPIS As String,  _
                    ByVal ART_NAZIV As String,  _
                    ByVal ART_SIFRA As String,  _
                    ByVal SDS_MJERA As String,  _
                    ByVal TAX_VALUE As String,  _
                    ByVal SDS_COUNT As String,  _
                    ByVal SDS_PRICE_JED As String,  _
                    ByVal SDS_PRICE_JED_ZAVISNI As String,  _
                    ByVal SDS_PRICE_JED_TOTAL As String,  _
                    ByVal SDS_PRICE_JED_PRODAJNI As String,  _
                    ByVal SDS_PRICE_JED_PRODAJNI_MPC As String,  _
                    ByVal SDS_DISCOUNT As String,  _
                    ByVal SDS_PRICE_STAVKA_TOTAL As String,  _
                    ByVal SDS_PRICE_PAKIRANJE As String,  _
                    ByVal ART_PAKIRANJE As String,  _
                    ByVal SDS_PP As String,  _
                    ByVal SDS_PN As String,  _
                    ByVal ART_BAR_KOD As String,  _
                    ByVal ART_IS_KOMISIJA As String,  _
                    ByVal TAX_PNP_VALUE As String,  _
                    ByVal SDS_NORM_ID As String,  _
                    ByVal ART_SIFRA_DOBAVLJACA As String,  _
                    ByVal SDS_ADDITIONA_DATA As String) As dtPrimkaKalkulacijaRow
            Dim row_dtPrimkaKalkulacijaRow As dtPrimkaKalkulacijaRow = CType(Me.NewRow,dtPrimkaKalkulacijaRow)
            Dim columnValuesArray() As Object = New Object() {SDS_STAVKA_OPIS, ART_NAZIV, ART_SIFRA, SDS_MJERA, TAX_VALUE, SDS_COUNT, SDS_PRICE_JED, SDS_PRICE_JED_ZAVISNI, SDS_PRICE_JED_TOTAL, SDS_PRICE_JED_PRODAJNI, SDS_PRICE_JED_PRODAJNI_MPC, SDS_DISCOUNT, SDS_PRICE_STAVKA_TOTAL, SDS_PRICE_PAKIRANJE, ART_PAKIRANJE, SDS_PP, SDS_PN, ART_BAR_KOD, ART_IS_KOMISIJA, TAX_PNP_VALUE, SDS_NORM_ID, ART_SIFRA_DOBAVLJACA, SDS_ADDITIONA_DATA}
            row_dtPrimkaKalkulacijaRow.ItemArray = columnValuesArray
            Me.Rows.Add(row_dtPrimkaKalkulacijaRow)
            Return row_dtPrimkaKalkulacijaRow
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
            Me.columnART_IS_KOMISIJA = MyBase.Columns("ART_IS_KOMISIJA")
            Me.columnTAX_PNP_VALUE = MyBase.Columns("TAX_PNP_VALUE")
            Me.columnSDS_NORM_ID = MyBase.Columns("SDS_NORM_ID")
            Me.columnART_SIFRA_DOBAVLJACA = MyBase.Columns("ART_SIFRA_DOBAVLJACA")
            Me.columnSDS_ADDITIONA_DATA = MyBase.Columns("SDS_ADDITIONA_DATA")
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
            Me.columnART_IS_KOMISIJA = New Global.System.Data.DataColumn("ART_IS_KOMISIJA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_IS_KOMISIJA)
            Me.columnTAX_PNP_VALUE = New Global.System.Data.DataColumn("TAX_PNP_VALUE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTAX_PNP_VALUE)
            Me.columnSDS_NORM_ID = New Global.System.Data.DataColumn("SDS_NORM_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_NORM_ID)
            Me.columnART_SIFRA_DOBAVLJACA = New Global.System.Data.DataColumn("ART_SIFRA_DOBAVLJACA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_SIFRA_DOBAVLJACA)
            Me.columnSDS_ADDITIONA_DATA = New Global.System.Data.DataColumn("SDS_ADDITIONA_DATA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_ADDITIONA_DATA)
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
            If (Not (Me.dtPrimkaKalkulacijaRowChangedEvent) Is Nothing) Then
                RaiseEvent dtPrimkaKalkulacijaRowChanged(Me, New dtPrimkaKalkulacijaRowChangeEvent(CType(e.Row,dtPrimkaKalkulacijaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtPrimkaKalkulacijaRowChangingEvent) Is Nothing) Then
                RaiseEvent dtPrimkaKalkulacijaRowChanging(Me, New dtPrimkaKalkulacijaRowChangeEvent(CType(e.Row,dtPrimkaKalkulacijaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtPrimkaKalkulacijaRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtPrimkaKalkulacijaRowDeleted(Me, New dtPrimkaKalkulacijaRowChangeEvent(CType(e.Row,dtPrimkaKalkulacijaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtPrimkaKalkulacijaRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtPrimkaKalkulacijaRowDeleting(Me, New dtPrimkaKalkulacijaRowChangeEvent(CType(e.Row,dtPrimkaKalkulacijaRow), e.Action))
            End If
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
            Dim ds As dsPrimkaKalkulacija = New dsPrimkaKalkulacija()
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class DT_ZAGLAVLEDataTable
        Inherits Global.System.Data.TypedTableBase(Of DT_ZAGLAVLERow)
        
        Private columnUR_ID As Global.System.Data.DataColumn
        
        Private columnUR_LABEL As Global.System.Data.DataColumn
        
        Private columnTOTAL_MPC As Global.System.Data.DataColumn
        
        Private columnTOTAL_TAX As Global.System.Data.DataColumn
        
        Private columnTOTAL_VPC As Global.System.Data.DataColumn
        
        Private columnUR_DATE_VALUTA As Global.System.Data.DataColumn
        
        Private columnUL_PAY_NAME As Global.System.Data.DataColumn
        
        Private columnUR_DATE_KNJIZENJA As Global.System.Data.DataColumn
        
        Private columnUR_PRICE_EURO As Global.System.Data.DataColumn
        
        Private columnBS_NAZIV As Global.System.Data.DataColumn
        
        Private columnSDZ_IS_OTPREMNICA As Global.System.Data.DataColumn
        
        Private columnSDZ_DELIVERY_LOCATION As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DT_ZAGLAVLE"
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
        Public ReadOnly Property UR_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUR_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UR_LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUR_LABEL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TOTAL_MPCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_MPC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TOTAL_TAXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_TAX
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TOTAL_VPCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_VPC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UR_DATE_VALUTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUR_DATE_VALUTA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UL_PAY_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUL_PAY_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UR_DATE_KNJIZENJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUR_DATE_KNJIZENJA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UR_PRICE_EUROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUR_PRICE_EURO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BS_NAZIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBS_NAZIV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SDZ_IS_OTPREMNICAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_IS_OTPREMNICA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SDZ_DELIVERY_LOCATIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_DELIVERY_LOCATION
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DT_ZAGLAVLERow
            Get
                Return CType(Me.Rows(index),DT_ZAGLAVLERow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DT_ZAGLAVLERowChanging As DT_ZAGLAVLERowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DT_ZAGLAVLERowChanged As DT_ZAGLAVLERowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DT_ZAGLAVLERowDeleting As DT_ZAGLAVLERowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DT_ZAGLAVLERowDeleted As DT_ZAGLAVLERowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddDT_ZAGLAVLERow(ByVal row As DT_ZAGLAVLERow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddDT_ZAGLAVLERow(ByVal UR_ID As String, ByVal UR_LABEL As String, ByVal TOTAL_MPC As String, ByVal TOTAL_TAX As String, ByVal TOTAL_VPC As String, ByVal UR_DATE_VALUTA As String, ByVal UL_PAY_NAME As String, ByVal UR_DATE_KNJIZENJA As String, ByVal UR_PRICE_EURO As String, ByVal BS_NAZIV As String, ByVal SDZ_IS_OTPREMNICA As String, ByVal SDZ_DELIVERY_LOCATION As String) As DT_ZAGLAVLERow
            Dim row_DT_ZAGLAVLERow As DT_ZAGLAVLERow = CType(Me.NewRow,DT_ZAGLAVLERow)
            Dim columnValuesArray() As Object = New Object() {UR_ID, UR_LABEL, TOTAL_MPC, TOTAL_TAX, TOTAL_VPC, UR_DATE_VALUTA, UL_PAY_NAME, UR_DATE_KNJIZENJA, UR_PRICE_EURO, BS_NAZIV, SDZ_IS_OTPREMNICA, SDZ_DELIVERY_LOCATION}
            row_DT_ZAGLAVLERow.ItemArray = columnValuesArray
            Me.Rows.Add(row_DT_ZAGLAVLERow)
            Return row_DT_ZAGLAVLERow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DT_ZAGLAVLEDataTable = CType(MyBase.Clone,DT_ZAGLAVLEDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DT_ZAGLAVLEDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnUR_ID = MyBase.Columns("UR_ID")
            Me.columnUR_LABEL = MyBase.Columns("UR_LABEL")
            Me.columnTOTAL_MPC = MyBase.Columns("TOTAL_MPC")
            Me.columnTOTAL_TAX = MyBase.Columns("TOTAL_TAX")
            Me.columnTOTAL_VPC = MyBase.Columns("TOTAL_VPC")
            Me.columnUR_DATE_VALUTA = MyBase.Columns("UR_DATE_VALUTA")
            Me.columnUL_PAY_NAME = MyBase.Columns("UL_PAY_NAME")
            Me.columnUR_DATE_KNJIZENJA = MyBase.Columns("UR_DATE_KNJIZENJA")
            Me.columnUR_PRICE_EURO = MyBase.Columns("UR_PRICE_EURO")
            Me.columnBS_NAZIV = MyBase.Columns("BS_NAZIV")
            Me.columnSDZ_IS_OTPREMNICA = MyBase.Columns("SDZ_IS_OTPREMNICA")
            Me.columnSDZ_DELIVERY_LOCATION = MyBase.Columns("SDZ_DELIVERY_LOCATION")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnUR_ID = New Global.System.Data.DataColumn("UR_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUR_ID)
            Me.columnUR_LABEL = New Global.System.Data.DataColumn("UR_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUR_LABEL)
            Me.columnTOTAL_MPC = New Global.System.Data.DataColumn("TOTAL_MPC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_MPC)
            Me.columnTOTAL_TAX = New Global.System.Data.DataColumn("TOTAL_TAX", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_TAX)
            Me.columnTOTAL_VPC = New Global.System.Data.DataColumn("TOTAL_VPC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_VPC)
            Me.columnUR_DATE_VALUTA = New Global.System.Data.DataColumn("UR_DATE_VALUTA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUR_DATE_VALUTA)
            Me.columnUL_PAY_NAME = New Global.System.Data.DataColumn("UL_PAY_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUL_PAY_NAME)
            Me.columnUR_DATE_KNJIZENJA = New Global.System.Data.DataColumn("UR_DATE_KNJIZENJA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUR_DATE_KNJIZENJA)
            Me.columnUR_PRICE_EURO = New Global.System.Data.DataColumn("UR_PRICE_EURO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUR_PRICE_EURO)
            Me.columnBS_NAZIV = New Global.System.Data.DataColumn("BS_NAZIV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBS_NAZIV)
            Me.columnSDZ_IS_OTPREMNICA = New Global.System.Data.DataColumn("SDZ_IS_OTPREMNICA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_IS_OTPREMNICA)
            Me.columnSDZ_DELIVERY_LOCATION = New Global.System.Data.DataColumn("SDZ_DELIVERY_LOCATION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_DELIVERY_LOCATION)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewDT_ZAGLAVLERow() As DT_ZAGLAVLERow
            Return CType(Me.NewRow,DT_ZAGLAVLERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DT_ZAGLAVLERow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DT_ZAGLAVLERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DT_ZAGLAVLERowChangedEvent) Is Nothing) Then
                RaiseEvent DT_ZAGLAVLERowChanged(Me, New DT_ZAGLAVLERowChangeEvent(CType(e.Row,DT_ZAGLAVLERow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DT_ZAGLAVLERowChangingEvent) Is Nothing) Then
                RaiseEvent DT_ZAGLAVLERowChanging(Me, New DT_ZAGLAVLERowChangeEvent(CType(e.Row,DT_ZAGLAVLERow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DT_ZAGLAVLERowDeletedEvent) Is Nothing) Then
                RaiseEvent DT_ZAGLAVLERowDeleted(Me, New DT_ZAGLAVLERowChangeEvent(CType(e.Row,DT_ZAGLAVLERow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DT_ZAGLAVLERowDeletingEvent) Is Nothing) Then
                RaiseEvent DT_ZAGLAVLERowDeleting(Me, New DT_ZAGLAVLERowChangeEvent(CType(e.Row,DT_ZAGLAVLERow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveDT_ZAGLAVLERow(ByVal row As DT_ZAGLAVLERow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsPrimkaKalkulacija = New dsPrimkaKalkulacija()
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
            attribute2.FixedValue = "DT_ZAGLAVLEDataTable"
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
    Public Class dtPrimkaKalkulacijaRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtPrimkaKalkulacija As dtPrimkaKalkulacijaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtPrimkaKalkulacija = CType(Me.Table,dtPrimkaKalkulacijaDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_STAVKA_OPIS() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.SDS_STAVKA_OPISColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_STAVKA_OPIS' in table 'dtPrimkaKalkulacija' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.SDS_STAVKA_OPISColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ART_NAZIV() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.ART_NAZIVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ART_NAZIV' in table 'dtPrimkaKalkulacija' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.ART_NAZIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ART_SIFRA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.ART_SIFRAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ART_SIFRA' in table 'dtPrimkaKalkulacija' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.ART_SIFRAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_MJERA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.SDS_MJERAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_MJERA' in table 'dtPrimkaKalkulacija' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.SDS_MJERAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TAX_VALUE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.TAX_VALUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TAX_VALUE' in table 'dtPrimkaKalkulacija' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.TAX_VALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_COUNT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.SDS_COUNTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_COUNT' in table 'dtPrimkaKalkulacija' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.SDS_COUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PRICE_JED() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.SDS_PRICE_JEDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PRICE_JED' in table 'dtPrimkaKalkulacija' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.SDS_PRICE_JEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PRICE_JED_ZAVISNI() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.SDS_PRICE_JED_ZAVISNIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PRICE_JED_ZAVISNI' in table 'dtPrimkaKalkulacija' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.SDS_PRICE_JED_ZAVISNIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PRICE_JED_TOTAL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.SDS_PRICE_JED_TOTALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PRICE_JED_TOTAL' in table 'dtPrimkaKalkulacija' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.SDS_PRICE_JED_TOTALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PRICE_JED_PRODAJNI() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.SDS_PRICE_JED_PRODAJNIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PRICE_JED_PRODAJNI' in table 'dtPrimkaKalkulacija' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.SDS_PRICE_JED_PRODAJNIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PRICE_JED_PRODAJNI_MPC() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.SDS_PRICE_JED_PRODAJNI_MPCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PRICE_JED_PRODAJNI_MPC' in table 'dtPrimkaKalkulacija' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.SDS_PRICE_JED_PRODAJNI_MPCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_DISCOUNT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.SDS_DISCOUNTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_DISCOUNT' in table 'dtPrimkaKalkulacija' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.SDS_DISCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PRICE_STAVKA_TOTAL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.SDS_PRICE_STAVKA_TOTALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PRICE_STAVKA_TOTAL' in table 'dtPrimkaKalkulacija' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.SDS_PRICE_STAVKA_TOTALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PRICE_PAKIRANJE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.SDS_PRICE_PAKIRANJEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PRICE_PAKIRANJE' in table 'dtPrimkaKalkulacija' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.SDS_PRICE_PAKIRANJEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ART_PAKIRANJE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.ART_PAKIRANJEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ART_PAKIRANJE' in table 'dtPrimkaKalkulacija' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.ART_PAKIRANJEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PP() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.SDS_PPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PP' in table 'dtPrimkaKalkulacija' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.SDS_PPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_PN() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.SDS_PNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_PN' in table 'dtPrimkaKalkulacija' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.SDS_PNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ART_BAR_KOD() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.ART_BAR_KODColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ART_BAR_KOD' in table 'dtPrimkaKalkulacija' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.ART_BAR_KODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ART_IS_KOMISIJA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.ART_IS_KOMISIJAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ART_IS_KOMISIJA' in table 'dtPrimkaKalkulacija' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.ART_IS_KOMISIJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TAX_PNP_VALUE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.TAX_PNP_VALUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TAX_PNP_VALUE' in table 'dtPrimkaKalkulacija' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.TAX_PNP_VALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_NORM_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.SDS_NORM_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_NORM_ID' in table 'dtPrimkaKalkulacija' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.SDS_NORM_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ART_SIFRA_DOBAVLJACA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.ART_SIFRA_DOBAVLJACAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ART_SIFRA_DOBAVLJACA' in table 'dtPrimkaKalkulacija' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.ART_SIFRA_DOBAVLJACAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDS_ADDITIONA_DATA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPrimkaKalkulacija.SDS_ADDITIONA_DATAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDS_ADDITIONA_DATA' in table 'dtPrimkaKalkulacija' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPrimkaKalkulacija.SDS_ADDITIONA_DATAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_STAVKA_OPISNull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.SDS_STAVKA_OPISColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_STAVKA_OPISNull()
            Me(Me.tabledtPrimkaKalkulacija.SDS_STAVKA_OPISColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsART_NAZIVNull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.ART_NAZIVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetART_NAZIVNull()
            Me(Me.tabledtPrimkaKalkulacija.ART_NAZIVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsART_SIFRANull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.ART_SIFRAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetART_SIFRANull()
            Me(Me.tabledtPrimkaKalkulacija.ART_SIFRAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_MJERANull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.SDS_MJERAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_MJERANull()
            Me(Me.tabledtPrimkaKalkulacija.SDS_MJERAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTAX_VALUENull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.TAX_VALUEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTAX_VALUENull()
            Me(Me.tabledtPrimkaKalkulacija.TAX_VALUEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_COUNTNull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.SDS_COUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_COUNTNull()
            Me(Me.tabledtPrimkaKalkulacija.SDS_COUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_PRICE_JEDNull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.SDS_PRICE_JEDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_PRICE_JEDNull()
            Me(Me.tabledtPrimkaKalkulacija.SDS_PRICE_JEDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_PRICE_JED_ZAVISNINull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.SDS_PRICE_JED_ZAVISNIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_PRICE_JED_ZAVISNINull()
            Me(Me.tabledtPrimkaKalkulacija.SDS_PRICE_JED_ZAVISNIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_PRICE_JED_TOTALNull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.SDS_PRICE_JED_TOTALColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_PRICE_JED_TOTALNull()
            Me(Me.tabledtPrimkaKalkulacija.SDS_PRICE_JED_TOTALColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_PRICE_JED_PRODAJNINull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.SDS_PRICE_JED_PRODAJNIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_PRICE_JED_PRODAJNINull()
            Me(Me.tabledtPrimkaKalkulacija.SDS_PRICE_JED_PRODAJNIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_PRICE_JED_PRODAJNI_MPCNull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.SDS_PRICE_JED_PRODAJNI_MPCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_PRICE_JED_PRODAJNI_MPCNull()
            Me(Me.tabledtPrimkaKalkulacija.SDS_PRICE_JED_PRODAJNI_MPCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_DISCOUNTNull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.SDS_DISCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_DISCOUNTNull()
            Me(Me.tabledtPrimkaKalkulacija.SDS_DISCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_PRICE_STAVKA_TOTALNull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.SDS_PRICE_STAVKA_TOTALColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_PRICE_STAVKA_TOTALNull()
            Me(Me.tabledtPrimkaKalkulacija.SDS_PRICE_STAVKA_TOTALColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_PRICE_PAKIRANJENull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.SDS_PRICE_PAKIRANJEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_PRICE_PAKIRANJENull()
            Me(Me.tabledtPrimkaKalkulacija.SDS_PRICE_PAKIRANJEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsART_PAKIRANJENull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.ART_PAKIRANJEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetART_PAKIRANJENull()
            Me(Me.tabledtPrimkaKalkulacija.ART_PAKIRANJEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_PPNull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.SDS_PPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_PPNull()
            Me(Me.tabledtPrimkaKalkulacija.SDS_PPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_PNNull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.SDS_PNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_PNNull()
            Me(Me.tabledtPrimkaKalkulacija.SDS_PNColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsART_BAR_KODNull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.ART_BAR_KODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetART_BAR_KODNull()
            Me(Me.tabledtPrimkaKalkulacija.ART_BAR_KODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsART_IS_KOMISIJANull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.ART_IS_KOMISIJAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetART_IS_KOMISIJANull()
            Me(Me.tabledtPrimkaKalkulacija.ART_IS_KOMISIJAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTAX_PNP_VALUENull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.TAX_PNP_VALUEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTAX_PNP_VALUENull()
            Me(Me.tabledtPrimkaKalkulacija.TAX_PNP_VALUEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_NORM_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.SDS_NORM_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_NORM_IDNull()
            Me(Me.tabledtPrimkaKalkulacija.SDS_NORM_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsART_SIFRA_DOBAVLJACANull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.ART_SIFRA_DOBAVLJACAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetART_SIFRA_DOBAVLJACANull()
            Me(Me.tabledtPrimkaKalkulacija.ART_SIFRA_DOBAVLJACAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDS_ADDITIONA_DATANull() As Boolean
            Return Me.IsNull(Me.tabledtPrimkaKalkulacija.SDS_ADDITIONA_DATAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDS_ADDITIONA_DATANull()
            Me(Me.tabledtPrimkaKalkulacija.SDS_ADDITIONA_DATAColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class DT_ZAGLAVLERow
        Inherits Global.System.Data.DataRow
        
        Private tableDT_ZAGLAVLE As DT_ZAGLAVLEDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDT_ZAGLAVLE = CType(Me.Table,DT_ZAGLAVLEDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UR_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableDT_ZAGLAVLE.UR_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UR_ID' in table 'DT_ZAGLAVLE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDT_ZAGLAVLE.UR_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UR_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tableDT_ZAGLAVLE.UR_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UR_LABEL' in table 'DT_ZAGLAVLE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDT_ZAGLAVLE.UR_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TOTAL_MPC() As String
            Get
                Try 
                    Return CType(Me(Me.tableDT_ZAGLAVLE.TOTAL_MPCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOTAL_MPC' in table 'DT_ZAGLAVLE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDT_ZAGLAVLE.TOTAL_MPCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TOTAL_TAX() As String
            Get
                Try 
                    Return CType(Me(Me.tableDT_ZAGLAVLE.TOTAL_TAXColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOTAL_TAX' in table 'DT_ZAGLAVLE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDT_ZAGLAVLE.TOTAL_TAXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TOTAL_VPC() As String
            Get
                Try 
                    Return CType(Me(Me.tableDT_ZAGLAVLE.TOTAL_VPCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOTAL_VPC' in table 'DT_ZAGLAVLE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDT_ZAGLAVLE.TOTAL_VPCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UR_DATE_VALUTA() As String
            Get
                Try 
                    Return CType(Me(Me.tableDT_ZAGLAVLE.UR_DATE_VALUTAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UR_DATE_VALUTA' in table 'DT_ZAGLAVLE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDT_ZAGLAVLE.UR_DATE_VALUTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UL_PAY_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableDT_ZAGLAVLE.UL_PAY_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UL_PAY_NAME' in table 'DT_ZAGLAVLE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDT_ZAGLAVLE.UL_PAY_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UR_DATE_KNJIZENJA() As String
            Get
                Try 
                    Return CType(Me(Me.tableDT_ZAGLAVLE.UR_DATE_KNJIZENJAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UR_DATE_KNJIZENJA' in table 'DT_ZAGLAVLE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDT_ZAGLAVLE.UR_DATE_KNJIZENJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UR_PRICE_EURO() As String
            Get
                Try 
                    Return CType(Me(Me.tableDT_ZAGLAVLE.UR_PRICE_EUROColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UR_PRICE_EURO' in table 'DT_ZAGLAVLE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDT_ZAGLAVLE.UR_PRICE_EUROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BS_NAZIV() As String
            Get
                Try 
                    Return CType(Me(Me.tableDT_ZAGLAVLE.BS_NAZIVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BS_NAZIV' in table 'DT_ZAGLAVLE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDT_ZAGLAVLE.BS_NAZIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDZ_IS_OTPREMNICA() As String
            Get
                Try 
                    Return CType(Me(Me.tableDT_ZAGLAVLE.SDZ_IS_OTPREMNICAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDZ_IS_OTPREMNICA' in table 'DT_ZAGLAVLE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDT_ZAGLAVLE.SDZ_IS_OTPREMNICAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDZ_DELIVERY_LOCATION() As String
            Get
                Try 
                    Return CType(Me(Me.tableDT_ZAGLAVLE.SDZ_DELIVERY_LOCATIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDZ_DELIVERY_LOCATION' in table 'DT_ZAGLAVLE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDT_ZAGLAVLE.SDZ_DELIVERY_LOCATIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUR_IDNull() As Boolean
            Return Me.IsNull(Me.tableDT_ZAGLAVLE.UR_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUR_IDNull()
            Me(Me.tableDT_ZAGLAVLE.UR_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUR_LABELNull() As Boolean
            Return Me.IsNull(Me.tableDT_ZAGLAVLE.UR_LABELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUR_LABELNull()
            Me(Me.tableDT_ZAGLAVLE.UR_LABELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTOTAL_MPCNull() As Boolean
            Return Me.IsNull(Me.tableDT_ZAGLAVLE.TOTAL_MPCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTOTAL_MPCNull()
            Me(Me.tableDT_ZAGLAVLE.TOTAL_MPCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTOTAL_TAXNull() As Boolean
            Return Me.IsNull(Me.tableDT_ZAGLAVLE.TOTAL_TAXColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTOTAL_TAXNull()
            Me(Me.tableDT_ZAGLAVLE.TOTAL_TAXColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTOTAL_VPCNull() As Boolean
            Return Me.IsNull(Me.tableDT_ZAGLAVLE.TOTAL_VPCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTOTAL_VPCNull()
            Me(Me.tableDT_ZAGLAVLE.TOTAL_VPCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUR_DATE_VALUTANull() As Boolean
            Return Me.IsNull(Me.tableDT_ZAGLAVLE.UR_DATE_VALUTAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUR_DATE_VALUTANull()
            Me(Me.tableDT_ZAGLAVLE.UR_DATE_VALUTAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUL_PAY_NAMENull() As Boolean
            Return Me.IsNull(Me.tableDT_ZAGLAVLE.UL_PAY_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUL_PAY_NAMENull()
            Me(Me.tableDT_ZAGLAVLE.UL_PAY_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUR_DATE_KNJIZENJANull() As Boolean
            Return Me.IsNull(Me.tableDT_ZAGLAVLE.UR_DATE_KNJIZENJAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUR_DATE_KNJIZENJANull()
            Me(Me.tableDT_ZAGLAVLE.UR_DATE_KNJIZENJAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUR_PRICE_EURONull() As Boolean
            Return Me.IsNull(Me.tableDT_ZAGLAVLE.UR_PRICE_EUROColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUR_PRICE_EURONull()
            Me(Me.tableDT_ZAGLAVLE.UR_PRICE_EUROColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBS_NAZIVNull() As Boolean
            Return Me.IsNull(Me.tableDT_ZAGLAVLE.BS_NAZIVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBS_NAZIVNull()
            Me(Me.tableDT_ZAGLAVLE.BS_NAZIVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDZ_IS_OTPREMNICANull() As Boolean
            Return Me.IsNull(Me.tableDT_ZAGLAVLE.SDZ_IS_OTPREMNICAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDZ_IS_OTPREMNICANull()
            Me(Me.tableDT_ZAGLAVLE.SDZ_IS_OTPREMNICAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDZ_DELIVERY_LOCATIONNull() As Boolean
            Return Me.IsNull(Me.tableDT_ZAGLAVLE.SDZ_DELIVERY_LOCATIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDZ_DELIVERY_LOCATIONNull()
            Me(Me.tableDT_ZAGLAVLE.SDZ_DELIVERY_LOCATIONColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class dtPrimkaKalkulacijaRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dtPrimkaKalkulacijaRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As dtPrimkaKalkulacijaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As dtPrimkaKalkulacijaRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class DT_ZAGLAVLERowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DT_ZAGLAVLERow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As DT_ZAGLAVLERow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As DT_ZAGLAVLERow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub DT_ZAGLAVLERowChangeEventHandler(ByVal sender As Object, ByVal e As DT_ZAGLAVLERowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub dtPrimkaKalkulacijaRowChangeEventHandler(ByVal sender As Object, ByVal e As dtPrimkaKalkulacijaRowChangeEvent)
End Class
