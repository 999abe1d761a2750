''' <summary>
''' One journal (work log) entry of a task (PROJ_JournalItem): date, hours and description of the work of
''' a user. "Spremi" stores it (Insert / Update) and sets ISChanged; an entry without hours or without a
''' description is refused.
''' </summary>
Public Class frm_PROJ_JournalItem

    ''' <summary>
    ''' Stays False until a save succeeds, so after the form closes it tells whether the entry was
    ''' written.
    ''' </summary>
    Public ISChanged As Boolean = False
    Public m_JournalItem As PROJ_JournalItem

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fills the controls from oItem and keeps it for btnSave, which does nothing until this has
    ''' run; the item itself changes only when saving.
    ''' </summary>
    Public Sub LoadData(ByVal oItem As PROJ_JournalItem)
        m_JournalItem = oItem
        lblTask.Text = ("Zadatak: " & If(oItem.TASK_NAME, "") & If(If(oItem.PROJECT_NAME, "") <> "", " (" & oItem.PROJECT_NAME & ")", "")).Trim
        lblUser.Text = "Korisnik: " & If(oItem.USER_NAZIV, "")
        dtDate.Value = If(oItem.DATUM = Nothing, Now.Date, oItem.DATUM)
        ' Clamps hours into 0 to the control's Maximum, so with a Maximum of 24 a stored 30 shows
        ' as 24.
        neHours.Value = CDec(Math.Max(0, Math.Min(CDbl(neHours.Maximum), oItem.HOURS)))
        txtOpis.Text = If(oItem.DESCRIPTION, "")
        Me.Text = If(oItem.ID > 0, "Aktivnost ID: " & oItem.ID, "Nova aktivnost")
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If m_JournalItem Is Nothing Then Exit Sub
        If neHours.Value <= 0 Then
            MessageBox.Show("Unesite broj sati!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If txtOpis.Text.Trim = "" Then
            MessageBox.Show("Unesite opis aktivnosti!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            ' Runs only after both checks pass, so a refused entry leaves m_JournalItem untouched;
            ' only the date part is stored.
            m_JournalItem.DATUM = dtDate.Value.Date
            m_JournalItem.HOURS = CDbl(neHours.Value)
            m_JournalItem.DESCRIPTION = txtOpis.Text.Trim
            If m_JournalItem.ID > 0 Then m_JournalItem.Update() Else m_JournalItem.Insert()
            ISChanged = True
            Close()
        Catch ex As Exception
            ' After a failed save the form stays open and ISChanged remains False.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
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
