''' <summary>
''' Other cost of a travel order (PN_Trosak type 3): description, amount, currency and rate; the total in the home
''' currency (TOTAL_IZNOS) is amount x rate. SetMode(3)+SetPN opens a new one, LoadData a stored one.
''' </summary>
Public Class frm_PN_TrosOstalo

    ''' <summary>
    ''' The type is set on a new cost in SetMode and again in Save, so a cost opened with LoadData
    ''' is also saved as type 3.
    ''' </summary>
    Private Const TIP As Integer = 3
    ''' <summary>
    ''' Set only after Update or Insert, just before closing, so the caller can tell whether
    ''' anything was saved.
    ''' </summary>
    Public ISChanged As Boolean = False
    Private m_mode As Integer
    Private m_Trosak As New PN_Trosak

    ''' <summary>3 opens a new cost of the order given with SetPN.</summary>
    Public Sub SetMode(ByVal iMode As Integer)
        m_mode = iMode
        If m_mode = 3 Then
            m_Trosak = New PN_Trosak
            m_Trosak.TIP_ID = TIP
            ' A new cost starts at rate 1, i.e. the home currency.
            m_Trosak.TECAJ = 1
            LoadControls()
        End If
    End Sub

    ''' <summary>
    ''' Must follow SetMode(3), because SetMode replaces m_Trosak and would drop the PN_ID set here.
    ''' </summary>
    Public Sub SetPN(ByVal oPutniNalog As PN_PutniNalog)
        m_Trosak.PN_ID = oPutniNalog.ID
        SetFromPN(oPutniNalog)
        LoadControls()
    End Sub

    Public Sub LoadData(ByVal oTrosak As PN_Trosak)
        m_mode = 2
        m_Trosak = oTrosak
        LoadControls()
    End Sub

    Private Function ReadNumber(ByVal oBox As Control, ByVal sName As String, ByRef dValue As Double, ByVal bPositive As Boolean) As Boolean
        ' Negative numbers are always refused, and zero is refused when bPositive is True. For
        ' example, "0" for Iznos is refused, and focus goes back to that box.
        If Not Double.TryParse(oBox.Text, dValue) OrElse dValue < 0 OrElse (bPositive AndAlso dValue = 0) Then
            MessageBox.Show(sName & ": upišite broj" & If(bPositive, " veći od nule.", "."), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            oBox.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub Save()
        ' A cost of an unsaved order, with no positive PN_ID, is refused, and the form stays open.
        If m_Trosak.PN_ID <= 0 Then
            MessageBox.Show("Putni nalog nije snimljen.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        m_Trosak.TIP_ID = TIP
        ' A positive ID updates the stored cost; otherwise the cost is inserted as new.
        If m_Trosak.ID > 0 Then m_Trosak.Update() Else m_Trosak.Insert()
        ISChanged = True
        Me.Close()
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
    End Sub

    ''' <summary>
    ''' Other costs take nothing from the order.
    ''' </summary>
    Private Sub SetFromPN(ByVal oPutniNalog As PN_PutniNalog)
    End Sub

    Private Sub LoadControls()
        ' The list button moves to the currency row, and the currency box is read-only, so the
        ' currency can be set only through that list.
        btnLista.Location = New Point(btnLista.Left, txtValuta.Top)
        txtValuta.ReadOnly = True
        txtOpis.Text = m_Trosak.OPIS_TROSKA
        txtIznos.Text = m_Trosak.IZNOS.ToString("#,##0.00")
        txtValuta.Text = m_Trosak.VALUTA
        ' A stored rate of 0 is shown as 1.
        txtTecaj.Text = If(m_Trosak.TECAJ = 0, 1, m_Trosak.TECAJ).ToString("#,##0.000000")
    End Sub

    Private Sub btnLista_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLista.Click
        Try
            Dim frm As New DRATATO.frm_BASE_ValutaLista_O(True)
            ' Only an OK with a positive currency id changes the currency.
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso frm.CHOSED_VALUTA_ID > 0 Then
                m_Trosak.VALUTA_ID = frm.CHOSED_VALUTA_ID
                m_Trosak.VALUTA = frm.CHOSED_VALUTA_NAME
                txtValuta.Text = frm.CHOSED_VALUTA_NAME
                ' The rate is replaced only when the list supplies a positive rate; otherwise the
                ' rate in the box stays.
                If frm.CHOSED_VALUTA_TECAJ > 0 Then txtTecaj.Text = frm.CHOSED_VALUTA_TECAJ.ToString("#,##0.000000")
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            Dim dIznos, dTecaj As Double
            If txtOpis.Text.Trim = "" Then
                MessageBox.Show("Upišite opis troška.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtOpis.Focus()
                Exit Sub
            End If
            ' OrElse stops at the first bad box, so the rate is checked only after the amount
            ' passes.
            If Not ReadNumber(txtIznos, "Iznos", dIznos, True) OrElse Not ReadNumber(txtTecaj, "Tečaj", dTecaj, True) Then Exit Sub
            m_Trosak.OPIS_TROSKA = txtOpis.Text.Trim
            m_Trosak.IZNOS = dIznos
            m_Trosak.TECAJ = dTecaj
            ' Total in the home currency, rounded to 2 places; for example, 100.00 × 7.5345 gives
            ' 753.45.
            m_Trosak.TOTAL_IZNOS = Math.Round(dIznos * dTecaj, 2)
            Save()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
