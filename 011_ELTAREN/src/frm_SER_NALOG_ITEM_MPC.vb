''' <summary>Mode of the work order item dialogs: ADD_ITEM opens the article list when shown.</summary>
Public Enum enMode
    ''' <summary>
    ''' SetMode takes an Integer, so callers may pass 3 directly; only ADD_ITEM changes behaviour,
    ''' in frm_Shown.
    ''' </summary>
    ADD_ITEM = 3
    EDIT_ITEM = 4
End Enum

''' <summary>
''' Item of a service work order (or of a reservation) priced at retail (MPC, tax included): the
''' article is picked from frm_FIN_ArticleList, quantity, price and discount are typed in. OK fills
''' m_Imput_SN (m_Imput_REZ for a reservation) and sets ISChanged; the caller puts it into its grid.
''' The wholesale variant frm_SER_NALOG_ITEM_VPC takes the price without tax.
''' </summary>
Public Class frm_SER_NALOG_ITEM_MPC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only by a successful OK; cancel and Escape leave it False.
    ''' </summary>
    Public ISChanged As Boolean = False
    Public m_Imput_SN As New SER_NalogArticleItem
    Public m_Imput_REZ As New REZ_ArticleItem
    Public m_Imput_Operacija_AI As New SER_OperacijaArticleItem
    ''' <summary>
    ''' Decides whether the price box holds the retail price with tax (False) or the wholesale price
    ''' (True), both when loading and in FillItem.
    ''' </summary>
    Protected m_IsVPC As Boolean = False
    ''' <summary>
    ''' The item that OK writes into. It is typed Object, so FillItem's member accesses are resolved
    ''' at run time across the three item types.
    ''' </summary>
    Protected m_Target As Object
    Protected m_Nalog As SER_Nalog
    ''' <summary>
    ''' A non-empty search opens the article list with the long, pre-filtered constructor.
    ''' </summary>
    Protected m_Search As String = ""
    Protected m_Mode As Integer = enMode.EDIT_ITEM
    ''' <summary>
    ''' Stays Nothing until an article is chosen or loaded; OK is refused while it is missing.
    ''' </summary>
    Protected m_Artikal As FIN_Artical
    Friend WithEvents txtArtikal As TextBox
    Friend WithEvents btnArtikal As Button
    Friend WithEvents txtOpis As TextBox
    Friend WithEvents txtOpis2 As TextBox
    Friend WithEvents neKolicina As NumericUpDown
    Friend WithEvents neCijena As NumericUpDown
    Friend WithEvents neRabat As NumericUpDown
    Friend WithEvents chkDodatno As CheckBox
    Friend WithEvents lblUkupno As Label
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton

    Public Sub New(ByVal oNalog As SER_Nalog, ByVal bShowOpis As Boolean, ByVal dKolicina As Double, ByVal sSearch As String)
        Me.New(bShowOpis, dKolicina)
        m_Nalog = oNalog
        m_Search = If(sSearch, "")
        m_Target = m_Imput_SN
    End Sub

    ''' <summary>
    ''' Targets the reservation item. The search stays empty, so the plain article list opens.
    ''' </summary>
    Public Sub New(ByVal oRezervacija As REZ_ResoutceRezervacija, ByVal bShowOpis As Boolean, ByVal dKolicina As Double)
        Me.New(bShowOpis, dKolicina)
        m_Target = m_Imput_REZ
    End Sub

    ''' <summary>
    ''' Shared layout used by every public constructor, which then sets the target and the search.
    ''' </summary>
    Protected Sub New(ByVal bShowOpis As Boolean, ByVal dKolicina As Double)
        Dim y As Integer = 12
        txtArtikal = AddRow("Artikal:", New TextBox With {.Name = "txtArtikal", .ReadOnly = True, .Size = New Size(300, 24)}, y)
        ' AddRow has already moved y down by 33, so y - 33 puts the button beside the article box.
        btnArtikal = New Button With {.Name = "btnArtikal", .Text = "...", .Location = New Point(424, y - 33), .Size = New Size(34, 26)}
        Controls.Add(btnArtikal)
        txtOpis = AddRow("Opis:", New TextBox With {.Name = "txtOpis", .Size = New Size(340, 24)}, y)
        txtOpis2 = AddRow("Dodatni opis:", New TextBox With {.Name = "txtOpis2", .Size = New Size(340, 24)}, y)
        txtOpis2.Enabled = bShowOpis
        ' Quantity allows negative values down to -1,000,000,000 with 3 decimals; price and
        ' discount have a minimum of 0.
        neKolicina = AddRow("Količina:", NewNumber("neKolicina", 3, -1000000000), y)
        neCijena = AddRow("Cijena (MPC):", NewNumber("neCijena", 2, 0), y)
        neRabat = AddRow("Rabat %:", NewNumber("neRabat", 2, 0), y)
        neRabat.Maximum = 100
        chkDodatno = New CheckBox With {.Name = "chkDodatno", .Text = "Dodatni rad", .Location = New Point(118, y), .Size = New Size(200, 24)}
        lblUkupno = New Label With {.Name = "lblUkupno", .Location = New Point(260, y + 4), .Size = New Size(200, 22), .TextAlign = ContentAlignment.MiddleRight}
        ' Set once the price, discount and total exist: its change shows the total.
        neKolicina.Value = CDec(dKolicina)
        y += 34
        btnOK = New Infragistics.Win.Misc.UltraButton With {.Name = "btnOK", .Text = "U redu", .Location = New Point(258, y), .Size = New Size(96, 30)}
        btnCancel = New Infragistics.Win.Misc.UltraButton With {.Name = "btnCancel", .Text = "Odustani", .Location = New Point(362, y), .Size = New Size(96, 30)}
        Controls.AddRange(New Control() {chkDodatno, lblUkupno, btnOK, btnCancel})
        ClientSize = New Size(470, y + 42)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        KeyPreview = True
        Text = "Stavka naloga"
    End Sub

    ''' <summary>
    ''' Places a label at x 10 and the control at x 118, then moves y down a fixed 33 per row.
    ''' </summary>
    Private Function AddRow(Of T As Control)(sLabel As String, ctl As T, ByRef y As Integer) As T
        Controls.Add(New Label With {.Text = sLabel, .Location = New Point(10, y + 3), .Size = New Size(105, 22)})
        ctl.Location = New Point(118, y)
        Controls.Add(ctl)
        y += 33
        Return ctl
    End Function

    Private Shared Function NewNumber(sName As String, iDec As Integer, dMin As Decimal) As NumericUpDown
        Return New NumberField With {.Name = sName, .DecimalPlaces = iDec, .Minimum = dMin, .Maximum = 1000000000, .Size = New Size(120, 24), .TextAlign = HorizontalAlignment.Right}
    End Function

    ''' <summary>3 (enMode.ADD_ITEM) opens the article list as soon as the dialog shows.</summary>
    Public Sub SetMode(ByVal iMode As Integer)
        m_Mode = iMode
    End Sub

    ''' <summary>Edits an item already on the order (SER_NalogArticleItem, REZ_ArticleItem or SER_OperacijaArticleItem).</summary>
    Public Sub LoadData(ByVal oItem As Object)
        ' Forcing EDIT_ITEM keeps frm_Shown from opening the article list over the loaded item.
        m_Mode = enMode.EDIT_ITEM
        ' The caller's object becomes the target, so OK writes the edits into that same item.
        m_Target = oItem
        If TypeOf oItem Is SER_NalogArticleItem Then m_Imput_SN = oItem
        If TypeOf oItem Is REZ_ArticleItem Then m_Imput_REZ = oItem
        If TypeOf oItem Is SER_OperacijaArticleItem Then m_Imput_Operacija_AI = oItem
        ' The article is reloaded by ID to get its tax and prices. With no positive ID, m_Artikal
        ' keeps its previous value, and OK refuses while it is Nothing.
        If oItem.ArticleID > 0 Then m_Artikal = New FIN_Artical(CInt(oItem.ArticleID))
        txtArtikal.Text = oItem.ARTIKAL
        txtOpis.Text = oItem.ARTIKAL_OPIS
        neKolicina.Value = CDec(oItem.COUNT)
        ' Operation items have only a plain price, so the second description, the discount and the
        ' extra-work flag are disabled.
        If TypeOf oItem Is SER_OperacijaArticleItem Then
            neCijena.Value = CDec(Math.Max(0, oItem.PRICE))
            txtOpis2.Enabled = False : neRabat.Enabled = False : chkDodatno.Enabled = False
        Else
            txtOpis2.Text = oItem.ARTIKAL_OPIS2
            ' The loaded price follows the box's meaning: PRICE in the wholesale dialog, MPC in
            ' the retail one.
            neCijena.Value = CDec(Math.Max(0, If(m_IsVPC, oItem.PRICE, oItem.MPC)))
            ' Stored discounts are clamped to 0–100 to fit the editor's range.
            neRabat.Value = CDec(Math.Min(100, Math.Max(0, oItem.DISCOUNT)))
            If TypeOf oItem Is SER_NalogArticleItem Then chkDodatno.Checked = oItem.IS_DODATNO
        End If
        ShowTotal()
    End Sub

    Private Sub frm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If m_Mode = enMode.ADD_ITEM Then ChoseArticle()
    End Sub

    Private Sub btnArtikal_Click(sender As Object, e As EventArgs) Handles btnArtikal.Click
        ChoseArticle()
    End Sub

    Private Sub ChoseArticle()
        Try
            Dim frm As frm_FIN_ArticleList
            ' The long constructor passes the saved search, and Not m_IsVPC chooses the price the
            ' list works with.
            If m_Search <> "" Then
                frm = New frm_FIN_ArticleList(frm_FIN_ArticleList.LIST_SVI, True, False, G_Postavke_DB.SER_SKLADISTE_ID, False, False, True,
                                              frm_FIN_ArticleList.SEARCH_SVE, True, m_Search, True, "", Not m_IsVPC, 2, False)
            Else
                frm = New frm_FIN_ArticleList(True)
            End If
            ' Only an OK with a positive ID changes the article; cancelling keeps the current one.
            If frm.ShowDialog = DialogResult.OK AndAlso frm.CHOSED_ID > 0 Then SetArticle(frm.CHOSED_ID)
            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>Takes name, description and the article's price (MPC here, wholesale in the VPC dialog).</summary>
    Public Sub SetArticle(ByVal iArticleID As Integer)
        m_Artikal = New FIN_Artical(iArticleID)
        txtArtikal.Text = m_Artikal.NAZIV
        txtOpis.Text = m_Artikal.OPIS
        ' Choosing an article overwrites any typed price with the article's own, clamped at 0.
        neCijena.Value = CDec(Math.Max(0, If(m_IsVPC, m_Artikal.PRICE, m_Artikal.MPC)))
        ShowTotal()
    End Sub

    Private Sub Values_Changed(sender As Object, e As EventArgs) Handles neKolicina.ValueChanged, neCijena.ValueChanged, neRabat.ValueChanged
        ShowTotal()
    End Sub

    Private Sub ShowTotal()
        ' Total is quantity × price × (1 − discount/100); 2 × 12.50 with 10 % gives 22.50.
        lblUkupno.Text = "Ukupno: " & (neKolicina.Value * neCijena.Value * (1 - neRabat.Value / 100)).ToString("N2")
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' An article must be chosen before anything is written to the target.
        If m_Artikal Is Nothing OrElse m_Artikal.ArticleID <= 0 Then
            MessageBox.Show("Odaberite artikal!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Zero is refused but negative quantities pass.
        If neKolicina.Value = 0 Then
            MessageBox.Show("Količina ne može biti 0!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.ActiveControl = neKolicina
            Exit Sub
        End If
        FillItem(m_Target)
        ISChanged = True
        Close()
    End Sub

    ''' <summary>Writes the dialog into the item; the prices follow from the article's tax rate.</summary>
    Protected Sub FillItem(ByVal o As Object)
        ' Both prices come from the typed one and the article's tax rate. With 25 % tax, a retail
        ' 125 gives PRICE 125 / 1.25 = 100, rounded to 4 places. In the wholesale dialog 100 gives
        ' MPC 125, rounded to 2 places.
        Dim dTax As Double = m_Artikal.TAX_value
        Dim dCijena As Double = CDbl(neCijena.Value)
        Dim dPrice As Double = If(m_IsVPC, dCijena, RoundDecimal(dCijena / (1 + dTax / 100), 4))
        Dim dMPC As Double = If(m_IsVPC, RoundDecimal(dCijena * (1 + dTax / 100), 2), dCijena)
        o.ArticleID = m_Artikal.ArticleID
        o.ARTIKAL = m_Artikal.NAZIV
        o.SIFRA = m_Artikal.SIFRA
        o.ARTIKAL_OPIS = txtOpis.Text.Trim
        o.ARTIKAL_MJERA = m_Artikal.MJERA
        o.COUNT = CDbl(neKolicina.Value)
        o.PRICE = dPrice
        o.ARTICAL_IS_USLUGA = m_Artikal.IS_USLUGA
        ' Operation items get the purchase price and tax fields and stop here; they get no
        ' discount or retail price.
        If TypeOf o Is SER_OperacijaArticleItem Then
            o.NC = m_Artikal.PRICE_NABAVA
            o.TAX_ID = m_Artikal.TAXES_ID
            o.TAX_VALUE = dTax
            o.ART_MANUFACTURER_CODE = ""
            o.ART_SIFRA_DOBAVLJACA = m_Artikal.SIFRA_DOBAVLJACA
            Exit Sub
        End If
        o.ARTIKAL_OPIS2 = txtOpis2.Text.Trim
        o.DISCOUNT = CDbl(neRabat.Value)
        o.TAXES_ID = m_Artikal.TAXES_ID
        o.TAX_value = dTax
        o.MPC = dMPC
        ' Discounted retail price is rounded to 2 places; MPC 125 with 10 % gives 112.50.
        o.MPC_WITH_DISCOUNT = RoundDecimal(dMPC * (1 - CDbl(neRabat.Value) / 100), 2)
        ' Only work order items carry the purchase price and the extra-work flag; reservation
        ' items get neither.
        If TypeOf o Is SER_NalogArticleItem Then
            o.NC = m_Artikal.PRICE_NABAVA
            o.IS_DODATNO = chkDodatno.Checked
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes without filling the target, so ISChanged stays False.
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

End Class
