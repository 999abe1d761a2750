' Moves a FIN_Artical between its object and the form's controls, and switches the form between a
' read-only layout and an editing layout. LoadData stores the article in m_Artical, clears a few
' inputs, calls SetMode(2), fills the controls from the article and then runs the numeric-editor
' handler. SetData copies control values back into that same m_Artical object. SetGUI_ReadOnlyMode
' and SetGUI_EditMode work as a pair, each undoing the other's buttons, editability, label widths
' and form width. ValidateFields checks the inputs in a fixed order before saving; it and SetData
' both need LoadData to have set m_Artical first.
Imports DRATATO

Partial Public Class frm_FIN_Article_MARZA
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Replaces m_Artical with the given article and rebuilds the view from it. Any exception,
    ''' including the NullReferenceException from a Nothing argument, is caught and shown as a
    ''' message, so the controls filled before the failure keep their new values and the rest keep
    ''' their old ones.
    ''' </summary>
    Public Sub LoadData(ByVal myArticle As FIN_Artical)
        Try
            m_Artical = myArticle
            ' Clearing comes first, and every value it resets is filled again further down from
            ' the article: name, code, VPC price, supplier price, the active flag and d_pdv.
            ClearAllTextBoxes()
            SetMode(2)
            ' The title joins name and ID, so an article with NAZIV "X" and ArticleID 5 gives
            ' "Artikal: X - ID: 5".
            Me.Text = "Artikal: " & m_Artical.NAZIV & " - ID: " & m_Artical.ArticleID.ToString

            txtDescription.Text = m_Artical.OPIS
            txtName.Text = m_Artical.NAZIV
            txtSifra.Text = m_Artical.SIFRA
            txtBarKod.Text = m_Artical.BAR_KOD
            txtART_DESC.Text = m_Artical.ART_DESC
            ' d_pdv and IS_PP_MARZA are read from the argument, which is the same object as
            ' m_Artical at this point. They are set before PromjeneVrijednostiNumericEditora runs
            ' below, so that call sees them.
            d_pdv = myArticle.TAX_value
            IS_PP_MARZA = myArticle.TAX_IS_PP_MARZA

            cmbTAX.Value = m_Artical.TAXES_ID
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

            nePovratnaNaknada.Value = m_Artical.POVRATNA_NAKNADA
            neJamstvo.Value = m_Artical.JAMSTVO
            neSkladMin.Value = m_Artical.ART_KOL_MIN
            neSkladOptimal.Value = m_Artical.ART_KOL_OPTIMAL
            lblKalkulacija.Text = m_Artical.KALKULACIJA

            nePriceMPC.Value = m_Artical.MPC
            nePriceMPC2.Value = m_Artical.MPC2
            nePriceMPC3.Value = m_Artical.MPC3
            nePriceMPC4.Value = m_Artical.MPC4

            cbIsActive.Checked = m_Artical.ISACTIVE
            ' The caption follows the loaded state, but SetGUI_EditMode later replaces it with a
            ' fixed label.
            If m_Artical.ISACTIVE Then
                cbIsActive.Text = "Artikal aktivan"
            Else
                cbIsActive.Text = "Artikal neaktivan"
            End If

            txtMjera.Text = m_Artical.MJERA

            ' Service takes precedence over the other flags. Goods together with material must be
            ' checked before either flag alone, or it would map to index 1. With no flag set, the
            ' type combo is cleared.
            If m_Artical.IS_USLUGA Then
                cmbArticleType.SelectedIndex = 0
            ElseIf m_Artical.IS_ROBA And m_Artical.IS_MATERIJAL Then
                cmbArticleType.SelectedIndex = 3
            ElseIf m_Artical.IS_ROBA Then
                cmbArticleType.SelectedIndex = 1
            ElseIf m_Artical.IS_MATERIJAL Then
                cmbArticleType.SelectedIndex = 2
            Else
                cmbArticleType.SelectedIndex = -1
            End If


            '--------------------promjena vrijednostima----------------------------------------------------------------------------------
            Call PromjeneVrijednostiNumericEditora(Nothing, Nothing)
            ' The handler call just above gets Nothing for both arguments and runs only after
            ' every numeric editor has been filled. lblNormativ is written only when NORMATIV_ID
            ' is positive. With 0 the label keeps its current text, because ClearAllTextBoxes does
            ' not reset it.
            If m_Artical.NORMATIV_ID > 0 Then lblNormativ.Text = m_Artical.NORMATIV_ID.ToString

            cb_IS_KOMISIJA.Checked = m_Artical.IS_KOMISIJA
            If m_Artical.IS_KOMISIJA Then
                cb_IS_KOMISIJA.Text = "KOMISIJSKI ARTIKAL"
            Else
                cb_IS_KOMISIJA.Text = "Nije komisijski artikal"
            End If

            ' The konto label shows KONTO_BROJ, not the ID. When KONTO_ID is 0 or less, the label
            ' is left unchanged.
            If m_Artical.KONTO_ID > 0 Then
                lblKonto.Text = m_Artical.KONTO_BROJ
            End If

            ' This runs after d_pdv and IS_PP_MARZA are set from the article.
            Call SetPosebniPorezMarzaLabel()

            '*****************************************************************************************************************

            CheckFiles()

        Catch ex As Exception
            ' Only the message is shown. The exception is not rethrown, so the caller cannot tell
            ' that loading stopped partway.
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the editable controls back into m_Artical. Values shown only in labels are not
    ''' written here: group, supplier, importer, producer, konto, normativ and kalkulacija.
    ''' DATUM_UNOSA gets the current time on every call. A failed conversion is shown as a message,
    ''' and the fields after it keep their previous values.
    ''' </summary>
    Public Sub SetData()
        Try
            m_Artical.NAZIV = txtName.Text
            m_Artical.SIFRA = txtSifra.Text
            m_Artical.BAR_KOD = txtBarKod.Text
            m_Artical.PRICE = CDbl(nePriceVPC.Value)
            m_Artical.PRICE_EURO = CDbl(nePriceEuro.Value)
            m_Artical.PRICE_NABAVA = CDbl(neDobavljacVPC.Value)
            m_Artical.OPIS = txtDescription.Text

            m_Artical.ISACTIVE = cbIsActive.Checked
            m_Artical.IS_KOMISIJA = cb_IS_KOMISIJA.Checked

            m_Artical.MJERA = txtMjera.Text

            m_Artical.TAXES_ID = CInt(cmbTAX.Value)
            m_Artical.DATUM_UNOSA = Now


            '*********************** Nove vrijednosti *********************
            m_Artical.SIFRA_DOBAVLJACA = txtDobavljacSifra.Text
            m_Artical.PRICE_NABAVA_DISCOUNT = CDbl(neDobavljacRabat.Value)
            m_Artical.PRICE_NABAVA_ZAVISNI = CDbl(neDobavljacZavisni.Value)

            m_Artical.POVRATNA_NAKNADA = CDbl(nePovratnaNaknada.Value)
            m_Artical.JAMSTVO = CDbl(neJamstvo.Value)
            m_Artical.ART_PAKIRANJE = CDbl(nePakiranje.Value)

            '--------------------------------------------------------------------------------------------
            m_Artical.MPC = CDbl(nePriceMPC.Value)
            m_Artical.MPC2 = CDbl(nePriceMPC2.Value)
            m_Artical.MPC3 = CDbl(nePriceMPC3.Value)
            m_Artical.MPC4 = CDbl(nePriceMPC4.Value)

            m_Artical.ART_KOL_MIN = CDbl(neSkladMin.Value)
            m_Artical.ART_KOL_OPTIMAL = CDbl(neSkladOptimal.Value)
            '--------------------------------------------------------------------------------------------
            m_Artical.DRZAVA_PORJEKLA = cmbState.Text

            '--------------------------------------------------------------------------------------------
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
            m_Artical.ART_DESC = txtART_DESC.Text

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Resets only the name, code, VPC price, supplier price, the active flag and d_pdv. Every
    ''' other control keeps its value until LoadData overwrites it.
    ''' </summary>
    Public Sub ClearAllTextBoxes()
        txtName.Text = ""
        txtSifra.Text = ""
        nePriceVPC.Value = 0
        neDobavljacVPC.Value = 0

        txtName.Focus()
        cbIsActive.Checked = True
        d_pdv = 0
    End Sub

    ''' <summary>
    ''' The read-only layout shows the second panel and widens the form to 748. With the list
    ''' buttons hidden, the labels take the full width of txtName or lblKalkulacija.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
        '********CHANGI MODE
        CancelToolStripMenuItem.Enabled = False

        SplitContainer1.Panel2Collapsed = False
        Me.Width = 748

        Me.ActiveControl = btnClose
        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True

        btnListGroups.Visible = False
        btnListCompDobav.Visible = False
        btnListCompProiz.Visible = False
        btnListCompUvoznik.Visible = False
        btnListNormativs.Visible = False
        btnListKonto.Visible = False

        lblDobavljac.Width = txtName.Width
        lblUvoznik.Width = txtName.Width
        lblProizvodjac.Width = txtName.Width
        lblNormativ.Width = lblKalkulacija.Width
        lblKonto.Width = lblKalkulacija.Width
        lblGrupa.Width = txtName.Width

        ' Text boxes get False as the first argument here and True in SetGUI_EditMode. That
        ' argument is the only difference between the two modes for these calls.
        SET_GUI_TEXTBOX(txtBarKod, False, False, False)
        SET_GUI_TEXTBOX(txtDescription, False, False, False)
        SET_GUI_TEXTBOX(txtDobavljacSifra, False, False, False)
        SET_GUI_TEXTBOX(txtMjera, False, False, False)
        SET_GUI_TEXTBOX(txtName, False, False, False)
        SET_GUI_TEXTBOX(txtSifra, False, False, False)
        SET_GUI_TEXTBOX(txtART_DESC, False, False, False)

        SET_GUI_NUMERIC_EDITOR(neDobavljacRabat, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(neDobavljacVPC, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(neDobavljacVPC_Start, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(neDobavljacZavisni, False, True, 2)

        SET_GUI_NUMERIC_EDITOR(nePriceVPC, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceEuro, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceMPC, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceMPC2, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceMPC3, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceMPC4, False, True, 2)

        SET_GUI_NUMERIC_EDITOR(nePovratnaNaknada, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(neMarza, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(neJamstvo, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(nePakiranje, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(neSkladMin, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(neSkladOptimal, False, True, 2)

        SET_GUI_COMBO(cmbArticleType, False, False)
        SET_GUI_COMBO(cmbTAX, False, False)
        SET_GUI_COMBO(cmbState, False, True)

        ' Style 2 with the read-only font. The captions are worked out again from the checked
        ' state, because edit mode had replaced them with fixed labels.
        cbIsActive.Style = 2
        cbIsActive.Font = Var_Font_Mode_ReadOnly
        If cbIsActive.Checked Then
            cbIsActive.Text = "Artikal aktivan"
        Else
            cbIsActive.Text = "Artikal neaktivan"
        End If

        cb_IS_KOMISIJA.Style = 2
        cb_IS_KOMISIJA.Font = Var_Font_Mode_ReadOnly
        If cb_IS_KOMISIJA.Checked Then
            cb_IS_KOMISIJA.Text = "KOMISIJSKI ARTIKAL"
        Else
            cb_IS_KOMISIJA.Text = "Nije komisija"
        End If

    End Sub

    ''' <summary>
    ''' The edit layout collapses the second panel, narrows the form to 646, swaps Edit/Close for
    ''' Save/Cancel and puts focus on the name box.
    ''' </summary>
    Public Sub SetGUI_EditMode()
        CancelToolStripMenuItem.Enabled = True


        SplitContainer1.Panel2Collapsed = True
        Me.Width = 646

        Me.ActiveControl = txtName
        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False

        btnListGroups.Visible = True
        btnListCompDobav.Visible = True
        btnListCompProiz.Visible = True
        btnListCompUvoznik.Visible = True
        btnListKonto.Visible = True

        ' m_mode is set elsewhere. In mode 3 the normativ list button stays hidden, but the
        ' lblKonto width below is still computed from that button's width.
        If m_mode = 3 Then
            btnListNormativs.Visible = False
        Else
            btnListNormativs.Visible = True
        End If

        ' Each label shrinks by the width of its list button plus a 5 pixel gap. For example, a
        ' txtName width of 300 and a button width of 25 give a label width of 270.
        lblDobavljac.Width = txtName.Width - btnListCompDobav.Width - 5
        lblUvoznik.Width = txtName.Width - btnListCompProiz.Width - 5
        lblProizvodjac.Width = txtName.Width - btnListCompUvoznik.Width - 5
        lblGrupa.Width = txtName.Width - btnListCompDobav.Width - 5
        lblNormativ.Width = lblKalkulacija.Width - btnListNormativs.Width - 5
        lblKonto.Width = lblKalkulacija.Width - btnListNormativs.Width - 5

        SET_GUI_TEXTBOX(txtBarKod, True, False, False)
        SET_GUI_TEXTBOX(txtDescription, True, False, False)
        SET_GUI_TEXTBOX(txtDobavljacSifra, True, False, False)
        SET_GUI_TEXTBOX(txtMjera, True, False, False)
        SET_GUI_TEXTBOX(txtName, True, False, False)
        SET_GUI_TEXTBOX(txtSifra, True, False, False)
        SET_GUI_TEXTBOX(txtART_DESC, True, False, False)

        SET_GUI_NUMERIC_EDITOR(neDobavljacRabat, True, True, 2)
        ' neDobavljacVPC gets False as the first argument in both modes, unlike the other numeric
        ' editors in this method.
        SET_GUI_NUMERIC_EDITOR(neDobavljacVPC, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(neDobavljacVPC_Start, True, True, 2)
        SET_GUI_NUMERIC_EDITOR(neDobavljacZavisni, True, True, 2)


        SET_GUI_NUMERIC_EDITOR(nePriceVPC, True, True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceEuro, True, True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceMPC, True, True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceMPC2, True, True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceMPC3, True, True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceMPC4, True, True, 2)


        SET_GUI_NUMERIC_EDITOR(nePovratnaNaknada, True, True, 2)
        SET_GUI_NUMERIC_EDITOR(neMarza, True, True, 2)
        SET_GUI_NUMERIC_EDITOR(neJamstvo, True, True, 2)
        SET_GUI_NUMERIC_EDITOR(nePakiranje, True, True, 2)
        SET_GUI_NUMERIC_EDITOR(neSkladMin, True, True, 2)
        SET_GUI_NUMERIC_EDITOR(neSkladOptimal, True, True, 2)

        SET_GUI_COMBO(cmbArticleType, True, False)
        SET_GUI_COMBO(cmbTAX, True, False)
        SET_GUI_COMBO(cmbState, True, True)

        ' Style 0 with the edit font. The caption becomes a fixed label ending in a colon, and the
        ' check box moves to the right of the text.
        cbIsActive.Style = 0
        cbIsActive.Font = Var_Font_Mode_Edit
        cbIsActive.Text = "Artikal aktivan:"
        cbIsActive.CheckAlign = ContentAlignment.MiddleRight

        cb_IS_KOMISIJA.Style = 0
        cb_IS_KOMISIJA.Font = Var_Font_Mode_Edit
        cb_IS_KOMISIJA.Text = "Komisija:"
        cb_IS_KOMISIJA.CheckAlign = ContentAlignment.MiddleRight

    End Sub

    ''' <summary>
    ''' The checks form one ElseIf chain, so only the first failure sets a message and moves focus.
    ''' The result is True only when every check passes. An exception is shown as a message and
    ''' returns False.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            Dim bValidity As Boolean
            bValidity = True

            Dim sInfo As String = ""

            ' The name check compares against the empty string without trimming, so a name of only
            ' spaces passes. The unit-of-measure check below trims and would reject that.
            If txtName.Text = "" Then
                sInfo = "Unesite ime artikla!"
                txtName.Focus()
                bValidity = False
            ElseIf cmbTAX.SelectedIndex = -1 Then
                sInfo = "Odaberite pdv grupu!"
                cmbTAX.Focus()
                bValidity = False

            ElseIf txtMjera.Text.Trim = "" Then
                sInfo = "Odaberite jedinicu mjere artikla!"
                txtMjera.Focus()
                bValidity = False
            ElseIf cmbArticleType.SelectedIndex = -1 Then
                sInfo = "Odaberite tip artikla!"
                cmbArticleType.Focus()
                bValidity = False

            ElseIf Not IsNumeric(nePriceVPC.Value) Then
                sInfo = "Cijena artikla mora biti numerička!"
                nePriceVPC.Focus()
                bValidity = False
            ElseIf Not IsNumeric(nePriceMPC.Value) Then
                sInfo = "Cijena artikla mora biti numerička!"
                nePriceMPC.Focus()
                bValidity = False

            ElseIf Not IsNumeric(nePriceMPC.Value) Then
                sInfo = "Cijena artikla mora biti numerička!"
                nePriceMPC.Focus()
                bValidity = False
            ElseIf Not IsNumeric(nePriceMPC2.Value) Then
                sInfo = "Cijena artikla mora biti numerička!"
                nePriceMPC2.Focus()
                bValidity = False
            ElseIf Not IsNumeric(nePriceMPC3.Value) Then
                sInfo = "Cijena artikla mora biti numerička!"
                nePriceMPC3.Focus()
                bValidity = False
            ElseIf Not IsNumeric(nePriceMPC4.Value) Then
                sInfo = "Cijena artikla mora biti numerička!"
                nePriceMPC4.Focus()
                bValidity = False

            ElseIf nePriceMPC2.Value > nePriceMPC.Value Then
                sInfo = "Cijena artikla s popustom ne može viti veća od početne cijene!"
                nePriceMPC2.Focus()
                bValidity = False
            ElseIf nePriceMPC3.Value > nePriceMPC.Value Then
                sInfo = "Cijena artikla s popustom ne može viti veća od početne cijene!"
                nePriceMPC3.Focus()
                bValidity = False
            ElseIf nePriceMPC4.Value > nePriceMPC.Value Then
                sInfo = "Cijena artikla s popustom ne može viti veća od početne cijene!"
                nePriceMPC4.Focus()
                bValidity = False
            ElseIf (G_Postavke_DB.FIN_ARTIKLI_GRUPA_OBLIGATORY = True And m_Artical.GROUP_ID = 0) Then
                sInfo = "Unesite grupu artikla!"
                btnListGroups.Focus()
                bValidity = False
            End If

            ' Every failing branch sets sInfo, so the message box appears exactly when validation
            ' fails.
            If bValidity = False And sInfo <> "" Then
                MessageBox.Show(sInfo, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            Return bValidity
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

End Class
