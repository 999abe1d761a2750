'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsRecept"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsRecept
    Inherits Global.System.Data.DataSet
    
    Private tabledtRecept As dtReceptDataTable
    
    Private tabledtStavke As dtStavkeDataTable
    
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
            If (Not (ds.Tables("dtRecept")) Is Nothing) Then
                MyBase.Tables.Add(New dtReceptDataTable(ds.Tables("dtRecept")))
            End If
            If (Not (ds.Tables("dtStavke")) Is Nothing) Then
                MyBase.Tables.Add(New dtStavkeDataTable(ds.Tables("dtStavke")))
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
    Public ReadOnly Property dtRecept() As dtReceptDataTable
        Get
            Return Me.tabledtRecept
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtStavke() As dtStavkeDataTable
        Get
            Return Me.tabledtStavke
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
        Dim cln As dsRecept = CType(MyBase.Clone,dsRecept)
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
            If (Not (ds.Tables("dtRecept")) Is Nothing) Then
                MyBase.Tables.Add(New dtReceptDataTable(ds.Tables("dtRecept")))
            End If
            If (Not (ds.Tables("dtStavke")) Is Nothing) Then
                MyBase.Tables.Add(New dtStavkeDataTable(ds.Tables("dtStavke")))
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
        Me.tabledtRecept = CType(MyBase.Tables("dtRecept"),dtReceptDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtRecept) Is Nothing) Then
                Me.tabledtRecept.InitVars
            End If
        End If
        Me.tabledtStavke = CType(MyBase.Tables("dtStavke"),dtStavkeDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtStavke) Is Nothing) Then
                Me.tabledtStavke.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsRecept"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsRecept.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledtRecept = New dtReceptDataTable()
        MyBase.Tables.Add(Me.tabledtRecept)
        Me.tabledtStavke = New dtStavkeDataTable()
        MyBase.Tables.Add(Me.tabledtStavke)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtRecept() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtStavke() As Boolean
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
        Dim ds As dsRecept = New dsRecept()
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub dtReceptRowChangeEventHandler(ByVal sender As Object, ByVal e As dtReceptRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub dtStavkeRowChangeEventHandler(ByVal sender As Object, ByVal e As dtStavkeRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dtReceptDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtReceptRow)
        
        Private columnRCPT_ID As Global.System.Data.DataColumn
        
        Private columnRCPT_LABEL As Global.System.Data.DataColumn
        
        Private columnRCPT_POTVRDA_BROJ As Global.System.Data.DataColumn
        
        Private columnRCPT_ISPOSTAVA As Global.System.Data.DataColumn
        
        Private columnRCPT_KATEGORIJA As Global.System.Data.DataColumn
        
        Private columnRCPT_MATICNI_BROJ_OSIURANIKA As Global.System.Data.DataColumn
        
        Private columnRCPT_BROJ_DOPUNSKOG_OSIGURANJA As Global.System.Data.DataColumn
        
        Private columnRCPT_DATUM_NARUDZBE_POMAGALA As Global.System.Data.DataColumn
        
        Private columnRCPT_DATUM_IZDAVANJA_POMAGALA As Global.System.Data.DataColumn
        
        Private columnRCPT_IZNOS_TOTAL As Global.System.Data.DataColumn
        
        Private columnRCPT_IZNOS_OSIURANE_OSOBE As Global.System.Data.DataColumn
        
        Private columnRCPT_IZNOS_DOPUNSKO As Global.System.Data.DataColumn
        
        Private columnRCPT_IZNOS_DOPUNSKO_PDV As Global.System.Data.DataColumn
        
        Private columnRCPT_IZNOS_OSNOVNO As Global.System.Data.DataColumn
        
        Private columnRCPT_IZNOS_OSNOVNO_PDV As Global.System.Data.DataColumn
        
        Private columnRCPT_DATE_CREATED As Global.System.Data.DataColumn
        
        Private columnRCPT_AKTIVNOST_OSNOVNO As Global.System.Data.DataColumn
        
        Private columnRCPT_AKTIVNOST_DOPUNSKO As Global.System.Data.DataColumn
        
        Private columnRCPT_IDENTIFIKACIJA_OSIGURANIKA_1 As Global.System.Data.DataColumn
        
        Private columnRCPT_IDENTIFIKACIJA_OSIGURANIKA_2 As Global.System.Data.DataColumn
        
        Private columnRCPT_EU_ISKAZNICA_BROJ As Global.System.Data.DataColumn
        
        Private columnRCPT_BILL_ID As Global.System.Data.DataColumn
        
        Private columnRCPT_NAPOMENA As Global.System.Data.DataColumn
        
        Private columnCONTACT_NAME As Global.System.Data.DataColumn
        
        Private columnBL_LABEL As Global.System.Data.DataColumn
        
        Private columnBL_DATE_DOCUMENT As Global.System.Data.DataColumn
        
        Private columnSO_LABEL As Global.System.Data.DataColumn
        
        Private columnPP_NAZIV As Global.System.Data.DataColumn
        
        Private columnPP_ADR_ULICA As Global.System.Data.DataColumn
        
        Private columnPP_ADR_NASELJE As Global.System.Data.DataColumn
        
        Private columnPP_ACTIVE As Global.System.Data.DataColumn
        
        Private columnUSER_BILLED As Global.System.Data.DataColumn
        
        Private columnISPOSTAVA_NAZIV As Global.System.Data.DataColumn
        
        Private columnISPOSTAVA_MJESTO As Global.System.Data.DataColumn
        
        Private columnISPOSTAVA_ULICA As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtRecept"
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
        Public ReadOnly Property RCPT_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RCPT_LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_LABEL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RCPT_POTVRDA_BROJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_POTVRDA_BROJ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RCPT_ISPOSTAVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_ISPOSTAVA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RCPT_KATEGORIJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_KATEGORIJA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RCPT_MATICNI_BROJ_OSIURANIKAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_MATICNI_BROJ_OSIURANIKA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RCPT_BROJ_DOPUNSKOG_OSIGURANJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_BROJ_DOPUNSKOG_OSIGURANJA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RCPT_DATUM_NARUDZBE_POMAGALAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_DATUM_NARUDZBE_POMAGALA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RCPT_DATUM_IZDAVANJA_POMAGALAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_DATUM_IZDAVANJA_POMAGALA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RCPT_IZNOS_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_IZNOS_TOTAL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RCPT_IZNOS_OSIURANE_OSOBEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_IZNOS_OSIURANE_OSOBE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RCPT_IZNOS_DOPUNSKOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_IZNOS_DOPUNSKO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RCPT_IZNOS_DOPUNSKO_PDVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_IZNOS_DOPUNSKO_PDV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RCPT_IZNOS_OSNOVNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_IZNOS_OSNOVNO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RCPT_IZNOS_OSNOVNO_PDVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_IZNOS_OSNOVNO_PDV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RCPT_DATE_CREATEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_DATE_CREATED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RCPT_AKTIVNOST_OSNOVNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_AKTIVNOST_OSNOVNO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RCPT_AKTIVNOST_DOPUNSKOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_AKTIVNOST_DOPUNSKO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RCPT_IDENTIFIKACIJA_OSIGURANIKA_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_IDENTIFIKACIJA_OSIGURANIKA_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RCPT_IDENTIFIKACIJA_OSIGURANIKA_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_IDENTIFIKACIJA_OSIGURANIKA_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RCPT_EU_ISKAZNICA_BROJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_EU_ISKAZNICA_BROJ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RCPT_BILL_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_BILL_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RCPT_NAPOMENAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCPT_NAPOMENA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CONTACT_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCONTACT_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_LABEL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_DATE_DOCUMENTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_DATE_DOCUMENT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SO_LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSO_LABEL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PP_NAZIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPP_NAZIV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PP_ADR_ULICAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPP_ADR_ULICA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PP_ADR_NASELJEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPP_ADR_NASELJE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PP_ACTIVEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPP_ACTIVE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property USER_BILLEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSER_BILLED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ISPOSTAVA_NAZIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnISPOSTAVA_NAZIV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ISPOSTAVA_MJESTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnISPOSTAVA_MJESTO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ISPOSTAVA_ULICAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnISPOSTAVA_ULICA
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtReceptRow
            Get
                Return CType(Me.Rows(index),dtReceptRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtReceptRowChanging As dtReceptRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtReceptRowChanged As dtReceptRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtReceptRowDeleting As dtReceptRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtReceptRowDeleted As dtReceptRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddtReceptRow(ByVal row As dtReceptRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtReceptRow( _
                    ByVal RCPT_ID As String,  _
                    ByVal RCPT_LABEL As String,  _
                    ByVal RCPT_POTVRDA_BROJ As String,  _
                    ByVal RCPT_ISPOSTAVA As String,  _
                    ByVal RCPT_KATEGORIJA As String,  _
                    ByVal RCPT_MATICNI_BROJ_OSIURANIKA As String,  _
                    ByVal RCPT_BROJ_DOPUNSKOG_OSIGURANJA As String,  _
                    ByVal RCPT_DATUM_NARUDZBE_POMAGALA As String,  _
                    ByVal RCPT_DATUM_IZDAVANJA_POMAGALA As String,  _
                    ByVal RCPT_IZNOS_TOTAL As String,  _
                    ByVal RCPT_IZNOS_OSIURANE_OSOBE As String,  _
                    ByVal RCPT_IZNOS_DOPUNSKO As String,  _
                    ByVal RCPT_IZNOS_DOPUNSKO_PDV As String,  _
                    ByVal RCPT_IZNOS_OSNOVNO As String,  _
                    ByVal RCPT_IZNOS_OSNOVNO_PDV As String,  _
                    ByVal RCPT_DATE_CREATED As String,  _
                    ByVal RCPT_AKTIVNOST_OSNOVNO As String,  _
                    ByVal RCPT_AKTIVNOST_DOPUNSKO As String,  _
                    ByVal RCPT_IDENTIFIKACIJA_OSIGURANIKA_1 As String,  _
                    ByVal RCPT_IDENTIFIKACIJA_OSIGURANIKA_2 As String,  _
                    ByVal RCPT_EU_ISKAZNICA_BROJ As String,  _
                    ByVal RCPT_BILL_ID As String,  _
                    ByVal RCPT_NAPOMENA As String,  _
                    ByVal CONTACT_NAME As String,  _
                    ByVal BL_LABEL As String,  _
                    ByVal BL_DATE_DOCUMENT As String,  _
                    ByVal SO_LABEL As String,  _
                    ByVal PP_NAZIV As String,  _
                    ByVal PP_ADR_ULICA As String,  _
                    ByVal PP_ADR_NASELJE As String,  _
                    ByVal PP_ACTIVE As String,  _
                    ByVal USER_BILLED As String,  _
                    ByVal ISPOSTAVA_NAZIV As String,  _
                    ByVal ISPOSTAVA_MJESTO As String,  _
                    ByVal ISPOSTAVA_ULICA As String) As dtReceptRow
            Dim rowdtReceptRow As dtReceptRow = CType(Me.NewRow,dtReceptRow)
            Dim columnValuesArray() As Object = New Object() {RCPT_ID, RCPT_LABEL, RCPT_POTVRDA_BROJ, RCPT_ISPOSTAVA, RCPT_KATEGORIJA, RCPT_MATICNI_BROJ_OSIURANIKA, RCPT_BROJ_DOPUNSKOG_OSIGURANJA, RCPT_DATUM_NARUDZBE_POMAGALA, RCPT_DATUM_IZDAVANJA_POMAGALA, RCPT_IZNOS_TOTAL, RCPT_IZNOS_OSIURANE_OSOBE, RCPT_IZNOS_DOPUNSKO, RCPT_IZNOS_DOPUNSKO_PDV, RCPT_IZNOS_OSNOVNO, RCPT_IZNOS_OSNOVNO_PDV, RCPT_DATE_CREATED, RCPT_AKTIVNOST_OSNOVNO, RCPT_AKTIVNOST_DOPUNSKO, RCPT_IDENTIFIKACIJA_OSIGURANIKA_1, RCPT_IDENTIFIKACIJA_OSIGURANIKA_2, RCPT_EU_ISKAZNICA_BROJ, RCPT_BILL_ID, RCPT_NAPOMENA, CONTACT_NAME, BL_LABEL, BL_DATE_DOCUMENT, SO_LABEL, PP_NAZIV, PP_ADR_ULICA, PP_ADR_NASELJE, PP_ACTIVE, USER_BILLED, ISPOSTAVA_NAZIV, ISPOSTAVA_MJESTO, ISPOSTAVA_ULICA}
            rowdtReceptRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtReceptRow)
            Return rowdtReceptRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtReceptDataTable = CType(MyBase.Clone,dtReceptDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtReceptDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnRCPT_ID = MyBase.Columns("RCPT_ID")
            Me.columnRCPT_LABEL = MyBase.Columns("RCPT_LABEL")
            Me.columnRCPT_POTVRDA_BROJ = MyBase.Columns("RCPT_POTVRDA_BROJ")
            Me.columnRCPT_ISPOSTAVA = MyBase.Columns("RCPT_ISPOSTAVA")
            Me.columnRCPT_KATEGORIJA = MyBase.Columns("RCPT_KATEGORIJA")
            Me.columnRCPT_MATICNI_BROJ_OSIURANIKA = MyBase.Columns("RCPT_MATICNI_BROJ_OSIURANIKA")
            Me.columnRCPT_BROJ_DOPUNSKOG_OSIGURANJA = MyBase.Columns("RCPT_BROJ_DOPUNSKOG_OSIGURANJA")
            Me.columnRCPT_DATUM_NARUDZBE_POMAGALA = MyBase.Columns("RCPT_DATUM_NARUDZBE_POMAGALA")
            Me.columnRCPT_DATUM_IZDAVANJA_POMAGALA = MyBase.Columns("RCPT_DATUM_IZDAVANJA_POMAGALA")
            Me.columnRCPT_IZNOS_TOTAL = MyBase.Columns("RCPT_IZNOS_TOTAL")
            Me.columnRCPT_IZNOS_OSIURANE_OSOBE = MyBase.Columns("RCPT_IZNOS_OSIURANE_OSOBE")
            Me.columnRCPT_IZNOS_DOPUNSKO = MyBase.Columns("RCPT_IZNOS_DOPUNSKO")
            Me.columnRCPT_IZNOS_DOPUNSKO_PDV = MyBase.Columns("RCPT_IZNOS_DOPUNSKO_PDV")
            Me.columnRCPT_IZNOS_OSNOVNO = MyBase.Columns("RCPT_IZNOS_OSNOVNO")
            Me.columnRCPT_IZNOS_OSNOVNO_PDV = MyBase.Columns("RCPT_IZNOS_OSNOVNO_PDV")
            Me.columnRCPT_DATE_CREATED = MyBase.Columns("RCPT_DATE_CREATED")
            Me.columnRCPT_AKTIVNOST_OSNOVNO = MyBase.Columns("RCPT_AKTIVNOST_OSNOVNO")
            Me.columnRCPT_AKTIVNOST_DOPUNSKO = MyBase.Columns("RCPT_AKTIVNOST_DOPUNSKO")
            Me.columnRCPT_IDENTIFIKACIJA_OSIGURANIKA_1 = MyBase.Columns("RCPT_IDENTIFIKACIJA_OSIGURANIKA_1")
            Me.columnRCPT_IDENTIFIKACIJA_OSIGURANIKA_2 = MyBase.Columns("RCPT_IDENTIFIKACIJA_OSIGURANIKA_2")
            Me.columnRCPT_EU_ISKAZNICA_BROJ = MyBase.Columns("RCPT_EU_ISKAZNICA_BROJ")
            Me.columnRCPT_BILL_ID = MyBase.Columns("RCPT_BILL_ID")
            Me.columnRCPT_NAPOMENA = MyBase.Columns("RCPT_NAPOMENA")
            Me.columnCONTACT_NAME = MyBase.Columns("CONTACT_NAME")
            Me.columnBL_LABEL = MyBase.Columns("BL_LABEL")
            Me.columnBL_DATE_DOCUMENT = MyBase.Columns("BL_DATE_DOCUMENT")
            Me.columnSO_LABEL = MyBase.Columns("SO_LABEL")
            Me.columnPP_NAZIV = MyBase.Columns("PP_NAZIV")
            Me.columnPP_ADR_ULICA = MyBase.Columns("PP_ADR_ULICA")
            Me.columnPP_ADR_NASELJE = MyBase.Columns("PP_ADR_NASELJE")
            Me.columnPP_ACTIVE = MyBase.Columns("PP_ACTIVE")
            Me.columnUSER_BILLED = MyBase.Columns("USER_BILLED")
            Me.columnISPOSTAVA_NAZIV = MyBase.Columns("ISPOSTAVA_NAZIV")
            Me.columnISPOSTAVA_MJESTO = MyBase.Columns("ISPOSTAVA_MJESTO")
            Me.columnISPOSTAVA_ULICA = MyBase.Columns("ISPOSTAVA_ULICA")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnRCPT_ID = New Global.System.Data.DataColumn("RCPT_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_ID)
            Me.columnRCPT_LABEL = New Global.System.Data.DataColumn("RCPT_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_LABEL)
            Me.columnRCPT_POTVRDA_BROJ = New Global.System.Data.DataColumn("RCPT_POTVRDA_BROJ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_POTVRDA_BROJ)
            Me.columnRCPT_ISPOSTAVA = New Global.System.Data.DataColumn("RCPT_ISPOSTAVA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_ISPOSTAVA)
            Me.columnRCPT_KATEGORIJA = New Global.System.Data.DataColumn("RCPT_KATEGORIJA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_KATEGORIJA)
            Me.columnRCPT_MATICNI_BROJ_OSIURANIKA = New Global.System.Data.DataColumn("RCPT_MATICNI_BROJ_OSIURANIKA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_MATICNI_BROJ_OSIURANIKA)
            Me.columnRCPT_BROJ_DOPUNSKOG_OSIGURANJA = New Global.System.Data.DataColumn("RCPT_BROJ_DOPUNSKOG_OSIGURANJA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_BROJ_DOPUNSKOG_OSIGURANJA)
            Me.columnRCPT_DATUM_NARUDZBE_POMAGALA = New Global.System.Data.DataColumn("RCPT_DATUM_NARUDZBE_POMAGALA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_DATUM_NARUDZBE_POMAGALA)
            Me.columnRCPT_DATUM_IZDAVANJA_POMAGALA = New Global.System.Data.DataColumn("RCPT_DATUM_IZDAVANJA_POMAGALA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_DATUM_IZDAVANJA_POMAGALA)
            Me.columnRCPT_IZNOS_TOTAL = New Global.System.Data.DataColumn("RCPT_IZNOS_TOTAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_IZNOS_TOTAL)
            Me.columnRCPT_IZNOS_OSIURANE_OSOBE = New Global.System.Data.DataColumn("RCPT_IZNOS_OSIURANE_OSOBE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_IZNOS_OSIURANE_OSOBE)
            Me.columnRCPT_IZNOS_DOPUNSKO = New Global.System.Data.DataColumn("RCPT_IZNOS_DOPUNSKO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_IZNOS_DOPUNSKO)
            Me.columnRCPT_IZNOS_DOPUNSKO_PDV = New Global.System.Data.DataColumn("RCPT_IZNOS_DOPUNSKO_PDV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_IZNOS_DOPUNSKO_PDV)
            Me.columnRCPT_IZNOS_OSNOVNO = New Global.System.Data.DataColumn("RCPT_IZNOS_OSNOVNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_IZNOS_OSNOVNO)
            Me.columnRCPT_IZNOS_OSNOVNO_PDV = New Global.System.Data.DataColumn("RCPT_IZNOS_OSNOVNO_PDV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_IZNOS_OSNOVNO_PDV)
            Me.columnRCPT_DATE_CREATED = New Global.System.Data.DataColumn("RCPT_DATE_CREATED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_DATE_CREATED)
            Me.columnRCPT_AKTIVNOST_OSNOVNO = New Global.System.Data.DataColumn("RCPT_AKTIVNOST_OSNOVNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_AKTIVNOST_OSNOVNO)
            Me.columnRCPT_AKTIVNOST_DOPUNSKO = New Global.System.Data.DataColumn("RCPT_AKTIVNOST_DOPUNSKO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_AKTIVNOST_DOPUNSKO)
            Me.columnRCPT_IDENTIFIKACIJA_OSIGURANIKA_1 = New Global.System.Data.DataColumn("RCPT_IDENTIFIKACIJA_OSIGURANIKA_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_IDENTIFIKACIJA_OSIGURANIKA_1)
            Me.columnRCPT_IDENTIFIKACIJA_OSIGURANIKA_2 = New Global.System.Data.DataColumn("RCPT_IDENTIFIKACIJA_OSIGURANIKA_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_IDENTIFIKACIJA_OSIGURANIKA_2)
            Me.columnRCPT_EU_ISKAZNICA_BROJ = New Global.System.Data.DataColumn("RCPT_EU_ISKAZNICA_BROJ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_EU_ISKAZNICA_BROJ)
            Me.columnRCPT_BILL_ID = New Global.System.Data.DataColumn("RCPT_BILL_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_BILL_ID)
            Me.columnRCPT_NAPOMENA = New Global.System.Data.DataColumn("RCPT_NAPOMENA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCPT_NAPOMENA)
            Me.columnCONTACT_NAME = New Global.System.Data.DataColumn("CONTACT_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONTACT_NAME)
            Me.columnBL_LABEL = New Global.System.Data.DataColumn("BL_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_LABEL)
            Me.columnBL_DATE_DOCUMENT = New Global.System.Data.DataColumn("BL_DATE_DOCUMENT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_DATE_DOCUMENT)
            Me.columnSO_LABEL = New Global.System.Data.DataColumn("SO_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSO_LABEL)
            Me.columnPP_NAZIV = New Global.System.Data.DataColumn("PP_NAZIV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPP_NAZIV)
            Me.columnPP_ADR_ULICA = New Global.System.Data.DataColumn("PP_ADR_ULICA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPP_ADR_ULICA)
            Me.columnPP_ADR_NASELJE = New Global.System.Data.DataColumn("PP_ADR_NASELJE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPP_ADR_NASELJE)
            Me.columnPP_ACTIVE = New Global.System.Data.DataColumn("PP_ACTIVE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPP_ACTIVE)
            Me.columnUSER_BILLED = New Global.System.Data.DataColumn("USER_BILLED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSER_BILLED)
            Me.columnISPOSTAVA_NAZIV = New Global.System.Data.DataColumn("ISPOSTAVA_NAZIV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnISPOSTAVA_NAZIV)
            Me.columnISPOSTAVA_MJESTO = New Global.System.Data.DataColumn("ISPOSTAVA_MJESTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnISPOSTAVA_MJESTO)
            Me.columnISPOSTAVA_ULICA = New Global.System.Data.DataColumn("ISPOSTAVA_ULICA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnISPOSTAVA_ULICA)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdtReceptRow() As dtReceptRow
            Return CType(Me.NewRow,dtReceptRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtReceptRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtReceptRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtReceptRowChanged(Me, New dtReceptRowChangeEvent(CType(e.Row,dtReceptRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtReceptRowChanging(Me, New dtReceptRowChangeEvent(CType(e.Row,dtReceptRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtReceptRowDeleted(Me, New dtReceptRowChangeEvent(CType(e.Row,dtReceptRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtReceptRowDeleting(Me, New dtReceptRowChangeEvent(CType(e.Row,dtReceptRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedtReceptRow(ByVal row As dtReceptRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsRecept = New dsRecept()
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
            attribute2.FixedValue = "dtReceptDataTable"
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
    Partial Public Class dtStavkeDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtStavkeRow)
        
        Private columnRS_RCPT_ID As Global.System.Data.DataColumn
        
        Private columnRS_POMAGALO_ID As Global.System.Data.DataColumn
        
        Private columnRS_MPC As Global.System.Data.DataColumn
        
        Private columnRS_KOLICINA As Global.System.Data.DataColumn
        
        Private columnRS_IZNOS_STAVKE_MPC As Global.System.Data.DataColumn
        
        Private columnPMG_NAZIV As Global.System.Data.DataColumn
        
        Private columnPMG_SIFRA As Global.System.Data.DataColumn
        
        Private columnPMG_CIJENA_MPC As Global.System.Data.DataColumn
        
        Private columnPMG_TIP As Global.System.Data.DataColumn
        
        Private columnTAX_VALUE As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtStavke"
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
        Public ReadOnly Property RS_RCPT_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRS_RCPT_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RS_POMAGALO_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRS_POMAGALO_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RS_MPCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRS_MPC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RS_KOLICINAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRS_KOLICINA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RS_IZNOS_STAVKE_MPCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRS_IZNOS_STAVKE_MPC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PMG_NAZIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPMG_NAZIV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PMG_SIFRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPMG_SIFRA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PMG_CIJENA_MPCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPMG_CIJENA_MPC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PMG_TIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPMG_TIP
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtStavkeRow
            Get
                Return CType(Me.Rows(index),dtStavkeRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtStavkeRowChanging As dtStavkeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtStavkeRowChanged As dtStavkeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtStavkeRowDeleting As dtStavkeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtStavkeRowDeleted As dtStavkeRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddtStavkeRow(ByVal row As dtStavkeRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtStavkeRow( _
                    ByVal RS_RCPT_ID As String,  _
                    ByVal RS_POMAGALO_ID As String,  _
                    ByVal RS_MPC As String,  _
                    ByVal RS_KOLICINA As String,  _
                    ByVal RS_IZNOS_STAVKE_MPC As String,  _
                    ByVal PMG_NAZIV As String,  _
                    ByVal PMG_SIFRA As String,  _
                    ByVal PMG_CIJENA_MPC As String,  _
                    ByVal PMG_TIP As String,  _
                    ByVal TAX_VALUE As String) As dtStavkeRow
            Dim rowdtStavkeRow As dtStavkeRow = CType(Me.NewRow,dtStavkeRow)
            Dim columnValuesArray() As Object = New Object() {RS_RCPT_ID, RS_POMAGALO_ID, RS_MPC, RS_KOLICINA, RS_IZNOS_STAVKE_MPC, PMG_NAZIV, PMG_SIFRA, PMG_CIJENA_MPC, PMG_TIP, TAX_VALUE}
            rowdtStavkeRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtStavkeRow)
            Return rowdtStavkeRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtStavkeDataTable = CType(MyBase.Clone,dtStavkeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtStavkeDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnRS_RCPT_ID = MyBase.Columns("RS_RCPT_ID")
            Me.columnRS_POMAGALO_ID = MyBase.Columns("RS_POMAGALO_ID")
            Me.columnRS_MPC = MyBase.Columns("RS_MPC")
            Me.columnRS_KOLICINA = MyBase.Columns("RS_KOLICINA")
            Me.columnRS_IZNOS_STAVKE_MPC = MyBase.Columns("RS_IZNOS_STAVKE_MPC")
            Me.columnPMG_NAZIV = MyBase.Columns("PMG_NAZIV")
            Me.columnPMG_SIFRA = MyBase.Columns("PMG_SIFRA")
            Me.columnPMG_CIJENA_MPC = MyBase.Columns("PMG_CIJENA_MPC")
            Me.columnPMG_TIP = MyBase.Columns("PMG_TIP")
            Me.columnTAX_VALUE = MyBase.Columns("TAX_VALUE")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnRS_RCPT_ID = New Global.System.Data.DataColumn("RS_RCPT_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRS_RCPT_ID)
            Me.columnRS_POMAGALO_ID = New Global.System.Data.DataColumn("RS_POMAGALO_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRS_POMAGALO_ID)
            Me.columnRS_MPC = New Global.System.Data.DataColumn("RS_MPC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRS_MPC)
            Me.columnRS_KOLICINA = New Global.System.Data.DataColumn("RS_KOLICINA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRS_KOLICINA)
            Me.columnRS_IZNOS_STAVKE_MPC = New Global.System.Data.DataColumn("RS_IZNOS_STAVKE_MPC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRS_IZNOS_STAVKE_MPC)
            Me.columnPMG_NAZIV = New Global.System.Data.DataColumn("PMG_NAZIV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPMG_NAZIV)
            Me.columnPMG_SIFRA = New Global.System.Data.DataColumn("PMG_SIFRA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPMG_SIFRA)
            Me.columnPMG_CIJENA_MPC = New Global.System.Data.DataColumn("PMG_CIJENA_MPC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPMG_CIJENA_MPC)
            Me.columnPMG_TIP = New Global.System.Data.DataColumn("PMG_TIP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPMG_TIP)
            Me.columnTAX_VALUE = New Global.System.Data.DataColumn("TAX_VALUE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTAX_VALUE)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdtStavkeRow() As dtStavkeRow
            Return CType(Me.NewRow,dtStavkeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtStavkeRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtStavkeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtStavkeRowChanged(Me, New dtStavkeRowChangeEvent(CType(e.Row,dtStavkeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtStavkeRowChanging(Me, New dtStavkeRowChangeEvent(CType(e.Row,dtStavkeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtStavkeRowDeleted(Me, New dtStavkeRowChangeEvent(CType(e.Row,dtStavkeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtStavkeRowDeleting(Me, New dtStavkeRowChangeEvent(CType(e.Row,dtStavkeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedtStavkeRow(ByVal row As dtStavkeRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsRecept = New dsRecept()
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
            attribute2.FixedValue = "dtStavkeDataTable"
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
    Partial Public Class dtReceptRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtRecept As dtReceptDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtRecept = CType(Me.Table,dtReceptDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_ID' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_LABEL' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_POTVRDA_BROJ() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_POTVRDA_BROJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_POTVRDA_BROJ' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_POTVRDA_BROJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_ISPOSTAVA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_ISPOSTAVAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_ISPOSTAVA' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_ISPOSTAVAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_KATEGORIJA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_KATEGORIJAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_KATEGORIJA' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_KATEGORIJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_MATICNI_BROJ_OSIURANIKA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_MATICNI_BROJ_OSIURANIKAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_MATICNI_BROJ_OSIURANIKA' in table 'dtRecept' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_MATICNI_BROJ_OSIURANIKAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_BROJ_DOPUNSKOG_OSIGURANJA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_BROJ_DOPUNSKOG_OSIGURANJAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_BROJ_DOPUNSKOG_OSIGURANJA' in table 'dtRecept' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_BROJ_DOPUNSKOG_OSIGURANJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_DATUM_NARUDZBE_POMAGALA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_DATUM_NARUDZBE_POMAGALAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_DATUM_NARUDZBE_POMAGALA' in table 'dtRecept' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_DATUM_NARUDZBE_POMAGALAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_DATUM_IZDAVANJA_POMAGALA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_DATUM_IZDAVANJA_POMAGALAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_DATUM_IZDAVANJA_POMAGALA' in table 'dtRecept' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_DATUM_IZDAVANJA_POMAGALAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_IZNOS_TOTAL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_IZNOS_TOTALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_IZNOS_TOTAL' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_IZNOS_TOTALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_IZNOS_OSIURANE_OSOBE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_IZNOS_OSIURANE_OSOBEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_IZNOS_OSIURANE_OSOBE' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_IZNOS_OSIURANE_OSOBEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_IZNOS_DOPUNSKO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_IZNOS_DOPUNSKOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_IZNOS_DOPUNSKO' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_IZNOS_DOPUNSKOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_IZNOS_DOPUNSKO_PDV() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_IZNOS_DOPUNSKO_PDVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_IZNOS_DOPUNSKO_PDV' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_IZNOS_DOPUNSKO_PDVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_IZNOS_OSNOVNO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_IZNOS_OSNOVNOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_IZNOS_OSNOVNO' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_IZNOS_OSNOVNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_IZNOS_OSNOVNO_PDV() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_IZNOS_OSNOVNO_PDVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_IZNOS_OSNOVNO_PDV' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_IZNOS_OSNOVNO_PDVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_DATE_CREATED() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_DATE_CREATEDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_DATE_CREATED' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_DATE_CREATEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_AKTIVNOST_OSNOVNO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_AKTIVNOST_OSNOVNOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_AKTIVNOST_OSNOVNO' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_AKTIVNOST_OSNOVNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_AKTIVNOST_DOPUNSKO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_AKTIVNOST_DOPUNSKOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_AKTIVNOST_DOPUNSKO' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_AKTIVNOST_DOPUNSKOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_IDENTIFIKACIJA_OSIGURANIKA_1() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_IDENTIFIKACIJA_OSIGURANIKA_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_IDENTIFIKACIJA_OSIGURANIKA_1' in table 'dtRecept' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_IDENTIFIKACIJA_OSIGURANIKA_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_IDENTIFIKACIJA_OSIGURANIKA_2() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_IDENTIFIKACIJA_OSIGURANIKA_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_IDENTIFIKACIJA_OSIGURANIKA_2' in table 'dtRecept' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_IDENTIFIKACIJA_OSIGURANIKA_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_EU_ISKAZNICA_BROJ() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_EU_ISKAZNICA_BROJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_EU_ISKAZNICA_BROJ' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_EU_ISKAZNICA_BROJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_BILL_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_BILL_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_BILL_ID' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_BILL_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RCPT_NAPOMENA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.RCPT_NAPOMENAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RCPT_NAPOMENA' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.RCPT_NAPOMENAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CONTACT_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.CONTACT_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTACT_NAME' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.CONTACT_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.BL_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_LABEL' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.BL_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_DATE_DOCUMENT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.BL_DATE_DOCUMENTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_DATE_DOCUMENT' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.BL_DATE_DOCUMENTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SO_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.SO_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SO_LABEL' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.SO_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PP_NAZIV() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.PP_NAZIVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PP_NAZIV' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.PP_NAZIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PP_ADR_ULICA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.PP_ADR_ULICAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PP_ADR_ULICA' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.PP_ADR_ULICAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PP_ADR_NASELJE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.PP_ADR_NASELJEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PP_ADR_NASELJE' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.PP_ADR_NASELJEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PP_ACTIVE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.PP_ACTIVEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PP_ACTIVE' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.PP_ACTIVEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property USER_BILLED() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.USER_BILLEDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USER_BILLED' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.USER_BILLEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ISPOSTAVA_NAZIV() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.ISPOSTAVA_NAZIVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ISPOSTAVA_NAZIV' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.ISPOSTAVA_NAZIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ISPOSTAVA_MJESTO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.ISPOSTAVA_MJESTOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ISPOSTAVA_MJESTO' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.ISPOSTAVA_MJESTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ISPOSTAVA_ULICA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtRecept.ISPOSTAVA_ULICAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ISPOSTAVA_ULICA' in table 'dtRecept' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtRecept.ISPOSTAVA_ULICAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_IDNull()
            Me(Me.tabledtRecept.RCPT_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_LABELNull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_LABELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_LABELNull()
            Me(Me.tabledtRecept.RCPT_LABELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_POTVRDA_BROJNull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_POTVRDA_BROJColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_POTVRDA_BROJNull()
            Me(Me.tabledtRecept.RCPT_POTVRDA_BROJColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_ISPOSTAVANull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_ISPOSTAVAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_ISPOSTAVANull()
            Me(Me.tabledtRecept.RCPT_ISPOSTAVAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_KATEGORIJANull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_KATEGORIJAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_KATEGORIJANull()
            Me(Me.tabledtRecept.RCPT_KATEGORIJAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_MATICNI_BROJ_OSIURANIKANull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_MATICNI_BROJ_OSIURANIKAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_MATICNI_BROJ_OSIURANIKANull()
            Me(Me.tabledtRecept.RCPT_MATICNI_BROJ_OSIURANIKAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_BROJ_DOPUNSKOG_OSIGURANJANull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_BROJ_DOPUNSKOG_OSIGURANJAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_BROJ_DOPUNSKOG_OSIGURANJANull()
            Me(Me.tabledtRecept.RCPT_BROJ_DOPUNSKOG_OSIGURANJAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_DATUM_NARUDZBE_POMAGALANull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_DATUM_NARUDZBE_POMAGALAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_DATUM_NARUDZBE_POMAGALANull()
            Me(Me.tabledtRecept.RCPT_DATUM_NARUDZBE_POMAGALAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_DATUM_IZDAVANJA_POMAGALANull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_DATUM_IZDAVANJA_POMAGALAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_DATUM_IZDAVANJA_POMAGALANull()
            Me(Me.tabledtRecept.RCPT_DATUM_IZDAVANJA_POMAGALAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_IZNOS_TOTALNull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_IZNOS_TOTALColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_IZNOS_TOTALNull()
            Me(Me.tabledtRecept.RCPT_IZNOS_TOTALColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_IZNOS_OSIURANE_OSOBENull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_IZNOS_OSIURANE_OSOBEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_IZNOS_OSIURANE_OSOBENull()
            Me(Me.tabledtRecept.RCPT_IZNOS_OSIURANE_OSOBEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_IZNOS_DOPUNSKONull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_IZNOS_DOPUNSKOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_IZNOS_DOPUNSKONull()
            Me(Me.tabledtRecept.RCPT_IZNOS_DOPUNSKOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_IZNOS_DOPUNSKO_PDVNull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_IZNOS_DOPUNSKO_PDVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_IZNOS_DOPUNSKO_PDVNull()
            Me(Me.tabledtRecept.RCPT_IZNOS_DOPUNSKO_PDVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_IZNOS_OSNOVNONull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_IZNOS_OSNOVNOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_IZNOS_OSNOVNONull()
            Me(Me.tabledtRecept.RCPT_IZNOS_OSNOVNOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_IZNOS_OSNOVNO_PDVNull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_IZNOS_OSNOVNO_PDVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_IZNOS_OSNOVNO_PDVNull()
            Me(Me.tabledtRecept.RCPT_IZNOS_OSNOVNO_PDVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_DATE_CREATEDNull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_DATE_CREATEDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_DATE_CREATEDNull()
            Me(Me.tabledtRecept.RCPT_DATE_CREATEDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_AKTIVNOST_OSNOVNONull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_AKTIVNOST_OSNOVNOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_AKTIVNOST_OSNOVNONull()
            Me(Me.tabledtRecept.RCPT_AKTIVNOST_OSNOVNOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_AKTIVNOST_DOPUNSKONull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_AKTIVNOST_DOPUNSKOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_AKTIVNOST_DOPUNSKONull()
            Me(Me.tabledtRecept.RCPT_AKTIVNOST_DOPUNSKOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_IDENTIFIKACIJA_OSIGURANIKA_1Null() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_IDENTIFIKACIJA_OSIGURANIKA_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_IDENTIFIKACIJA_OSIGURANIKA_1Null()
            Me(Me.tabledtRecept.RCPT_IDENTIFIKACIJA_OSIGURANIKA_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_IDENTIFIKACIJA_OSIGURANIKA_2Null() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_IDENTIFIKACIJA_OSIGURANIKA_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_IDENTIFIKACIJA_OSIGURANIKA_2Null()
            Me(Me.tabledtRecept.RCPT_IDENTIFIKACIJA_OSIGURANIKA_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_EU_ISKAZNICA_BROJNull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_EU_ISKAZNICA_BROJColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_EU_ISKAZNICA_BROJNull()
            Me(Me.tabledtRecept.RCPT_EU_ISKAZNICA_BROJColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_BILL_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_BILL_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_BILL_IDNull()
            Me(Me.tabledtRecept.RCPT_BILL_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRCPT_NAPOMENANull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.RCPT_NAPOMENAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRCPT_NAPOMENANull()
            Me(Me.tabledtRecept.RCPT_NAPOMENAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCONTACT_NAMENull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.CONTACT_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCONTACT_NAMENull()
            Me(Me.tabledtRecept.CONTACT_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_LABELNull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.BL_LABELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_LABELNull()
            Me(Me.tabledtRecept.BL_LABELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_DATE_DOCUMENTNull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.BL_DATE_DOCUMENTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_DATE_DOCUMENTNull()
            Me(Me.tabledtRecept.BL_DATE_DOCUMENTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSO_LABELNull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.SO_LABELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSO_LABELNull()
            Me(Me.tabledtRecept.SO_LABELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPP_NAZIVNull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.PP_NAZIVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPP_NAZIVNull()
            Me(Me.tabledtRecept.PP_NAZIVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPP_ADR_ULICANull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.PP_ADR_ULICAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPP_ADR_ULICANull()
            Me(Me.tabledtRecept.PP_ADR_ULICAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPP_ADR_NASELJENull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.PP_ADR_NASELJEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPP_ADR_NASELJENull()
            Me(Me.tabledtRecept.PP_ADR_NASELJEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPP_ACTIVENull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.PP_ACTIVEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPP_ACTIVENull()
            Me(Me.tabledtRecept.PP_ACTIVEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUSER_BILLEDNull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.USER_BILLEDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUSER_BILLEDNull()
            Me(Me.tabledtRecept.USER_BILLEDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsISPOSTAVA_NAZIVNull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.ISPOSTAVA_NAZIVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetISPOSTAVA_NAZIVNull()
            Me(Me.tabledtRecept.ISPOSTAVA_NAZIVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsISPOSTAVA_MJESTONull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.ISPOSTAVA_MJESTOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetISPOSTAVA_MJESTONull()
            Me(Me.tabledtRecept.ISPOSTAVA_MJESTOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsISPOSTAVA_ULICANull() As Boolean
            Return Me.IsNull(Me.tabledtRecept.ISPOSTAVA_ULICAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetISPOSTAVA_ULICANull()
            Me(Me.tabledtRecept.ISPOSTAVA_ULICAColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class dtStavkeRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtStavke As dtStavkeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtStavke = CType(Me.Table,dtStavkeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RS_RCPT_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtStavke.RS_RCPT_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RS_RCPT_ID' in table 'dtStavke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtStavke.RS_RCPT_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RS_POMAGALO_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtStavke.RS_POMAGALO_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RS_POMAGALO_ID' in table 'dtStavke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtStavke.RS_POMAGALO_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RS_MPC() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtStavke.RS_MPCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RS_MPC' in table 'dtStavke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtStavke.RS_MPCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RS_KOLICINA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtStavke.RS_KOLICINAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RS_KOLICINA' in table 'dtStavke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtStavke.RS_KOLICINAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RS_IZNOS_STAVKE_MPC() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtStavke.RS_IZNOS_STAVKE_MPCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RS_IZNOS_STAVKE_MPC' in table 'dtStavke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtStavke.RS_IZNOS_STAVKE_MPCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PMG_NAZIV() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtStavke.PMG_NAZIVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PMG_NAZIV' in table 'dtStavke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtStavke.PMG_NAZIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PMG_SIFRA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtStavke.PMG_SIFRAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PMG_SIFRA' in table 'dtStavke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtStavke.PMG_SIFRAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PMG_CIJENA_MPC() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtStavke.PMG_CIJENA_MPCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PMG_CIJENA_MPC' in table 'dtStavke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtStavke.PMG_CIJENA_MPCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PMG_TIP() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtStavke.PMG_TIPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PMG_TIP' in table 'dtStavke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtStavke.PMG_TIPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TAX_VALUE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtStavke.TAX_VALUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TAX_VALUE' in table 'dtStavke' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtStavke.TAX_VALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRS_RCPT_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtStavke.RS_RCPT_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRS_RCPT_IDNull()
            Me(Me.tabledtStavke.RS_RCPT_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRS_POMAGALO_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtStavke.RS_POMAGALO_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRS_POMAGALO_IDNull()
            Me(Me.tabledtStavke.RS_POMAGALO_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRS_MPCNull() As Boolean
            Return Me.IsNull(Me.tabledtStavke.RS_MPCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRS_MPCNull()
            Me(Me.tabledtStavke.RS_MPCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRS_KOLICINANull() As Boolean
            Return Me.IsNull(Me.tabledtStavke.RS_KOLICINAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRS_KOLICINANull()
            Me(Me.tabledtStavke.RS_KOLICINAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRS_IZNOS_STAVKE_MPCNull() As Boolean
            Return Me.IsNull(Me.tabledtStavke.RS_IZNOS_STAVKE_MPCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRS_IZNOS_STAVKE_MPCNull()
            Me(Me.tabledtStavke.RS_IZNOS_STAVKE_MPCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPMG_NAZIVNull() As Boolean
            Return Me.IsNull(Me.tabledtStavke.PMG_NAZIVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPMG_NAZIVNull()
            Me(Me.tabledtStavke.PMG_NAZIVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPMG_SIFRANull() As Boolean
            Return Me.IsNull(Me.tabledtStavke.PMG_SIFRAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPMG_SIFRANull()
            Me(Me.tabledtStavke.PMG_SIFRAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPMG_CIJENA_MPCNull() As Boolean
            Return Me.IsNull(Me.tabledtStavke.PMG_CIJENA_MPCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPMG_CIJENA_MPCNull()
            Me(Me.tabledtStavke.PMG_CIJENA_MPCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPMG_TIPNull() As Boolean
            Return Me.IsNull(Me.tabledtStavke.PMG_TIPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPMG_TIPNull()
            Me(Me.tabledtStavke.PMG_TIPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTAX_VALUENull() As Boolean
            Return Me.IsNull(Me.tabledtStavke.TAX_VALUEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTAX_VALUENull()
            Me(Me.tabledtStavke.TAX_VALUEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class dtReceptRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dtReceptRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As dtReceptRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As dtReceptRow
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
    Public Class dtStavkeRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dtStavkeRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As dtStavkeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As dtStavkeRow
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
End Class
