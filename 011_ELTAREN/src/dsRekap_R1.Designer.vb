Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsRekap_R1"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsRekap_R1
    Inherits Global.System.Data.DataSet
    
    Private tableREKAP As REKAPDataTable
    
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
            If (Not (ds.Tables("REKAP")) Is Nothing) Then
                MyBase.Tables.Add(New REKAPDataTable(ds.Tables("REKAP")))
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
    Public ReadOnly Property REKAP() As REKAPDataTable
        Get
            Return Me.tableREKAP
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
        Dim cln As dsRekap_R1 = CType(MyBase.Clone,dsRekap_R1)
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
            If (Not (ds.Tables("REKAP")) Is Nothing) Then
                MyBase.Tables.Add(New REKAPDataTable(ds.Tables("REKAP")))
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
        Me.tableREKAP = CType(MyBase.Tables("REKAP"),REKAPDataTable)
        If (initTable = true) Then
            If (Not (Me.tableREKAP) Is Nothing) Then
                Me.tableREKAP.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsRekap_R1"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsRekap_R1.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableREKAP = New REKAPDataTable()
        MyBase.Tables.Add(Me.tableREKAP)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeREKAP() As Boolean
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
        Dim ds As dsRekap_R1 = New dsRekap_R1()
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
    Public Delegate Sub REKAPRowChangeEventHandler(ByVal sender As Object, ByVal e As REKAPRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class REKAPDataTable
        Inherits Global.System.Data.TypedTableBase(Of REKAPRow)
        
        Private columnBL_LABEL As Global.System.Data.DataColumn
        
        Private columnBL_DATE_DOCUMENT As Global.System.Data.DataColumn
        
        Private columnCompanyName As Global.System.Data.DataColumn
        
        Private columnBL_PRICE As Global.System.Data.DataColumn
        
        Private columnVPC_NABAVA_ARTIKLI_ROBA As Global.System.Data.DataColumn
        
        Private columnVPC_NABAVA_ARTIKLI_USLUGE As Global.System.Data.DataColumn
        
        Private columnVPC_PRICE_ARTIKLI_ROBA As Global.System.Data.DataColumn
        
        Private columnMPC_PRICE_ARTIKLI_ROBA_STORNO As Global.System.Data.DataColumn
        
        Private columnMPC_PRICE_ARTIKLI_USLUGE As Global.System.Data.DataColumn
        
        Private columnMPC_PRICE_ARTIKLI_ROBA As Global.System.Data.DataColumn
        
        Private columnVPC_PRICE_ARTIKLI_USLUGE As Global.System.Data.DataColumn
        
        Private columnRUC_ARTIKLI_ROBA As Global.System.Data.DataColumn
        
        Private columnRUC_ARTIKLI_USLUGE As Global.System.Data.DataColumn
        
        Private columnRUC_TOTAL As Global.System.Data.DataColumn
        
        Private columnPAY_NAME As Global.System.Data.DataColumn
        
        Private columnBL_FIS_TOTAL As Global.System.Data.DataColumn
        
        Private columnBL_PDV As Global.System.Data.DataColumn
        
        Private columnPDV_ROBA As Global.System.Data.DataColumn
        
        Private columnPDV_USLUGE As Global.System.Data.DataColumn
        
        Private columnPOPUST As Global.System.Data.DataColumn
        
        Private columnPOPUST_OSNOVICA As Global.System.Data.DataColumn
        
        Private columnPOPUST_PDV As Global.System.Data.DataColumn
        
        Private columnPN_IZNOS As Global.System.Data.DataColumn
        
        Private columnMPC_PRICE_ARTIKLI_ROBA_KOMISIJA As Global.System.Data.DataColumn
        
        Private columnMPC_PRICE_ARTIKLI_ROBA_VLASTITA As Global.System.Data.DataColumn
        
        Private columnBL_PP_IZNOS As Global.System.Data.DataColumn
        
        Private columnBL_PP_PERCENTAGE As Global.System.Data.DataColumn
        
        Private columnBL_PNP As Global.System.Data.DataColumn
        
        Private columnBL_TOTAL1 As Global.System.Data.DataColumn
        
        Private columnBL_TOTAL2 As Global.System.Data.DataColumn
        
        Private columnBL_TOTAL3 As Global.System.Data.DataColumn
        
        Private columnNP_1 As Global.System.Data.DataColumn
        
        Private columnNP_2 As Global.System.Data.DataColumn
        
        Private columnNP_3 As Global.System.Data.DataColumn
        
        Private columnMPC_AVANS As Global.System.Data.DataColumn
        
        Private columnMPC_AVANS_PDV As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "REKAP"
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
        Public ReadOnly Property CompanyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompanyName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_PRICEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_PRICE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VPC_NABAVA_ARTIKLI_ROBAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVPC_NABAVA_ARTIKLI_ROBA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VPC_NABAVA_ARTIKLI_USLUGEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVPC_NABAVA_ARTIKLI_USLUGE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VPC_PRICE_ARTIKLI_ROBAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVPC_PRICE_ARTIKLI_ROBA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MPC_PRICE_ARTIKLI_ROBA_STORNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMPC_PRICE_ARTIKLI_ROBA_STORNO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MPC_PRICE_ARTIKLI_USLUGEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMPC_PRICE_ARTIKLI_USLUGE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MPC_PRICE_ARTIKLI_ROBAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMPC_PRICE_ARTIKLI_ROBA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VPC_PRICE_ARTIKLI_USLUGEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVPC_PRICE_ARTIKLI_USLUGE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RUC_ARTIKLI_ROBAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRUC_ARTIKLI_ROBA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RUC_ARTIKLI_USLUGEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRUC_ARTIKLI_USLUGE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RUC_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRUC_TOTAL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PAY_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPAY_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_FIS_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_FIS_TOTAL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_PDVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_PDV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PDV_ROBAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPDV_ROBA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PDV_USLUGEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPDV_USLUGE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property POPUSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOPUST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property POPUST_OSNOVICAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOPUST_OSNOVICA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property POPUST_PDVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOPUST_PDV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PN_IZNOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPN_IZNOS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MPC_PRICE_ARTIKLI_ROBA_KOMISIJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMPC_PRICE_ARTIKLI_ROBA_KOMISIJA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MPC_PRICE_ARTIKLI_ROBA_VLASTITAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMPC_PRICE_ARTIKLI_ROBA_VLASTITA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_PP_IZNOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_PP_IZNOS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_PP_PERCENTAGEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_PP_PERCENTAGE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_PNPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_PNP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_TOTAL1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_TOTAL1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_TOTAL2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_TOTAL2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_TOTAL3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_TOTAL3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NP_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNP_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NP_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNP_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NP_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNP_3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MPC_AVANSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMPC_AVANS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MPC_AVANS_PDVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMPC_AVANS_PDV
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As REKAPRow
            Get
                Return CType(Me.Rows(index),REKAPRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event REKAPRowChanging As REKAPRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event REKAPRowChanged As REKAPRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event REKAPRowDeleting As REKAPRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event REKAPRowDeleted As REKAPRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddREKAPRow(ByVal row As REKAPRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddREKAPRow( _
                    ByVal BL_LABEL As String,  _
                    ByVal BL_DATE_DOCUMENT As String,  _
                    ByVal CompanyName As String,  _
                    ByVal BL_PRICE As String,  _
                    ByVal VPC_NABAVA_ARTIKLI_ROBA As String,  _
                    ByVal VPC_NABAVA_ARTIKLI_USLUGE As String,  _
                    ByVal VPC_PRICE_ARTIKLI_ROBA As String,  _
                    ByVal MPC_PRICE_ARTIKLI_ROBA_STORNO As String,  _
                    ByVal MPC_PRICE_ARTIKLI_USLUGE As String,  _
                    ByVal MPC_PRICE_ARTIKLI_ROBA As String,  _
                    ByVal VPC_PRICE_ARTIKLI_USLUGE As String,  _
                    ByVal RUC_ARTIKLI_ROBA As String,  _
                    ByVal RUC_ARTIKLI_USLUGE As String,  _
                    ByVal RUC_TOTAL As String,  _
                    ByVal PAY_NAME As String,  _
                    ByVal BL_FIS_TOTAL As String,  _
                    ByVal BL_PDV As String,  _
                    ByVal PDV_ROBA As String,  _
                    ByVal PDV_USLUGE As String,  _
                    ByVal POPUST As String,  _
                    ByVal POPUST_OSNOVICA As String,  _
                    ByVal POPUST_PDV As String,  _
                    ByVal PN_IZNOS As String,  _
                    ByVal MPC_PRICE_ARTIKLI_ROBA_KOMISIJA As String,  _
                    ByVal MPC_PRICE_ARTIKLI_ROBA_VLASTITA As String,  _
                    ByVal BL_PP_IZNOS As String,  _
                    ByVal BL_PP_PERCENTAGE As String,  _
                    ByVal BL_PNP As String,  _
                    ByVal BL_TOTAL1 As String,  _
                    ByVal BL_TOTAL2 As String,  _
                    ByVal BL_TOTAL3 As String,  _
                    ByVal NP_1 As String,  _
                    ByVal NP_2 As String,  _
                    ByVal NP_3 As String,  _
                    ByVal MPC_AVANS As String,  _
                    ByVal MPC_AVANS_PDV As String) As REKAPRow
            Dim rowREKAPRow As REKAPRow = CType(Me.NewRow,REKAPRow)
            Dim columnValuesArray() As Object = New Object() {BL_LABEL, BL_DATE_DOCUMENT, CompanyName, BL_PRICE, VPC_NABAVA_ARTIKLI_ROBA, VPC_NABAVA_ARTIKLI_USLUGE, VPC_PRICE_ARTIKLI_ROBA, MPC_PRICE_ARTIKLI_ROBA_STORNO, MPC_PRICE_ARTIKLI_USLUGE, MPC_PRICE_ARTIKLI_ROBA, VPC_PRICE_ARTIKLI_USLUGE, RUC_ARTIKLI_ROBA, RUC_ARTIKLI_USLUGE, RUC_TOTAL, PAY_NAME, BL_FIS_TOTAL, BL_PDV, PDV_ROBA, PDV_USLUGE, POPUST, POPUST_OSNOVICA, POPUST_PDV, PN_IZNOS, MPC_PRICE_ARTIKLI_ROBA_KOMISIJA, MPC_PRICE_ARTIKLI_ROBA_VLASTITA, BL_PP_IZNOS, BL_PP_PERCENTAGE, BL_PNP, BL_TOTAL1, BL_TOTAL2, BL_TOTAL3, NP_1, NP_2, NP_3, MPC_AVANS, MPC_AVANS_PDV}
            rowREKAPRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowREKAPRow)
            Return rowREKAPRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As REKAPDataTable = CType(MyBase.Clone,REKAPDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REKAPDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnBL_LABEL = MyBase.Columns("BL_LABEL")
            Me.columnBL_DATE_DOCUMENT = MyBase.Columns("BL_DATE_DOCUMENT")
            Me.columnCompanyName = MyBase.Columns("CompanyName")
            Me.columnBL_PRICE = MyBase.Columns("BL_PRICE")
            Me.columnVPC_NABAVA_ARTIKLI_ROBA = MyBase.Columns("VPC_NABAVA_ARTIKLI_ROBA")
            Me.columnVPC_NABAVA_ARTIKLI_USLUGE = MyBase.Columns("VPC_NABAVA_ARTIKLI_USLUGE")
            Me.columnVPC_PRICE_ARTIKLI_ROBA = MyBase.Columns("VPC_PRICE_ARTIKLI_ROBA")
            Me.columnMPC_PRICE_ARTIKLI_ROBA_STORNO = MyBase.Columns("MPC_PRICE_ARTIKLI_ROBA_STORNO")
            Me.columnMPC_PRICE_ARTIKLI_USLUGE = MyBase.Columns("MPC_PRICE_ARTIKLI_USLUGE")
            Me.columnMPC_PRICE_ARTIKLI_ROBA = MyBase.Columns("MPC_PRICE_ARTIKLI_ROBA")
            Me.columnVPC_PRICE_ARTIKLI_USLUGE = MyBase.Columns("VPC_PRICE_ARTIKLI_USLUGE")
            Me.columnRUC_ARTIKLI_ROBA = MyBase.Columns("RUC_ARTIKLI_ROBA")
            Me.columnRUC_ARTIKLI_USLUGE = MyBase.Columns("RUC_ARTIKLI_USLUGE")
            Me.columnRUC_TOTAL = MyBase.Columns("RUC_TOTAL")
            Me.columnPAY_NAME = MyBase.Columns("PAY_NAME")
            Me.columnBL_FIS_TOTAL = MyBase.Columns("BL_FIS_TOTAL")
            Me.columnBL_PDV = MyBase.Columns("BL_PDV")
            Me.columnPDV_ROBA = MyBase.Columns("PDV_ROBA")
            Me.columnPDV_USLUGE = MyBase.Columns("PDV_USLUGE")
            Me.columnPOPUST = MyBase.Columns("POPUST")
            Me.columnPOPUST_OSNOVICA = MyBase.Columns("POPUST_OSNOVICA")
            Me.columnPOPUST_PDV = MyBase.Columns("POPUST_PDV")
            Me.columnPN_IZNOS = MyBase.Columns("PN_IZNOS")
            Me.columnMPC_PRICE_ARTIKLI_ROBA_KOMISIJA = MyBase.Columns("MPC_PRICE_ARTIKLI_ROBA_KOMISIJA")
            Me.columnMPC_PRICE_ARTIKLI_ROBA_VLASTITA = MyBase.Columns("MPC_PRICE_ARTIKLI_ROBA_VLASTITA")
            Me.columnBL_PP_IZNOS = MyBase.Columns("BL_PP_IZNOS")
            Me.columnBL_PP_PERCENTAGE = MyBase.Columns("BL_PP_PERCENTAGE")
            Me.columnBL_PNP = MyBase.Columns("BL_PNP")
            Me.columnBL_TOTAL1 = MyBase.Columns("BL_TOTAL1")
            Me.columnBL_TOTAL2 = MyBase.Columns("BL_TOTAL2")
            Me.columnBL_TOTAL3 = MyBase.Columns("BL_TOTAL3")
            Me.columnNP_1 = MyBase.Columns("NP_1")
            Me.columnNP_2 = MyBase.Columns("NP_2")
            Me.columnNP_3 = MyBase.Columns("NP_3")
            Me.columnMPC_AVANS = MyBase.Columns("MPC_AVANS")
            Me.columnMPC_AVANS_PDV = MyBase.Columns("MPC_AVANS_PDV")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnBL_LABEL = New Global.System.Data.DataColumn("BL_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_LABEL)
            Me.columnBL_DATE_DOCUMENT = New Global.System.Data.DataColumn("BL_DATE_DOCUMENT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_DATE_DOCUMENT)
            Me.columnCompanyName = New Global.System.Data.DataColumn("CompanyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyName)
            Me.columnBL_PRICE = New Global.System.Data.DataColumn("BL_PRICE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_PRICE)
            Me.columnVPC_NABAVA_ARTIKLI_ROBA = New Global.System.Data.DataColumn("VPC_NABAVA_ARTIKLI_ROBA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVPC_NABAVA_ARTIKLI_ROBA)
            Me.columnVPC_NABAVA_ARTIKLI_USLUGE = New Global.System.Data.DataColumn("VPC_NABAVA_ARTIKLI_USLUGE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVPC_NABAVA_ARTIKLI_USLUGE)
            Me.columnVPC_PRICE_ARTIKLI_ROBA = New Global.System.Data.DataColumn("VPC_PRICE_ARTIKLI_ROBA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVPC_PRICE_ARTIKLI_ROBA)
            Me.columnMPC_PRICE_ARTIKLI_ROBA_STORNO = New Global.System.Data.DataColumn("MPC_PRICE_ARTIKLI_ROBA_STORNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMPC_PRICE_ARTIKLI_ROBA_STORNO)
            Me.columnMPC_PRICE_ARTIKLI_USLUGE = New Global.System.Data.DataColumn("MPC_PRICE_ARTIKLI_USLUGE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMPC_PRICE_ARTIKLI_USLUGE)
            Me.columnMPC_PRICE_ARTIKLI_ROBA = New Global.System.Data.DataColumn("MPC_PRICE_ARTIKLI_ROBA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMPC_PRICE_ARTIKLI_ROBA)
            Me.columnVPC_PRICE_ARTIKLI_USLUGE = New Global.System.Data.DataColumn("VPC_PRICE_ARTIKLI_USLUGE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVPC_PRICE_ARTIKLI_USLUGE)
            Me.columnRUC_ARTIKLI_ROBA = New Global.System.Data.DataColumn("RUC_ARTIKLI_ROBA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRUC_ARTIKLI_ROBA)
            Me.columnRUC_ARTIKLI_USLUGE = New Global.System.Data.DataColumn("RUC_ARTIKLI_USLUGE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRUC_ARTIKLI_USLUGE)
            Me.columnRUC_TOTAL = New Global.System.Data.DataColumn("RUC_TOTAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRUC_TOTAL)
            Me.columnPAY_NAME = New Global.System.Data.DataColumn("PAY_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPAY_NAME)
            Me.columnBL_FIS_TOTAL = New Global.System.Data.DataColumn("BL_FIS_TOTAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_FIS_TOTAL)
            Me.columnBL_PDV = New Global.System.Data.DataColumn("BL_PDV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_PDV)
            Me.columnPDV_ROBA = New Global.System.Data.DataColumn("PDV_ROBA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPDV_ROBA)
            Me.columnPDV_USLUGE = New Global.System.Data.DataColumn("PDV_USLUGE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPDV_USLUGE)
            Me.columnPOPUST = New Global.System.Data.DataColumn("POPUST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOPUST)
            Me.columnPOPUST_OSNOVICA = New Global.System.Data.DataColumn("POPUST_OSNOVICA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOPUST_OSNOVICA)
            Me.columnPOPUST_PDV = New Global.System.Data.DataColumn("POPUST_PDV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOPUST_PDV)
            Me.columnPN_IZNOS = New Global.System.Data.DataColumn("PN_IZNOS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPN_IZNOS)
            Me.columnMPC_PRICE_ARTIKLI_ROBA_KOMISIJA = New Global.System.Data.DataColumn("MPC_PRICE_ARTIKLI_ROBA_KOMISIJA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMPC_PRICE_ARTIKLI_ROBA_KOMISIJA)
            Me.columnMPC_PRICE_ARTIKLI_ROBA_VLASTITA = New Global.System.Data.DataColumn("MPC_PRICE_ARTIKLI_ROBA_VLASTITA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMPC_PRICE_ARTIKLI_ROBA_VLASTITA)
            Me.columnBL_PP_IZNOS = New Global.System.Data.DataColumn("BL_PP_IZNOS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_PP_IZNOS)
            Me.columnBL_PP_PERCENTAGE = New Global.System.Data.DataColumn("BL_PP_PERCENTAGE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_PP_PERCENTAGE)
            Me.columnBL_PNP = New Global.System.Data.DataColumn("BL_PNP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_PNP)
            Me.columnBL_TOTAL1 = New Global.System.Data.DataColumn("BL_TOTAL1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_TOTAL1)
            Me.columnBL_TOTAL2 = New Global.System.Data.DataColumn("BL_TOTAL2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_TOTAL2)
            Me.columnBL_TOTAL3 = New Global.System.Data.DataColumn("BL_TOTAL3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_TOTAL3)
            Me.columnNP_1 = New Global.System.Data.DataColumn("NP_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNP_1)
            Me.columnNP_2 = New Global.System.Data.DataColumn("NP_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNP_2)
            Me.columnNP_3 = New Global.System.Data.DataColumn("NP_3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNP_3)
            Me.columnMPC_AVANS = New Global.System.Data.DataColumn("MPC_AVANS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMPC_AVANS)
            Me.columnMPC_AVANS_PDV = New Global.System.Data.DataColumn("MPC_AVANS_PDV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMPC_AVANS_PDV)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewREKAPRow() As REKAPRow
            Return CType(Me.NewRow,REKAPRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New REKAPRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REKAPRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.REKAPRowChangedEvent) Is Nothing) Then
                RaiseEvent REKAPRowChanged(Me, New REKAPRowChangeEvent(CType(e.Row,REKAPRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.REKAPRowChangingEvent) Is Nothing) Then
                RaiseEvent REKAPRowChanging(Me, New REKAPRowChangeEvent(CType(e.Row,REKAPRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.REKAPRowDeletedEvent) Is Nothing) Then
                RaiseEvent REKAPRowDeleted(Me, New REKAPRowChangeEvent(CType(e.Row,REKAPRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.REKAPRowDeletingEvent) Is Nothing) Then
                RaiseEvent REKAPRowDeleting(Me, New REKAPRowChangeEvent(CType(e.Row,REKAPRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveREKAPRow(ByVal row As REKAPRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsRekap_R1 = New dsRekap_R1()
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
            attribute2.FixedValue = "REKAPDataTable"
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
    Public Class REKAPRow
        Inherits Global.System.Data.DataRow
        
        Private tableREKAP As REKAPDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableREKAP = CType(Me.Table,REKAPDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.BL_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_LABEL' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.BL_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_DATE_DOCUMENT() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.BL_DATE_DOCUMENTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_DATE_DOCUMENT' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.BL_DATE_DOCUMENTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CompanyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.CompanyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CompanyName' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.CompanyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_PRICE() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.BL_PRICEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_PRICE' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.BL_PRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VPC_NABAVA_ARTIKLI_ROBA() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.VPC_NABAVA_ARTIKLI_ROBAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VPC_NABAVA_ARTIKLI_ROBA' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.VPC_NABAVA_ARTIKLI_ROBAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VPC_NABAVA_ARTIKLI_USLUGE() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.VPC_NABAVA_ARTIKLI_USLUGEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VPC_NABAVA_ARTIKLI_USLUGE' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.VPC_NABAVA_ARTIKLI_USLUGEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VPC_PRICE_ARTIKLI_ROBA() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.VPC_PRICE_ARTIKLI_ROBAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VPC_PRICE_ARTIKLI_ROBA' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.VPC_PRICE_ARTIKLI_ROBAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MPC_PRICE_ARTIKLI_ROBA_STORNO() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.MPC_PRICE_ARTIKLI_ROBA_STORNOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MPC_PRICE_ARTIKLI_ROBA_STORNO' in table 'REKAP' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.MPC_PRICE_ARTIKLI_ROBA_STORNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MPC_PRICE_ARTIKLI_USLUGE() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.MPC_PRICE_ARTIKLI_USLUGEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MPC_PRICE_ARTIKLI_USLUGE' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.MPC_PRICE_ARTIKLI_USLUGEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MPC_PRICE_ARTIKLI_ROBA() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.MPC_PRICE_ARTIKLI_ROBAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MPC_PRICE_ARTIKLI_ROBA' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.MPC_PRICE_ARTIKLI_ROBAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VPC_PRICE_ARTIKLI_USLUGE() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.VPC_PRICE_ARTIKLI_USLUGEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VPC_PRICE_ARTIKLI_USLUGE' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.VPC_PRICE_ARTIKLI_USLUGEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RUC_ARTIKLI_ROBA() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.RUC_ARTIKLI_ROBAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RUC_ARTIKLI_ROBA' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.RUC_ARTIKLI_ROBAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RUC_ARTIKLI_USLUGE() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.RUC_ARTIKLI_USLUGEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RUC_ARTIKLI_USLUGE' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.RUC_ARTIKLI_USLUGEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RUC_TOTAL() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.RUC_TOTALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RUC_TOTAL' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.RUC_TOTALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PAY_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.PAY_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PAY_NAME' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.PAY_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_FIS_TOTAL() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.BL_FIS_TOTALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_FIS_TOTAL' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.BL_FIS_TOTALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_PDV() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.BL_PDVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_PDV' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.BL_PDVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PDV_ROBA() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.PDV_ROBAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PDV_ROBA' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.PDV_ROBAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PDV_USLUGE() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.PDV_USLUGEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PDV_USLUGE' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.PDV_USLUGEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POPUST() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.POPUSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'POPUST' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.POPUSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POPUST_OSNOVICA() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.POPUST_OSNOVICAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'POPUST_OSNOVICA' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.POPUST_OSNOVICAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POPUST_PDV() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.POPUST_PDVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'POPUST_PDV' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.POPUST_PDVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PN_IZNOS() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.PN_IZNOSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PN_IZNOS' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.PN_IZNOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MPC_PRICE_ARTIKLI_ROBA_KOMISIJA() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.MPC_PRICE_ARTIKLI_ROBA_KOMISIJAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MPC_PRICE_ARTIKLI_ROBA_KOMISIJA' in table 'REKAP' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.MPC_PRICE_ARTIKLI_ROBA_KOMISIJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MPC_PRICE_ARTIKLI_ROBA_VLASTITA() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.MPC_PRICE_ARTIKLI_ROBA_VLASTITAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MPC_PRICE_ARTIKLI_ROBA_VLASTITA' in table 'REKAP' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.MPC_PRICE_ARTIKLI_ROBA_VLASTITAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_PP_IZNOS() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.BL_PP_IZNOSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_PP_IZNOS' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.BL_PP_IZNOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_PP_PERCENTAGE() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.BL_PP_PERCENTAGEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_PP_PERCENTAGE' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.BL_PP_PERCENTAGEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_PNP() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.BL_PNPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_PNP' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.BL_PNPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_TOTAL1() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.BL_TOTAL1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_TOTAL1' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.BL_TOTAL1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_TOTAL2() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.BL_TOTAL2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_TOTAL2' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.BL_TOTAL2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_TOTAL3() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.BL_TOTAL3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_TOTAL3' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.BL_TOTAL3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NP_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.NP_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NP_1' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.NP_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NP_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.NP_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NP_2' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.NP_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NP_3() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.NP_3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NP_3' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.NP_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MPC_AVANS() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.MPC_AVANSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MPC_AVANS' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.MPC_AVANSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MPC_AVANS_PDV() As String
            Get
                Try 
                    Return CType(Me(Me.tableREKAP.MPC_AVANS_PDVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MPC_AVANS_PDV' in table 'REKAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREKAP.MPC_AVANS_PDVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_LABELNull() As Boolean
            Return Me.IsNull(Me.tableREKAP.BL_LABELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_LABELNull()
            Me(Me.tableREKAP.BL_LABELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_DATE_DOCUMENTNull() As Boolean
            Return Me.IsNull(Me.tableREKAP.BL_DATE_DOCUMENTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_DATE_DOCUMENTNull()
            Me(Me.tableREKAP.BL_DATE_DOCUMENTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCompanyNameNull() As Boolean
            Return Me.IsNull(Me.tableREKAP.CompanyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCompanyNameNull()
            Me(Me.tableREKAP.CompanyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_PRICENull() As Boolean
            Return Me.IsNull(Me.tableREKAP.BL_PRICEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_PRICENull()
            Me(Me.tableREKAP.BL_PRICEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVPC_NABAVA_ARTIKLI_ROBANull() As Boolean
            Return Me.IsNull(Me.tableREKAP.VPC_NABAVA_ARTIKLI_ROBAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVPC_NABAVA_ARTIKLI_ROBANull()
            Me(Me.tableREKAP.VPC_NABAVA_ARTIKLI_ROBAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVPC_NABAVA_ARTIKLI_USLUGENull() As Boolean
            Return Me.IsNull(Me.tableREKAP.VPC_NABAVA_ARTIKLI_USLUGEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVPC_NABAVA_ARTIKLI_USLUGENull()
            Me(Me.tableREKAP.VPC_NABAVA_ARTIKLI_USLUGEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVPC_PRICE_ARTIKLI_ROBANull() As Boolean
            Return Me.IsNull(Me.tableREKAP.VPC_PRICE_ARTIKLI_ROBAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVPC_PRICE_ARTIKLI_ROBANull()
            Me(Me.tableREKAP.VPC_PRICE_ARTIKLI_ROBAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMPC_PRICE_ARTIKLI_ROBA_STORNONull() As Boolean
            Return Me.IsNull(Me.tableREKAP.MPC_PRICE_ARTIKLI_ROBA_STORNOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMPC_PRICE_ARTIKLI_ROBA_STORNONull()
            Me(Me.tableREKAP.MPC_PRICE_ARTIKLI_ROBA_STORNOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMPC_PRICE_ARTIKLI_USLUGENull() As Boolean
            Return Me.IsNull(Me.tableREKAP.MPC_PRICE_ARTIKLI_USLUGEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMPC_PRICE_ARTIKLI_USLUGENull()
            Me(Me.tableREKAP.MPC_PRICE_ARTIKLI_USLUGEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMPC_PRICE_ARTIKLI_ROBANull() As Boolean
            Return Me.IsNull(Me.tableREKAP.MPC_PRICE_ARTIKLI_ROBAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMPC_PRICE_ARTIKLI_ROBANull()
            Me(Me.tableREKAP.MPC_PRICE_ARTIKLI_ROBAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVPC_PRICE_ARTIKLI_USLUGENull() As Boolean
            Return Me.IsNull(Me.tableREKAP.VPC_PRICE_ARTIKLI_USLUGEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVPC_PRICE_ARTIKLI_USLUGENull()
            Me(Me.tableREKAP.VPC_PRICE_ARTIKLI_USLUGEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRUC_ARTIKLI_ROBANull() As Boolean
            Return Me.IsNull(Me.tableREKAP.RUC_ARTIKLI_ROBAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRUC_ARTIKLI_ROBANull()
            Me(Me.tableREKAP.RUC_ARTIKLI_ROBAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRUC_ARTIKLI_USLUGENull() As Boolean
            Return Me.IsNull(Me.tableREKAP.RUC_ARTIKLI_USLUGEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRUC_ARTIKLI_USLUGENull()
            Me(Me.tableREKAP.RUC_ARTIKLI_USLUGEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRUC_TOTALNull() As Boolean
            Return Me.IsNull(Me.tableREKAP.RUC_TOTALColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRUC_TOTALNull()
            Me(Me.tableREKAP.RUC_TOTALColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPAY_NAMENull() As Boolean
            Return Me.IsNull(Me.tableREKAP.PAY_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPAY_NAMENull()
            Me(Me.tableREKAP.PAY_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_FIS_TOTALNull() As Boolean
            Return Me.IsNull(Me.tableREKAP.BL_FIS_TOTALColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_FIS_TOTALNull()
            Me(Me.tableREKAP.BL_FIS_TOTALColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_PDVNull() As Boolean
            Return Me.IsNull(Me.tableREKAP.BL_PDVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_PDVNull()
            Me(Me.tableREKAP.BL_PDVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPDV_ROBANull() As Boolean
            Return Me.IsNull(Me.tableREKAP.PDV_ROBAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPDV_ROBANull()
            Me(Me.tableREKAP.PDV_ROBAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPDV_USLUGENull() As Boolean
            Return Me.IsNull(Me.tableREKAP.PDV_USLUGEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPDV_USLUGENull()
            Me(Me.tableREKAP.PDV_USLUGEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPOPUSTNull() As Boolean
            Return Me.IsNull(Me.tableREKAP.POPUSTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPOPUSTNull()
            Me(Me.tableREKAP.POPUSTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPOPUST_OSNOVICANull() As Boolean
            Return Me.IsNull(Me.tableREKAP.POPUST_OSNOVICAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPOPUST_OSNOVICANull()
            Me(Me.tableREKAP.POPUST_OSNOVICAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPOPUST_PDVNull() As Boolean
            Return Me.IsNull(Me.tableREKAP.POPUST_PDVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPOPUST_PDVNull()
            Me(Me.tableREKAP.POPUST_PDVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPN_IZNOSNull() As Boolean
            Return Me.IsNull(Me.tableREKAP.PN_IZNOSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPN_IZNOSNull()
            Me(Me.tableREKAP.PN_IZNOSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMPC_PRICE_ARTIKLI_ROBA_KOMISIJANull() As Boolean
            Return Me.IsNull(Me.tableREKAP.MPC_PRICE_ARTIKLI_ROBA_KOMISIJAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMPC_PRICE_ARTIKLI_ROBA_KOMISIJANull()
            Me(Me.tableREKAP.MPC_PRICE_ARTIKLI_ROBA_KOMISIJAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMPC_PRICE_ARTIKLI_ROBA_VLASTITANull() As Boolean
            Return Me.IsNull(Me.tableREKAP.MPC_PRICE_ARTIKLI_ROBA_VLASTITAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMPC_PRICE_ARTIKLI_ROBA_VLASTITANull()
            Me(Me.tableREKAP.MPC_PRICE_ARTIKLI_ROBA_VLASTITAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_PP_IZNOSNull() As Boolean
            Return Me.IsNull(Me.tableREKAP.BL_PP_IZNOSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_PP_IZNOSNull()
            Me(Me.tableREKAP.BL_PP_IZNOSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_PP_PERCENTAGENull() As Boolean
            Return Me.IsNull(Me.tableREKAP.BL_PP_PERCENTAGEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_PP_PERCENTAGENull()
            Me(Me.tableREKAP.BL_PP_PERCENTAGEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_PNPNull() As Boolean
            Return Me.IsNull(Me.tableREKAP.BL_PNPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_PNPNull()
            Me(Me.tableREKAP.BL_PNPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_TOTAL1Null() As Boolean
            Return Me.IsNull(Me.tableREKAP.BL_TOTAL1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_TOTAL1Null()
            Me(Me.tableREKAP.BL_TOTAL1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_TOTAL2Null() As Boolean
            Return Me.IsNull(Me.tableREKAP.BL_TOTAL2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_TOTAL2Null()
            Me(Me.tableREKAP.BL_TOTAL2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_TOTAL3Null() As Boolean
            Return Me.IsNull(Me.tableREKAP.BL_TOTAL3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_TOTAL3Null()
            Me(Me.tableREKAP.BL_TOTAL3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNP_1Null() As Boolean
            Return Me.IsNull(Me.tableREKAP.NP_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNP_1Null()
            Me(Me.tableREKAP.NP_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNP_2Null() As Boolean
            Return Me.IsNull(Me.tableREKAP.NP_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNP_2Null()
            Me(Me.tableREKAP.NP_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNP_3Null() As Boolean
            Return Me.IsNull(Me.tableREKAP.NP_3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNP_3Null()
            Me(Me.tableREKAP.NP_3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMPC_AVANSNull() As Boolean
            Return Me.IsNull(Me.tableREKAP.MPC_AVANSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMPC_AVANSNull()
            Me(Me.tableREKAP.MPC_AVANSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMPC_AVANS_PDVNull() As Boolean
            Return Me.IsNull(Me.tableREKAP.MPC_AVANS_PDVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMPC_AVANS_PDVNull()
            Me(Me.tableREKAP.MPC_AVANS_PDVColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class REKAPRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As REKAPRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As REKAPRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As REKAPRow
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
