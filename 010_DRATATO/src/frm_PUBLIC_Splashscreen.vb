''' <summary>
''' The start of every program: loads the local settings (G_ApplicationPath &amp; G_ConfigFile; when
''' there are none it asks for the database connection), connects through G_ConString, loads
''' DB_SETTINGS into G_Postavke_DB and checks the licence. The caller reads M_LICENCE_OK after
''' ShowDialog; G_LicenceStruct then holds the licensed modules.
''' </summary>
Public Class frm_PUBLIC_Splashscreen

    ''' <summary>True only when the licence service confirmed the licence of this computer.</summary>
    Public M_LICENCE_OK As Boolean = False

    Private Sub frm_PUBLIC_Splashscreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = Var_Color_FormBackground
        lblVersion.Text = GetProgramVersion()
    End Sub

    Private Sub frm_PUBLIC_Splashscreen_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try
            SetStatus("Učitavanje lokalnih postavki...")
            If Not IO.File.Exists(G_ApplicationPath & G_ConfigFile) Then
                ' First start on this computer: the start goes on from btnOK.
                ShowConnection("")
                Exit Sub
            End If
            StartProcedure()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Everything after the local settings file exists: connection, DB_SETTINGS, licence. Ends by
    ''' closing the splash, except when the connection fails, where the connection is asked again.
    ''' </summary>
    Private Sub StartProcedure()
        M_LICENCE_OK = False
        LoadPostavkeLocal()

        SetStatus("Povezivanje na bazu podataka...")
        If Not TestConnection(G_ConString) Then
            ShowConnection(G_ConString)
            Exit Sub
        End If

        SetStatus("Učitavanje postavki...")
        If Not LoadPostavkeDB() Then
            Me.Close()
            Exit Sub
        End If

        SetStatus("Provjera licence...")
        mod_lic_GetLICstructure()
        M_LICENCE_OK = mod_lic_CheckLicence(CLng(var_lic_computer_id_calculated), var_licence_structure.serial_number)
        If Not M_LICENCE_OK Then
            SetStatus("Program nije licenciran.")
            MessageBox.Show("Program nije licenciran na ovom računalu!" & vbNewLine & vbNewLine &
                            "ID računala: " & var_lic_computer_id_calculated & vbNewLine &
                            "Licenca: " & var_licence_structure.serial_number,
                            "Licenca", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Me.Close()
    End Sub

    Private Sub SetStatus(ByVal sText As String)
        lblStatus.Text = sText
        lblStatus.Refresh()
    End Sub

    ''' <summary>
    ''' Opens and closes a connection with sConnString, as the super-admin connection test does.
    ''' A failure is shown to the user.
    ''' </summary>
    Private Function TestConnection(ByVal sConnString As String) As Boolean
        Try
            If sConnString Is Nothing OrElse sConnString.Trim = "" Then Throw New Exception("Nije zadana veza na bazu podataka!")
            Dim i_DAL As DAL_Common = New DAL_Common(sConnString)
            i_DAL.OpenConnection()
            i_DAL.CloseConnection()
            Return True
        Catch ex As Exception
            MessageBox.Show("Povezivanje na bazu podataka nije uspješno!" & vbCrLf & ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>Shows the connection boxes, filled from sConnString when it can be read.</summary>
    Private Sub ShowConnection(ByVal sConnString As String)
        SetStatus("Unesite podatke za povezivanje na bazu podataka.")
        If sConnString IsNot Nothing AndAlso sConnString.Trim <> "" Then
            Try
                Dim i_Helper As New BASE_ConnectionString(sConnString.Trim)
                txt_server.Text = i_Helper.Server
                txt_dbase.Text = i_Helper.Baza
                txt_user.Text = i_Helper.User
                txt_pswd.Text = i_Helper.Password
            Catch ex As Exception
            End Try
        End If
        panConnection.Visible = True
        Me.AcceptButton = btnOK
        txt_server.Focus()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            ' Built as the super-admin builds it: "server=srv;database=db;uid=u;pwd=p;".
            Dim m_connString As String = "server=" + txt_server.Text.Trim + ";database=" + txt_dbase.Text.Trim + ";uid=" + txt_user.Text.Trim + ";pwd=" + txt_pswd.Text + ";"
            If Not TestConnection(m_connString) Then Exit Sub

            If G_Postavke_LOCAL Is Nothing OrElse Not IO.File.Exists(G_ApplicationPath & G_ConfigFile) Then G_Postavke_LOCAL = New BASE_Postavke_Local
            G_Postavke_LOCAL.ConnectionString = m_connString
            G_ConString = m_connString
            G_Postavke_LOCAL.Save()

            panConnection.Visible = False
            Me.AcceptButton = Nothing
            StartProcedure()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        M_LICENCE_OK = False
        Me.Close()
    End Sub

End Class
