' Moves one article between its FIN_Artical object and the card's controls. LoadData fills the
' editors from the object and switches to mode 2, SetData writes the edited values back into that
' same m_Artical before the save button inserts or updates it, and ClearAllTextBoxes resets the
' editors for a new article. The article type is one combo index that maps to three flags
' (service, goods and material) through the three constants. The type list must exist before an
' index is set, so LoadData and ClearAllTextBoxes both call FillArticleTypes first.
Imports DRATATO
Imports DRATATO.mod_Global

Partial Public Class frm_FIN_Article_NEW

    ' cmbArticleType: index 0 service (the only type with gift certificate / advance), 1 goods, 2 material
    Private Const ART_TYPE_USLUGA As Integer = 0
    Private Const ART_TYPE_ROBA As Integer = 1
    Private Const ART_TYPE_MATERIJAL As Integer = 2

    Private Sub FillArticleTypes()
        ' Returns early when the items exist, so repeated calls don't add the types twice. The
        ' item keys match the combo indexes only because the items are added in the order 0, 1, 2.
        If cmbArticleType.Items.Count > 0 Then Exit Sub
        cmbArticleType.Items.Add(ART_TYPE_USLUGA, "Usluga")
        cmbArticleType.Items.Add(ART_TYPE_ROBA, "Roba")
        cmbArticleType.Items.Add(ART_TYPE_MATERIJAL, "Materijal")
    End Sub

    ''' <summary>Shows the article on the form (read-only, mode 2) and keeps it as the card's article.</summary>
    Public Sub LoadData(ByVal oArtikal As FIN_Artical)
        Try
            ' The passed object becomes the one that SetData fills and the pick buttons write IDs
            ' and names into.
            m_Artical = oArtikal
            FillArticleTypes()
            SetMode(2)
            With m_Artical
                txtName.Text = .NAZIV
                txtDescription.Text = .OPIS
                txtSifra.Text = .SIFRA
                txtBarKod.Text = .BAR_KOD
                txtMjera.Text = .MJERA
                txtDobavljacSifra.Text = .SIFRA_DOBAVLJACA
                txtSifraKPD.Text = .ART_SIFRA_KPD
                cmbState.Text = .DRZAVA_PORJEKLA
                txtSastav.Text = .ART_SASTAV
                txtART_DESC.Text = .ART_DESC
                lblGrupa.Text = .GROUP
                lblDobavljac.Text = .DOBAVLJAC
                lblProizvodjac.Text = .PROIZVODJAC
                lblUvoznik.Text = .UVOZNIK
                lblKonto.Text = .KONTO_BROJ
                lblKalkulacija.Text = .KALKULACIJA
                lblValuta.Text = .ART_VAL_NAME
                ' A TAXES_ID of 0 or less leaves the tax combo on its previous selection. d_pdv is
                ' still set from TAX_value, so the price formulas use the stored rate either way.
                If .TAXES_ID > 0 Then cmbTAX.Value = .TAXES_ID
                d_pdv = .TAX_value
                nePriceVPC.Value = .PRICE
                nePriceMPC.Value = .MPC
                nePriceMPC2.Value = .MPC2
                neART_MPC_SID.Value = .MPC3
                nePriceMPC4.Value = .MPC4
                nePriceMPCFirst.Value = .ART_FIRST_MPC
                neDobavljacVPC.Value = .PRICE_NABAVA
                neDobavljacRabat.Value = .PRICE_NABAVA_DISCOUNT
                neDobavljacZavisni.Value = .PRICE_NABAVA_ZAVISNI
                nePovratnaNaknada.Value = .POVRATNA_NAKNADA
                nePriceValuta.Value = .ART_VAL_IZNOS
                neSkladMin.Value = .ART_KOL_MIN
                neSkladOptimal.Value = .ART_KOL_OPTIMAL
                nePakiranje.Value = .ART_PAKIRANJE
                neJamstvo.Value = .JAMSTVO
                ' IS_USLUGA wins over IS_MATERIJAL, and an article with neither flag shows as
                ' goods (index 1). IS_ROBA itself is not read here.
                cmbArticleType.SelectedIndex = If(.IS_USLUGA, ART_TYPE_USLUGA, If(.IS_MATERIJAL, ART_TYPE_MATERIJAL, ART_TYPE_ROBA))
                cb_IS_KOMISIJA.Checked = .IS_KOMISIJA
                cbIsActive.Checked = .ISACTIVE
                cb_ASK_ADDITIONAL_DATA.Checked = .ART_ASK_ADDITIONAL_DATA
                cb_ASK_ADDITIONAL_DATA_NUM.Checked = .ART_ASK_ADDITIONAL_DATA_NUM
                cb_ASK_QUANTITY.Checked = .ART_ASK_QUANTITY
                dtART_DATUM_UNOSA.Value = .DATUM_UNOSA
                ' A missing or empty image array clears the picture. The Bitmap copy is made
                ' because an image from Image.FromStream depends on its stream, and this stream is
                ' disposed at End Using.
                If .ART_IMAGE IsNot Nothing AndAlso .ART_IMAGE.Length > 0 Then
                    Using ms As New IO.MemoryStream(.ART_IMAGE)
                        picART_IMAGE.Image = New Bitmap(Image.FromStream(ms))
                    End Using
                Else
                    picART_IMAGE.Image = Nothing
                End If
                Me.Text = .SIFRA & " " & .NAZIV
            End With
            ' purchase price before discount and margin follow from the loaded prices
            PromjeneVrijednostiNumericEditora(Nothing, Nothing)
        Catch ex As Exception
            ' Errors are only shown. Fields filled before the failure keep their new values, and
            ' m_Artical has already been replaced.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Copies the form's fields into the card's article before it is saved.</summary>
    Private Sub SetData()
        With m_Artical
            .NAZIV = txtName.Text.Trim
            .OPIS = txtDescription.Text.Trim
            .SIFRA = txtSifra.Text.Trim
            .BAR_KOD = txtBarKod.Text.Trim
            .MJERA = txtMjera.Text.Trim
            .SIFRA_DOBAVLJACA = txtDobavljacSifra.Text.Trim
            .ART_SIFRA_KPD = txtSifraKPD.Text.Trim
            .DRZAVA_PORJEKLA = cmbState.Text.Trim
            .ART_SASTAV = txtSastav.Text.Trim
            .ART_DESC = txtART_DESC.Text.Trim
            ' The rate is looked up again from the selected ID rather than taken from d_pdv, so
            ' the stored TAX_value matches the chosen tax.
            .TAXES_ID = CInt(cmbTAX.Value)
            .TAX_value = GetTaxValueByID(.TAXES_ID)
            .PRICE = CDbl(nePriceVPC.Value)
            .MPC = CDbl(nePriceMPC.Value)
            .MPC2 = CDbl(nePriceMPC2.Value)
            .MPC3 = CDbl(neART_MPC_SID.Value)
            .MPC4 = CDbl(nePriceMPC4.Value)
            .ART_FIRST_MPC = CDbl(nePriceMPCFirst.Value)
            .PRICE_NABAVA = CDbl(neDobavljacVPC.Value)
            .PRICE_NABAVA_DISCOUNT = CDbl(neDobavljacRabat.Value)
            .PRICE_NABAVA_ZAVISNI = CDbl(neDobavljacZavisni.Value)
            .POVRATNA_NAKNADA = CDbl(nePovratnaNaknada.Value)
            .ART_VAL_IZNOS = CDbl(nePriceValuta.Value)
            .ART_KOL_MIN = CDbl(neSkladMin.Value)
            .ART_KOL_OPTIMAL = CDbl(neSkladOptimal.Value)
            ' A packaging quantity of 0 is stored as 1, the same default ClearAllTextBoxes gives.
            ' For example, 0 becomes 1 and 2.5 stays 2.5.
            .ART_PAKIRANJE = If(CDbl(nePakiranje.Value) = 0, 1, CDbl(nePakiranje.Value))
            .JAMSTVO = CInt(neJamstvo.Value)
            ' Indexes 0 to 2 each set exactly one flag. With no selection (-1) all three become
            ' False, which LoadData would then show as goods.
            .IS_USLUGA = cmbArticleType.SelectedIndex = ART_TYPE_USLUGA
            .IS_ROBA = cmbArticleType.SelectedIndex = ART_TYPE_ROBA
            .IS_MATERIJAL = cmbArticleType.SelectedIndex = ART_TYPE_MATERIJAL
            .IS_KOMISIJA = cb_IS_KOMISIJA.Checked
            .ISACTIVE = cbIsActive.Checked
            .ART_ASK_ADDITIONAL_DATA = cb_ASK_ADDITIONAL_DATA.Checked
            .ART_ASK_ADDITIONAL_DATA_NUM = cb_ASK_ADDITIONAL_DATA_NUM.Checked
            .ART_ASK_QUANTITY = cb_ASK_QUANTITY.Checked
            ' The entry date is written only when the calendar holds a valid date. Otherwise the
            ' article keeps its previous DATUM_UNOSA.
            If dtART_DATUM_UNOSA.Value IsNot Nothing AndAlso IsDate(dtART_DATUM_UNOSA.Value) Then .DATUM_UNOSA = CDate(dtART_DATUM_UNOSA.Value)
        End With
    End Sub

    ''' <summary>Read-only view: the fields are locked and only Edit / Close are offered.</summary>
    Public Sub SetGUI_ReadOnlyMode()
        ' Clearing links from the context menu is disabled. Its handler also returns early in mode
        ' 2.
        Me.CancelToolStripMenuItem.Enabled = False
        Me.SplitContainer1.Panel2Collapsed = False
        Me.btnEdit.Visible = True
        Me.btnSave.Visible = False
        Me.btnCancel.Visible = False
        Me.btnClose.Visible = True
        ' Hiding these buttons is what blocks link and image changes in this view, because the
        ' pick handlers write straight into m_Artical.
        For Each btn As Control In New Control() {btnListGroups, btnListCompDobav, btnListCompProiz, btnListCompUvoznik, btnListKonto, btnListKPD,
                                                   btnListNormativs, btnListValute, btnImageADD, btnImageDelete}
            btn.Visible = False
        Next
        For Each txt In New Infragistics.Win.UltraWinEditors.UltraTextEditor() {txtBarKod, txtDescription, txtDobavljacSifra, txtMjera, txtName, txtSifra,
                txtSifraKPD, txtSastav, txtART_MANUFACTURER_CODE, txtART_CATEGORY, txtART_CONTRACT, txtART_DESC, txtART_LINK, txtART_TEH_DESC,
                txtART_MJERA_PAKIRANJA, txt_ART_VAGA_DODATNI_TEXT, txt_ART_VAGA_LOT}
            DRATATO.mod_GUI.SET_GUI_TEXTBOX(txt, False, False, False)
        Next
        For Each ne In New Infragistics.Win.UltraWinEditors.UltraNumericEditor() {nePriceMPCFirst, neSkladMin, neSkladOptimal, nePriceValuta, neDobavljacRabat,
                neDobavljacVPC, neDobavljacVPC_Start, neDobavljacZavisni, nePriceVPC, nePriceMPC, nePriceMPC2, neART_MPC_SID, nePriceMPC4, nePovratnaNaknada,
                neMarza, neJamstvo, neAutorskiHonorar, num_ART_VAGA_ROK_DANA}
            DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(ne, False, True, 2)
        Next
        ' Packaging uses 3 decimal places, unlike the 2 used by the other numeric editors.
        DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(nePakiranje, False, True, 3)
        DRATATO.mod_GUI.SET_GUI_COMBO(cmbArticleType, False, False)
        DRATATO.mod_GUI.SET_GUI_COMBO(cmbTAX, False, False)
        DRATATO.mod_GUI.SET_GUI_COMBO(cmbState, False, True)
        For Each cb As CheckBox In New CheckBox() {cb_ASK_ADDITIONAL_DATA, cb_ASK_ADDITIONAL_DATA_NUM, cb_ASK_QUANTITY, cb_IS_KOMISIJA, cbIsActive,
                                                   cbIS_GIFT_CERTIFICATE, cbIS_PREDUJAM}
            DRATATO.mod_GUI.SET_GUI_FORM_CHECK_BOX_WIN(cb, False, False)
        Next
        DRATATO.mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(Me.dtART_DATUM_UNOSA, False)
    End Sub

    ''' <summary>Empties the fields for a new article (prices 0, no links, no image) and fills the type list.</summary>
    Private Sub ClearAllTextBoxes()
        ' The type list is filled here as well because a new article never passes through
        ' LoadData.
        FillArticleTypes()
        For Each txt In New Infragistics.Win.UltraWinEditors.UltraTextEditor() {txtBarKod, txtDescription, txtDobavljacSifra, txtMjera, txtName, txtSifra,
                txtSifraKPD, txtSastav, txtART_MANUFACTURER_CODE, txtART_CATEGORY, txtART_CONTRACT, txtART_DESC, txtART_LINK, txtART_TEH_DESC,
                txtART_MJERA_PAKIRANJA, txt_ART_VAGA_DODATNI_TEXT, txt_ART_VAGA_LOT}
            txt.Text = ""
        Next
        For Each ne In New Infragistics.Win.UltraWinEditors.UltraNumericEditor() {nePriceMPCFirst, neSkladMin, neSkladOptimal, nePriceValuta, neDobavljacRabat,
                neDobavljacVPC, neDobavljacVPC_Start, neDobavljacZavisni, nePriceVPC, nePriceMPC, nePriceMPC2, neART_MPC_SID, nePriceMPC4, nePovratnaNaknada,
                neMarza, neJamstvo, neAutorskiHonorar, num_ART_VAGA_ROK_DANA}
            ne.Value = 0
        Next
        ' Packaging starts at 1, which matches SetData's rule that 0 is stored as 1.
        nePakiranje.Value = 1
        For Each lbl As Control In New Control() {lblGrupa, lblDobavljac, lblProizvodjac, lblUvoznik, lblKonto, lblKalkulacija, lblValuta, lblNormativ}
            lbl.Text = ""
        Next
        cmbState.Text = ""
        ' A new article starts active. The type, tax and date controls and the other check boxes
        ' keep whatever they held before.
        cbIsActive.Checked = True
        picART_IMAGE.Image = Nothing
    End Sub

    ''' <summary>Close, offered in the read-only view (SetGUI_ReadOnlyMode), closes the card.</summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Closing does not save. ISChanged stays False unless a save succeeded earlier.
        Me.Close()
    End Sub

End Class
