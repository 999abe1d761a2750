Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsTask"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsTask
    Inherits Global.System.Data.DataSet
    
    Private tabledtPROJECT_TASK As dtPROJECT_TASKDataTable
    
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
            If (Not (ds.Tables("dtPROJECT_TASK")) Is Nothing) Then
                MyBase.Tables.Add(New dtPROJECT_TASKDataTable(ds.Tables("dtPROJECT_TASK")))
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
    Public ReadOnly Property dtPROJECT_TASK() As dtPROJECT_TASKDataTable
        Get
            Return Me.tabledtPROJECT_TASK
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
        Dim cln As dsTask = CType(MyBase.Clone,dsTask)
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
            If (Not (ds.Tables("dtPROJECT_TASK")) Is Nothing) Then
                MyBase.Tables.Add(New dtPROJECT_TASKDataTable(ds.Tables("dtPROJECT_TASK")))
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
        Me.tabledtPROJECT_TASK = CType(MyBase.Tables("dtPROJECT_TASK"),dtPROJECT_TASKDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtPROJECT_TASK) Is Nothing) Then
                Me.tabledtPROJECT_TASK.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsTask"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsTask.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledtPROJECT_TASK = New dtPROJECT_TASKDataTable()
        MyBase.Tables.Add(Me.tabledtPROJECT_TASK)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtPROJECT_TASK() As Boolean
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
        Dim ds As dsTask = New dsTask()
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
    Public Class dtPROJECT_TASKDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtPROJECT_TASKRow)
        
        Private columnPT_ID As Global.System.Data.DataColumn
        
        Private columnPT_PROJ_ID As Global.System.Data.DataColumn
        
        Private columnPT_NAZIV As Global.System.Data.DataColumn
        
        Private columnPT_DATE_START As Global.System.Data.DataColumn
        
        Private columnPT_DATE_END As Global.System.Data.DataColumn
        
        Private columnPT_PERCENTAGE As Global.System.Data.DataColumn
        
        Private columnPT_DATE_FINISHED As Global.System.Data.DataColumn
        
        Private columnPT_DATE_ODOBRENJA As Global.System.Data.DataColumn
        
        Private columnPT_TASK_PLANED_HOURS As Global.System.Data.DataColumn
        
        Private columnPT_PLANED_BUDGET As Global.System.Data.DataColumn
        
        Private columnPT_PLANED_INCOME As Global.System.Data.DataColumn
        
        Private columnPT_DESCRIPTION As Global.System.Data.DataColumn
        
        Private columnPF_NAZIV As Global.System.Data.DataColumn
        
        Private columnUserAsign As Global.System.Data.DataColumn
        
        Private columnPROJ_NAZIV As Global.System.Data.DataColumn
        
        Private columnSUM_PLANED_HOURS As Global.System.Data.DataColumn
        
        Private columnSUM_HOURS As Global.System.Data.DataColumn
        
        Private columnSUM_HOURS_VALUE As Global.System.Data.DataColumn
        
        Private columnPT_PF_ID As Global.System.Data.DataColumn
        
        Private columnNETTO_EXPENSES As Global.System.Data.DataColumn
        
        Private columnNETTO_INCOM As Global.System.Data.DataColumn
        
        Private columnNETTO_EXPENSES_PLUS_HOURS_VALUE As Global.System.Data.DataColumn
        
        Private columnDataColumn4 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtPROJECT_TASK"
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
        Public ReadOnly Property PT_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPT_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PT_PROJ_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPT_PROJ_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PT_NAZIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPT_NAZIV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PT_DATE_STARTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPT_DATE_START
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PT_DATE_ENDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPT_DATE_END
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PT_PERCENTAGEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPT_PERCENTAGE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PT_DATE_FINISHEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPT_DATE_FINISHED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PT_DATE_ODOBRENJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPT_DATE_ODOBRENJA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PT_TASK_PLANED_HOURSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPT_TASK_PLANED_HOURS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PT_PLANED_BUDGETColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPT_PLANED_BUDGET
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PT_PLANED_INCOMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPT_PLANED_INCOME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PT_DESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPT_DESCRIPTION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PF_NAZIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPF_NAZIV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UserAsignColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserAsign
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PROJ_NAZIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPROJ_NAZIV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SUM_PLANED_HOURSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PLANED_HOURS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SUM_HOURSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_HOURS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SUM_HOURS_VALUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_HOURS_VALUE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PT_PF_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPT_PF_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NETTO_EXPENSESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNETTO_EXPENSES
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NETTO_INCOMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNETTO_INCOM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NETTO_EXPENSES_PLUS_HOURS_VALUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNETTO_EXPENSES_PLUS_HOURS_VALUE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DataColumn4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn4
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtPROJECT_TASKRow
            Get
                Return CType(Me.Rows(index),dtPROJECT_TASKRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtPROJECT_TASKRowChanging As dtPROJECT_TASKRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtPROJECT_TASKRowChanged As dtPROJECT_TASKRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtPROJECT_TASKRowDeleting As dtPROJECT_TASKRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtPROJECT_TASKRowDeleted As dtPROJECT_TASKRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddtPROJECT_TASKRow(ByVal row As dtPROJECT_TASKRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtPROJECT_TASKRow( _
                    ByVal PT_ID As String,  _
                    ByVal PT_PROJ_ID As String,  _
                    ByVal PT_NAZIV As String,  _
                    ByVal PT_DATE_START As String,  _
                    ByVal PT_DATE_END As String,  _
                    ByVal PT_PERCENTAGE As String,  _
                    ByVal PT_DATE_FINISHED As String,  _
                    ByVal PT_DATE_ODOBRENJA As String,  _
                    ByVal PT_TASK_PLANED_HOURS As String,  _
                    ByVal PT_PLANED_BUDGET As String,  _
                    ByVal PT_PLANED_INCOME As String,  _
                    ByVal PT_DESCRIPTION As String,  _
                    ByVal PF_NAZIV As String,  _
                    ByVal UserAsign As String,  _
                    ByVal PROJ_NAZIV As String,  _
                    ByVal SUM_PLANED_HOURS As String,  _
                    ByVal SUM_HOURS As String,  _
                    ByVal SUM_HOURS_VALUE As String,  _
                    ByVal PT_PF_ID As String,  _
                    ByVal NETTO_EXPENSES As String,  _
                    ByVal NETTO_INCOM As String,  _
                    ByVal NETTO_EXPENSES_PLUS_HOURS_VALUE As String,  _
                    ByVal DataColumn4 As String) As dtPROJECT_TASKRow
            Dim rowdtPROJECT_TASKRow As dtPROJECT_TASKRow = CType(Me.NewRow,dtPROJECT_TASKRow)
            Dim columnValuesArray() As Object = New Object() {PT_ID, PT_PROJ_ID, PT_NAZIV, PT_DATE_START, PT_DATE_END, PT_PERCENTAGE, PT_DATE_FINISHED, PT_DATE_ODOBRENJA, PT_TASK_PLANED_HOURS, PT_PLANED_BUDGET, PT_PLANED_INCOME, PT_DESCRIPTION, PF_NAZIV, UserAsign, PROJ_NAZIV, SUM_PLANED_HOURS, SUM_HOURS, SUM_HOURS_VALUE, PT_PF_ID, NETTO_EXPENSES, NETTO_INCOM, NETTO_EXPENSES_PLUS_HOURS_VALUE, DataColumn4}
            rowdtPROJECT_TASKRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtPROJECT_TASKRow)
            Return rowdtPROJECT_TASKRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtPROJECT_TASKDataTable = CType(MyBase.Clone,dtPROJECT_TASKDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtPROJECT_TASKDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnPT_ID = MyBase.Columns("PT_ID")
            Me.columnPT_PROJ_ID = MyBase.Columns("PT_PROJ_ID")
            Me.columnPT_NAZIV = MyBase.Columns("PT_NAZIV")
            Me.columnPT_DATE_START = MyBase.Columns("PT_DATE_START")
            Me.columnPT_DATE_END = MyBase.Columns("PT_DATE_END")
            Me.columnPT_PERCENTAGE = MyBase.Columns("PT_PERCENTAGE")
            Me.columnPT_DATE_FINISHED = MyBase.Columns("PT_DATE_FINISHED")
            Me.columnPT_DATE_ODOBRENJA = MyBase.Columns("PT_DATE_ODOBRENJA")
            Me.columnPT_TASK_PLANED_HOURS = MyBase.Columns("PT_TASK_PLANED_HOURS")
            Me.columnPT_PLANED_BUDGET = MyBase.Columns("PT_PLANED_BUDGET")
            Me.columnPT_PLANED_INCOME = MyBase.Columns("PT_PLANED_INCOME")
            Me.columnPT_DESCRIPTION = MyBase.Columns("PT_DESCRIPTION")
            Me.columnPF_NAZIV = MyBase.Columns("PF_NAZIV")
            Me.columnUserAsign = MyBase.Columns("UserAsign")
            Me.columnPROJ_NAZIV = MyBase.Columns("PROJ_NAZIV")
            Me.columnSUM_PLANED_HOURS = MyBase.Columns("SUM_PLANED_HOURS")
            Me.columnSUM_HOURS = MyBase.Columns("SUM_HOURS")
            Me.columnSUM_HOURS_VALUE = MyBase.Columns("SUM_HOURS_VALUE")
            Me.columnPT_PF_ID = MyBase.Columns("PT_PF_ID")
            Me.columnNETTO_EXPENSES = MyBase.Columns("NETTO_EXPENSES")
            Me.columnNETTO_INCOM = MyBase.Columns("NETTO_INCOM")
            Me.columnNETTO_EXPENSES_PLUS_HOURS_VALUE = MyBase.Columns("NETTO_EXPENSES_PLUS_HOURS_VALUE")
            Me.columnDataColumn4 = MyBase.Columns("DataColumn4")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnPT_ID = New Global.System.Data.DataColumn("PT_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPT_ID)
            Me.columnPT_PROJ_ID = New Global.System.Data.DataColumn("PT_PROJ_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPT_PROJ_ID)
            Me.columnPT_NAZIV = New Global.System.Data.DataColumn("PT_NAZIV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPT_NAZIV)
            Me.columnPT_DATE_START = New Global.System.Data.DataColumn("PT_DATE_START", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPT_DATE_START)
            Me.columnPT_DATE_END = New Global.System.Data.DataColumn("PT_DATE_END", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPT_DATE_END)
            Me.columnPT_PERCENTAGE = New Global.System.Data.DataColumn("PT_PERCENTAGE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPT_PERCENTAGE)
            Me.columnPT_DATE_FINISHED = New Global.System.Data.DataColumn("PT_DATE_FINISHED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPT_DATE_FINISHED)
            Me.columnPT_DATE_ODOBRENJA = New Global.System.Data.DataColumn("PT_DATE_ODOBRENJA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPT_DATE_ODOBRENJA)
            Me.columnPT_TASK_PLANED_HOURS = New Global.System.Data.DataColumn("PT_TASK_PLANED_HOURS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPT_TASK_PLANED_HOURS)
            Me.columnPT_PLANED_BUDGET = New Global.System.Data.DataColumn("PT_PLANED_BUDGET", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPT_PLANED_BUDGET)
            Me.columnPT_PLANED_INCOME = New Global.System.Data.DataColumn("PT_PLANED_INCOME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPT_PLANED_INCOME)
            Me.columnPT_DESCRIPTION = New Global.System.Data.DataColumn("PT_DESCRIPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPT_DESCRIPTION)
            Me.columnPF_NAZIV = New Global.System.Data.DataColumn("PF_NAZIV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPF_NAZIV)
            Me.columnUserAsign = New Global.System.Data.DataColumn("UserAsign", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserAsign)
            Me.columnPROJ_NAZIV = New Global.System.Data.DataColumn("PROJ_NAZIV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPROJ_NAZIV)
            Me.columnSUM_PLANED_HOURS = New Global.System.Data.DataColumn("SUM_PLANED_HOURS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PLANED_HOURS)
            Me.columnSUM_HOURS = New Global.System.Data.DataColumn("SUM_HOURS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_HOURS)
            Me.columnSUM_HOURS_VALUE = New Global.System.Data.DataColumn("SUM_HOURS_VALUE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_HOURS_VALUE)
            Me.columnPT_PF_ID = New Global.System.Data.DataColumn("PT_PF_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPT_PF_ID)
            Me.columnNETTO_EXPENSES = New Global.System.Data.DataColumn("NETTO_EXPENSES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNETTO_EXPENSES)
            Me.columnNETTO_INCOM = New Global.System.Data.DataColumn("NETTO_INCOM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNETTO_INCOM)
            Me.columnNETTO_EXPENSES_PLUS_HOURS_VALUE = New Global.System.Data.DataColumn("NETTO_EXPENSES_PLUS_HOURS_VALUE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNETTO_EXPENSES_PLUS_HOURS_VALUE)
            Me.columnDataColumn4 = New Global.System.Data.DataColumn("DataColumn4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn4)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdtPROJECT_TASKRow() As dtPROJECT_TASKRow
            Return CType(Me.NewRow,dtPROJECT_TASKRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtPROJECT_TASKRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtPROJECT_TASKRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtPROJECT_TASKRowChanged(Me, New dtPROJECT_TASKRowChangeEvent(CType(e.Row,dtPROJECT_TASKRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtPROJECT_TASKRowChanging(Me, New dtPROJECT_TASKRowChangeEvent(CType(e.Row,dtPROJECT_TASKRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtPROJECT_TASKRowDeleted(Me, New dtPROJECT_TASKRowChangeEvent(CType(e.Row,dtPROJECT_TASKRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtPROJECT_TASKRowDeleting(Me, New dtPROJECT_TASKRowChangeEvent(CType(e.Row,dtPROJECT_TASKRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedtPROJECT_TASKRow(ByVal row As dtPROJECT_TASKRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsTask = New dsTask()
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
            attribute2.FixedValue = "dtPROJECT_TASKDataTable"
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
    Public Class dtPROJECT_TASKRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtPROJECT_TASK As dtPROJECT_TASKDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtPROJECT_TASK = CType(Me.Table,dtPROJECT_TASKDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PT_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.PT_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PT_ID' in table 'dtPROJECT_TASK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.PT_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PT_PROJ_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.PT_PROJ_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PT_PROJ_ID' in table 'dtPROJECT_TASK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.PT_PROJ_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PT_NAZIV() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.PT_NAZIVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PT_NAZIV' in table 'dtPROJECT_TASK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.PT_NAZIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PT_DATE_START() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.PT_DATE_STARTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PT_DATE_START' in table 'dtPROJECT_TASK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.PT_DATE_STARTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PT_DATE_END() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.PT_DATE_ENDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PT_DATE_END' in table 'dtPROJECT_TASK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.PT_DATE_ENDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PT_PERCENTAGE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.PT_PERCENTAGEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PT_PERCENTAGE' in table 'dtPROJECT_TASK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.PT_PERCENTAGEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PT_DATE_FINISHED() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.PT_DATE_FINISHEDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PT_DATE_FINISHED' in table 'dtPROJECT_TASK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.PT_DATE_FINISHEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PT_DATE_ODOBRENJA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.PT_DATE_ODOBRENJAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PT_DATE_ODOBRENJA' in table 'dtPROJECT_TASK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.PT_DATE_ODOBRENJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PT_TASK_PLANED_HOURS() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.PT_TASK_PLANED_HOURSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PT_TASK_PLANED_HOURS' in table 'dtPROJECT_TASK' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.PT_TASK_PLANED_HOURSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PT_PLANED_BUDGET() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.PT_PLANED_BUDGETColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PT_PLANED_BUDGET' in table 'dtPROJECT_TASK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.PT_PLANED_BUDGETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PT_PLANED_INCOME() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.PT_PLANED_INCOMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PT_PLANED_INCOME' in table 'dtPROJECT_TASK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.PT_PLANED_INCOMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PT_DESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.PT_DESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PT_DESCRIPTION' in table 'dtPROJECT_TASK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.PT_DESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PF_NAZIV() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.PF_NAZIVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PF_NAZIV' in table 'dtPROJECT_TASK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.PF_NAZIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UserAsign() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.UserAsignColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserAsign' in table 'dtPROJECT_TASK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.UserAsignColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PROJ_NAZIV() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.PROJ_NAZIVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PROJ_NAZIV' in table 'dtPROJECT_TASK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.PROJ_NAZIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SUM_PLANED_HOURS() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.SUM_PLANED_HOURSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SUM_PLANED_HOURS' in table 'dtPROJECT_TASK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.SUM_PLANED_HOURSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SUM_HOURS() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.SUM_HOURSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SUM_HOURS' in table 'dtPROJECT_TASK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.SUM_HOURSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SUM_HOURS_VALUE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.SUM_HOURS_VALUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SUM_HOURS_VALUE' in table 'dtPROJECT_TASK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.SUM_HOURS_VALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PT_PF_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.PT_PF_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PT_PF_ID' in table 'dtPROJECT_TASK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.PT_PF_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NETTO_EXPENSES() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.NETTO_EXPENSESColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NETTO_EXPENSES' in table 'dtPROJECT_TASK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.NETTO_EXPENSESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NETTO_INCOM() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.NETTO_INCOMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NETTO_INCOM' in table 'dtPROJECT_TASK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.NETTO_INCOMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NETTO_EXPENSES_PLUS_HOURS_VALUE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.NETTO_EXPENSES_PLUS_HOURS_VALUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NETTO_EXPENSES_PLUS_HOURS_VALUE' in table 'dtPROJECT_TASK'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.NETTO_EXPENSES_PLUS_HOURS_VALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DataColumn4() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtPROJECT_TASK.DataColumn4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn4' in table 'dtPROJECT_TASK' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtPROJECT_TASK.DataColumn4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPT_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.PT_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPT_IDNull()
            Me(Me.tabledtPROJECT_TASK.PT_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPT_PROJ_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.PT_PROJ_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPT_PROJ_IDNull()
            Me(Me.tabledtPROJECT_TASK.PT_PROJ_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPT_NAZIVNull() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.PT_NAZIVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPT_NAZIVNull()
            Me(Me.tabledtPROJECT_TASK.PT_NAZIVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPT_DATE_STARTNull() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.PT_DATE_STARTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPT_DATE_STARTNull()
            Me(Me.tabledtPROJECT_TASK.PT_DATE_STARTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPT_DATE_ENDNull() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.PT_DATE_ENDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPT_DATE_ENDNull()
            Me(Me.tabledtPROJECT_TASK.PT_DATE_ENDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPT_PERCENTAGENull() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.PT_PERCENTAGEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPT_PERCENTAGENull()
            Me(Me.tabledtPROJECT_TASK.PT_PERCENTAGEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPT_DATE_FINISHEDNull() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.PT_DATE_FINISHEDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPT_DATE_FINISHEDNull()
            Me(Me.tabledtPROJECT_TASK.PT_DATE_FINISHEDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPT_DATE_ODOBRENJANull() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.PT_DATE_ODOBRENJAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPT_DATE_ODOBRENJANull()
            Me(Me.tabledtPROJECT_TASK.PT_DATE_ODOBRENJAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPT_TASK_PLANED_HOURSNull() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.PT_TASK_PLANED_HOURSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPT_TASK_PLANED_HOURSNull()
            Me(Me.tabledtPROJECT_TASK.PT_TASK_PLANED_HOURSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPT_PLANED_BUDGETNull() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.PT_PLANED_BUDGETColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPT_PLANED_BUDGETNull()
            Me(Me.tabledtPROJECT_TASK.PT_PLANED_BUDGETColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPT_PLANED_INCOMENull() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.PT_PLANED_INCOMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPT_PLANED_INCOMENull()
            Me(Me.tabledtPROJECT_TASK.PT_PLANED_INCOMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPT_DESCRIPTIONNull() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.PT_DESCRIPTIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPT_DESCRIPTIONNull()
            Me(Me.tabledtPROJECT_TASK.PT_DESCRIPTIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPF_NAZIVNull() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.PF_NAZIVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPF_NAZIVNull()
            Me(Me.tabledtPROJECT_TASK.PF_NAZIVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUserAsignNull() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.UserAsignColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUserAsignNull()
            Me(Me.tabledtPROJECT_TASK.UserAsignColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPROJ_NAZIVNull() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.PROJ_NAZIVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPROJ_NAZIVNull()
            Me(Me.tabledtPROJECT_TASK.PROJ_NAZIVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSUM_PLANED_HOURSNull() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.SUM_PLANED_HOURSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSUM_PLANED_HOURSNull()
            Me(Me.tabledtPROJECT_TASK.SUM_PLANED_HOURSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSUM_HOURSNull() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.SUM_HOURSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSUM_HOURSNull()
            Me(Me.tabledtPROJECT_TASK.SUM_HOURSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSUM_HOURS_VALUENull() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.SUM_HOURS_VALUEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSUM_HOURS_VALUENull()
            Me(Me.tabledtPROJECT_TASK.SUM_HOURS_VALUEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPT_PF_IDNull() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.PT_PF_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPT_PF_IDNull()
            Me(Me.tabledtPROJECT_TASK.PT_PF_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNETTO_EXPENSESNull() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.NETTO_EXPENSESColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNETTO_EXPENSESNull()
            Me(Me.tabledtPROJECT_TASK.NETTO_EXPENSESColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNETTO_INCOMNull() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.NETTO_INCOMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNETTO_INCOMNull()
            Me(Me.tabledtPROJECT_TASK.NETTO_INCOMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNETTO_EXPENSES_PLUS_HOURS_VALUENull() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.NETTO_EXPENSES_PLUS_HOURS_VALUEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNETTO_EXPENSES_PLUS_HOURS_VALUENull()
            Me(Me.tabledtPROJECT_TASK.NETTO_EXPENSES_PLUS_HOURS_VALUEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDataColumn4Null() As Boolean
            Return Me.IsNull(Me.tabledtPROJECT_TASK.DataColumn4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDataColumn4Null()
            Me(Me.tabledtPROJECT_TASK.DataColumn4Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class dtPROJECT_TASKRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dtPROJECT_TASKRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As dtPROJECT_TASKRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As dtPROJECT_TASKRow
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
    Public Delegate Sub dtPROJECT_TASKRowChangeEventHandler(ByVal sender As Object, ByVal e As dtPROJECT_TASKRowChangeEvent)
End Class
