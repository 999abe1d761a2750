' Edits a set of on/off display settings through checkboxes bound to the shared G_Postavke_LOCAL
' object. On load, LoadData copies the settings into the checkboxes. OK copies them back through
' SetData, serializes the whole settings object to the config file and returns DialogResult OK.
' Cancel returns without writing anything.
Imports DRATATO
Imports DRATATO.mod_Global
Public Class frm_FIN_GRID_SETTINGS_ARTLIST

    Dim m_mode As Integer

    ''' <summary>
    ''' Strings and controls are prepared before LoadData fills the checkboxes, and the panel and
    ''' form colours come from the shared colour variables.
    ''' </summary>
    Private Sub uctrlNewTeam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadStaticStrings()
        LoadControls()
        LoadData()
        pan3.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground
    End Sub
    ''' <summary>
    ''' Escape closes the dialog, and every other key is handed to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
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

    ''' <summary>
    ''' HIDE_ flags are inverted so that a checked box means the item is shown, while Show_/SHOW_
    ''' flags are copied directly. For example, HIDE_MPC = True leaves cbMPC unchecked.
    ''' </summary>
    Public Sub LoadData()
        Try

            cbJedMjere.Checked = Not G_Postavke_LOCAL.HIDE_AL_JED_MJERE
            cbStanje.Checked = Not G_Postavke_LOCAL.HIDE_AL_STANJE
            cbGrupa.Checked = Not G_Postavke_LOCAL.HIDE_AL_GRUPA
            cbGrupaMain.Checked = Not G_Postavke_LOCAL.HIDE_AL_GRUPA_MAIN
            cbStanjeRaspolozivo.Checked = Not G_Postavke_LOCAL.HIDE_AL_STANJE_RASPOLOZIVO
            cbMPC.Checked = Not G_Postavke_LOCAL.HIDE_MPC
            cbVPC.Checked = Not G_Postavke_LOCAL.HIDE_VPC

            cbPDV.Checked = G_Postavke_LOCAL.Show_PDV
            cbSifra.Checked = G_Postavke_LOCAL.Show_SIFRA

            cbBarKod.Checked = G_Postavke_LOCAL.SHOW_BAR_KOD
            cbOznakaDobavljaca.Checked = G_Postavke_LOCAL.SHOW_OZNAKA_DOBAVLJACA
            cbKPD.Checked = G_Postavke_LOCAL.SHOW_KPD

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This mirrors LoadData and must invert exactly the same flags; otherwise pressing OK without
    ''' changing anything would flip a setting.
    ''' </summary>
    Public Sub SetData()
        Try

            G_Postavke_LOCAL.HIDE_AL_JED_MJERE = Not cbJedMjere.Checked
            G_Postavke_LOCAL.HIDE_AL_STANJE = Not cbStanje.Checked
            G_Postavke_LOCAL.HIDE_AL_STANJE_RASPOLOZIVO = Not cbStanjeRaspolozivo.Checked
            G_Postavke_LOCAL.HIDE_AL_GRUPA = Not cbGrupa.Checked
            G_Postavke_LOCAL.HIDE_AL_GRUPA_MAIN = Not cbGrupaMain.Checked

            G_Postavke_LOCAL.Show_PDV = cbPDV.Checked
            G_Postavke_LOCAL.Show_SIFRA = cbSifra.Checked

            G_Postavke_LOCAL.SHOW_BAR_KOD = cbBarKod.Checked
            G_Postavke_LOCAL.SHOW_OZNAKA_DOBAVLJACA = cbOznakaDobavljaca.Checked


            G_Postavke_LOCAL.HIDE_MPC = Not cbMPC.Checked
            G_Postavke_LOCAL.HIDE_VPC = Not cbVPC.Checked
            G_Postavke_LOCAL.SHOW_KPD = cbKPD.Checked



        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only the dialog result is set, so G_Postavke_LOCAL and the config file stay as they were.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' SetData runs before serialization so the saved file holds the checkbox values. OK is only
    ''' returned if both steps finish without an exception.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            SetData()
            modFile_SaveObject_Serialized(G_Postavke_LOCAL, G_ApplicationPath & G_ConfigFile)
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


End Class
