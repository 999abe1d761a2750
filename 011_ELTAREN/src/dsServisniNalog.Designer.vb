Partial Public Class dsServisniNalog
	Inherits Global.System.Data.DataSet
	
	Partial Public Class dtSNDataTable
		Inherits Global.System.Data.TypedTableBase(Of dtSNRow)
		
		Private columnSN_LABEL As Global.System.Data.DataColumn
		
		Private columnSN_DATUM_PRIJEMA As Global.System.Data.DataColumn
		
		Private columnSN_DATUM_ZAVRSETKA As Global.System.Data.DataColumn
		
		Private columnSN_DATUM_OBAVJESTI As Global.System.Data.DataColumn
		
		Private columnSN_DATUM_PREUZIMANJA As Global.System.Data.DataColumn
		
		Private columnSN_DATUM_STATUSA As Global.System.Data.DataColumn
		
		Private columnSN_DATUM_KUPNJE_OPREME As Global.System.Data.DataColumn
		
		Private columnSN_PROIZVOD_OPREMA As Global.System.Data.DataColumn
		
		Private columnSN_PROIZVOD_MODEL As Global.System.Data.DataColumn
		
		Private columnSN_PROIZVOD_SERIJSKI_BROJ As Global.System.Data.DataColumn
		
		Private columnSN_PRILOZI As Global.System.Data.DataColumn
		
		Private columnSN_OPIS_KVARA As Global.System.Data.DataColumn
		
		Private columnSN_NAPOMENA As Global.System.Data.DataColumn
		
		Private columnPARTNER_PHONE As Global.System.Data.DataColumn
		
		Private columnPARTNER_MOBILE As Global.System.Data.DataColumn
		
		Private columnPARTNER_ADDRESS As Global.System.Data.DataColumn
		
		Private columnPARTNER_NAME As Global.System.Data.DataColumn
		
		Private columnVLASNIK_PHONE As Global.System.Data.DataColumn
		
		Private columnOIB As Global.System.Data.DataColumn
		
		Private columnCompanyName As Global.System.Data.DataColumn
		
		Private columnCONTACT_NAME As Global.System.Data.DataColumn
		
		Private columnSN_KM As Global.System.Data.DataColumn
		
		Private columnSN_LOKACIJA As Global.System.Data.DataColumn
		
		Private columnSN_PRIJEMNI_BROJ As Global.System.Data.DataColumn
		
		Private columnSN_REZERVACIJA_ID As Global.System.Data.DataColumn
		
		Private columnSN_ID As Global.System.Data.DataColumn
		
		Private columnUSER_ODRADIO As Global.System.Data.DataColumn
		
		Private columnSN_USER_ID_ODRADIO As Global.System.Data.DataColumn
		
		Private columnSN_PARTNER_NARUDZBA_BR As Global.System.Data.DataColumn
		
		Private columnSN_ART_COUNT As Global.System.Data.DataColumn
		
		Private columnSN_DATUM_ROK_ISPORUKE As Global.System.Data.DataColumn
		
		Private columnARTICAL_NORMATIV_NAME As Global.System.Data.DataColumn
		
		Private columnPARTNER_EMAIL As Global.System.Data.DataColumn
		
		Private columnSN_OPIS_DG As Global.System.Data.DataColumn
		
		Private columnSN_OPIS_TH As Global.System.Data.DataColumn
		
		Private columnSN_OPIS_KON As Global.System.Data.DataColumn
		
		Private columnBIRTHDATE As Global.System.Data.DataColumn
		
		Private columnUSR_SPECIJALIZACIJA As Global.System.Data.DataColumn
		
		Private columnUSR_LICENCA As Global.System.Data.DataColumn
		
		Private columnUSR_TITULA As Global.System.Data.DataColumn
		
		Private columnUSR_TITULA_SUFIX As Global.System.Data.DataColumn
		
		<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public Event dtSNRowChanging As dtSNRowChangeEventHandler
		
		<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public Event dtSNRowChanged As dtSNRowChangeEventHandler
		
		<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public Event dtSNRowDeleting As dtSNRowChangeEventHandler
		
		<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public Event dtSNRowDeleted As dtSNRowChangeEventHandler
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public ReadOnly Property CompanyNameColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnCompanyName
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public ReadOnly Property CONTACT_NAMEColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnCONTACT_NAME
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public ReadOnly Property SN_KMColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnSN_KM
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public ReadOnly Property SN_LOKACIJAColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnSN_LOKACIJA
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public ReadOnly Property SN_PRIJEMNI_BROJColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnSN_PRIJEMNI_BROJ
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public ReadOnly Property SN_REZERVACIJA_IDColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnSN_REZERVACIJA_ID
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public ReadOnly Property SN_IDColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnSN_ID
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
		Public ReadOnly Property SN_USER_ID_ODRADIOColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnSN_USER_ID_ODRADIO
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public ReadOnly Property SN_PARTNER_NARUDZBA_BRColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnSN_PARTNER_NARUDZBA_BR
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public ReadOnly Property SN_ART_COUNTColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnSN_ART_COUNT
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public ReadOnly Property SN_DATUM_ROK_ISPORUKEColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnSN_DATUM_ROK_ISPORUKE
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public ReadOnly Property ARTICAL_NORMATIV_NAMEColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnARTICAL_NORMATIV_NAME
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public ReadOnly Property PARTNER_EMAILColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnPARTNER_EMAIL
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public ReadOnly Property SN_OPIS_DGColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnSN_OPIS_DG
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public ReadOnly Property SN_OPIS_THColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnSN_OPIS_TH
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public ReadOnly Property SN_OPIS_KONColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnSN_OPIS_KON
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public ReadOnly Property BIRTHDATEColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnBIRTHDATE
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public ReadOnly Property USR_SPECIJALIZACIJAColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnUSR_SPECIJALIZACIJA
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public ReadOnly Property USR_LICENCAColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnUSR_LICENCA
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public ReadOnly Property USR_TITULAColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnUSR_TITULA
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public ReadOnly Property USR_TITULA_SUFIXColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnUSR_TITULA_SUFIX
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
		Public Default ReadOnly Property Item(ByVal index As Integer) As dtSNRow
			Get
				Return CType(Me.Rows(index),dtSNRow)
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public Overloads Sub AdddtSNRow(ByVal row As dtSNRow)
			Me.Rows.Add(row)
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public Overloads Function AdddtSNRow(ByVal SN_LABEL As String, ByVal SN_DATUM_PRIJEMA As String, ByVal SN_DATUM_ZAVRSETKA As String, ByVal SN_DATUM_OBAVJESTI As String, ByVal SN_DATUM_PREUZIMANJA As String, ByVal SN_DATUM_STATUSA As String, ByVal SN_DATUM_KUPNJE_OPREME As String, ByVal SN_PROIZVOD_OPREMA As String, ByVal SN_PROIZVOD_MODEL As String, ByVal SN_PROIZVOD_SERIJSKI_BROJ As String, ByVal SN_PRILOZI As String, ByVal SN_OPIS_KVARA As String, ByVal SN_NAPOMENA As String, ByVal PARTNER_PHONE As String, ByVal PARTNER_MOBILE As String, ByVal PARTNER_ADDRESS As String, ByVal PARTNER_NAME As String, ByVal VLASNIK_PHONE As String, ByVal OIB As String, ByVal CompanyName As String, ByVal CONTACT_NAME As String, ByVal SN_KM As String, ByVal SN_LOKACIJA As String, ByVal SN_PRIJEMNI_BROJ As String, ByVal SN_REZERVACIJA_ID As String, ByVal SN_ID As String, ByVal USER_ODRADIO As String, ByVal SN_USER_ID_ODRADIO As String, ByVal SN_PARTNER_NARUDZBA_BR As String, ByVal SN_ART_COUNT As String, ByVal SN_DATUM_ROK_ISPORUKE As String, ByVal ARTICAL_NORMATIV_NAME As String, ByVal PARTNER_EMAIL As String, ByVal SN_OPIS_DG As String, ByVal SN_OPIS_TH As String, ByVal SN_OPIS_KON As String, ByVal BIRTHDATE As String, ByVal USR_SPECIJALIZACIJA As String, ByVal USR_LICENCA As String, ByVal USR_TITULA As String, ByVal USR_TITULA_SUFIX As String) As dtSNRow
			Dim rowdtSNRow As dtSNRow = CType(Me.NewRow,dtSNRow)
			Dim columnValuesArray() As Object = New Object() {SN_LABEL, SN_DATUM_PRIJEMA, SN_DATUM_ZAVRSETKA, SN_DATUM_OBAVJESTI, SN_DATUM_PREUZIMANJA, SN_DATUM_STATUSA, SN_DATUM_KUPNJE_OPREME, SN_PROIZVOD_OPREMA, SN_PROIZVOD_MODEL, SN_PROIZVOD_SERIJSKI_BROJ, SN_PRILOZI, SN_OPIS_KVARA, SN_NAPOMENA, PARTNER_PHONE, PARTNER_MOBILE, PARTNER_ADDRESS, PARTNER_NAME, VLASNIK_PHONE, OIB, CompanyName, CONTACT_NAME, SN_KM, SN_LOKACIJA, SN_PRIJEMNI_BROJ, SN_REZERVACIJA_ID, SN_ID, USER_ODRADIO, SN_USER_ID_ODRADIO, SN_PARTNER_NARUDZBA_BR, SN_ART_COUNT, SN_DATUM_ROK_ISPORUKE, ARTICAL_NORMATIV_NAME, PARTNER_EMAIL, SN_OPIS_DG, SN_OPIS_TH, SN_OPIS_KON, BIRTHDATE, USR_SPECIJALIZACIJA, USR_LICENCA, USR_TITULA, USR_TITULA_SUFIX}
			rowdtSNRow.ItemArray = columnValuesArray
			Me.Rows.Add(rowdtSNRow)
			Return rowdtSNRow
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Public Overrides Function Clone() As Global.System.Data.DataTable
			Dim cln As dtSNDataTable = CType(MyBase.Clone,dtSNDataTable)
			cln.InitVars
			Return cln
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
			Return New dtSNDataTable()
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
		Friend Sub InitVars()
			Me.columnSN_LABEL = MyBase.Columns("SN_LABEL")
			Me.columnSN_DATUM_PRIJEMA = MyBase.Columns("SN_DATUM_PRIJEMA")
			Me.columnSN_DATUM_ZAVRSETKA = MyBase.Columns("SN_DATUM_ZAVRSETKA")
			Me.columnSN_DATUM_OBAVJESTI = MyBase.Columns("SN_DATUM_OBAVJESTI")
			Me.columnSN_DATUM_PREUZIMANJA = MyBase.Columns("SN_DATUM_PREUZIMANJA")
			Me.columnSN_DATUM_STATUSA = MyBase.Columns("SN_DATUM_STATUSA")
			Me.columnSN_DATUM_KUPNJE_OPREME = MyBase.Columns("SN_DATUM_KUPNJE_OPREME")
			Me.columnSN_PROIZVOD_OPREMA = MyBase.Columns("SN_PROIZVOD_OPREMA")
			Me.columnSN_PROIZVOD_MODEL = MyBase.Columns("SN_PROIZVOD_MODEL")
			Me.columnSN_PROIZVOD_SERIJSKI_BROJ = MyBase.Columns("SN_PROIZVOD_SERIJSKI_BROJ")
			Me.columnSN_PRILOZI = MyBase.Columns("SN_PRILOZI")
			Me.columnSN_OPIS_KVARA = MyBase.Columns("SN_OPIS_KVARA")
			Me.columnSN_NAPOMENA = MyBase.Columns("SN_NAPOMENA")
			Me.columnPARTNER_PHONE = MyBase.Columns("PARTNER_PHONE")
			Me.columnPARTNER_MOBILE = MyBase.Columns("PARTNER_MOBILE")
			Me.columnPARTNER_ADDRESS = MyBase.Columns("PARTNER_ADDRESS")
			Me.columnPARTNER_NAME = MyBase.Columns("PARTNER_NAME")
			Me.columnVLASNIK_PHONE = MyBase.Columns("VLASNIK_PHONE")
			Me.columnOIB = MyBase.Columns("OIB")
			Me.columnCompanyName = MyBase.Columns("CompanyName")
			Me.columnCONTACT_NAME = MyBase.Columns("CONTACT_NAME")
			Me.columnSN_KM = MyBase.Columns("SN_KM")
			Me.columnSN_LOKACIJA = MyBase.Columns("SN_LOKACIJA")
			Me.columnSN_PRIJEMNI_BROJ = MyBase.Columns("SN_PRIJEMNI_BROJ")
			Me.columnSN_REZERVACIJA_ID = MyBase.Columns("SN_REZERVACIJA_ID")
			Me.columnSN_ID = MyBase.Columns("SN_ID")
			Me.columnUSER_ODRADIO = MyBase.Columns("USER_ODRADIO")
			Me.columnSN_USER_ID_ODRADIO = MyBase.Columns("SN_USER_ID_ODRADIO")
			Me.columnSN_PARTNER_NARUDZBA_BR = MyBase.Columns("SN_PARTNER_NARUDZBA_BR")
			Me.columnSN_ART_COUNT = MyBase.Columns("SN_ART_COUNT")
			Me.columnSN_DATUM_ROK_ISPORUKE = MyBase.Columns("SN_DATUM_ROK_ISPORUKE")
			Me.columnARTICAL_NORMATIV_NAME = MyBase.Columns("ARTICAL_NORMATIV_NAME")
			Me.columnPARTNER_EMAIL = MyBase.Columns("PARTNER_EMAIL")
			Me.columnSN_OPIS_DG = MyBase.Columns("SN_OPIS_DG")
			Me.columnSN_OPIS_TH = MyBase.Columns("SN_OPIS_TH")
			Me.columnSN_OPIS_KON = MyBase.Columns("SN_OPIS_KON")
			Me.columnBIRTHDATE = MyBase.Columns("BIRTHDATE")
			Me.columnUSR_SPECIJALIZACIJA = MyBase.Columns("USR_SPECIJALIZACIJA")
			Me.columnUSR_LICENCA = MyBase.Columns("USR_LICENCA")
			Me.columnUSR_TITULA = MyBase.Columns("USR_TITULA")
			Me.columnUSR_TITULA_SUFIX = MyBase.Columns("USR_TITULA_SUFIX")
		End Sub
		
	End Class
	
End Class
