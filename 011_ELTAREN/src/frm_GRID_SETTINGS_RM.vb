' Shows two checkboxes bound to the Show_SIFRA and Show_OPIS flags of the shared G_Postavke_LOCAL
' object. On load they are filled from that object. OK copies them back, saves the object to the
' config file and closes the dialog. Cancel closes it without writing anything back.
Imports DRATATO

Public Class frm_GRID_SETTINGS_RM

#Region "Variables Declaration"

    Dim m_mode As Integer
    'mode: 0-NEW
    '      1-EDIT

#End Region

#Region "General Form Functions"

    Private Sub uctrlNewTeam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        LoadStaticStrings()
        LoadControls()
        ' Loads the current flags into the checkboxes each time the form opens.
        LoadData()


        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        BackColor = Var_Color_FormBackground

    End Sub
    Private Sub frm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            ' Keys other than Escape are passed on to ShowPrecaci.
            ShowPrecaci(e)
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
    Public Sub LoadData()
        Try
            cbSifra.Checked = G_Postavke_LOCAL.Show_SIFRA
            cbOpis.Checked = G_Postavke_LOCAL.Show_OPIS
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Writes straight into the shared object, so the in-memory settings change even if the later
    ''' save fails.
    ''' </summary>
    Public Sub SetData()
        Try
            G_Postavke_LOCAL.Show_OPIS = cbOpis.Checked
            G_Postavke_LOCAL.Show_SIFRA = cbSifra.Checked

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

#End Region

#Region "Buttons Functions"

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click

        '====================================================================
        'Description: Close the user control/windows form
        '====================================================================

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel


    End Sub
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            SetData()
            ' The whole settings object is serialized, not only these two flags.
            modFile_SaveObject_Serialized(G_Postavke_LOCAL, G_ApplicationPath & G_ConfigFile)
            ' Reached only when the save succeeds; on an exception the dialog stays open.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

End Class
