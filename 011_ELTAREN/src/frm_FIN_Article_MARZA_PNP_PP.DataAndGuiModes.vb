' Edits one article in a form. On load, the form styles its controls and shows or hides panels by
' user permission and by settings. LoadData copies a FIN_Artical into the controls and puts the
' form in mode 2. SetData writes the control values back into the same article held in m_Artical,
' deriving the PP percentage and the three article-type flags, so LoadData must run before
' SetData. SetGUI_ReadOnlyMode and SetGUI_EditMode switch the same controls, buttons and label
' widths between viewing and editing.
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports DRATATO.mod_ExcelGrid
Imports DRATATO.mod_GUI
Imports System.Text.RegularExpressions

Partial Public Class frm_FIN_Article_MARZA_PNP_PP
    Inherits System.Windows.Forms.Form
#Region "UCTRL_article"

#Region "Variables"

#End Region

#Region "Functions and SUBS"
    ''' <summary>
    ''' Runs once when the form loads. It sets tooltips first, then colours and label styles. The
    ''' purchase-price and margin panels become visible only for users with the view-purchase-price
    ''' right or admins; the Or evaluates both flags.
    ''' </summary>
    Private Sub uctrlArticle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadStaticStrings()

        panNabava.Visible = G_Korisnik_Logged.USR_CAN_VIEW_ARTICAL_NAB_PRICE Or G_Korisnik_Logged.IsAdmin
        panMarza.Visible = G_Korisnik_Logged.USR_CAN_VIEW_ARTICAL_NAB_PRICE Or G_Korisnik_Logged.IsAdmin


        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground

        SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground

        Me.BackColor = Var_Color_FormBackground

        lblGrupa.BackColor = Var_Color_Mode_ReadOnly
        lblDobavljac.BackColor = Var_Color_Mode_ReadOnly

        ' The PN panel stays on screen but is disabled when the local setting turns the PN option
        ' off.
        Me.panPN.Enabled = G_Postavke_LOCAL.USE_PN_OPTION

        SET_GUI_TITLE_SMALL(Me.lblTitle1)
        SET_GUI_TITLE_SMALL(Me.lblTitle2)
        SET_GUI_TITLE_SMALL(Me.lblTitle3)
        SET_GUI_TITLE_SMALL(Me.lblTitle4)

        SET_GUI_LABEL_LINK(Me.lblDobavljac, False)
        SET_GUI_LABEL_LINK(Me.lblUvoznik, False)
        SET_GUI_LABEL_LINK(Me.lblProizvodjac, False)
        SET_GUI_LABEL_LINK(Me.lblKalkulacija, False)
        SET_GUI_LABEL_LINK(Me.lblNormativ, False)


        SET_GUI_LABEL_VALUE(Me.lblGrupa, False)
        SET_GUI_LABEL_VALUE(Me.lblMarzaIznos, False)
        SET_GUI_LABEL_VALUE(Me.lblPDV, False)
        SET_GUI_LABEL_VALUE(Me.lblKonto, False)

        ' Trim makes a path of only spaces count as empty, so the documents button is hidden in
        ' that case as well.
        If G_Postavke_DB.FIN_ARTICALS_PATH.Trim = "" Then

            Me.btnDokumenti.Visible = False

        End If

    End Sub
    ''' <summary>
    ''' Shortcut keys are shown only in the tooltip text. Any exception is shown as a message rather
    ''' than passed to the caller.
    ''' </summary>
    Public Sub LoadStaticStrings()
        Try
            ttInfo.SetToolTip(btnEdit, "Izmjena (F6)")
            ttInfo.SetToolTip(btnSave, "Spremanje (F9)")
            ttInfo.SetToolTip(btnClose, "Zatvaranje (Esc)")
            ttInfo.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

#Region "ARTICLE_CONTROL"

    ''' <summary>
    ''' Fills every control from the given article and keeps it in m_Artical, the object SetData
    ''' later writes into. Errors are shown as a message, so a failure part way leaves the controls
    ''' partly filled.
    ''' </summary>
    Public Sub LoadData(ByVal myArticle As FIN_Artical)

        Try


            Me.m_Artical = myArticle

            ' Clears the form and zeroes m_dPDV and m_dPNP before they are reloaded from the
            ' article below.
            ClearAllTextBoxes()

            SetMode(2)

            Me.Text = "Artikal: " & Me.m_Artical.NAZIV & " - ID: " & Me.m_Artical.ArticleID.ToString

            Me.txtDescription.Text = Me.m_Artical.OPIS
            Me.txtName.Text = Me.m_Artical.NAZIV
            Me.txtSifra.Text = Me.m_Artical.SIFRA
            Me.txtBarKod.Text = Me.m_Artical.BAR_KOD
            Me.txtSifraKPD.Text = Me.m_Artical.ART_SIFRA_KPD


            ' The tax rates are cached in fields here, apart from the controls, together with the
            ' PP-margin flag.
            m_dPDV = myArticle.TAX_value
            m_dPNP = myArticle.TAX_PNP_VALUE
            IS_PP_MARZA = myArticle.TAX_IS_PP_MARZA

            Me.cmbTAX.Value = Me.m_Artical.TAXES_ID

            Me.lblGrupa.Text = Me.m_Artical.GROUP
            Me.lblDobavljac.Text = Me.m_Artical.DOBAVLJAC
            Me.lblUvoznik.Text = Me.m_Artical.UVOZNIK
            Me.lblProizvodjac.Text = Me.m_Artical.PROIZVODJAC
            Me.cmbState.Text = Me.m_Artical.DRZAVA_PORJEKLA
            Me.nePakiranje.Value = Me.m_Artical.ART_PAKIRANJE

            Me.nePriceVPC.Value = Me.m_Artical.PRICE
            Me.nePriceEuro.Value = Me.m_Artical.PRICE_EURO
            Me.neDobavljacVPC.Value = Me.m_Artical.PRICE_NABAVA

            Me.txtDobavljacSifra.Value = Me.m_Artical.SIFRA_DOBAVLJACA
            Me.neDobavljacZavisni.Value = Me.m_Artical.PRICE_NABAVA_ZAVISNI
            Me.neDobavljacRabat.Value = Me.m_Artical.PRICE_NABAVA_DISCOUNT
            Me.nePovratnaNaknada.Value = Me.m_Artical.POVRATNA_NAKNADA
            Me.neJamstvo.Value = Me.m_Artical.JAMSTVO

            Me.neSkladMin.Value = Me.m_Artical.ART_KOL_MIN
            Me.neSkladOptimal.Value = Me.m_Artical.ART_KOL_OPTIMAL


            Me.lblKalkulacija.Text = Me.m_Artical.KALKULACIJA
            Me.nePriceMPC.Value = Me.m_Artical.MPC
            Me.nePriceMPC4.Value = Me.m_Artical.MPC4

            Me.nePP_IZNOS.Text = Me.m_Artical.PP_IZNOS


            ' The PP total is the PP amount plus MPC; for example, an amount of 5 and an MPC of
            ' 100 show 105. It is written through Text, like the PP amount above.
            Me.nePP_TOTAL.Text = Me.m_Artical.PP_IZNOS + Me.m_Artical.MPC

            Me.cbIsActive.Checked = Me.m_Artical.ISACTIVE

            If Me.m_Artical.ISACTIVE = True Then
                Me.cbIsActive.Text = "Artikal aktivan"
            Else
                cbIsActive.Text = "Artikal neaktivan"
            End If

            Me.txtMjera.Text = Me.m_Artical.MJERA

            ' Maps the flags to the combo index. Usluga wins over everything and gives 0. Roba
            ' together with materijal gives 3, and that check must come before the single-flag
            ' checks, or an article with both flags would show 1. With no flag set, the index is
            ' left unchanged.
            If Me.m_Artical.IS_USLUGA Then
                Me.cmbArticleType.SelectedIndex = 0
            ElseIf Me.m_Artical.IS_ROBA And Me.m_Artical.IS_MATERIJAL Then
                Me.cmbArticleType.SelectedIndex = 3
            ElseIf Me.m_Artical.IS_ROBA Then
                Me.cmbArticleType.SelectedIndex = 1
            ElseIf Me.m_Artical.IS_MATERIJAL Then
                Me.cmbArticleType.SelectedIndex = 2
            End If

            ' Calls the numeric-editor change handler directly, after all prices are loaded, so
            ' derived values are recomputed from the loaded numbers rather than from partial
            ' input.
            Me.PromjeneVrijednostiNumericEditora(Nothing, Nothing)

            ' The normativ label is only written for a positive ID. ClearAllTextBoxes does not
            ' clear it, so with ID 0 it keeps whatever text it already had.
            If Me.m_Artical.NORMATIV_ID > 0 Then
                Me.lblNormativ.Text = Me.m_Artical.NORMATIV_ID.ToString
            End If

            Me.cb_IS_KOMISIJA.Checked = Me.m_Artical.IS_KOMISIJA

            If Me.m_Artical.IS_KOMISIJA = True Then
                Me.cb_IS_KOMISIJA.Text = "KOMISIJSKI ARTIKAL"
            Else
                Me.cb_IS_KOMISIJA.Text = "Nije komisijski artikal"
            End If

            ' Same rule as the normativ label: with KONTO_ID of 0 or less, the konto label keeps
            ' its previous text.
            If Me.m_Artical.KONTO_ID > 0 Then
                Me.lblKonto.Text = Me.m_Artical.KONTO_BROJ
            End If

            SetPosebniPorezMarzaLabel() 'u koliko ima posebni porez marza

            ' These run last so they work on the article that was just stored.
            DisplayDocumentsCountsOnButtons()
            CheckFiles()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Copies the controls back into m_Artical, the inverse of LoadData. DATUM_UNOSA is set to the
    ''' current time on every call, not only when values change.
    ''' </summary>
    Public Sub SetData()
        Try


            Me.m_Artical.NAZIV = txtName.Text
            Me.m_Artical.SIFRA = txtSifra.Text
            Me.m_Artical.ART_SIFRA_KPD = txtSifraKPD.Text
            Me.m_Artical.BAR_KOD = txtBarKod.Text

            Me.m_Artical.PRICE = Me.nePriceVPC.Value
            Me.m_Artical.PRICE_EURO = Me.nePriceEuro.Value
            Me.m_Artical.PRICE_NABAVA = neDobavljacVPC.Value

            Me.m_Artical.OPIS = Me.txtDescription.Text
            Me.m_Artical.ISACTIVE = Me.cbIsActive.Checked
            Me.m_Artical.IS_KOMISIJA = Me.cb_IS_KOMISIJA.Checked
            Me.m_Artical.MJERA = Me.txtMjera.Text

            Me.m_Artical.TAXES_ID = Me.cmbTAX.Value
            Me.m_Artical.DATUM_UNOSA = Now

            Me.m_Artical.SIFRA_DOBAVLJACA = Me.txtDobavljacSifra.Text
            Me.m_Artical.PRICE_NABAVA_DISCOUNT = Me.neDobavljacRabat.Value
            Me.m_Artical.PRICE_NABAVA_ZAVISNI = Me.neDobavljacZavisni.Value
            Me.m_Artical.POVRATNA_NAKNADA = Me.nePovratnaNaknada.Value
            Me.m_Artical.JAMSTVO = Me.neJamstvo.Value
            Me.m_Artical.ART_PAKIRANJE = Me.nePakiranje.Value

            Me.m_Artical.MPC = Me.nePriceMPC.Value
            Me.m_Artical.MPC4 = Me.nePriceMPC4.Value


            Me.m_Artical.ART_KOL_MIN = Me.neSkladMin.Value
            Me.m_Artical.ART_KOL_OPTIMAL = Me.neSkladOptimal.Value

            ' The PP amount is saved as entered, and the percentage below is derived from it and
            ' the MPC.
            Me.m_Artical.PP_IZNOS = Me.nePP_IZNOS.Value

            ' Guards against dividing by zero. Otherwise the percentage is the PP amount over MPC
            ' times 100; for example, an amount of 5 with an MPC of 200 stores 2.5.
            If Me.nePriceMPC.Value = 0 Then
                Me.m_Artical.PP_PERCENTAGE = 0
            Else
                Me.m_Artical.PP_PERCENTAGE = (Me.nePP_IZNOS.Value / Me.nePriceMPC.Value) * 100
            End If



            Me.m_Artical.DRZAVA_PORJEKLA = Me.cmbState.Text

            ' Inverse of the mapping in LoadData. Index 3 sets both materijal and roba; any other
            ' index, such as -1 with nothing selected, leaves all three flags as they were.
            If Me.cmbArticleType.SelectedIndex = 0 Then
                Me.m_Artical.IS_USLUGA = True
                Me.m_Artical.IS_MATERIJAL = False
                Me.m_Artical.IS_ROBA = False
            ElseIf Me.cmbArticleType.SelectedIndex = 1 Then
                Me.m_Artical.IS_USLUGA = False
                Me.m_Artical.IS_MATERIJAL = False
                Me.m_Artical.IS_ROBA = True
            ElseIf Me.cmbArticleType.SelectedIndex = 2 Then
                Me.m_Artical.IS_USLUGA = False
                Me.m_Artical.IS_MATERIJAL = True
                Me.m_Artical.IS_ROBA = False
            ElseIf Me.cmbArticleType.SelectedIndex = 3 Then
                ' NAPRAVLJEN JE NOVI FIELDOVI pošto je uveno Uslone koje su Stavke 

                Me.m_Artical.IS_USLUGA = False
                Me.m_Artical.IS_MATERIJAL = True
                Me.m_Artical.IS_ROBA = True
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Resets only a subset of the controls, puts focus on the name box and makes a new entry
    ''' active by default. The other fields are expected to be overwritten by LoadData.
    ''' </summary>
    Public Sub ClearAllTextBoxes()
        Me.txtName.Text = ""
        Me.txtSifra.Text = ""
        Me.nePriceVPC.Value = 0

        Me.neDobavljacVPC.Value = 0
        Me.txtName.Focus()
        Me.cbIsActive.Checked = True
        m_dPDV = 0 ' ovo je PDV ili stopa PNP fiktivne marže 
        m_dPNP = 0
    End Sub

    ''' <summary>
    ''' Viewing layout. The details panel is expanded, the save and cancel buttons and every lookup
    ''' button are hidden, and the KPD button stays visible but shows an info image instead of the
    ''' search image used in edit mode.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()

        Me.CancelToolStripMenuItem.Enabled = False


        Me.SplitContainer1.Panel2Collapsed = False
        Me.Size = New Size(1000, Me.Size.Height)

        Me.ActiveControl = Me.btnClose

        Me.btnEdit.Visible = True
        Me.btnSave.Visible = False
        Me.btnCancel.Visible = False
        Me.btnClose.Visible = True

        Me.btnListGroups.Visible = False

        Me.btnListCompDobav.Visible = False
        Me.btnListCompProiz.Visible = False
        Me.btnListCompUvoznik.Visible = False
        Me.btnListNormativs.Visible = False
        Me.btnListKonto.Visible = False

        Me.btnListKPD.Visible = True

        Me.btnListKPD.Appearance.Image = My.Resources.INFO_IMG

        ' The same MODE value is passed to every helper below, so all editors switch together.
        ' Edit mode passes True.
        Dim MODE As Boolean = False

        ' With the lookup buttons hidden, the link labels take the full width of the name box or
        ' the calculation label.
        Me.lblDobavljac.Width = Me.txtName.Width
        Me.lblUvoznik.Width = Me.txtName.Width
        Me.lblProizvodjac.Width = Me.txtName.Width
        Me.lblNormativ.Width = Me.lblKalkulacija.Width
        Me.lblKonto.Width = Me.lblKalkulacija.Width
        Me.lblGrupa.Width = Me.txtName.Width

        SET_GUI_TEXTBOX(Me.txtBarKod, MODE, False, False)
        SET_GUI_TEXTBOX(Me.txtDescription, MODE, False, False)
        SET_GUI_TEXTBOX(Me.txtDobavljacSifra, MODE, False, False)
        SET_GUI_TEXTBOX(Me.txtMjera, MODE, False, False)
        SET_GUI_TEXTBOX(Me.txtName, MODE, False, False)
        SET_GUI_TEXTBOX(Me.txtSifra, MODE, False, False)
        SET_GUI_TEXTBOX(Me.txtSifraKPD, MODE, False, False)


        SET_GUI_NUMERIC_EDITOR(Me.neDobavljacRabat, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.neDobavljacVPC, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.neDobavljacVPC_Start, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.neDobavljacZavisni, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.nePriceVPC, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.nePriceEuro, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.nePriceMPC, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.nePP_IZNOS, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.nePP_TOTAL, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.nePriceMPC4, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.nePovratnaNaknada, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.neMarza, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.neJamstvo, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.nePakiranje, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.neSkladMin, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.neSkladOptimal, MODE, True, 2)

        SET_GUI_COMBO(Me.cmbArticleType, MODE, False)
        SET_GUI_COMBO(Me.cmbTAX, MODE, False)
        SET_GUI_COMBO(Me.cmbState, MODE, True)

        ' The checkboxes are drawn in custom style with the read-only font, and their text states
        ' the current value instead of a prompt.
        Me.cbIsActive.Style = Infragistics.Win.EditCheckStyle.Custom
        Me.cbIsActive.Font = Var_Font_Mode_ReadOnly

        If Me.cbIsActive.Checked = True Then
            Me.cbIsActive.Text = "Artikal aktivan"
        Else
            cbIsActive.Text = "Artikal neaktivan"
        End If


        Me.cb_IS_KOMISIJA.Style = Infragistics.Win.EditCheckStyle.Custom
        Me.cb_IS_KOMISIJA.Font = Var_Font_Mode_ReadOnly

        If Me.cb_IS_KOMISIJA.Checked = True Then
            Me.cb_IS_KOMISIJA.Text = "KOMISIJSKI ARTIKAL"
        Else
            Me.cb_IS_KOMISIJA.Text = "Nije komisija"
        End If


    End Sub

    ''' <summary>
    ''' Editing layout. The details panel is collapsed, save and cancel replace edit and close, the
    ''' lookup buttons appear and focus goes to the name box.
    ''' </summary>
    Public Sub SetGUI_EditMode()

        Me.CancelToolStripMenuItem.Enabled = True


        Me.SplitContainer1.Panel2Collapsed = True
        Me.Size = New Size(1000, Me.Size.Height)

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

        ' In mode 3 the normativ lookup is hidden; in other modes it is shown.
        If Me.m_mode = 3 Then
            Me.btnListNormativs.Visible = False
        Else
            Me.btnListNormativs.Visible = True
        End If

        Dim MODE As Boolean = True

        ' Each label is narrowed by the width of a lookup button plus a 5-pixel gap, so the button
        ' fits beside it.
        Me.lblDobavljac.Width = Me.txtName.Width - Me.btnListCompDobav.Width - 5
        Me.lblUvoznik.Width = Me.txtName.Width - Me.btnListCompProiz.Width - 5
        Me.lblProizvodjac.Width = Me.txtName.Width - Me.btnListCompUvoznik.Width - 5

        Me.lblGrupa.Width = Me.txtName.Width - Me.btnListCompDobav.Width - 5
        Me.lblNormativ.Width = Me.lblKalkulacija.Width - Me.btnListNormativs.Width - 5
        Me.lblKonto.Width = Me.lblKalkulacija.Width - Me.btnListNormativs.Width - 5

        SET_GUI_TEXTBOX(Me.txtBarKod, MODE, False, False)
        SET_GUI_TEXTBOX(Me.txtDescription, MODE, False, False)
        SET_GUI_TEXTBOX(Me.txtDobavljacSifra, MODE, False, False)
        SET_GUI_TEXTBOX(Me.txtMjera, MODE, False, False)
        SET_GUI_TEXTBOX(Me.txtName, MODE, False, False)
        SET_GUI_TEXTBOX(Me.txtSifra, MODE, False, False)
        SET_GUI_TEXTBOX(Me.txtSifraKPD, MODE, False, False)

        SET_GUI_NUMERIC_EDITOR(Me.neDobavljacRabat, MODE, True, 2)
        ' Passes False instead of MODE, so the purchase-price editor gets the same setting as in
        ' read-only mode while the other editors switch to editing.
        SET_GUI_NUMERIC_EDITOR(Me.neDobavljacVPC, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.neDobavljacVPC_Start, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.neDobavljacZavisni, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.nePriceVPC, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.nePriceEuro, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.nePriceMPC, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.nePP_IZNOS, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.nePP_TOTAL, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.nePriceMPC4, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.nePovratnaNaknada, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.neMarza, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.neJamstvo, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.nePakiranje, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.neSkladMin, MODE, True, 2)
        SET_GUI_NUMERIC_EDITOR(Me.neSkladOptimal, MODE, True, 2)

        SET_GUI_COMBO(Me.cmbArticleType, MODE, False)
        SET_GUI_COMBO(Me.cmbTAX, MODE, False)
        SET_GUI_COMBO(Me.cmbState, MODE, True)

        ' Standard check style with a prompt ending in a colon and the box on the right, replacing
        ' the value text used in read-only mode.
        Me.cbIsActive.Style = Infragistics.Win.EditCheckStyle.Standard
        Me.cbIsActive.Font = Var_Font_Mode_Edit
        Me.cbIsActive.Text = "Artikal aktivan:"
        Me.cbIsActive.CheckAlign = ContentAlignment.MiddleRight

        Me.cb_IS_KOMISIJA.Style = Infragistics.Win.EditCheckStyle.Standard
        Me.cb_IS_KOMISIJA.Font = Var_Font_Mode_Edit
        Me.cb_IS_KOMISIJA.Text = "Komisija:"
        Me.cb_IS_KOMISIJA.CheckAlign = ContentAlignment.MiddleRight
    End Sub

    ''' <summary>
    ''' True only when the whole string is exactly two digits, a dot, two digits, a dot and two
    ''' digits; for example, "12.34.56" matches but "12.34.5" and "12.34.567" do not. In .NET, \d
    ''' also accepts non-ASCII Unicode digits, and a Nothing argument raises an
    ''' ArgumentNullException.
    ''' </summary>
    Public Function IsValidKpd(sifra As String) As Boolean
        Return Regex.IsMatch(sifra, "^\d{2}\.\d{2}\.\d{2}$")
    End Function

#End Region

#End Region

#End Region

End Class
