' Holds one project task and its data-access calls: loads it through DAL_DB_PROJECT, inserts it,
' updates it and deletes it, and keeps its columns as properties and public fields. Data flows
' from ID to Refresh to PROJECTTASKS_GetByID, and the first returned row is copied into the
' members. While copying, Refresh also derives the permission and approval flags from the
' logged-in user and the stored values. GetDocumentPath, GetTaskTxtData and GetOdgovornaOsobaMail
' only read the loaded members, so they depend on a prior Refresh, on the ID constructor or on
' Insert. Each database call builds its own DAL_DB_PROJECT from G_ConString.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.SqlClient
Imports DRATATO

Public Class PROJ_Task

	''' <summary>
	''' Replaced with a new DAL_DB_PROJECT at the start of Refresh, Insert, Update and Delete, so no
	''' data-access object carries over from one call to the next.
	''' </summary>
	Private oDB As DAL_DB_PROJECT


	Public Property PROJECT As String
       Public Property PROJ_USER_ID_ODGOVORAN As Integer

       ''' <summary>
       ''' CAN_EDIT and CAN_EDIT_PARTIAL are not copied from a column as they stand; Refresh
       ''' computes them, so they only hold meaningful values after a load.
       ''' </summary>
       Public Property CAN_EDIT As Boolean
       Public Property CAN_EDIT_PARTIAL As Boolean
       Public Property PLANED_HOURS As Integer
       Public Property DONE_PERCENTAGE As Integer
       Public Property PHASE_ID As Integer
       Public Property PHASE As String
       Public Property PROJ_ID As Integer
       Public Property PLANED_BUDGET As Double
       Public Property PLANED_INCOME As Double


	Private m_KOR_DOD_ID As Integer
	Private m_KOR_ODOBRIO_ID As Integer
	Private m_KOR_DOD_NAZIV As String
	Private m_KOR_ODOBRIO_NAZIV As String
	Private m_RedniBr As Integer

	Private m_ODOBRENO As Boolean
	Private m_DATE_PLANED_START As Date
	Private m_DATE_PLANED_END As Date

	Private m_DAT_ZAVRSETKA As Date
	Private m_DAT_ODOBRENJA As Date
	Private m_DAT_REMIND_KOR_KRE As Date
	Private m_DAT_REMIND_KOR_DOD As Date
	Private m_OPIS_ZAHTJEVA As String
       Private m_NASLOV As String
       Private m_ID As Integer

	Public Property NASLOV() As String
		Get
			Return m_NASLOV
		End Get
		Set(ByVal value As String)
			m_NASLOV = value
		End Set
	End Property

	Public Property RedniBr() As Integer
		Get
			Return m_RedniBr
		End Get
		Set(ByVal value As Integer)
			m_RedniBr = value
		End Set
	End Property


	Public Property KOR_ODOBRIO_ID() As Integer
		Get
			Return m_KOR_ODOBRIO_ID
		End Get
		Set(ByVal value As Integer)
			m_KOR_ODOBRIO_ID = value
		End Set
	End Property


	Public Property KOR_DOD_ID() As Integer
		Get
			Return m_KOR_DOD_ID
		End Get
		Set(ByVal value As Integer)
			m_KOR_DOD_ID = value
		End Set
	End Property


	Public Property OPIS_ZAHTJEVA() As String
		Get
			Return m_OPIS_ZAHTJEVA
		End Get
		Set(ByVal value As String)
			m_OPIS_ZAHTJEVA = value
		End Set
	End Property


	Public Property KOR_DOD_NAZIV() As String
		Get
			Return m_KOR_DOD_NAZIV
		End Get
		Set(ByVal value As String)
			m_KOR_DOD_NAZIV = value
		End Set
	End Property


	Public Property KOR_ODOBRIO_NAZIV() As String
		Get
			Return m_KOR_ODOBRIO_NAZIV
		End Get
		Set(ByVal value As String)
			m_KOR_ODOBRIO_NAZIV = value
		End Set
	End Property


       Public Property ID As Integer
           Get
               Return m_ID
           End Get
           Set(ByVal value As Integer)
               m_ID = value
           End Set
       End Property


	Public Property ODOBRENO() As Boolean
		Get
			Return m_ODOBRENO
		End Get
		Set(ByVal value As Boolean)
			m_ODOBRENO = value
		End Set
	End Property


	Public Property DATE_PLANED_START() As Date
		Get
			Return m_DATE_PLANED_START
		End Get
		Set(ByVal value As Date)
			m_DATE_PLANED_START = value
		End Set
	End Property

	Public Property DATE_PLANED_END() As Date
		Get
			Return m_DATE_PLANED_END
		End Get
		Set(ByVal value As Date)
			m_DATE_PLANED_END = value
		End Set
	End Property

	Public Property DAT_ZAVRSETKA() As Date
		Get
			Return m_DAT_ZAVRSETKA
		End Get
		Set(ByVal value As Date)
			m_DAT_ZAVRSETKA = value
		End Set
	End Property


	Public Property DAT_ODOBRENJA() As Date
		Get
			Return m_DAT_ODOBRENJA
		End Get
		Set(ByVal value As Date)
			m_DAT_ODOBRENJA = value
		End Set
	End Property


	Public Property DAT_REMIND_KOR_KRE() As Date
		Get
			Return m_DAT_REMIND_KOR_KRE
		End Get
		Set(ByVal value As Date)
			m_DAT_REMIND_KOR_KRE = value
		End Set
	End Property


	Public Property DAT_REMIND_KOR_DOD() As Date
		Get
			Return m_DAT_REMIND_KOR_DOD
		End Get
		Set(ByVal value As Date)
			m_DAT_REMIND_KOR_DOD = value
		End Set
	End Property

	''' <summary>
	''' STATUS_ID and the public fields below are filled by Refresh alongside the properties, and
	''' GetTaskTxtData reads several of them.
	''' </summary>
	Public STATUS_ID As Integer

	Public TASK_TIP_ID As Integer
	Public LIST_ITEM_IN_ID As Integer
	Public LIST_ITEM_OUT_ID As Integer

	Public COUNT_ASSESSMENT As Double
	Public COUNT_DONE As Double
	Public COUNT_FACTURED As Double

	Public STATUS_NAZIV As String
	Public STATUS_IS_FINAL As Boolean

	Public TASK_TIP As String
	Public LIST_OBLECT_IN_NAZIV As String
	Public LIST_OBLECT_OUT_NAZIV As String
	''' <summary>
	''' Holds the whole table returned by the last Refresh, including columns not mapped to any
	''' member, and is replaced even when that table has no rows.
	''' </summary>
	Public DT_TASK_DATA As DataTable
       Public PROJ_LABEL As String

       Public PROJ_TYPE_ID As Integer

       Public PARTNER_NAME As String

       Public PT_IS_CONFIRMED As Boolean

	''' <summary>
	''' Queries by the ID currently set, so ID must be assigned first, and copies the first row's
	''' columns into the members through GetValue.
	''' </summary>
	Public Sub Refresh()
		oDB = New DAL_DB_PROJECT(G_ConString)

		Try
			Dim dt_data As DataTable = oDB.PROJECTTASKS_GetByID(ID)
			DT_TASK_DATA = dt_data
			' When no row comes back, every member keeps its previous value; only DT_TASK_DATA
			' changes.
			If dt_data.Rows.Count > 0 Then
				Me.ID = GetValue(dt_data.Rows(0), "PT_ID")
				Me.PROJ_ID = GetValue(dt_data.Rows(0), "PT_PROJ_ID")
				Me.PHASE_ID = GetValue(dt_data.Rows(0), "PT_PF_ID")
				Me.PHASE = GetValue(dt_data.Rows(0), "PF_NAZIV")
				Me.NASLOV = GetValue(dt_data.Rows(0), "PT_NAZIV")

				Me.DATE_PLANED_START = GetValue(dt_data.Rows(0), "PT_DATE_START")
				Me.DATE_PLANED_END = GetValue(dt_data.Rows(0), "PT_DATE_END")
				' KOR_DOD_ID comes from PT_USER_ID_ODGOVORAN, while PROJ_USER_ID_ODGOVORAN below
				' comes from the project's PROJ_USR_ID_RESPONSIBLE; the edit checks compare the
				' logged-in user against both.
				Me.KOR_DOD_ID = GetValue(dt_data.Rows(0), "PT_USER_ID_ODGOVORAN")

				Me.KOR_DOD_NAZIV = GetValue(dt_data.Rows(0), "UserAsign")

				Me.DONE_PERCENTAGE = GetValue(dt_data.Rows(0), "PT_PERCENTAGE")

				Me.DAT_ZAVRSETKA = GetValue(dt_data.Rows(0), "PT_DATE_FINISHED")
				Me.DAT_ODOBRENJA = GetValue(dt_data.Rows(0), "PT_DATE_ODOBRENJA")

				Me.PLANED_HOURS = GetValue(dt_data.Rows(0), "PT_TASK_PLANED_HOURS")

				' RedniBr is filled from PT_ORDER.
				Me.RedniBr = GetValue(dt_data.Rows(0), "PT_ORDER")
				Me.PLANED_BUDGET = GetValue(dt_data.Rows(0), "PT_PLANED_BUDGET")
				Me.PLANED_INCOME = GetValue(dt_data.Rows(0), "PT_PLANED_INCOME")
				Me.OPIS_ZAHTJEVA = GetValue(dt_data.Rows(0), "PT_DESCRIPTION")


				Me.PROJECT = GetValue(dt_data.Rows(0), "PROJ_NAZIV")
				Me.PROJ_USER_ID_ODGOVORAN = GetValue(dt_data.Rows(0), "PROJ_USR_ID_RESPONSIBLE")

				Me.LIST_ITEM_IN_ID = GetValue(dt_data.Rows(0), "PT_LIST_ITEM_IN_ID")
				Me.LIST_ITEM_OUT_ID = GetValue(dt_data.Rows(0), "PT_LIST_ITEM_OUT_ID")

				Me.COUNT_ASSESSMENT = GetValue(dt_data.Rows(0), "PT_COUNT_ASSESSMENT")
				Me.COUNT_DONE = GetValue(dt_data.Rows(0), "PT_COUNT_DONE")
                   Me.COUNT_FACTURED = GetValue(dt_data.Rows(0), "PT_COUNT_FACTURED")
				Me.STATUS_ID = GetValue(dt_data.Rows(0), "PT_STATUS_ID")
				Me.STATUS_NAZIV = GetValue(dt_data.Rows(0), "STATUS_NAZIV")


				Me.LIST_OBLECT_IN_NAZIV = GetValue(dt_data.Rows(0), "LIST_OBLECT_IN_NAZIV")
				Me.LIST_OBLECT_OUT_NAZIV = GetValue(dt_data.Rows(0), "LIST_OBLECT_OUT_NAZIV")
				Me.TASK_TIP_ID = GetValue(dt_data.Rows(0), "PT_TASK_TIP_ID")
                   Me.TASK_TIP = GetValue(dt_data.Rows(0), "TASK_TIP")
                   Me.PROJ_LABEL = GetValue(dt_data.Rows(0), "PROJ_LABEL")

                   Me.PROJ_TYPE_ID = GetValue(dt_data.Rows(0), "PROJ_TYPE_ID")

                   Me.STATUS_IS_FINAL = GetValue(dt_data.Rows(0), "STATUS_IS_FINAL")
                   Me.PARTNER_NAME = GetValue(dt_data.Rows(0), "PARTNER_NAME")
                   Me.PT_IS_CONFIRMED = GetValue(dt_data.Rows(0), "PT_IS_CONFIRMED")

                   ' CAN_EDIT_PARTIAL is True only when the column equals exactly 100; a value of
                   ' 50 or 0 gives False.
                   If GetValue(dt_data.Rows(0), "CAN_EDIT_PARTIAL") = 100 Then
					Me.CAN_EDIT_PARTIAL = True
				Else
					Me.CAN_EDIT_PARTIAL = False
				End If
                   ' Must stay after the assignments of KOR_DOD_ID and PROJ_USER_ID_ODGOVORAN
                   ' above, because it compares against them. The plain Or evaluates all three
                   ' conditions: a user with ID 7 who is neither the assignee nor the responsible
                   ' user still gets True when IsAdmin is set.
                   If G_Korisnik_Logged.ID = Me.KOR_DOD_ID Or G_Korisnik_Logged.ID = Me.PROJ_USER_ID_ODGOVORAN Or G_Korisnik_Logged.IsAdmin Then
                       Me.CAN_EDIT = True
                   Else
                       Me.CAN_EDIT = False
                   End If

				' Approval is derived rather than read from a column: any approval date other than
				' Date.MinValue marks the task approved.
				If Me.DAT_ODOBRENJA.Equals(Date.MinValue) Then
					Me.ODOBRENO = False
				Else
					Me.ODOBRENO = True
				End If
			Else
			End If


		Catch ex As Exception
			' The message is shown to the user, and then a new Exception with the same message and
			' the original's inner exception is thrown, so the caller gets the exception after the
			' box has been shown.
			MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
			Throw New Exception(ex.Message, ex.InnerException)
		End Try

	End Sub

	''' <summary>
	''' ID is set before the call because Refresh queries by it; VB matches names
	''' case-insensitively, so refresh here calls Refresh.
	''' </summary>
	Public Sub New(ByVal iID As Integer)
		Me.ID = iID
		refresh()
	End Sub

	''' <summary>
	''' Leaves every member at its default value, for building a new task that is then stored with
	''' Insert.
	''' </summary>
	Public Sub New()
	End Sub

	''' <summary>
	''' Stores the current members, takes the returned value as the new ID and reloads, so derived
	''' members such as STATUS_NAZIV, CAN_EDIT and ODOBRENO reflect the stored row.
	''' </summary>
	Sub Insert()
		oDB = New DAL_DB_PROJECT(G_ConString)
		Try
               Me.ID = oDB.PROJECTTASKS_Insert(Me)
               Refresh()
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Sub

	''' <summary>
	''' Writes the members as they stand and does not reload, so derived fields such as STATUS_NAZIV
	''' or CAN_EDIT keep their old values until Refresh is called.
	''' </summary>
	Sub Update()
		oDB = New DAL_DB_PROJECT(G_ConString)
		Try
               oDB.PROJECTTASKS_Update(Me)
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Sub
	''' <summary>
	''' Deletes by ID only; the object's members are left as they were after the call.
	''' </summary>
	Sub Delete()
		oDB = New DAL_DB_PROJECT(G_ConString)
		Try
			oDB.PROJECTTASKS_Delete(Me.ID)
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Sub

	''' <summary>
	''' Returns True when the logged-in user is either the project's responsible user or the task's
	''' KOR_DOD_ID, and Exit Try skips the second check once the first one matches. Unlike CAN_EDIT,
	''' this check ignores IsAdmin. Any exception is reported through SHOW_EXCEPTION_MESSAGE, and
	''' bRet is returned as it stood.
	''' </summary>
	Public Function CanUserLoggedLjutskiPotencijalAdministrate() As Boolean
		Dim bRet As Boolean = False
		Try
			'IF MANAGER OF POS AND IF THE COORDINATOR OF THE AGENT
			If Me.PROJ_USER_ID_ODGOVORAN = G_Korisnik_Logged.ID Then
				bRet = True
				Exit Try
			End If

			'LOGGED USER IS AGENT OF THE PROJECT
			If Me.KOR_DOD_ID = G_Korisnik_Logged.ID Then
				bRet = True
				Exit Try
			End If

		Catch ex As Exception
			SHOW_EXCEPTION_MESSAGE(ex.Message)
		End Try

		Return bRet

	End Function


	''' <summary>
	''' Builds the task's document folder under the configured PROJ_DOCUMENT_PATH and creates the
	''' folder if it is missing. Returns "" when the setting is blank, when the configured root does
	''' not exist, or when the folder creation reports iCodeID -1.
	''' </summary>
	Function GetDocumentPath() As String

		Dim ret As String = ""
		Try

			' A blank setting skips the whole block, so ret stays "" and is returned at the end.
			If G_Postavke_DB.PROJ_DOCUMENT_PATH.Trim <> "" Then


				ret = G_Postavke_DB.PROJ_DOCUMENT_PATH.Trim
				' The configured root must already exist; only the folders below it are created
				' here.
				If DirectoryExists(G_Postavke_DB.PROJ_DOCUMENT_PATH.Trim) Then

					If Not G_Postavke_DB.PROJ_DOCUMENT_PATH.Trim.EndsWith("\") Then
						ret = ret & "\"
					End If

                       ' Example: root "D:\Docs", PROJ_LABEL "P-12", the partner option on with
                       ' PARTNER_NAME "Alfa" (passed through RemoveFileIlegalCharacters), the
                       ' per-task option off and ID 57 give "D:\Docs\P-12_Alfa\57". With
                       ' PRO_USE_PROJECT_DOC_PATH_FOR_TASK on, every task of that project shares
                       ' "D:\Docs\P-12_Alfa".
                       ret = ret & Me.PROJ_LABEL.ToString

                       If G_Postavke_DB.PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME Then
                           ret = ret & "_" & RemoveFileIlegalCharacters(Me.PARTNER_NAME)
                       End If

                       If Not G_Postavke_DB.PRO_USE_PROJECT_DOC_PATH_FOR_TASK Then
                           ret = ret & "\" & Me.ID.ToString
                       End If

                       If Not DirectoryExists(ret) Then
                           ' Only an iCodeID of -1 counts as a failure; any other code lets the
                           ' built path be returned.
                           Dim result As ResultStruct = mod_IO_Files.CreateDirectory(ret)
                           If result.iCodeID = -1 Then
                               Return ""
                           End If
                       End If


                   Else
                       Return ""
                   End If
                   Return ret
               End If

		Catch ex As Exception
			' The error is shown in a message box and not rethrown, and the function then returns
			' whatever ret held when the exception occurred.
			MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
		End Try

		Return ret

	End Function


       ''' <summary>
       ''' Builds a multi-line text summary of the loaded task: one "label value" line per member,
       ''' each preceded by vbCrLf. The project line is always written; the other lines appear only
       ''' when their value is non-empty or non-default. Any exception is swallowed.
       ''' </summary>
       Function GetTaskTxtData() As String

           Dim ret As String = ""
           Try
               Dim s As String

               If Me.PROJECT <> "" Then
                   s = "Projekt:"
                   ' Only the project label uses the key PRO_PROJECT; every later label is passed
                   ' with the shared key PRO_.
                   SetControlStaticText(s, "PRO_PROJECT", True)
                   ' Example: PROJECT "Web" and PROJ_LABEL "P-12" give "Projekt: Web  -  P-12";
                   ' with PROJECT empty, the line holds only the label.
                   ret = ret & vbCrLf & s & " " & Me.PROJECT & "  -  " & Me.PROJ_LABEL
               Else
                   s = "Projekt:"
                   SetControlStaticText(s, "PRO_PROJECT", True)
                   ret = ret & vbCrLf & s & " " & Me.PROJ_LABEL
               End If
               If Me.NASLOV <> "" Then
                   s = "Naslov:"
                   SetControlStaticText(s, "PRO_", True)
                   ret = ret & vbCrLf & s & " " & Me.NASLOV
               End If

               If Me.TASK_TIP <> "" Then
                   s = "Tip:"
                   SetControlStaticText(s, "PRO_", True)
                   ret = ret & vbCrLf & s & " " & Me.TASK_TIP
               End If
               If Me.KOR_DOD_NAZIV <> "" Then
                   s = "Odgovorni korisnik:"
                   SetControlStaticText(s, "PRO_", True)
                   ret = ret & vbCrLf & s & " " & Me.KOR_DOD_NAZIV
               End If


               If Me.LIST_OBLECT_IN_NAZIV <> "" Then
                   s = "Izvorni jezik:"
                   SetControlStaticText(s, "PRO_", True)
                   ret = ret & vbCrLf & s & " " & Me.LIST_OBLECT_IN_NAZIV
               End If

               If Me.LIST_OBLECT_OUT_NAZIV <> "" Then
                   s = "Ciljani jezik:"
                   SetControlStaticText(s, "PRO_", True)
                   ret = ret & vbCrLf & s & " " & Me.LIST_OBLECT_OUT_NAZIV
               End If

               If Me.STATUS_NAZIV <> "" Then
                   s = "Status:"
                   SetControlStaticText(s, "PRO_", True)
                   ret = ret & vbCrLf & s & " " & Me.STATUS_NAZIV.ToString
               End If

               ' For the Double and Integer members, comparing with Nothing means comparing with
               ' 0, so a count, amount or hour total of exactly 0 is left out of the summary.
               If Me.COUNT_ASSESSMENT <> Nothing Then
                   s = "Planirane kartice:"
                   SetControlStaticText(s, "PRO_", True)
                   ret = ret & vbCrLf & s & " " & Me.COUNT_ASSESSMENT.ToString
               End If
               If Me.COUNT_DONE <> Nothing Then
                   s = "Prijavljene kartice:"
                   SetControlStaticText(s, "PRO_", True)
                   ret = ret & vbCrLf & s & " " & Me.COUNT_DONE.ToString
               End If

               If Me.COUNT_FACTURED <> Nothing Then
                   s = "Obračunato kljientu:"
                   SetControlStaticText(s, "PRO_", True)
                   ret = ret & vbCrLf & s & " " & Me.COUNT_FACTURED.ToString
               End If

               If Me.PHASE <> "" Then
                   s = "Faza:"
                   SetControlStaticText(s, "PRO_", True)
                   ret = ret & vbCrLf & s & " " & Me.PHASE
               End If

               ' For a Date, Nothing is Date.MinValue, so an unset planned date produces no line.
               If Me.DATE_PLANED_START <> Nothing Then
                   s = "Početak:"
                   SetControlStaticText(s, "PRO_", True)
                   ret = ret & vbCrLf & s & " " & DateToString(Me.DATE_PLANED_START, False)
               End If

               If Me.DATE_PLANED_END <> Nothing Then
                   s = "Rok završetka:"
                   SetControlStaticText(s, "PRO_", True)
                   ret = ret & vbCrLf & s & " " & DateToString(Me.DATE_PLANED_END, False)
               End If

               If Me.OPIS_ZAHTJEVA <> "" Then
                   s = "Opis zadatka:"
                   SetControlStaticText(s, "PRO_", True)
                   ret = ret & vbCrLf & s & " " & Me.OPIS_ZAHTJEVA
               End If

               If Me.PLANED_INCOME <> Nothing Then
                   s = "Planirani prihodi:"
                   SetControlStaticText(s, "PRO_", True)
                   ret = ret & vbCrLf & s & " " & Me.PLANED_INCOME.ToString
               End If

               If Me.PLANED_BUDGET <> Nothing Then
                   s = "Planirani rashodi:"
                   SetControlStaticText(s, "PRO_", True)
                   ret = ret & vbCrLf & s & " " & Me.PLANED_BUDGET.ToString
               End If


               If Me.PLANED_HOURS <> Nothing Then
                   s = "Planirani sati:"
                   SetControlStaticText(s, "PRO_", True)
                   ret = ret & vbCrLf & s & " " & Me.PLANED_HOURS.ToString
               End If

               ' Every line was prefixed with vbCrLf, so Trim removes the leading line break; it
               ' also strips trailing whitespace from the last value.
               ret = ret.Trim
           Catch ex As Exception
           End Try

           Return ret

       End Function

	''' <summary>
	''' Returns the Email of the user in KOR_DOD_ID, falling back to EmailAlternative when Email is
	''' blank, and "" when both are blank. A KOR_DOD_ID of 0 skips the BASE_User lookup, and any
	''' exception from the lookup is swallowed so "" is returned.
	''' </summary>
	Function GetOdgovornaOsobaMail() As String

		Dim s As String = ""

		Try
               If Not Me.KOR_DOD_ID.Equals(0) Then

                   ''GET MAIL OF ODGOVORNE OSOBE IF IT EXIST
                   Dim user_dod As New BASE_User(Me.KOR_DOD_ID)
                   If user_dod.Email <> "" Then
                       Return user_dod.Email
                   End If

                   If user_dod.EmailAlternative <> "" Then
                       Return user_dod.EmailAlternative
                   End If

               End If
		Catch ex As Exception
           End Try

           Return s
	End Function

   End Class
