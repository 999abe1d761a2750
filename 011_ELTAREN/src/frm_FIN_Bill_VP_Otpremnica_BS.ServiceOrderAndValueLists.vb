' Loads a service order's articles into the bill's item table, builds the dropdown lists used by
' the item grid, and copies the form's fields and totals into m_Bill before it is saved.
' LoadServisniNalogArticles resets the form and copies the order header into m_Bill. It then adds
' one row per order article to m_dtDataSource, loads unbilled advances and recalculates.
' LoadProductsValueList calls CreateValueList, binds the grid to a view of m_dtDataSource that
' hides soft-deleted rows, and attaches the lists to grid columns. SetData takes the bill amounts
' from the dTotal, dPDV, dAvans, dAvans_PDV and dPN fields, so these must hold current totals when
' it runs.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinEditors
Imports DRATATO
Imports BarcodeControl
Imports Infragistics.Win

Partial Public Class frm_FIN_Bill_VP_Otpremnica_BS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SetData runs its per-item special tax checks only when this equals 3.
    ''' </summary>
    Dim m_mode As Integer
    ''' <summary>
    ''' Item total without VAT; SetData takes the advance's net part (dAvans - dAvans_PDV) off it to
    ''' get m_Bill.PRICE.
    ''' </summary>
    Dim dTotal As Double
    ''' <summary>
    ''' Item VAT; SetData stores dPDV - dAvans_PDV as the bill's VAT.
    ''' </summary>
    Dim dPDV As Double
    ''' <summary>
    ''' Advance amount including its VAT part, which is held separately in dAvans_PDV. Example:
    ''' dTotal 100, dPDV 25, dAvans 50, dAvans_PDV 10 gives PRICE 60, PDV 15 and Fisk_total 75 (60 +
    ''' 15), with no special tax and no dPN.
    ''' </summary>
    Dim dAvans As Double
    Dim dAvans_PDV As Double
    ''' <summary>
    ''' Stored as m_Bill.PN_IZNOS and added to the fiscal total in SetData.
    ''' </summary>
    Dim dPN As Double
    ''' <summary>
    ''' Replaces the current items with the order's articles, so any earlier content of the form and
    ''' grid is discarded first.
    ''' </summary>
    Public Sub LoadServisniNalogArticles(ByVal oNalog As SER_Nalog)
        Dim i As Integer
        Dim drNew As DataRow
        Try
            ClearControls()
            SetMode(3, Nothing)
            m_dtDataSource.Rows.Clear()
            Me.dtDateDocument.Value = Now
            ' The default due date is today plus the number of days in the FIN_BILL_VALUTA
            ' setting; the company delay below can override it.
            Me.dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
            Me.dtDateDelivered.Value = Now
            m_Bill.COMPANY_ID = oNalog.COMPANY_ID
            m_Bill.CONTACT_ID = oNalog.CONTACT_ID
            m_Bill.SO_ID = oNalog.SO_ID
            m_Bill.SERVICE_NALOG_ID = oNalog.ID
            m_Bill.SERVICE_NALOG_LABEL = oNalog.BROJNALOGA
            Me.lblCompany.Text = oNalog.COMPANY_NAME
            Me.lblContact.Text = oNalog.CONTACT_NAME
            Me.lblServisniNalog.Text = m_Bill.SERVICE_NALOG_LABEL
            ' m_COMPANY_ODGODA, passed here together with the company ID, decides the due date
            ' just below.
            Call SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Bill.COMPANY_ID, m_COMPANY_ODGODA)
            ' With a company and a positive delay, the due date counts from the delivery date,
            ' e.g. delivery today and delay 15 gives a due date 15 days from now. Otherwise the
            ' three dates are set back to the same defaults as above.
            If m_Bill.COMPANY_ID > 0 And m_COMPANY_ODGODA > 0 Then
                Dim oDate As Date = CDate(dtDateDelivered.Value)
                oDate = oDate.AddDays(m_COMPANY_ODGODA)
                Me.dtDateValuta.Value = oDate
            Else
                Me.dtDateDocument.Value = Now
                Me.dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
                Me.dtDateDelivered.Value = Now
            End If
            If G_Postavke_LOCAL.SER_TRANSFER_DATA_TO_BILL_DESC = True Then
                ' Trim removes the leading line break that appears when the description was empty
                ' before the append.
                txtDescription.Text = txtDescription.Text + vbNewLine + oNalog.GetPredmetServisaData()
                txtDescription.Text = txtDescription.Text.Trim
            End If
            lblPDV.Text = "0"
            lblTotal.Text = "0"
            If G_Postavke_LOCAL.SER_TRANSFER_NALOG_NUM_AND_ORDER_NUM_TO_DESC = True Then
                If oNalog.SN_PARTNER_NARUDZBA_BR <> "" Then
                    ' Prepended, so the order number ends up above the existing text.
                    txtDescription.Text = vbNewLine + "Broj narudžbe: " + oNalog.SN_PARTNER_NARUDZBA_BR + vbNewLine + txtDescription.Text
                    txtDescription.Text = txtDescription.Text.Trim
                End If
                ' Without an order label, the order's note is appended instead. With a label,
                ' "Nalog: …" and a blank line are prepended above the order-number line added just
                ' before, giving "Nalog: X", an empty line, then "Broj narudžbe: Y".
                If oNalog.BROJNALOGA = "" Then
                    txtDescription.Text = txtDescription.Text + vbNewLine + oNalog.NAPOMENA
                    txtDescription.Text = txtDescription.Text.Trim
                Else
                    txtDescription.Text = vbNewLine + "Nalog: " + oNalog.BROJNALOGA + vbNewLine + vbNewLine + txtDescription.Text
                    txtDescription.Text = txtDescription.Text.Trim
                End If
            End If
            ' The order type picks which configured cost centre the bill is booked to; its name is
            ' shown in the label.
            If oNalog.TIP_ID = 4 Then
                m_Bill.PROFITNI_CENTAR_ID = G_Postavke_DB.SER_MT_ID_SN_PRO
                Me.lblProfitniCentar.Text = GetMjestaTroska_By_ID(G_Postavke_DB.SER_MT_ID_SN_PRO)
            Else
                m_Bill.PROFITNI_CENTAR_ID = G_Postavke_DB.SER_MT_ID_SN
                Me.lblProfitniCentar.Text = GetMjestaTroska_By_ID(G_Postavke_DB.SER_MT_ID_SN)
            End If
            ' A failure in one article only drops that article; the loop goes on with the rest.
            For i = 0 To oNalog.dtArticals.Rows.Count - 1
                drNew = Nothing
                Try
                    ' The row is added before its fields are set, so if a later assignment throws,
                    ' the partly filled row is removed from m_dtDataSource. The per-row handler then lets
                    ' the remaining items load.
                    drNew = m_dtDataSource.Rows.Add
                    drNew.Item("ID") = 0
                    drNew.Item("NAZIV") = oNalog.dtArticals.Rows(i).Item("ART_NAZIV")
                    drNew.Item("OPIS") = oNalog.dtArticals.Rows(i).Item("SNA_ART_OPIS")
                    drNew.Item("ARTIKAL_ID") = oNalog.dtArticals.Rows(i).Item("SNA_ART_ID")
                    drNew.Item("CODE") = oNalog.dtArticals.Rows(i).Item("ART_SIFRA")
                    drNew.Item("QUANTITY") = oNalog.dtArticals.Rows(i).Item("SNA_COUNT")
                    drNew.Item("RABAT") = oNalog.dtArticals.Rows(i).Item("SNA_DISCOUNT")
                    drNew.Item("JED_MJERE") = oNalog.dtArticals.Rows(i).Item("SNA_MJERA")
                    ' Price, discount and count are read again below for the discounted price and
                    ' total rather than taken from the row just filled.
                    drNew.Item("PRICE") = GetValue(oNalog.dtArticals.Rows(i), "SNA_PRICE")
                    Dim oArtical As New FIN_Artical(CInt(oNalog.dtArticals.Rows(i).Item("SNA_ART_ID")))
                    ' HAVE_PP is set only for a positive special tax amount; otherwise it keeps
                    ' the column's default.
                    If oArtical.PP_IZNOS > 0 Then drNew.Item("HAVE_PP") = True
                    ' Margin-taxed articles carry their purchase price, and SetData refuses to
                    ' close such a bill.
                    If oArtical.TAX_IS_PP_MARZA = True Then
                        drNew.Item("PP_MARZA_NABAVNA_CIJENA") = oArtical.PRICE_NABAVA
                        drNew.Item("HAVE_PP_MARZA") = True
                    Else
                        drNew.Item("PP_MARZA_NABAVNA_CIJENA") = 0
                        drNew.Item("HAVE_PP_MARZA") = False
                    End If
                    drNew.Item("ART_PN") = oArtical.POVRATNA_NAKNADA
                    drNew.Item("PDV") = oArtical.TAX_value
                    drNew.Item("PDV_ID") = oArtical.TAXES_ID
                    drNew.Item("PAKIRANJE") = oArtical.ART_PAKIRANJE
                    ' Number of packages is quantity divided by package size, e.g. 12 pieces in
                    ' packs of 6 gives 2.
                    drNew.Item("PAK_NUM") = drNew.Item("QUANTITY") / drNew.Item("PAKIRANJE")
                    ' Discount is a percentage of the unit price, e.g. price 200 with discount 10
                    ' gives 200 - 20 = 180. With count 3, TOTAL is 540, rounded to two decimals.
                    drNew.Item("PRICE_RABAT") = GetValue(oNalog.dtArticals.Rows(i), "SNA_PRICE") - ((GetValue(oNalog.dtArticals.Rows(i), "SNA_PRICE") * GetValue(oNalog.dtArticals.Rows(i), "SNA_DISCOUNT")) / 100)
                    drNew.Item("TOTAL") = RoundDecimal(CDbl(drNew.Item("PRICE_RABAT") * GetValue(oNalog.dtArticals.Rows(i), "SNA_COUNT")), 2)
                    drNew.Item("DESCRIPTION_ADDITIONAL") = GetValue(oNalog.dtArticals.Rows(i), "SNA_ART_OPIS2")
                    drNew.Item("DELETED") = False
                    drNew.Item("DELETE") = "BRIŠI"
                Catch ex As Exception
                    If drNew IsNot Nothing Then m_dtDataSource.Rows.Remove(drNew)
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next
            ' Advances are looked up by every source the bill may have; OFFER_ID and
            ' REZERVACIJA_ID are whatever m_Bill already holds, since this method does not set
            ' them.
            m_Bill.dtAVANSI = GetUnfacturedAvansi(m_Bill.SO_ID, m_Bill.OFFER_ID, m_Bill.REZERVACIJA_ID, m_Bill.SERVICE_NALOG_ID)
            ' Runs after all rows and advances are in place, so the totals cover them.
            Call Recalculate_Bill()
            ' Commits any pending grid edit to the bound data.
            grdStavke.UpdateData()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Article and tax tables are global and loaded only when still Nothing, so later calls reuse
    ''' them for all forms.
    ''' </summary>
    Public Sub CreateValueList()
        Dim i As Integer
        Try
            If G_Articles Is Nothing Then
                Dim oDbFin As New DAL_DB_FINANCE(G_ConString)
                G_Articles = oDbFin.FIN_ARTIKLI_GetAll()
            End If
            If G_TaxGroups Is Nothing Then Call GetAllTaxes()
            ' With this setting only the tax list is rebuilt; the product, code and barcode lists
            ' keep whatever they held before.
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then
                'create value list for taxes
                TaxesO = New Infragistics.Win.ValueList
                For i = 0 To G_TaxGroups.Rows.Count - 1
                    ' Only valid tax groups are offered; each item's value wraps the TAX_ID and
                    ' its display text is the tax name.
                    If G_TaxGroups.Rows(i).Item("TAX_IS_VALID") Then TaxesO.ValueListItems.Add(New DRATATO.BASE_IMPUT(CInt(GetValue(G_TaxGroups.Rows(i), "TAX_ID"))), CStr(G_TaxGroups.Rows(i).Item("TAX_NAME")))
                Next
            Else
                ProductsO = New Infragistics.Win.ValueList
                CodesO = New Infragistics.Win.ValueList
                BarcodesO = New Infragistics.Win.ValueList
                TaxesO = New Infragistics.Win.ValueList
                For i = 0 To G_Articles.Rows.Count - 1
                    ' Only active articles that are goods or services go into the lists.
                    If G_Articles.Rows(i).Item("ART_ACTIVE") And (GetValue(G_Articles.Rows(i), "ART_IS_ROBA") Or GetValue(G_Articles.Rows(i), "ART_IS_USLUGA")) Then
                        ' Name and code lists share the article ID as value, so choosing either
                        ' identifies the same article.
                        ProductsO.ValueListItems.Add(New DRATATO.BASE_IMPUT(CInt(GetValue(G_Articles.Rows(i), "ART_ID"))), CStr(G_Articles.Rows(i).Item("ART_NAZIV")))
                        CodesO.ValueListItems.Add(New DRATATO.BASE_IMPUT(CInt(GetValue(G_Articles.Rows(i), "ART_ID"))), CStr(G_Articles.Rows(i).Item("ART_SIFRA")))
                        ' Articles without a barcode get no barcode entry.
                        If GetStringValue(G_Articles.Rows(i), "ART_BAR_KOD") <> "" Then BarcodesO.ValueListItems.Add(New DRATATO.BASE_IMPUT(CInt(GetValue(G_Articles.Rows(i), "ART_ID"))), GetStringValue(G_Articles.Rows(i), "ART_BAR_KOD"))
                    End If
                Next
                For i = 0 To G_TaxGroups.Rows.Count - 1
                    If G_TaxGroups.Rows(i).Item("TAX_IS_VALID") Then TaxesO.ValueListItems.Add(New DRATATO.BASE_IMPUT(CInt(GetValue(G_TaxGroups.Rows(i), "TAX_ID"))), CStr(G_TaxGroups.Rows(i).Item("TAX_NAME")))
                Next
                'sort
                CodesO.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
                ProductsO.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
                BarcodesO.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub LoadProductsValueList()
        Try
            CreateValueList()
            ' A grid with no columns has never been bound, so a fresh item table is created; later
            ' calls keep the existing m_dtDataSource.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then m_dtDataSource = CreateAccount_DataSource()
            Dim dv As DataView = New DataView(m_dtDataSource)
            ' Soft-deleted rows are only hidden; they stay in m_dtDataSource, which SetData hands
            ' to the bill as dtImput.
            dv.RowFilter = "DELETED=FALSE"
            grdStavke.DataSource = dv

            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then
                'PDV
                If grdStavke.DisplayLayout.ValueLists.Exists("PDV") Then grdStavke.DisplayLayout.ValueLists.Remove("PDV")
                ' DropDownValidate limits the cell to entries from the attached list.
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").ValueList = TaxesO
            Else
                ' Lists registered under these names are removed before the columns get the
                ' freshly built ones.
                If grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI") Then grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
                If grdStavke.DisplayLayout.ValueLists.Exists("SIFRE") Then grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")
                If grdStavke.DisplayLayout.ValueLists.Exists("PDV") Then grdStavke.DisplayLayout.ValueLists.Remove("PDV")
                If grdStavke.DisplayLayout.ValueLists.Exists("ART_BAR_KOD") Then grdStavke.DisplayLayout.ValueLists.Remove("ART_BAR_KOD")

                'PRODUCTS
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = ProductsO
                'CODES
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").ValueList = CodesO
                'PDV
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").ValueList = TaxesO
                'ART_BAR_KOD
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").ValueList = BarcodesO
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies form values and totals into m_Bill and runs checks; False means the bill should not
    ''' be saved.
    ''' </summary>
    Public Function SetData() As Boolean
        ' Starts as True. The explicit checks below return False, and an exception caught
        ' at the end also sets the result to False.
        SetData = True
        Try
            m_Bill.USR_ID_CREATED = G_Korisnik_Logged.ID
            m_Bill.DATE_CREATED = Now
            ' CDate on an empty date editor throws, which ends in the catch and returns False.
            m_Bill.DATE_DOCUMENT = CDate(Me.dtDateDocument.Value)
            m_Bill.DATE_VALUTA = CDate(Me.dtDateValuta.Value)
            m_Bill.DATE_DELIVERED = CDate(Me.dtDateDelivered.Value)
            m_Bill.DESCRIPTION = txtDescription.Text
            m_Bill.dtImput = m_dtDataSource
            m_Bill.BL_GLN = txtGLN.Text
            m_Bill.BL_UGOVOR = txtUGOVOR.Text
            m_Bill.BL_PROJEKT = txtPROJEKT.Text
            m_Bill.BL_OTPREMNICA = txtOtpremnica.Text
            m_Bill.PDV = dPDV - dAvans_PDV
            m_Bill.PRICE = dTotal - (dAvans - dAvans_PDV)
            ' Total to be fiscalised: net after advance plus VAT after advance (together dTotal -
            ' dAvans + dPDV), plus the special tax and dPN, rounded to two decimals.
            m_Bill.Fisk_total = Math.Round(dTotal - dAvans + dPDV + m_Bill.PP_IZNOS + dPN, 2)
            m_Bill.PN_IZNOS = dPN
            If m_Bill.BILLL_ID_STORNED > 0 Then
                m_Bill.BILL_TYPE_ID = 9 'storno
            Else
                m_Bill.BILL_TYPE_ID = 9 'otpremnica
            End If
            m_Bill.Fisk_fis_paragon_broj = txtParagon.Text
            m_Bill.BL_PARTNER_NARUDZBA_BR = txtPartnerNarudzbaBroj.Text
            ' Business process rules apply only from G_DATE_FISKAL2 on, for a company buyer, and
            ' for payment types marked "T". Business space 19 always gets "P9"; otherwise the
            ' configured default fills an empty choice only.
            If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" Then
                'fiskalizacija
                If m_Bill.BS_ID = 19 Then
                    'fiskalizacija servisni dio
                    cmbPoslProc.Value = "P9"
                Else
                    If cmbPoslProc.Value = "" Then cmbPoslProc.Value = G_Postavke_LOCAL.FIN_ERACUN_DEFAULT_POSLOVNI_PROCES
                End If
            End If
            m_Bill.BL_FISK2_PROCES = CStr(cmbPoslProc.Value)
            If m_mode = 3 Then
                Dim i As Integer
                For i = 0 To m_dtDataSource.Rows.Count - 1
                    ' Deleted rows stay in the table, so they are skipped here.
                    If GetValue(m_dtDataSource.Rows(i), "DELETED") = True Then Continue For
                    If GetValue(m_dtDataSource.Rows(i), "HAVE_PP_MARZA") Then
                        MessageBox.Show("Postiji artikli s porezom na maržu za rabljena dobra. Posebni porez na maržu nije podržan u modulu 'Prodaja'!", "Info")
                        grdStavke.Focus()
                        Return False
                    End If
                    If GetValue(m_dtDataSource.Rows(i), "HAVE_PP") And m_Bill.PP_IZNOS = 0 Then
                        ' Answering Yes opens the special tax entry and returns False without running
                        ' the code below. Answering No moves on, and the question comes up again for
                        ' each later such row.
                        If MessageBox.Show("Postiji artikli na koje bi trebalo obračunati posebni porez." + vbNewLine + "Želite li prekinuti opciju zaključivanja računa i unjeti posebni porez na motorna vozila?", "Uplit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            SetData = False
                            Call btnPP_Click(Nothing, Nothing)
                            Return False
                        End If
                    End If
                Next
            End If
            ' For multi-payment types the split is asked for again whenever the three parts,
            ' rounded to two decimals, do not add up to Fisk_total, e.g. parts 50 + 25 against a
            ' total of 80. Closing the dialog with anything but OK cancels.
            If GetPayment_OpenMultiPaymentOption_ByID(m_Bill.PAYMENT_TYPE_ID) = True Then
                If Math.Round(m_Bill.BL_TOTAL1 + m_Bill.BL_TOTAL2 + m_Bill.BL_TOTAL3, 2) <> m_Bill.Fisk_total Then
                    Dim frm_PayMulty As New frm_FIN_PaymentTypeMulty(m_Bill)
                    frm_PayMulty.LoadData(m_Bill, 1)
                    Dim PayMultyRes As DialogResult = frm_PayMulty.ShowDialog()
                    frm_PayMulty.Dispose()
                    If PayMultyRes <> System.Windows.Forms.DialogResult.OK Then Return False
                End If
            Else
                ' Single payment: the whole fiscal total goes to the first slot under the bill's
                ' payment type, and the other two slots are cleared.
                m_Bill.BL_TOTAL1 = m_Bill.Fisk_total
                m_Bill.BL_NP1_ID = m_Bill.PAYMENT_TYPE_ID
                m_Bill.BL_TOTAL2 = 0
                m_Bill.BL_NP2_ID = 0
                m_Bill.BL_TOTAL3 = 0
                m_Bill.BL_NP3_ID = 0
            End If
            'replace variables
            If m_Bill.SetExeptionsDescriptions() = True Then txtDescription.Text = m_Bill.DESCRIPTION
        Catch ex As Exception
            SetData = False
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function

End Class
