' Moves one article record between the form's controls and the m_Artical field, and switches those
' controls between a read-only view and an edit view. LoadData copies the record into the controls
' and SetData copies the controls back into m_Artical. ValidateFields checks the inputs and reads
' GROUP_ID from m_Artical. LoadControls binds the tax combo and may preselect a default tax.
' m_dPDV is shared tax state: ClearAllTextBoxes zeroes it, while LoadData and LoadControls set it.
Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports System.Net.Http
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports DRATATO.mod_GUI
Imports DRATATO.Mod_Main
Imports Newtonsoft.Json

Partial Public Class frm_FIN_Article_PP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from an article; any exception is shown by SHOW_EXCEPTION_MESSAGE, and the
    ''' controls filled before the failure keep their new values.
    ''' </summary>
    Public Sub LoadData(myArticle As FIN_Artical)
        Try

            ' Kept for later steps: SetData writes the edited values into m_Artical, and
            ' ValidateFields reads GROUP_ID from it.
            m_Artical = myArticle

            ' Must run before m_dPDV is set below, because ClearAllTextBoxes resets m_dPDV to 0
            ' and ticks cbIsActive.
            ClearAllTextBoxes()
            SetMode(2)
            Me.Text = "Artikal: " & m_Artical.NAZIV & " - ID: " & m_Artical.ArticleID.ToString

            txtDescription.Text = m_Artical.OPIS
            txtName.Text = m_Artical.NAZIV
            txtSifra.Text = m_Artical.SIFRA
            txtBarKod.Text = m_Artical.BAR_KOD

            ' The tax rate comes from the article's stored TAX_value, not from a lookup by
            ' TAXES_ID as LoadControls does for the default tax.
            m_dPDV = myArticle.TAX_value
            cmbTAX.Value = m_Artical.TAXES_ID

            ' These values are display-only labels; SetData does not copy them back, so edits here
            ' never reach m_Artical.
            lblGrupa.Text = m_Artical.GROUP
            lblDobavljac.Text = m_Artical.DOBAVLJAC
            lblUvoznik.Text = m_Artical.UVOZNIK
            lblProizvodjac.Text = m_Artical.PROIZVODJAC

            cmbState.Text = m_Artical.DRZAVA_PORJEKLA

            nePakiranje.Value = m_Artical.ART_PAKIRANJE
            nePriceVPC.Value = m_Artical.PRICE
            nePriceEuro.Value = m_Artical.PRICE_EURO

            neDobavljacVPC.Value = m_Artical.PRICE_NABAVA
            txtDobavljacSifra.Value = m_Artical.SIFRA_DOBAVLJACA
            neDobavljacZavisni.Value = m_Artical.PRICE_NABAVA_ZAVISNI
            neDobavljacRabat.Value = m_Artical.PRICE_NABAVA_DISCOUNT
            neDobavljacPorez.Value = m_Artical.PRICE_NABAVA_PDV
            nePovratnaNaknada.Value = m_Artical.POVRATNA_NAKNADA
            neJamstvo.Value = m_Artical.JAMSTVO

            lblKalkulacija.Text = m_Artical.KALKULACIJA
            nePriceMPC.Value = m_Artical.MPC
            nePriceMPC2.Value = m_Artical.MPC2
            nePriceMPC3.Value = m_Artical.MPC3
            nePriceMPC4.Value = m_Artical.MPC4

            nePP_PERCENTAGE.Text = m_Artical.PP_PERCENTAGE
            nePP_IZNOS.Text = m_Artical.PP_IZNOS

            ' Total shown is the PP amount plus the first retail price, e.g. MPC 100 and PP_IZNOS
            ' 5 shows 105.
            nePP_TOTAL.Text = m_Artical.PP_IZNOS + m_Artical.MPC
            cbIsActive.Checked = m_Artical.ISACTIVE
            ' The caption follows the loaded flag, in the same way as SetGUI_ReadOnlyMode.
            If m_Artical.ISACTIVE = True Then
                cbIsActive.Text = "Artikal aktivan"
            Else
                cbIsActive.Text = "Artikal neaktivan"
            End If

            txtMjera.Text = m_Artical.MJERA

            ' Flags map to combo indexes in priority order: IS_USLUGA wins over everything, then
            ' ROBA plus MATERIJAL (3) is tested before ROBA alone (1) or MATERIJAL alone (2). If
            ' no flag is set, the combo keeps its previous selection.
            If m_Artical.IS_USLUGA = True Then
                cmbArticleType.SelectedIndex = 0
            ElseIf m_Artical.IS_ROBA = True And m_Artical.IS_MATERIJAL = True Then
                cmbArticleType.SelectedIndex = 3
            ElseIf m_Artical.IS_ROBA = True Then
                cmbArticleType.SelectedIndex = 1
            ElseIf m_Artical.IS_MATERIJAL = True Then
                cmbArticleType.SelectedIndex = 2
            End If

            SetPosebniPorezMarzaLabel()

            ' The handler is called directly with Nothing for sender and args, so dependent values
            ' are recalculated once after every editor holds the loaded values.
            PromjeneVrijednostiNumericEditora(Nothing, Nothing)

            CheckFiles()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the editors into m_Artical; the labels for group, supplier, importer, producer and
    ''' KALKULACIJA are not written back. Errors are shown, not rethrown, so callers cannot tell a
    ''' partial copy from a full one.
    ''' </summary>
    Public Sub SetData()
        Try
            m_Artical.NAZIV = txtName.Text
            m_Artical.SIFRA = txtSifra.Text
            m_Artical.BAR_KOD = txtBarKod.Text

            m_Artical.PRICE = nePriceVPC.Value
            m_Artical.PRICE_EURO = nePriceEuro.Value
            m_Artical.PRICE_NABAVA = neDobavljacVPC.Value
            m_Artical.OPIS = txtDescription.Text
            m_Artical.ISACTIVE = cbIsActive.Checked
            m_Artical.MJERA = txtMjera.Text

            m_Artical.TAXES_ID = cmbTAX.Value()
            ' Stamped with the current time on every call, whether the article is new or edited.
            m_Artical.DATUM_UNOSA = Now()

            m_Artical.SIFRA_DOBAVLJACA = txtDobavljacSifra.Text

            m_Artical.PRICE_NABAVA_PDV = neDobavljacPorez.Value
            m_Artical.PRICE_NABAVA_DISCOUNT = neDobavljacRabat.Value
            m_Artical.PRICE_NABAVA_ZAVISNI = neDobavljacZavisni.Value

            m_Artical.POVRATNA_NAKNADA = nePovratnaNaknada.Value
            m_Artical.JAMSTVO = neJamstvo.Value
            m_Artical.ART_PAKIRANJE = nePakiranje.Value

            m_Artical.MPC = nePriceMPC.Value
            m_Artical.MPC2 = nePriceMPC2.Value
            m_Artical.MPC3 = nePriceMPC3.Value
            m_Artical.MPC4 = nePriceMPC4.Value

            m_Artical.DRZAVA_PORJEKLA = cmbState.Text

            m_Artical.PP_PERCENTAGE = nePP_PERCENTAGE.Value()
            m_Artical.PP_IZNOS = nePP_IZNOS.Value

            ' This reverses the mapping in LoadData, with exactly one flag combination per index.
            ' An index of -1 leaves the flags untouched; ValidateFields rejects that case before a
            ' save.
            If cmbArticleType.SelectedIndex = 0 Then
                m_Artical.IS_USLUGA = True
                m_Artical.IS_MATERIJAL = False
                m_Artical.IS_ROBA = False
            ElseIf cmbArticleType.SelectedIndex = 1 Then
                m_Artical.IS_USLUGA = False
                m_Artical.IS_MATERIJAL = False
                m_Artical.IS_ROBA = True
            ElseIf cmbArticleType.SelectedIndex = 2 Then
                m_Artical.IS_USLUGA = False
                m_Artical.IS_MATERIJAL = True
                m_Artical.IS_ROBA = False
            ElseIf cmbArticleType.SelectedIndex = 3 Then
                m_Artical.IS_USLUGA = False
                m_Artical.IS_MATERIJAL = True
                m_Artical.IS_ROBA = True
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Resets only the name, code, description and two price fields; all other editors keep their
    ''' old values until LoadData overwrites them.
    ''' </summary>
    Public Sub ClearAllTextBoxes()
        txtName.Text = ""
        txtSifra.Text = ""
        nePriceVPC.Value = 0
        neDobavljacVPC.Value = 0
        txtDescription.Text = ""
        txtName.Focus()

        cbIsActive.Checked = True
        m_dPDV = 0
    End Sub
    ''' <summary>
    ''' Read-only view: shows Panel2, widens the form to 748 and hides the list buttons, so the
    ''' labels take the full width of txtName.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
        SplitContainer1.Panel2Collapsed = False
        Size = New System.Drawing.Size(748, Me.Size.Height)
        Me.ActiveControl = btnClose
        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True
        btnListGroups.Visible = False

        btnListCompDobav.Visible = False
        btnListCompProiz.Visible = False
        btnListCompUvoznik.Visible = False

        ' This local is False in this view and True in SetGUI_EditMode; it is the only value that
        ' switches the helpers between the two modes.
        Dim [ReadOnly] As Boolean = False

        lblDobavljac.Width = txtName.Width
        lblGrupa.Width = txtName.Width
        lblUvoznik.Width = txtName.Width
        lblProizvodjac.Width = txtName.Width

        SET_GUI_TEXTBOX(txtBarKod, [ReadOnly], False, False)
        SET_GUI_TEXTBOX(txtDescription, [ReadOnly], False, False)
        SET_GUI_TEXTBOX(txtDobavljacSifra, [ReadOnly], False, False)

        SET_GUI_TEXTBOX(txtMjera, [ReadOnly], False, False)
        SET_GUI_TEXTBOX(txtName, [ReadOnly], False, False)
        SET_GUI_TEXTBOX(txtSifra, [ReadOnly], False, False)

        SET_GUI_NUMERIC_EDITOR(neDobavljacPorez, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(neDobavljacRabat, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(neDobavljacVPC, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(neDobavljacVPC_Start, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(neDobavljacZavisni, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceVPC, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceEuro, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceMPC, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceMPC2, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceMPC3, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceMPC4, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(nePovratnaNaknada, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(neMarza, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(neJamstvo, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(nePakiranje, [ReadOnly], True, 2)

        SET_GUI_NUMERIC_EDITOR(nePP_PERCENTAGE, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(nePP_IZNOS, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(nePP_IZNOS, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(nePP_TOTAL, [ReadOnly], True, 2)

        SET_GUI_COMBO(cmbArticleType, [ReadOnly], False)
        SET_GUI_COMBO(cmbTAX, [ReadOnly], False)
        SET_GUI_COMBO(cmbState, [ReadOnly], True)

        ' A plain checkbox style and the read-only font make the active flag look like the other
        ' locked fields.
        cbIsActive.Style = Infragistics.Win.EditCheckStyle.CheckBox
        cbIsActive.Font = Var_Font_Mode_ReadOnly

        If cbIsActive.Checked = True Then
            cbIsActive.Text = "Artikal aktivan"
        Else
            cbIsActive.Text = "Artikal neaktivan"
        End If


    End Sub
    ''' <summary>
    ''' Edit view: collapses Panel2, narrows the form to 646 and shows the list buttons. Each label
    ''' is shrunk to fit beside its button, e.g. txtName 300 wide and button 25 wide gives 300 - 25
    ''' - 5 = 270.
    ''' </summary>
    Public Sub SetGUI_EditMode()
        SplitContainer1.Panel2Collapsed = True
        Size = New System.Drawing.Size(646, Me.Size.Height)
        Me.ActiveControl = txtName
        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False
        btnListGroups.Visible = True
        btnListCompDobav.Visible = True
        btnListCompProiz.Visible = True
        btnListCompUvoznik.Visible = True

        Dim [ReadOnly] As Boolean = True
        lblDobavljac.Width = txtName.Width - btnListCompDobav.Width - 5
        lblUvoznik.Width = txtName.Width - btnListCompProiz.Width - 5
        lblProizvodjac.Width = txtName.Width - btnListCompUvoznik.Width - 5
        lblGrupa.Width = txtName.Width - btnListCompDobav.Width - 5
        SET_GUI_TEXTBOX(txtBarKod, [ReadOnly], False, False)
        SET_GUI_TEXTBOX(txtDescription, [ReadOnly], False, False)
        SET_GUI_TEXTBOX(txtDobavljacSifra, [ReadOnly], False, False)

        SET_GUI_TEXTBOX(txtMjera, [ReadOnly], False, False)
        SET_GUI_TEXTBOX(txtName, [ReadOnly], False, False)
        SET_GUI_TEXTBOX(txtSifra, [ReadOnly], False, False)

        SET_GUI_NUMERIC_EDITOR(neDobavljacPorez, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(neDobavljacRabat, [ReadOnly], True, 2)
        ' Gets False instead of the mode flag, so it is set up the same way as in the read-only
        ' view.
        SET_GUI_NUMERIC_EDITOR(neDobavljacVPC, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(neDobavljacVPC_Start, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(neDobavljacZavisni, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceVPC, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceEuro, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceMPC, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceMPC2, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceMPC3, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceMPC4, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(nePovratnaNaknada, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(neMarza, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(neJamstvo, [ReadOnly], True, 2)
        SET_GUI_NUMERIC_EDITOR(nePakiranje, [ReadOnly], True, 2)
        ' The last argument is 6 here but 2 in the read-only view, for this editor only.
        SET_GUI_NUMERIC_EDITOR(nePP_PERCENTAGE, [ReadOnly], True, 6)
        SET_GUI_NUMERIC_EDITOR(nePP_IZNOS, [ReadOnly], True, 2)
        ' Like neDobavljacVPC, this gets False; its value comes from the PP amount plus MPC, as in
        ' LoadData.
        SET_GUI_NUMERIC_EDITOR(nePP_TOTAL, False, True, 2)

        SET_GUI_COMBO(cmbArticleType, [ReadOnly], False)
        SET_GUI_COMBO(cmbTAX, [ReadOnly], False)
        SET_GUI_COMBO(cmbState, [ReadOnly], True)

        cbIsActive.Style = Infragistics.Win.EditCheckStyle.Default
        cbIsActive.Font = Var_Font_Mode_Edit
        ' The caption is fixed in edit mode, whatever the checkbox state is; the read-only view
        ' sets it again from Checked.
        cbIsActive.Text = "Artikal aktivan"

    End Sub
    ''' <summary>
    ''' Checks the fields in a fixed order, and the first failing check decides the message and
    ''' focus. Returns True only when every check passes; an exception also returns False.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            Dim valid As Boolean = True
            Dim message As String = ""
            ' Not trimmed, so a name of only spaces passes, unlike txtMjera below, which is
            ' trimmed.
            If txtName.Text = "" Then
                message = "Unesite ime artikla!"
                txtName.Focus()
                valid = False
            ElseIf cmbTAX.SelectedIndex = -1 Then
                message = "Odaberite pdv grupu!"
                cmbTAX.Focus()
                valid = False
            ElseIf txtMjera.Text.Trim = "" Then
                message = "Odaberite jedinicu mjere artikla!"
                txtMjera.Focus()
                valid = False
            ElseIf cmbArticleType.SelectedIndex = -1 Then
                message = "Odaberite tip artikla!"
                cmbArticleType.Focus()
                valid = False

            ElseIf Not IsNumeric(nePriceVPC.Value) Then
                message = "Cijena artikla mora biti numerička!"
                nePriceVPC.Focus()
                valid = False

            ElseIf Not IsNumeric(nePriceMPC.Value) Then
                message = "Cijena artikla mora biti numerička!"
                nePriceMPC.Focus()
                valid = False

            ElseIf Not IsNumeric(nePriceMPC.Value) Then
                message = "Cijena artikla mora biti numerička!"
                nePriceMPC.Focus()
                valid = False

            ElseIf Not IsNumeric(nePriceMPC2.Value) Then
                message = "Cijena artikla mora biti numerička!"
                nePriceMPC2.Focus()
                valid = False

            ElseIf Not IsNumeric(nePriceMPC3.Value) Then
                message = "Cijena artikla mora biti numerička!"
                nePriceMPC3.Focus()
                valid = False

            ElseIf Not IsNumeric(nePriceMPC4.Value) Then
                message = "Cijena artikla mora biti numerička!"
                nePriceMPC4.Focus()
                valid = False

            ElseIf nePriceMPC2.Value > nePriceMPC.Value Then
                message = "Cijena artikla s popustom ne može viti veća od početne cijene!"
                nePriceMPC2.Focus()
                valid = False

            ElseIf nePriceMPC3.Value > nePriceMPC.Value Then
                message = "Cijena artikla s popustom ne može viti veća od početne cijene!"
                nePriceMPC3.Focus()
                valid = False

            ElseIf nePriceMPC4.Value > nePriceMPC.Value Then
                message = "Cijena artikla s popustom ne može viti veća od početne cijene!"
                nePriceMPC4.Focus()
                valid = False

            ElseIf (G_Postavke_DB.FIN_ARTIKLI_GRUPA_OBLIGATORY = True And m_Artical.GROUP_ID = 0) Then

                message = "Unesite grupu artikla!"
                btnListGroups.Focus()
                valid = False


            End If

            ' The message is shown only when one was set; every failing branch sets one.
            If valid = False And Not message = "" Then
                MessageBox.Show(message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            Return valid

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Prepares the tax and type combos; call before ValidateFields so the SelectedIndex checks
    ''' have a bound list to test.
    ''' </summary>
    Public Sub LoadControls()
        Try
            ' G_TaxGroups is loaded once on demand and then reused from the shared global.
            If IsNothing(G_TaxGroups) Then
                GetAllTaxes()
            End If

            Dim myView As New DataView(G_TaxGroups)
            ' Keeps rows whose TAX_IS_VALID is 1 and whose TAX_IS_PP_MARZA, TAX_PNP_VALUE and
            ' TAX_IS_DOCUMENT are 0. The view wraps the shared table, so G_TaxGroups itself is not
            ' filtered.
            myView.RowFilter = "TAX_IS_VALID=1 AND TAX_IS_PP_MARZA=0 AND TAX_PNP_VALUE=0 AND TAX_IS_DOCUMENT=0"

            cmbTAX.DataSource = myView
            cmbTAX.DisplayMember = "TAX_NAME"
            cmbTAX.ValueMember = "TAX_ID"

            ' Starts with no type selected, so ValidateFields forces the user to choose one unless
            ' LoadData later sets it.
            cmbArticleType.SelectedIndex = -1

            ' A default of 0 or below means no preselection; the combo and m_dPDV are then left as
            ' they were.
            If G_Postavke_DB.DEFAULT_TAX_ID > 0 Then
                cmbTAX.Value = G_Postavke_DB.DEFAULT_TAX_ID

                ' m_dPDV is looked up by ID here, whereas LoadData takes it from the article's
                ' TAX_value.
                m_dPDV = GetTaxValueByID(G_Postavke_DB.DEFAULT_TAX_ID)

            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
