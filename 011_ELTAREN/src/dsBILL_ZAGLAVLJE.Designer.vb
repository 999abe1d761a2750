'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsBILL_ZAGLAVLJE"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsBILL_ZAGLAVLJE
    Inherits Global.System.Data.DataSet
    
    Private tabledtZaglavlje As dtZaglavljeDataTable
    
    Private tabledtTaxes As dtTaxesDataTable
    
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
            If (Not (ds.Tables("dtZaglavlje")) Is Nothing) Then
                MyBase.Tables.Add(New dtZaglavljeDataTable(ds.Tables("dtZaglavlje")))
            End If
            If (Not (ds.Tables("dtTaxes")) Is Nothing) Then
                MyBase.Tables.Add(New dtTaxesDataTable(ds.Tables("dtTaxes")))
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
    Public ReadOnly Property dtZaglavlje() As dtZaglavljeDataTable
        Get
            Return Me.tabledtZaglavlje
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtTaxes() As dtTaxesDataTable
        Get
            Return Me.tabledtTaxes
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
        Dim cln As dsBILL_ZAGLAVLJE = CType(MyBase.Clone,dsBILL_ZAGLAVLJE)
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
            If (Not (ds.Tables("dtZaglavlje")) Is Nothing) Then
                MyBase.Tables.Add(New dtZaglavljeDataTable(ds.Tables("dtZaglavlje")))
            End If
            If (Not (ds.Tables("dtTaxes")) Is Nothing) Then
                MyBase.Tables.Add(New dtTaxesDataTable(ds.Tables("dtTaxes")))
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
        Me.tabledtZaglavlje = CType(MyBase.Tables("dtZaglavlje"),dtZaglavljeDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtZaglavlje) Is Nothing) Then
                Me.tabledtZaglavlje.InitVars
            End If
        End If
        Me.tabledtTaxes = CType(MyBase.Tables("dtTaxes"),dtTaxesDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtTaxes) Is Nothing) Then
                Me.tabledtTaxes.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsBILL_ZAGLAVLJE"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsBILL_ZAGLAVLJE.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledtZaglavlje = New dtZaglavljeDataTable()
        MyBase.Tables.Add(Me.tabledtZaglavlje)
        Me.tabledtTaxes = New dtTaxesDataTable()
        MyBase.Tables.Add(Me.tabledtTaxes)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtZaglavlje() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtTaxes() As Boolean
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
        Dim ds As dsBILL_ZAGLAVLJE = New dsBILL_ZAGLAVLJE()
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
    Public Delegate Sub dtZaglavljeRowChangeEventHandler(ByVal sender As Object, ByVal e As dtZaglavljeRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub dtTaxesRowChangeEventHandler(ByVal sender As Object, ByVal e As dtTaxesRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dtZaglavljeDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtZaglavljeRow)
        
        Private columnBL_ID As Global.System.Data.DataColumn
        
        Private columnBL_NAME As Global.System.Data.DataColumn
        
        Private columnBL_PN_IZNOS As Global.System.Data.DataColumn
        
        Private columnBL_DATE_DOCUMENT As Global.System.Data.DataColumn
        
        Private columnBL_DATE_VALUTA As Global.System.Data.DataColumn
        
        Private columnBL_DATE_DELIVERED As Global.System.Data.DataColumn
        
        Private columnBL_PRICE As Global.System.Data.DataColumn
        
        Private columnBL_PDV As Global.System.Data.DataColumn
        
        Private columnBL_TAX_ID_AVANS As Global.System.Data.DataColumn
        
        Private columnBL_ID_STORNED As Global.System.Data.DataColumn
        
        Private columnBL_POZIV_NA_BROJ As Global.System.Data.DataColumn
        
        Private columnUSER_CREATED As Global.System.Data.DataColumn
        
        Private columnUSER_FACTURED As Global.System.Data.DataColumn
        
        Private columnOFF_LABEL As Global.System.Data.DataColumn
        
        Private columnSO_LABEL As Global.System.Data.DataColumn
        
        Private columnBL_LABEL As Global.System.Data.DataColumn
        
        Private columnBILL_STORNED_BY_BROJ As Global.System.Data.DataColumn
        
        Private columnBILL_STORN_BILL_BROJ As Global.System.Data.DataColumn
        
        Private columnBT_NAME As Global.System.Data.DataColumn
        
        Private columnBL_FIS_UUID As Global.System.Data.DataColumn
        
        Private columnBL_FIS_ZASTITNI_KOD As Global.System.Data.DataColumn
        
        Private columnBL_FIS_JIR As Global.System.Data.DataColumn
        
        Private columnBL_FIS_PARAGON_BROJ As Global.System.Data.DataColumn
        
        Private columnBL_FIS_OZN_NAP_UREDAJA_ID As Global.System.Data.DataColumn
        
        Private columnBL_FIS_NP As Global.System.Data.DataColumn
        
        Private columnBL_FIS_TOTAL As Global.System.Data.DataColumn
        
        Private columnPTF_OZNAKA As Global.System.Data.DataColumn
        
        Private columnPAY_NAME1 As Global.System.Data.DataColumn
        
        Private columnPAY_NAME2 As Global.System.Data.DataColumn
        
        Private columnPAY_NAME3 As Global.System.Data.DataColumn
        
        Private columnBL_NP2_ID As Global.System.Data.DataColumn
        
        Private columnBL_NP1_ID As Global.System.Data.DataColumn
        
        Private columnBL_NP3_ID As Global.System.Data.DataColumn
        
        Private columnBL_TOTAL1 As Global.System.Data.DataColumn
        
        Private columnBL_TOTAL2 As Global.System.Data.DataColumn
        
        Private columnBL_TOTAL3 As Global.System.Data.DataColumn
        
        Private columnMEM_IDENTIFICATION As Global.System.Data.DataColumn
        
        Private columnBL_PP_PERCENTAGE As Global.System.Data.DataColumn
        
        Private columnBL_PP_OSNOVICA As Global.System.Data.DataColumn
        
        Private columnBL_PP_IZNOS As Global.System.Data.DataColumn
        
        Private columnBS_ID As Global.System.Data.DataColumn
        
        Private columnBS_ISPIS As Global.System.Data.DataColumn
        
        Private columnBL_IS_PP_MARZA As Global.System.Data.DataColumn
        
        Private columnUSR_OIB As Global.System.Data.DataColumn
        
        Private columnBL_EUR_TECAJ As Global.System.Data.DataColumn
        
        Private columnBL_PNP As Global.System.Data.DataColumn
        
        Private columnBL_PAY_ID As Global.System.Data.DataColumn
        
        Private columnPP_NAZIV As Global.System.Data.DataColumn
        
        Private columnPP_ADR_ULICA As Global.System.Data.DataColumn
        
        Private columnPP_ADR_NASELJE As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtZaglavlje"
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
        Public ReadOnly Property BL_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_PN_IZNOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_PN_IZNOS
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
        Public ReadOnly Property BL_DATE_VALUTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_DATE_VALUTA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_DATE_DELIVEREDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_DATE_DELIVERED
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
        Public ReadOnly Property BL_PDVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_PDV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_TAX_ID_AVANSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_TAX_ID_AVANS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_ID_STORNEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_ID_STORNED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_POZIV_NA_BROJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_POZIV_NA_BROJ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property USER_CREATEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSER_CREATED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property USER_FACTUREDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSER_FACTURED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OFF_LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOFF_LABEL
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
        Public ReadOnly Property BL_LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_LABEL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BILL_STORNED_BY_BROJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBILL_STORNED_BY_BROJ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BILL_STORN_BILL_BROJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBILL_STORN_BILL_BROJ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BT_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBT_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_FIS_UUIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_FIS_UUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_FIS_ZASTITNI_KODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_FIS_ZASTITNI_KOD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_FIS_JIRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_FIS_JIR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_FIS_PARAGON_BROJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_FIS_PARAGON_BROJ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_FIS_OZN_NAP_UREDAJA_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_FIS_OZN_NAP_UREDAJA_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_FIS_NPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_FIS_NP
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
        Public ReadOnly Property PTF_OZNAKAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPTF_OZNAKA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PAY_NAME1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPAY_NAME1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PAY_NAME2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPAY_NAME2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PAY_NAME3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPAY_NAME3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_NP2_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_NP2_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_NP1_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_NP1_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_NP3_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_NP3_ID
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
        Public ReadOnly Property MEM_IDENTIFICATIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMEM_IDENTIFICATION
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
        Public ReadOnly Property BL_PP_OSNOVICAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_PP_OSNOVICA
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
        Public ReadOnly Property BS_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBS_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BS_ISPISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBS_ISPIS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_IS_PP_MARZAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_IS_PP_MARZA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property USR_OIBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSR_OIB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BL_EUR_TECAJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_EUR_TECAJ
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
        Public ReadOnly Property BL_PAY_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_PAY_ID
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtZaglavljeRow
            Get
                Return CType(Me.Rows(index),dtZaglavljeRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtZaglavljeRowChanging As dtZaglavljeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtZaglavljeRowChanged As dtZaglavljeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtZaglavljeRowDeleting As dtZaglavljeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtZaglavljeRowDeleted As dtZaglavljeRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddtZaglavljeRow(ByVal row As dtZaglavljeRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtZaglavljeRow( _
                    ByVal BL_ID As String,  _
                    ByVal BL_NAME As String,  _
                    ByVal BL_PN_IZNOS As String,  _
                    ByVal BL_DATE_DOCUMENT As String,  _
                    ByVal BL_DATE_VALUTA As String,  _
                    ByVal BL_DATE_DELIVERED As String,  _
                    ByVal BL_PRICE As String,  _
                    ByVal BL_PDV As String,  _
                    ByVal BL_TAX_ID_AVANS As String,  _
                    ByVal BL_ID_STORNED As String,  _
                    ByVal BL_POZIV_NA_BROJ As String,  _
                    ByVal USER_CREATED As String,  _
                    ByVal USER_FACTURED As String,  _
                    ByVal OFF_LABEL As String,  _
                    ByVal SO_LABEL As String,  _
                    ByVal BL_LABEL As String,  _
                    ByVal BILL_STORNED_BY_BROJ As String,  _
                    ByVal BILL_STORN_BILL_BROJ As String,  _
                    ByVal BT_NAME As String,  _
                    ByVal BL_FIS_UUID As String,  _
                    ByVal BL_FIS_ZASTITNI_KOD As String,  _
                    ByVal BL_FIS_JIR As String,  _
                    ByVal BL_FIS_PARAGON_BROJ As String,  _
                    ByVal BL_FIS_OZN_NAP_UREDAJA_ID As String,  _
                    ByVal BL_FIS_NP As String,  _
                    ByVal BL_FIS_TOTAL As String,  _
                    ByVal PTF_OZNAKA As String,  _
                    ByVal PAY_NAME1 As String,  _
                    ByVal PAY_NAME2 As String,  _
                    ByVal PAY_NAME3 As String,  _
                    ByVal BL_NP2_ID As String,  _
                    ByVal BL_NP1_ID As String,  _
                    ByVal BL_NP3_ID As String,  _
                    ByVal BL_TOTAL1 As String,  _
                    ByVal BL_TOTAL2 As String,  _
                    ByVal BL_TOTAL3 As String,  _
                    ByVal MEM_IDENTIFICATION As String,  _
                    ByVal BL_PP_PERCENTAGE As String,  _
                    ByVal BL_PP_OSNOVICA As String,  _
                    ByVal BL_PP_IZNOS As String,  _
                    ByVal BS_ID As String,  _
                    ByVal BS_ISPIS As String,  _
                    ByVal BL_IS_PP_MARZA As String,  _
                    ByVal USR_OIB As String,  _
                    ByVal BL_EUR_TECAJ As String,  _
                    ByVal BL_PNP As String,  _
                    ByVal BL_PAY_ID As String,  _
                    ByVal PP_NAZIV As String,  _
                    ByVal PP_ADR_ULICA As String,  _
                    ByVal PP_ADR_NASELJE As String) As dtZaglavljeRow
            Dim row0 As dtZaglavljeRow = CType(Me.NewRow,dtZaglavljeRow)
            Dim columnValuesArray() As Object = New Object() {BL_ID, BL_NAME, BL_PN_IZNOS, BL_DATE_DOCUMENT, BL_DATE_VALUTA, BL_DATE_DELIVERED, BL_PRICE, BL_PDV, BL_TAX_ID_AVANS, BL_ID_STORNED, BL_POZIV_NA_BROJ, USER_CREATED, USER_FACTURED, OFF_LABEL, SO_LABEL, BL_LABEL, BILL_STORNED_BY_BROJ, BILL_STORN_BILL_BROJ, BT_NAME, BL_FIS_UUID, BL_FIS_ZASTITNI_KOD, BL_FIS_JIR, BL_FIS_PARAGON_BROJ, BL_FIS_OZN_NAP_UREDAJA_ID, BL_FIS_NP, BL_FIS_TOTAL, PTF_OZNAKA, PAY_NAME1, PAY_NAME2, PAY_NAME3, BL_NP2_ID, BL_NP1_ID, BL_NP3_ID, BL_TOTAL1, BL_TOTAL2, BL_TOTAL3, MEM_IDENTIFICATION, BL_PP_PERCENTAGE, BL_PP_OSNOVICA, BL_PP_IZNOS, BS_ID, BS_ISPIS, BL_IS_PP_MARZA, USR_OIB, BL_EUR_TECAJ, BL_PNP, BL_PAY_ID, PP_NAZIV, PP_ADR_ULICA, PP_ADR_NASELJE}
            row0.ItemArray = columnValuesArray
            Me.Rows.Add(row0)
            Return row0
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtZaglavljeDataTable = CType(MyBase.Clone,dtZaglavljeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtZaglavljeDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnBL_ID = MyBase.Columns("BL_ID")
            Me.columnBL_NAME = MyBase.Columns("BL_NAME")
            Me.columnBL_PN_IZNOS = MyBase.Columns("BL_PN_IZNOS")
            Me.columnBL_DATE_DOCUMENT = MyBase.Columns("BL_DATE_DOCUMENT")
            Me.columnBL_DATE_VALUTA = MyBase.Columns("BL_DATE_VALUTA")
            Me.columnBL_DATE_DELIVERED = MyBase.Columns("BL_DATE_DELIVERED")
            Me.columnBL_PRICE = MyBase.Columns("BL_PRICE")
            Me.columnBL_PDV = MyBase.Columns("BL_PDV")
            Me.columnBL_TAX_ID_AVANS = MyBase.Columns("BL_TAX_ID_AVANS")
            Me.columnBL_ID_STORNED = MyBase.Columns("BL_ID_STORNED")
            Me.columnBL_POZIV_NA_BROJ = MyBase.Columns("BL_POZIV_NA_BROJ")
            Me.columnUSER_CREATED = MyBase.Columns("USER_CREATED")
            Me.columnUSER_FACTURED = MyBase.Columns("USER_FACTURED")
            Me.columnOFF_LABEL = MyBase.Columns("OFF_LABEL")
            Me.columnSO_LABEL = MyBase.Columns("SO_LABEL")
            Me.columnBL_LABEL = MyBase.Columns("BL_LABEL")
            Me.columnBILL_STORNED_BY_BROJ = MyBase.Columns("BILL_STORNED_BY_BROJ")
            Me.columnBILL_STORN_BILL_BROJ = MyBase.Columns("BILL_STORN_BILL_BROJ")
            Me.columnBT_NAME = MyBase.Columns("BT_NAME")
            Me.columnBL_FIS_UUID = MyBase.Columns("BL_FIS_UUID")
            Me.columnBL_FIS_ZASTITNI_KOD = MyBase.Columns("BL_FIS_ZASTITNI_KOD")
            Me.columnBL_FIS_JIR = MyBase.Columns("BL_FIS_JIR")
            Me.columnBL_FIS_PARAGON_BROJ = MyBase.Columns("BL_FIS_PARAGON_BROJ")
            Me.columnBL_FIS_OZN_NAP_UREDAJA_ID = MyBase.Columns("BL_FIS_OZN_NAP_UREDAJA_ID")
            Me.columnBL_FIS_NP = MyBase.Columns("BL_FIS_NP")
            Me.columnBL_FIS_TOTAL = MyBase.Columns("BL_FIS_TOTAL")
            Me.columnPTF_OZNAKA = MyBase.Columns("PTF_OZNAKA")
            Me.columnPAY_NAME1 = MyBase.Columns("PAY_NAME1")
            Me.columnPAY_NAME2 = MyBase.Columns("PAY_NAME2")
            Me.columnPAY_NAME3 = MyBase.Columns("PAY_NAME3")
            Me.columnBL_NP2_ID = MyBase.Columns("BL_NP2_ID")
            Me.columnBL_NP1_ID = MyBase.Columns("BL_NP1_ID")
            Me.columnBL_NP3_ID = MyBase.Columns("BL_NP3_ID")
            Me.columnBL_TOTAL1 = MyBase.Columns("BL_TOTAL1")
            Me.columnBL_TOTAL2 = MyBase.Columns("BL_TOTAL2")
            Me.columnBL_TOTAL3 = MyBase.Columns("BL_TOTAL3")
            Me.columnMEM_IDENTIFICATION = MyBase.Columns("MEM_IDENTIFICATION")
            Me.columnBL_PP_PERCENTAGE = MyBase.Columns("BL_PP_PERCENTAGE")
            Me.columnBL_PP_OSNOVICA = MyBase.Columns("BL_PP_OSNOVICA")
            Me.columnBL_PP_IZNOS = MyBase.Columns("BL_PP_IZNOS")
            Me.columnBS_ID = MyBase.Columns("BS_ID")
            Me.columnBS_ISPIS = MyBase.Columns("BS_ISPIS")
            Me.columnBL_IS_PP_MARZA = MyBase.Columns("BL_IS_PP_MARZA")
            Me.columnUSR_OIB = MyBase.Columns("USR_OIB")
            Me.columnBL_EUR_TECAJ = MyBase.Columns("BL_EUR_TECAJ")
            Me.columnBL_PNP = MyBase.Columns("BL_PNP")
            Me.columnBL_PAY_ID = MyBase.Columns("BL_PAY_ID")
            Me.columnPP_NAZIV = MyBase.Columns("PP_NAZIV")
            Me.columnPP_ADR_ULICA = MyBase.Columns("PP_ADR_ULICA")
            Me.columnPP_ADR_NASELJE = MyBase.Columns("PP_ADR_NASELJE")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnBL_ID = New Global.System.Data.DataColumn("BL_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_ID)
            Me.columnBL_NAME = New Global.System.Data.DataColumn("BL_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_NAME)
            Me.columnBL_PN_IZNOS = New Global.System.Data.DataColumn("BL_PN_IZNOS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_PN_IZNOS)
            Me.columnBL_DATE_DOCUMENT = New Global.System.Data.DataColumn("BL_DATE_DOCUMENT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_DATE_DOCUMENT)
            Me.columnBL_DATE_VALUTA = New Global.System.Data.DataColumn("BL_DATE_VALUTA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_DATE_VALUTA)
            Me.columnBL_DATE_DELIVERED = New Global.System.Data.DataColumn("BL_DATE_DELIVERED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_DATE_DELIVERED)
            Me.columnBL_PRICE = New Global.System.Data.DataColumn("BL_PRICE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_PRICE)
            Me.columnBL_PDV = New Global.System.Data.DataColumn("BL_PDV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_PDV)
            Me.columnBL_TAX_ID_AVANS = New Global.System.Data.DataColumn("BL_TAX_ID_AVANS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_TAX_ID_AVANS)
            Me.columnBL_ID_STORNED = New Global.System.Data.DataColumn("BL_ID_STORNED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_ID_STORNED)
            Me.columnBL_POZIV_NA_BROJ = New Global.System.Data.DataColumn("BL_POZIV_NA_BROJ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_POZIV_NA_BROJ)
            Me.columnUSER_CREATED = New Global.System.Data.DataColumn("USER_CREATED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSER_CREATED)
            Me.columnUSER_FACTURED = New Global.System.Data.DataColumn("USER_FACTURED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSER_FACTURED)
            Me.columnOFF_LABEL = New Global.System.Data.DataColumn("OFF_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOFF_LABEL)
            Me.columnSO_LABEL = New Global.System.Data.DataColumn("SO_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSO_LABEL)
            Me.columnBL_LABEL = New Global.System.Data.DataColumn("BL_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_LABEL)
            Me.columnBILL_STORNED_BY_BROJ = New Global.System.Data.DataColumn("BILL_STORNED_BY_BROJ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBILL_STORNED_BY_BROJ)
            Me.columnBILL_STORN_BILL_BROJ = New Global.System.Data.DataColumn("BILL_STORN_BILL_BROJ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBILL_STORN_BILL_BROJ)
            Me.columnBT_NAME = New Global.System.Data.DataColumn("BT_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBT_NAME)
            Me.columnBL_FIS_UUID = New Global.System.Data.DataColumn("BL_FIS_UUID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_FIS_UUID)
            Me.columnBL_FIS_ZASTITNI_KOD = New Global.System.Data.DataColumn("BL_FIS_ZASTITNI_KOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_FIS_ZASTITNI_KOD)
            Me.columnBL_FIS_JIR = New Global.System.Data.DataColumn("BL_FIS_JIR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_FIS_JIR)
            Me.columnBL_FIS_PARAGON_BROJ = New Global.System.Data.DataColumn("BL_FIS_PARAGON_BROJ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_FIS_PARAGON_BROJ)
            Me.columnBL_FIS_OZN_NAP_UREDAJA_ID = New Global.System.Data.DataColumn("BL_FIS_OZN_NAP_UREDAJA_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_FIS_OZN_NAP_UREDAJA_ID)
            Me.columnBL_FIS_NP = New Global.System.Data.DataColumn("BL_FIS_NP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_FIS_NP)
            Me.columnBL_FIS_TOTAL = New Global.System.Data.DataColumn("BL_FIS_TOTAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_FIS_TOTAL)
            Me.columnPTF_OZNAKA = New Global.System.Data.DataColumn("PTF_OZNAKA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPTF_OZNAKA)
            Me.columnPAY_NAME1 = New Global.System.Data.DataColumn("PAY_NAME1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPAY_NAME1)
            Me.columnPAY_NAME2 = New Global.System.Data.DataColumn("PAY_NAME2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPAY_NAME2)
            Me.columnPAY_NAME3 = New Global.System.Data.DataColumn("PAY_NAME3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPAY_NAME3)
            Me.columnBL_NP2_ID = New Global.System.Data.DataColumn("BL_NP2_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_NP2_ID)
            Me.columnBL_NP1_ID = New Global.System.Data.DataColumn("BL_NP1_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_NP1_ID)
            Me.columnBL_NP3_ID = New Global.System.Data.DataColumn("BL_NP3_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_NP3_ID)
            Me.columnBL_TOTAL1 = New Global.System.Data.DataColumn("BL_TOTAL1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_TOTAL1)
            Me.columnBL_TOTAL2 = New Global.System.Data.DataColumn("BL_TOTAL2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_TOTAL2)
            Me.columnBL_TOTAL3 = New Global.System.Data.DataColumn("BL_TOTAL3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_TOTAL3)
            Me.columnMEM_IDENTIFICATION = New Global.System.Data.DataColumn("MEM_IDENTIFICATION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMEM_IDENTIFICATION)
            Me.columnBL_PP_PERCENTAGE = New Global.System.Data.DataColumn("BL_PP_PERCENTAGE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_PP_PERCENTAGE)
            Me.columnBL_PP_OSNOVICA = New Global.System.Data.DataColumn("BL_PP_OSNOVICA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_PP_OSNOVICA)
            Me.columnBL_PP_IZNOS = New Global.System.Data.DataColumn("BL_PP_IZNOS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_PP_IZNOS)
            Me.columnBS_ID = New Global.System.Data.DataColumn("BS_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBS_ID)
            Me.columnBS_ISPIS = New Global.System.Data.DataColumn("BS_ISPIS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBS_ISPIS)
            Me.columnBL_IS_PP_MARZA = New Global.System.Data.DataColumn("BL_IS_PP_MARZA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_IS_PP_MARZA)
            Me.columnUSR_OIB = New Global.System.Data.DataColumn("USR_OIB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSR_OIB)
            Me.columnBL_EUR_TECAJ = New Global.System.Data.DataColumn("BL_EUR_TECAJ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_EUR_TECAJ)
            Me.columnBL_PNP = New Global.System.Data.DataColumn("BL_PNP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_PNP)
            Me.columnBL_PAY_ID = New Global.System.Data.DataColumn("BL_PAY_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_PAY_ID)
            Me.columnPP_NAZIV = New Global.System.Data.DataColumn("PP_NAZIV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPP_NAZIV)
            Me.columnPP_ADR_ULICA = New Global.System.Data.DataColumn("PP_ADR_ULICA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPP_ADR_ULICA)
            Me.columnPP_ADR_NASELJE = New Global.System.Data.DataColumn("PP_ADR_NASELJE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPP_ADR_NASELJE)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdtZaglavljeRow() As dtZaglavljeRow
            Return CType(Me.NewRow,dtZaglavljeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtZaglavljeRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtZaglavljeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtZaglavljeRowChanged(Me, New dtZaglavljeRowChangeEvent(CType(e.Row,dtZaglavljeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtZaglavljeRowChanging(Me, New dtZaglavljeRowChangeEvent(CType(e.Row,dtZaglavljeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtZaglavljeRowDeleted(Me, New dtZaglavljeRowChangeEvent(CType(e.Row,dtZaglavljeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtZaglavljeRowDeleting(Me, New dtZaglavljeRowChangeEvent(CType(e.Row,dtZaglavljeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedtZaglavljeRow(ByVal row As dtZaglavljeRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsBILL_ZAGLAVLJE = New dsBILL_ZAGLAVLJE()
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
            attribute2.FixedValue = "dtZaglavljeDataTable"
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
    Partial Public Class dtTaxesDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtTaxesRow)
        
        Private columnPDV_postotak As Global.System.Data.DataColumn
        
        Private columnPDV_iznos As Global.System.Data.DataColumn
        
        Private columnPDV_osnovica As Global.System.Data.DataColumn
        
        Private columnPDV_osnovica_EUR As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtTaxes"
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
        Public ReadOnly Property PDV_postotakColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPDV_postotak
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PDV_iznosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPDV_iznos
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PDV_osnovicaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPDV_osnovica
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PDV_osnovica_EURColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPDV_osnovica_EUR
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtTaxesRow
            Get
                Return CType(Me.Rows(index),dtTaxesRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtTaxesRowChanging As dtTaxesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtTaxesRowChanged As dtTaxesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtTaxesRowDeleting As dtTaxesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtTaxesRowDeleted As dtTaxesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddtTaxesRow(ByVal row As dtTaxesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtTaxesRow(ByVal PDV_postotak As String, ByVal PDV_iznos As String, ByVal PDV_osnovica As String, ByVal PDV_osnovica_EUR As String) As dtTaxesRow
            Dim row0 As dtTaxesRow = CType(Me.NewRow,dtTaxesRow)
            Dim columnValuesArray() As Object = New Object() {PDV_postotak, PDV_iznos, PDV_osnovica, PDV_osnovica_EUR}
            row0.ItemArray = columnValuesArray
            Me.Rows.Add(row0)
            Return row0
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtTaxesDataTable = CType(MyBase.Clone,dtTaxesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtTaxesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnPDV_postotak = MyBase.Columns("PDV_postotak")
            Me.columnPDV_iznos = MyBase.Columns("PDV_iznos")
            Me.columnPDV_osnovica = MyBase.Columns("PDV_osnovica")
            Me.columnPDV_osnovica_EUR = MyBase.Columns("PDV_osnovica_EUR")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnPDV_postotak = New Global.System.Data.DataColumn("PDV_postotak", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPDV_postotak)
            Me.columnPDV_iznos = New Global.System.Data.DataColumn("PDV_iznos", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPDV_iznos)
            Me.columnPDV_osnovica = New Global.System.Data.DataColumn("PDV_osnovica", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPDV_osnovica)
            Me.columnPDV_osnovica_EUR = New Global.System.Data.DataColumn("PDV_osnovica_EUR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPDV_osnovica_EUR)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdtTaxesRow() As dtTaxesRow
            Return CType(Me.NewRow,dtTaxesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtTaxesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtTaxesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtTaxesRowChanged(Me, New dtTaxesRowChangeEvent(CType(e.Row,dtTaxesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtTaxesRowChanging(Me, New dtTaxesRowChangeEvent(CType(e.Row,dtTaxesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtTaxesRowDeleted(Me, New dtTaxesRowChangeEvent(CType(e.Row,dtTaxesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtTaxesRowDeleting(Me, New dtTaxesRowChangeEvent(CType(e.Row,dtTaxesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedtTaxesRow(ByVal row As dtTaxesRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsBILL_ZAGLAVLJE = New dsBILL_ZAGLAVLJE()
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
            attribute2.FixedValue = "dtTaxesDataTable"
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
    Partial Public Class dtZaglavljeRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtZaglavlje As dtZaglavljeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtZaglavlje = CType(Me.Table,dtZaglavljeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_ID' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_NAME' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_PN_IZNOS() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_PN_IZNOSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_PN_IZNOS' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_PN_IZNOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_DATE_DOCUMENT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_DATE_DOCUMENTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_DATE_DOCUMENT' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_DATE_DOCUMENTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_DATE_VALUTA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_DATE_VALUTAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_DATE_VALUTA' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_DATE_VALUTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_DATE_DELIVERED() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_DATE_DELIVEREDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_DATE_DELIVERED' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_DATE_DELIVEREDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_PRICE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_PRICEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_PRICE' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_PRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_PDV() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_PDVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_PDV' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_PDVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_TAX_ID_AVANS() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_TAX_ID_AVANSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_TAX_ID_AVANS' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_TAX_ID_AVANSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_ID_STORNED() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_ID_STORNEDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_ID_STORNED' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_ID_STORNEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_POZIV_NA_BROJ() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_POZIV_NA_BROJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_POZIV_NA_BROJ' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_POZIV_NA_BROJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property USER_CREATED() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.USER_CREATEDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USER_CREATED' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.USER_CREATEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property USER_FACTURED() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.USER_FACTUREDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USER_FACTURED' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.USER_FACTUREDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OFF_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.OFF_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OFF_LABEL' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.OFF_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SO_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.SO_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SO_LABEL' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.SO_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_LABEL' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BILL_STORNED_BY_BROJ() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BILL_STORNED_BY_BROJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BILL_STORNED_BY_BROJ' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BILL_STORNED_BY_BROJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BILL_STORN_BILL_BROJ() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BILL_STORN_BILL_BROJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BILL_STORN_BILL_BROJ' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BILL_STORN_BILL_BROJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BT_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BT_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BT_NAME' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BT_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_FIS_UUID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_FIS_UUIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_FIS_UUID' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_FIS_UUIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_FIS_ZASTITNI_KOD() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_FIS_ZASTITNI_KODColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_FIS_ZASTITNI_KOD' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_FIS_ZASTITNI_KODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_FIS_JIR() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_FIS_JIRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_FIS_JIR' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_FIS_JIRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_FIS_PARAGON_BROJ() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_FIS_PARAGON_BROJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_FIS_PARAGON_BROJ' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_FIS_PARAGON_BROJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_FIS_OZN_NAP_UREDAJA_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_FIS_OZN_NAP_UREDAJA_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_FIS_OZN_NAP_UREDAJA_ID' in table 'dtZaglavlje' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_FIS_OZN_NAP_UREDAJA_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_FIS_NP() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_FIS_NPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_FIS_NP' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_FIS_NPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_FIS_TOTAL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_FIS_TOTALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_FIS_TOTAL' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_FIS_TOTALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PTF_OZNAKA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.PTF_OZNAKAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PTF_OZNAKA' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.PTF_OZNAKAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PAY_NAME1() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.PAY_NAME1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PAY_NAME1' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.PAY_NAME1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PAY_NAME2() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.PAY_NAME2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PAY_NAME2' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.PAY_NAME2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PAY_NAME3() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.PAY_NAME3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PAY_NAME3' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.PAY_NAME3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_NP2_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_NP2_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_NP2_ID' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_NP2_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_NP1_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_NP1_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_NP1_ID' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_NP1_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_NP3_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_NP3_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_NP3_ID' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_NP3_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_TOTAL1() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_TOTAL1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_TOTAL1' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_TOTAL1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_TOTAL2() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_TOTAL2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_TOTAL2' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_TOTAL2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_TOTAL3() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_TOTAL3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_TOTAL3' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_TOTAL3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MEM_IDENTIFICATION() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.MEM_IDENTIFICATIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MEM_IDENTIFICATION' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.MEM_IDENTIFICATIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_PP_PERCENTAGE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_PP_PERCENTAGEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_PP_PERCENTAGE' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_PP_PERCENTAGEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_PP_OSNOVICA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_PP_OSNOVICAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_PP_OSNOVICA' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_PP_OSNOVICAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_PP_IZNOS() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_PP_IZNOSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_PP_IZNOS' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_PP_IZNOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BS_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BS_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BS_ID' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BS_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BS_ISPIS() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BS_ISPISColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BS_ISPIS' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BS_ISPISColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_IS_PP_MARZA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_IS_PP_MARZAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_IS_PP_MARZA' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_IS_PP_MARZAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property USR_OIB() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.USR_OIBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USR_OIB' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.USR_OIBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_EUR_TECAJ() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_EUR_TECAJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_EUR_TECAJ' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_EUR_TECAJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_PNP() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_PNPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_PNP' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_PNPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_PAY_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.BL_PAY_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_PAY_ID' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.BL_PAY_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PP_NAZIV() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.PP_NAZIVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PP_NAZIV' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.PP_NAZIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PP_ADR_ULICA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.PP_ADR_ULICAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PP_ADR_ULICA' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.PP_ADR_ULICAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PP_ADR_NASELJE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtZaglavlje.PP_ADR_NASELJEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PP_ADR_NASELJE' in table 'dtZaglavlje' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtZaglavlje.PP_ADR_NASELJEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_IDNull()
            Me(Me.tabledtZaglavlje.BL_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_NAMENull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_NAMENull()
            Me(Me.tabledtZaglavlje.BL_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_PN_IZNOSNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_PN_IZNOSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_PN_IZNOSNull()
            Me(Me.tabledtZaglavlje.BL_PN_IZNOSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_DATE_DOCUMENTNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_DATE_DOCUMENTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_DATE_DOCUMENTNull()
            Me(Me.tabledtZaglavlje.BL_DATE_DOCUMENTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_DATE_VALUTANull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_DATE_VALUTAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_DATE_VALUTANull()
            Me(Me.tabledtZaglavlje.BL_DATE_VALUTAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_DATE_DELIVEREDNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_DATE_DELIVEREDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_DATE_DELIVEREDNull()
            Me(Me.tabledtZaglavlje.BL_DATE_DELIVEREDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_PRICENull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_PRICEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_PRICENull()
            Me(Me.tabledtZaglavlje.BL_PRICEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_PDVNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_PDVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_PDVNull()
            Me(Me.tabledtZaglavlje.BL_PDVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_TAX_ID_AVANSNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_TAX_ID_AVANSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_TAX_ID_AVANSNull()
            Me(Me.tabledtZaglavlje.BL_TAX_ID_AVANSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_ID_STORNEDNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_ID_STORNEDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_ID_STORNEDNull()
            Me(Me.tabledtZaglavlje.BL_ID_STORNEDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_POZIV_NA_BROJNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_POZIV_NA_BROJColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_POZIV_NA_BROJNull()
            Me(Me.tabledtZaglavlje.BL_POZIV_NA_BROJColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUSER_CREATEDNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.USER_CREATEDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUSER_CREATEDNull()
            Me(Me.tabledtZaglavlje.USER_CREATEDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUSER_FACTUREDNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.USER_FACTUREDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUSER_FACTUREDNull()
            Me(Me.tabledtZaglavlje.USER_FACTUREDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOFF_LABELNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.OFF_LABELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOFF_LABELNull()
            Me(Me.tabledtZaglavlje.OFF_LABELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSO_LABELNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.SO_LABELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSO_LABELNull()
            Me(Me.tabledtZaglavlje.SO_LABELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_LABELNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_LABELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_LABELNull()
            Me(Me.tabledtZaglavlje.BL_LABELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBILL_STORNED_BY_BROJNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BILL_STORNED_BY_BROJColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBILL_STORNED_BY_BROJNull()
            Me(Me.tabledtZaglavlje.BILL_STORNED_BY_BROJColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBILL_STORN_BILL_BROJNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BILL_STORN_BILL_BROJColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBILL_STORN_BILL_BROJNull()
            Me(Me.tabledtZaglavlje.BILL_STORN_BILL_BROJColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBT_NAMENull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BT_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBT_NAMENull()
            Me(Me.tabledtZaglavlje.BT_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_FIS_UUIDNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_FIS_UUIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_FIS_UUIDNull()
            Me(Me.tabledtZaglavlje.BL_FIS_UUIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_FIS_ZASTITNI_KODNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_FIS_ZASTITNI_KODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_FIS_ZASTITNI_KODNull()
            Me(Me.tabledtZaglavlje.BL_FIS_ZASTITNI_KODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_FIS_JIRNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_FIS_JIRColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_FIS_JIRNull()
            Me(Me.tabledtZaglavlje.BL_FIS_JIRColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_FIS_PARAGON_BROJNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_FIS_PARAGON_BROJColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_FIS_PARAGON_BROJNull()
            Me(Me.tabledtZaglavlje.BL_FIS_PARAGON_BROJColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_FIS_OZN_NAP_UREDAJA_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_FIS_OZN_NAP_UREDAJA_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_FIS_OZN_NAP_UREDAJA_IDNull()
            Me(Me.tabledtZaglavlje.BL_FIS_OZN_NAP_UREDAJA_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_FIS_NPNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_FIS_NPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_FIS_NPNull()
            Me(Me.tabledtZaglavlje.BL_FIS_NPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_FIS_TOTALNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_FIS_TOTALColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_FIS_TOTALNull()
            Me(Me.tabledtZaglavlje.BL_FIS_TOTALColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPTF_OZNAKANull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.PTF_OZNAKAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPTF_OZNAKANull()
            Me(Me.tabledtZaglavlje.PTF_OZNAKAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPAY_NAME1Null() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.PAY_NAME1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPAY_NAME1Null()
            Me(Me.tabledtZaglavlje.PAY_NAME1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPAY_NAME2Null() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.PAY_NAME2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPAY_NAME2Null()
            Me(Me.tabledtZaglavlje.PAY_NAME2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPAY_NAME3Null() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.PAY_NAME3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPAY_NAME3Null()
            Me(Me.tabledtZaglavlje.PAY_NAME3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_NP2_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_NP2_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_NP2_IDNull()
            Me(Me.tabledtZaglavlje.BL_NP2_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_NP1_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_NP1_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_NP1_IDNull()
            Me(Me.tabledtZaglavlje.BL_NP1_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_NP3_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_NP3_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_NP3_IDNull()
            Me(Me.tabledtZaglavlje.BL_NP3_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_TOTAL1Null() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_TOTAL1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_TOTAL1Null()
            Me(Me.tabledtZaglavlje.BL_TOTAL1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_TOTAL2Null() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_TOTAL2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_TOTAL2Null()
            Me(Me.tabledtZaglavlje.BL_TOTAL2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_TOTAL3Null() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_TOTAL3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_TOTAL3Null()
            Me(Me.tabledtZaglavlje.BL_TOTAL3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMEM_IDENTIFICATIONNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.MEM_IDENTIFICATIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMEM_IDENTIFICATIONNull()
            Me(Me.tabledtZaglavlje.MEM_IDENTIFICATIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_PP_PERCENTAGENull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_PP_PERCENTAGEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_PP_PERCENTAGENull()
            Me(Me.tabledtZaglavlje.BL_PP_PERCENTAGEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_PP_OSNOVICANull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_PP_OSNOVICAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_PP_OSNOVICANull()
            Me(Me.tabledtZaglavlje.BL_PP_OSNOVICAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_PP_IZNOSNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_PP_IZNOSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_PP_IZNOSNull()
            Me(Me.tabledtZaglavlje.BL_PP_IZNOSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBS_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BS_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBS_IDNull()
            Me(Me.tabledtZaglavlje.BS_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBS_ISPISNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BS_ISPISColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBS_ISPISNull()
            Me(Me.tabledtZaglavlje.BS_ISPISColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_IS_PP_MARZANull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_IS_PP_MARZAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_IS_PP_MARZANull()
            Me(Me.tabledtZaglavlje.BL_IS_PP_MARZAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUSR_OIBNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.USR_OIBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUSR_OIBNull()
            Me(Me.tabledtZaglavlje.USR_OIBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_EUR_TECAJNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_EUR_TECAJColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_EUR_TECAJNull()
            Me(Me.tabledtZaglavlje.BL_EUR_TECAJColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_PNPNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_PNPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_PNPNull()
            Me(Me.tabledtZaglavlje.BL_PNPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBL_PAY_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.BL_PAY_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBL_PAY_IDNull()
            Me(Me.tabledtZaglavlje.BL_PAY_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPP_NAZIVNull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.PP_NAZIVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPP_NAZIVNull()
            Me(Me.tabledtZaglavlje.PP_NAZIVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPP_ADR_ULICANull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.PP_ADR_ULICAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPP_ADR_ULICANull()
            Me(Me.tabledtZaglavlje.PP_ADR_ULICAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPP_ADR_NASELJENull() As Boolean
            Return Me.IsNull(Me.tabledtZaglavlje.PP_ADR_NASELJEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPP_ADR_NASELJENull()
            Me(Me.tabledtZaglavlje.PP_ADR_NASELJEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class dtTaxesRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtTaxes As dtTaxesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtTaxes = CType(Me.Table,dtTaxesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PDV_postotak() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtTaxes.PDV_postotakColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PDV_postotak' in table 'dtTaxes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtTaxes.PDV_postotakColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PDV_iznos() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtTaxes.PDV_iznosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PDV_iznos' in table 'dtTaxes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtTaxes.PDV_iznosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PDV_osnovica() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtTaxes.PDV_osnovicaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PDV_osnovica' in table 'dtTaxes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtTaxes.PDV_osnovicaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PDV_osnovica_EUR() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtTaxes.PDV_osnovica_EURColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PDV_osnovica_EUR' in table 'dtTaxes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtTaxes.PDV_osnovica_EURColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPDV_postotakNull() As Boolean
            Return Me.IsNull(Me.tabledtTaxes.PDV_postotakColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPDV_postotakNull()
            Me(Me.tabledtTaxes.PDV_postotakColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPDV_iznosNull() As Boolean
            Return Me.IsNull(Me.tabledtTaxes.PDV_iznosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPDV_iznosNull()
            Me(Me.tabledtTaxes.PDV_iznosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPDV_osnovicaNull() As Boolean
            Return Me.IsNull(Me.tabledtTaxes.PDV_osnovicaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPDV_osnovicaNull()
            Me(Me.tabledtTaxes.PDV_osnovicaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPDV_osnovica_EURNull() As Boolean
            Return Me.IsNull(Me.tabledtTaxes.PDV_osnovica_EURColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPDV_osnovica_EURNull()
            Me(Me.tabledtTaxes.PDV_osnovica_EURColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class dtZaglavljeRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dtZaglavljeRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As dtZaglavljeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As dtZaglavljeRow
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
    Public Class dtTaxesRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dtTaxesRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As dtTaxesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As dtTaxesRow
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
