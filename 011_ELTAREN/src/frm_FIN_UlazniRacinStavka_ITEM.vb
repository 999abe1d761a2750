' Edits one line of an incoming bill held in m_Imput. The caller either calls SetMode(Add_New),
' which replaces m_Imput with a blank line and fills in defaults, or calls LoadData with an
' existing line. Each change to a numeric box runs ShowTotal, and Calculate writes the parsed
' values and derived amounts straight into m_Imput. Choosing an article copies its id, name and
' tax rate into the line. Saving validates the line, resolves the tax id from the entered rate,
' then inserts or updates according to the mode.
#Region "Imports"
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
#End Region

''' <summary>
''' Line of an incoming bill (FIN_UlazniRacunArticalItem): article, description, quantity, price, discount and tax
''' rate; the net amount (STAVKA_IZNOS) and the tax (STAVKA_TAX) are computed from them. Add_New mode inserts a line
''' under M_URA_ID (the bill); LoadData edits an existing line. ISChanged tells the caller to reload.
''' </summary>
Public Class frm_FIN_UlazniRacinStavka_ITEM

    Public ISChanged As Boolean = False
    ''' <summary>
    ''' Calculate writes into this object on every edit, not only on save.
    ''' </summary>
    Public m_Imput As New FIN_UlazniRacunArticalItem
    Public M_URA_ID As Integer
    ''' <summary>
    ''' Defaults to Edit, so a form given only LoadData updates the line on save.
    ''' </summary>
    Private m_Mode As enumMode = enumMode.Edit

    Public Sub SetMode(ByVal eMode As enumMode)
        m_Mode = eMode
        ' Add_New replaces m_Imput, so calling it after LoadData would discard the loaded line.
        If eMode = enumMode.Add_New Then
            m_Imput = New FIN_UlazniRacunArticalItem
            ' Each of these assignments fires Values_Changed. While the price box is still empty
            ' the parse fails, and the total stays blank.
            txtCount.Text = "1"
            txtDiscount.Text = "0"
            txtTaxUskl.Text = "0"
            txtTax.Text = DoubleToString(GetTaxValueByID(G_Postavke_DB.DEFAULT_TAX_ID))
        End If
        ' Only Read mode disables saving.
        btnSave.Enabled = eMode <> enumMode.Read
    End Sub

    Public Sub LoadData(ByVal oItem As FIN_UlazniRacunArticalItem)
        m_Imput = oItem
        ' The bill id is taken from the line, so a save stays under the same bill.
        M_URA_ID = oItem.BILL_ID
        lblArtikal.Text = If(oItem.ARTIKAL, "")
        txtOpis.Text = If(oItem.STAVKA_OPIS, "")
        txtCount.Text = DoubleToString(oItem.COUNT)
        txtPrice.Text = DoubleToString(oItem.PRICE)
        txtDiscount.Text = DoubleToString(oItem.DISCOUNT)
        txtTax.Text = DoubleToString(oItem.TAX_value)
        txtTaxUskl.Text = DoubleToString(oItem.TAX_USKLADJENJE)
        ' Recomputed once all boxes are filled, because the TextChanged calls fired during filling
        ' saw a mix of old and new values.
        ShowTotal()
    End Sub

    Private Sub frm_FIN_UlazniRacinStavka_ITEM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
    End Sub

    ''' <summary>
    ''' On failure TryParse sets dValue to 0 and returns False.
    ''' </summary>
    Private Function Num(ByVal sText As String, ByRef dValue As Double) As Boolean
        Return Double.TryParse(sText.Trim, dValue)
    End Function

    ''' <summary>Net = quantity * price less the discount; tax = net * rate + adjustment.</summary>
    Private Function Calculate() As Boolean
        Dim dCount, dPrice, dDisc, dTax, dUskl As Double
        ' And, unlike AndAlso, runs every parse. Any failed parse returns before m_Imput is
        ' changed.
        If Not (Num(txtCount.Text, dCount) And Num(txtPrice.Text, dPrice) And Num(txtDiscount.Text, dDisc) And Num(txtTax.Text, dTax) And Num(txtTaxUskl.Text, dUskl)) Then Return False
        With m_Imput
            .COUNT = dCount
            .PRICE = dPrice
            .DISCOUNT = dDisc
            .TAX_value = dTax
            .TAX_USKLADJENJE = dUskl
            ' Discount and rate are percentages and the adjustment is an amount. For example, 3 ×
            ' 10.00 at 10% discount gives a net of 27.00; at a 25% rate with a 0.50 adjustment,
            ' tax is 7.25 and the total is 34.25.
            .STAVKA_IZNOS = RoundDecimal(dCount * dPrice * (1 - dDisc / 100), 2)
            .STAVKA_TAX = RoundDecimal(.STAVKA_IZNOS * dTax / 100 + dUskl, 2)
        End With
        Return True
    End Function

    Private Sub ShowTotal()
        If Calculate() Then
            lblTotal.Text = "Osnovica: " & DoubleToString(m_Imput.STAVKA_IZNOS) & "   Porez: " & DoubleToString(m_Imput.STAVKA_TAX) & "   Ukupno: " & DoubleToString(m_Imput.STAVKA_IZNOS + m_Imput.STAVKA_TAX)
        Else
            ' Blank whenever any box holds a non-numeric value.
            lblTotal.Text = ""
        End If
    End Sub

    Private Sub Values_Changed(sender As Object, e As EventArgs) Handles txtCount.TextChanged, txtPrice.TextChanged, txtDiscount.TextChanged, txtTax.TextChanged, txtTaxUskl.TextChanged
        ShowTotal()
    End Sub

    Private Sub btnArtikal_Click(sender As Object, e As EventArgs) Handles btnArtikal.Click
        Try
            Dim oList As New frm_FIN_ArticleList(True)
            ' Only OK with a positive id changes the line.
            If oList.ShowDialog() = DialogResult.OK AndAlso oList.CHOSED_ID > 0 Then
                Dim oArt As New FIN_Artical(oList.CHOSED_ID)
                m_Imput.ArticleID = oList.CHOSED_ID
                m_Imput.ARTIKAL = oArt.NAZIV
                m_Imput.TAXES_ID_ARTICAL = oArt.TAXES_ID
                m_Imput.TAX_value_ARTICAL = oArt.TAX_value
                lblArtikal.Text = oArt.NAZIV
                ' This assignment fires Values_Changed, so the total is recomputed with the
                ' article's rate.
                txtTax.Text = DoubleToString(oArt.TAX_value)
                ' A description already typed is kept.
                If txtOpis.Text.Trim = "" Then txtOpis.Text = oArt.NAZIV
            End If
            oList.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Saves the line; refuses non-numeric values, a zero quantity and a line with neither article nor description.</summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' Also copies the latest box values into m_Imput before the checks below read them.
            If Not Calculate() Then
                MessageBox.Show("Unesite ispravne brojčane vrijednosti!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Only zero is refused; negative quantities pass.
            If m_Imput.COUNT = 0 Then
                MessageBox.Show("Količina ne može biti 0!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtCount.Focus()
                Exit Sub
            End If
            ' An ArticleID of 0 means no article was chosen.
            If m_Imput.ArticleID = 0 And txtOpis.Text.Trim = "" Then
                MessageBox.Show("Odaberite artikal ili unesite opis stavke!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            m_Imput.STAVKA_OPIS = txtOpis.Text.Trim
            ' The rate is mapped to a tax id and back, so the stored rate is the one belonging to
            ' that id.
            m_Imput.TAXES_ID = GetTaxIDByValue(m_Imput.TAX_value, 0, True, False)
            m_Imput.TAX_value = GetTaxValueByID(m_Imput.TAXES_ID)
            ' A line without an article tax id takes the line's own tax id.
            If m_Imput.TAXES_ID_ARTICAL = 0 Then m_Imput.TAXES_ID_ARTICAL = m_Imput.TAXES_ID
            If m_Mode = enumMode.Add_New Then
                ' The bill id is set only on insert.
                m_Imput.BILL_ID = M_URA_ID
                m_Imput.Insert()
                ' Marks the line as stored, so any further save updates it instead of inserting
                ' again.
                m_Mode = enumMode.Edit
            Else
                m_Imput.Update()
            End If
            ISChanged = True
            Me.Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
