' Loads the finance settings held in G_Postavke_DB into this admin form, switches the form between
' new, view and edit layouts, and copies edited values back into m_Postavke. LoadControls binds
' the tax combo to the tax group list. LoadData forces the view layout through SetMode(2), then
' sets both a checkbox and a DA/NE label for each yes/no setting. SetData reads the checkboxes,
' numeric field and combos back. The view layout hides the checkboxes and shows the labels, so
' each value stays visible in either layout. The public routines other than SetGUI_ReadOnlyMode
' catch their own exceptions and show the message instead of passing them up.
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

Partial Public Class frm_ADMIN_SYSTEM_FINANCE_orig
    Inherits Form

    ''' <summary>
    ''' Reports whether the form's input may be saved. Nothing in the body sets the result to False,
    ''' so it returns True unless an exception is raised, in which case the error is shown and False
    ''' is returned.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            ValidateFields = True
            Dim InfoMessage As String = ""

            ' Shows the collected message only when validation has failed and the message is not
            ' empty.
            If Not ValidateFields And InfoMessage <> "" Then
                MessageBox.Show(InfoMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Mode codes handled here: 3 is new (text boxes cleared, edit layout), 2 is view (read-only
    ''' layout) and 1 is edit (edit layout with Cancel enabled). Any other value only stores the
    ''' mode and reloads the settings, leaving the layout as it was.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        ' Stored before the Try block, so the mode is recorded even if reloading the settings
        ' below throws.
        m_mode = mode
        Try
            ' Runs for every mode, before the layout is switched.
            Load_Postavke_FINANCE(False)

            If mode = 3 Then
                'Novi
                ClearAllTextBoxes()
                SetGUI_EditMode()
                ' Cancel stays disabled in new and view mode; only mode 1 enables it.
                btnCancel.Enabled = False

            ElseIf mode = 2 Then
                'Prikaz
                SetGUI_ReadOnlyMode()
                btnCancel.Enabled = False

            ElseIf mode = 1 Then
                'Izmjena editiranje
                SetGUI_EditMode()
                btnCancel.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the form from G_Postavke_DB. SetMode(2) runs first, so the form opens in the read-only
    ''' layout whose DA/NE labels are filled below. The matching checkboxes are set as well, so that
    ''' switching to edit mode shows the same values without reloading.
    ''' </summary>
    Public Sub LoadData()
        Try
            SetMode(2)

            ' m_Postavke is the object SetData later writes the edited values into.
            m_Postavke = G_Postavke_DB

            ' Warehouse, bill type and path values are shown only as label text; SetData does not
            ' read them back.
            lblSkladisteVP.Text = G_VP_SKLADISTE.NAZIV
            lblBillType.Text = G_Postavke_DB.BILL_VRSTA_NAZIV
            lbl_FIN_BillPath.Text = G_Postavke_DB.FIN_BILL_PATH
            lbl_FIN_OfferPath.Text = G_Postavke_DB.FIN_OFFER_PATH
            lblFIN_SO_DOC_PATH.Text = G_Postavke_DB.FIN_SO_DOC_PATH
            lblFIN_ARTICALS_PATH.Text = G_Postavke_DB.FIN_ARTICALS_PATH
            lblFIN_URA_PATH.Text = G_Postavke_DB.FIN_URA_PATH

            ' Each yes/no setting follows the same pattern: the checkbox gets the stored value for
            ' edit mode, and the label reads DA when the value is True and NE otherwise for view
            ' mode. For example, FIN_SO_LABEL_CHANGE = False leaves the box unchecked and the
            ' label reading NE.
            cbFIN_SO_LABEL_CHANGE.Checked = G_Postavke_DB.FIN_SO_LABEL_CHANGE
            If G_Postavke_DB.FIN_SO_LABEL_CHANGE = True Then
                lblFIN_SO_LABEL_CHANGE.Text = "DA"
            Else
                lblFIN_SO_LABEL_CHANGE.Text = "NE"
            End If

            cbFIN_STOP_TRANSACTION_WITHOUT_DELAY.Checked = G_Postavke_DB.FIN_STOP_TRANSACTION_WITHOUT_DELAY
            If G_Postavke_DB.FIN_STOP_TRANSACTION_WITHOUT_DELAY = True Then
                lblFIN_STOP_TRANSACTION_WITHOUT_DELAY.Text = "DA"
            Else
                lblFIN_STOP_TRANSACTION_WITHOUT_DELAY.Text = "NE"
            End If

            cbFIN_FOOL_EUR_BILL.Checked = G_Postavke_DB.FIN_FOOL_EUR_BILL
            If G_Postavke_DB.FIN_FOOL_EUR_BILL = True Then
                lblFIN_FOOL_EUR_BILL.Text = "DA"
            Else
                lblFIN_FOOL_EUR_BILL.Text = "NE"
            End If

            cbFIN_BILL_COMPANY_MANDATORY.Checked = G_Postavke_DB.FIN_BILL_COMPANY_MANDATORY
            If G_Postavke_DB.FIN_BILL_COMPANY_MANDATORY = True Then
                lblFIN_BILL_COMPANY_MANDATORY.Text = "DA"
            Else
                lblFIN_BILL_COMPANY_MANDATORY.Text = "NE"
            End If

            cbFIN_ARTICLI_STANJE.Checked = G_Postavke_DB.FIN_ARTICLI_STANJE
            If G_Postavke_DB.FIN_ARTICLI_STANJE = True Then
                lblFIN_ARTICLI_STANJE.Text = "DA"
            Else
                lblFIN_ARTICLI_STANJE.Text = "NE"
            End If

            cbAutoBlagajna.Checked = G_Postavke_DB.FIN_AUTO_BLAGAJNA
            If G_Postavke_DB.FIN_AUTO_BLAGAJNA = True Then
                lblAutoBlagajna.Text = "DA"
            Else
                lblAutoBlagajna.Text = "NE"
            End If

            cbFIN_HAVE_RACUN_OTPREMNICA.Checked = G_Postavke_DB.FIN_HAVE_RACUN_OTPREMNICA
            If G_Postavke_DB.FIN_HAVE_RACUN_OTPREMNICA = True Then
                lblFIN_HAVE_RACUN_OTPREMNICA.Text = "DA"
            Else
                lblFIN_HAVE_RACUN_OTPREMNICA.Text = "NE"
            End If

            cbFIN_PRINT_OFFER_USER_CREATED.Checked = G_Postavke_DB.FIN_PRINT_OFFER_USER_CREATED
            If G_Postavke_DB.FIN_PRINT_OFFER_USER_CREATED = True Then
                lblFIN_PRINT_OFFER_USER_CREATED.Text = "DA"
            Else
                lblFIN_PRINT_OFFER_USER_CREATED.Text = "NE"
            End If

            cbFIN_IS_IN_PDV.Checked = G_Postavke_DB.FIN_IS_IN_PDV
            If G_Postavke_DB.FIN_IS_IN_PDV = True Then
                lblFIN_IS_IN_PDV.Text = "DA"
            Else
                lblFIN_IS_IN_PDV.Text = "NE"
            End If

            cbFIN_IS_OBRACUN_PO_NAPLATI.Checked = G_Postavke_DB.FIN_IS_OBRACUN_PO_NAPLATI
            If G_Postavke_DB.FIN_IS_OBRACUN_PO_NAPLATI = True Then
                lblFIN_IS_OBRACUN_PO_NAPLATI.Text = "DA"
            Else
                lblFIN_IS_OBRACUN_PO_NAPLATI.Text = "NE"
            End If

            cbFIN_HAVE_SELLER_ORDERS.Checked = G_Postavke_DB.FIN_HAVE_SELLER_ORDERS
            If G_Postavke_DB.FIN_HAVE_SELLER_ORDERS = True Then
                lblFIN_HAVE_SELLER_ORDERS.Text = "DA"
            Else
                lblFIN_HAVE_SELLER_ORDERS.Text = "NE"
            End If

            cbFIN_PriceChange.Checked = G_Postavke_DB.FIN_ALLOW_PRICE_CHANGE
            If G_Postavke_DB.FIN_ALLOW_PRICE_CHANGE = True Then
                lblFIN_PriceChange.Text = "DA"
            Else
                lblFIN_PriceChange.Text = "NE"
            End If

            cbFIN_ALLOW_SO_DELETE.Checked = G_Postavke_DB.FIN_ALLOW_SO_DELETE
            If G_Postavke_DB.FIN_ALLOW_SO_DELETE = True Then
                lblFIN_ALLOW_SO_DELETE.Text = "DA"
            Else
                lblFIN_ALLOW_SO_DELETE.Text = "NE"
            End If

            cbFIN_SO_CHECK_DOST_FACT.Checked = G_Postavke_DB.FIN_SO_CHECK_DOST_FACT
            If G_Postavke_DB.FIN_SO_CHECK_DOST_FACT = True Then
                lblFIN_SO_CHECK_DOST_FACT.Text = "DA"
            Else
                lblFIN_SO_CHECK_DOST_FACT.Text = "NE"
            End If

            cbFIN_ALLOW_OFFER_CHANGE.Checked = G_Postavke_DB.FIN_ALLOW_OFFER_CHANGE
            If G_Postavke_DB.FIN_ALLOW_OFFER_CHANGE = True Then
                lblFIN_ALLOW_OFFER_CHANGE.Text = "DA"
            Else
                lblFIN_ALLOW_OFFER_CHANGE.Text = "NE"
            End If

            cbIspisSifre_RN.Checked = G_Postavke_DB.SET_SIFRA_ISPIS
            If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                lblIspisSifre_RN.Text = "DA"
            Else
                lblIspisSifre_RN.Text = "NE"
            End If

            cbIspisSifre_PON.Checked = G_Postavke_DB.SET_SIFRA_ISPIS_PON
            If G_Postavke_DB.SET_SIFRA_ISPIS_PON = True Then
                lblIspisSifre_PON.Text = "DA"
            Else
                lblIspisSifre_PON.Text = "NE"
            End If

            cbFIN_AUTO_RABAT.Checked = G_Postavke_DB.FIN_AUTO_RABAT
            If G_Postavke_DB.FIN_AUTO_RABAT = True Then
                lblFIN_AUTO_RABAT.Text = "DA"
            Else
                lblFIN_AUTO_RABAT.Text = "NE"
            End If

            ' FIN_BILL_VALUTA goes straight into the numeric editor, and SetData copies it back
            ' from numBillValuta.Value.
            numBillValuta.Value = G_Postavke_DB.FIN_BILL_VALUTA

            Dim tmpimage As Image = Nothing
            Byte2Image(tmpimage, G_Postavke_DB.COMPANY_LOGO)

            ' FIN_FISKAL_ACTIVE has only a label here, with no checkbox, and SetData does not
            ' write it, so this form displays it but cannot change it.
            If G_Postavke_DB.FIN_FISKAL_ACTIVE = True Then
                lblFIN_FISKAL_ACTIVE.Text = "DA"
            Else
                lblFIN_FISKAL_ACTIVE.Text = "NE"
            End If

            cbFIN_BILL_COMPANY_CHECK.Checked = G_Postavke_DB.FIN_BILL_COMPANY_CHECK
            If G_Postavke_DB.FIN_BILL_COMPANY_CHECK = True Then
                lblFIN_BILL_COMPANY_CHECK.Text = "DA"
            Else
                lblFIN_BILL_COMPANY_CHECK.Text = "NE"
            End If

            ' The price level is restored by position, so the stored index must match the order of
            ' the items in cmbNivoCijena.
            cmbNivoCijena.SelectedIndex = G_Postavke_DB.FIN_CIJENE_NIVO_INDEX
            ' Selects the tax whose value equals DEFAULT_TAX_ID. A match can only be found once
            ' LoadControls has bound cmbTAX. If several items match, the last one stays selected;
            ' if none match, the selection is left unchanged.
            For i As Integer = 0 To cmbTAX.Items.Count - 1
                If cmbTAX.Items.Item(i).DataValue = G_Postavke_DB.DEFAULT_TAX_ID Then
                    cmbTAX.SelectedIndex = i
                End If
            Next

            cbFIN_CHECK_STANJE_VP.Checked = G_Postavke_DB.FIN_CHECK_STANJE_VP
            If G_Postavke_DB.FIN_CHECK_STANJE_VP = True Then
                lblFIN_CHECK_STANJE_VP.Text = "DA"
            Else
                lblFIN_CHECK_STANJE_VP.Text = "NE"
            End If

            cbFIN_AUTO_RABAT_INFO.Checked = G_Postavke_DB.FIN_AUTO_RABAT_INFO
            If G_Postavke_DB.FIN_AUTO_RABAT_INFO = True Then
                lblFIN_AUTO_RABAT_INFO.Text = "DA"
            Else
                lblFIN_AUTO_RABAT_INFO.Text = "NE"
            End If

            cbFIN_AUTO_RABAT_OTPREMNICE_FACTURE.Checked = G_Postavke_DB.FIN_AUTO_RABAT_OTPREMNICE_FACTURE
            If G_Postavke_DB.FIN_AUTO_RABAT_OTPREMNICE_FACTURE = True Then
                lblFIN_AUTO_RABAT_OTPREMNICE_FACTURE.Text = "DA"
            Else
                lblFIN_AUTO_RABAT_OTPREMNICE_FACTURE.Text = "NE"
            End If

            ' FIN_HAVE_CJENICI, like the fiscal flag, is display-only on this form.
            If G_Postavke_DB.FIN_HAVE_CJENICI = True Then
                lblFIN_HAVE_CJENICI.Text = "DA"
            Else
                lblFIN_HAVE_CJENICI.Text = "NE"
            End If

            cbFIN_AUTO_DEBT_ON_BILL.Checked = G_Postavke_DB.FIN_AUTO_DEBT_ON_BILL
            If G_Postavke_DB.FIN_AUTO_DEBT_ON_BILL = True Then
                lblFIN_AUTO_DEBT_ON_BILL.Text = "DA"
            Else
                lblFIN_AUTO_DEBT_ON_BILL.Text = "NE"
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the checkbox, numeric and combo values into m_Postavke. The paths, bill type,
    ''' warehouse, FIN_FISKAL_ACTIVE and FIN_HAVE_CJENICI are not written. The assignments run in
    ''' order, so an exception partway through leaves the earlier fields updated and the later ones
    ''' untouched.
    ''' </summary>
    Public Sub SetData()
        Try
            m_Postavke.FIN_ARTICLI_STANJE = cbFIN_ARTICLI_STANJE.Checked
            m_Postavke.FIN_AUTO_BLAGAJNA = cbAutoBlagajna.Checked
            m_Postavke.FIN_ALLOW_PRICE_CHANGE = cbFIN_PriceChange.Checked
            m_Postavke.FIN_ALLOW_OFFER_CHANGE = cbFIN_ALLOW_OFFER_CHANGE.Checked
            m_Postavke.FIN_ALLOW_SO_DELETE = cbFIN_ALLOW_SO_DELETE.Checked
            m_Postavke.FIN_SO_CHECK_DOST_FACT = cbFIN_SO_CHECK_DOST_FACT.Checked

            m_Postavke.SET_SIFRA_ISPIS = cbIspisSifre_RN.Checked
            m_Postavke.SET_SIFRA_ISPIS_PON = cbIspisSifre_PON.Checked
            m_Postavke.FIN_HAVE_RACUN_OTPREMNICA = cbFIN_HAVE_RACUN_OTPREMNICA.Checked
            m_Postavke.FIN_HAVE_SELLER_ORDERS = cbFIN_HAVE_SELLER_ORDERS.Checked
            m_Postavke.FIN_BILL_VALUTA = numBillValuta.Value
            m_Postavke.FIN_PRINT_OFFER_USER_CREATED = cbFIN_PRINT_OFFER_USER_CREATED.Checked
            m_Postavke.FIN_IS_IN_PDV = cbFIN_IS_IN_PDV.Checked
            m_Postavke.FIN_IS_OBRACUN_PO_NAPLATI = cbFIN_IS_OBRACUN_PO_NAPLATI.Checked
            ' Saved as the position in the combo, the same form LoadData uses to restore it.
            m_Postavke.FIN_CIJENE_NIVO_INDEX = cmbNivoCijena.SelectedIndex
            ' SelectedItem is Nothing when no tax is selected, which raises an exception here. The
            ' exception is caught below, and the fields from FIN_BILL_COMPANY_MANDATORY onward are
            ' then not saved.
            m_Postavke.DEFAULT_TAX_ID = cmbTAX.SelectedItem.DataValue

            m_Postavke.FIN_BILL_COMPANY_MANDATORY = cbFIN_BILL_COMPANY_MANDATORY.Checked
            m_Postavke.FIN_BILL_COMPANY_CHECK = cbFIN_BILL_COMPANY_CHECK.Checked

            m_Postavke.FIN_SO_LABEL_CHANGE = cbFIN_SO_LABEL_CHANGE.Checked
            m_Postavke.FIN_AUTO_RABAT = cbFIN_AUTO_RABAT.Checked
            m_Postavke.FIN_STOP_TRANSACTION_WITHOUT_DELAY = cbFIN_STOP_TRANSACTION_WITHOUT_DELAY.Checked
            m_Postavke.FIN_FOOL_EUR_BILL = cbFIN_FOOL_EUR_BILL.Checked
            m_Postavke.FIN_CHECK_STANJE_VP = cbFIN_CHECK_STANJE_VP.Checked
            m_Postavke.FIN_AUTO_RABAT_INFO = cbFIN_AUTO_RABAT_INFO.Checked
            m_Postavke.FIN_AUTO_RABAT_OTPREMNICE_FACTURE = cbFIN_AUTO_RABAT_OTPREMNICE_FACTURE.Checked
            m_Postavke.FIN_AUTO_DEBT_ON_BILL = cbFIN_AUTO_DEBT_ON_BILL.Checked

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Binds cmbTAX to the shared tax group list and selects the default tax. It must run before
    ''' LoadData for the tax selection there to find any items.
    ''' </summary>
    Public Sub LoadControls()
        Try
            Dim i As Integer
            ' The tax list is loaded once into G_TaxGroups and reused on later calls.
            If G_TaxGroups Is Nothing Then
                GetAllTaxes()
            End If
            cmbTAX.DataSource = G_TaxGroups
            ' Items show TAX_NAME and carry TAX_ID as DataValue, which is what the selection loop
            ' compares and what SetData stores.
            cmbTAX.DisplayMember = "TAX_NAME"
            cmbTAX.ValueMember = "TAX_ID"

            For i = 0 To cmbTAX.Items.Count - 1
                If cmbTAX.Items.Item(i).DataValue = G_Postavke_DB.DEFAULT_TAX_ID Then
                    cmbTAX.SelectedIndex = i
                End If
            Next

        Catch ex As Exception
            ' Errors here go through SHOW_EXCEPTION_MESSAGE rather than the message box used
            ' elsewhere in the form.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Switches to the view layout. Unlike the other routines it has no error handling, so an
    ''' exception reaches the caller, which SetMode catches.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()

        ' Focus moves to Close, which stays visible, before Save and Cancel are hidden.
        Me.ActiveControl = btnClose
        CancelToolStripMenuItem.Enabled = False

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True

        ' The picker buttons for bill type and warehouse are hidden, so those values cannot be
        ' changed in this layout.
        btnListBillType.Visible = False
        btnListSkladistaVP.Visible = False

        SET_GUI_COMBO(cmbNivoCijena, False, False)
        SET_GUI_COMBO(cmbTAX, False, False)

        ' ReadOnly blocks typing and Increment 0 makes the spin buttons add nothing, so the value
        ' cannot change.
        numBillValuta.ReadOnly = True
        numBillValuta.Increment = 0
        numBillValuta.BackColor = Var_Color_Mode_ReadOnly

        ' Each yes/no setting swaps its checkbox for the DA/NE label; the pairs are the same ones
        ' LoadData fills.
        cbFIN_BILL_COMPANY_MANDATORY.Visible = False
        lblFIN_BILL_COMPANY_MANDATORY.Visible = True

        cbFIN_SO_LABEL_CHANGE.Visible = False
        lblFIN_SO_LABEL_CHANGE.Visible = True

        cbFIN_ARTICLI_STANJE.Visible = False
        lblFIN_ARTICLI_STANJE.Visible = True

        cbAutoBlagajna.Visible = False
        lblAutoBlagajna.Visible = True

        cbFIN_PriceChange.Visible = False
        lblFIN_PriceChange.Visible = True

        cbFIN_ALLOW_SO_DELETE.Visible = False
        lblFIN_ALLOW_SO_DELETE.Visible = True

        cbFIN_SO_CHECK_DOST_FACT.Visible = False
        lblFIN_SO_CHECK_DOST_FACT.Visible = True

        cbFIN_HAVE_SELLER_ORDERS.Visible = False
        lblFIN_HAVE_SELLER_ORDERS.Visible = True

        cbFIN_PRINT_OFFER_USER_CREATED.Visible = False
        lblFIN_PRINT_OFFER_USER_CREATED.Visible = True

        cbFIN_IS_IN_PDV.Visible = False
        lblFIN_IS_IN_PDV.Visible = True

        cbFIN_IS_OBRACUN_PO_NAPLATI.Visible = False
        lblFIN_IS_OBRACUN_PO_NAPLATI.Visible = True
        cbFIN_HAVE_RACUN_OTPREMNICA.Visible = False
        lblFIN_HAVE_RACUN_OTPREMNICA.Visible = True

        cbIspisSifre_RN.Visible = False
        lblIspisSifre_RN.Visible = True
        cbIspisSifre_PON.Visible = False
        lblIspisSifre_PON.Visible = True

        cbFIN_ALLOW_OFFER_CHANGE.Visible = False
        lblFIN_ALLOW_OFFER_CHANGE.Visible = True

        cbFIN_STOP_TRANSACTION_WITHOUT_DELAY.Visible = False
        lblFIN_STOP_TRANSACTION_WITHOUT_DELAY.Visible = True

        cbFIN_FOOL_EUR_BILL.Visible = False
        lblFIN_FOOL_EUR_BILL.Visible = True
        cbFIN_AUTO_RABAT.Visible = False
        lblFIN_AUTO_RABAT.Visible = True

        cbFIN_BILL_COMPANY_CHECK.Visible = False
        lblFIN_BILL_COMPANY_CHECK.Visible = True

        cbFIN_CHECK_STANJE_VP.Visible = False
        lblFIN_CHECK_STANJE_VP.Visible = True

        cbFIN_AUTO_RABAT_INFO.Visible = False
        lblFIN_AUTO_RABAT_INFO.Visible = True

        cbFIN_AUTO_RABAT_OTPREMNICE_FACTURE.Visible = False
        lblFIN_AUTO_RABAT_OTPREMNICE_FACTURE.Visible = True

        cbFIN_AUTO_DEBT_ON_BILL.Visible = False
        lblFIN_AUTO_DEBT_ON_BILL.Visible = True

        ' The path selection buttons are hidden, leaving the paths visible only as label text.
        btn_FIN_BillPath.Visible = False
        btn_FIN_OfferPath.Visible = False
        btnFIN_SO_DOC_PATH.Visible = False
        btnFIN_ARTICALS_PATH.Visible = False
        btnFIN_URA_PATH.Visible = False
    End Sub

End Class
