' A launcher dialog for utility tools, where each button opens one tool form as a modal dialog,
' disposes it once it closes and reports any exception raised on the way. Load copies the global
' panel and form background colors onto this form, and the Escape key or the close button ends the
' dialog. Each handler creates a new tool form on every click, so a tool never keeps values from
' an earlier opening, and the handlers share no state.
Imports Infragistics.Win
Imports DRATATO.mod_Language
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports ELTAREN.mod_Functions

Public Class frm_ALATI_CHOSE

    ' ******************************************************************************************************************************************
    ' FORM KEY DOWN
    ' ******************************************************************************************************************************************
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Escape closes the form and leaves at once, so ShowPrecaci never receives that key.
        If e.KeyCode = Keys.Escape Then Me.Close() : Exit Sub ' Zatvori formu

        ' Any key other than Escape is passed on with its full event arguments.
        ELTAREN.mod_Functions.ShowPrecaci(e)
    End Sub

    ' ******************************************************************************************************************************************
    ' FORM LOAD
    ' ******************************************************************************************************************************************
    Private Sub frm_Admin_Chose_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' **************************************************************************************
        ' Osnovno o formi
        ' **************************************************************************************
        pan1.BackColor = Var_Color_PanelBackground
        ' Both panels take the same color value, so one global setting changes them together.
        pan2.BackColor = Var_Color_PanelBackground
        ' The form background uses a separate global value from the panels, so the two can differ.
        Me.BackColor = Var_Color_FormBackground
    End Sub

    ' ******************************************************************************************************************************************
    ' ZATVARANJE
    ' ******************************************************************************************************************************************
    Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Setting a non-None DialogResult ends a form shown with ShowDialog, and the caller sees
        ' Cancel. The Escape path calls Close instead.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ' ******************************************************************************************************************************************
    ' Linkovi
    ' ******************************************************************************************************************************************
    Private Sub btnLinkovi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLinkovi.Click
        Try
            ' ShowDialog blocks this handler until the link list form is closed.
            Dim frm As New DRATATO.frm_ALATI_LINK_LIST
            frm.ShowDialog()
            ' A form shown with ShowDialog is only hidden when it closes, not disposed, so it is
            ' released here explicitly.
            frm.Dispose()

        Catch ex As Exception
            ' Only the exception message is shown, and this dialog stays open.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnIspisAdrese3_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIspisAdrese3_7.Click
        Try
            ' Opens the 3_7 label printing form, following the same create, show modally and
            ' dispose pattern as the other buttons.
            Dim forma As New frm_ALATI_Naljepnice_3_7
            forma.ShowDialog()
            forma.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub btnIspisAdrese4_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIspisAdrese4_10.Click
        Try
            ' Opens the 4_10 variant of the label printing form.
            Dim forma As New frm_ALATI_Naljepnice_4_10
            forma.ShowDialog()
            forma.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub btnIspisAdrese_Koverte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIspisAdrese_Koverte.Click
        Try
            ' Opens the envelope form.
            Dim forma As New frm_ALATI_Omotnice
            forma.ShowDialog()
            forma.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub btnGroupMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGroupMail.Click
        Try
            ' Opens the group mail form.
            Dim forma As New frm_ALATI_GM
            forma.ShowDialog()
            forma.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub btnDBF_VIEWER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDBF_VIEWER.Click
        Try
            ' Opens the DBF viewer from the DRATATO namespace.
            Dim forma As New DRATATO.frm_DBF_VIEWER
            forma.ShowDialog()
            forma.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        Try
            ' The button named UltraButton1 opens the calculator form.
            Dim forma As New DRATATO.frm_BASE_Calculator
            forma.ShowDialog()
            forma.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnIspisAdrese2_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIspisAdrese2_4.Click
        Try
            ' Opens the 2_4 variant of the label printing form.
            Dim forma As New frm_ALATI_Naljepnice_2_4
            forma.ShowDialog()
            forma.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub
    Private Sub btnGroupSMS_Click(sender As Object, e As EventArgs) Handles btnGroupSMS.Click
        Try
            Dim forma As New DRATATO.frm_ALATI_GroupSMS
            forma.ShowDialog()
            forma.Dispose()
        Catch ex As Exception
            ' Unlike the other handlers, this one shows the error itself in an OK-only MessageBox
            ' with an error icon, and its caption comes from SetControlStatic.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
End Class
