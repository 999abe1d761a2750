''' <summary>
''' Task of a project of the simple kind (PRO_TYPE_ID 1; PROJ_Task): title, assigned user, planned period
''' and hours, done percentage and the request. SetProject + SetMode(3) enter a new task of that project,
''' LoadData shows a present one read-only until "Uredi" (refused on an approved task or without the edit
''' right). "Spremi" stores it (Insert / Update), sets IsChanged and keeps it in m_Task; a task without a
''' title or an assigned user, or ending before it starts, is refused.
''' </summary>
Public Class frm_PROJ_Task1

    ''' <summary>
    ''' This is set to True after every successful save so the caller knows to reload its list.
    ''' </summary>
    Public IsChanged As Boolean = False
    Public m_Task As New PROJ_Task
    ''' <summary>
    ''' The mode decides whether Save inserts or updates and whether Cancel closes the form or
    ''' reloads the task.
    ''' </summary>
    Private m_mode As Integer
    Private m_Project As PROJ_Project

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Call this before SetMode(3), which takes PROJ_ID and the default end date from m_Project.
    ''' </summary>
    Public Sub SetProject(ByVal oProject As PROJ_Project)
        m_Project = oProject
        m_Task.PROJ_ID = oProject.ID
        lblProject.Text = "Projekt: " & oProject.LABEL & " " & oProject.Title
    End Sub

    Public Sub LoadData(ByVal oTask As PROJ_Task)
        m_Task = oTask
        lblProject.Text = "Projekt: " & If(oTask.PROJ_LABEL, "") & " " & If(oTask.PROJECT, "")
        txtNaslov.Text = If(oTask.NASLOV, "")
        lbl_KorDodjeljen.Text = If(oTask.KOR_DOD_NAZIV, "")
        ' An unset date equals Nothing (Date.MinValue) and falls back to today, and a missing end
        ' falls back to the start.
        dtDatePlanedStart.Value = If(oTask.DATE_PLANED_START = Nothing, Now.Date, oTask.DATE_PLANED_START)
        dtDatePlanedEnd.Value = If(oTask.DATE_PLANED_END = Nothing, dtDatePlanedStart.Value, oTask.DATE_PLANED_END)
        ' Values are clamped into the control range before they are assigned.
        neHours.Value = Math.Max(0, Math.Min(neHours.Maximum, oTask.PLANED_HOURS))
        nePercent.Value = Math.Max(0, Math.Min(100, oTask.DONE_PERCENTAGE))
        txtDescription.Text = If(oTask.OPIS_ZAHTJEVA, "")
        ' LoadData always ends in read-only mode, including after Save and Cancel.
        SetMode(2)
    End Sub

    ''' <summary>3 new, 2 read-only, 1 edit.</summary>
    Public Sub SetMode(ByVal iMode As Integer)
        m_mode = iMode
        If iMode = 3 Then
            ' A fresh task keeps no fields from a previously loaded one, and the logged user
            ' becomes the default assignee.
            m_Task = New PROJ_Task
            If m_Project IsNot Nothing Then m_Task.PROJ_ID = m_Project.ID
            m_Task.KOR_DOD_ID = G_Korisnik_Logged.ID
            m_Task.KOR_DOD_NAZIV = G_Korisnik_Logged.NAZIV
            txtNaslov.Text = ""
            lbl_KorDodjeljen.Text = m_Task.KOR_DOD_NAZIV
            dtDatePlanedStart.Value = Now.Date
            ' The end date defaults to the project end if that is later than today, otherwise to
            ' today.
            dtDatePlanedEnd.Value = If(m_Project IsNot Nothing AndAlso m_Project.Date_End > Now.Date, m_Project.Date_End, Now.Date)
            neHours.Value = 0
            nePercent.Value = 0
            txtDescription.Text = ""
        End If
        ' Modes 1 and 3 both allow editing, and Edit is active only in read-only mode.
        Dim bEdit As Boolean = iMode <> 2
        For Each c As Control In New Control() {txtNaslov, btn_KorisnikList, dtDatePlanedStart, dtDatePlanedEnd, neHours, nePercent, txtDescription}
            c.Enabled = bEdit
        Next
        btnSave.Enabled = bEdit
        btnCancel.Enabled = bEdit
        btnEdit.Enabled = Not bEdit
        Me.Text = If(iMode = 3, "Unos zadatka", If(iMode = 1, "Izmjena zadatka", "Detalji zadatka"))
    End Sub

    Private Sub btn_KorisnikList_Click(sender As Object, e As EventArgs) Handles btn_KorisnikList.Click
        ' The assignee's ID and name change only when the list closes with OK.
        Dim frm As New frm_BASE_UserList_1(True, True, False)
        If frm.ShowDialog() = DialogResult.OK Then
            m_Task.KOR_DOD_ID = frm.CHOSED_USER_ID
            m_Task.KOR_DOD_NAZIV = frm.CHOSED_USER
            lbl_KorDodjeljen.Text = m_Task.KOR_DOD_NAZIV
        End If
        frm.Dispose()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If m_mode <> 2 Then Exit Sub
        If m_Task.ODOBRENO Then
            MessageBox.Show("Nisu dozvoljene izmjene na odobrenom zadatku!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Either the partial or the full edit right is enough.
        If (m_Task.CAN_EDIT_PARTIAL Or m_Task.CAN_EDIT) = False Then
            MessageBox.Show("Logirani korisnik nema pravo izmjene!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        SetMode(1)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim msg As String = ""
        ' The checks run in order, and only the first failing message is shown.
        If txtNaslov.Text.Trim = "" Then
            msg = "Unesite naslov zadatka!"
        ElseIf m_Task.KOR_DOD_ID = 0 Then
            msg = "Odaberite korisnika kome je zadatak dodijeljen!"
        ElseIf dtDatePlanedEnd.Value.Date < dtDatePlanedStart.Value.Date Then
            msg = "Datum planiranog početka ne može biti veći od datuma planiranog završetka zadatka!"
        End If
        If msg <> "" Then
            MessageBox.Show(msg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            m_Task.NASLOV = txtNaslov.Text.Trim
            m_Task.DATE_PLANED_START = dtDatePlanedStart.Value.Date
            m_Task.DATE_PLANED_END = dtDatePlanedEnd.Value.Date
            m_Task.PLANED_HOURS = CInt(neHours.Value)
            m_Task.DONE_PERCENTAGE = CInt(nePercent.Value)
            m_Task.OPIS_ZAHTJEVA = txtDescription.Text.Trim
            If m_mode = 3 Then m_Task.Insert() Else m_Task.Update()
            IsChanged = True
            ' Refresh re-reads the stored task, and LoadData switches to mode 2, so a new task
            ' saved once is updated rather than inserted on the next save.
            m_Task.Refresh()
            LoadData(m_Task)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' A new task has nothing stored to reload, so Cancel just closes the form.
        If m_mode = 3 Then
            Close()
        Else
            m_Task.Refresh()
            LoadData(m_Task)
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
    End Sub

End Class
