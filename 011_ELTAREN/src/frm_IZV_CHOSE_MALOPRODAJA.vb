' Builds a form of buttons, with its one text label set after the controls exist. On load, it
' enables two buttons from flags in G_Postavke_LOCAL and applies the shared panel and form
' colours. Escape closes the form; any other key goes to ShowPrecaci.
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Language


Partial Public Class frm_IZV_CHOSE_MALOPRODAJA
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        ' Must follow InitializeComponent, because it writes to btnRekapUvoznik, which exists only
        ' after that call.
        LoadStaticStrings()
    End Sub

    Public Sub LoadStaticStrings()
        Try
            ' If building this text throws, the message is shown and construction still finishes.
            btnRekapUvoznik.Text = "Rekapitulacija prodaje - " & SetControlStatic("Uvoznik", "ART_UVOZNIK", False)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Close()
            ' Returning here means ShowPrecaci never receives Escape.
            Exit Sub
        End If

        ShowPrecaci(e)
    End Sub

    Private Sub frm_Admin_Chose_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Try
            btnZaduzenja.Enabled = G_Postavke_LOCAL.FIN_HAVE_ZADUZENJA
            btnBillClose.Enabled = G_Postavke_LOCAL.DO_BANKA_ZATVARANJA_UI_RACUNA

            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            Me.BackColor = Var_Color_FormBackground


        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' When the form was opened with ShowDialog, setting DialogResult ends the dialog and
        ' returns Cancel to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub

End Class
