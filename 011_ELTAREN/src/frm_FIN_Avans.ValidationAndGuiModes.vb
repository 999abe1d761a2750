' Holds the validation and screen-mode logic of the advance-payment bill form; every member reads
' or writes the shared bill object m_Bill and the mode m_mode. SetMode stores the mode first,
' builds and pre-fills a new bill when adding, and then calls SetGUI_EditMode or
' SetGUI_ReadOnlyMode, which lock or unlock controls and resize labels around the picker buttons.
' ValidateFields runs before a save: it checks the bill and the date and amount controls in a
' fixed order, focuses the first offending control and reports it. The picker handlers copy the
' chosen company or contact into both m_Bill and its label, and the background worker writes the
' shown report to PDF on the form's thread.
Imports DRATATO
Partial Public Class frm_FIN_Avans
    Inherits System.Windows.Forms.Form

#Region "Validation & clear"
    ''' <summary>
    ''' Returns True only when every rule passes. The ElseIf chain stops at the first failing rule,
    ''' so only one message and one focused control come out of it; the company checks further down
    ''' run only if that chain passed. Any exception, such as a total that does not parse, is
    ''' reported and gives False.
    ''' </summary>
    Function ValidateFields() As Boolean
        Try
            Dim Validated As Boolean = True
            Dim errorText As String = ""

            ' A locked document sets no errorText, so the summary message at the end is not shown
            ' for this case.
            If IsDodumentLocked(m_Bill, False) Then
                dtDateDocument.Focus()
                Validated = False
            ElseIf m_Bill.USR_ID_FACTURED = 0 And varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE = False Then
                errorText = "Odaberite odgovornog korisnika!"
                btnListUsers.Focus()
                Validated = False
            ElseIf m_Bill.PAYMENT_TYPE_ID = 0 Then
                errorText = "Odaberite način plaćanja"
                btnListPaymentType.Focus()
                Validated = False

            ElseIf m_Bill.COMPANY_ID = 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" And G_Postavke_DB.FIN_BILL_COMPANY_MANDATORY = True Then
                errorText = "Odaberite partnera!"
                btnListComp.Focus()
                Validated = False
            ElseIf Check_DBNULL(dtDateDocument.Value) Is Nothing Then
                errorText = "Unesite datum naloga!"
                dtDateDocument.Focus()
                Validated = False
            ElseIf G_Postavke_DB.FIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY And m_Bill.PROFITNI_CENTAR_ID = 0 And G_Postavke_DB.FIN_HAVE_PROFITNI_CENTAR Then
                errorText = "Obavezan unos profitnog centra!"
                btnListProfitniCentri.Focus()
                Validated = False
            ElseIf Check_DBNULL(dtDateValuta.Value) Is Nothing Then
                errorText = "Unesite datum valjanosti naloga!"
                dtDateValuta.Focus()
                Validated = False
            ElseIf DateToMinHour(dtDateValuta.Value) < DateToMinHour(dtDateDocument.Value) Then
                errorText = "Datum valute ne može biti manji od datuma računa!"
                dtDateValuta.Focus()
                Validated = False
            ElseIf DateToMinHour(dtDateDelivered.Value) > DateToMinHour(dtDateDocument.Value) Then
                errorText = "Datum isporuke ne može biti veći od datuma računa!"
                dtDateDelivered.Focus()
                Validated = False
            ElseIf txtTOTAL.Text.Trim = "" And txtNETTO.Text.Trim = "" Then
                errorText = "Unesite iznos avansa!"
                txtTOTAL.Focus()
                Validated = False
            ElseIf Double.Parse(txtTOTAL.Text.Trim) = 0 Then
                errorText = "Unesite iznos avansa!"
                txtTOTAL.Focus()
                Validated = False
            ElseIf G_Postavke_DB.FIN_IS_IN_PDV = False And m_Bill.PDV <> 0 Then
                errorText = "Postavljeno da firma nije u sustavu pdv-a, a obračunat PDV!!!"
                txtDescription.Focus()
                Validated = False
            End If

            ' These checks look up the partner again by its ID, so they use the stored partner
            ' data and not only the name on the label.
            If m_Bill.COMPANY_ID > 0 And Validated Then
                Dim errText As String = ""
                'validate company
                Dim v_Company As New BASE_Company(m_Bill.COMPANY_ID, "")
                If G_Postavke_DB.FIN_BILL_COMPANY_CHECK Then
                    ' When the partner data is incomplete, the helper's own message is shown and
                    ' the partner card opens. errorText stays empty, so no second message follows.
                    If Not CheckCompanyData(errText, v_Company) Then
                        MessageBox.Show(errText, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ShowCompanyDetail(m_Bill.COMPANY_ID)
                        Validated = False
                    End If
                End If
                ' Example: SetMode gives a new bill BS_ID = BILL_VRSTA_ID. If a partner from
                ' another country is then chosen, this branch rejects the bill until another bill
                ' type is picked. A partner with an empty country skips the test.
                If v_Company.ADDRES_COUNTRY <> "" And v_Company.ADDRES_COUNTRY <> G_Postavke_DB.COMPANY.ADDRES_COUNTRY Then
                    If m_Bill.BS_ID = G_Postavke_DB.BILL_VRSTA_ID Then
                        errorText = "Firma nije tuzemna. Odaberite ispravnu vrstu računa!!"
                        btnBilSpec.Focus()
                        Validated = False
                    End If
                End If
            End If

            ' The summary message is shown only for rules that filled errorText.
            If Validated = False And errorText <> "" Then
                MessageBox.Show(errorText, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                SendKeys.Send("{ENTER}")
                ' If focus ended on the company label, its detail window is opened, just as a
                ' click on it would.
                If lblCompany.Focused Then
                    lblCompany_Click(Nothing, Nothing)
                End If
            End If

            Return Validated
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Clears the display labels and the description and resets the dates. It touches only
    ''' controls, not m_Bill, so SetMode replaces the bill separately.
    ''' </summary>
    Sub ClearControls()
        txtDescription.Text = ""
        lblBROJ_RACUNA.Text = ""
        lblPonuda.Text = ""
        lblUserCreated.Text = ""
        lblSellerOrder.Text = ""
        lblCompany.Text = ""
        lblContact.Text = ""
        lblDateCreated.Text = ""
        lblPaymentType.Text = ""
        lbl_RACUN_INFO.Text = ""
        dtDateDocument.Value = Now
        dtDateValuta.Value = Nothing
    End Sub
    Sub LoadControls()
        Try
            ' The tax table is loaded on first use, and the combo shows only rows whose
            ' TAX_PNP_VALUE is 0.
            If G_TaxGroups Is Nothing Then GetAllTaxes()
            Dim tax As New DataView(G_TaxGroups)
            tax.RowFilter = "TAX_PNP_VALUE=0"
            cmbTAX.DataSource = tax
            cmbTAX.DisplayMember = "TAX_NAME"
            cmbTAX.ValueMember = "TAX_ID"

            ' The default tax is preselected only if one is configured, and d_pdv is taken from
            ' that choice so later amount sums start from the default rate.
            If G_Postavke_DB.DEFAULT_TAX_ID > 0 Then
                cmbTAX.Value = G_Postavke_DB.DEFAULT_TAX_ID
                d_pdv = GetTaxValueByID(cmbTAX.Value)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "DataBinding"


    ''' <summary>
    ''' m_mode is set before anything else because SetGUI_EditMode branches on it. In change and
    ''' view modes m_Bill must already be loaded, since only add mode creates it here.
    ''' </summary>
    Sub SetMode(ByVal mode As Integer)
        m_mode = mode
        Try
            If mode = BaseFunctions.FormMode.mdAdd Then
                ClearControls()
                dtDateValuta.Value = Now
                ' The new bill must exist before SetGUI_EditMode runs, because that method asks
                ' m_Bill whether it is fiscalized.
                m_Bill = New FIN_Bill
                m_Bill.BS_ID = G_Postavke_DB.BILL_VRSTA_ID
                m_Bill.BL_VERSION = 1
                m_Bill.USR_ID_FACTURED = G_Korisnik_Logged.ID
                m_Bill.USR_ID_CREATED = G_Korisnik_Logged.ID
                m_Bill.TAX_ID_AVANS = G_Postavke_DB.DEFAULT_TAX_ID
                m_Bill.TAX_AVANS = G_Postavke_DB.DEFAULT_TAX
                lblUserFactured.Text = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME
                lblTitle.Text = "Unos računa za predujam"

                ' The payment type starts from the fiscalization configuration. The same
                ' configured value fills both Fisk_fis_np and the fiscal sign that ValidateFields
                ' checks against "T".
                lblPaymentType.Text = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA
                m_Bill.PAYMENT_TYPE = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA
                m_Bill.PAYMENT_TYPE_ID = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_ID
                m_Bill.Fisk_fis_np = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_PTF
                m_Bill.PAYMENT_TYPE_FISKAL_SIGN = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_PTF

                lblBilSpec.Text = m_Bill.BS_ISPIS
                SetGUI_EditMode()
                Set_PDV_label(G_Postavke_DB.DEFAULT_TAX)
                ' A locally configured default profit centre is applied only when its ID is
                ' positive.
                If G_Postavke_LOCAL.FIN_MT_ID_DEFAULT > 0 Then
                    m_Bill.PROFITNI_CENTAR_ID = G_Postavke_LOCAL.FIN_MT_ID_DEFAULT
                    lblProfitniCentar.Text = GetMjestaTroska_By_ID(G_Postavke_LOCAL.FIN_MT_ID_DEFAULT)
                End If

                ' Each new bill gets a fresh GUID for fiscalization, created once here and not
                ' when the bill is edited later.
                m_Bill.Fisk_uuid = System.Guid.NewGuid.ToString

            ElseIf mode = BaseFunctions.FormMode.mdChange Then
                SetGUI_EditMode()
            ElseIf mode = BaseFunctions.FormMode.mdView Then
                SetGUI_ReadOnlyMode()
            End If

            ' The tax combo's font is set again after every mode change, on top of whatever
            ' SET_GUI_COMBO applied.
            cmbTAX.Font = New Font("Tahoma", 14, FontStyle.Regular)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' In view mode the side panel pan4 is shown and the split container shrinks by its width plus
    ''' 5 pixels to make room. All picker buttons are hidden, so every value label widens to the
    ''' full lblBROJ_RACUNA width.
    ''' </summary>
    Sub SetGUI_ReadOnlyMode()
        Me.ActiveControl = btnClose
        CancelToolStripMenuItem.Enabled = False

        SplitContainer1.Size = New Size(panMain.Width - pan4.Width - 5, panMain.Height)
        pan4.Visible = True

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True

        txtNETTO.BackColor = Var_Color_Mode_ReadOnly
        txtNETTO.ReadOnly = True
        txtNETTO.Font = Var_Font_H1_Mode_ReadOnly

        SET_GUI_COMBO(cmbTAX, False, False)

        txtTOTAL.BackColor = Var_Color_Mode_ReadOnly
        txtTOTAL.ReadOnly = True
        txtTOTAL.Font = Var_Font_H1_Mode_ReadOnly

        txtPDV.BackColor = Var_Color_Mode_ReadOnly
        txtPDV.ReadOnly = True
        txtPDV.Font = Var_Font_H1_Mode_ReadOnly

        txtDescription.BorderStyle = BorderStyle.Fixed3D
        txtDescription.Font = Var_Font_Mode_ReadOnly
        txtDescription.BackColor = Var_Color_Mode_ReadOnly
        txtDescription.ReadOnly = True

        SET_GUI_TEXTBOX(txtParagon, False, False, False)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateDelivered, False)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateValuta, False)
        SET_GUI_TEXTBOX(txtPartnerNarudzbaBroj, False, False, False)
        SET_GUI_TEXTBOX(txtUGOVOR, False, False, False)
        SET_GUI_TEXTBOX(txtPROJEKT, False, False, False)

        btnListComp.Visible = False
        btnListContacts.Visible = False
        btnListUsers.Visible = False
        btnListPaymentType.Visible = False
        btnBilSpec.Visible = False
        btnListSO.Visible = False
        btnSNList.Visible = False
        btnListProfitniCentri.Visible = False
        btnListPON.Visible = False
        btnListBills.Visible = False

        lblPonuda.Width = lblBROJ_RACUNA.Width
        lblPaymentType.Width = lblBROJ_RACUNA.Width
        lblUserFactured.Width = lblBROJ_RACUNA.Width
        lblCompany.Width = lblBROJ_RACUNA.Width
        lblContact.Width = lblBROJ_RACUNA.Width
        lblBilSpec.Width = lblBROJ_RACUNA.Width
        lblServisniNalog.Width = lblBROJ_RACUNA.Width
        lblSellerOrder.Width = lblBROJ_RACUNA.Width
        lblProfitniCentar.Width = lblBROJ_RACUNA.Width
        lblBillPaidBy.Width = lblBROJ_RACUNA.Width
    End Sub
    ''' <summary>
    ''' Edit mode hides pan4 and gives the whole panel back to the split container. Labels next to
    ''' picker buttons are narrowed by the button width plus 5 pixels so the button fits beside
    ''' them.
    ''' </summary>
    Sub SetGUI_EditMode()
        Me.ActiveControl = txtTOTAL
        CancelToolStripMenuItem.Enabled = True

        SplitContainer1.Size = panMain.Size
        pan4.Visible = False

        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False

        txtDescription.BorderStyle = BorderStyle.Fixed3D
        txtDescription.Font = Var_Font_Mode_Edit
        txtDescription.BackColor = Var_Color_Mode_Edit
        txtDescription.ReadOnly = False

        SET_GUI_FORM_CALENDAR_COMBO(dtDateDelivered, True)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateValuta, True)

        ' The payment-type picker exists only while adding; on an existing bill the payment type
        ' is fixed and its label spans the full width.
        If m_mode = BaseFunctions.FormMode.mdAdd Then
            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False) 'datum dokumenta ostaje cjelog radnog dana read only
            btnListPaymentType.Visible = True
            lblPaymentType.Width = lblBROJ_RACUNA.Width - btnListComp.Width - 5
        Else
            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, True)
            btnListPaymentType.Visible = False
            lblPaymentType.Width = lblBROJ_RACUNA.Width
        End If

        btnListComp.Visible = True
        btnListContacts.Visible = True
        btnBilSpec.Visible = True
        btnListSO.Visible = True
        btnSNList.Visible = True
        btnListProfitniCentri.Visible = True
        btnListPON.Visible = True
        btnListBills.Visible = True

        lblPonuda.Width = lblBROJ_RACUNA.Width - btnListComp.Width - 5
        lblCompany.Width = lblBROJ_RACUNA.Width - btnListComp.Width - 5
        lblContact.Width = lblBROJ_RACUNA.Width - btnListComp.Width - 5
        lblBilSpec.Width = lblBROJ_RACUNA.Width - btnListComp.Width - 5
        lblServisniNalog.Width = lblBROJ_RACUNA.Width - btnListComp.Width - 5
        lblSellerOrder.Width = lblBROJ_RACUNA.Width - btnListComp.Width - 5
        lblProfitniCentar.Width = lblBROJ_RACUNA.Width - btnListComp.Width - 5
        lblBillPaidBy.Width = lblBROJ_RACUNA.Width - btnListComp.Width - 5

        SET_GUI_TEXTBOX(txtPartnerNarudzbaBroj, True, False, False)
        SET_GUI_TEXTBOX(txtUGOVOR, True, False, False)
        SET_GUI_TEXTBOX(txtPROJEKT, True, False, False)

        ' A bill that is already fiscalized keeps its amounts, tax, document date, paragon and
        ' invoicing user locked even in edit mode; only the other fields become editable.
        If m_Bill.IS_FISKAL1() Or m_Bill.IS_FISKAL2_ERN() Then
            btnListUsers.Visible = False
            lblUserFactured.Width = lblBROJ_RACUNA.Width

            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)

            txtNETTO.BackColor = Var_Color_Mode_ReadOnly
            txtNETTO.ReadOnly = True
            txtNETTO.Font = Var_Font_H1_Mode_ReadOnly

            txtPDV.BackColor = Var_Color_Mode_ReadOnly
            txtPDV.ReadOnly = True
            txtPDV.Font = Var_Font_H1_Mode_ReadOnly

            SET_GUI_COMBO(cmbTAX, False, False)

            txtTOTAL.BackColor = Var_Color_Mode_ReadOnly
            txtTOTAL.ReadOnly = True
            txtTOTAL.Font = Var_Font_H1_Mode_ReadOnly

            SET_GUI_TEXTBOX(txtParagon, False, False, False)


        Else
            btnListUsers.Visible = True
            ' The invoicing-user label leaves 30 pixels for btnListUsers instead of the
            ' button-width-plus-5 used by the other labels.
            lblUserFactured.Width = lblBROJ_RACUNA.Width - 30

            txtNETTO.BackColor = Var_Color_Mode_Edit
            txtNETTO.ReadOnly = False
            txtNETTO.Font = Var_Font_H1_Mode_Edit

            txtPDV.BackColor = Var_Color_Mode_Edit
            txtPDV.ReadOnly = False
            txtPDV.Font = Var_Font_H1_Mode_Edit

            SET_GUI_COMBO(cmbTAX, True, False)

            txtTOTAL.BackColor = Var_Color_Mode_Edit
            txtTOTAL.ReadOnly = False
            txtTOTAL.Font = Var_Font_H1_Mode_Edit

            SET_GUI_TEXTBOX(txtParagon, True, False, False)

        End If

    End Sub

    Private Sub lblPonuda_Click(sender As Object, e As EventArgs) Handles lblPonuda.Click
        ShowOfferDetail(m_Bill.OFFER_ID)
    End Sub

    Private Sub lblCompany_Click(sender As Object, e As EventArgs) Handles lblCompany.Click
        Try
            If m_Bill.COMPANY_ID > 0 Then
                ShowCompanyDetail(m_Bill.COMPANY_ID)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblContact_Click(sender As Object, e As EventArgs) Handles lblContact.Click
        Try
            ' Nothing compares against the default value of CONTACT_ID's type, so a bill without a
            ' set contact opens no detail.
            If m_Bill.CONTACT_ID <> Nothing Then
                ShowContactDetail(m_Bill.CONTACT_ID, 2, False)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblUserCreated_Click(sender As Object, e As EventArgs) Handles lblUserCreated.Click
        Try
            ShowUserDetail(m_Bill.USR_ID_CREATED)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblSellerOrder_Click(sender As Object, e As EventArgs) Handles lblSellerOrder.Click
        ShowSellerOrderDetail(m_Bill.SO_ID)
    End Sub

    Private Sub btnListComp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListComp.Click
        Try
            ' The partner is taken over only on OK with a positive ID, so cancelling or choosing
            ' nothing keeps the current partner. The dialog is disposed in either case.
            Dim frm As frm_BASE_CompanyList = New frm_BASE_CompanyList(1, True, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_COMPANY_ID > 0 Then
                    m_Bill.COMPANY_NAME = frm.CHOSED_COMPANY_NAME
                    lblCompany.Text = frm.CHOSED_COMPANY_NAME
                    m_Bill.COMPANY_ID = frm.CHOSED_COMPANY_ID
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try
            ' The contact list opens for the bill's current partner.
            Dim frm As New frm_BASE_ContactList(m_Bill.COMPANY_ID, m_Bill.COMPANY_NAME, True)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_Bill.CONTACT_NAME = frm.CHOSED_CONTACT_NAME
                lblContact.Text = frm.CHOSED_CONTACT_NAME
                m_Bill.CONTACT_ID = frm.CHOSED_CONTACT_ID
                ' The partner returned with the contact replaces the bill's partner only while
                ' btnListComp is visible, which SetGUI_EditMode allows and SetGUI_ReadOnlyMode
                ' does not.
                If btnListComp.Visible = True Then
                    m_Bill.COMPANY_NAME = frm.CHOSED_COMPANY_NAME
                    lblCompany.Text = frm.CHOSED_COMPANY_NAME
                    m_Bill.COMPANY_ID = frm.CHOSED_COMPANY_ID
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, and any other key goes to the shortcut handler ShowPrecaci.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If

        ShowPrecaci(e)
    End Sub

    Private Sub bwFileSave_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwFileSave.DoWork
        ' Save asks (overwrite?) and tells through MessageBoxes: the worker hands the save to the form's thread and waits.
        Me.Invoke(New MethodInvoker(Sub()
        Try
            ' The PDF is written only when a bill path is configured.
            If G_Postavke_DB.FIN_BILL_PATH.Trim <> "" Then
                Dim v_file As New BASE_PrintReport
                ' What gets written is the report currently loaded in m_frmRep's viewer, so that
                ' viewer must hold this bill's report before the worker starts.
                v_file.Save(m_frmRep.rptViewer.LocalReport, FileType.PDF, G_Postavke_DB.FIN_BILL_PATH, False)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
                                    End Sub))
    End Sub

    Private Sub btnCoppy_Click(sender As Object, e As EventArgs)
        Try
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
