' Validates a wholesale invoice-delivery note before saving and prepares the form for entering a
' new one, editing one or viewing one read-only. SetMode reloads the finance settings and, in mode
' 3, builds a fresh m_Bill with defaults for bill type, warehouse, responsible user, payment type
' and partner. It then applies the bill specification, grid appearance and totals. ValidateFields
' works through m_Bill, the item grid and the G_Postavke_DB settings in a fixed order. For a
' failed check it focuses the control to correct and shows a single warning. All methods share
' m_Bill, which SetMode mode 3 replaces, so validation must run against the bill the form
' currently holds.
Imports DRATATO

Partial Public Class frm_FIN_Bill_VP_Otpremnica_BS
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Filled only by SetBillSpecification and only when BS_ID is at least 4; otherwise it keeps
    ''' the previous specification or stays Nothing.
    ''' </summary>
    Private M_BILL_SPECIFICATION As FIN_BillSpecification

    ''' <summary>
    ''' Header checks form one ElseIf chain, so only the first failing one is reported. Item rows
    ''' are checked only if the header passed. The bill-type checks near the end run regardless and
    ''' may overwrite the warning text. Any exception is shown and the method returns False.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            Dim bl_isvalid As Boolean = True
            Dim STR_WARNING As String = ""
            ' No warning text is set here, so the closing message box is skipped and only the
            ' focus moves to the document date.
            If IsDodumentLocked(m_Bill, False) Then
                Me.dtDateDocument.Focus()
                bl_isvalid = False
            ElseIf grdStavke.Rows.Count = 0 Then
                STR_WARNING = "Račun-otpremnica treba imati barem jednu stavku!"
                Me.grdStavke.Focus()
                bl_isvalid = False
            ElseIf m_Bill.PAYMENT_TYPE_ID = 0 Then
                STR_WARNING = "Odaberite način plaćanja"
                Me.btnListPaymentType.Focus()
                bl_isvalid = False
            ElseIf G_Postavke_DB.FIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY And m_Bill.PROFITNI_CENTAR_ID = 0 And G_Postavke_DB.FIN_HAVE_PROFITNI_CENTAR Then
                STR_WARNING = "Obavezan unos profitnog centra!"
                Me.btnListProfitniCentri.Focus()
                bl_isvalid = False
            ElseIf m_Bill.COMPANY_ID = 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" And G_Postavke_DB.FIN_BILL_COMPANY_MANDATORY Then
                STR_WARNING = "Odaberite partnera!"
                Me.btnListComp.Focus()
                bl_isvalid = False
            ElseIf m_Bill.SKLADISTE_ID = 0 Then
                STR_WARNING = "Odaberite skladište!"
                Me.btnListaSkladista.Focus()
                bl_isvalid = False
            ElseIf m_Bill.USR_ID_FACTURED = 0 Then
                STR_WARNING = "Odaberite odgovornog korisnika!"
                Me.btnListUsers.Focus()
                bl_isvalid = False
            ElseIf Check_DBNULL(Me.dtDateDocument.Value) Is Nothing Then
                STR_WARNING = "Unesite datum Računa-otpremnice!"
                Me.dtDateDocument.Focus()
                bl_isvalid = False
            ElseIf Check_DBNULL(Me.dtDateValuta.Value) Is Nothing Then
                STR_WARNING = "Unesite datum valute računa!"
                Me.dtDateValuta.Focus()
                bl_isvalid = False
            ElseIf DateToMinHour(CDate(dtDateValuta.Value)) < DateToMinHour(CDate(dtDateDocument.Value)) Then
                STR_WARNING = "Datum valute ne može biti manji od datuma računa!"
                Me.dtDateValuta.Focus()
                bl_isvalid = False
            ElseIf DateToMinHour(CDate(dtDateDelivered.Value)) > DateToMinHour(CDate(dtDateDocument.Value)) Then
                STR_WARNING = "Datum isporuke ne može biti veći od datuma računa!"
                Me.dtDateDelivered.Focus()
                bl_isvalid = False
            ElseIf G_Postavke_DB.FIN_IS_IN_PDV = False And m_Bill.PDV <> 0 Then
                STR_WARNING = "Postavljeno da firma nije u sustavu pdv-a, a obračunat PDV!!!"
                Me.txtDescription.Focus()
                bl_isvalid = False
            Else

                ' Partner checks run only when a partner is chosen. A failed CheckCompanyData
                ' shows its own message and opens the partner detail, leaving the warning text
                ' empty.
                If m_Bill.COMPANY_ID > 0 Then
                    Dim STR_ERR As String = ""
                    Dim oComp As BASE_Company = New BASE_Company(m_Bill.COMPANY_ID, "")
                    If G_Postavke_DB.FIN_BILL_COMPANY_CHECK Then
                        If CheckCompanyData(STR_ERR, oComp) = False Then
                            MessageBox.Show(STR_ERR, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ShowCompanyDetail(m_Bill.COMPANY_ID)
                            bl_isvalid = False
                        End If
                    End If


                    ' A partner counts as foreign when its country is filled and differs from the
                    ' own company's country. The default bill type is then refused. This runs even
                    ' after a failed company check, so two messages can appear.
                    If oComp.ADDRES_COUNTRY <> "" And oComp.ADDRES_COUNTRY <> G_Postavke_DB.COMPANY.ADDRES_COUNTRY Then
                        'strana firma
                        If m_Bill.BS_ID = G_Postavke_DB.BILL_VRSTA_ID Then ' Tuzemni račun

                            STR_WARNING = "Firma nije tuzemna. Odaberite ispravnu vrstu računa!"
                            Me.btnBilSpec.Focus()
                            bl_isvalid = False
                        End If
                    End If
                End If

                ' Rows flagged DELETED and the grid's new-entry row are skipped.
                If bl_isvalid Then
                    For I As Integer = 0 To Me.grdStavke.Rows.Count - 1
                        If Not GetValue(Me.grdStavke.Rows(I), "DELETED") _
                            And Not Me.grdStavke.Rows(I).IsAddRow Then
                            ' The limit is 1000 characters. The message adds the actual length,
                            ' e.g. a 1204-character description gives "1204 / 1000".
                            If Me.grdStavke.Rows(I).Cells("OPIS").Value.ToString.Length > 1000 Then
                                STR_WARNING = "Opis stavke prešao maksimalni broj karaktera!"
                                STR_WARNING = STR_WARNING + Chr(13) + Chr(10) + Me.grdStavke.Rows(I).Cells("OPIS").Value.ToString.Length.ToString + " / 1000"
                                Me.grdStavke.Focus()
                                Me.grdStavke.Rows(I).Cells("OPIS").Selected = True
                                bl_isvalid = False
                                Exit For
                            End If

                            If Me.grdStavke.Rows(I).Cells("ARTIKAL_ID").Value.Equals(DBNull.Value) And Me.grdStavke.Rows(I).IsAddRow Then
                                'NOTHING
                            ElseIf Me.grdStavke.Rows(I).Cells("PDV").Value = 0 And G_Postavke_DB.FIN_IS_IN_PDV _
                             And Me.txtDescription.Text.Trim = "" Then
                                ' Reached for a zero-VAT row when the company is in the VAT system
                                ' and the note is blank. The first such row stops the loop and the
                                ' focus goes to the note picker.
                                STR_WARNING = "Postoje stavke na koje nije obračunat PDV te je potrebno u 'NAPOMENI' računa navesti po kojoj osnovi se isti nije obračunao!"
                                Me.grdStavke.Rows(I).Cells("PDV").Selected = True
                                Me.btnListDescriptions.Focus()
                                bl_isvalid = False
                                Exit For
                            ElseIf Me.grdStavke.Rows(I).Cells("OPIS").Value.ToString.Trim.Length = 0 Then
                                STR_WARNING = "Obavezan upis polja polja 'Opis'!"
                                Me.grdStavke.Rows(I).Cells("OPIS").Selected = True
                                bl_isvalid = False
                                Exit For
                            End If

                            ' Only when the barcode setting is on does every remaining row need a
                            ' non-blank ART_BAR_KOD.
                            If G_Postavke_DB.FIN_CHECK_BARCODE_ON_BILL_INSERT Then
                                If Me.grdStavke.Rows(I).Cells("ART_BAR_KOD").Value.ToString.Trim = "" Then
                                    'prekini
                                    STR_WARNING = "Nije upisan bar kod za artikal!"
                                    Me.grdStavke.Rows(I).Selected = True
                                    Me.grdStavke.Focus()
                                    bl_isvalid = False
                                    Exit For
                                End If
                            End If

                            ' For bill type 19 that does not storno another bill, positive
                            ' quantities are refused. There is no Exit For here, so the loop keeps
                            ' going and selects every positive row.
                            If m_Bill.BS_ID = 19 And m_Bill.BILLL_ID_STORNED = 0 Then
                                If Me.grdStavke.Rows(I).Cells("QUANTITY").Value > 0 Then
                                    STR_WARNING = "Za odabranu vrstu računa količina bi trebla biti negativnog predznaka!"
                                    Me.grdStavke.Rows(I).Selected = True
                                    Me.grdStavke.Focus()
                                    bl_isvalid = False
                                End If
                            End If

                        End If

                    Next
                End If
            End If

            ' The default bill type is exempt. For any other type, a specification with
            ' CHECK_TAX_0 demands a bill VAT total of exactly zero.
            If m_Bill.BS_ID <> G_Postavke_DB.BILL_VRSTA_ID Then
                Dim o_bs As FIN_BillSpecification = New FIN_BillSpecification(m_Bill.BS_ID)
                If o_bs.CHECK_TAX_0 Then
                    If m_Bill.PDV <> 0 Then
                        STR_WARNING = "Za odabranu vrstu računa PDV bi trebao biti 0!"
                        Me.grdStavke.Focus()
                        bl_isvalid = False
                    End If
                End If
            End If

            ' The same bill-type-19 rule is applied to the bill total, independently of the row
            ' quantities.
            If m_Bill.BS_ID = 19 And m_Bill.BILLL_ID_STORNED = 0 Then
                If m_Bill.PRICE > 0 Then
                    STR_WARNING = "Za odabranu vrstu računa iznos bi trebao biti negativnog predznaka!"

                    Me.grdStavke.Focus()
                    bl_isvalid = False
                End If
            End If


            ' A message appears only when warning text exists, so failures that set none stay
            ' silent here. If the focus ends on the partner label, its click handler is run to
            ' open the partner choice.
            If Not bl_isvalid And STR_WARNING <> "" Then
                MessageBox.Show(STR_WARNING, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                System.Windows.Forms.SendKeys.Send("{ENTER}")
                If Me.lblCompany.Focused = True Then
                    Call lblCompany_Click(Nothing, Nothing)
                End If

            End If
            Return bl_isvalid
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Resets only the header labels, the note and the three dates to the current moment. m_Bill
    ''' and the grid are left untouched.
    ''' </summary>
    Public Sub ClearControls()
        Me.txtDescription.Text = ""

        Me.lblBROJ_RACUNA.Text = ""
        Me.lblPonuda.Text = ""
        Me.lblNetto.Text = "0"
        Me.lblPDV.Text = "0"
        Me.lblTotal.Text = "0"
        Me.lblSellerOrder.Text = ""
        Me.lblCompany.Text = ""
        Me.lblContact.Text = ""
        Me.lblServisniNalog.Text = ""
        Me.lblPaymentType.Text = ""

        Me.dtDateDocument.Value = Now
        Me.dtDateDelivered.Value = Now
        Me.dtDateValuta.Value = Now

        Me.lbl_RACUN_INFO.Text = ""

    End Sub


    ''' <summary>
    ''' Loads the specification for the current BS_ID, copies its print name into the bill and
    ''' merges its default description into the note. Any exception is swallowed, leaving the bill
    ''' and note as they were.
    ''' </summary>
    Public Sub SetBillSpecification()
        Try
            If m_Bill.BS_ID < 4 Then Exit Sub

            M_BILL_SPECIFICATION = New FIN_BillSpecification(m_Bill.BS_ID)

            m_Bill.BS_ISPIS = M_BILL_SPECIFICATION.ISPIS
            ' The default text is appended only if the note does not already contain it, so
            ' repeated calls do not duplicate it. Trim removes the leading line break left when
            ' the note was empty.
            If Me.txtDescription.Text.IndexOf(M_BILL_SPECIFICATION.DEFAULT_DESCRIPTION) = -1 Then
                Me.txtDescription.Text = Me.txtDescription.Text & vbNewLine & M_BILL_SPECIFICATION.DEFAULT_DESCRIPTION
                Me.txtDescription.Text = Me.txtDescription.Text.Trim
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The mode is stored before the Try, so it stays set even if the preparation fails.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer, Optional ByVal oFilter As BASE_FILTER = Nothing)
        m_mode = mode

        Try

            Load_Postavke_FINANCE(False)

            If mode = 3 Then 'invoice

                Me.LoadProductsValueList()
                ClearControls()

                ' The due date is today plus FIN_BILL_VALUTA days, e.g. 30 gives a date 30 days
                ' ahead.
                Me.dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)

                m_Bill = New FIN_Bill

                m_Bill.BL_VERSION = 1
                m_Bill.BILL_TYPE_ID = 9

                ' With the default type, BS_ISPIS comes from the settings. With a filter-given
                ' type, it is set later by SetBillSpecification, and only when that id is at least
                ' 4.
                If oFilter Is Nothing Then
                    m_Bill.BS_ID = G_Postavke_DB.BILL_VRSTA_ID
                    m_Bill.BS_ISPIS = G_Postavke_DB.BILL_VRSTA_NAZIV
                Else
                    If oFilter.BILL_SPECIFICATION_ID = 0 Then
                        m_Bill.BS_ID = G_Postavke_DB.BILL_VRSTA_ID
                        m_Bill.BS_ISPIS = G_Postavke_DB.BILL_VRSTA_NAZIV
                    Else
                        m_Bill.BS_ID = oFilter.BILL_SPECIFICATION_ID
                    End If

                End If


                SetBillSpecification()

                Me.lblBilSpec.Text = m_Bill.BS_ISPIS

                ' Warehouse priority: the local default if it is not a retail one, then
                ' G_VP_SKLADISTE, then the goods warehouse from G_RM_POSTAVKE if it is not retail.
                ' If none applies, SKLADISTE_ID stays 0 and ValidateFields will ask for one.
                If G_Postavke_LOCAL.RM_DEFAULT_SKLADISTE_ID > 0 And Not IsSkladisteMaloprodaja_BySklad_ID(G_Postavke_LOCAL.RM_DEFAULT_SKLADISTE_ID) Then
                    m_Bill.SKLADISTE_ID = G_Postavke_LOCAL.RM_DEFAULT_SKLADISTE_ID

                    m_Bill.SKLADISTE = GetSkladisteName_BySklad_ID(G_Postavke_LOCAL.RM_DEFAULT_SKLADISTE_ID)
                    Me.lblSkladiste.Text = m_Bill.SKLADISTE
                ElseIf G_VP_SKLADISTE.ID > 0 Then
                    m_Bill.SKLADISTE_ID = G_VP_SKLADISTE.ID

                    m_Bill.SKLADISTE = G_VP_SKLADISTE.NAZIV
                    Me.lblSkladiste.Text = m_Bill.SKLADISTE
                ElseIf G_RM_POSTAVKE IsNot Nothing Then

                    If G_RM_POSTAVKE.DEFAULT_SKL_ID_ROBNO > 0 And Not IsSkladisteMaloprodaja_BySklad_ID(G_RM_POSTAVKE.DEFAULT_SKL_ID_ROBNO) Then
                        m_Bill.SKLADISTE_ID = G_RM_POSTAVKE.DEFAULT_SKL_ID_ROBNO

                        m_Bill.SKLADISTE = G_RM_POSTAVKE.DEFAULT_SKL_ROBNO
                        Me.lblSkladiste.Text = m_Bill.SKLADISTE
                    End If
                End If


                m_Bill.USR_ID_FACTURED = G_Korisnik_Logged.ID
                Me.lblUserFactured.Text = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME


                ' The grid source is created once per form and reused; its rows are emptied
                ' further down for each new bill.
                If m_dtDataSource Is Nothing Then
                    m_dtDataSource = CreateAccount_DataSource()
                    Me.grdStavke.DataSource = m_dtDataSource
                End If

                Me.lblTitle.Text = "Unos računa-otpremnice"
                ' The payment type defaults from the fiscal configuration. The fiscal sign set
                ' here is the one ValidateFields tests when deciding whether a partner is
                ' mandatory.
                Me.lblPaymentType.Text = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA
                m_Bill.PAYMENT_TYPE = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA
                m_Bill.PAYMENT_TYPE_ID = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_ID
                m_Bill.Fisk_fis_np = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_PTF
                m_Bill.PAYMENT_TYPE_FISKAL_SIGN = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_PTF

                If oFilter IsNot Nothing Then
                    m_Bill.CONTACT_ID = oFilter.ContactID
                    m_Bill.CONTACT_NAME = oFilter.ContactName
                    Me.lblContact.Text = oFilter.ContactName

                    m_Bill.COMPANY_ID = oFilter.CompanyID
                    m_Bill.COMPANY_NAME = oFilter.CompanyName
                    Me.lblCompany.Text = oFilter.CompanyName
                    ' Fills the partner's special price list, discount and payment deferral into
                    ' the form fields used below and by the item pricing.
                    Call SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Bill.COMPANY_ID, m_COMPANY_ODGODA)
                    ' With a deferral, the due date is the delivery date plus that many days, e.g.
                    ' 15 gives a due date 15 days after delivery. Without one, all three dates are
                    ' reset to today and today plus FIN_BILL_VALUTA days.
                    If m_Bill.COMPANY_ID > 0 And m_COMPANY_ODGODA > 0 Then
                        Dim nov_datum As Date = CDate(Me.dtDateDelivered.Value)
                        nov_datum = nov_datum.AddDays(m_COMPANY_ODGODA)
                        Me.dtDateValuta.Value = nov_datum
                    Else
                        dtDateDocument.Value = Now
                        dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
                        dtDateDelivered.Value = Now
                    End If
                End If

                If G_Postavke_LOCAL.FIN_MT_ID_DEFAULT > 0 Then
                    m_Bill.PROFITNI_CENTAR_ID = G_Postavke_LOCAL.FIN_MT_ID_DEFAULT
                    Me.lblProfitniCentar.Text = GetMjestaTroska_By_ID(G_Postavke_LOCAL.FIN_MT_ID_DEFAULT)
                End If
                m_dtDataSource.Rows.Clear()

                ' Each new bill gets a fresh GUID string as its fiscal identifier.
                m_Bill.Fisk_uuid = Guid.NewGuid().ToString()

                SetGUI_EditMode()

            ElseIf mode = 1 Then
                ' Mode 1 keeps whatever bill is already loaded and only reloads products and
                ' enables editing. Mode 2 only locks the form.
                Me.LoadProductsValueList()
                SetGUI_EditMode()
            ElseIf mode = 2 Then
                SetGUI_ReadOnlyMode()
            End If

            ' Runs for every mode value, including ones not handled above, so totals are always
            ' recomputed from the current bill.
            SetDataGridAppearence()
            Recalculate_Bill()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#Region "GUI"
    ''' <summary>
    ''' Locks every header input, hides all picker buttons and the split container gives room to
    ''' pan4 plus a 5-pixel gap. Labels are widened to the width of lblBROJ_RACUNA or lblRezervacija
    ''' to take the space left by the hidden pickers.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
        Me.CancelToolStripMenuItem.Enabled = False

        Me.SplitContainer1.Size = New Size(Me.panMain.Width - Me.pan4.Width - 5, Me.panMain.Height)
        Me.pan4.Visible = True
        Me.btnEdit.Visible = True
        Me.btnSave.Visible = False
        Me.btnCancel.Visible = False
        Me.btnClose.Visible = True
        Call SET_GUI_TEXTBOX(Me.txtDescription, False, False, False)
        Call SET_GUI_TEXTBOX(Me.txtParagon, False, False, False)
        Call SET_GUI_TEXTBOX(Me.txtPartnerNarudzbaBroj, False, False, False)

        Call SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateDelivered, False)
        Call SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateDocument, False)
        Call SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateValuta, False)
        Me.btnListPoslovnice.Visible = False
        Call SET_GUI_TEXTBOX(Me.txtGLN, False, False, False)
        Call SET_GUI_TEXTBOX(Me.txtUGOVOR, False, False, False)
        Call SET_GUI_TEXTBOX(Me.txtPROJEKT, False, False, False)
        Call SET_GUI_TEXTBOX(Me.txtOtpremnica, False, False, False)

        Me.btnListComp.Visible = False
        Me.btnListContacts.Visible = False
        Me.btnListUsers.Visible = False
        Me.btnListPaymentType.Visible = False
        Me.btnListaSkladista.Visible = False

        Me.btnBilSpec.Visible = False
        Me.btnListSO.Visible = False
        Me.btnSNList.Visible = False
        Me.btnListProfitniCentri.Visible = False
        Me.btnAvansList.Visible = False
        Me.lblBilSpec.Width = Me.lblBROJ_RACUNA.Width
        Me.lblSkladiste.Width = Me.lblBROJ_RACUNA.Width
        Me.lblPaymentType.Width = Me.lblBROJ_RACUNA.Width
        Me.lblUserFactured.Width = Me.lblBROJ_RACUNA.Width
        Me.lblCompany.Width = Me.lblBROJ_RACUNA.Width
        Me.lblContact.Width = Me.lblBROJ_RACUNA.Width
        Me.lblServisniNalog.Width = Me.lblRezervacija.Width
        Me.lblSellerOrder.Width = Me.lblRezervacija.Width
        Me.lblProfitniCentar.Width = Me.lblRezervacija.Width

        Call SET_GUI_COMBO(Me.cmbPoslProc, False, False)

    End Sub

#End Region

End Class
