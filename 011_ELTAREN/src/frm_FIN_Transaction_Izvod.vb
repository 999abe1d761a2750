' Edits a bank statement transaction held in m_Transaction. LoadData fills the controls from it,
' and btnSave_Click writes them back before calling Update. The enabled buttons follow the
' CAN_EDIT flags: partial editing allows saving but not deleting. Closing entries are loaded from
' the database only for a stored transaction. Save and delete both set IsChanged and close the
' form; a failure shows the message and leaves the form open.
#Region "Imports"
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
#End Region

''' <summary>
''' Bank statement transaction (FIN_Transaction, TIP_ID 1), opened by ShowTransactionDetail: shows the statement and
''' the documents the payment closes, edits payer, amount, value date, models and description and saves them
''' (FIN_Transaction.Update) or deletes the transaction. IsChanged tells the caller to reload.
''' </summary>
Public Class frm_FIN_Transaction_Izvod

    Public IsChanged As Boolean = False
    Public m_Transaction As FIN_Transaction

    Public Sub LoadData(ByVal oTr As FIN_Transaction)
        m_Transaction = oTr
        lblIzvod.Text = "Izvod br. " & oTr.IZVOD_BROJ & " od " & oTr.IZVOD_DATUM.ToShortDateString & "  " & oTr.IZVOD_RACUN
        ' A company takes precedence over a contact; with neither, the label is blank.
        lblCompany.Text = If(oTr.COMPANY_ID > 0, "Firma: " & oTr.COMPANY_NAME, If(oTr.CONTACT_NAME <> "", "Kontakt: " & oTr.CONTACT_NAME, ""))
        chkUplata.Checked = oTr.IS_UPLATA
        txtNaziv.Text = oTr.NAZIV_DUZ_VJER
        txtRacun.Text = oTr.RACUN_DUZ_VJER
        txtIznos.Text = DoubleToString(oTr.IZNOS)
        ' Assigning a date before the picker's MinDate would throw, so an unset value date leaves
        ' the picker unchanged.
        If oTr.DATE_VALUTA > dtValuta.MinDate Then dtValuta.Value = oTr.DATE_VALUTA
        txtModelZad.Text = oTr.MODEL_ZADUZENJA
        txtModelOdob.Text = oTr.MODEL_ODOBRENJA
        txtOpis.Text = oTr.OPIS_TRANSAKCIJE
        ' Partial edit rights are enough to save.
        btnSave.Enabled = oTr.CAN_EDIT Or oTr.CAN_EDIT_PARTIAL
        btnDelete.Enabled = oTr.CAN_EDIT
        Me.Text = "Transakcija (izvod) " & oTr.TR_LABEL
        ' A transaction without a positive ID has no closing entries, so the grid stays unbound.
        If oTr.ID > 0 Then grdZatvaranja.DataSource = New DAL_DB_FINANCE(G_ConString).ZATVARANJA_Get_By_TransactionID(oTr.ID)
    End Sub

    Private Sub frm_FIN_Transaction_Izvod_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
    End Sub

    ''' <summary>Saves the edited fields; refuses an amount that is not a number above zero.</summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Dim dIznos As Double
            ' Parsed with the current culture; "0", "-5" and empty text are all refused before any
            ' field is touched.
            If Not Double.TryParse(txtIznos.Text.Trim, dIznos) OrElse dIznos <= 0 Then
                MessageBox.Show("Unesite ispravan iznos!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtIznos.Focus()
                Exit Sub
            End If
            With m_Transaction
                .IS_UPLATA = chkUplata.Checked
                .NAZIV_DUZ_VJER = txtNaziv.Text.Trim
                .RACUN_DUZ_VJER = txtRacun.Text.Trim
                ' Stored with two decimals, so 99.999 becomes 100.
                .IZNOS = Math.Round(dIznos, 2)
                .DATE_VALUTA = dtValuta.Value
                .MODEL_ZADUZENJA = txtModelZad.Text.Trim
                .MODEL_ODOBRENJA = txtModelOdob.Text.Trim
                .OPIS_TRANSAKCIJE = txtOpis.Text.Trim
                ' If Update throws, the object keeps the edited values but IsChanged stays False
                ' and the form stays open.
                .Update()
            End With
            IsChanged = True
            Me.Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            ' Any answer other than Yes leaves the transaction untouched.
            If MessageBox.Show("Obrisati transakciju?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
            m_Transaction.Delete()
            IsChanged = True
            Me.Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
