''' <summary>
''' Split payment of a bill: up to three payment types with their amounts (BL_NP1..3_ID / _NAZIV, BL_TOTAL1..3), which
''' together must make the bill's Fisk_total. Mode 1 edits the split and writes it to the bill on OK; mode 2 only
''' shows it. A picked payment type with no amount yet takes what is still unallotted.
''' </summary>
Public Class frm_FIN_PaymentTypeMulty

    Private m_Bill As FIN_Bill
    Private m_Mode As Integer = 1
    ''' <summary>
    ''' Index 0 to 2 stands for rows 1 to 3 of the split. These arrays hold the picked payment types
    ''' until OK copies them to the bill.
    ''' </summary>
    Private m_NP_ID(2) As Integer
    Private m_NP_NAZIV(2) As String
    ''' <summary>
    ''' Set while LoadData fills the editors so their ValueChanged events do not redraw the
    ''' remainder mid-load; LoadData redraws it once at the end.
    ''' </summary>
    Private m_Loading As Boolean

    Public Sub New(ByVal oBill As FIN_Bill)
        InitializeComponent()
        ' Always starts in edit mode; a caller wanting the read-only view calls SetMode(2)
        ' afterwards.
        LoadData(oBill, 1)
    End Sub

    ''' <summary>1 edits the split, 2 shows it read-only.</summary>
    Public Sub SetMode(ByVal iMode As Integer)
        m_Mode = iMode
        Dim bEdit As Boolean = (iMode <> 2)
        For i As Integer = 0 To 2
            NP_Button(i).Enabled = bEdit
            Amount(i).ReadOnly = Not bEdit
        Next
        btnCANCEL.Visible = bEdit
        btnOK.Text = If(bEdit, "Potvrdi", "Zatvori")
    End Sub

    Public Sub LoadData(ByVal oBill As FIN_Bill, ByVal iMode As Integer)
        m_Bill = oBill
        m_Loading = True
        m_NP_ID(0) = oBill.BL_NP1_ID : m_NP_NAZIV(0) = oBill.BL_NP1_NAZIV
        m_NP_ID(1) = oBill.BL_NP2_ID : m_NP_NAZIV(1) = oBill.BL_NP2_NAZIV
        m_NP_ID(2) = oBill.BL_NP3_ID : m_NP_NAZIV(2) = oBill.BL_NP3_NAZIV
        Dim dTotals() As Double = {oBill.BL_TOTAL1, oBill.BL_TOTAL2, oBill.BL_TOTAL3}
        For i As Integer = 0 To 2
            ' A stored type ID without a stored name gets its name looked up, so the label is not
            ' blank.
            If m_NP_ID(i) <> 0 AndAlso String.IsNullOrEmpty(m_NP_NAZIV(i)) Then m_NP_NAZIV(i) = GetPaymentTypeNameByID(m_NP_ID(i))
            NP_Label(i).Text = If(m_NP_NAZIV(i), "")
            Amount(i).Value = Math.Round(dTotals(i), 2)
        Next
        lblTotal.Text = DoubleToString(oBill.Fisk_total)
        m_Loading = False
        SetMode(iMode)
        ShowOstatak()
    End Sub

    Private Function NP_Label(ByVal i As Integer) As Infragistics.Win.Misc.UltraLabel
        ' Builds the array on each call; an index outside 0 to 2 throws.
        Return {lblNP1, lblNP2, lblNP3}(i)
    End Function

    Private Function NP_Button(ByVal i As Integer) As Infragistics.Win.Misc.UltraButton
        Return {btnNP1, btnNP2, btnNP3}(i)
    End Function

    Private Function Amount(ByVal i As Integer) As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return {neIznos1, neIznos2, neIznos3}(i)
    End Function

    Private Function AmountValue(ByVal i As Integer) As Double
        Try
            ' Empty or unconvertible editor values count as 0, and rounding to cents makes the
            ' comparisons with 0 in Ostatak and btnOK_Click work in whole cents.
            If Amount(i).Value Is Nothing OrElse Amount(i).Value Is DBNull.Value Then Return 0
            Return Math.Round(CDbl(Amount(i).Value), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>What the three amounts leave of the bill's total.</summary>
    Private Function Ostatak() As Double
        ' Example: total 100.00 with amounts 60.00, 0 and 0 leaves 40.00. A negative result means
        ' the amounts exceed the total.
        Return Math.Round(m_Bill.Fisk_total - (AmountValue(0) + AmountValue(1) + AmountValue(2)), 2)
    End Function

    Private Sub ShowOstatak()
        If m_Bill Is Nothing Then Exit Sub
        lblOstatak.Text = DoubleToString(Ostatak())
        ' Only an exact zero remainder shows in black.
        lblOstatak.Appearance.ForeColor = If(Ostatak() = 0, Color.Black, Color.Red)
    End Sub

    Private Sub Amount_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles neIznos1.ValueChanged, neIznos2.ValueChanged, neIznos3.ValueChanged
        If Not m_Loading Then ShowOstatak()
    End Sub

    Private Sub btnNP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNP1.Click, btnNP2.Click, btnNP3.Click
        Try
            ' Any sender other than the first two buttons maps to row 3.
            Dim i As Integer = If(sender Is btnNP1, 0, If(sender Is btnNP2, 1, 2))
            Dim frm As New DRATATO.frm_BASE_PaymentTypeista(True, False, False, False, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso frm.CHOSED_PT_ID > 0 Then
                m_NP_ID(i) = frm.CHOSED_PT_ID
                m_NP_NAZIV(i) = frm.CHOSED_PT_NAME
                NP_Label(i).Text = frm.CHOSED_PT_NAME
                ' Only an empty row takes the remainder. In the example above, picking a type for
                ' row 2 fills in 40.00; a negative remainder is copied in as it is.
                If AmountValue(i) = 0 AndAlso Ostatak() <> 0 Then Amount(i).Value = Ostatak()
                ShowOstatak()
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the split (each amount needs a payment type, no type twice, the sum is the bill's total) and writes it
    ''' to the bill. Rows without an amount are cleared.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Try
            ' Read-only mode closes without writing anything to the bill.
            If m_Mode = 2 Then
                DialogResult = Windows.Forms.DialogResult.OK
                Exit Sub
            End If
            For i As Integer = 0 To 2
                ' An amount needs a type. The type check for row i runs before the duplicate
                ' check, so rows j below i already have a type when compared.
                If AmountValue(i) <> 0 And m_NP_ID(i) = 0 Then
                    MessageBox.Show("Odaberite način plaćanja za iznos u retku " & (i + 1).ToString & "!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                For j As Integer = 0 To i - 1
                    ' Duplicates count only when both rows have an amount. A type repeated on an
                    ' empty row passes here and is cleared below.
                    If AmountValue(i) <> 0 And AmountValue(j) <> 0 And m_NP_ID(i) = m_NP_ID(j) Then
                        MessageBox.Show("Način plaćanja """ & m_NP_NAZIV(i) & """ je odabran više puta!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                Next
            Next
            ' The sum must match Fisk_total to the cent, because Ostatak rounds to 2 decimals.
            If Ostatak() <> 0 Then
                MessageBox.Show("Zbroj iznosa mora biti jednak ukupnom iznosu računa (" & DoubleToString(m_Bill.Fisk_total) & ")." & vbNewLine &
                                "Neraspoređeno: " & DoubleToString(Ostatak()), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            For i As Integer = 0 To 2
                ' A type picked for a row with no amount is dropped, so the bill never stores a
                ' type with a zero total.
                If AmountValue(i) = 0 Then
                    m_NP_ID(i) = 0
                    m_NP_NAZIV(i) = ""
                End If
            Next
            m_Bill.BL_NP1_ID = m_NP_ID(0) : m_Bill.BL_NP1_NAZIV = m_NP_NAZIV(0) : m_Bill.BL_TOTAL1 = AmountValue(0)
            m_Bill.BL_NP2_ID = m_NP_ID(1) : m_Bill.BL_NP2_NAZIV = m_NP_NAZIV(1) : m_Bill.BL_TOTAL2 = AmountValue(1)
            m_Bill.BL_NP3_ID = m_NP_ID(2) : m_Bill.BL_NP3_NAZIV = m_NP_NAZIV(2) : m_Bill.BL_TOTAL3 = AmountValue(2)
            DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub frm_FIN_PaymentTypeMulty_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
    End Sub

End Class
