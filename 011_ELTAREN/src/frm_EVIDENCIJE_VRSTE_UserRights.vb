''' <summary>
''' Right of a user on a record type (cls_EvidType_UrerRight): the user and whether he may administrate the records.
''' SetMode(3) starts a new right on the type given to the constructor; LoadData opens a present one.
''' </summary>
Public Class frm_EVIDENCIJE_VRSTE_UserRights

    Public ISChanged As Boolean = False
    ''' <summary>
    ''' The right being edited; btnListKorisnik changes its user at once, before any save, and
    ''' btnSave writes it.
    ''' </summary>
    Public m_Imput As New cls_EvidType_UrerRight
    Private m_TIP_ID As Integer

    Public Sub New(ByVal iTIP_ID As Integer)
        InitializeComponent()
        m_TIP_ID = iTIP_ID
    End Sub

    Public Sub SetMode(ByVal mode As Integer)
        If mode = enumFormMode.ADD_ACTION Then
            m_Imput = New cls_EvidType_UrerRight
            m_Imput.EVIDENCIJA_TIP_ID = m_TIP_ID
            LoadData(m_Imput)
        End If
    End Sub

    Public Sub LoadData(ByVal oImput As cls_EvidType_UrerRight)
        m_Imput = oImput
        ' A right loaded without a record type gets the type given to the constructor, so the save
        ' carries that type.
        If m_Imput.EVIDENCIJA_TIP_ID = 0 Then m_Imput.EVIDENCIJA_TIP_ID = m_TIP_ID
        txtKorisnik.Text = oImput.USER_NAZIV
        chkCanAdministrate.Checked = oImput.CanAdministrate
    End Sub

    Private Sub btnListKorisnik_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListKorisnik.Click
        Try
            Dim frm As New frm_BASE_UserList_1(True, True, False)
            ' Only an OK with a positive user ID replaces the user; cancelling keeps the previous
            ' choice and text.
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso frm.CHOSED_USER_ID > 0 Then
                m_Imput.USER_ID = frm.CHOSED_USER_ID
                m_Imput.USER_NAZIV = frm.CHOSED_USER
                txtKorisnik.Text = frm.CHOSED_USER
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            ' The check reads USER_ID, not the text box, so only a loaded right's user or a pick
            ' from the user list satisfies it.
            If m_Imput.USER_ID <= 0 Then
                MessageBox.Show("Odaberite korisnika.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            m_Imput.CanAdministrate = chkCanAdministrate.Checked
            ' A positive ID updates the existing right; otherwise a new right is inserted.
            If m_Imput.ID > 0 Then m_Imput.Update() Else m_Imput.Insert()
            ISChanged = True
            Me.Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
