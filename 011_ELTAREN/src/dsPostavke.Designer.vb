'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsPostavke"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsPostavke
    Inherits Global.System.Data.DataSet
    
    Private tabledtDB_POSTAVKE As dtDB_POSTAVKEDataTable
    
    Private tabledtNU_List As dtNU_ListDataTable
    
    Private tabledtKorisnici As dtKorisniciDataTable
    
    Private tabledtPostavkeRacun As dtPostavkeRacunDataTable
    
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
            Dim schemaChangedHandler1 as Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema as String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds as Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("dtDB_POSTAVKE")) Is Nothing) Then
                MyBase.Tables.Add(New dtDB_POSTAVKEDataTable(ds.Tables("dtDB_POSTAVKE")))
            End If
            If (Not (ds.Tables("dtNU_List")) Is Nothing) Then
                MyBase.Tables.Add(New dtNU_ListDataTable(ds.Tables("dtNU_List")))
            End If
            If (Not (ds.Tables("dtKorisnici")) Is Nothing) Then
                MyBase.Tables.Add(New dtKorisniciDataTable(ds.Tables("dtKorisnici")))
            End If
            If (Not (ds.Tables("dtPostavkeRacun")) Is Nothing) Then
                MyBase.Tables.Add(New dtPostavkeRacunDataTable(ds.Tables("dtPostavkeRacun")))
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
    Public ReadOnly Property dtDB_POSTAVKE() As dtDB_POSTAVKEDataTable
        Get
            Return Me.tabledtDB_POSTAVKE
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtNU_List() As dtNU_ListDataTable
        Get
            Return Me.tabledtNU_List
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtKorisnici() As dtKorisniciDataTable
        Get
            Return Me.tabledtKorisnici
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtPostavkeRacun() As dtPostavkeRacunDataTable
        Get
            Return Me.tabledtPostavkeRacun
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
        Dim cln As dsPostavke = CType(MyBase.Clone,dsPostavke)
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
            Dim ds as Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("dtDB_POSTAVKE")) Is Nothing) Then
                MyBase.Tables.Add(New dtDB_POSTAVKEDataTable(ds.Tables("dtDB_POSTAVKE")))
            End If
            If (Not (ds.Tables("dtNU_List")) Is Nothing) Then
                MyBase.Tables.Add(New dtNU_ListDataTable(ds.Tables("dtNU_List")))
            End If
            If (Not (ds.Tables("dtKorisnici")) Is Nothing) Then
                MyBase.Tables.Add(New dtKorisniciDataTable(ds.Tables("dtKorisnici")))
            End If
            If (Not (ds.Tables("dtPostavkeRacun")) Is Nothing) Then
                MyBase.Tables.Add(New dtPostavkeRacunDataTable(ds.Tables("dtPostavkeRacun")))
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
        Me.tabledtDB_POSTAVKE = CType(MyBase.Tables("dtDB_POSTAVKE"),dtDB_POSTAVKEDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtDB_POSTAVKE) Is Nothing) Then
                Me.tabledtDB_POSTAVKE.InitVars
            End If
        End If
        Me.tabledtNU_List = CType(MyBase.Tables("dtNU_List"),dtNU_ListDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtNU_List) Is Nothing) Then
                Me.tabledtNU_List.InitVars
            End If
        End If
        Me.tabledtKorisnici = CType(MyBase.Tables("dtKorisnici"),dtKorisniciDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtKorisnici) Is Nothing) Then
                Me.tabledtKorisnici.InitVars
            End If
        End If
        Me.tabledtPostavkeRacun = CType(MyBase.Tables("dtPostavkeRacun"),dtPostavkeRacunDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtPostavkeRacun) Is Nothing) Then
                Me.tabledtPostavkeRacun.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsPostavke"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsPostavke.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledtDB_POSTAVKE = New dtDB_POSTAVKEDataTable()
        MyBase.Tables.Add(Me.tabledtDB_POSTAVKE)
        Me.tabledtNU_List = New dtNU_ListDataTable()
        MyBase.Tables.Add(Me.tabledtNU_List)
        Me.tabledtKorisnici = New dtKorisniciDataTable()
        MyBase.Tables.Add(Me.tabledtKorisnici)
        Me.tabledtPostavkeRacun = New dtPostavkeRacunDataTable()
        MyBase.Tables.Add(Me.tabledtPostavkeRacun)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtDB_POSTAVKE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtNU_List() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtKorisnici() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtPostavkeRacun() As Boolean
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
        Dim ds as dsPostavke = New dsPostavke()
        Dim type as Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence as Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any as Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema as Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 as Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 as Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema as Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas as Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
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
    Partial Public Class dtDB_POSTAVKEDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtDB_POSTAVKERow)
        
        Private columnCOMPANY As Global.System.Data.DataColumn
        
        Private columnCOMPANY_DATA_B1 As Global.System.Data.DataColumn
        
        Private columnCOMPANY_DATA_B2 As Global.System.Data.DataColumn
        
        Private columnOFFER_DESCRIPTION As Global.System.Data.DataColumn
        
        Private columnBILL_DESCRIPTION As Global.System.Data.DataColumn
        
        Private columnFIN_ALLOW_PRICE_CHANGE As Global.System.Data.DataColumn
        
        Private columnFIN_ALLOW_SO_DELETE As Global.System.Data.DataColumn
        
        Private columnFIN_BILL_OFFSET As Global.System.Data.DataColumn
        
        Private columnBASE_PROGRAM_VERZIJA As Global.System.Data.DataColumn
        
        Private columnFIN_BILL_PREFIX As Global.System.Data.DataColumn
        
        Private columnFIN_BILL_SUFIX As Global.System.Data.DataColumn
        
        Private columnFIN_OFFER_PREFIX As Global.System.Data.DataColumn
        
        Private columnFIN_OFFER_SUFIX As Global.System.Data.DataColumn
        
        Private columnFIN_PRINT_LOGO As Global.System.Data.DataColumn
        
        Private columnFIN_PRINT_BARCODE As Global.System.Data.DataColumn
        
        Private columnFIN_HEADER_COLOR As Global.System.Data.DataColumn
        
        Private columnCOMPANY_LOGO As Global.System.Data.DataColumn
        
        Private columnFIN_ALLOW_PRINT_CONTACT_BILL As Global.System.Data.DataColumn
        
        Private columnFIN_HAVE_SELLER_ORDERS As Global.System.Data.DataColumn
        
        Private columnFIN_HAVE_RACUN_OTPREMNICA As Global.System.Data.DataColumn
        
        Private columnFIN_BILL_TYPE_ID As Global.System.Data.DataColumn
        
        Private columnSER_FIX_CONDITIONS As Global.System.Data.DataColumn
        
        Private columnSER_PRINT_BARCODE As Global.System.Data.DataColumn
        
        Private columnSER_MANDATORY_USER As Global.System.Data.DataColumn
        
        Private columnSER_VOZILA_PATH As Global.System.Data.DataColumn
        
        Private columnSER_NALOZI_PATH As Global.System.Data.DataColumn
        
        Private columnSER_BILL_CHOSED_OPTION As Global.System.Data.DataColumn
        
        Private columnSER_SKLADISTE_ID As Global.System.Data.DataColumn
        
        Private columnFIN_SO_WITHOUT_ITEMS As Global.System.Data.DataColumn
        
        Private columnFIN_PRINT_OFFER_USER_CREATED As Global.System.Data.DataColumn
        
        Private columnFIN_IS_IN_PDV As Global.System.Data.DataColumn
        
        Private columnFIN_FISKAL_ACTIVE As Global.System.Data.DataColumn
        
        Private columnFIN_AUTO_BLAGAJNA As Global.System.Data.DataColumn
        
        Private columnFIN_ARTICLI_STANJE As Global.System.Data.DataColumn
        
        Private columnFIN_LOGIN_POS_INDEX As Global.System.Data.DataColumn
        
        Private columnSET_SIFRA_ISPIS As Global.System.Data.DataColumn
        
        Private columnSET_SHOW_FOOTER_IK As Global.System.Data.DataColumn
        
        Private columnFIN_BILL_COMPANY_MANDATORY As Global.System.Data.DataColumn
        
        Private columnFIN_BILL_PRINT_BILL_LOCATION As Global.System.Data.DataColumn
        
        Private columnFIN_BILL_PRINT_BILL_TYPE As Global.System.Data.DataColumn
        
        Private columnFIN_AUTO_RABAT As Global.System.Data.DataColumn
        
        Private columnSYS_YEAR_CLOSED As Global.System.Data.DataColumn
        
        Private columnSYS_YEAR_CLOSED_ALLOW_EDIT As Global.System.Data.DataColumn
        
        Private columnSYS_NEW_SETUP_PATH As Global.System.Data.DataColumn
        
        Private columnFIN_SO_DOC_PATH As Global.System.Data.DataColumn
        
        Private columnSYS_HAVE_PP_MARZA As Global.System.Data.DataColumn
        
        Private columnSYS_PP_MARZA_DEFAULT_DESC As Global.System.Data.DataColumn
        
        Private columnFIN_CHECK_COMPANY_DATA As Global.System.Data.DataColumn
        
        Private columnFIN_CHECK_AVAILABILITY As Global.System.Data.DataColumn
        
        Private columnSYS_HAVE_PNP As Global.System.Data.DataColumn
        
        Private columnSER_IS_REGISTRACIJA_UNIQUE As Global.System.Data.DataColumn
        
        Private columnSER_IS_SASIJA_UNIQUE As Global.System.Data.DataColumn
        
        Private columnSER_USE_YEAR_IN_LABEL As Global.System.Data.DataColumn
        
        Private columnSER_HAVE_OPERACIJE As Global.System.Data.DataColumn
        
        Private columnFIN_NO_VP_IN_MP As Global.System.Data.DataColumn
        
        Private columnSYS_KOM_ALL_SKLADISTA As Global.System.Data.DataColumn
        
        Private columnDATE_LOCKED_TO As Global.System.Data.DataColumn
        
        Private columnBASE_VERZIJA_TELRAVO As Global.System.Data.DataColumn
        
        Private columnEVID_STROJEVI_PATH As Global.System.Data.DataColumn
        
        Private columnCRM_NOTE_PATH As Global.System.Data.DataColumn
        
        Private columnRM_OB_IZJAVA_PRODAVATELJA As Global.System.Data.DataColumn
        
        Private columnFIN_ARTICALS_PATH As Global.System.Data.DataColumn
        
        Private columnSER_HAVE_EVIDENCIJE As Global.System.Data.DataColumn
        
        Private columnFIN_HAVE_AMBALAZA As Global.System.Data.DataColumn
        
        Private columnFIN_DESC_FONT_SIZE As Global.System.Data.DataColumn
        
        Private columnTAX_VALUE As Global.System.Data.DataColumn
        
        Private columnBS_NAZIV As Global.System.Data.DataColumn
        
        Private columnIMG_LOGO As Global.System.Data.DataColumn
        
        Private columnHEADER_COLOR As Global.System.Data.DataColumn
        
        Private columnRCPT_ISPORUCITELJ_NAZIV As Global.System.Data.DataColumn
        
        Private columnRCPT_ISPORUCITELJ_SIFRA As Global.System.Data.DataColumn
        
        Private columnCompanyName As Global.System.Data.DataColumn
        
        Private columnOIB As Global.System.Data.DataColumn
        
        Private columnCOMPANY_MB As Global.System.Data.DataColumn
        
        Private columnACCOUNT_NUMBER As Global.System.Data.DataColumn
        
        Private columnADDRES_STREET As Global.System.Data.DataColumn
        
        Private columnADDRESS_CITY As Global.System.Data.DataColumn
        
        Private columnFIN_HAVE_HZZO_RECEPTI As Global.System.Data.DataColumn
        
        Private columnRCPT_POMAGALO_TAX_VALUE As Global.System.Data.DataColumn
        
        Private columnRCPT_NP_VISE As Global.System.Data.DataColumn
        
        Private columnRCPT_NP_HZZO As Global.System.Data.DataColumn
        
        Private columnRCPT_HZZO_CompanyName As Global.System.Data.DataColumn
        
        Private columnRCPT_SIFRA_NADLEZNE_ISPOSTAVE As Global.System.Data.DataColumn
        
        Private columnFIN_PRINT_PROMET_BLAGAJNICI As Global.System.Data.DataColumn
        
        Private columnFIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND As Global.System.Data.DataColumn
        
        Private columnFIN_PODRUZNICA_PRINT As Global.System.Data.DataColumn
        
        Private columnBASE_CONVERSION_FIX_VALUE As Global.System.Data.DataColumn
        
        Private columnBASE_VALUTA As Global.System.Data.DataColumn
        
        Private columnBASE_CONVERSION_FIX_DESCRIPTION As Global.System.Data.DataColumn
        
        Private columnBASE_CONVERSION_SHOW_INFO As Global.System.Data.DataColumn
        
        Private columnBASE_CONVERSION_VALUTA As Global.System.Data.DataColumn
        
        Private columnBASE_CONVERSION_FIX_DESCRIPTION_SHORT As Global.System.Data.DataColumn
        
        Private columnFIN_DECLARATION_PRINT_BARCODE As Global.System.Data.DataColumn
        
        Private columnBASE_VALUTA_ISO As Global.System.Data.DataColumn
        
        Private columnFIN_OFFER_DESCRIPTION_EUR As Global.System.Data.DataColumn
        
        Private columnSER_STATUS_CHECK_URL As Global.System.Data.DataColumn
        
        Private columnRM_OBLIGATORY_FILD_INSERT As Global.System.Data.DataColumn
        
        Private columnRM_OBLIGATORY_FILD_NAME As Global.System.Data.DataColumn
        
        Private columnSER_PRINT_HEADER As Global.System.Data.DataColumn
        
        Private columnSER_NALAZ_ANAMNEZA_HEADER_TEXT As Global.System.Data.DataColumn
        
        Private columnSER_PRINT_TITLE_NALAZ As Global.System.Data.DataColumn
        
        Private columnFIN_HAVE_NAPOJNICE As Global.System.Data.DataColumn
        
        Private columnSER_PRINT_KPD_ON_RN As Global.System.Data.DataColumn
        
        Private columnFIN_IS_OBRACUN_PO_NAPLATI As Global.System.Data.DataColumn
        
        Private columnSET_SIFRA_ISPIS_PON As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtDB_POSTAVKE"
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
        Public ReadOnly Property COMPANYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPANY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property COMPANY_DATA_B1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPANY_DATA_B1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property COMPANY_DATA_B2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPANY_DATA_B2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OFFER_DESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOFFER_DESCRIPTION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BILL_DESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBILL_DESCRIPTION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FIN_ALLOW_PRICE_CHANGEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_ALLOW_PRICE_CHANGE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FIN_ALLOW_SO_DELETEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_ALLOW_SO_DELETE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FIN_BILL_OFFSETColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_BILL_OFFSET
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BASE_PROGRAM_VERZIJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBASE_PROGRAM_VERZIJA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FIN_BILL_PREFIXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_BILL_PREFIX
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtDB_POSTAVKERowChanging As dtDB_POSTAVKERowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtDB_POSTAVKERowChanged As dtDB_POSTAVKERowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtDB_POSTAVKERowDeleting As dtDB_POSTAVKERowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtDB_POSTAVKERowDeleted As dtDB_POSTAVKERowChangeEventHandler
        
    End Class
    
End Class
