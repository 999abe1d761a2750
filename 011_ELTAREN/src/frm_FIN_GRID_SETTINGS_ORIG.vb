' Lets the user choose which of four columns (code, VAT, description, extra description) are
' shown, stored as flags in the global G_Postavke_LOCAL settings object. Loading copies those
' flags into the check boxes, and OK copies the check boxes back and serializes the whole settings
' object to the config file. Cancel leaves the in-memory settings untouched.
Imports DRATATO.BASE_Tables
Imports DRATATO.mod_Licenca
Imports DRATATO
Imports System.Xml.Serialization
Public Class frm_FIN_GRID_SETTINGS_ORIG
    Private m_mode As Integer

    Private Sub uctrlNewTeam_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadStaticStrings()
        LoadControls()
        LoadData()
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground
    End Sub

    ''' <summary>
    ''' Escape closes the form, and any other key is passed to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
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
    ''' Reads the same four flags that SetData writes, so both methods must be changed together.
    ''' </summary>
    Public Sub LoadData()
        Try

            Me.cbSifra.Checked = G_Postavke_LOCAL.Show_SIFRA
            Me.cbPDV.Checked = G_Postavke_LOCAL.Show_PDV
            Me.cbOpis2.Checked = G_Postavke_LOCAL.Show_OPIS_DODATNI
            Me.cbOpis.Checked = G_Postavke_LOCAL.Show_OPIS
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub SetData()
        Try

            G_Postavke_LOCAL.Show_OPIS = Me.cbOpis.Checked
            G_Postavke_LOCAL.Show_OPIS_DODATNI = Me.cbOpis2.Checked
            G_Postavke_LOCAL.Show_PDV = Me.cbPDV.Checked
            G_Postavke_LOCAL.Show_SIFRA = Me.cbSifra.Checked
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try

            ' The in-memory settings are updated before saving, so the file receives the new
            ' values. If saving throws, the DialogResult stays unset and the form stays open,
            ' although memory already holds the changes.
            SetData()

            modFile_SaveObject_Serialized(G_Postavke_LOCAL, G_ApplicationPath & G_ConfigFile)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

End Class
