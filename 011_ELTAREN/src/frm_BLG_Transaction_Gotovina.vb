' Edits one cash transaction held in m_Transaction. The constructor makes a new pay-in of type 2
' at the local cash desk, and LoadData or LoadClanskaIskaznica can replace or fill it before the
' form is shown. ShowData copies the object to the controls. btnSave_Click checks the amount and
' the cash desk, copies the controls back, and then updates a stored transaction (ID > 0) or
' inserts a new one. IsChanged tells the caller whether a save or delete happened.
Imports DRATATO

''' <summary>
''' Cash desk transaction (FIN_Transaction of type 2): pay-in or pay-out of cash at the local cash desk
''' (G_Postavke_LOCAL.BLAGAJNA_ID). LoadData opens a saved one, LoadClanskaIskaznica prepares the pay-in of a
''' membership card's charges. Spremi inserts or updates; IsChanged tells the caller something was stored.
''' </summary>
Public Class frm_BLG_Transaction_Gotovina

    ''' <summary>
    ''' Public, so the caller can read the stored transaction after the form closes.
    ''' </summary>
    Public m_Transaction As FIN_Transaction
    Public IsChanged As Boolean = False

    Public Sub New()
        InitializeComponent()
        m_Transaction = New FIN_Transaction
        m_Transaction.TIP_ID = 2
        m_Transaction.IS_UPLATA = True
        ' Both dates start at now; a save later sets IZVOD_DATUM equal to DATE_VALUTA.
        m_Transaction.DATE_VALUTA = Now
        m_Transaction.IZVOD_DATUM = Now
        m_Transaction.BLAGAJNA_ID = G_Postavke_LOCAL.BLAGAJNA_ID
        m_Transaction.BLAGAJNA = G_Postavke_LOCAL.BLAGAJNA
        neIznos.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        ' The mask allows up to 9 integer digits and 2 decimals.
        neIznos.MaskInput = "{double:9.2}"
        ShowData()
    End Sub

    ''' <summary>
    ''' The transaction is replaced whole; the constructor's cash desk does not apply to it, except
    ''' that a save fills BLAGAJNA_ID when it is 0.
    ''' </summary>
    Public Sub LoadData(ByVal oTransaction As FIN_Transaction)
        m_Transaction = oTransaction
        ShowData()
    End Sub

    ''' <summary>A new pay-in of a membership card's charges: the card's contact and company, the text and the total.</summary>
    Public Sub LoadClanskaIskaznica(ByVal oCard As MEM_MembershipCard, ByVal sOpis As String, ByVal dIznos As Double)
        ' Fills the current m_Transaction and always makes it a pay-in, whatever it was before.
        m_Transaction.IS_UPLATA = True
        m_Transaction.IZNOS = dIznos
        m_Transaction.OPIS_TRANSAKCIJE = sOpis
        m_Transaction.CONTACT_ID = oCard.CONTACT_ID
        m_Transaction.CONTACT_NAME = oCard.ContactName
        m_Transaction.COMPANY_ID = oCard.COMPANY_ID
        m_Transaction.COMPANY_NAME = oCard.CompanyName
        ShowData()
    End Sub

    Private Sub ShowData()
        With m_Transaction
            ' Shows the transaction label when one is set, otherwise the pay-in or pay-out number.
            lblLabel.Text = If(.TR_LABEL <> "", .TR_LABEL, .BLABAJNA_BROJ_UPLATE_ISPLATE)
            lblBlagajna.Text = .BLAGAJNA
            ' An unset date (Date.MinValue) is shown as now.
            dtDatum.Value = If(.DATE_VALUTA = Date.MinValue, Now, .DATE_VALUTA)
            cbUplata.Checked = .IS_UPLATA
            cbIsplata.Checked = Not .IS_UPLATA
            neIznos.Value = .IZNOS
            ' Shows the company name, or the contact name when there is no company.
            lblCompany.Text = If(.COMPANY_NAME <> "", .COMPANY_NAME, .CONTACT_NAME)
            txtOpis.Text = .OPIS_TRANSAKCIJE
            ' Delete is possible only for a transaction that has been stored.
            btnDelete.Enabled = .ID > 0
        End With
    End Sub

    ''' <summary>
    ''' The two boxes keep each other opposite. CheckedChanged fires only when the value changes, so
    ''' the pair settles after one step: checking cbIsplata clears cbUplata, whose handler sets
    ''' cbIsplata to True, which it already is.
    ''' </summary>
    Private Sub cbUplata_CheckedChanged(sender As Object, e As EventArgs) Handles cbUplata.CheckedChanged
        cbIsplata.Checked = Not cbUplata.Checked
    End Sub

    Private Sub cbIsplata_CheckedChanged(sender As Object, e As EventArgs) Handles cbIsplata.CheckedChanged
        cbUplata.Checked = Not cbIsplata.Checked
    End Sub

    Private Sub btnCompany_Click(sender As Object, e As EventArgs) Handles btnCompany.Click
        Try
            Dim frm As New DRATATO.frm_BASE_CompanyList(1, True, False)
            If frm.ShowDialog() = DialogResult.OK AndAlso frm.CHOSED_COMPANY_ID > 0 Then
                m_Transaction.COMPANY_ID = frm.CHOSED_COMPANY_ID
                m_Transaction.COMPANY_NAME = frm.CHOSED_COMPANY_NAME
                lblCompany.Text = frm.CHOSED_COMPANY_NAME
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Dim dIznos As Double = CDbl(neIznos.Value)
            ' Zero and negative amounts are refused; the direction comes from the check boxes, not
            ' from the sign.
            If dIznos <= 0 Then
                MessageBox.Show("Iznos mora biti veći od 0!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Stops only when neither the transaction nor the local settings name a cash desk.
            If m_Transaction.BLAGAJNA_ID = 0 AndAlso G_Postavke_LOCAL.BLAGAJNA_ID = 0 Then
                MessageBox.Show("Nije odabrana blagajna (lokalne postavke)!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            With m_Transaction
                ' The type is forced to 2 on every save, including for loaded transactions.
                .TIP_ID = 2
                If .BLAGAJNA_ID = 0 Then .BLAGAJNA_ID = G_Postavke_LOCAL.BLAGAJNA_ID
                .IS_UPLATA = cbUplata.Checked
                .IZNOS = dIznos
                .DATE_VALUTA = CDate(dtDatum.Value)
                .IZVOD_DATUM = .DATE_VALUTA
                .OPIS_TRANSAKCIJE = txtOpis.Text
                If .ID > 0 Then .Update() Else .Insert()
            End With
            IsChanged = True
            ShowData()
            ' Setting DialogResult closes the modal form with OK.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            If m_Transaction.ID = 0 Then Exit Sub
            If MessageBox.Show("Obrisati transakciju?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
            m_Transaction.Delete()
            IsChanged = True
            ' After a delete, the caller learns of the change from IsChanged, not from the dialog
            ' result.
            Me.Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        panTop.BackColor = Var_Color_PanelBackground
        panBottom.BackColor = Var_Color_PanelBackground
    End Sub

End Class
