''' <summary>
''' A user's rights on a project (PROJ_UserRight): the user, "can administrate" and "can approve costs and
''' income". SetMode(3) adds a user to project iProjectID, LoadData shows a present right (its user fixed).
''' "Spremi" stores it (Insert / Update) and sets ISChanged; a right without a user is refused.
''' </summary>
Public Class frm_PROJ_UserRights

    Public ISChanged As Boolean = False
    Private m_UserRight As PROJ_UserRight
    Private m_ProjectID As Integer

    Public Sub New(ByVal iProjectID As Integer)
        InitializeComponent()
        m_ProjectID = iProjectID
        m_UserRight = New PROJ_UserRight With {.PROJECT_ID = iProjectID}
    End Sub

    ''' <summary>3 new; any other mode shows the loaded right.</summary>
    Public Sub SetMode(ByVal iMode As Integer)
        If iMode = 3 Then LoadData(New PROJ_UserRight With {.PROJECT_ID = m_ProjectID})
    End Sub

    Public Sub LoadData(ByVal oUserRight As PROJ_UserRight)
        m_UserRight = oUserRight
        If m_UserRight.PROJECT_ID = 0 Then m_UserRight.PROJECT_ID = m_ProjectID
        lblUser.Text = If(m_UserRight.USER_NAZIV, "")
        cbAdministrate.Checked = m_UserRight.CanAdministrate
        cbApprove.Checked = m_UserRight.CanApproveCostsIncome
        btnListUsers.Enabled = m_UserRight.ID = 0
    End Sub

    Private Sub btnListUsers_Click(sender As Object, e As EventArgs) Handles btnListUsers.Click
        Dim frm As New frm_BASE_UserList_1(True, True, False)
        If frm.ShowDialog() = DialogResult.OK Then
            m_UserRight.USER_ID = frm.CHOSED_USER_ID
            m_UserRight.USER_NAZIV = frm.CHOSED_USER
            lblUser.Text = m_UserRight.USER_NAZIV
        End If
        frm.Dispose()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If m_UserRight.USER_ID = 0 Then
            MessageBox.Show("Odaberite korisnika!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            m_UserRight.CanAdministrate = cbAdministrate.Checked
            m_UserRight.CanApproveCostsIncome = cbApprove.Checked
            If m_UserRight.ID > 0 Then m_UserRight.Update() Else m_UserRight.Insert()
            ISChanged = True
            Close()
        Catch ex As Exception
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
