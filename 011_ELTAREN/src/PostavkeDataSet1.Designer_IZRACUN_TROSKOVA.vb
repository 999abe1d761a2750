' Defines part of the dsPostavke DataSet with two nested typed tables, dtKorisniciDataTable with
' 23 columns and dtPostavkeRacunDataTable with read-only column accessors. In
' dtKorisniciDataTable, InitClass creates the column objects and stores them in fields. InitVars
' later rebinds those fields by column name after cloning or deserialization. A column added or
' renamed must therefore change in InitClass, in InitVars and in the value array of
' AdddtKorisniciRow, whose order follows InitClass. Row lifecycle overrides turn base DataTable
' notifications into typed events, and GetTypedTableSchema supplies the XML schema used when the
' table is serialized.
Imports System
Imports System.Data
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.Xml.Schema


Partial Public Class dsPostavke
    Inherits DataSet
    
    Partial Public Class dtKorisniciDataTable
        Inherits TypedTableBase(Of dtKorisniciRow)
        
        ''' <summary>
        ''' Raised from OnRowDeleted after the base table has handled the deletion, and only when at
        ''' least one handler is attached.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtKorisniciRowDeleted As dtKorisniciRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row built earlier with NewdtKorisniciRow. DataRowCollection.Add throws if the row
        ''' already belongs to this table or to another one, so a row can be added only once.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddtKorisniciRow(ByVal row As dtKorisniciRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds a row from one argument per column and adds it in a single step. The parameter
        ''' order must stay identical to the column order in InitClass, because the values are
        ''' assigned by position rather than by name.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtKorisniciRow( _
                    ByVal FIRST_NAME As String,  _
                    ByVal LAST_NAME As String,  _
                    ByVal USR_OIB As String,  _
                    ByVal USR_OZNAKA As String,  _
                    ByVal IS_ADMIN As String,  _
                    ByVal DESCRIPTION As String,  _
                    ByVal PHONE_HOME As String,  _
                    ByVal PHONE_MOBILE As String,  _
                    ByVal PHONE_WORK As String,  _
                    ByVal PHONE_OTHER As String,  _
                    ByVal PHONE_FAX As String,  _
                    ByVal EMAIL As String,  _
                    ByVal EMAIL2 As String,  _
                    ByVal ADDRESS_STREET As String,  _
                    ByVal ADDRESS_CITY As String,  _
                    ByVal ADDRESS_COUNTRY As String,  _
                    ByVal ADDRESS_POSTALCODE As String,  _
                    ByVal USER_ACTIVE As String,  _
                    ByVal USR_ID As String,  _
                    ByVal USR_CAN_ADMINISTRATE_BILLS As Boolean,  _
                    ByVal USR_CAN_VIEW_PRODAJA_MODUL As String,  _
                    ByVal USR_CAN_ADMINISTRATE_USERS As String,  _
                    ByVal USR_IS_ACTIVE As Boolean) As dtKorisniciRow
            ' NewRow goes through NewRowFromBuilder, so the cast to dtKorisniciRow always succeeds
            ' for rows created by this table.
            Dim rowdtKorisniciRow As dtKorisniciRow = CType(Me.NewRow,dtKorisniciRow)
            ' Holds 23 values, one per column in InitClass order. For example,
            ' USR_CAN_ADMINISTRATE_BILLS is the 20th entry and lands in the 20th column, which is
            ' typed Boolean. A Nothing string entry leaves that column unspecified instead of
            ' storing a value.
            Dim columnValuesArray() As Object = New Object() {FIRST_NAME, LAST_NAME, USR_OIB, USR_OZNAKA, IS_ADMIN, DESCRIPTION, PHONE_HOME, PHONE_MOBILE, PHONE_WORK, PHONE_OTHER, PHONE_FAX, EMAIL, EMAIL2, ADDRESS_STREET, ADDRESS_CITY, ADDRESS_COUNTRY, ADDRESS_POSTALCODE, USER_ACTIVE, USR_ID, USR_CAN_ADMINISTRATE_BILLS, USR_CAN_VIEW_PRODAJA_MODUL, USR_CAN_ADMINISTRATE_USERS, USR_IS_ACTIVE}
            ' Assigning ItemArray checks and converts each value against its column type. An array
            ' longer than the column count makes this line throw before the row is added.
            rowdtKorisniciRow.ItemArray = columnValuesArray
            ' The row joins the table here, so the changing and changed events fire during Add,
            ' before the row is returned to the caller.
            Me.Rows.Add(rowdtKorisniciRow)
            Return rowdtKorisniciRow
        End Function
        
        ''' <summary>
        ''' The base Clone copies the schema into a new instance obtained from CreateInstance. The
        ''' typed column fields of that copy must then be rebound so that they point to the copy's
        ''' own columns.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As DataTable
            Dim cln As dtKorisniciDataTable = CType(MyBase.Clone,dtKorisniciDataTable)
            ' Without this call, the typed column fields of the clone would not refer to the
            ' column objects in the clone's Columns collection.
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets the base DataTable create new instances of the typed class, for example during
        ''' Clone, instead of a plain DataTable.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As DataTable
            Return New dtKorisniciDataTable()
        End Function
        
        ''' <summary>
        ''' Rebinds each column field by looking up its column name in the existing Columns
        ''' collection. The collection's string indexer returns Nothing for a missing name, so a
        ''' renamed or absent column leaves its field Nothing instead of throwing here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnFIRST_NAME = MyBase.Columns("FIRST_NAME")
            Me.columnLAST_NAME = MyBase.Columns("LAST_NAME")
            Me.columnUSR_OIB = MyBase.Columns("USR_OIB")
            Me.columnUSR_OZNAKA = MyBase.Columns("USR_OZNAKA")
            Me.columnIS_ADMIN = MyBase.Columns("IS_ADMIN")
            Me.columnDESCRIPTION = MyBase.Columns("DESCRIPTION")
            Me.columnPHONE_HOME = MyBase.Columns("PHONE_HOME")
            Me.columnPHONE_MOBILE = MyBase.Columns("PHONE_MOBILE")
            Me.columnPHONE_WORK = MyBase.Columns("PHONE_WORK")
            Me.columnPHONE_OTHER = MyBase.Columns("PHONE_OTHER")
            Me.columnPHONE_FAX = MyBase.Columns("PHONE_FAX")
            Me.columnEMAIL = MyBase.Columns("EMAIL")
            Me.columnEMAIL2 = MyBase.Columns("EMAIL2")
            Me.columnADDRESS_STREET = MyBase.Columns("ADDRESS_STREET")
            Me.columnADDRESS_CITY = MyBase.Columns("ADDRESS_CITY")
            Me.columnADDRESS_COUNTRY = MyBase.Columns("ADDRESS_COUNTRY")
            Me.columnADDRESS_POSTALCODE = MyBase.Columns("ADDRESS_POSTALCODE")
            Me.columnUSER_ACTIVE = MyBase.Columns("USER_ACTIVE")
            Me.columnUSR_ID = MyBase.Columns("USR_ID")
            Me.columnUSR_CAN_ADMINISTRATE_BILLS = MyBase.Columns("USR_CAN_ADMINISTRATE_BILLS")
            Me.columnUSR_CAN_VIEW_PRODAJA_MODUL = MyBase.Columns("USR_CAN_VIEW_PRODAJA_MODUL")
            Me.columnUSR_CAN_ADMINISTRATE_USERS = MyBase.Columns("USR_CAN_ADMINISTRATE_USERS")
            Me.columnUSR_IS_ACTIVE = MyBase.Columns("USR_IS_ACTIVE")
        End Sub
        
        ''' <summary>
        ''' Creates the 23 columns and adds them in a fixed order, and that order sets each value's
        ''' position in ItemArray. USR_CAN_ADMINISTRATE_BILLS and USR_IS_ACTIVE are Boolean, and
        ''' every other column, including IS_ADMIN and USER_ACTIVE, is String.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            ' A Nothing expression makes this a plain stored column rather than a computed one.
            ' MappingType.Element writes its value as a child XML element instead of an attribute.
            Me.columnFIRST_NAME = New DataColumn("FIRST_NAME", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFIRST_NAME)
            Me.columnLAST_NAME = New DataColumn("LAST_NAME", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLAST_NAME)
            Me.columnUSR_OIB = New DataColumn("USR_OIB", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSR_OIB)
            Me.columnUSR_OZNAKA = New DataColumn("USR_OZNAKA", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSR_OZNAKA)
            Me.columnIS_ADMIN = New DataColumn("IS_ADMIN", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIS_ADMIN)
            Me.columnDESCRIPTION = New DataColumn("DESCRIPTION", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPTION)
            Me.columnPHONE_HOME = New DataColumn("PHONE_HOME", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPHONE_HOME)
            Me.columnPHONE_MOBILE = New DataColumn("PHONE_MOBILE", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPHONE_MOBILE)
            Me.columnPHONE_WORK = New DataColumn("PHONE_WORK", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPHONE_WORK)
            Me.columnPHONE_OTHER = New DataColumn("PHONE_OTHER", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPHONE_OTHER)
            Me.columnPHONE_FAX = New DataColumn("PHONE_FAX", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPHONE_FAX)
            Me.columnEMAIL = New DataColumn("EMAIL", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEMAIL)
            Me.columnEMAIL2 = New DataColumn("EMAIL2", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEMAIL2)
            Me.columnADDRESS_STREET = New DataColumn("ADDRESS_STREET", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADDRESS_STREET)
            Me.columnADDRESS_CITY = New DataColumn("ADDRESS_CITY", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADDRESS_CITY)
            Me.columnADDRESS_COUNTRY = New DataColumn("ADDRESS_COUNTRY", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADDRESS_COUNTRY)
            Me.columnADDRESS_POSTALCODE = New DataColumn("ADDRESS_POSTALCODE", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADDRESS_POSTALCODE)
            Me.columnUSER_ACTIVE = New DataColumn("USER_ACTIVE", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSER_ACTIVE)
            Me.columnUSR_ID = New DataColumn("USR_ID", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSR_ID)
            ' Typed Boolean, so AdddtKorisniciRow takes a Boolean for this column while the
            ' neighbouring flag-like columns take strings.
            Me.columnUSR_CAN_ADMINISTRATE_BILLS = New DataColumn("USR_CAN_ADMINISTRATE_BILLS", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSR_CAN_ADMINISTRATE_BILLS)
            Me.columnUSR_CAN_VIEW_PRODAJA_MODUL = New DataColumn("USR_CAN_VIEW_PRODAJA_MODUL", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSR_CAN_VIEW_PRODAJA_MODUL)
            Me.columnUSR_CAN_ADMINISTRATE_USERS = New DataColumn("USR_CAN_ADMINISTRATE_USERS", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSR_CAN_ADMINISTRATE_USERS)
            Me.columnUSR_IS_ACTIVE = New DataColumn("USR_IS_ACTIVE", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSR_IS_ACTIVE)
        End Sub
        
        ''' <summary>
        ''' Returns a detached row that already has this table's schema. It is not part of Rows
        ''' until it is passed to AdddtKorisniciRow.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdtKorisniciRow() As dtKorisniciRow
            Return CType(Me.NewRow,dtKorisniciRow)
        End Function
        
        ''' <summary>
        ''' Called by the base table whenever it needs a new row. Returning the typed row class here
        ''' is what makes the casts in NewRow and in the event overrides valid.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New dtKorisniciRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base table which row class this table uses, so that arrays of rows it creates
        ''' are of the typed class.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(dtKorisniciRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs first, so untyped RowChanged listeners are notified before the
        ''' typed event.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' Checking the event's backing field first avoids building a new event-args object
            ' when nobody listens. RaiseEvent would itself do nothing without handlers.
            If (Not (Me.dtKorisniciRowChangedEvent) Is Nothing) Then
                RaiseEvent dtKorisniciRowChanged(Me, New dtKorisniciRowChangeEvent(CType(e.Row,dtKorisniciRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Fires before a change is committed to the row. The base handler runs before the typed
        ''' event is raised.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtKorisniciRowChangingEvent) Is Nothing) Then
                RaiseEvent dtKorisniciRowChanging(Me, New dtKorisniciRowChangeEvent(CType(e.Row,dtKorisniciRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs after a row has been deleted. The typed event reuses the row and action from the
        ''' base arguments.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtKorisniciRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtKorisniciRowDeleted(Me, New dtKorisniciRowChangeEvent(CType(e.Row,dtKorisniciRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Fires before a row is deleted, with the base handler first, mirroring the other
        ''' lifecycle overrides.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtKorisniciRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtKorisniciRowDeleting(Me, New dtKorisniciRowChangeEvent(CType(e.Row,dtKorisniciRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' DataRowCollection.Remove takes the row out of the table entirely rather than marking it
        ''' Deleted. A later data-adapter update therefore has no deleted row to send for it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedtKorisniciRow(ByVal row As dtKorisniciRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Supplies the XML schema type for this table when it is serialized. The type is a
        ''' sequence of any number of XML Schema elements followed by at least one diffgram element,
        ''' plus fixed namespace and tableTypeName attributes. The whole dataset schema is added to
        ''' the shared set unless a matching copy is already there.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As XmlSchemaSet) As XmlSchemaComplexType
            Dim type As XmlSchemaComplexType = New XmlSchemaComplexType()
            Dim sequence As XmlSchemaSequence = New XmlSchemaSequence()
            ' A throwaway dsPostavke instance, used only to read its Namespace and its
            ' serializable schema.
            Dim ds As dsPostavke = New dsPostavke()
            Dim any1 As XmlSchemaAny = New XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' MinOccurs 0 with MaxOccurs Decimal.MaxValue lets this wildcard appear any number of
            ' times, including not at all.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As XmlSchemaAny = New XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' The diffgram wildcard must appear at least once, and with no MaxOccurs set it
            ' defaults to exactly one.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As XmlSchemaAttribute = New XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' Fixes the namespace attribute to the dataset's namespace, so a reader can match the
            ' table to its dataset.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As XmlSchemaAttribute = New XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtKorisniciDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As XmlSchema = ds.GetSchemaSerializable
            ' Only when the set already has a schema with the same target namespace is a duplicate
            ' check needed. Otherwise the schema is added directly at the end.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As MemoryStream = New MemoryStream()
                Dim s2 As MemoryStream = New MemoryStream()
                Try 
                    Dim schema As XmlSchema = Nothing
                    ' The dataset schema is written once into s1. Each candidate schema from the
                    ' set is then written into s2 and compared byte by byte.
                    dsSchema.Write(s1)
                    Dim schemas As IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,XmlSchema)
                        ' Clears s2 so that each candidate is compared alone, without bytes left
                        ' over from the previous one.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' A length mismatch rules a candidate out without reading any bytes. For
                        ' example, 4096 bytes against 4100 skips straight to the next schema.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Advances both streams together. The loop stops at the first byte
                            ' read that differs, or when s1 reaches its end.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 counts as a match, so the type is returned
                            ' without adding the dataset schema a second time.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both memory streams on every exit path, including
                    ' the early Return inside the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when no candidate matched or the namespace was not yet present, so the
            ' dataset schema is registered in the set here.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Serializable(),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dtPostavkeRacunDataTable
        Inherits TypedTableBase(Of dtPostavkeRacunRow)
        
        ''' <summary>
        ''' Sets the table name, then builds the columns between BeginInit and EndInit.
        ''' Initialization-dependent work is held back until all columns exist.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtPostavkeRacun"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings from an existing table. CaseSensitive, Locale and Namespace
        ''' are copied only when they differ from the owning dataset's, so otherwise the new table
        ''' keeps following the dataset's values.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' For example, in a case-insensitive dataset, a case-sensitive source table gives the
            ' new table CaseSensitive = True. If both agree, nothing is set here.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' The locales are compared by their string form, so two CultureInfo objects with the
            ' same name count as equal.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied unconditionally, since the dataset has no
            ' matching value to inherit them from.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Restores the table from serialized data through the base constructor. InitVars then
        ''' binds the column fields to the restored columns by name.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each column accessor returns the column field as bound by initialization or by InitVars.
        ''' It is Nothing if that column name was not found when InitVars ran.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FIN_SHOW_ON_BILL_BARCODColumn() As DataColumn
            Get
                Return Me.columnFIN_SHOW_ON_BILL_BARCOD
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACAColumn() As DataColumn
            Get
                Return Me.columnFIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FIN_ISPIS_AMBALAZA_ONLY_ON_DEMANDColumn() As DataColumn
            Get
                Return Me.columnFIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BASE_CONVERSION_FIX_VALUEColumn() As DataColumn
            Get
                Return Me.columnBASE_CONVERSION_FIX_VALUE
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BASE_CONVERSION_FIX_DESCRIPTIONColumn() As DataColumn
            Get
                Return Me.columnBASE_CONVERSION_FIX_DESCRIPTION
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BASE_CONVERSION_SHOW_INFOColumn() As DataColumn
            Get
                Return Me.columnBASE_CONVERSION_SHOW_INFO
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BASE_CONVERSION_VALUTAColumn() As DataColumn
            Get
                Return Me.columnBASE_CONVERSION_VALUTA
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BASE_VALUTAColumn() As DataColumn
            Get
                Return Me.columnBASE_VALUTA
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BASE_CONVERSION_FIX_DESCRIPTION_SHORTColumn() As DataColumn
            Get
                Return Me.columnBASE_CONVERSION_FIX_DESCRIPTION_SHORT
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FIN_DECLARATION_PRINT_BARCODEColumn() As DataColumn
            Get
                Return Me.columnFIN_DECLARATION_PRINT_BARCODE
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BASE_VALUTA_ISOColumn() As DataColumn
            Get
                Return Me.columnBASE_VALUTA_ISO
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BILL_DESCRIPTIONColumn() As DataColumn
            Get
                Return Me.columnBILL_DESCRIPTION
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FIN_BILL_DESCRIPTION_EURColumn() As DataColumn
            Get
                Return Me.columnFIN_BILL_DESCRIPTION_EUR
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SER_PRINT_KPD_ON_RNColumn() As DataColumn
            Get
                Return Me.columnSER_PRINT_KPD_ON_RN
            End Get
        End Property
        
        ''' <summary>
        ''' Browsable(False) hides this property from designer property grids. The value is simply
        ''' the number of rows in Rows.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Indexes by zero-based position in Rows and casts to the typed row class. An index out of
        ''' range throws from the underlying collection.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtPostavkeRacunRow
            Get
                Return CType(Me.Rows(index),dtPostavkeRacunRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterpart of the base RowChanging notification, declared for dtPostavkeRacunRow
        ''' listeners.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtPostavkeRacunRowChanging As dtPostavkeRacunRowChangeEventHandler
        
    End Class
    
End Class
