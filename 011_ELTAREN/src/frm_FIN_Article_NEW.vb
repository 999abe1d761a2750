' Holds the article form's keyboard shortcuts, close confirmation, startup styling and localized
' captions; the control fields it declares are referenced by this code and by other parts of the
' class. The shared m_mode field drives behaviour: in EDIT_MODE the form closes without asking, F6
' starts editing and F9 does nothing, while in any other mode closing asks for confirmation and F9
' saves. Load first fills captions through LoadStaticStrings, then applies colours,
' permission-based visibility and label styles, so captions are in place before the form is shown.
Imports DRATATO
Imports DRATATO.mod_Main
Imports DRATATO.mod_Global
Imports DRATATO.mod_Language
Imports DRATATO.mod_GUI

Partial Public Class frm_FIN_Article_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fields are WithEvents so Handles clauses in the class can bind to their events; Friend lets
    ''' code in the same assembly reach them.
    ''' </summary>
    Friend WithEvents btnImageDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnImageADD As Infragistics.Win.Misc.UltraButton
    Friend WithEvents picART_IMAGE As System.Windows.Forms.PictureBox
    Friend WithEvents txtART_DESC As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents statART_DESC As System.Windows.Forms.Label
    Friend WithEvents txtART_CATEGORY As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtART_TEH_DESC As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtART_LINK As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtART_CONTRACT As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents OpenFileDialog_Image As System.Windows.Forms.OpenFileDialog
    Friend WithEvents panRedak As System.Windows.Forms.Panel
    Friend WithEvents neAutorskiHonorar As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAkcije As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbIS_GIFT_CERTIFICATE As System.Windows.Forms.CheckBox
    Friend WithEvents txtART_MANUFACTURER_CODE As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbIS_PREDUJAM As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnLokacije As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtART_MJERA_PAKIRANJA As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cb_ASK_ADDITIONAL_DATA_NUM As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblFISK_PACKAGING_USAGETYPES As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pan5 As System.Windows.Forms.Panel
    Friend WithEvents txt_ART_VAGA_DODATNI_TEXT As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents num_ART_VAGA_ROK_DANA As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txt_ART_VAGA_LOT As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents neART_MPC_SID As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents statSER_DATE_DELIVERY As System.Windows.Forms.Label
    Friend WithEvents dtART_DATUM_UNOSA As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents panMarza As System.Windows.Forms.Panel
    Friend WithEvents btnListKPD As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtSifraKPD As Infragistics.Win.UltraWinEditors.UltraTextEditor

