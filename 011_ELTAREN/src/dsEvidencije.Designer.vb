Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsEvidencije"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsEvidencije
    Inherits Global.System.Data.DataSet
    
    Private tabledtEvidencije As dtEvidencijeDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("dtEvidencije")) Is Nothing) Then
                MyBase.Tables.Add(New dtEvidencijeDataTable(ds.Tables("dtEvidencije")))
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property dtEvidencije() As dtEvidencijeDataTable
        Get
            Return Me.tabledtEvidencije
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
        Dim cln As dsEvidencije = CType(MyBase.Clone,dsEvidencije)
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("dtEvidencije")) Is Nothing) Then
                MyBase.Tables.Add(New dtEvidencijeDataTable(ds.Tables("dtEvidencije")))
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
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
        Me.tabledtEvidencije = CType(MyBase.Tables("dtEvidencije"),dtEvidencijeDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtEvidencije) Is Nothing) Then
                Me.tabledtEvidencije.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsEvidencije"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsEvidencije.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledtEvidencije = New dtEvidencijeDataTable
        MyBase.Tables.Add(Me.tabledtEvidencije)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtEvidencije() As Boolean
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
        Dim ds As dsEvidencije = New dsEvidencije
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Delegate Sub dtEvidencijeRowChangeEventHandler(ByVal sender As Object, ByVal e As dtEvidencijeRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dtEvidencijeDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtEvidencijeRow)
        
        Private columnEVID_DATUM_KREIRANJA As Global.System.Data.DataColumn
        
        Private columnEVID_DATUM_DOCUMENTA As Global.System.Data.DataColumn
        
        Private columnEVID_DATUM_VALJANOST_DO As Global.System.Data.DataColumn
        
        Private columnEVID_BROJ As Global.System.Data.DataColumn
        
        Private columnEVID_LABEL As Global.System.Data.DataColumn
        
        Private columnEVID_COMPANY_ID_ODRADIO As Global.System.Data.DataColumn
        
        Private columnEVID_KONTAKT_ID_ODRADIO As Global.System.Data.DataColumn
        
        Private columnEVID_USER_ID_ODRADIO As Global.System.Data.DataColumn
        
        Private columnEVID_BROJ_CERTIFIKATA As Global.System.Data.DataColumn
        
        Private columnEVID_BROJ_ZIGA As Global.System.Data.DataColumn
        
        Private columnEVID_OPIS As Global.System.Data.DataColumn
        
        Private columnEVID_IS_OK As Global.System.Data.DataColumn
        
        Private columnEV_NAZIV As Global.System.Data.DataColumn
        
        Private columnOBJECT_USER As Global.System.Data.DataColumn
        
        Private columnOBJECT_VOZILO As Global.System.Data.DataColumn
        
        Private columnOBJECT_STROJ As Global.System.Data.DataColumn
        
        Private columnCOMPANY_ODRADIO As Global.System.Data.DataColumn
        
        Private columnUSER_ODRADIO As Global.System.Data.DataColumn
        
        Private columnKONTAKT_ODRADIO As Global.System.Data.DataColumn
        
        Private columnET_NAZIV As Global.System.Data.DataColumn
        
        Private columnET_ID As Global.System.Data.DataColumn
        
        Private columnVZ_MARKA As Global.System.Data.DataColumn
        
        Private columnVZ_MODEL As Global.System.Data.DataColumn
        
        Private columnVZ_REGISTRACIJA As Global.System.Data.DataColumn
        
        Private columnVZ_GODISTE As Global.System.Data.DataColumn
        
        Private columnVZ_SASIJA As Global.System.Data.DataColumn
        
        Private columnVZ_KW As Global.System.Data.DataColumn
        
        Private columnVZ_MOTOR As Global.System.Data.DataColumn
        
        Private columnEVID_STROJ_ID_OBJ As Global.System.Data.DataColumn
        
        Private columnEVID_USER_ID_OBJ As Global.System.Data.DataColumn
        
        Private columnEVID_VOZILO_ID_OBJ As Global.System.Data.DataColumn
        
        Private columnEVID_IZNOS As Global.System.Data.DataColumn
        
        Private columnEVID_DATE_IN As Global.System.Data.DataColumn
        
        Private columnEVID_DATE_OUT As Global.System.Data.DataColumn
        
        Private columnEVID_TITLE As Global.System.Data.DataColumn
        
        Private columnEVID_RES_ID As Global.System.Data.DataColumn
        
        Private columnEVID_PATH As Global.System.Data.DataColumn
        
        Private columnEVID_COMPANY_ID As Global.System.Data.DataColumn
        
        Private columnEVID_KONTAKT_ID As Global.System.Data.DataColumn
        
        Private columnEVID_IS_ULAZ As Global.System.Data.DataColumn
        
        Private columnUI As Global.System.Data.DataColumn
        
        Private columnPARTNER_NAME As Global.System.Data.DataColumn
        
        Private columnIS_ARHIVED As Global.System.Data.DataColumn
        
        Private columnEVID_DATE_ALERT As Global.System.Data.DataColumn
        
        Private columnEVID_SN_ID As Global.System.Data.DataColumn
        
        Private columnEVID_SN_OPER_ID As Global.System.Data.DataColumn
        
        Private columnEVID_IZNOS_MAT As Global.System.Data.DataColumn
        
        Private columnEVID_IZNOS_RAD As Global.System.Data.DataColumn
        
        Private columnSN_LABEL As Global.System.Data.DataColumn
        
        Private columnSNO_LABEL As Global.System.Data.DataColumn
        
        Private columnDataColumn1 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtEvidencije"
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
        Public ReadOnly Property EVID_DATUM_KREIRANJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_DATUM_KREIRANJA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_DATUM_DOCUMENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_DATUM_DOCUMENTA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_DATUM_VALJANOST_DOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_DATUM_VALJANOST_DO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_BROJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_BROJ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_LABEL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_COMPANY_ID_ODRADIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_COMPANY_ID_ODRADIO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_KONTAKT_ID_ODRADIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_KONTAKT_ID_ODRADIO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_USER_ID_ODRADIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_USER_ID_ODRADIO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_BROJ_CERTIFIKATAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_BROJ_CERTIFIKATA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_BROJ_ZIGAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_BROJ_ZIGA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_OPISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_OPIS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_IS_OKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_IS_OK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EV_NAZIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEV_NAZIV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OBJECT_USERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOBJECT_USER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OBJECT_VOZILOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOBJECT_VOZILO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OBJECT_STROJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOBJECT_STROJ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property COMPANY_ODRADIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPANY_ODRADIO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property USER_ODRADIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSER_ODRADIO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property KONTAKT_ODRADIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKONTAKT_ODRADIO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ET_NAZIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnET_NAZIV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ET_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnET_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VZ_MARKAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVZ_MARKA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VZ_MODELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVZ_MODEL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VZ_REGISTRACIJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVZ_REGISTRACIJA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VZ_GODISTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVZ_GODISTE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VZ_SASIJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVZ_SASIJA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VZ_KWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVZ_KW
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VZ_MOTORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVZ_MOTOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_STROJ_ID_OBJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_STROJ_ID_OBJ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_USER_ID_OBJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_USER_ID_OBJ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_VOZILO_ID_OBJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_VOZILO_ID_OBJ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_IZNOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_IZNOS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_DATE_INColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_DATE_IN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_DATE_OUTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_DATE_OUT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_TITLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_TITLE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_RES_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_RES_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_PATHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_PATH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_COMPANY_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_COMPANY_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_KONTAKT_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_KONTAKT_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_IS_ULAZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_IS_ULAZ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PARTNER_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPARTNER_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IS_ARHIVEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIS_ARHIVED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_DATE_ALERTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_DATE_ALERT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_SN_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_SN_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_SN_OPER_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_SN_OPER_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_IZNOS_MATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_IZNOS_MAT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVID_IZNOS_RADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVID_IZNOS_RAD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SN_LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSN_LABEL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SNO_LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNO_LABEL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DataColumn1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn1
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtEvidencijeRow
            Get
                Return CType(Me.Rows(index),dtEvidencijeRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtEvidencijeRowChanging As dtEvidencijeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtEvidencijeRowChanged As dtEvidencijeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtEvidencijeRowDeleting As dtEvidencijeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtEvidencijeRowDeleted As dtEvidencijeRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddtEvidencijeRow(ByVal row As dtEvidencijeRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtEvidencijeRow( _
                    ByVal EVID_DATUM_KREIRANJA As String,  _
                    ByVal EVID_DATUM_DOCUMENTA As String,  _
                    ByVal EVID_DATUM_VALJANOST_DO As String,  _
                    ByVal EVID_BROJ As String,  _
                    ByVal EVID_LABEL As String,  _
                    ByVal EVID_COMPANY_ID_ODRADIO As String,  _
                    ByVal EVID_KONTAKT_ID_ODRADIO As String,  _
                    ByVal EVID_USER_ID_ODRADIO As String,  _
                    ByVal EVID_BROJ_CERTIFIKATA As String,  _
                    ByVal EVID_BROJ_ZIGA As String,  _
                    ByVal EVID_OPIS As String,  _
                    ByVal EVID_IS_OK As String,  _
                    ByVal EV_NAZIV As String,  _
                    ByVal OBJECT_USER As String,  _
                    ByVal OBJECT_VOZILO As String,  _
                    ByVal OBJECT_STROJ As String,  _
                    ByVal COMPANY_ODRADIO As String,  _
                    ByVal USER_ODRADIO As String,  _
                    ByVal KONTAKT_ODRADIO As String,  _
                    ByVal ET_NAZIV As String,  _
                    ByVal ET_ID As String,  _
                    ByVal VZ_MARKA As String,  _
                    ByVal VZ_MODEL As String,  _
                    ByVal VZ_REGISTRACIJA As String,  _
                    ByVal VZ_GODISTE As String,  _
                    ByVal VZ_SASIJA As String,  _
                    ByVal VZ_KW As String,  _
                    ByVal VZ_MOTOR As String,  _
                    ByVal EVID_STROJ_ID_OBJ As String,  _
                    ByVal EVID_USER_ID_OBJ As String,  _
                    ByVal EVID_VOZILO_ID_OBJ As String,  _
                    ByVal EVID_IZNOS As String,  _
                    ByVal EVID_DATE_IN As String,  _
                    ByVal EVID_DATE_OUT As String,  _
                    ByVal EVID_TITLE As String,  _
                    ByVal EVID_RES_ID As String,  _
                    ByVal EVID_PATH As String,  _
                    ByVal EVID_COMPANY_ID As String,  _
                    ByVal EVID_KONTAKT_ID As String,  _
                    ByVal EVID_IS_ULAZ As String,  _
                    ByVal UI As String,  _
                    ByVal PARTNER_NAME As String,  _
                    ByVal IS_ARHIVED As String,  _
                    ByVal EVID_DATE_ALERT As String,  _
                    ByVal EVID_SN_ID As String,  _
                    ByVal EVID_SN_OPER_ID As String,  _
                    ByVal EVID_IZNOS_MAT As String,  _
                    ByVal EVID_IZNOS_RAD As String,  _
                    ByVal SN_LABEL As String,  _
                    ByVal SNO_LABEL As String,  _
                    ByVal DataColumn1 As String) As dtEvidencijeRow
            Dim rowdtEvidencijeRow As dtEvidencijeRow = CType(Me.NewRow,dtEvidencijeRow)
            Dim columnValuesArray() As Object = New Object() {EVID_DATUM_KREIRANJA, EVID_DATUM_DOCUMENTA, EVID_DATUM_VALJANOST_DO, EVID_BROJ, EVID_LABEL, EVID_COMPANY_ID_ODRADIO, EVID_KONTAKT_ID_ODRADIO, EVID_USER_ID_ODRADIO, EVID_BROJ_CERTIFIKATA, EVID_BROJ_ZIGA, EVID_OPIS, EVID_IS_OK, EV_NAZIV, OBJECT_USER, OBJECT_VOZILO, OBJECT_STROJ, COMPANY_ODRADIO, USER_ODRADIO, KONTAKT_ODRADIO, ET_NAZIV, ET_ID, VZ_MARKA, VZ_MODEL, VZ_REGISTRACIJA, VZ_GODISTE, VZ_SASIJA, VZ_KW, VZ_MOTOR, EVID_STROJ_ID_OBJ, EVID_USER_ID_OBJ, EVID_VOZILO_ID_OBJ, EVID_IZNOS, EVID_DATE_IN, EVID_DATE_OUT, EVID_TITLE, EVID_RES_ID, EVID_PATH, EVID_COMPANY_ID, EVID_KONTAKT_ID, EVID_IS_ULAZ, UI, PARTNER_NAME, IS_ARHIVED, EVID_DATE_ALERT, EVID_SN_ID, EVID_SN_OPER_ID, EVID_IZNOS_MAT, EVID_IZNOS_RAD, SN_LABEL, SNO_LABEL, DataColumn1}
            rowdtEvidencijeRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtEvidencijeRow)
            Return rowdtEvidencijeRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtEvidencijeDataTable = CType(MyBase.Clone,dtEvidencijeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtEvidencijeDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnEVID_DATUM_KREIRANJA = MyBase.Columns("EVID_DATUM_KREIRANJA")
            Me.columnEVID_DATUM_DOCUMENTA = MyBase.Columns("EVID_DATUM_DOCUMENTA")
            Me.columnEVID_DATUM_VALJANOST_DO = MyBase.Columns("EVID_DATUM_VALJANOST_DO")
            Me.columnEVID_BROJ = MyBase.Columns("EVID_BROJ")
            Me.columnEVID_LABEL = MyBase.Columns("EVID_LABEL")
            Me.columnEVID_COMPANY_ID_ODRADIO = MyBase.Columns("EVID_COMPANY_ID_ODRADIO")
            Me.columnEVID_KONTAKT_ID_ODRADIO = MyBase.Columns("EVID_KONTAKT_ID_ODRADIO")
            Me.columnEVID_USER_ID_ODRADIO = MyBase.Columns("EVID_USER_ID_ODRADIO")
            Me.columnEVID_BROJ_CERTIFIKATA = MyBase.Columns("EVID_BROJ_CERTIFIKATA")
            Me.columnEVID_BROJ_ZIGA = MyBase.Columns("EVID_BROJ_ZIGA")
            Me.columnEVID_OPIS = MyBase.Columns("EVID_OPIS")
            Me.columnEVID_IS_OK = MyBase.Columns("EVID_IS_OK")
            Me.columnEV_NAZIV = MyBase.Columns("EV_NAZIV")
            Me.columnOBJECT_USER = MyBase.Columns("OBJECT_USER")
            Me.columnOBJECT_VOZILO = MyBase.Columns("OBJECT_VOZILO")
            Me.columnOBJECT_STROJ = MyBase.Columns("OBJECT_STROJ")
            Me.columnCOMPANY_ODRADIO = MyBase.Columns("COMPANY_ODRADIO")
            Me.columnUSER_ODRADIO = MyBase.Columns("USER_ODRADIO")
            Me.columnKONTAKT_ODRADIO = MyBase.Columns("KONTAKT_ODRADIO")
            Me.columnET_NAZIV = MyBase.Columns("ET_NAZIV")
            Me.columnET_ID = MyBase.Columns("ET_ID")
            Me.columnVZ_MARKA = MyBase.Columns("VZ_MARKA")
            Me.columnVZ_MODEL = MyBase.Columns("VZ_MODEL")
            Me.columnVZ_REGISTRACIJA = MyBase.Columns("VZ_REGISTRACIJA")
            Me.columnVZ_GODISTE = MyBase.Columns("VZ_GODISTE")
            Me.columnVZ_SASIJA = MyBase.Columns("VZ_SASIJA")
            Me.columnVZ_KW = MyBase.Columns("VZ_KW")
            Me.columnVZ_MOTOR = MyBase.Columns("VZ_MOTOR")
            Me.columnEVID_STROJ_ID_OBJ = MyBase.Columns("EVID_STROJ_ID_OBJ")
            Me.columnEVID_USER_ID_OBJ = MyBase.Columns("EVID_USER_ID_OBJ")
            Me.columnEVID_VOZILO_ID_OBJ = MyBase.Columns("EVID_VOZILO_ID_OBJ")
            Me.columnEVID_IZNOS = MyBase.Columns("EVID_IZNOS")
            Me.columnEVID_DATE_IN = MyBase.Columns("EVID_DATE_IN")
            Me.columnEVID_DATE_OUT = MyBase.Columns("EVID_DATE_OUT")
            Me.columnEVID_TITLE = MyBase.Columns("EVID_TITLE")
            Me.columnEVID_RES_ID = MyBase.Columns("EVID_RES_ID")
            Me.columnEVID_PATH = MyBase.Columns("EVID_PATH")
            Me.columnEVID_COMPANY_ID = MyBase.Columns("EVID_COMPANY_ID")
            Me.columnEVID_KONTAKT_ID = MyBase.Columns("EVID_KONTAKT_ID")
            Me.columnEVID_IS_ULAZ = MyBase.Columns("EVID_IS_ULAZ")
            Me.columnUI = MyBase.Columns("UI")
            Me.columnPARTNER_NAME = MyBase.Columns("PARTNER_NAME")
            Me.columnIS_ARHIVED = MyBase.Columns("IS_ARHIVED")
            Me.columnEVID_DATE_ALERT = MyBase.Columns("EVID_DATE_ALERT")
            Me.columnEVID_SN_ID = MyBase.Columns("EVID_SN_ID")
            Me.columnEVID_SN_OPER_ID = MyBase.Columns("EVID_SN_OPER_ID")
            Me.columnEVID_IZNOS_MAT = MyBase.Columns("EVID_IZNOS_MAT")
            Me.columnEVID_IZNOS_RAD = MyBase.Columns("EVID_IZNOS_RAD")
            Me.columnSN_LABEL = MyBase.Columns("SN_LABEL")
            Me.columnSNO_LABEL = MyBase.Columns("SNO_LABEL")
            Me.columnDataColumn1 = MyBase.Columns("DataColumn1")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnEVID_DATUM_KREIRANJA = New Global.System.Data.DataColumn("EVID_DATUM_KREIRANJA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_DATUM_KREIRANJA)
            Me.columnEVID_DATUM_DOCUMENTA = New Global.System.Data.DataColumn("EVID_DATUM_DOCUMENTA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_DATUM_DOCUMENTA)
            Me.columnEVID_DATUM_VALJANOST_DO = New Global.System.Data.DataColumn("EVID_DATUM_VALJANOST_DO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_DATUM_VALJANOST_DO)
            Me.columnEVID_BROJ = New Global.System.Data.DataColumn("EVID_BROJ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_BROJ)
            Me.columnEVID_LABEL = New Global.System.Data.DataColumn("EVID_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_LABEL)
            Me.columnEVID_COMPANY_ID_ODRADIO = New Global.System.Data.DataColumn("EVID_COMPANY_ID_ODRADIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_COMPANY_ID_ODRADIO)
            Me.columnEVID_KONTAKT_ID_ODRADIO = New Global.System.Data.DataColumn("EVID_KONTAKT_ID_ODRADIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_KONTAKT_ID_ODRADIO)
            Me.columnEVID_USER_ID_ODRADIO = New Global.System.Data.DataColumn("EVID_USER_ID_ODRADIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_USER_ID_ODRADIO)
            Me.columnEVID_BROJ_CERTIFIKATA = New Global.System.Data.DataColumn("EVID_BROJ_CERTIFIKATA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_BROJ_CERTIFIKATA)
            Me.columnEVID_BROJ_ZIGA = New Global.System.Data.DataColumn("EVID_BROJ_ZIGA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_BROJ_ZIGA)
            Me.columnEVID_OPIS = New Global.System.Data.DataColumn("EVID_OPIS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_OPIS)
            Me.columnEVID_IS_OK = New Global.System.Data.DataColumn("EVID_IS_OK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_IS_OK)
            Me.columnEV_NAZIV = New Global.System.Data.DataColumn("EV_NAZIV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEV_NAZIV)
            Me.columnOBJECT_USER = New Global.System.Data.DataColumn("OBJECT_USER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOBJECT_USER)
            Me.columnOBJECT_VOZILO = New Global.System.Data.DataColumn("OBJECT_VOZILO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOBJECT_VOZILO)
            Me.columnOBJECT_STROJ = New Global.System.Data.DataColumn("OBJECT_STROJ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOBJECT_STROJ)
            Me.columnCOMPANY_ODRADIO = New Global.System.Data.DataColumn("COMPANY_ODRADIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMPANY_ODRADIO)
            Me.columnUSER_ODRADIO = New Global.System.Data.DataColumn("USER_ODRADIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSER_ODRADIO)
            Me.columnKONTAKT_ODRADIO = New Global.System.Data.DataColumn("KONTAKT_ODRADIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKONTAKT_ODRADIO)
            Me.columnET_NAZIV = New Global.System.Data.DataColumn("ET_NAZIV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnET_NAZIV)
            Me.columnET_ID = New Global.System.Data.DataColumn("ET_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnET_ID)
            Me.columnVZ_MARKA = New Global.System.Data.DataColumn("VZ_MARKA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVZ_MARKA)
            Me.columnVZ_MODEL = New Global.System.Data.DataColumn("VZ_MODEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVZ_MODEL)
            Me.columnVZ_REGISTRACIJA = New Global.System.Data.DataColumn("VZ_REGISTRACIJA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVZ_REGISTRACIJA)
            Me.columnVZ_GODISTE = New Global.System.Data.DataColumn("VZ_GODISTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVZ_GODISTE)
            Me.columnVZ_SASIJA = New Global.System.Data.DataColumn("VZ_SASIJA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVZ_SASIJA)
            Me.columnVZ_KW = New Global.System.Data.DataColumn("VZ_KW", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVZ_KW)
            Me.columnVZ_MOTOR = New Global.System.Data.DataColumn("VZ_MOTOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVZ_MOTOR)
            Me.columnEVID_STROJ_ID_OBJ = New Global.System.Data.DataColumn("EVID_STROJ_ID_OBJ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_STROJ_ID_OBJ)
            Me.columnEVID_USER_ID_OBJ = New Global.System.Data.DataColumn("EVID_USER_ID_OBJ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_USER_ID_OBJ)
            Me.columnEVID_VOZILO_ID_OBJ = New Global.System.Data.DataColumn("EVID_VOZILO_ID_OBJ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_VOZILO_ID_OBJ)
            Me.columnEVID_IZNOS = New Global.System.Data.DataColumn("EVID_IZNOS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_IZNOS)
            Me.columnEVID_DATE_IN = New Global.System.Data.DataColumn("EVID_DATE_IN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_DATE_IN)
            Me.columnEVID_DATE_OUT = New Global.System.Data.DataColumn("EVID_DATE_OUT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_DATE_OUT)
            Me.columnEVID_TITLE = New Global.System.Data.DataColumn("EVID_TITLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_TITLE)
            Me.columnEVID_RES_ID = New Global.System.Data.DataColumn("EVID_RES_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_RES_ID)
            Me.columnEVID_PATH = New Global.System.Data.DataColumn("EVID_PATH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_PATH)
            Me.columnEVID_COMPANY_ID = New Global.System.Data.DataColumn("EVID_COMPANY_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_COMPANY_ID)
            Me.columnEVID_KONTAKT_ID = New Global.System.Data.DataColumn("EVID_KONTAKT_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_KONTAKT_ID)
            Me.columnEVID_IS_ULAZ = New Global.System.Data.DataColumn("EVID_IS_ULAZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_IS_ULAZ)
            Me.columnUI = New Global.System.Data.DataColumn("UI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUI)
            Me.columnPARTNER_NAME = New Global.System.Data.DataColumn("PARTNER_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPARTNER_NAME)
            Me.columnIS_ARHIVED = New Global.System.Data.DataColumn("IS_ARHIVED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIS_ARHIVED)
            Me.columnEVID_DATE_ALERT = New Global.System.Data.DataColumn("EVID_DATE_ALERT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_DATE_ALERT)
            Me.columnEVID_SN_ID = New Global.System.Data.DataColumn("EVID_SN_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_SN_ID)
            Me.columnEVID_SN_OPER_ID = New Global.System.Data.DataColumn("EVID_SN_OPER_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_SN_OPER_ID)
            Me.columnEVID_IZNOS_MAT = New Global.System.Data.DataColumn("EVID_IZNOS_MAT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_IZNOS_MAT)
            Me.columnEVID_IZNOS_RAD = New Global.System.Data.DataColumn("EVID_IZNOS_RAD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVID_IZNOS_RAD)
            Me.columnSN_LABEL = New Global.System.Data.DataColumn("SN_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSN_LABEL)
            Me.columnSNO_LABEL = New Global.System.Data.DataColumn("SNO_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNO_LABEL)
            Me.columnDataColumn1 = New Global.System.Data.DataColumn("DataColumn1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn1)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdtEvidencijeRow() As dtEvidencijeRow
            Return CType(Me.NewRow,dtEvidencijeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtEvidencijeRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtEvidencijeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtEvidencijeRowChanged(Me, New dtEvidencijeRowChangeEvent(CType(e.Row,dtEvidencijeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtEvidencijeRowChanging(Me, New dtEvidencijeRowChangeEvent(CType(e.Row,dtEvidencijeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtEvidencijeRowDeleted(Me, New dtEvidencijeRowChangeEvent(CType(e.Row,dtEvidencijeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtEvidencijeRowDeleting(Me, New dtEvidencijeRowChangeEvent(CType(e.Row,dtEvidencijeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedtEvidencijeRow(ByVal row As dtEvidencijeRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsEvidencije = New dsEvidencije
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
            attribute2.FixedValue = "dtEvidencijeDataTable"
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
    Partial Public Class dtEvidencijeRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtEvidencije As dtEvidencijeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtEvidencije = CType(Me.Table,dtEvidencijeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_DATUM_KREIRANJA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_DATUM_KREIRANJAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_DATUM_KREIRANJA' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_DATUM_KREIRANJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_DATUM_DOCUMENTA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_DATUM_DOCUMENTAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_DATUM_DOCUMENTA' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_DATUM_DOCUMENTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_DATUM_VALJANOST_DO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_DATUM_VALJANOST_DOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_DATUM_VALJANOST_DO' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_DATUM_VALJANOST_DOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_BROJ() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_BROJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_BROJ' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_BROJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_LABEL' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_COMPANY_ID_ODRADIO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_COMPANY_ID_ODRADIOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_COMPANY_ID_ODRADIO' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_COMPANY_ID_ODRADIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_KONTAKT_ID_ODRADIO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_KONTAKT_ID_ODRADIOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_KONTAKT_ID_ODRADIO' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_KONTAKT_ID_ODRADIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_USER_ID_ODRADIO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_USER_ID_ODRADIOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_USER_ID_ODRADIO' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_USER_ID_ODRADIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_BROJ_CERTIFIKATA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_BROJ_CERTIFIKATAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_BROJ_CERTIFIKATA' in table 'dtEvidencije' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_BROJ_CERTIFIKATAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_BROJ_ZIGA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_BROJ_ZIGAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_BROJ_ZIGA' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_BROJ_ZIGAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_OPIS() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_OPISColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_OPIS' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_OPISColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_IS_OK() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_IS_OKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_IS_OK' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_IS_OKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EV_NAZIV() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EV_NAZIVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EV_NAZIV' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EV_NAZIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OBJECT_USER() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.OBJECT_USERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OBJECT_USER' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.OBJECT_USERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OBJECT_VOZILO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.OBJECT_VOZILOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OBJECT_VOZILO' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.OBJECT_VOZILOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OBJECT_STROJ() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.OBJECT_STROJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OBJECT_STROJ' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.OBJECT_STROJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COMPANY_ODRADIO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.COMPANY_ODRADIOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMPANY_ODRADIO' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.COMPANY_ODRADIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property USER_ODRADIO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.USER_ODRADIOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USER_ODRADIO' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.USER_ODRADIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KONTAKT_ODRADIO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.KONTAKT_ODRADIOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KONTAKT_ODRADIO' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.KONTAKT_ODRADIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ET_NAZIV() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.ET_NAZIVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ET_NAZIV' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.ET_NAZIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ET_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.ET_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ET_ID' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.ET_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VZ_MARKA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.VZ_MARKAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VZ_MARKA' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.VZ_MARKAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VZ_MODEL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.VZ_MODELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VZ_MODEL' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.VZ_MODELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VZ_REGISTRACIJA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.VZ_REGISTRACIJAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VZ_REGISTRACIJA' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.VZ_REGISTRACIJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VZ_GODISTE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.VZ_GODISTEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VZ_GODISTE' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.VZ_GODISTEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VZ_SASIJA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.VZ_SASIJAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VZ_SASIJA' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.VZ_SASIJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VZ_KW() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.VZ_KWColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VZ_KW' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.VZ_KWColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VZ_MOTOR() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.VZ_MOTORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VZ_MOTOR' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.VZ_MOTORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_STROJ_ID_OBJ() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_STROJ_ID_OBJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_STROJ_ID_OBJ' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_STROJ_ID_OBJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_USER_ID_OBJ() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_USER_ID_OBJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_USER_ID_OBJ' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_USER_ID_OBJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_VOZILO_ID_OBJ() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_VOZILO_ID_OBJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_VOZILO_ID_OBJ' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_VOZILO_ID_OBJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_IZNOS() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_IZNOSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_IZNOS' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_IZNOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_DATE_IN() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_DATE_INColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_DATE_IN' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_DATE_INColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_DATE_OUT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_DATE_OUTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_DATE_OUT' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_DATE_OUTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_TITLE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_TITLEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_TITLE' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_TITLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_RES_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_RES_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_RES_ID' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_RES_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_PATH() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_PATHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_PATH' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_PATHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_COMPANY_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_COMPANY_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_COMPANY_ID' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_COMPANY_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_KONTAKT_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_KONTAKT_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_KONTAKT_ID' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_KONTAKT_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_IS_ULAZ() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_IS_ULAZColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_IS_ULAZ' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_IS_ULAZColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UI() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.UIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UI' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.UIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PARTNER_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.PARTNER_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PARTNER_NAME' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.PARTNER_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IS_ARHIVED() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.IS_ARHIVEDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IS_ARHIVED' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.IS_ARHIVEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_DATE_ALERT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_DATE_ALERTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_DATE_ALERT' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_DATE_ALERTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_SN_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_SN_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_SN_ID' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_SN_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_SN_OPER_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_SN_OPER_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_SN_OPER_ID' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_SN_OPER_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_IZNOS_MAT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_IZNOS_MATColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_IZNOS_MAT' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_IZNOS_MATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVID_IZNOS_RAD() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.EVID_IZNOS_RADColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVID_IZNOS_RAD' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.EVID_IZNOS_RADColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.SN_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_LABEL' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.SN_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SNO_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.SNO_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNO_LABEL' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.SNO_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DataColumn1() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtEvidencije.DataColumn1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn1' in table 'dtEvidencije' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtEvidencije.DataColumn1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_DATUM_KREIRANJANull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_DATUM_KREIRANJAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_DATUM_KREIRANJANull()
            Me(Me.tabledtEvidencije.EVID_DATUM_KREIRANJAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_DATUM_DOCUMENTANull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_DATUM_DOCUMENTAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_DATUM_DOCUMENTANull()
            Me(Me.tabledtEvidencije.EVID_DATUM_DOCUMENTAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_DATUM_VALJANOST_DONull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_DATUM_VALJANOST_DOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_DATUM_VALJANOST_DONull()
            Me(Me.tabledtEvidencije.EVID_DATUM_VALJANOST_DOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_BROJNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_BROJColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_BROJNull()
            Me(Me.tabledtEvidencije.EVID_BROJColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_LABELNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_LABELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_LABELNull()
            Me(Me.tabledtEvidencije.EVID_LABELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_COMPANY_ID_ODRADIONull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_COMPANY_ID_ODRADIOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_COMPANY_ID_ODRADIONull()
            Me(Me.tabledtEvidencije.EVID_COMPANY_ID_ODRADIOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_KONTAKT_ID_ODRADIONull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_KONTAKT_ID_ODRADIOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_KONTAKT_ID_ODRADIONull()
            Me(Me.tabledtEvidencije.EVID_KONTAKT_ID_ODRADIOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_USER_ID_ODRADIONull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_USER_ID_ODRADIOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_USER_ID_ODRADIONull()
            Me(Me.tabledtEvidencije.EVID_USER_ID_ODRADIOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_BROJ_CERTIFIKATANull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_BROJ_CERTIFIKATAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_BROJ_CERTIFIKATANull()
            Me(Me.tabledtEvidencije.EVID_BROJ_CERTIFIKATAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_BROJ_ZIGANull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_BROJ_ZIGAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_BROJ_ZIGANull()
            Me(Me.tabledtEvidencije.EVID_BROJ_ZIGAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_OPISNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_OPISColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_OPISNull()
            Me(Me.tabledtEvidencije.EVID_OPISColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_IS_OKNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_IS_OKColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_IS_OKNull()
            Me(Me.tabledtEvidencije.EVID_IS_OKColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEV_NAZIVNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EV_NAZIVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEV_NAZIVNull()
            Me(Me.tabledtEvidencije.EV_NAZIVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOBJECT_USERNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.OBJECT_USERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOBJECT_USERNull()
            Me(Me.tabledtEvidencije.OBJECT_USERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOBJECT_VOZILONull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.OBJECT_VOZILOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOBJECT_VOZILONull()
            Me(Me.tabledtEvidencije.OBJECT_VOZILOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOBJECT_STROJNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.OBJECT_STROJColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOBJECT_STROJNull()
            Me(Me.tabledtEvidencije.OBJECT_STROJColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCOMPANY_ODRADIONull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.COMPANY_ODRADIOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCOMPANY_ODRADIONull()
            Me(Me.tabledtEvidencije.COMPANY_ODRADIOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUSER_ODRADIONull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.USER_ODRADIOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUSER_ODRADIONull()
            Me(Me.tabledtEvidencije.USER_ODRADIOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsKONTAKT_ODRADIONull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.KONTAKT_ODRADIOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetKONTAKT_ODRADIONull()
            Me(Me.tabledtEvidencije.KONTAKT_ODRADIOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsET_NAZIVNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.ET_NAZIVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetET_NAZIVNull()
            Me(Me.tabledtEvidencije.ET_NAZIVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsET_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.ET_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetET_IDNull()
            Me(Me.tabledtEvidencije.ET_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVZ_MARKANull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.VZ_MARKAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVZ_MARKANull()
            Me(Me.tabledtEvidencije.VZ_MARKAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVZ_MODELNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.VZ_MODELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVZ_MODELNull()
            Me(Me.tabledtEvidencije.VZ_MODELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVZ_REGISTRACIJANull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.VZ_REGISTRACIJAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVZ_REGISTRACIJANull()
            Me(Me.tabledtEvidencije.VZ_REGISTRACIJAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVZ_GODISTENull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.VZ_GODISTEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVZ_GODISTENull()
            Me(Me.tabledtEvidencije.VZ_GODISTEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVZ_SASIJANull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.VZ_SASIJAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVZ_SASIJANull()
            Me(Me.tabledtEvidencije.VZ_SASIJAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVZ_KWNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.VZ_KWColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVZ_KWNull()
            Me(Me.tabledtEvidencije.VZ_KWColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVZ_MOTORNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.VZ_MOTORColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVZ_MOTORNull()
            Me(Me.tabledtEvidencije.VZ_MOTORColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_STROJ_ID_OBJNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_STROJ_ID_OBJColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_STROJ_ID_OBJNull()
            Me(Me.tabledtEvidencije.EVID_STROJ_ID_OBJColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_USER_ID_OBJNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_USER_ID_OBJColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_USER_ID_OBJNull()
            Me(Me.tabledtEvidencije.EVID_USER_ID_OBJColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_VOZILO_ID_OBJNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_VOZILO_ID_OBJColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_VOZILO_ID_OBJNull()
            Me(Me.tabledtEvidencije.EVID_VOZILO_ID_OBJColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_IZNOSNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_IZNOSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_IZNOSNull()
            Me(Me.tabledtEvidencije.EVID_IZNOSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_DATE_INNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_DATE_INColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_DATE_INNull()
            Me(Me.tabledtEvidencije.EVID_DATE_INColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_DATE_OUTNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_DATE_OUTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_DATE_OUTNull()
            Me(Me.tabledtEvidencije.EVID_DATE_OUTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_TITLENull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_TITLEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_TITLENull()
            Me(Me.tabledtEvidencije.EVID_TITLEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_RES_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_RES_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_RES_IDNull()
            Me(Me.tabledtEvidencije.EVID_RES_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_PATHNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_PATHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_PATHNull()
            Me(Me.tabledtEvidencije.EVID_PATHColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_COMPANY_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_COMPANY_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_COMPANY_IDNull()
            Me(Me.tabledtEvidencije.EVID_COMPANY_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_KONTAKT_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_KONTAKT_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_KONTAKT_IDNull()
            Me(Me.tabledtEvidencije.EVID_KONTAKT_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_IS_ULAZNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_IS_ULAZColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_IS_ULAZNull()
            Me(Me.tabledtEvidencije.EVID_IS_ULAZColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUINull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.UIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUINull()
            Me(Me.tabledtEvidencije.UIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPARTNER_NAMENull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.PARTNER_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPARTNER_NAMENull()
            Me(Me.tabledtEvidencije.PARTNER_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIS_ARHIVEDNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.IS_ARHIVEDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIS_ARHIVEDNull()
            Me(Me.tabledtEvidencije.IS_ARHIVEDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_DATE_ALERTNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_DATE_ALERTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_DATE_ALERTNull()
            Me(Me.tabledtEvidencije.EVID_DATE_ALERTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_SN_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_SN_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_SN_IDNull()
            Me(Me.tabledtEvidencije.EVID_SN_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_SN_OPER_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_SN_OPER_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_SN_OPER_IDNull()
            Me(Me.tabledtEvidencije.EVID_SN_OPER_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_IZNOS_MATNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_IZNOS_MATColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_IZNOS_MATNull()
            Me(Me.tabledtEvidencije.EVID_IZNOS_MATColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVID_IZNOS_RADNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.EVID_IZNOS_RADColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVID_IZNOS_RADNull()
            Me(Me.tabledtEvidencije.EVID_IZNOS_RADColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSN_LABELNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.SN_LABELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSN_LABELNull()
            Me(Me.tabledtEvidencije.SN_LABELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSNO_LABELNull() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.SNO_LABELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSNO_LABELNull()
            Me(Me.tabledtEvidencije.SNO_LABELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDataColumn1Null() As Boolean
            Return Me.IsNull(Me.tabledtEvidencije.DataColumn1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDataColumn1Null()
            Me(Me.tabledtEvidencije.DataColumn1Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Class dtEvidencijeRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dtEvidencijeRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As dtEvidencijeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As dtEvidencijeRow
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
