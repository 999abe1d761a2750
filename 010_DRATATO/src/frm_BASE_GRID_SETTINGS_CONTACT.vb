''' <summary>
''' Dialog where the user picks which optional contact fields are shown, using six checkboxes that
''' mirror flags on the shared G_Postavke_LOCAL settings object. On load the checkboxes are filled
''' from that object. OK copies them back, serializes the whole object to the config file and closes
''' with OK. Cancel or Escape closes without changing the settings.
''' </summary>
Public Class frm_BASE_GRID_SETTINGS_CONTACT
    Dim m_mode As Integer

    ''' <summary>
    ''' Fills the checkboxes from the shared settings, then applies the shared panel and form
    ''' colours.
    ''' </summary>
    Private Sub uctrlNewTeam_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadStaticStrings()

        LoadControls()
        LoadData()

        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground
    End Sub
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            Call ShowPrecaci(e)
        End If
    End Sub

    Public Sub LoadControls()
        Try
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub LoadStaticStrings()
        Try
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub ClearAllTextBoxes()
    End Sub
    ''' <summary>
    ''' If any read throws, the message is shown and the checkboxes after that point keep their
    ''' designer state.
    ''' </summary>
    Public Sub LoadData()
        Try
            cbCompany.Checked = G_Postavke_LOCAL.SHOW_CONTACT_COMPANY

            cbPozicija.Checked = G_Postavke_LOCAL.SHOW_CONTACT_POSITION
            cbBirthDay.Checked = G_Postavke_LOCAL.SHOW_CONTACT_BIRTHDAY
            cbMail.Checked = G_Postavke_LOCAL.SHOW_CONTACT_EMAIL

            cbDateCreated.Checked = G_Postavke_LOCAL.SHOW_CONTACT_DATE_CREATED
            cbUserCreated.Checked = G_Postavke_LOCAL.SHOW_CONTACT_USER_CREATED
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Changes only the in-memory settings object, so the new values are not persisted until the
    ''' caller saves them to the file.
    ''' </summary>
    Public Sub SetData()
        Try
            G_Postavke_LOCAL.SHOW_CONTACT_EMAIL = cbMail.Checked
            G_Postavke_LOCAL.SHOW_CONTACT_BIRTHDAY = cbBirthDay.Checked
            G_Postavke_LOCAL.SHOW_CONTACT_COMPANY = cbCompany.Checked
            G_Postavke_LOCAL.SHOW_CONTACT_POSITION = cbPozicija.Checked
            G_Postavke_LOCAL.SHOW_CONTACT_DATE_CREATED = cbDateCreated.Checked
            G_Postavke_LOCAL.SHOW_CONTACT_USER_CREATED = cbUserCreated.Checked
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' SetData must run before the save so the file gets the new flags. If the save throws,
    ''' DialogResult stays unset and the form stays open, although the in-memory settings have
    ''' already changed.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            Call SetData()

            modFile_SaveObject_Serialized(G_Postavke_LOCAL, G_ApplicationPath & G_ConfigFile)

            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Sub New()
        InitializeComponent()
    End Sub
End Class