#Region "FORM Rutine"
    '
    ' FORM Rutine
    '
    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' EDIT_MODE skips the prompt entirely, so closing from that mode never asks about unsaved
        ' changes.
        If m_mode = FORM_MODE.EDIT_MODE Then Exit Sub

        ' OK lets the close proceed; Cancel, or dismissing the box, falls through and sets
        ' e.Cancel so the form stays open with its data intact.
        If MessageBox.Show(mod_Language.SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then Exit Sub
        e.Cancel = True

    End Sub

    ' KeyDown event
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Close raises FormClosing, so Esc goes through the same confirmation as the close button
        ' and can be cancelled there.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        ElseIf e.KeyCode = Keys.F6 Then
            ' F6 acts only in EDIT_MODE; Nothing is passed as sender and args, so btnEdit_Click
            ' must not depend on either.
            If m_mode <> FORM_MODE.EDIT_MODE Then Exit Sub
            btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Then
            ' F9 is the reverse of F6: ignored in EDIT_MODE and otherwise routed to the save
            ' handler with Nothing arguments.
            If m_mode = FORM_MODE.EDIT_MODE Then Exit Sub
            btnSave_Click(Nothing, Nothing)
        Else
            ' Every key other than Esc, F6 and F9 is handed on with its event args to ShowPrecaci.
            ShowPrecaci(e)
        End If
    End Sub
#End Region

    Private Sub uctrlArticle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Runs before the styling below so any later error in styling still leaves localized
        ' captions.
        LoadStaticStrings()

        ' Both panels follow the same rule: shown when the user has the view right or is an admin;
        ' Or on Booleans evaluates both sides.
        panNabava.Visible = G_Korisnik_Logged.USR_CAN_VIEW_ARTICAL_NAB_PRICE Or G_Korisnik_Logged.IsAdmin
        panMarza.Visible = G_Korisnik_Logged.USR_CAN_VIEW_ARTICAL_NAB_PRICE Or G_Korisnik_Logged.IsAdmin

        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        pan5.BackColor = Var_Color_PanelBackground
        pan4.BackColor = Var_Color_PanelBackground

        UltraTabControl2.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
        UltraTabControl2.ActiveTabAppearance.BackColor = Var_Color_TitleBackground
        UltraTabControl2.ActiveTabAppearance.BackColor2 = Var_Color_TitleBackground
        UltraTabControl2.Appearance.BackColor = Var_Color_FormBackground

        picART_IMAGE.SizeMode = PictureBoxSizeMode.StretchImage

        SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        lblGrupa.BackColor = Var_Color_Mode_ReadOnly
        lblDobavljac.BackColor = Var_Color_Mode_ReadOnly

        ' The panel stays visible but disabled when the local setting is off, so its controls
        ' cannot be changed.
        panPN.Enabled = G_Postavke_LOCAL.USE_PN_OPTION

        SET_GUI_TITLE_SMALL(lblTitle1)
        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_TITLE_SMALL(lblTitle3)
        ' The second argument is False for every label styled here, both links and values.
        SET_GUI_LABEL_LINK(lblDobavljac, False)
        SET_GUI_LABEL_LINK(lblUvoznik, False)
        SET_GUI_LABEL_LINK(lblProizvodjac, False)
        SET_GUI_LABEL_LINK(lblKalkulacija, False)
        SET_GUI_LABEL_LINK(lblNormativ, False)

        SET_GUI_LABEL_VALUE(lblValuta, False)
        SET_GUI_LABEL_VALUE(lblGrupa, False)
        SET_GUI_LABEL_VALUE(lblMarzaIznos, False)
        SET_GUI_LABEL_VALUE(lblPDV, False)
        SET_GUI_LABEL_VALUE(lblKonto, False)
        SET_GUI_LABEL_VALUE(lblFISK_PACKAGING_USAGETYPES, False)

        ' A path that is empty or only spaces hides the documents button; a set path leaves the
        ' button's visibility unchanged.
        If G_Postavke_DB.FIN_ARTICALS_PATH.Trim = "" Then btnDokumenti.Visible = False


    End Sub

#Region "MJESOVITO"

    ''' <summary>
    ''' Public so it can be called again to refresh captions after load. Each text comes from
    ''' SetControlStatic with a default text and a key; labels pass True and tooltips pass False for
    ''' the third argument.
    ''' </summary>
    Public Sub LoadStaticStrings()
        Try

            stat_ART_DOBAVLJAC.Text = SetControlStatic("Dobavljač", "ART_DOBAVLJAC", True)
            stat_ART_UVOZNIK.Text = SetControlStatic("Uvoznik", "ART_UVOZNIK", True)
            stat_ART_PROIZVODJAC.Text = SetControlStatic("Proizvođač", "ART_PROIZVODJAC", True)
            stat_ART_SASTAV.Text = SetControlStatic("Sastav", "ART_SASTAV", True)
            statART_DESC.Text = SetControlStatic("Opis artikla", "ART_DESC", True)

            ' Tooltip texts list the same keys frm_KeyDown handles, so changing a shortcut there
            ' means changing these captions too.
            ttInfo.SetToolTip(btnEdit, SetControlStatic("Izmjena (F6)", "BASE_BTN_TT_EDIT", False))
            ttInfo.SetToolTip(btnSave, SetControlStatic("Spremanje (F9 / F5)", "BASE_BTN_TT_SAVE", False))
            ttInfo.SetToolTip(btnClose, SetControlStatic("Zatvaranje prozora (Esc)", "BASE_BTN_TT_CLOSE", False))
            ttInfo.SetToolTip(btnCancel, SetControlStatic("Odustajanje od izmjena (Esc)", "BASE_BTN_TT_CANCEL", False))
            ttInfo.SetToolTip(btnImageADD, SetControlStatic("Dodaj sliku", "BASE_BTN_TT_ADD_PICTURE", False))
            ttInfo.SetToolTip(btnImageDelete, SetControlStatic("Izbriši sliku", "BASE_BTN_TT_DELETE_PICTURE", False))


        Catch ex As Exception
            ' An exception stops the remaining assignments, so controls after the failing one keep
            ' their designer text; the error is only shown, not rethrown.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

End Class
