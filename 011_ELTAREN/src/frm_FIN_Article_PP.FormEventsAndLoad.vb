' Handles the article form's events: confirming before close, keyboard shortcuts and load-time
' setup. Shared state is m_mode: in mode 2, F6 starts editing, F9 is ignored and closing needs no
' confirmation. In any other mode, F9 saves and closing asks first. On load, the form sets tooltip
' texts, permission-based panel visibility, colours and label styles.
Imports System.Windows.Forms.ComponentModel.Com2Interop
Imports BarcodeLib.Barcode
Imports BarcodeLib.Barcode.Linear
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports DRATATO

Partial Public Class frm_FIN_Article_PP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Outside mode 2, closing waits on an OK/Cancel prompt whose text is looked up by key
    ''' MESSAGE_EXIT_WITHOUT_SAVING; OK lets the close proceed, Cancel sets e.Cancel so the form
    ''' stays open.
    ''' </summary>
    Private Sub MyFormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs)
        If Not m_mode = 2 Then
            If MessageBox.Show(mod_Language.SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The margin label is visible only when IS_PP_MARZA is True; any exception is swallowed,
    ''' leaving visibility unchanged.
    ''' </summary>
    Public Sub SetPosebniPorezMarzaLabel()
        Try
            If IS_PP_MARZA = True Then
                lblStaticMarzaLabel.Visible = True
            Else
                lblStaticMarzaLabel.Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' F6 acts only in mode 2 and F9 only outside it, calling the button handlers with Nothing for
    ''' sender and args; both keys return early, so ShowPrecaci receives only the remaining keys.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Return
        End If

        If e.KeyCode = Keys.F6 Then
            If m_mode = 2 Then
                Call btnEdit_Click(Nothing, Nothing)
            Else
                Exit Sub
            End If
            Exit Sub
        End If

        If e.KeyCode = Keys.F9 Then
            If m_mode = 2 Then
                Exit Sub
            Else
                Call btnSave_Click(Nothing, Nothing)
            End If
            Exit Sub
        End If

        Call ShowPrecaci(e)
    End Sub

    Private Sub uctrlArticle_Load(sender As Object, e As EventArgs)
        Call LoadStaticStrings()
        ' Purchase-price and margin panels show if the user has the view permission or is an
        ' admin.
        panNabava.Visible = G_Korisnik_Logged.USR_CAN_VIEW_ARTICAL_NAB_PRICE Or G_Korisnik_Logged.IsAdmin
        panMarza.Visible = G_Korisnik_Logged.USR_CAN_VIEW_ARTICAL_NAB_PRICE Or G_Korisnik_Logged.IsAdmin

        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground
        BackColor = Var_Color_FormBackground

        Call SET_GUI_TITLE_SMALL(lblTitle1)
        Call SET_GUI_TITLE_SMALL(lblTitle2)
        Call SET_GUI_TITLE_SMALL(lblTitle3)
        Call SET_GUI_TITLE_SMALL(lblTitle4)

        Call SET_GUI_LABEL_LINK(lblProizvodjac, False)
        Call SET_GUI_LABEL_LINK(lblKalkulacija, False)
        Call SET_GUI_LABEL_LINK(lblDobavljac, False)
        Call SET_GUI_LABEL_LINK(lblUvoznik, False)

        Call SET_GUI_LABEL_VALUE(lblDobavljacMPC, False)
        Call SET_GUI_LABEL_VALUE(lblGrupa, False)
        Call SET_GUI_LABEL_VALUE(lblMarzaIznos, False)
        Call SET_GUI_LABEL_VALUE(lblPDV, False)

        ' Trim makes a whitespace-only path count as blank, hiding the documents button.
        If G_Postavke_DB.FIN_ARTICALS_PATH.Trim = "" Then
            btnDokumenti.Visible = False
        End If
    End Sub

    Sub LoadStaticStrings()
        Try
            ' Tooltip texts name the same shortcut keys handled in frm_KeyDown.
            ttInfo.SetToolTip(btnEdit, "Izmjena (F6)")
            ttInfo.SetToolTip(btnSave, "Spremanje (F9)")
            ttInfo.SetToolTip(btnClose, "Zatvaranje (Esc)")
            ttInfo.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
