' Sets up the behaviour of an article editing form that has purchase and margin panels.
' uctrlArticle_Load runs LoadStaticStrings first, then shows or hides panels based on the
' logged-in user's rights and local settings, applies the global colours and label styles, and
' hides the documents button when no article path is configured. frm_KeyDown maps Escape, F6 and
' F9 to closing, editing and saving. MyFormClosing asks before closing. Both handlers read the
' shared m_mode field: when it is 2, closing needs no confirmation and only F6 acts.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports System.Net.Mime.MediaTypeNames
Imports System.Drawing.Text
Imports System.IO.DriveInfo

Imports System.Data.SqlClient
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports DRATATO.Mod_Main

Partial Public Class frm_FIN_Article_MARZA
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtSifra As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtBarKod As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtMjera As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblGrupa As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents neJamstvo As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblTitle4 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents nePakiranje As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents panPN As System.Windows.Forms.Panel
    Friend WithEvents lblProizvodjac As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListCompProiz As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents lblUvoznik As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListCompUvoznik As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cmbState As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmsCoppyCancel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCoppy As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblNormativ As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListNormativs As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cb_IS_KOMISIJA As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents btnListKonto As Infragistics.Win.Misc.UltraButton
    Friend WithEvents statKonto As System.Windows.Forms.Label
    Friend WithEvents lblKonto As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents panNabava As System.Windows.Forms.Panel
    Friend WithEvents lblStaticMarzaLabel As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents btnDokumenti As Infragistics.Win.Misc.UltraButton
    Friend WithEvents bwFileCount As System.ComponentModel.BackgroundWorker
    Friend WithEvents OpenFileDialog_Image As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents neSkladMin As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents neSkladOptimal As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnLokacije As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtART_DESC As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents statART_DESC As System.Windows.Forms.Label
    Friend WithEvents panMarza As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label


    ''' <summary>
    ''' Any mode other than 2 is treated as having unsaved changes, so the user must confirm before
    ''' the form closes.
    ''' </summary>
    Private Sub MyFormClosing(sender As Object, e As FormClosingEventArgs)
        If m_mode <> 2 Then
            ' Any answer other than OK sets e.Cancel, which keeps the form open. The prompt text
            ' comes from SetControlStatic, which is given a default text and a lookup key.
            If MessageBox.Show(DRATATO.mod_Language.SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING"), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then e.Cancel = True
        End If
    End Sub


    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            ' Escape goes through Me.Close, so FormClosing still fires and a closing check such as
            ' MyFormClosing can stop it.
            Me.Close()
        ElseIf e.KeyCode = Keys.F6 Then
            ' F6 starts an edit only when m_mode is 2. In every other mode the key is ignored.
            ' Nothing is passed as sender and args, so btnEdit_Click must not rely on them.
            If m_mode = 2 Then
                btnEdit_Click(Nothing, Nothing)
            Else
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.F9 Then
            ' F9 saves only when m_mode is not 2, the reverse of the F6 condition. This means
            ' editing and saving can never both be available from the keyboard at the same time.
            If m_mode <> 2 Then
                btnSave_Click(Nothing, Nothing)
            Else
                Exit Sub
            End If
        Else
            ' Any key that is not Escape, F6 or F9 is passed on to ShowPrecaci with its event
            ' args.
            ShowPrecaci(e)
        End If
    End Sub

    Private Sub uctrlArticle_Load(sender As Object, e As EventArgs)


        ' Tooltips are set before the visibility and styling below are applied.
        LoadStaticStrings()


        'ADMINA prikaz panNabava i panMarza 
        panNabava.Visible = G_Korisnik_Logged.USR_CAN_VIEW_ARTICAL_NAB_PRICE Or G_Korisnik_Logged.IsAdmin
        panMarza.Visible = G_Korisnik_Logged.USR_CAN_VIEW_ARTICAL_NAB_PRICE Or G_Korisnik_Logged.IsAdmin

        ' Colours come from global variables, so every form that uses them looks the same.
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground

        SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground

        Me.BackColor = Var_Color_FormBackground

        lblGrupa.BackColor = Var_Color_Mode_ReadOnly

        lblDobavljac.BackColor = Var_Color_Mode_ReadOnly


        'PN ONLy
        panPN.Enabled = G_Postavke_LOCAL.USE_PN_OPTION


        ' Only the four title labels get the small title style.
        SET_GUI_TITLE_SMALL(lblTitle1)
        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_TITLE_SMALL(lblTitle3)
        SET_GUI_TITLE_SMALL(lblTitle4)

        ' The supplier, importer, producer, calculation and normative labels are styled as links.
        ' The group, margin, PDV and konto labels below are styled as plain values.
        SET_GUI_LABEL_LINK(lblDobavljac)
        SET_GUI_LABEL_LINK(lblUvoznik)
        SET_GUI_LABEL_LINK(lblProizvodjac)
        SET_GUI_LABEL_LINK(lblKalkulacija)
        SET_GUI_LABEL_LINK(lblNormativ)
        SET_GUI_LABEL_VALUE(lblGrupa)

        SET_GUI_LABEL_VALUE(lblMarzaIznos)
        SET_GUI_LABEL_VALUE(lblPDV)

        SET_GUI_LABEL_VALUE(lblKonto)
        ' Trim means a path made only of spaces also hides the button. This code only ever hides
        ' the button and never makes it visible, so otherwise it keeps its existing Visible
        ' setting.
        If G_Postavke_DB.FIN_ARTICALS_PATH.Trim = "" Then
            btnDokumenti.Visible = False
        End If

    End Sub

    Public Sub LoadStaticStrings()
        Try
            ' The tooltip texts name the same keys that frm_KeyDown handles: F6 for edit, F9 for
            ' save and Escape for close.
            ttInfo.SetToolTip(btnEdit, "Izmjena (F6)")
            ttInfo.SetToolTip(btnSave, "Spremanje (F9)")
            ttInfo.SetToolTip(btnClose, "Zatvaranje (Esc)")
            ttInfo.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")
        Catch ex As Exception
            ' Any error is shown to the user instead of being thrown, so the Load routine that
            ' calls this method carries on.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
