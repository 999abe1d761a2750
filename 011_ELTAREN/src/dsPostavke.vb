' Defines a typed DataSet whose nested table and row classes give named, string-typed access to
' settings columns. The dtPostavkeRacunDataTable part builds its fourteen String columns in
' InitClass and keeps a field reference to each. It re-reads those references by name in InitVars,
' so after Clone the fields point at the copy's columns rather than the source's. Rows are created
' through NewRow, which the framework routes to NewRowFromBuilder, and each of the four row
' notifications is forwarded as a typed event after the base handler runs. GetTypedTableSchema
' describes the table for XML schema export and registers the dataset schema only when no
' byte-identical schema is already held. dtDB_POSTAVKERow reads and writes its cells through the
' column objects of its owning table.
Partial Public Class dsPostavke
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtPostavkeRacunDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtPostavkeRacunRow)
        
        ''' <summary>
        ''' Each of these fourteen DataColumn fields caches one column of this table, so cells can
        ''' be indexed by column object instead of by name. InitClass assigns them when it builds
        ''' the schema, and InitVars reassigns them from the existing Columns collection. A name in
        ''' InitVars must match the one in InitClass exactly, because a DataColumnCollection lookup
        ''' by a missing name yields Nothing.
        ''' </summary>
        Private columnFIN_SHOW_ON_BILL_BARCOD As Global.System.Data.DataColumn
        
        Private columnFIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA As Global.System.Data.DataColumn
        
        Private columnFIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND As Global.System.Data.DataColumn
        
        Private columnBASE_CONVERSION_FIX_VALUE As Global.System.Data.DataColumn
        
        Private columnBASE_CONVERSION_FIX_DESCRIPTION As Global.System.Data.DataColumn
        
        Private columnBASE_CONVERSION_SHOW_INFO As Global.System.Data.DataColumn
        
        Private columnBASE_CONVERSION_VALUTA As Global.System.Data.DataColumn
        
        Private columnBASE_VALUTA As Global.System.Data.DataColumn
        
        Private columnBASE_CONVERSION_FIX_DESCRIPTION_SHORT As Global.System.Data.DataColumn
        
        Private columnFIN_DECLARATION_PRINT_BARCODE As Global.System.Data.DataColumn
        
        Private columnBASE_VALUTA_ISO As Global.System.Data.DataColumn
        
        Private columnBILL_DESCRIPTION As Global.System.Data.DataColumn
        
        Private columnFIN_BILL_DESCRIPTION_EUR As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Last of the columns. Its position as the fourteenth matters because
        ''' AdddtPostavkeRacunRow fills cells by ordinal, in the order InitClass adds the columns.
        ''' </summary>
        Private columnSER_PRINT_KPD_ON_RN As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Raised from OnRowChanged only after the base DataTable handler has run. It carries the
        ''' row already cast to dtPostavkeRacunRow, together with the DataRowAction the framework
        ''' reported.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtPostavkeRacunRowChanged As dtPostavkeRacunRowChangeEventHandler
        
        ''' <summary>
        ''' Raised from OnRowDeleting before the row is deleted, so handlers still see its values.
        ''' It fires only when at least one handler is attached.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtPostavkeRacunRowDeleting As dtPostavkeRacunRowChangeEventHandler
        
        ''' <summary>
        ''' Raised from OnRowDeleted after the base notification. The typed argument wraps the same
        ''' row object the framework passed in.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtPostavkeRacunRowDeleted As dtPostavkeRacunRowChangeEventHandler
        
        ''' <summary>
        ''' Adds an already built typed row. The row must be detached, for example one fresh from
        ''' NewdtPostavkeRacunRow, because DataRowCollection.Add throws for a row that already
        ''' belongs to a table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddtPostavkeRacunRow(ByVal row As dtPostavkeRacunRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Creates, fills and appends a row in one call and returns it, so the caller can keep a
        ''' reference. A Nothing argument gives that cell the column's default value rather than a
        ''' string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtPostavkeRacunRow( _
                    ByVal FIN_SHOW_ON_BILL_BARCOD As String,  _
                    ByVal FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA As String,  _
                    ByVal FIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND As String,  _
                    ByVal BASE_CONVERSION_FIX_VALUE As String,  _
                    ByVal BASE_CONVERSION_FIX_DESCRIPTION As String,  _
                    ByVal BASE_CONVERSION_SHOW_INFO As String,  _
                    ByVal BASE_CONVERSION_VALUTA As String,  _
                    ByVal BASE_VALUTA As String,  _
                    ByVal BASE_CONVERSION_FIX_DESCRIPTION_SHORT As String,  _
                    ByVal FIN_DECLARATION_PRINT_BARCODE As String,  _
                    ByVal BASE_VALUTA_ISO As String,  _
                    ByVal BILL_DESCRIPTION As String,  _
                    ByVal FIN_BILL_DESCRIPTION_EUR As String,  _
                    ByVal SER_PRINT_KPD_ON_RN As String) As dtPostavkeRacunRow
            ' NewRow hands back a detached row built through NewRowFromBuilder, which is why this
            ' cast to the typed row holds for this table.
            Dim rowdtPostavkeRacunRow As dtPostavkeRacunRow = CType(Me.NewRow,dtPostavkeRacunRow)
            ' Values are matched to columns purely by position, so this array must mirror the
            ' order in which InitClass adds the columns. For example, the fourth argument,
            ' BASE_CONVERSION_FIX_VALUE, lands in column index 3 because that column is the fourth
            ' one added.
            Dim columnValuesArray() As Object = New Object() {FIN_SHOW_ON_BILL_BARCOD, FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA, FIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND, BASE_CONVERSION_FIX_VALUE, BASE_CONVERSION_FIX_DESCRIPTION, BASE_CONVERSION_SHOW_INFO, BASE_CONVERSION_VALUTA, BASE_VALUTA, BASE_CONVERSION_FIX_DESCRIPTION_SHORT, FIN_DECLARATION_PRINT_BARCODE, BASE_VALUTA_ISO, BILL_DESCRIPTION, FIN_BILL_DESCRIPTION_EUR, SER_PRINT_KPD_ON_RN}
            ' Setting ItemArray writes every cell at once. An array with more elements than the
            ' table has columns makes this assignment throw.
            rowdtPostavkeRacunRow.ItemArray = columnValuesArray
            ' The row joins the table only at this point, which fires the RowChanging and
            ' RowChanged notifications overridden below with the action Add.
            Me.Rows.Add(rowdtPostavkeRacunRow)
            Return rowdtPostavkeRacunRow
        End Function
        
        ''' <summary>
        ''' Copies the schema without any data. MyBase.Clone obtains its instance through
        ''' CreateInstance, so the result is already this typed class and only needs its column
        ''' fields rebound.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtPostavkeRacunDataTable = CType(MyBase.Clone,dtPostavkeRacunDataTable)
            ' Rebinding by name here ties the clone's column fields to the columns that
            ' MyBase.Clone copied into it, instead of leaving whatever the new instance held
            ' before the copy.
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Called by the framework whenever it needs a fresh table of this type, such as inside
        ''' Clone, so that copies keep the typed row factory and events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtPostavkeRacunDataTable()
        End Function
        
        ''' <summary>
        ''' Looks up existing columns by name instead of creating them, which suits tables whose
        ''' columns are already present, as after Clone. A name that is not found leaves its field
        ''' Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnFIN_SHOW_ON_BILL_BARCOD = MyBase.Columns("FIN_SHOW_ON_BILL_BARCOD")
            Me.columnFIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA = MyBase.Columns("FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA")
            Me.columnFIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND = MyBase.Columns("FIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND")
            Me.columnBASE_CONVERSION_FIX_VALUE = MyBase.Columns("BASE_CONVERSION_FIX_VALUE")
            Me.columnBASE_CONVERSION_FIX_DESCRIPTION = MyBase.Columns("BASE_CONVERSION_FIX_DESCRIPTION")
            Me.columnBASE_CONVERSION_SHOW_INFO = MyBase.Columns("BASE_CONVERSION_SHOW_INFO")
            Me.columnBASE_CONVERSION_VALUTA = MyBase.Columns("BASE_CONVERSION_VALUTA")
            Me.columnBASE_VALUTA = MyBase.Columns("BASE_VALUTA")
            Me.columnBASE_CONVERSION_FIX_DESCRIPTION_SHORT = MyBase.Columns("BASE_CONVERSION_FIX_DESCRIPTION_SHORT")
            Me.columnFIN_DECLARATION_PRINT_BARCODE = MyBase.Columns("FIN_DECLARATION_PRINT_BARCODE")
            Me.columnBASE_VALUTA_ISO = MyBase.Columns("BASE_VALUTA_ISO")
            Me.columnBILL_DESCRIPTION = MyBase.Columns("BILL_DESCRIPTION")
            Me.columnFIN_BILL_DESCRIPTION_EUR = MyBase.Columns("FIN_BILL_DESCRIPTION_EUR")
            Me.columnSER_PRINT_KPD_ON_RN = MyBase.Columns("SER_PRINT_KPD_ON_RN")
        End Sub
        
        ''' <summary>
        ''' Builds the schema from scratch in a fixed order, and that order defines the ordinal
        ''' layout used by AdddtPostavkeRacunRow's value array. Running it on a table that already
        ''' has these columns would fail on the duplicate names, so it belongs only on a new, empty
        ''' table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            ' Each column is a String column with no expression. MappingType.Element makes it
            ' serialize as a child element rather than an attribute when the dataset is written as
            ' XML.
            Me.columnFIN_SHOW_ON_BILL_BARCOD = New Global.System.Data.DataColumn("FIN_SHOW_ON_BILL_BARCOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFIN_SHOW_ON_BILL_BARCOD)
            Me.columnFIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA = New Global.System.Data.DataColumn("FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA)
            Me.columnFIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND = New Global.System.Data.DataColumn("FIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND)
            Me.columnBASE_CONVERSION_FIX_VALUE = New Global.System.Data.DataColumn("BASE_CONVERSION_FIX_VALUE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBASE_CONVERSION_FIX_VALUE)
            Me.columnBASE_CONVERSION_FIX_DESCRIPTION = New Global.System.Data.DataColumn("BASE_CONVERSION_FIX_DESCRIPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBASE_CONVERSION_FIX_DESCRIPTION)
            Me.columnBASE_CONVERSION_SHOW_INFO = New Global.System.Data.DataColumn("BASE_CONVERSION_SHOW_INFO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBASE_CONVERSION_SHOW_INFO)
            Me.columnBASE_CONVERSION_VALUTA = New Global.System.Data.DataColumn("BASE_CONVERSION_VALUTA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBASE_CONVERSION_VALUTA)
            Me.columnBASE_VALUTA = New Global.System.Data.DataColumn("BASE_VALUTA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBASE_VALUTA)
            Me.columnBASE_CONVERSION_FIX_DESCRIPTION_SHORT = New Global.System.Data.DataColumn("BASE_CONVERSION_FIX_DESCRIPTION_SHORT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBASE_CONVERSION_FIX_DESCRIPTION_SHORT)
            Me.columnFIN_DECLARATION_PRINT_BARCODE = New Global.System.Data.DataColumn("FIN_DECLARATION_PRINT_BARCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFIN_DECLARATION_PRINT_BARCODE)
            Me.columnBASE_VALUTA_ISO = New Global.System.Data.DataColumn("BASE_VALUTA_ISO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBASE_VALUTA_ISO)
            Me.columnBILL_DESCRIPTION = New Global.System.Data.DataColumn("BILL_DESCRIPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBILL_DESCRIPTION)
            Me.columnFIN_BILL_DESCRIPTION_EUR = New Global.System.Data.DataColumn("FIN_BILL_DESCRIPTION_EUR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFIN_BILL_DESCRIPTION_EUR)
            Me.columnSER_PRINT_KPD_ON_RN = New Global.System.Data.DataColumn("SER_PRINT_KPD_ON_RN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            ' The final Add completes the fourteen columns. Any column added after this one would
            ' shift no existing ordinals, but it would also need a matching position in the
            ' AdddtPostavkeRacunRow array.
            MyBase.Columns.Add(Me.columnSER_PRINT_KPD_ON_RN)
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed row with this table's schema. It still has to be passed to
        ''' AdddtPostavkeRacunRow before it becomes part of Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdtPostavkeRacunRow() As dtPostavkeRacunRow
            Return CType(Me.NewRow,dtPostavkeRacunRow)
        End Function
        
        ''' <summary>
        ''' Framework hook behind NewRow. Returning the typed row class here is what makes every
        ''' CType(Me.NewRow, dtPostavkeRacunRow) in this table succeed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtPostavkeRacunRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the framework which row class to expect when it allocates arrays of this table's
        ''' rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtPostavkeRacunRow)
        End Function
        
        ''' <summary>
        ''' Runs the base handler first, so the plain DataTable.RowChanged event fires before the
        ''' typed one. The cast of e.Row holds because rows of this table come from
        ''' NewRowFromBuilder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' The backing delegate field is Nothing when no handler is attached. Checking it first
            ' skips creating the typed event arguments in that case.
            If (Not (Me.dtPostavkeRacunRowChangedEvent) Is Nothing) Then
                RaiseEvent dtPostavkeRacunRowChanged(Me, New dtPostavkeRacunRowChangeEvent(CType(e.Row,dtPostavkeRacunRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Follows the same pattern as OnRowChanged but runs before the change is committed. An
        ''' exception thrown by a handler of either changing event therefore stops the change from
        ''' being applied.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtPostavkeRacunRowChangingEvent) Is Nothing) Then
                RaiseEvent dtPostavkeRacunRowChanging(Me, New dtPostavkeRacunRowChangeEvent(CType(e.Row,dtPostavkeRacunRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards the deletion notification after the base DataTable.RowDeleted event. The action
        ''' passed on is the one the framework reported.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtPostavkeRacunRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtPostavkeRacunRowDeleted(Me, New dtPostavkeRacunRowChangeEvent(CType(e.Row,dtPostavkeRacunRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards the pre-deletion notification. As with OnRowChanging, the base event fires
        ''' first, so untyped handlers see the row before typed ones do.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtPostavkeRacunRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtPostavkeRacunRowDeleting(Me, New dtPostavkeRacunRowChangeEvent(CType(e.Row,dtPostavkeRacunRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row from the collection outright instead of only marking it deleted. No
        ''' Deleted row version is left to be picked up by later change tracking.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedtPostavkeRacunRow(ByVal row As dtPostavkeRacunRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Builds the XML schema type that stands for this table within an XmlSchemaSet. It
        ''' consists of a sequence of XML Schema content followed by a required diffgram element,
        ''' plus fixed attributes naming the dataset namespace and this table type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A throwaway dataset instance supplies both the namespace for the attribute and the
            ' full dataset schema that is registered in xs below.
            Dim ds As dsPostavke = New dsPostavke()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' MinOccurs 0 combined with a MaxOccurs of Decimal.MaxValue is how the schema object
            ' model expresses an unbounded count. Any number of schema elements may therefore
            ' precede the diffgram.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' The diffgram element is required exactly once, because no MaxOccurs is set and its
            ' default is 1.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' A fixed value means a schema instance may carry only exactly this namespace, which
            ' ties the type to dsPostavke.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtPostavkeRacunDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' GetSchemaSerializable returns the dataset's complete schema. It is added to xs at
            ' the end unless an equal schema is already registered under the same target
            ' namespace.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Only schemas that share the target namespace are candidates. If there are none, the
            ' comparison is skipped and dsSchema is added directly.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The dataset schema is serialized once into s1, and each candidate is written
                    ' into the reused s2. Equality is therefore tested on the written bytes rather
                    ' than on object identity.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Truncating s2 before each write stops the tail of a longer earlier
                        ' candidate from lingering and skewing the comparison.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Equal lengths serve as a cheap precheck. For example, streams of 812 and
                        ' 815 bytes skip the byte loop entirely, while two 812-byte streams are
                        ' both rewound and compared from position 0.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Both streams advance together by one byte per comparison, since each
                            ' ReadByte call moves its Position. The loop ends at the first unequal
                            ' pair or when s1 is exhausted.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 is taken as a match. The method then returns
                            ' without adding dsSchema, so the same schema is not registered twice.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both memory streams on every exit, including the
                    ' early Return from inside the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when no registered schema matched byte for byte, or when none shared the
            ' namespace. The dataset schema then becomes part of xs alongside the returned type.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class dtDB_POSTAVKERow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Rows are constructed only from a DataRowBuilder, which the framework supplies when the
        ''' owning table creates a row. The constructor caches that table, typed, for use by the
        ''' property accessors below.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The cast assumes the row's table is a dtDB_POSTAVKEDataTable. Creating this row for
            ' any other table would fail right here with an InvalidCastException.
            Me.tabledtDB_POSTAVKE = CType(Me.Table,dtDB_POSTAVKEDataTable)
        End Sub
        
        ''' <summary>
        ''' Each property reads and writes one cell through the cached column object. Reading a
        ''' DBNull cell makes the String cast throw, and that is rethrown as a StrongTypingException
        ''' naming the column. A caller that may meet an empty cell has to check the row's value for
        ''' DBNull before reading it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COMPANY() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.COMPANYColumn),String)
                Catch e As Global.System.InvalidCastException 
                    ' The original cast exception is kept as the InnerException, so the underlying
                    ' failure stays visible when debugging.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMPANY' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writing through the row indexer raises the owning table's change notifications
                ' for this row, just like any other cell assignment.
                Me(Me.tabledtDB_POSTAVKE.COMPANYColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same accessor pattern as COMPANY, bound to COMPANY_DATA_B1Column. The exception
        ''' message names the column, so a DBNull failure can be traced to this cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COMPANY_DATA_B1() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.COMPANY_DATA_B1Column),String)
                Catch e As Global.System.InvalidCastException 
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMPANY_DATA_B1' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.COMPANY_DATA_B1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern again, bound to COMPANY_DATA_B2Column, with an independent cell from
        ''' COMPANY_DATA_B1.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COMPANY_DATA_B2() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.COMPANY_DATA_B2Column),String)
                Catch e As Global.System.InvalidCastException 
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMPANY_DATA_B2' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.COMPANY_DATA_B2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern for OFFER_DESCRIPTION. An empty string is a valid stored value here, and
        ''' only DBNull makes the getter throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OFFER_DESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.OFFER_DESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException 
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OFFER_DESCRIPTION' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.OFFER_DESCRIPTIONColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The name BILL_DESCRIPTION also belongs to a column in dtPostavkeRacunDataTable. This
        ''' property, however, reads dtDB_POSTAVKE's own column, so the two cells are independent of
        ''' each other.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BILL_DESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.BILL_DESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException 
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BILL_DESCRIPTION' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.BILL_DESCRIPTIONColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value comes back as the stored text, with no conversion to Boolean or number here,
        ''' so callers interpret it themselves.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_ALLOW_PRICE_CHANGE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_ALLOW_PRICE_CHANGEColumn),String)
                Catch e As Global.System.InvalidCastException 
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_ALLOW_PRICE_CHANGE' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_ALLOW_PRICE_CHANGEColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same text-only pattern. Any comparison against expected values happens in the callers,
        ''' so casing or spacing in the stored text passes through unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_ALLOW_SO_DELETE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_ALLOW_SO_DELETEColumn),String)
                Catch e As Global.System.InvalidCastException 
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_ALLOW_SO_DELETE' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_ALLOW_SO_DELETEColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also stored as text. A caller that needs a number must parse it, and an empty string or
        ''' a DBNull cell has to be handled before that parse.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_BILL_OFFSET() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.FIN_BILL_OFFSETColumn),String)
                Catch e As Global.System.InvalidCastException 
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_BILL_OFFSET' in table 'dtDB_POSTAVKE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.FIN_BILL_OFFSETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BASE_PROGRAM_VERZIJA() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDB_POSTAVKE.BASE_PROGRAM_VERZIJAColumn),String)
                Catch e As Global.System.InvalidCastException 
                    ' The message literal is split over two lines and joined by &, which yields
                    ' the same message form as the other properties.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BASE_PROGRAM_VERZIJA' in table 'dtDB_POSTAVKE' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDB_POSTAVKE.BASE_PROGRAM_VERZIJAColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
