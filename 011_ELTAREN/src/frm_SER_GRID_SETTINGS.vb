' Lets the user choose which columns or fields are shown by toggling six checkboxes tied to flags
' on the shared settings object G_Postavke_LOCAL. On load the flags are copied into the
' checkboxes. OK copies them back, serializes the whole settings object to the config file and
' returns OK. Cancel returns without copying anything back.
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports DRATATO.mod_Licenca

Public Class frm_SER_GRID_SETTINGS

    Private m_mode As Integer

#Region "INIT"

    ''' <summary>
    ''' Data is loaded before the panel and form colours are applied.
    ''' </summary>
    Private Sub uctrlNewTeam_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadStaticStrings()
        LoadControls()
        LoadData()

        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground

        Me.BackColor = Var_Color_FormBackground

    End Sub

    ''' <summary>
    ''' Escape closes the form without calling SetData. Any other key is passed to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If
        ShowPrecaci(e)
    End Sub

#End Region

#Region "CONTROLS"

    Sub LoadControls()
        Try

        Catch Ex As Exception
            SHOW_EXCEPTION_MESSAGE(Ex.Message)
        End Try
    End Sub

#End Region

#Region "DATA"

    Sub LoadStaticStrings()
        Try

        Catch Ex As Exception
            SHOW_EXCEPTION_MESSAGE(Ex.Message)
        End Try
    End Sub

    Sub ClearAllTextBoxes()

    End Sub

    ''' <summary>
    ''' Each flag here must pair with the same checkbox in SetData, so that opening and confirming
    ''' without changes leaves the settings as they were.
    ''' </summary>
    Sub LoadData()
        Try

            cbSifra.Checked = G_Postavke_LOCAL.Show_SIFRA
            cbPDV.Checked = G_Postavke_LOCAL.Show_PDV
            cbOpis2.Checked = G_Postavke_LOCAL.Show_OPIS_DODATNI
            cbOpis.Checked = G_Postavke_LOCAL.Show_OPIS
            cbDjelatnik.Checked = G_Postavke_LOCAL.SHOW_DJELATNIK
            cbKPD.Checked = G_Postavke_LOCAL.SHOW_KPD
        Catch Ex As Exception
            SHOW_EXCEPTION_MESSAGE(Ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Changes only the in-memory object. If an assignment throws, the flags set before it stay
    ''' changed.
    ''' </summary>
    Sub SetData()
        Try

            G_Postavke_LOCAL.Show_OPIS = cbOpis.Checked
            G_Postavke_LOCAL.Show_OPIS_DODATNI = cbOpis2.Checked
            G_Postavke_LOCAL.Show_PDV = cbPDV.Checked
            G_Postavke_LOCAL.Show_SIFRA = cbSifra.Checked
            G_Postavke_LOCAL.SHOW_DJELATNIK = cbDjelatnik.Checked
            G_Postavke_LOCAL.SHOW_KPD = cbKPD.Checked

        Catch Ex As Exception
            SHOW_EXCEPTION_MESSAGE(Ex.Message)
        End Try
    End Sub

#End Region

#Region "BUTTONS"
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            ' SetData must run before saving, or the file gets the old values. If saving fails,
            ' the form stays open but the memory copy is already updated.
            SetData()
            ' The file path is a plain concatenation, so any separator must already be part of
            ' G_ApplicationPath or G_ConfigFile.
            modFile_SaveObject_Serialized(G_Postavke_LOCAL, G_ApplicationPath + G_ConfigFile)
            Me.DialogResult = DialogResult.OK
        Catch Ex As Exception
            SHOW_EXCEPTION_MESSAGE(Ex.Message)
        End Try
    End Sub

#End Region

End Class
