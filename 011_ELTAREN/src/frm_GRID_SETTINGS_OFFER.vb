''' <summary>
''' Dialog that edits the display flags held in the shared G_Postavke_LOCAL settings object through
''' check boxes. Load copies the flags into the boxes. OK copies them back and writes the whole
''' object to the configuration file under the application path. Cancel only sets the dialog result
''' and Escape only closes the form, so neither one touches the globals.
''' </summary>
Public Class frm_GRID_SETTINGS_OFFER

    Private m_mode As Integer

    ''' <summary>
    ''' The discount box is hidden rather than skipped, so LoadData and SetData still carry
    ''' Show_Rabat through unchanged while the box is invisible.
    ''' </summary>
    Public Sub New(Optional ByVal bRabatVisible As Boolean = False)
        InitializeComponent()
        cbRabat.Visible = bRabatVisible
    End Sub

    ''' <summary>
    ''' Runs the string, control and data loaders in that order, then applies the global panel and
    ''' form background colours.
    ''' </summary>
    Private Sub uctrlNewTeam_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadStaticStrings()
        LoadControls()
        LoadData()
        pan1.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
        pan2.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
        Me.BackColor = DRATATO.mod_Global.Var_Color_FormBackground
    End Sub

    ''' <summary>
    ''' Escape closes the form without saving, and any other key is passed to
    ''' mod_Functions.ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            mod_Functions.ShowPrecaci(e)
        End If
    End Sub

    Public Sub LoadControls()
        Try

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub LoadStaticStrings()
        Try

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub ClearAllTextBoxes()

    End Sub

    ''' <summary>
    ''' Each check box mirrors one flag. If a line throws, its message is shown and the boxes after
    ''' it keep their designer state.
    ''' </summary>
    Public Sub LoadData()
        Try
            cbSifra.Checked = DRATATO.mod_Global.G_Postavke_LOCAL.Show_SIFRA
            cbPDV.Checked = DRATATO.mod_Global.G_Postavke_LOCAL.Show_PDV
            cbBarKod.Checked = DRATATO.mod_Global.G_Postavke_LOCAL.SHOW_BAR_KOD
            cbOpis.Checked = DRATATO.mod_Global.G_Postavke_LOCAL.Show_OPIS
            cbOpisGrupe.Checked = DRATATO.mod_Global.G_Postavke_LOCAL.Show_OPIS_DODATNI
            cbMarza.Checked = DRATATO.mod_Global.G_Postavke_LOCAL.Show_MARZA
            cbRabat.Checked = DRATATO.mod_Global.G_Postavke_LOCAL.Show_Rabat
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Updates the shared object in memory only; nothing is persisted until btnOK_Click serializes
    ''' it.
    ''' </summary>
    Public Sub SetData()
        Try
            DRATATO.mod_Global.G_Postavke_LOCAL.Show_OPIS = cbOpis.Checked
            DRATATO.mod_Global.G_Postavke_LOCAL.SHOW_BAR_KOD = cbBarKod.Checked
            DRATATO.mod_Global.G_Postavke_LOCAL.Show_PDV = cbPDV.Checked
            DRATATO.mod_Global.G_Postavke_LOCAL.Show_SIFRA = cbSifra.Checked
            DRATATO.mod_Global.G_Postavke_LOCAL.Show_OPIS_DODATNI = cbOpisGrupe.Checked
            DRATATO.mod_Global.G_Postavke_LOCAL.Show_MARZA = cbMarza.Checked
            DRATATO.mod_Global.G_Postavke_LOCAL.Show_Rabat = cbRabat.Checked
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' SetData is never called here, so the global flags keep the values they had when the dialog
    ''' opened.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' SetData must run first so the serialized file receives the new flags. If the save throws,
    ''' the globals are already changed but DialogResult stays unset, so the dialog remains open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            SetData()
            DRATATO.mod_Licenca.modFile_SaveObject_Serialized(DRATATO.mod_Global.G_Postavke_LOCAL, DRATATO.mod_Global.G_ApplicationPath & DRATATO.mod_Global.G_ConfigFile)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
