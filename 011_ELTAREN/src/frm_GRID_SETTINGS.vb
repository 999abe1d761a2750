' Dialog for choosing which optional grid columns are shown. On load it copies the current
' settings into check boxes and applies the configured colours. OK writes the check boxes back
' into G_Postavke_LOCAL and serializes that object to the config file. Cancel or Escape closes the
' dialog without writing anything.
Imports DRATATO

Public Class frm_GRID_SETTINGS

    Private m_mode As Integer
    Private Sub uctrlNewTeam_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadStaticStrings()
        LoadControls()
        LoadData()
        
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground

        Me.BackColor = Var_Color_FormBackground
    End Sub

    ''' <summary>
    ''' Escape closes the dialog; every other key is handed to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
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
            ' The caption embeds the field name taken from the database settings.
            cbART_ASK_ADDITIONAL_DATA_NUM.Text = "Dodatno polje '" & G_Postavke_DB.RM_OBLIGATORY_FILD_NAME & "' (kod primke)"
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub ClearAllTextBoxes()
      
    End Sub
    Public Sub LoadData()
        Try
            '1 LOAD HEADER
            cbSifra.Checked = G_Postavke_LOCAL.Show_SIFRA
            cbPDV.Checked = G_Postavke_LOCAL.Show_PDV
            cbBarKod.Checked = G_Postavke_LOCAL.SHOW_BAR_KOD
            cbOpis.Checked = G_Postavke_LOCAL.Show_OPIS

            cbOpisGrupe.Checked = G_Postavke_LOCAL.Show_OPIS_DODATNI
            cbMarza.Checked = G_Postavke_LOCAL.Show_MARZA
            cbRabat.Checked = G_Postavke_LOCAL.Show_Rabat
            ' This box is read from G_Postavke_DB, unlike the others, which come from
            ' G_Postavke_LOCAL.
            cbART_ASK_ADDITIONAL_DATA_NUM.Checked = G_Postavke_DB.RM_OBLIGATORY_FILD_INSERT
            cbZAVISNI_TROSAK.Checked = G_Postavke_LOCAL.Show_ZavisniTrosak

            cbKPD.Checked = G_Postavke_LOCAL.SHOW_KPD


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub SetData()
        Try
            '1 SET HEADER DATA
            G_Postavke_LOCAL.Show_OPIS = cbOpis.Checked
            G_Postavke_LOCAL.SHOW_BAR_KOD = cbBarKod.Checked
            G_Postavke_LOCAL.Show_PDV = cbPDV.Checked
            G_Postavke_LOCAL.Show_SIFRA = cbSifra.Checked

            G_Postavke_LOCAL.Show_OPIS_DODATNI = cbOpisGrupe.Checked
            G_Postavke_LOCAL.Show_MARZA = cbMarza.Checked
            G_Postavke_LOCAL.Show_Rabat = cbRabat.Checked
            G_Postavke_LOCAL.Show_ZavisniTrosak = cbZAVISNI_TROSAK.Checked

            G_Postavke_LOCAL.SHOW_KPD = cbKPD.Checked

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Setting DialogResult closes a modal dialog. Settings stay untouched because SetData only
    ''' runs from OK.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' SetData changes the in-memory settings first. If the save below throws, those
            ' changes remain, but DialogResult is not set, so the dialog stays open.
            SetData()
            modFile_SaveObject_Serialized(G_Postavke_LOCAL, G_ApplicationPath & G_ConfigFile)
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Public Sub New(Optional ByVal bRabatVisible As Boolean = False)

        MyBase.New()
        InitializeComponent()
        ' InitializeComponent must run first because it creates cbRabat. The discount box stays
        ' hidden unless the caller passes True.
        cbRabat.Visible = bRabatVisible

    End Sub
End Class
