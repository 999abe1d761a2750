' Represents one evidence record that is loaded and saved through DAL_DB_SERVIS. Its public fields
' mirror the row's columns, plus name columns read from the same result row. Refresh fills the
' fields from the row that matches ID, while Insert, Update and Delete pass the whole object, or
' only its ID, to the data layer. Each data method builds a new DAL_DB_SERVIS from G_ConString and
' stores it in m_oDB, so no service object carries over between calls. GetDocumentPath works out a
' folder for each record under the configured note path and creates it when needed.
Imports DRATATO

Public Class cls_EVIDENCIJA

	''' <summary>
	''' Reassigned at the start of every data method, so it only ever holds the service used by the
	''' latest call.
	''' </summary>
	Private m_oDB As DAL_DB_SERVIS


#Region " PUBLIC "
	''' <summary>
	''' Key of the record: Refresh and Delete look it up by this value, and Insert overwrites it
	''' with the key the data layer returns.
	''' </summary>
	Public ID As Integer
	Public EV_ID As Integer
	Public VOZILO_ID_OBJ As Integer
	Public USER_ID_OBJ As Integer
	Public STROJ_ID_OBJ As Integer
	Public EVIDENCIJA_VRSTA As String
	Public VOZILO_OBJ As String
	Public USER_OBJ As String
	Public STROJ_OBJ As String

	Public DATUM_KREIRANJA As Date
	Public DATUM_DOCUMENTA As Date
	Public DATUM_VALJANOST_DO As Date
	Public BROJ As Integer
	Public LABEL As String
	Public COMPANY_ID_ODRADIO As Integer
	Public KONTAKT_ID_ODRADIO As Guid
	Public USER_ID_ODRADIO As Integer
	Public USER_ID_CREATED As Integer
	Public COMPANY_ODRADIO As String
	Public KONTAKT_ODRADIO As String
	Public USER_ODRADIO As String
	Public BROJ_CERTIFIKATA As String
	Public BROJ_ZIGA As String
	Public OPIS As String
	Public IS_OK As Boolean
	Public TIP_ID As Integer
	Public TIP As String
	Public IS_ULAZ As Boolean
	Public COMPANY_ID As Integer
	Public KONTAKT_ID As Guid
	Public COMPANY_NAZIV As String
	Public KONTAKT_NAZIV As String
	Public IZNOS As Double
	Public DATE_IN As Date
	Public DATE_OUT As Date
	Public TITLE As String
	Public RES_ID As Integer
	Public RESURS As String
	Public PATH As String
	Public CLASS_ID As Integer
	Public DATE_ALERT As Date
	Public IS_ARHIVED As Boolean
	Public SN_ID As Integer
	Public SN_OPER_ID As Integer
	Public SN_LABEL As String
	Public SN_OPER_LABEL As String
	Public IZNOS_MAT As Double
	Public IZNOS_RAD As Double

	''' <summary>
	''' Copies the first row returned for the current ID into the fields. When no row comes back,
	''' every field keeps its previous value, so an instance built with an unknown ID stays at
	''' defaults apart from ID. Columns such as EV_NAZIV, ET_NAZIV, SN_LABEL and SNO_LABEL are
	''' filled only here, from the same result row.
	''' </summary>
	Sub Refresh()
		m_oDB = New DAL_DB_SERVIS(G_ConString)
		Try
			Dim dt As DataTable = m_oDB.EVIDENCIJE_GetByID(ID)
			If dt.Rows.Count > 0 Then
				Me.ID = GetValue(dt.Rows(0), "EVID_ID")
				Me.EV_ID = GetValue(dt.Rows(0), "EVID_EV_ID")
				Me.VOZILO_ID_OBJ = GetValue(dt.Rows(0), "EVID_VOZILO_ID_OBJ")
				Me.USER_ID_OBJ = GetValue(dt.Rows(0), "EVID_USER_ID_OBJ")
				Me.STROJ_ID_OBJ = GetValue(dt.Rows(0), "EVID_STROJ_ID_OBJ")
				Me.DATUM_KREIRANJA = GetValue(dt.Rows(0), "EVID_DATUM_KREIRANJA")
				Me.DATUM_DOCUMENTA = GetValue(dt.Rows(0), "EVID_DATUM_DOCUMENTA")
				Me.DATUM_VALJANOST_DO = GetValue(dt.Rows(0), "EVID_DATUM_VALJANOST_DO")
				Me.BROJ = GetValue(dt.Rows(0), "EVID_BROJ")
				Me.LABEL = GetValue(dt.Rows(0), "EVID_LABEL")
				Me.COMPANY_ID_ODRADIO = GetValue(dt.Rows(0), "EVID_COMPANY_ID_ODRADIO")
				Me.KONTAKT_ID_ODRADIO = GetValue(dt.Rows(0), "EVID_KONTAKT_ID_ODRADIO")
				Me.USER_ID_ODRADIO = GetValue(dt.Rows(0), "EVID_USER_ID_ODRADIO")
				Me.BROJ_CERTIFIKATA = GetValue(dt.Rows(0), "EVID_BROJ_CERTIFIKATA")
				Me.BROJ_ZIGA = GetValue(dt.Rows(0), "EVID_BROJ_ZIGA")
				Me.OPIS = GetValue(dt.Rows(0), "EVID_OPIS")
				Me.IS_OK = GetStringValue(dt.Rows(0), "EVID_IS_OK")
				Me.EVIDENCIJA_VRSTA = GetStringValue(dt.Rows(0), "EV_NAZIV")
				Me.VOZILO_OBJ = GetStringValue(dt.Rows(0), "OBJECT_VOZILO")
				Me.USER_OBJ = GetStringValue(dt.Rows(0), "OBJECT_USER")
				Me.STROJ_OBJ = GetStringValue(dt.Rows(0), "OBJECT_STROJ")
				Me.COMPANY_ODRADIO = GetStringValue(dt.Rows(0), "COMPANY_ODRADIO")
				Me.KONTAKT_ODRADIO = GetStringValue(dt.Rows(0), "KONTAKT_ODRADIO")
				Me.USER_ODRADIO = GetStringValue(dt.Rows(0), "USER_ODRADIO")
				Me.TIP = GetValue(dt.Rows(0), "ET_NAZIV")
				Me.TIP_ID = GetValue(dt.Rows(0), "ET_ID")
				Me.IS_ULAZ = GetValue(dt.Rows(0), "EVID_IS_ULAZ")
				Me.COMPANY_ID = GetValue(dt.Rows(0), "EVID_COMPANY_ID")
				Me.KONTAKT_ID = GetValue(dt.Rows(0), "EVID_KONTAKT_ID")
				Me.COMPANY_NAZIV = GetStringValue(dt.Rows(0), "COMPANY_NAZIV")
				Me.KONTAKT_NAZIV = GetStringValue(dt.Rows(0), "KONTAKT_NAZIV")
				Me.IZNOS = GetValue(dt.Rows(0), "EVID_IZNOS")
				Me.DATE_IN = GetValue(dt.Rows(0), "EVID_DATE_IN")
				Me.DATE_OUT = GetValue(dt.Rows(0), "EVID_DATE_OUT")
				Me.TITLE = GetValue(dt.Rows(0), "EVID_TITLE")
				Me.RES_ID = GetValue(dt.Rows(0), "EVID_RES_ID")
				Me.RESURS = GetStringValue(dt.Rows(0), "EVID_RESURS")
				Me.PATH = GetStringValue(dt.Rows(0), "EVID_PATH")
				Me.CLASS_ID = GetValue(dt.Rows(0), "ET_CLASS_CL")
				Me.DATE_ALERT = GetValue(dt.Rows(0), "EVID_DATE_ALERT")
				Me.IS_ARHIVED = GetValue(dt.Rows(0), "EVID_IS_ARHIVED")
				Me.SN_ID = GetValue(dt.Rows(0), "EVID_SN_ID")
				Me.SN_OPER_ID = GetValue(dt.Rows(0), "EVID_SN_OPER_ID")
				Me.IZNOS_MAT = GetValue(dt.Rows(0), "EVID_IZNOS_MAT")
				Me.IZNOS_RAD = GetValue(dt.Rows(0), "EVID_IZNOS_RAD")
				Me.SN_LABEL = GetStringValue(dt.Rows(0), "SN_LABEL")
				Me.SN_OPER_LABEL = GetStringValue(dt.Rows(0), "SNO_LABEL")
				Me.USER_ID_CREATED = GetValue(dt.Rows(0), "EVID_USER_ID_CREATED")
			End If
		Catch ex As Exception
			' Rewraps the error with the same message and inner exception, so callers receive a
			' plain Exception rather than the original exception type.
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Sub
#End Region

	''' <summary>
	''' ID must be set before Refresh because the lookup uses it.
	''' </summary>
	Sub New(ByVal iID As Integer)
		ID = iID
		Refresh()
	End Sub

	''' <summary>
	''' Leaves all fields at their defaults, for building a record that is then passed to Insert.
	''' </summary>
	Sub New()

	End Sub

	Sub Insert()
		m_oDB = New DAL_DB_SERVIS(G_ConString)
		Try
			' No Refresh follows, so fields that only Refresh fills, such as EVIDENCIJA_VRSTA or
			' TIP, are not reloaded after the insert.
			Me.ID = m_oDB.EVIDENCIJE_Insert(Me)
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Sub

	''' <summary>
	''' Returns the record's document folder, which is the trimmed CRM_NOTE_PATH plus ID, and
	''' creates that subfolder if needed. An empty setting, or a base folder that does not exist,
	''' gives an empty string. For example, a setting of " C:\Notes " with ID 42 gives C:\Notes\42.
	''' Errors are shown in a message box and not rethrown, and the function then returns whatever
	''' value it held at that moment.
	''' </summary>
	Function GetDocumentPath() As String
		GetDocumentPath = ""
		Try
			If G_Postavke_DB.CRM_NOTE_PATH.Trim() <> "" Then
				GetDocumentPath = G_Postavke_DB.CRM_NOTE_PATH.Trim()
				If DirectoryExists(G_Postavke_DB.CRM_NOTE_PATH.Trim()) = False Then
					Return ""
				Else
					' Adds the separator only when it is missing, so both C:\Notes and C:\Notes\
					' lead to C:\Notes\42.
					If G_Postavke_DB.CRM_NOTE_PATH.Trim().EndsWith("\") = False Then
						GetDocumentPath &= "\"
					End If
					Dim dirPath As String = GetDocumentPath & ID.ToString
					' CreateDirectory does nothing when the folder already exists, so repeated
					' calls return the same path.
					System.IO.Directory.CreateDirectory(dirPath)
					Return dirPath
				End If
			End If
		Catch ex As Exception
			MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
		End Try
	End Function

	''' <summary>
	''' Sends the whole object to the data layer; the fields are not reloaded afterwards.
	''' </summary>
	Sub Update()
		m_oDB = New DAL_DB_SERVIS(G_ConString)
		Try
			Call m_oDB.EVIDENCIJE_Update(Me)
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Sub

	''' <summary>
	''' Only ID is passed, and all fields stay set on the instance after the delete.
	''' </summary>
	Sub Delete()
		m_oDB = New DAL_DB_SERVIS(G_ConString)
		Try
			Call m_oDB.EVIDENCIJE_Delete(Me.ID)
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Sub


End Class
