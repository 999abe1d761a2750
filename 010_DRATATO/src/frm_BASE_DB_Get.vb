''' <summary>
''' DRATATO's own wait dialog that runs one database action (SetAction) on a BackgroundWorker and
''' hands back ResObj, isOK and m_bw_ErrMess. It answers the action numbers that DRATATO's,
''' TELRAVO's and ELTAREN's callers of DRATATO.frm_BASE_DB_Get pass (ELTAREN keeps its own copy for
''' its numbers).
''' </summary>
Public Class frm_BASE_DB_Get
    Dim isCloseOK As Boolean = False
    Public m_bw_ErrMess As String
    Public DBaseActionIndex As Integer
    Public ArgumentObj As Object
    Public isOK As Boolean
    Public ResObj As Object

    Sub New(ByVal sDisplayString As String)
        InitializeComponent()
        If sDisplayString.Trim = "" Then
            lblMessage.Text = ""
        Else
            lblMessage.Text = sDisplayString
        End If
    End Sub

    Sub New()
        InitializeComponent()
        lblMessage.Text = SetControlStatic("Rad s bazom podataka u tijeku. Pričekajte trenutak...", "BASE_MESSAGE_DB_IN_PROGRES", False)
    End Sub

    Private Sub frm_BASE_DB_Get_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not isCloseOK Then e.Cancel = True
    End Sub

    Private Sub frm_BASE_DB_Get_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        bwMain.RunWorkerAsync(DBaseActionIndex)
    End Sub

    Public Sub SetAction(ByVal ActionIndex As Integer, ByVal argument As Object)
        DBaseActionIndex = ActionIndex
        ArgumentObj = argument
    End Sub

    Private Sub bwMain_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwMain.DoWork
        Try
            Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
            Select Case DBaseActionIndex
                Case 0, DBAction.CheckConnection
                    Using con As New SqlClient.SqlConnection(G_ConString)
                        con.Open()
                    End Using
                Case -1, DBAction.LogInUser
                    Me.ResObj = CType(ArgumentObj, BASE_LOGIN).LogIn()
                Case ENUM_DB_ACTIONS._DB_REINDEX
                    Dim DLFix As New DAL_DB_FIX(G_ConString)
                    DLFix.DB_REINDEX()
                Case 10 'reload DB_SETTINGS
                    G_Postavke_DB = New BASE_Postavke_System
                    Me.ResObj = G_Postavke_DB
                Case 12 'DB_SETTINGS_Update
                    DL.DB_SETTINGS_Update(ArgumentObj)
                    G_Postavke_DB = New BASE_Postavke_System
                    Me.ResObj = G_Postavke_DB
                Case 13 'DB_SETTINGS_UpdateDateLock
                    DL.DB_SETTINGS_UpdateDateLock(ArgumentObj)
                    G_Postavke_DB = New BASE_Postavke_System
                    Me.ResObj = G_Postavke_DB
                Case 18 'all users
                    G_AllUsers = DL.GetAllUsers().Tables(0)
                    Me.ResObj = G_AllUsers
                Case 19, 201 'user by ID
                    Me.ResObj = New BASE_User(CInt(ArgumentObj))
                Case 103 'users by filter
                    Me.ResObj = DL.USERS_Get_ByFilter(ArgumentObj)
                Case 122 'user insert or update
                    Dim oUser As BASE_User = ArgumentObj
                    Dim iID As Integer = CInt(DL.InsertOrUpdateUser(oUser))
                    If iID <= 0 Then iID = oUser.ID
                    Me.ResObj = New BASE_User(iID)
                Case 123 'user by code (sifra)
                    Dim dt As DataTable = DL.BASE_USER_GetBySifra(CStr(ArgumentObj))
                    If dt.Rows.Count > 0 Then
                        Me.ResObj = New BASE_User(dt.Rows(0))
                    Else
                        Me.ResObj = New BASE_User
                    End If
                Case 50 'CRM settings: channels and types
                    Dim DLCrm As New DAL_DB_CRM(G_ConString)
                    Dim ds As DataSet = DLCrm.CRM_GetSettings()
                    G_CRM_CHANELS = ds.Tables(0)
                    If ds.Tables.Count > 1 Then G_CRM_TYPES = ds.Tables(1)
                    Me.ResObj = ds
                Case 51 'note by ID
                    Me.ResObj = New CRM_Note(CType(ArgumentObj, Guid))
                Case 57 'note statuses
                    Dim DLCrm As New DAL_DB_CRM(G_ConString)
                    G_NOTES_STATUSES = DLCrm.NOTE_STATUS_GetAll()
                    Me.ResObj = G_NOTES_STATUSES
                Case 115 'contact by ID
                    Me.ResObj = New BASE_Contact(CType(ArgumentObj, Guid))
                Case 119 'company discount
                    Me.ResObj = DL.COMPANY_GetCompanyRabat(CInt(ArgumentObj))
                Case 140 'company by ID
                    Me.ResObj = New BASE_Company(CInt(ArgumentObj))
                Case 141 'contacts of a company
                    Me.ResObj = DL.BASE_Contacts_GetByCompanyID(CInt(ArgumentObj))
                Case 170 'language strings
                    Me.ResObj = DL.LANGUAGE_GetALL()
                Case 190 'payment types
                    G_PAYMENT_TYPES = DL.BASE_PAYMENTTYPES_GetAll()
                    Me.ResObj = G_PAYMENT_TYPES
                Case 192 'taxes
                    G_TaxGroups = DL.BASE_TAXES_GetAll()
                    Me.ResObj = G_TaxGroups
                Case 193 'bill specifications
                    G_BILL_SPECIFICATIONS = DL.BILLSPECIFICATIONS_GetAll()
                    Me.ResObj = G_BILL_SPECIFICATIONS
                Case 194 'document templates
                    G_PREDLOSCI = DL.PREDLOSCI_GetAll()
                    Me.ResObj = G_PREDLOSCI
                Case 210 'work hours by filter
                    Me.ResObj = DL.RADNI_SATI_GetBy_FILTER(ArgumentObj)
                Case 211 'open work hours
                    Me.ResObj = DL.RADNI_SATI_GetOpened(ArgumentObj)
                Case 330, BasePartActionEnum.DB_TABLE_RECEPT_IMPORT_PROCEDURE 'databases of the application
                    G_APP_BAZE = DL.APP_DATABASES_GetAll()
                    Me.ResObj = G_APP_BAZE
                Case 552, 555 'calendar event by ID
                    Me.ResObj = New CRM_KalendarEvent(CInt(ArgumentObj))
                Case 553 'calendar event insert
                    Dim DLK As New DAL_DB_KALENDAR(G_ConString)
                    Dim oEvent As CRM_KalendarEvent = ArgumentObj
                    oEvent.ID = CInt(DLK.KALENDAR_Insert(oEvent))
                    Me.ResObj = New CRM_KalendarEvent(oEvent.ID)
                Case 554 'calendar event update; an event that carries only its ID (calendar's delete) is deleted
                    Dim DLK As New DAL_DB_KALENDAR(G_ConString)
                    Dim oEvent As CRM_KalendarEvent = ArgumentObj
                    If oEvent.DATUM_START = Date.MinValue AndAlso String.IsNullOrEmpty(oEvent.NASLOV) Then
                        DLK.KALENDAR_Delete(oEvent.ID)
                        Me.ResObj = Nothing
                    Else
                        DLK.KALENDAR_Update(oEvent)
                        Me.ResObj = New CRM_KalendarEvent(oEvent.ID)
                    End If
                Case 984 'task by ID
                    Me.ResObj = New cls_Zadatak(CInt(ArgumentObj))
                Case 9992 'external case costs
                    Me.ResObj = DL.EXPORT_CB_GET_PREDMET_TROSKOVI(CInt(ArgumentObj))
                Case 9993 'external case party
                    Me.ResObj = DL.EXPORT_CB_GET_PREDMET_STRANKA(CInt(ArgumentObj))
                Case Else
                    Throw New Exception("Nepoznata akcija baze podataka: " & DBaseActionIndex)
            End Select
            isOK = True
        Catch ex As Exception
            isOK = False
            m_bw_ErrMess = GetErrorMessage(ex.Message)
        End Try
    End Sub

    Private Sub bwMain_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwMain.RunWorkerCompleted
        ' Under Mono a worker's completion comes to the program's first window thread, also for a dialog of a launcher
        ' module's own thread: it is handed on to the dialog's thread.
        If InvokeRequired Then BeginInvoke(New System.ComponentModel.RunWorkerCompletedEventHandler(AddressOf bwMain_RunWorkerCompleted), sender, e) : Exit Sub
        isCloseOK = True
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        If MessageBox.Show("Jeste li sigurni da želite prekinuti izvršavanje?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        isCloseOK = True
        Me.DialogResult = Windows.Forms.DialogResult.Abort
    End Sub
End Class
