Option Strict Off
Option Explicit On

Partial Public Class dsRM_DOCUMENT
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RM_STAVKEDataTable
        Inherits Global.System.Data.TypedTableBase(Of RM_STAVKERow)
        
        Private columnSDS_ID As Global.System.Data.DataColumn
        
        Private columnSDS_SDZ_ID As Global.System.Data.DataColumn
        
        Private columnSDS_ART_ID As Global.System.Data.DataColumn
        
        Private columnSDS_MAT_ID As Global.System.Data.DataColumn
        
        Private columnSDS_STAVKA_OPIS As Global.System.Data.DataColumn
        
        Private columnSDS_MJERA As Global.System.Data.DataColumn
        
        Private columnSDS_COUNT As Global.System.Data.DataColumn
        
        Private columnSDS_PRICE_JED As Global.System.Data.DataColumn
        
        Private columnSDS_PRICE_JED_ZAVISNI As Global.System.Data.DataColumn
        
        Private columnSDS_PRICE_JED_TOTAL As Global.System.Data.DataColumn
        
        Private columnSDS_DISCOUNT As Global.System.Data.DataColumn
        
        Private columnART_NAZIV As Global.System.Data.DataColumn
        
        Private columnART_SIFRA As Global.System.Data.DataColumn
        
        Private columnTOTAL As Global.System.Data.DataColumn
        
        Private columnSDS_PRICE_STAVKA_TOTAL As Global.System.Data.DataColumn
        
        Private columnSDS_PRICE_PAKIRANJE As Global.System.Data.DataColumn
        
        Private columnSDS_PP As Global.System.Data.DataColumn
        
        Private columnART_BAR_KOD As Global.System.Data.DataColumn
        
        Private columnART_IS_KOMISIJA As Global.System.Data.DataColumn
        
        Private columnTAX_VALUE As Global.System.Data.DataColumn
        
        Private columnSDS_PRICE_JED_PRODAJNI As Global.System.Data.DataColumn
        
        Private columnSDS_PRICE_JED_PRODAJNI_MPC As Global.System.Data.DataColumn
        
        Private columnART_PAKIRANJE As Global.System.Data.DataColumn
        
        Private columnSDS_PN As Global.System.Data.DataColumn
        
        Private columnSDS_PRICE_JED_VALUTA As Global.System.Data.DataColumn
        
        Private columnSDZ_VALUTA_TECAJ As Global.System.Data.DataColumn
        
        Private columnTAX_PNP_VALUE As Global.System.Data.DataColumn
        
        Private columnTAX_NAME As Global.System.Data.DataColumn
        
        Private columnSDS_TAX_ID As Global.System.Data.DataColumn
        
        Private columnART_SIFRA_DOBAVLJACA As Global.System.Data.DataColumn
        
        Private columnSDS_NORM_ID As Global.System.Data.DataColumn
        
        Private columnSDS_ADDITIONA_DATA As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property SDZ_VALUTA_TECAJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_VALUTA_TECAJ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property TAX_PNP_VALUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTAX_PNP_VALUE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property TAX_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTAX_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property SDS_TAX_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_TAX_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property ART_SIFRA_DOBAVLJACAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnART_SIFRA_DOBAVLJACA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property SDS_NORM_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_NORM_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property SDS_ADDITIONA_DATAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_ADDITIONA_DATA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Browsable(false)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As RM_STAVKERow
            Get
                Return CType(Me.Rows(index),RM_STAVKERow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event RM_STAVKERowChanging As RM_STAVKERowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event RM_STAVKERowChanged As RM_STAVKERowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event RM_STAVKERowDeleting As RM_STAVKERowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event RM_STAVKERowDeleted As RM_STAVKERowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overloads Sub AddRM_STAVKERow(ByVal row As RM_STAVKERow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overloads Function AddRM_STAVKERow(ByVal SDS_ID As String, ByVal SDS_SDZ_ID As String, ByVal SDS_ART_ID As String, ByVal SDS_MAT_ID As String, ByVal SDS_STAVKA_OPIS As String, ByVal SDS_MJERA As String, ByVal SDS_COUNT As String, ByVal SDS_PRICE_JED As String, ByVal SDS_PRICE_JED_ZAVISNI As String, ByVal SDS_PRICE_JED_TOTAL As String, ByVal SDS_DISCOUNT As String, ByVal ART_NAZIV As String, ByVal ART_SIFRA As String, ByVal TOTAL As String, ByVal SDS_PRICE_STAVKA_TOTAL As String, ByVal SDS_PRICE_PAKIRANJE As String, ByVal SDS_PP As String, ByVal ART_BAR_KOD As String, ByVal ART_IS_KOMISIJA As String, ByVal TAX_VALUE As String, ByVal SDS_PRICE_JED_PRODAJNI As String, ByVal SDS_PRICE_JED_PRODAJNI_MPC As String, ByVal ART_PAKIRANJE As String, ByVal SDS_PN As String, ByVal SDS_PRICE_JED_VALUTA As String, ByVal SDZ_VALUTA_TECAJ As String, ByVal TAX_PNP_VALUE As String, ByVal TAX_NAME As String, ByVal SDS_TAX_ID As String, ByVal ART_SIFRA_DOBAVLJACA As String, ByVal SDS_NORM_ID As String, ByVal SDS_ADDITIONA_DATA As String) As RM_STAVKERow
            Dim rowRM_STAVKERow As RM_STAVKERow = CType(Me.NewRow,RM_STAVKERow)
            Dim columnValuesArray() As Object = New Object() {SDS_ID, SDS_SDZ_ID, SDS_ART_ID, SDS_MAT_ID, SDS_STAVKA_OPIS, SDS_MJERA, SDS_COUNT, SDS_PRICE_JED, SDS_PRICE_JED_ZAVISNI, SDS_PRICE_JED_TOTAL, SDS_DISCOUNT, ART_NAZIV, ART_SIFRA, TOTAL, SDS_PRICE_STAVKA_TOTAL, SDS_PRICE_PAKIRANJE, SDS_PP, ART_BAR_KOD, ART_IS_KOMISIJA, TAX_VALUE, SDS_PRICE_JED_PRODAJNI, SDS_PRICE_JED_PRODAJNI_MPC, ART_PAKIRANJE, SDS_PN, SDS_PRICE_JED_VALUTA, SDZ_VALUTA_TECAJ, TAX_PNP_VALUE, TAX_NAME, SDS_TAX_ID, ART_SIFRA_DOBAVLJACA, SDS_NORM_ID, SDS_ADDITIONA_DATA}
            rowRM_STAVKERow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRM_STAVKERow)
            Return rowRM_STAVKERow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RM_STAVKEDataTable = CType(MyBase.Clone,RM_STAVKEDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RM_STAVKEDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Sub InitVars()
            Me.columnSDS_ID = MyBase.Columns("SDS_ID")
            Me.columnSDS_SDZ_ID = MyBase.Columns("SDS_SDZ_ID")
            Me.columnSDS_ART_ID = MyBase.Columns("SDS_ART_ID")
            Me.columnSDS_MAT_ID = MyBase.Columns("SDS_MAT_ID")
            Me.columnSDS_STAVKA_OPIS = MyBase.Columns("SDS_STAVKA_OPIS")
            Me.columnSDS_MJERA = MyBase.Columns("SDS_MJERA")
            Me.columnSDS_COUNT = MyBase.Columns("SDS_COUNT")
            Me.columnSDS_PRICE_JED = MyBase.Columns("SDS_PRICE_JED")
            Me.columnSDS_PRICE_JED_ZAVISNI = MyBase.Columns("SDS_PRICE_JED_ZAVISNI")
            Me.columnSDS_PRICE_JED_TOTAL = MyBase.Columns("SDS_PRICE_JED_TOTAL")
            Me.columnSDS_DISCOUNT = MyBase.Columns("SDS_DISCOUNT")
            Me.columnART_NAZIV = MyBase.Columns("ART_NAZIV")
            Me.columnART_SIFRA = MyBase.Columns("ART_SIFRA")
            Me.columnTOTAL = MyBase.Columns("TOTAL")
            Me.columnSDS_PRICE_STAVKA_TOTAL = MyBase.Columns("SDS_PRICE_STAVKA_TOTAL")
            Me.columnSDS_PRICE_PAKIRANJE = MyBase.Columns("SDS_PRICE_PAKIRANJE")
            Me.columnSDS_PP = MyBase.Columns("SDS_PP")
            Me.columnART_BAR_KOD = MyBase.Columns("ART_BAR_KOD")
            Me.columnART_IS_KOMISIJA = MyBase.Columns("ART_IS_KOMISIJA")
            Me.columnTAX_VALUE = MyBase.Columns("TAX_VALUE")
            Me.columnSDS_PRICE_JED_PRODAJNI = MyBase.Columns("SDS_PRICE_JED_PRODAJNI")
            Me.columnSDS_PRICE_JED_PRODAJNI_MPC = MyBase.Columns("SDS_PRICE_JED_PRODAJNI_MPC")
            Me.columnART_PAKIRANJE = MyBase.Columns("ART_PAKIRANJE")
            Me.columnSDS_PN = MyBase.Columns("SDS_PN")
            Me.columnSDS_PRICE_JED_VALUTA = MyBase.Columns("SDS_PRICE_JED_VALUTA")
            Me.columnSDZ_VALUTA_TECAJ = MyBase.Columns("SDZ_VALUTA_TECAJ")
            Me.columnTAX_PNP_VALUE = MyBase.Columns("TAX_PNP_VALUE")
            Me.columnTAX_NAME = MyBase.Columns("TAX_NAME")
            Me.columnSDS_TAX_ID = MyBase.Columns("SDS_TAX_ID")
            Me.columnART_SIFRA_DOBAVLJACA = MyBase.Columns("ART_SIFRA_DOBAVLJACA")
            Me.columnSDS_NORM_ID = MyBase.Columns("SDS_NORM_ID")
            Me.columnSDS_ADDITIONA_DATA = MyBase.Columns("SDS_ADDITIONA_DATA")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Private Sub InitClass()
            Me.columnSDS_ID = New Global.System.Data.DataColumn("SDS_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_ID)
            Me.columnSDS_SDZ_ID = New Global.System.Data.DataColumn("SDS_SDZ_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_SDZ_ID)
            Me.columnSDS_ART_ID = New Global.System.Data.DataColumn("SDS_ART_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_ART_ID)
            Me.columnSDS_MAT_ID = New Global.System.Data.DataColumn("SDS_MAT_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_MAT_ID)
            Me.columnSDS_STAVKA_OPIS = New Global.System.Data.DataColumn("SDS_STAVKA_OPIS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_STAVKA_OPIS)
            Me.columnSDS_MJERA = New Global.System.Data.DataColumn("SDS_MJERA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_MJERA)
            Me.columnSDS_COUNT = New Global.System.Data.DataColumn("SDS_COUNT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_COUNT)
            Me.columnSDS_PRICE_JED = New Global.System.Data.DataColumn("SDS_PRICE_JED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PRICE_JED)
            Me.columnSDS_PRICE_JED_ZAVISNI = New Global.System.Data.DataColumn("SDS_PRICE_JED_ZAVISNI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PRICE_JED_ZAVISNI)
            Me.columnSDS_PRICE_JED_TOTAL = New Global.System.Data.DataColumn("SDS_PRICE_JED_TOTAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PRICE_JED_TOTAL)
            Me.columnSDS_DISCOUNT = New Global.System.Data.DataColumn("SDS_DISCOUNT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_DISCOUNT)
            Me.columnART_NAZIV = New Global.System.Data.DataColumn("ART_NAZIV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_NAZIV)
            Me.columnART_SIFRA = New Global.System.Data.DataColumn("ART_SIFRA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_SIFRA)
            Me.columnTOTAL = New Global.System.Data.DataColumn("TOTAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL)
            Me.columnSDS_PRICE_STAVKA_TOTAL = New Global.System.Data.DataColumn("SDS_PRICE_STAVKA_TOTAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PRICE_STAVKA_TOTAL)
            Me.columnSDS_PRICE_PAKIRANJE = New Global.System.Data.DataColumn("SDS_PRICE_PAKIRANJE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PRICE_PAKIRANJE)
            Me.columnSDS_PP = New Global.System.Data.DataColumn("SDS_PP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PP)
            Me.columnART_BAR_KOD = New Global.System.Data.DataColumn("ART_BAR_KOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_BAR_KOD)
            Me.columnART_IS_KOMISIJA = New Global.System.Data.DataColumn("ART_IS_KOMISIJA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_IS_KOMISIJA)
            Me.columnTAX_VALUE = New Global.System.Data.DataColumn("TAX_VALUE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTAX_VALUE)
            Me.columnSDS_PRICE_JED_PRODAJNI = New Global.System.Data.DataColumn("SDS_PRICE_JED_PRODAJNI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PRICE_JED_PRODAJNI)
            Me.columnSDS_PRICE_JED_PRODAJNI_MPC = New Global.System.Data.DataColumn("SDS_PRICE_JED_PRODAJNI_MPC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PRICE_JED_PRODAJNI_MPC)
            Me.columnART_PAKIRANJE = New Global.System.Data.DataColumn("ART_PAKIRANJE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_PAKIRANJE)
            Me.columnSDS_PN = New Global.System.Data.DataColumn("SDS_PN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PN)
            Me.columnSDS_PRICE_JED_VALUTA = New Global.System.Data.DataColumn("SDS_PRICE_JED_VALUTA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_PRICE_JED_VALUTA)
            Me.columnSDZ_VALUTA_TECAJ = New Global.System.Data.DataColumn("SDZ_VALUTA_TECAJ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDZ_VALUTA_TECAJ)
            Me.columnTAX_PNP_VALUE = New Global.System.Data.DataColumn("TAX_PNP_VALUE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTAX_PNP_VALUE)
            Me.columnTAX_NAME = New Global.System.Data.DataColumn("TAX_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTAX_NAME)
            Me.columnSDS_TAX_ID = New Global.System.Data.DataColumn("SDS_TAX_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_TAX_ID)
            Me.columnART_SIFRA_DOBAVLJACA = New Global.System.Data.DataColumn("ART_SIFRA_DOBAVLJACA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnART_SIFRA_DOBAVLJACA)
            Me.columnSDS_NORM_ID = New Global.System.Data.DataColumn("SDS_NORM_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_NORM_ID)
            Me.columnSDS_ADDITIONA_DATA = New Global.System.Data.DataColumn("SDS_ADDITIONA_DATA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDS_ADDITIONA_DATA)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Function NewRM_STAVKERow() As RM_STAVKERow
            Return CType(Me.NewRow,RM_STAVKERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RM_STAVKERow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RM_STAVKERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent RM_STAVKERowChanged(Me, New RM_STAVKERowChangeEvent(CType(e.Row,RM_STAVKERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent RM_STAVKERowChanging(Me, New RM_STAVKERowChangeEvent(CType(e.Row,RM_STAVKERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent RM_STAVKERowDeleted(Me, New RM_STAVKERowChangeEvent(CType(e.Row,RM_STAVKERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent RM_STAVKERowDeleting(Me, New RM_STAVKERowChangeEvent(CType(e.Row,RM_STAVKERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Sub RemoveRM_STAVKERow(ByVal row As RM_STAVKERow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
