''' <summary>
''' One item of a price change record (frm_MP_ZPC): the article, its stock on the retail warehouse, its current
''' retail price and the new one. OK hands the item back in m_Imput; an article and a changed price are required.
''' </summary>
Public Class frm_MP_ZPC_ITEM

    ''' <summary>
    ''' Starts as a new item with UPDATE_PRICE on; LoadData replaces it with the caller's item.
    ''' </summary>
    Public m_Imput As New MP_ZPC_Item
    Private m_Mode As Base_Enumerators.Enum_Edit_Mode = Base_Enumerators.Enum_Edit_Mode.Create

    Public Sub New()
        InitializeComponent()
        neCijenaOld.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        neCijenaNew.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        ' The mask allows up to nine integer digits and two decimals.
        neCijenaOld.MaskInput = "{double:9.2}"
        neCijenaNew.MaskInput = "{double:9.2}"
        ' The old price is display-only; it comes from the chosen article or the loaded item.
        neCijenaOld.ReadOnly = True
        m_Imput.UPDATE_PRICE = True
        ShowData()
    End Sub

    Public Sub LoadData(ByVal oItem As MP_ZPC_Item)
        m_Imput = oItem
        ShowData()
    End Sub

    Public Sub SetMode(ByVal eMode As Base_Enumerators.Enum_Edit_Mode)
        m_Mode = eMode
        ' Only ReadOnly mode blocks editing, and the article can be changed only in Create mode,
        ' so an edited item keeps its article.
        Dim bEdit As Boolean = eMode <> Base_Enumerators.Enum_Edit_Mode.ReadOnly
        btnArtikl.Enabled = eMode = Base_Enumerators.Enum_Edit_Mode.Create
        neCijenaNew.ReadOnly = Not bEdit
        cbUpdatePrice.Enabled = bEdit
        btnOK.Enabled = bEdit
    End Sub

    Private Sub ShowData()
        ' The label stays empty until an article is set.
        lblArtikl.Text = If(m_Imput.ART_ID > 0, m_Imput.ART_SIFRA & " " & m_Imput.ART_NAZIV, "")
        lblStanje.Text = m_Imput.STANJE_NA_ZALIHI.ToString("#,##0.00") & " " & m_Imput.ART_MJERA
        neCijenaOld.Value = m_Imput.CIJENA_OLD
        neCijenaNew.Value = m_Imput.CIJENA_NEW
        cbUpdatePrice.Checked = m_Imput.UPDATE_PRICE
    End Sub

    ''' <summary>The article with its retail price, tax and stock on the retail warehouse.</summary>
    Private Sub btnArtikl_Click(sender As Object, e As EventArgs) Handles btnArtikl.Click
        Try
            Dim frm As New frm_FIN_ArticleList(True)
            If frm.ShowDialog() = DialogResult.OK AndAlso frm.CHOSED_ID > 0 Then
                ' With no retail warehouse configured, warehouse id 0 is passed to FIN_Artical.
                Dim iSkl As Integer = If(G_MP_SKLADISTE IsNot Nothing, G_MP_SKLADISTE.ID, 0)
                Dim art As New FIN_Artical(frm.CHOSED_ID, iSkl)
                m_Imput.ART_ID = art.ArticleID
                m_Imput.ART_NAZIV = art.NAZIV
                m_Imput.ART_SIFRA = art.SIFRA
                m_Imput.ART_MJERA = art.MJERA
                m_Imput.CIJENA_OLD = art.MPC
                ' The new price starts equal to the old one, so OK rejects the item until the user
                ' changes it.
                m_Imput.CIJENA_NEW = art.MPC
                m_Imput.TAX_ID = art.TAXES_ID
                m_Imput.TAX_ID_NEW = art.TAXES_ID
                m_Imput.STANJE_NA_ZALIHI = art.ART_COUNT_ON_SKLADISTE
                ShowData()
                Me.ActiveControl = neCijenaNew
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' ART_ID 0 means no article has been chosen yet.
        If m_Imput.ART_ID = 0 Then
            MessageBox.Show("Odaberite artikl!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim dNew As Double = CDbl(neCijenaNew.Value)
        ' For example, with an old price of 10.00, entering 10.00 or 0 is rejected and 12.50 is
        ' accepted.
        If dNew <= 0 Or dNew = m_Imput.CIJENA_OLD Then
            MessageBox.Show("Nova cijena mora biti veća od 0 i različita od stare!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        m_Imput.CIJENA_NEW = dNew
        m_Imput.UPDATE_PRICE = cbUpdatePrice.Checked
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        panTop.BackColor = Var_Color_PanelBackground
        panBottom.BackColor = Var_Color_PanelBackground
    End Sub

End Class
