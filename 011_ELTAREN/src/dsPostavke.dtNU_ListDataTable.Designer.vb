Option Strict Off
Option Explicit On

Partial Public Class dsPostavke
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtDB_POSTAVKEDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtDB_POSTAVKERow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsPostavke = New dsPostavke()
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
            attribute2.FixedValue = "dtDB_POSTAVKEDataTable"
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
    Partial Public Class dtNU_ListDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtNU_ListRow)
        
        Private columnRETURN_VALUE As Global.System.Data.DataColumn
        
        Private columnNU_ID As Global.System.Data.DataColumn
        
        Private columnNU_NAME As Global.System.Data.DataColumn
        
        Private columnPP_ID As Global.System.Data.DataColumn
        
        Private columnPP_NAZIV As Global.System.Data.DataColumn
        
        Private columnPP_UUID As Global.System.Data.DataColumn
        
        Private columnPP_VRIJEME_SLANJA As Global.System.Data.DataColumn
        
        Private columnPP_OIB As Global.System.Data.DataColumn
        
        Private columnPP_OZNAKA As Global.System.Data.DataColumn
        
        Private columnPP_ADR_ULICA As Global.System.Data.DataColumn
        
        Private columnPP_ADR_KUCNI_BROJ As Global.System.Data.DataColumn
        
        Private columnPP_ADR_DODATAK_BROJU As Global.System.Data.DataColumn
        
        Private columnPP_ADR_BROJ_POSTE As Global.System.Data.DataColumn
        
        Private columnPP_ADR_NASELJE As Global.System.Data.DataColumn
        
        Private columnPP_ADR_OPCINA As Global.System.Data.DataColumn
        
        Private columnPP_RADNO_VRIJEME As Global.System.Data.DataColumn
        
        Private columnPP_DATUM_POCETKA As Global.System.Data.DataColumn
        
        Private columnPP_OZNAKA_ZATVARANJA As Global.System.Data.DataColumn
        
        Private columnPP_SPEC_NAMJENA As Global.System.Data.DataColumn
        
        Private columnPP_ACTIVE As Global.System.Data.DataColumn
        
        Private columnPP_ADR_OSTALI_TIP As Global.System.Data.DataColumn
        
        Private columnPP_SLJEDIVOST As Global.System.Data.DataColumn
        
        Private columnPP_SIFRA As Global.System.Data.DataColumn
        
        Private columnNU_AUTO_POLOG As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtNU_List"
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
        Public ReadOnly Property RETURN_VALUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRETURN_VALUE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NU_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNU_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NU_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNU_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PP_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPP_ID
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
        Public ReadOnly Property PP_UUIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPP_UUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PP_VRIJEME_SLANJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPP_VRIJEME_SLANJA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PP_OIBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPP_OIB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PP_OZNAKAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPP_OZNAKA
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
        Public ReadOnly Property PP_ADR_KUCNI_BROJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPP_ADR_KUCNI_BROJ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PP_ADR_DODATAK_BROJUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPP_ADR_DODATAK_BROJU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PP_ADR_BROJ_POSTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPP_ADR_BROJ_POSTE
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
        Public ReadOnly Property PP_ADR_OPCINAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPP_ADR_OPCINA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PP_RADNO_VRIJEMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPP_RADNO_VRIJEME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PP_DATUM_POCETKAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPP_DATUM_POCETKA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PP_OZNAKA_ZATVARANJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPP_OZNAKA_ZATVARANJA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PP_SPEC_NAMJENAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPP_SPEC_NAMJENA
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
        Public ReadOnly Property PP_ADR_OSTALI_TIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPP_ADR_OSTALI_TIP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PP_SLJEDIVOSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPP_SLJEDIVOST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PP_SIFRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPP_SIFRA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NU_AUTO_POLOGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNU_AUTO_POLOG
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtNU_ListRow
            Get
                Return CType(Me.Rows(index),dtNU_ListRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtNU_ListRowChanging As dtNU_ListRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtNU_ListRowChanged As dtNU_ListRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtNU_ListRowDeleting As dtNU_ListRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtNU_ListRowDeleted As dtNU_ListRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddtNU_ListRow(ByVal row As dtNU_ListRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtNU_ListRow( _
                    ByVal RETURN_VALUE As String,  _
                    ByVal NU_ID As String,  _
                    ByVal NU_NAME As String,  _
                    ByVal PP_ID As String,  _
                    ByVal PP_NAZIV As String,  _
                    ByVal PP_UUID As String,  _
                    ByVal PP_VRIJEME_SLANJA As String,  _
                    ByVal PP_OIB As String,  _
                    ByVal PP_OZNAKA As String,  _
                    ByVal PP_ADR_ULICA As String,  _
                    ByVal PP_ADR_KUCNI_BROJ As String,  _
                    ByVal PP_ADR_DODATAK_BROJU As String,  _
                    ByVal PP_ADR_BROJ_POSTE As String,  _
                    ByVal PP_ADR_NASELJE As String,  _
                    ByVal PP_ADR_OPCINA As String,  _
                    ByVal PP_RADNO_VRIJEME As String,  _
                    ByVal PP_DATUM_POCETKA As String,  _
                    ByVal PP_OZNAKA_ZATVARANJA As String,  _
                    ByVal PP_SPEC_NAMJENA As String,  _
                    ByVal PP_ACTIVE As String,  _
                    ByVal PP_ADR_OSTALI_TIP As String,  _
                    ByVal PP_SLJEDIVOST As String,  _
                    ByVal PP_SIFRA As String,  _
                    ByVal NU_AUTO_POLOG As String) As dtNU_ListRow
            Dim rowdtNU_ListRow As dtNU_ListRow = CType(Me.NewRow,dtNU_ListRow)
            Dim columnValuesArray() As Object = New Object() {RETURN_VALUE, NU_ID, NU_NAME, PP_ID, PP_NAZIV, PP_UUID, PP_VRIJEME_SLANJA, PP_OIB, PP_OZNAKA, PP_ADR_ULICA, PP_ADR_KUCNI_BROJ, PP_ADR_DODATAK_BROJU, PP_ADR_BROJ_POSTE, PP_ADR_NASELJE, PP_ADR_OPCINA, PP_RADNO_VRIJEME, PP_DATUM_POCETKA, PP_OZNAKA_ZATVARANJA, PP_SPEC_NAMJENA, PP_ACTIVE, PP_ADR_OSTALI_TIP, PP_SLJEDIVOST, PP_SIFRA, NU_AUTO_POLOG}
            rowdtNU_ListRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtNU_ListRow)
            Return rowdtNU_ListRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtNU_ListDataTable = CType(MyBase.Clone,dtNU_ListDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtNU_ListDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnRETURN_VALUE = MyBase.Columns("RETURN_VALUE")
            Me.columnNU_ID = MyBase.Columns("NU_ID")
            Me.columnNU_NAME = MyBase.Columns("NU_NAME")
            Me.columnPP_ID = MyBase.Columns("PP_ID")
            Me.columnPP_NAZIV = MyBase.Columns("PP_NAZIV")
            Me.columnPP_UUID = MyBase.Columns("PP_UUID")
            Me.columnPP_VRIJEME_SLANJA = MyBase.Columns("PP_VRIJEME_SLANJA")
            Me.columnPP_OIB = MyBase.Columns("PP_OIB")
            Me.columnPP_OZNAKA = MyBase.Columns("PP_OZNAKA")
            Me.columnPP_ADR_ULICA = MyBase.Columns("PP_ADR_ULICA")
            Me.columnPP_ADR_KUCNI_BROJ = MyBase.Columns("PP_ADR_KUCNI_BROJ")
            Me.columnPP_ADR_DODATAK_BROJU = MyBase.Columns("PP_ADR_DODATAK_BROJU")
            Me.columnPP_ADR_BROJ_POSTE = MyBase.Columns("PP_ADR_BROJ_POSTE")
            Me.columnPP_ADR_NASELJE = MyBase.Columns("PP_ADR_NASELJE")
            Me.columnPP_ADR_OPCINA = MyBase.Columns("PP_ADR_OPCINA")
            Me.columnPP_RADNO_VRIJEME = MyBase.Columns("PP_RADNO_VRIJEME")
            Me.columnPP_DATUM_POCETKA = MyBase.Columns("PP_DATUM_POCETKA")
            Me.columnPP_OZNAKA_ZATVARANJA = MyBase.Columns("PP_OZNAKA_ZATVARANJA")
            Me.columnPP_SPEC_NAMJENA = MyBase.Columns("PP_SPEC_NAMJENA")
            Me.columnPP_ACTIVE = MyBase.Columns("PP_ACTIVE")
            Me.columnPP_ADR_OSTALI_TIP = MyBase.Columns("PP_ADR_OSTALI_TIP")
            Me.columnPP_SLJEDIVOST = MyBase.Columns("PP_SLJEDIVOST")
            Me.columnPP_SIFRA = MyBase.Columns("PP_SIFRA")
            Me.columnNU_AUTO_POLOG = MyBase.Columns("NU_AUTO_POLOG")
        End Sub
        
    End Class
    
End Class
