' Builds the drop-down lists for the bill item grid, copies form fields and totals into the bill
' object, checks header and item data, and resets the header controls. LoadProductsValueList calls
' CreateValueList, so the lists are rebuilt from the shared global tables G_Articles and
' G_TaxGroups on every load. Those tables are fetched only while they are Nothing, and later calls
' reuse them. SetData and ValidateFields each return False to stop the bill from being closed,
' often after moving focus to the offending control. All routines except ClearControls catch
' exceptions and show them through SHOW_EXCEPTION_MESSAGE.
Imports DRATATO.BASE_IMPUT
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions

Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

Partial Public Class frm_FIN_Bill_VP
    Inherits System.Windows.Forms.Form

#Region "MAIN PUBLICS"
    ''' <summary>
    ''' Fills the form-level lists TaxesO, ProductsO, CodesO and BarcodesO. Every item's data value
    ''' is a BASE_IMPUT built from the row's ID, and its display text is a name, code or barcode.
    ''' </summary>
    Sub CreateValueList()
        Try
            ' The article table is loaded once and kept globally, so later calls and other forms
            ' reuse the same rows.
            If IsNothing(G_Articles) Then
                Dim dalFinance As New DAL_DB_FINANCE(G_ConString)
                G_Articles = dalFinance.FIN_ARTIKLI_GetAll()
            End If

            If IsNothing(G_TaxGroups) Then
                DRATATO.mod_Functions.GetAllTaxes()
            End If

            Dim i As Integer

            ' When this setting is on, only the tax list is rebuilt, and the product, code and
            ' barcode lists are left as they were.
            If DRATATO.mod_Global.G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                TaxesO = New Infragistics.Win.ValueList

                For i = 0 To G_TaxGroups.Rows.Count - 1
                    If G_TaxGroups.Rows(i)("TAX_IS_VALID") Then
                        TaxesO.ValueListItems.Add(New DRATATO.BASE_IMPUT(DRATATO.mod_Global.GetValue(G_TaxGroups.Rows(i), "TAX_ID")), G_TaxGroups.Rows(i)("TAX_NAME"))
                    End If
                Next
            Else
                ProductsO = New Infragistics.Win.ValueList
                CodesO = New Infragistics.Win.ValueList
                BarcodesO = New Infragistics.Win.ValueList
                TaxesO = New Infragistics.Win.ValueList

                For i = 0 To G_Articles.Rows.Count - 1
                    ' A row is listed only when it is active and flagged as either goods or a
                    ' service. For example, an active row with only ART_IS_USLUGA set is included,
                    ' while an inactive one is skipped whatever its flags.
                    If G_Articles.Rows(i)("ART_ACTIVE") And (DRATATO.mod_Global.GetValue(G_Articles.Rows(i), "ART_IS_ROBA") Or DRATATO.mod_Global.GetValue(G_Articles.Rows(i), "ART_IS_USLUGA")) Then
                        ' The name and code lists use the same ART_ID value, so picking an article
                        ' by name or by code yields the same underlying value.
                        ProductsO.ValueListItems.Add(New DRATATO.BASE_IMPUT(DRATATO.mod_Global.GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i)("ART_NAZIV"))
                        CodesO.ValueListItems.Add(New DRATATO.BASE_IMPUT(DRATATO.mod_Global.GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i)("ART_SIFRA"))
                        ' Articles with an empty barcode are left out of the barcode list only, so
                        ' they can still be chosen by name or code.
                        If DRATATO.mod_Global.GetStringValue(G_Articles.Rows(i), "ART_BAR_KOD") <> "" Then
                            BarcodesO.ValueListItems.Add(New DRATATO.BASE_IMPUT(DRATATO.mod_Global.GetValue(G_Articles.Rows(i), "ART_ID")), DRATATO.mod_Global.GetStringValue(G_Articles.Rows(i), "ART_BAR_KOD"))
                        End If

                    End If
                Next
                ' Only tax groups with TAX_IS_VALID set are offered. This loop matches the one in
                ' the first branch.
                For i = 0 To G_TaxGroups.Rows.Count - 1
                    If G_TaxGroups.Rows(i)("TAX_IS_VALID") Then
                        TaxesO.ValueListItems.Add(New DRATATO.BASE_IMPUT(DRATATO.mod_Global.GetValue(G_TaxGroups.Rows(i), "TAX_ID")), G_TaxGroups.Rows(i)("TAX_NAME"))
                    End If
                Next
                ' The three article lists are sorted ascending, while the tax list keeps the order
                ' of G_TaxGroups.
                CodesO.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
                ProductsO.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
                BarcodesO.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
            End If


        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Binds the item grid to the bill's data table and attaches the lists from CreateValueList as
    ''' validating drop-downs on its columns.
    ''' </summary>
    Sub LoadProductsValueList()

        Try

            CreateValueList()

            ' A grid with no columns yet gets a fresh table from CreateAccount_DataSource.
            ' Otherwise the existing m_dtDataSource is kept, along with any rows already entered.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_dtDataSource = CreateAccount_DataSource()
            End If

            Dim dw As New System.Data.DataView(m_dtDataSource)
            ' Rows marked deleted stay in m_dtDataSource and are only hidden from the grid.
            ' SetData later hands the whole table, deleted rows included, to the bill.
            dw.RowFilter = "DELETED=FALSE"

            grdStavke.DataSource = dw

            If DRATATO.mod_Global.G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                ' Any list registered under the same key in the layout is dropped. The new lists
                ' are assigned directly to the columns and are not added to that collection here.
                If grdStavke.DisplayLayout.ValueLists.Exists("PDV") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("PDV")
                End If

                ' With DropDownValidate, a cell only accepts a value found in its list, so tax
                ' groups that are not valid cannot be typed in.
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").ValueList = TaxesO

            Else
                If grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
                End If
                If grdStavke.DisplayLayout.ValueLists.Exists("SIFRE") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")
                End If

                If grdStavke.DisplayLayout.ValueLists.Exists("PDV") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("PDV")
                End If
                If grdStavke.DisplayLayout.ValueLists.Exists("ART_BAR_KOD") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("ART_BAR_KOD")
                End If

                ' Name, code, tax and barcode columns all become validating drop-downs. Because
                ' name and code share ART_ID values, choosing either identifies the same article.
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = ProductsO

                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").ValueList = CodesO

                grdStavke.DisplayLayout.Bands(0).Columns("PDV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").ValueList = TaxesO


                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").ValueList = BarcodesO

            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Starts from True and returns False when the user aborts, a payment dialog is cancelled or an
    ''' exception occurs. It writes directly into m_Bill, so values set before an abort stay on the
    ''' object.
    ''' </summary>
    Function SetData() As Boolean
        SetData = True

        Try
            m_Bill.USR_ID_CREATED = DRATATO.mod_Global.G_Korisnik_Logged.ID
            m_Bill.DATE_CREATED = Now
            m_Bill.DATE_DOCUMENT = dtDateDocument.Value
            m_Bill.DATE_VALUTA = dtDateValuta.Value
            m_Bill.DATE_DELIVERED = dtDateDelivered.Value

            m_Bill.DESCRIPTION = txtDescription.Text
            m_Bill.dtImput = m_dtDataSource

            ' Advance amounts are taken off the totals. For example, with dPDV 25, dAvans_PDV 5,
            ' dTotal 100 and dAvans 25, PDV is 20 and PRICE is 100 - (25 - 5) = 80.
            m_Bill.PDV = dPDV - dAvans_PDV
            m_Bill.PRICE = dTotal - (dAvans - dAvans_PDV)
            ' With the same figures and zero PP_IZNOS and dPN, Fisk_total is Round(100 - 25 + 25 +
            ' 0 + 0, 2) = 100. PP_IZNOS must already be set on m_Bill, because this line reads it.
            m_Bill.Fisk_total = Math.Round(dTotal - dAvans + dPDV + m_Bill.PP_IZNOS + dPN, 2)

            m_Bill.PN_IZNOS = dPN
            m_Bill.BL_PARTNER_NARUDZBA_BR = txtPartnerNarudzbaBroj.Text
            m_Bill.BL_GLN = txtGLN.Text
            m_Bill.BL_UGOVOR = txtUGOVOR.Text
            m_Bill.BL_PROJEKT = txtPROJEKT.Text

            m_Bill.BL_OTPREMNICA = txtOtpremnica.Text

            If m_Bill.BILLL_ID_STORNED > 0 Then
                m_Bill.BILL_TYPE_ID = 1
            Else
                m_Bill.BILL_TYPE_ID = 1
            End If

            '-----------------------------------------------------------------------

            m_Bill.Fisk_fis_paragon_broj = txtParagon.Text

            '--- POSLOVNI PROCES FISKALIZACIJA 2.0 2020-----------------------------
            If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" Then

                ' When BS_ID is 19 the process is forced to "P9". Otherwise an empty choice is
                ' filled from the local default and a user's choice is kept.
                If m_Bill.BS_ID = 19 Then
                    cmbPoslProc.Value = "P9"
                Else
                    If cmbPoslProc.Value = "" Then
                        cmbPoslProc.Value = DRATATO.mod_Global.G_Postavke_LOCAL.FIN_ERACUN_DEFAULT_POSLOVNI_PROCES
                    End If
                End If
            End If
            ' This runs whether or not the block above applied, so the bill always takes the
            ' combo's current value.
            m_Bill.BL_FISK2_PROCES = cmbPoslProc.Value

            '-----------------------------------------------------------------
            If m_mode = 3 Then '---AVANS---
                ' The loop runs over every table row and relies on the DELETED check below to skip
                ' removed items.
                For J = 0 To m_dtDataSource.Rows.Count - 1
                    Dim xDeleted As Boolean = DRATATO.mod_Global.GetValue(m_dtDataSource.Rows(J), "DELETED")
                    Dim xART_ID As Boolean = DRATATO.mod_Global.GetValue(m_dtDataSource.Rows(J), "ARTIKAL_ID")
                    If xDeleted = False And xART_ID = True Then
                        ' Any live row flagged HAVE_PP_MARZA stops the whole save with a message,
                        ' with no option to continue.
                        If DRATATO.mod_Global.GetValue(m_dtDataSource.Rows(J), "HAVE_PP_MARZA") Then
                            MessageBox.Show("Postiji artikli s porezom na maržu za rabljena dobra. Posebni porez na maržu nije podržan u modulu 'Prodaja'!", "Info")
                            grdStavke.Focus()
                            Return False
                        End If

                        ' Answering No moves on to the next row, so the question can be asked
                        ' again for each further row with HAVE_PP.
                        If DRATATO.mod_Global.GetValue(m_dtDataSource.Rows(J), "HAVE_PP") And m_Bill.PP_IZNOS = 0 Then
                            ' Choosing Yes opens the special-tax entry and marks the result
                            ' False, and the method returns False without running the code
                            ' below.
                            If MessageBox.Show("Postiji artikli na koje bi trebalo obračunati posebni porez." + vbCrLf + "Želite li prekinuti opciju zaključivanja računa i unjeti posebni porez na motorna vozila?", "Uplit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                SetData = False
                                btnPP_Click(Nothing, Nothing)
                                Return False
                            End If

                        End If
                    End If
                Next
            End If
            '---AVANS---

            If DRATATO.mod_Functions.GetPayment_OpenMultiPaymentOption_ByID(m_Bill.PAYMENT_TYPE_ID) Then
                ' The dialog opens only when the three rounded partial amounts do not already add
                ' up to Fisk_total. For example, 60 + 40 + 0 against a total of 100 skips it.
                ' Cancelling the dialog returns False, which blocks the save.
                If Math.Round(m_Bill.BL_TOTAL1 + m_Bill.BL_TOTAL2 + m_Bill.BL_TOTAL3, 2) <> m_Bill.Fisk_total Then
                    Using frm_FIN_PaymentTypeMulty As New frm_FIN_PaymentTypeMulty(m_Bill)
                    frm_FIN_PaymentTypeMulty.LoadData(m_Bill, 1)
                    If frm_FIN_PaymentTypeMulty.ShowDialog <> Windows.Forms.DialogResult.OK Then
                        Return False
                    End If
                    End Using
                End If
            Else
                ' With a single payment type, the whole fiscal total goes into the first slot and
                ' the other two slots are zeroed. This keeps their sum equal to Fisk_total.
                m_Bill.BL_TOTAL1 = m_Bill.Fisk_total
                m_Bill.BL_NP1_ID = m_Bill.PAYMENT_TYPE_ID
                m_Bill.BL_TOTAL2 = 0
                m_Bill.BL_NP2_ID = 0
                m_Bill.BL_TOTAL3 = 0
                m_Bill.BL_NP3_ID = 0
            End If

            ' When SetExeptionsDescriptions returns True, the text box is reloaded so it shows the
            ' bill's DESCRIPTION after that call.
            If m_Bill.SetExeptionsDescriptions Then
                txtDescription.Text = m_Bill.DESCRIPTION
            End If
        Catch ex As Exception
            ' An exception is shown and the function returns False, so the bill is not saved.
            SetData = False
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Header checks form an ElseIf chain that stops at the first failure and focuses the control
    ''' to correct. Item rows are checked only if the header passed, and the bill-type tax check
    ''' runs last in every case.
    ''' </summary>
    Function ValidateFields() As Boolean
        Try
            Dim Valid As Boolean = True
            Dim strMessage As String = ""
            ' A locked document fails without setting strMessage, so this routine shows no message
            ' for it.
            If IsDodumentLocked(m_Bill, False) Then
                dtDateDocument.Focus()
                Valid = False
            ElseIf grdStavke.Rows.Count = 0 Then '---GRID---
                strMessage = "Račun treba imati barem jednu stavku!"
                grdStavke.Focus()
                Valid = False
            ElseIf m_Bill.PAYMENT_TYPE_ID = 0 Then
                strMessage = "Odaberite način plaćanja"
                btnListPaymentType.Focus()
                Valid = False
            ElseIf m_Bill.COMPANY_ID = 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" And G_Postavke_DB.FIN_BILL_COMPANY_MANDATORY Then
                strMessage = "Odaberite partnera!"
                btnListComp.Focus()
                Valid = False
            ElseIf m_Bill.USR_ID_FACTURED = 0 Then
                strMessage = "Odaberite odgovornog korisnika!"
                btnListUsers.Focus()
                Valid = False
            ElseIf G_Postavke_DB.FIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY And m_Bill.PROFITNI_CENTAR_ID = 0 And G_Postavke_DB.FIN_HAVE_PROFITNI_CENTAR Then
                strMessage = "Obavezan unos profitnog centra!"
                UltraTabControl2.Tabs("INTERNA").Selected = True
                btnListProfitniCentri.Focus()
                Valid = False
            ElseIf Check_DBNULL(dtDateDocument.Value) Is Nothing Then
                strMessage = "Unesite datum računa!"
                dtDateDocument.Focus()
                Valid = False
            ElseIf Check_DBNULL(dtDateValuta.Value) Is Nothing Then
                strMessage = "Unesite datum valute računa!"
                dtDateValuta.Focus()
                Valid = False
            ElseIf DateToMinHour(dtDateValuta.Value) < DateToMinHour(dtDateDocument.Value) Then
                strMessage = "Datum valute ne može biti manji od datuma računa!"
                dtDateValuta.Focus()
                Valid = False
            ElseIf DateToMinHour(dtDateDelivered.Value) > DateToMinHour(dtDateDocument.Value) Then

                strMessage = "Datum isporuke ne može biti veći od datuma računa!"
                dtDateDelivered.Focus()
                Valid = False

            ElseIf G_Postavke_DB.FIN_IS_IN_PDV = False And m_Bill.PDV <> 0 Then
                strMessage = "Postavljeno da firma nije u sustavu pdv-a, a obračunat PDV!!!"
                txtDescription.Focus()
                Valid = False
            Else
                ' The company checks are not exclusive, so both can fail. The data check shows its
                ' own box and opens the company details, leaving strMessage empty for the country
                ' check to fill.
                If m_Bill.COMPANY_ID > 0 Then
                    Dim strChecMessage = ""
                    Dim bill_COMPANY = New BASE_Company(m_Bill.COMPANY_ID, "")
                    If G_Postavke_DB.FIN_BILL_COMPANY_CHECK Then
                        If Not mod_Functions.CheckCompanyData(strChecMessage, bill_COMPANY) Then
                            MessageBox.Show(strChecMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            DRATATO.mod_Functions.ShowCompanyDetail(m_Bill.COMPANY_ID)
                            Valid = False
                        End If
                    End If
                    ' A partner whose country is filled in and differs from the own company's
                    ' country fails when the bill type is still the default BILL_VRSTA_ID.
                    If bill_COMPANY.ADDRES_COUNTRY <> "" And bill_COMPANY.ADDRES_COUNTRY <> DRATATO.mod_Global.G_Postavke_DB.COMPANY.ADDRES_COUNTRY And m_Bill.BS_ID = DRATATO.mod_Global.G_Postavke_DB.BILL_VRSTA_ID Then
                        strMessage = "Firma nije tuzemna. Odaberite ispravnu vrstu računa!"
                        btnBilSpec.Focus()
                        Valid = False
                    End If
                End If

                If Valid Then
                    For J = 0 To grdStavke.Rows.Count - 1
                        ' Deleted rows and the grid's add row are skipped. Each failing check
                        ' selects the cell or row and exits the loop, so only the first bad row is
                        ' reported.
                        If Not GetValue(grdStavke.Rows(J), "DELETED") And grdStavke.Rows(J).IsAddRow = False Then
                            ' For example, a description of 1205 characters produces a message
                            ' ending in "1205 / 1000".
                            If grdStavke.Rows(J).Cells("OPIS").Value.ToString.Length > 1000 Then
                                strMessage = "Opis stavke prešao maksimalni broj karaktera!"
                                strMessage += vbCrLf + grdStavke.Rows(J).Cells("OPIS").Value.ToString.Length.ToString + " / 1000"
                                grdStavke.Focus()
                                grdStavke.Rows(J).Cells("OPIS").Selected = True
                                Valid = False
                                Exit For

                            ElseIf grdStavke.Rows(J).Cells("ARTIKAL_ID").Value.Equals(DBNull.Value) And grdStavke.Rows(J).IsAddRow Then

                            ElseIf grdStavke.Rows(J).Cells("PDV").Value = 0 And G_Postavke_DB.FIN_IS_IN_PDV = True And txtDescription.Text.Trim = "" Then
                                strMessage = "Postoje stavke na koje nije obračunat PDV te je potrebno u 'NAPOMENI' računa navesti po kojoj osnovi se isti nije obračunao!"
                                grdStavke.Rows(J).Cells("PDV").Selected = True
                                btnListDescriptions.Focus()
                                Valid = False
                                Exit For
                            End If
                            If grdStavke.Rows(J).Cells("OPIS").Value.ToString.Trim.Length = 0 Then
                                strMessage = "Obavezan upis polja polja 'Opis'!"
                                grdStavke.Rows(J).Cells("OPIS").Selected = True
                                Valid = False
                                Exit For
                            End If
                            If G_Postavke_DB.FIN_CHECK_BARCODE_ON_BILL_INSERT Then
                                If grdStavke.Rows(J).Cells("ART_BAR_KOD").Value.ToString.Trim = "" Then
                                    strMessage = "Nije upisan bar kod za artikal!"
                                    grdStavke.Rows(J).Selected = True
                                    grdStavke.Focus()
                                    Valid = False
                                    Exit For
                                End If


                            End If
                            ' When BS_ID is 19 and the bill is not a cancellation, any positive
                            ' quantity fails. Unlike the other row checks this one does not exit,
                            ' so later rows are still checked and a later failure replaces the
                            ' message.
                            If m_Bill.BS_ID = 19 And m_Bill.BILLL_ID_STORNED = 0 Then
                                If grdStavke.Rows(J).Cells("QUANTITY").Value > 0 Then
                                    strMessage = "Za odabranu vrstu računa količina bi trebla biti negativnog predznaka!"
                                    grdStavke.Rows(J).Selected = True
                                    grdStavke.Focus()
                                    Valid = False
                                End If


                            End If
                        End If
                    Next
                End If
            End If
            ' This runs even after earlier failures and can replace their message. A bill type
            ' whose specification has CHECK_TAX_0 set must have zero PDV.
            If m_Bill.BS_ID <> G_Postavke_DB.BILL_VRSTA_ID Then
                Dim BILL_SPEC As New FIN_BillSpecification(m_Bill.BS_ID)
                If BILL_SPEC.CHECK_TAX_0 Then
                    If m_Bill.PDV <> 0 Then
                        strMessage = "Za odabranu vrstu računa PDV bi trebao biti 0!"
                        grdStavke.Focus()
                        Valid = False
                    End If
                End If
            End If
            ' A message box appears only when strMessage is non-empty, so failures that showed
            ' their own box or set no text produce no second message here.
            If Not Valid And strMessage <> "" Then
                MessageBox.Show(strMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                SendKeys.Send("{ENTER}")
                ' If focus ended up on the company label, its click handler is run.
                If lblCompany.Focused Then
                    lblCompany_Click(Nothing, Nothing)
                End If
            End If
            ValidateFields = Valid

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
            ValidateFields = False
        End Try
    End Function

    ''' <summary>
    ''' Resets the header labels and dates for a new bill. Document and delivery dates become the
    ''' current time, while the due date is emptied so ValidateFields will ask for it.
    ''' </summary>
    Sub ClearControls()
        txtDescription.Text = ""
        lblBROJ_RACUNA.Text = ""
        lblPonuda.Text = ""
        lblNetto.Text = "0"
        lblPDV.Text = "0"
        lblTotal.Text = "0"
        lblSellerOrder.Text = ""
        lblCompany.Text = ""
        lblContact.Text = ""
        lblServisniNalog.Text = ""
        lblPaymentType.Text = ""
        dtDateDocument.Value = Now
        dtDateDelivered.Value = Now
        dtDateValuta.Value = Nothing
        lbl_RACUN_INFO.Text = ""
    End Sub

#End Region

End Class
