' Runs the login screen: it checks that both fields are filled, then opens two modal DRATATO
' progress dialogs in a row. The first only tests the database connection, and the second, given a
' BASE_LOGIN built from the trimmed inputs, performs the login. The outcome is then read from the
' shared globals G_Korisnik_Logged and G_IsLogged. Remembered credentials are saved as a
' serialized StructLoginInfo under G_ApplicationPath, deleted when the box is unchecked, and
' loaded back into the fields when the form loads.
Imports DRATATO

Public Class frm_PN_Login
    ''' <summary>
    ''' Marked serializable so it can go through the serialized save helper and be cast back after
    ''' loading.
    ''' </summary>
    <Serializable()>
    Structure StructLoginInfo
        Dim user_name As String
        Dim Password As String
    End Structure


    Event Logged()
    Event ExitAplication()
    ''' <summary>
    ''' Appended directly to G_ApplicationPath by the save, clear and get methods.
    ''' </summary>
    Public var_loginFile As String = "\login.btt"

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try

            Console.WriteLine(Now.ToString("mm:ss.ffff") + " LOGIN SHOW ")

            ' Whitespace-only input stops here, because the same trimmed values are what
            ' BASE_LOGIN receives.
            If txtUserName.Text.Trim = "" Then
                MessageBox.Show("Unesite korisničko ime!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtUserName.Focus()
                Exit Sub
            End If


            If txtPassword.Text.Trim = "" Then
                MessageBox.Show("Unesite zaporku!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtPassword.Focus()
                Exit Sub
            End If

            ' Copies this project's connection string into the library global before any dialog is
            ' created.
            DRATATO.G_ConString = G_ConString
            Console.WriteLine(Now.ToString("mm:ss.ffff") + " LOGIN START ")


            Dim P_Login As New DRATATO.BASE_LOGIN(txtUserName.Text.Trim, txtPassword.Text.Trim)


            Dim forma As New DRATATO.frm_BASE_DB_Get("Provjera veze na bazu podataka u tijeku." + vbNewLine + " Pričekajte trenutak...")
            ' Action 0 with no login object only probes the connection; its isOK decides whether
            ' the login step runs at all.
            forma.SetAction(0, Nothing)
            forma.ShowDialog()

            Console.WriteLine(Now.ToString("mm:ss.ffff") + " LOGIN FINISH")

            If forma.isOK Then

                ''provjera lozinke
                forma.Dispose()
                forma = New DRATATO.frm_BASE_DB_Get("Prijava korisnika u sustav." + vbNewLine + " Pričekajte trenutak...")
                ' Action -1 with P_Login performs the login; when it succeeds, the checks below
                ' read G_Korisnik_Logged.
                forma.SetAction(-1, P_Login)
                forma.ShowDialog()

                If forma.isOK Then


                    If G_Korisnik_Logged.CanUserLogin Then

                        ' Set before the active check, so an inactive user still leaves G_IsLogged
                        ' True.
                        G_IsLogged = True
                        If G_Korisnik_Logged.USR_IS_ACTIVE Then

                            ' Checked saves the current fields; unchecked deletes the file so
                            ' nothing is prefilled on the next Load.
                            If chk_savePassword.Checked Then
                                Password_Save()
                            Else
                                Password_Clear()
                            End If


                            RaiseEvent Logged()
                            DialogResult = DialogResult.OK
                            Me.Close()
                        Else
                            MessageBox.Show("Neaktivan korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            txtPassword.Text = ""
                            txtUserName.Text = ""
                            txtUserName.Focus()
                            DialogResult = DialogResult.Retry
                        End If

                    Else
                        MessageBox.Show("Korisničko ime ili lozinka su neispravni! ", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        txtPassword.Text = ""
                        txtUserName.Text = ""
                        txtUserName.Focus()
                        DialogResult = DialogResult.Retry
                    End If


                Else
                    ' On failure the dialog's own error text is shown and the form stays open for
                    ' another try.
                    MessageBox.Show(forma.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                forma.Dispose()

            Else
                forma.Dispose()
                MessageBox.Show("Nedostupna veza na bazu podataka! ", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Public Sub Password_Save()
        Dim r As StructLoginInfo
        Try
            ' Stores the untrimmed text, unlike the trimmed values used for the login.
            r.user_name = txtUserName.Text

            r.Password = txtPassword.Text
            ' Any save failure is swallowed, so a successful login still completes.
            modFile_SaveObject_Serialized(r, G_ApplicationPath + Me.var_loginFile)

        Catch ex As Exception

        End Try
    End Sub


    Public Sub Password_Clear()
        ' The Boolean from FileDelete is ignored; a failed delete simply leaves the old file in
        ' place.
        FileDelete(G_ApplicationPath + Me.var_loginFile)
    End Sub

    Public Function FileDelete(file_path As String) As Boolean
        Try
            ' File.Delete does not throw when the file is absent, so a missing file returns True.
            System.IO.File.Delete(file_path)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Only raises the event; closing or exiting is left to the handler.
        RaiseEvent ExitAplication()
    End Sub

    Private Sub frm_BASE_Login_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = mod_Global.Var_Color_PanelBackground

        Try

            Dim fg As StructLoginInfo
            fg = Password_Get()

            ' A missing or unreadable file yields Nothing fields, which leave both boxes empty.
            txtPassword.Text = fg.Password
            txtUserName.Text = fg.user_name
        Catch ex As Exception

        End Try

    End Sub

    Public Function Password_Get() As StructLoginInfo
        Try

            Dim o = modFile_GetObject_Deserialized(G_ApplicationPath + Me.var_loginFile)
            Dim r As StructLoginInfo

            ' No stored object gives a default struct with both fields Nothing.
            If IsNothing(o) Then
                Dim n As StructLoginInfo
                r = n
            Else
                r = CType(o, StructLoginInfo)
            End If

            Return r

        Catch ex As Exception
            ' For a Structure, Nothing returns the default value, not a null reference.
            Return Nothing
        End Try
    End Function

    Private Sub frm_BASE_Login_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try
            Dim n_loc As New System.Drawing.Point

            ' Centers the group box, e.g. width 800 and group width 300 give X = 250; CInt rounds
            ' .5 to the nearest even integer.
            n_loc.X = CInt((Me.Width - GroupBox_Login.Width) / 2)
            n_loc.Y = CInt((Me.Height - GroupBox_Login.Height) / 2)

            GroupBox_Login.Location = n_loc
        Catch ex As Exception

        End Try
    End Sub
End Class
