Option Strict Off
Option Explicit On

Partial Public Class dsRM_DOCUMENT
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RM_ZAGLAVLJEDataTable
        Inherits Global.System.Data.TypedTableBase(Of RM_ZAGLAVLJERow)
        
        Private columnSDZ_ID As Global.System.Data.DataColumn
        
        Private columnSDZ_COMPANY_ID As Global.System.Data.DataColumn
        
        Private columnSDZ_CONTACT_ID As Global.System.Data.DataColumn
        
        Private columnSDZ_SKL_ID As Global.System.Data.DataColumn
        
        Private columnSDZ_SKL_ID_2 As Global.System.Data.DataColumn
        
        Private columnSDZ_DOCUMENT_ID As Global.System.Data.DataColumn
        
        Private columnSDZ_USR_ID_CREATED As Global.System.Data.DataColumn
        
        Private columnSDZ_DATE_CREATED As Global.System.Data.DataColumn
        
        Private columnSDZ_DATE_DOCUMENT As Global.System.Data.DataColumn
        
        Private columnSDZ_DATE_DOCUMENT_PARTNER As Global.System.Data.DataColumn
        
        Private columnSDZ_PRICE As Global.System.Data.DataColumn
        
        Private columnSDZ_PC_ID As Global.System.Data.DataColumn
        
        Private columnSDZ_BILL_ID As Global.System.Data.DataColumn
        
        Private columnSDZ_URA_ID As Global.System.Data.DataColumn
        
        Private columnSDZ_WO_ID As Global.System.Data.DataColumn
        
        Private columnSDZ_SN_ID As Global.System.Data.DataColumn
        
        Private columnSDZ_SO_ID As Global.System.Data.DataColumn
        
        Private columnSDZ_INV_ID As Global.System.Data.DataColumn
        
        Private columnSDZ_DESCRIPTION As Global.System.Data.DataColumn
        
        Private columnSDZ_LABEL As Global.System.Data.DataColumn
        
        Private columnSDZ_PARTNER_DOCUMENT_NAME As Global.System.Data.DataColumn
        
        Private columnSDZ_VALUTA_TECAJ As Global.System.Data.DataColumn
        
        Private columnSDZ_VALUTA_ID As Global.System.Data.DataColumn
        
        Private columnSKL_NAME As Global.System.Data.DataColumn
        
        Private columnUSER_CREATED As Global.System.Data.DataColumn
        
        Private columnSKL_NAME_2 As Global.System.Data.DataColumn
        
        Private columnSD_NAZIV As Global.System.Data.DataColumn
        
        Private columnCompanyName As Global.System.Data.DataColumn
        
        Private columnKontakt As Global.System.Data.DataColumn
        
        Private columnBL_LABEL As Global.System.Data.DataColumn
        
        Private columnSN_LABEL As Global.System.Data.DataColumn
        
        Private columnSO_LABEL As Global.System.Data.DataColumn
        
        Private columnWO_LABEL As Global.System.Data.DataColumn
        
        Private columnVAL_NAZIV As Global.System.Data.DataColumn
        
        Private columnSDZ_DELIVERY_LOCATION As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddRM_ZAGLAVLJERow(ByVal SDZ_ID As String, ByVal SDZ_COMPANY_ID As String, ByVal SDZ_CONTACT_ID As String, ByVal SDZ_SKL_ID As String, ByVal SDZ_SKL_ID_2 As String, ByVal SDZ_DOCUMENT_ID As String, ByVal SDZ_USR_ID_CREATED As String, ByVal SDZ_DATE_CREATED As String, ByVal SDZ_DATE_DOCUMENT As String, ByVal SDZ_DATE_DOCUMENT_PARTNER As String, ByVal SDZ_PRICE As String, ByVal SDZ_PC_ID As String, ByVal SDZ_BILL_ID As String, ByVal SDZ_URA_ID As String, ByVal SDZ_WO_ID As String, ByVal SDZ_SN_ID As String, ByVal SDZ_SO_ID As String, ByVal SDZ_INV_ID As String, ByVal SDZ_DESCRIPTION As String, ByVal SDZ_LABEL As String, ByVal SDZ_PARTNER_DOCUMENT_NAME As String, ByVal SDZ_VALUTA_TECAJ As String, ByVal SDZ_VALUTA_ID As String, ByVal SKL_NAME As String, ByVal USER_CREATED As String, ByVal SKL_NAME_2 As String, ByVal SD_NAZIV As String, ByVal CompanyName As String, ByVal Kontakt As String, ByVal BL_LABEL As String, ByVal SN_LABEL As String, ByVal SO_LABEL As String, ByVal WO_LABEL As String, ByVal VAL_NAZIV As String, ByVal SDZ_DELIVERY_LOCATION As String) As RM_ZAGLAVLJERow
            Dim rowRM_ZAGLAVLJERow As RM_ZAGLAVLJERow = CType(Me.NewRow,RM_ZAGLAVLJERow)
            Dim columnValuesArray() As Object = New Object() {SDZ_ID, SDZ_COMPANY_ID, SDZ_CONTACT_ID, SDZ_SKL_ID, SDZ_SKL_ID_2, SDZ_DOCUMENT_ID, SDZ_USR_ID_CREATED, SDZ_DATE_CREATED, SDZ_DATE_DOCUMENT, SDZ_DATE_DOCUMENT_PARTNER, SDZ_PRICE, SDZ_PC_ID, SDZ_BILL_ID, SDZ_URA_ID, SDZ_WO_ID, SDZ_SN_ID, SDZ_SO_ID, SDZ_INV_ID, SDZ_DESCRIPTION, SDZ_LABEL, SDZ_PARTNER_DOCUMENT_NAME, SDZ_VALUTA_TECAJ, SDZ_VALUTA_ID, SKL_NAME, USER_CREATED, SKL_NAME_2, SD_NAZIV, CompanyName, Kontakt, BL_LABEL, SN_LABEL, SO_LABEL, WO_LABEL, VAL_NAZIV, SDZ_DELIVERY_LOCATION}
            rowRM_ZAGLAVLJERow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRM_ZAGLAVLJERow)
            Return rowRM_ZAGLAVLJERow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RM_ZAGLAVLJEDataTable = CType(MyBase.Clone,RM_ZAGLAVLJEDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RM_ZAGLAVLJEDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnSDZ_ID = MyBase.Columns("SDZ_ID")
            Me.columnSDZ_COMPANY_ID = MyBase.Columns("SDZ_COMPANY_ID")
            Me.columnSDZ_CONTACT_ID = MyBase.Columns("SDZ_CONTACT_ID")
            Me.columnSDZ_SKL_ID = MyBase.Columns("SDZ_SKL_ID")
            Me.columnSDZ_SKL_ID_2 = MyBase.Columns("SDZ_SKL_ID_2")
            Me.columnSDZ_DOCUMENT_ID = MyBase.Columns("SDZ_DOCUMENT_ID")
            Me.columnSDZ_USR_ID_CREATED = MyBase.Columns("SDZ_USR_ID_CREATED")
            Me.columnSDZ_DATE_CREATED = MyBase.Columns("SDZ_DATE_CREATED")
            Me.columnSDZ_DATE_DOCUMENT = MyBase.Columns("SDZ_DATE_DOCUMENT")
            Me.columnSDZ_DATE_DOCUMENT_PARTNER = MyBase.Columns("SDZ_DATE_DOCUMENT_PARTNER")
            Me.columnSDZ_PRICE = MyBase.Columns("SDZ_PRICE")
            Me.columnSDZ_PC_ID = MyBase.Columns("SDZ_PC_ID")
            Me.columnSDZ_BILL_ID = MyBase.Columns("SDZ_BILL_ID")
            Me.columnSDZ_URA_ID = MyBase.Columns("SDZ_URA_ID")
            Me.columnSDZ_WO_ID = MyBase.Columns("SDZ_WO_ID")
            Me.columnSDZ_SN_ID = MyBase.Columns("SDZ_SN_ID")
            Me.columnSDZ_SO_ID = MyBase.Columns("SDZ_SO_ID")
            Me.columnSDZ_INV_ID = MyBase.Columns("SDZ_INV_ID")
            Me.columnSDZ_DESCRIPTION = MyBase.Columns("SDZ_DESCRIPTION")
            Me.columnSDZ_LABEL = MyBase.Columns("SDZ_LABEL")
            Me.columnSDZ_PARTNER_DOCUMENT_NAME = MyBase.Columns("SDZ_PARTNER_DOCUMENT_NAME")
            Me.columnSDZ_VALUTA_TECAJ = MyBase.Columns("SDZ_VALUTA_TECAJ")
            Me.columnSDZ_VALUTA_ID = MyBase.Columns("SDZ_VALUTA_ID")
            Me.columnSKL_NAME = MyBase.Columns("SKL_NAME")
            Me.columnUSER_CREATED = MyBase.Columns("USER_CREATED")
            Me.columnSKL_NAME_2 = MyBase.Columns("SKL_NAME_2")
            Me.columnSD_NAZIV = MyBase.Columns("SD_NAZIV")
            Me.columnCompanyName = MyBase.Columns("CompanyName")
            Me.columnKontakt = MyBase.Columns("Kontakt")
            Me.columnBL_LABEL = MyBase.Columns("BL_LABEL")
            Me.columnSN_LABEL = MyBase.Columns("SN_LABEL")
            Me.columnSO_LABEL = MyBase.Columns("SO_LABEL")
            Me.columnWO_LABEL = MyBase.Columns("WO_LABEL")
            Me.columnVAL_NAZIV = MyBase.Columns("VAL_NAZIV")
            Me.columnSDZ_DELIVERY_LOCATION = MyBase.Columns("SDZ_DELIVERY_LOCATION")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnSDZ_ID = New Global.System.Data.DataColumn("SDZ_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_ID)
            Me.columnSDZ_COMPANY_ID = New Global.System.Data.DataColumn("SDZ_COMPANY_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_COMPANY_ID)
            Me.columnSDZ_CONTACT_ID = New Global.System.Data.DataColumn("SDZ_CONTACT_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_CONTACT_ID)
            Me.columnSDZ_SKL_ID = New Global.System.Data.DataColumn("SDZ_SKL_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_SKL_ID)
            Me.columnSDZ_SKL_ID_2 = New Global.System.Data.DataColumn("SDZ_SKL_ID_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_SKL_ID_2)
            Me.columnSDZ_DOCUMENT_ID = New Global.System.Data.DataColumn("SDZ_DOCUMENT_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_DOCUMENT_ID)
            Me.columnSDZ_USR_ID_CREATED = New Global.System.Data.DataColumn("SDZ_USR_ID_CREATED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_USR_ID_CREATED)
            Me.columnSDZ_DATE_CREATED = New Global.System.Data.DataColumn("SDZ_DATE_CREATED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_DATE_CREATED)
            Me.columnSDZ_DATE_DOCUMENT = New Global.System.Data.DataColumn("SDZ_DATE_DOCUMENT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_DATE_DOCUMENT)
            Me.columnSDZ_DATE_DOCUMENT_PARTNER = New Global.System.Data.DataColumn("SDZ_DATE_DOCUMENT_PARTNER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_DATE_DOCUMENT_PARTNER)
            Me.columnSDZ_PRICE = New Global.System.Data.DataColumn("SDZ_PRICE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_PRICE)
            Me.columnSDZ_PC_ID = New Global.System.Data.DataColumn("SDZ_PC_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_PC_ID)
            Me.columnSDZ_BILL_ID = New Global.System.Data.DataColumn("SDZ_BILL_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_BILL_ID)
            Me.columnSDZ_URA_ID = New Global.System.Data.DataColumn("SDZ_URA_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_URA_ID)
            Me.columnSDZ_WO_ID = New Global.System.Data.DataColumn("SDZ_WO_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_WO_ID)
            Me.columnSDZ_SN_ID = New Global.System.Data.DataColumn("SDZ_SN_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_SN_ID)
            Me.columnSDZ_SO_ID = New Global.System.Data.DataColumn("SDZ_SO_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_SO_ID)
            Me.columnSDZ_INV_ID = New Global.System.Data.DataColumn("SDZ_INV_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_INV_ID)
            Me.columnSDZ_DESCRIPTION = New Global.System.Data.DataColumn("SDZ_DESCRIPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_DESCRIPTION)
            Me.columnSDZ_LABEL = New Global.System.Data.DataColumn("SDZ_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_LABEL)
            Me.columnSDZ_PARTNER_DOCUMENT_NAME = New Global.System.Data.DataColumn("SDZ_PARTNER_DOCUMENT_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_PARTNER_DOCUMENT_NAME)
            Me.columnSDZ_VALUTA_TECAJ = New Global.System.Data.DataColumn("SDZ_VALUTA_TECAJ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_VALUTA_TECAJ)
            Me.columnSDZ_VALUTA_ID = New Global.System.Data.DataColumn("SDZ_VALUTA_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_VALUTA_ID)
            Me.columnSKL_NAME = New Global.System.Data.DataColumn("SKL_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSKL_NAME)
            Me.columnUSER_CREATED = New Global.System.Data.DataColumn("USER_CREATED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSER_CREATED)
            Me.columnSKL_NAME_2 = New Global.System.Data.DataColumn("SKL_NAME_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSKL_NAME_2)
            Me.columnSD_NAZIV = New Global.System.Data.DataColumn("SD_NAZIV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSD_NAZIV)
            Me.columnCompanyName = New Global.System.Data.DataColumn("CompanyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyName)
            Me.columnKontakt = New Global.System.Data.DataColumn("Kontakt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKontakt)
            Me.columnBL_LABEL = New Global.System.Data.DataColumn("BL_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBL_LABEL)
            Me.columnSN_LABEL = New Global.System.Data.DataColumn("SN_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSN_LABEL)
            Me.columnSO_LABEL = New Global.System.Data.DataColumn("SO_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSO_LABEL)
            Me.columnWO_LABEL = New Global.System.Data.DataColumn("WO_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWO_LABEL)
            Me.columnVAL_NAZIV = New Global.System.Data.DataColumn("VAL_NAZIV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAL_NAZIV)
            Me.columnSDZ_DELIVERY_LOCATION = New Global.System.Data.DataColumn("SDZ_DELIVERY_LOCATION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_DELIVERY_LOCATION)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewRM_ZAGLAVLJERow() As RM_ZAGLAVLJERow
            Return CType(Me.NewRow,RM_ZAGLAVLJERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RM_ZAGLAVLJERow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RM_ZAGLAVLJERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent RM_ZAGLAVLJERowChanged(Me, New RM_ZAGLAVLJERowChangeEvent(CType(e.Row,RM_ZAGLAVLJERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent RM_ZAGLAVLJERowChanging(Me, New RM_ZAGLAVLJERowChangeEvent(CType(e.Row,RM_ZAGLAVLJERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent RM_ZAGLAVLJERowDeleted(Me, New RM_ZAGLAVLJERowChangeEvent(CType(e.Row,RM_ZAGLAVLJERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent RM_ZAGLAVLJERowDeleting(Me, New RM_ZAGLAVLJERowChangeEvent(CType(e.Row,RM_ZAGLAVLJERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveRM_ZAGLAVLJERow(ByVal row As RM_ZAGLAVLJERow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsRM_DOCUMENT = New dsRM_DOCUMENT()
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
            attribute2.FixedValue = "RM_ZAGLAVLJEDataTable"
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
    Partial Public Class RM_ZAVISNI_TROSAKDataTable
        Inherits Global.System.Data.TypedTableBase(Of RM_ZAVISNI_TROSAKRow)
        
        Private columnSDZ_ID As Global.System.Data.DataColumn
        
        Private columnSDZ_OPIS As Global.System.Data.DataColumn
        
        Private columnSDZ_PRICE As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "RM_ZAVISNI_TROSAK"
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
        Public ReadOnly Property SDZ_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SDZ_OPISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_OPIS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SDZ_PRICEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_PRICE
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As RM_ZAVISNI_TROSAKRow
            Get
                Return CType(Me.Rows(index),RM_ZAVISNI_TROSAKRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RM_ZAVISNI_TROSAKRowChanging As RM_ZAVISNI_TROSAKRowChangeEventHandler
        
    End Class
    
End Class
