' Switches an article form between new-entry, read-only and edit modes, fills its lookup combos,
' and checks the input before saving. SetMode stores the mode in m_mode and drives the setup: mode
' 3 creates a fresh FIN_Artical, clears the inputs, binds the combos through LoadControls, applies
' the local defaults and enables editing. Mode 2 binds the combos and goes read-only, and mode 1
' only enables editing. ValidateFields stops at the first rule that fails, focuses that control
' and shows one message. m_Artical is shared state: SetArtikalGrupa writes its GROUP_ID and
' ValidateFields reads it.
Imports System.Text.RegularExpressions
Imports DRATATO.mod_Functions
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main

Partial Public Class frm_FIN_Article_NEW
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Article being edited; SetMode replaces it with a new instance in mode 3. It must be assigned
    ''' before SetArtikalGrupa or ValidateFields reach it, otherwise their catch blocks report the
    ''' exception.
    ''' </summary>
    Public m_Artical As FIN_Artical
    ''' <summary>
    ''' Mode chosen by SetMode: 3 is new entry, 2 is read-only, 1 is edit; SetGUI_EditMode also
    ''' reads it.
    ''' </summary>
    Private m_mode As Integer


    ''' <summary>
    ''' Tax rate of the default tax group, cached by LoadControls only when DEFAULT_TAX_ID is
    ''' positive; otherwise it keeps its previous value.
    ''' </summary>
    Private d_pdv As Double

    ''' <summary>
    ''' Turns the form into an editable state: swaps Edit/Close for Save/Cancel, collapses the
    ''' second panel, shows the lookup buttons and enables the inputs through the mod_GUI helpers,
    ''' all driven by bEnable = True.
    ''' </summary>
    Public Sub SetGUI_EditMode()
        Dim bEnable As Boolean

        Me.CancelToolStripMenuItem.Enabled = True
        Me.SplitContainer1.Panel2Collapsed = True
        Me.ActiveControl = Me.txtName

        Me.btnEdit.Visible = False
        Me.btnSave.Visible = True
        Me.btnCancel.Visible = True
        Me.btnClose.Visible = False

        Me.btnListGroups.Visible = True
        Me.btnListCompDobav.Visible = True
        Me.btnListCompProiz.Visible = True
        Me.btnListCompUvoznik.Visible = True

        Me.btnListKonto.Visible = True
        Me.btnListKPD.Visible = True

        Me.btnListKPD.Appearance.Image = My.Resources.find2

        ' The normative picker is hidden only when entering a new article (mode 3).
        If m_mode <> 3 Then
            Me.btnListNormativs.Visible = True
        Else
            Me.btnListNormativs.Visible = False
        End If

        bEnable = True

        ' Each lookup label is sized to the column width minus its picker button and a 5-pixel
        ' gap, so label and button fit side by side.
        Me.lblDobavljac.Width = Me.txtName.Width - Me.btnListCompDobav.Width - 5
        Me.lblUvoznik.Width = Me.txtName.Width - Me.btnListCompProiz.Width - 5
        Me.lblProizvodjac.Width = Me.txtName.Width - Me.btnListCompUvoznik.Width - 5
        Me.lblGrupa.Width = Me.txtName.Width - Me.btnListCompDobav.Width - 5
        Me.lblNormativ.Width = Me.nePriceMPC.Width - Me.btnListNormativs.Width - 5
        Me.lblKonto.Width = Me.lblKalkulacija.Width - Me.btnListNormativs.Width - 5

        DRATATO.mod_GUI.SET_GUI_TEXTBOX(txtBarKod, bEnable, False, False)
        DRATATO.mod_GUI.SET_GUI_TEXTBOX(txtDescription, bEnable, False, False)
        DRATATO.mod_GUI.SET_GUI_TEXTBOX(txtDobavljacSifra, bEnable, False, False)
        DRATATO.mod_GUI.SET_GUI_TEXTBOX(txtMjera, bEnable, False, False)
        DRATATO.mod_GUI.SET_GUI_TEXTBOX(txtName, bEnable, False, False)
        DRATATO.mod_GUI.SET_GUI_TEXTBOX(txtSifra, bEnable, False, False)

        DRATATO.mod_GUI.SET_GUI_TEXTBOX(Me.txtSifraKPD, bEnable, False, False)
        DRATATO.mod_GUI.SET_GUI_TEXTBOX(txtSastav, bEnable, False, False)

        DRATATO.mod_GUI.SET_GUI_TEXTBOX(Me.txtART_MANUFACTURER_CODE, bEnable, False, False)

        DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.nePriceMPCFirst, bEnable, True, 2)

        Me.btnListValute.Visible = bEnable
        Me.lblValuta.Width = Me.neSkladMin.Width - Me.btnListValute.Width - 5


        DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.neSkladMin, bEnable, True, 2)
        DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.neSkladOptimal, bEnable, True, 2)
        DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.nePriceValuta, bEnable, True, 2)
        DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.neDobavljacRabat, bEnable, True, 2)
        ' Passed False instead of bEnable, so this editor stays disabled while the other price
        ' fields become editable.
        DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.neDobavljacVPC, False, True, 2)
        DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.neDobavljacVPC_Start, bEnable, True, 2)
        DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.neDobavljacZavisni, bEnable, True, 2)
        DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.nePriceVPC, bEnable, True, 2)
        DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.nePriceValuta, bEnable, True, 2)
        DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.nePriceMPC, bEnable, True, 2)
        DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.nePriceMPC2, bEnable, True, 2)

        DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.neART_MPC_SID, bEnable, True, 2)

        DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.nePriceMPC4, bEnable, True, 2)
        DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.nePovratnaNaknada, bEnable, True, 2)
        DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.neMarza, bEnable, True, 2)
        DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.neJamstvo, bEnable, True, 2)
        DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.nePakiranje, bEnable, True, 3)
        DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.neAutorskiHonorar, bEnable, True, 2)


        DRATATO.mod_GUI.SET_GUI_COMBO(cmbArticleType, bEnable, False)
        DRATATO.mod_GUI.SET_GUI_COMBO(cmbTAX, bEnable, False)
        DRATATO.mod_GUI.SET_GUI_COMBO(cmbState, bEnable, True)


        DRATATO.mod_GUI.SET_GUI_FORM_CHECK_BOX_WIN(cb_ASK_ADDITIONAL_DATA, bEnable, False)

        ' This check box is enabled only when the obligatory-field setting is on; otherwise its
        ' current state is left untouched.
        If G_Postavke_DB.RM_OBLIGATORY_FILD_INSERT Then
            DRATATO.mod_GUI.SET_GUI_FORM_CHECK_BOX_WIN(cb_ASK_ADDITIONAL_DATA_NUM, bEnable, False)
        End If


        DRATATO.mod_GUI.SET_GUI_FORM_CHECK_BOX_WIN(cb_ASK_QUANTITY, bEnable, False)
        DRATATO.mod_GUI.SET_GUI_FORM_CHECK_BOX_WIN(cb_IS_KOMISIJA, bEnable, False)
        DRATATO.mod_GUI.SET_GUI_FORM_CHECK_BOX_WIN(cbIsActive, bEnable, False)
        DRATATO.mod_GUI.SET_GUI_FORM_CHECK_BOX_WIN(cbIS_GIFT_CERTIFICATE, bEnable, False)
        DRATATO.mod_GUI.SET_GUI_FORM_CHECK_BOX_WIN(cbIS_PREDUJAM, bEnable, False)

        Me.btnImageADD.Visible = bEnable
        Me.btnImageDelete.Visible = bEnable

        DRATATO.mod_GUI.SET_GUI_TEXTBOX(Me.txtART_CATEGORY, bEnable, False, False)
        DRATATO.mod_GUI.SET_GUI_TEXTBOX(Me.txtART_CONTRACT, bEnable, False, False)
        DRATATO.mod_GUI.SET_GUI_TEXTBOX(Me.txtART_DESC, bEnable, False, False)
        DRATATO.mod_GUI.SET_GUI_TEXTBOX(Me.txtART_LINK, bEnable, False, False)
        DRATATO.mod_GUI.SET_GUI_TEXTBOX(Me.txtART_TEH_DESC, bEnable, False, False)
        DRATATO.mod_GUI.SET_GUI_TEXTBOX(Me.txtART_MJERA_PAKIRANJA, bEnable, False, False)

        DRATATO.mod_GUI.SET_GUI_TEXTBOX(Me.txt_ART_VAGA_DODATNI_TEXT, bEnable, False, False)
        DRATATO.mod_GUI.SET_GUI_TEXTBOX(Me.txt_ART_VAGA_LOT, bEnable, False, False)

        DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(Me.num_ART_VAGA_ROK_DANA, bEnable, True, 2)

        DRATATO.mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(Me.dtART_DATUM_UNOSA, bEnable)


    End Sub

    ''' <summary>
    ''' Accepts exactly two digits, dot, two digits, dot, two digits, anchored at both ends:
    ''' "12.34.56" passes, "1.23.45" and "12.34.567" fail. ValidateFields passes only trimmed,
    ''' non-empty text.
    ''' </summary>
    Public Function IsValidKpd(ByVal sifra As String) As Boolean
        Dim pattern As String = "^\d{2}\.\d{2}\.\d{2}$"

        Return Regex.IsMatch(sifra, pattern)
    End Function

    ''' <summary>
    ''' Checks the rules as one ElseIf chain, so only the first failing rule is reported and
    ''' focused. Returns True when every rule passes; any exception is shown and yields False.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Dim bRet As Boolean

        Try
            Dim sMessage As String = ""

            bRet = True

            ' The name is compared without trimming, so a name of only spaces passes, while the
            ' unit of measure below is trimmed.
            If txtName.Text = "" Then
                sMessage = "Unesite ime artikla!"
                Me.txtName.Focus()
                bRet = False

            ElseIf Me.cmbTAX.SelectedIndex = -1 Then
                sMessage = "Odaberite pdv grupu!"
                Me.cmbTAX.Focus()
                bRet = False
            ElseIf Me.txtMjera.Text.Trim = "" Then
                sMessage = "Odaberite jedinicu mjere artikla!"
                Me.txtMjera.Focus()
                bRet = False

            ElseIf cmbArticleType.SelectedIndex = -1 Then
                sMessage = "Odaberite tip artikla!"
                Me.cmbArticleType.Focus()
                bRet = False

            ElseIf Not IsNumeric(Me.nePriceVPC.Value) Then
                sMessage = "Cijena artikla mora biti numerička!"
                Me.nePriceVPC.Focus()
                bRet = False
            ElseIf Not IsNumeric(Me.nePriceMPC.Value) Then
                sMessage = "Cijena artikla mora biti numerička!"
                Me.nePriceMPC.Focus()
                bRet = False
            ElseIf Not IsNumeric(Me.nePriceMPC.Value) Then
                sMessage = "Cijena artikla mora biti numerička!"
                Me.nePriceMPC.Focus()
                bRet = False
            ElseIf Not IsNumeric(Me.nePriceMPC2.Value) Then
                sMessage = "Cijena artikla mora biti numerička!"
                Me.nePriceMPC2.Focus()
                bRet = False

            ElseIf Not IsNumeric(Me.neART_MPC_SID.Value) Then
                sMessage = "Cijena artikla mora biti numerička!"
                Me.neART_MPC_SID.Focus()
                bRet = False

            ElseIf Not IsNumeric(Me.nePriceMPC4.Value) Then
                sMessage = "Cijena artikla mora biti numerička!"
                Me.nePriceMPC4.Focus()
                bRet = False

            ElseIf Me.nePriceMPC2.Value > Me.nePriceMPC.Value Then
                sMessage = "Cijena artikla s popustom ne može viti veća od početne cijene!"
                Me.nePriceMPC2.Focus()
                bRet = False

            ElseIf Me.nePriceMPC4.Value > Me.nePriceMPC.Value Then
                sMessage = "Cijena artikla s popustom ne može viti veća od početne cijene!"
                Me.nePriceMPC4.Focus()
                bRet = False

            ElseIf Me.neSkladMin.Value > Me.neSkladOptimal.Value Then
                sMessage = "Optimalna količina ne može biti manja on minimalne!"
                Me.neSkladOptimal.Focus()
                bRet = False
            ElseIf cmbArticleType.SelectedIndex <> 0 And cbIS_GIFT_CERTIFICATE.Checked = True Then
                sMessage = "Opcija 'Darovni bon' je dozvoljena samo za artikle tipa 'Usluga'!"
                Me.cbIS_GIFT_CERTIFICATE.Focus()
                bRet = False
            ElseIf cmbArticleType.SelectedIndex <> 0 And cbIS_PREDUJAM.Checked = True Then
                sMessage = "Opcija 'Predujam' je dozvoljena samo za artikle tipa 'Usluga'!"
                Me.cbIS_PREDUJAM.Focus()
                bRet = False
            ElseIf Not (nePakiranje.Value = 0 Or nePakiranje.Value = 1) And txtART_MJERA_PAKIRANJA.Text.Trim = "" Then
                sMessage = "Unesite jedinicu mjere pakiranja!"
                Me.txtART_MJERA_PAKIRANJA.Focus()
                bRet = False
            ElseIf G_Postavke_DB.FIN_ARTIKLI_GRUPA_OBLIGATORY And m_Artical.GROUP_ID = 0 Then
                sMessage = "Unesite grupu artikla!"
                Me.btnListGroups.Focus()
                bRet = False
            ElseIf txtSifraKPD.Text.Trim() <> "" AndAlso Not IsValidKpd(txtSifraKPD.Text.Trim()) Then
                sMessage = "Neispravan format KPD šifre!"
                Me.txtSifraKPD.Focus()
                bRet = False
            End If

            ' Every failing branch sets a message, so a False result always shows one.
            If Not bRet And sMessage <> "" Then
                MessageBox.Show(sMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            Return bRet
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Binds the tax and country combos; GetAllTaxes is called only when the global tax table has
    ''' not been loaded yet.
    ''' </summary>
    Public Sub LoadControls()
        Try

            If G_TaxGroups Is Nothing Then GetAllTaxes()

            Dim dv As New DataView(G_TaxGroups)

            ' Keeps only rows with TAX_IS_VALID = 1 and the other three columns at 0; the filter
            ' works on a DataView, so the shared table itself is not filtered.
            dv.RowFilter = "TAX_IS_VALID=1 AND TAX_IS_PP_MARZA=0 AND TAX_PNP_VALUE=0 AND TAX_IS_DOCUMENT=0"
            Me.cmbTAX.DataSource = dv
            Me.cmbTAX.DisplayMember = "TAX_NAME"
            Me.cmbTAX.ValueMember = "TAX_ID"

            ' Cleared here; SetMode applies the local default type afterwards for new articles.
            Me.cmbArticleType.SelectedIndex = -1

            ' Preselects the default tax group and caches its rate together, so d_pdv matches the
            ' selection shown.
            If G_Postavke_DB.DEFAULT_TAX_ID > 0 Then
                Me.cmbTAX.Value = G_Postavke_DB.DEFAULT_TAX_ID
                d_pdv = GetTaxValueByID(G_Postavke_DB.DEFAULT_TAX_ID)
            End If

            ' Countries come from the shared list, with suggest-style autocomplete on typing.
            Me.cmbState.DataSource = G_acscCountry
            cmbState.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Mode values other than 1, 2 or 3 are stored but change nothing else; any exception is shown
    ''' rather than thrown.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        Try

            Me.m_mode = mode


            ' The order matters: the new article and cleared inputs come first, LoadControls must
            ' bind the combos before defaults are selected, and edit mode is applied last.
            If m_mode = 3 Then
                m_Artical = New FIN_Artical
                ClearAllTextBoxes()
                LoadControls()
                Me.Text = "Unos artikla"

                cb_ASK_QUANTITY.Checked = True

                Me.cmbArticleType.SelectedIndex = G_Postavke_LOCAL.FIN_ART_DEF_TYPE_INDEX

                Me.txtMjera.Text = G_Postavke_LOCAL.FIN_ART_DEF_JM

                SetGUI_EditMode()


                ' The permission check runs after setup; a user with neither
                ' article-administration right nor admin status gets a message, and the form is
                ' disposed before the caller can use it.
                If Not (G_Korisnik_Logged.USR_CAN_ADMINISTRATE_ARTICALS Or G_Korisnik_Logged.IsAdmin) Then
                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Dispose()
                    Exit Sub
                End If

            ElseIf m_mode = 2 Then
                ' Mode 2 binds the combos itself, but mode 1 only enables editing and relies on
                ' the combos already being bound.
                LoadControls()
                SetGUI_ReadOnlyMode()
            ElseIf m_mode = 1 Then
                SetGUI_EditMode()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Selects article type index 0; any exception is ignored without a message.
    ''' </summary>
    Public Sub SetUslugaType()
        Try
            cmbArticleType.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Group IDs of 0 or less are ignored; otherwise the group is built from the ID, and its ID and
    ''' name are copied into m_Artical and the label.
    ''' </summary>
    Public Sub SetArtikalGrupa(ByVal iGroupID As Integer)
        Try
            If iGroupID > 0 Then


                Dim m_Grupa As New FIN_ArticalGrupa(iGroupID)
                m_Artical.GROUP_ID = m_Grupa.ID
                Me.lblGrupa.Text = m_Grupa.NAZIV
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
