' Sets up the main window: the constructor builds the designer controls, then applies localized
' captions, colours, the status bar and the login panel in that order. Key presses are routed two
' ways, depending on whether the login panel is visible. GUI_SET_FORM_COLORS paints the panels and
' the toolbar from the shared colour values and can be called again later.
Imports Infragistics.Win.UltraWinToolbars
Imports DRATATO
Imports ELTAREN

Partial Public Class frm_Main_NEW
    Inherits System.Windows.Forms.Form

    Private var_IsFormCLOSE_OK As Boolean = False

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Any exception below is swallowed, so an early failure skips the remaining setup steps,
        ' but the form is still constructed.
        Try
            ' The service captions are replaced only when G_Postavke_DB is set; otherwise the
            ' designer text stays.
            If Not G_Postavke_DB Is Nothing Then
                btn_M2_SERV.Text = "Servis - " & mod_Language.SetControlStatic("Vozila", "SER_PREDMET_MN_NOM", False).ToUpper
                btn_M1_SERV.Text = "Servis - " & mod_Language.SetControlStatic("Vozila", "SER_PREDMET_MN_NOM", False).ToUpper
            End If
            Me.GUI_SET_FORM_COLORS()
            Me.SetStatusBar()
            Me.LoadLoginPalel(True)
        Catch ex As Exception

        End Try


    End Sub

    Private Sub frm_Main_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try
            ' While the login panel is hidden, every key except Escape goes to the ELTAREN
            ' shortcut handler; while it is shown, only B reaches Mod_Main, and other keys are
            ' left unhandled.
            If panLogin.Visible = False Then
                If Not e.KeyCode = Keys.Escape Then
                    ELTAREN.mod_Functions.ShowPrecaci(e)
                End If
            Else
                If e.KeyCode = Keys.B Then
                    Mod_Main.ShowPrecaci(e)
                Else
                    e.Handled = False
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub


    Public Sub GUI_SET_FORM_COLORS()
        Try

            panLogin.BackColor = Var_Color_PanelBackground
            panWork.BackColor = Var_Color_PanelBackground

            panMain.BackColor = Var_Color_PanelBackground
            pan_MOD_All.BackColor = Var_Color_PanelBackground
            pan_MOD_Prodaja.BackColor = Var_Color_PanelBackground

            pan_MOD_ACTIVE_MODULES.BackColor = Var_Color_PanelBackground

            pan_MOD_Frizeri.BackColor = Var_Color_PanelBackground

            panLoginStripe.Appearance.BackColor = Var_Color_PanelBackground
            panLoginCenter.Appearance.BackColor = Var_Color_PanelBackground

            ' The toolbar gradient runs vertically from black to the form background colour, with
            ' opaque white text.
            UltraToolbarsManager1.Appearance.BackColor = Color.Black
            UltraToolbarsManager1.Appearance.BackColor2 = Var_Color_FormBackground
            UltraToolbarsManager1.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
            UltraToolbarsManager1.Appearance.ForeColor = Color.White
            UltraToolbarsManager1.Appearance.ForegroundAlpha = Infragistics.Win.Alpha.Opaque

            ' This assumes at least one toolbar exists; otherwise the index throws, and the catch
            ' leaves the fill panel colour unset.
            UltraToolbarsManager1.Toolbars(0).Visible = True

            Panel_Toolba_Fill_Panel.Appearance.BackColor = Var_Color_FormBackground

        Catch ex As Exception

        End Try

    End Sub


End Class
