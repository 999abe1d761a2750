' Imports rows of an external document into this bill's item grid on a background worker, and
' handles the pickers that set the bill's seller order, service order and profit centre, as well
' as sending the e-invoice and editing split payments. The DoWork handler reads the source table
' _dt, may set the bill's company from its first row, and appends one computed row per item to
' m_dtDataSource. Each row's index is reported to the progress form. The completion handler then
' closes that form, binds the grid and recalculates the bill. Each picker opens a modal list and
' copies the chosen ID and name only when the dialog returns OK and a row is active.
Imports DRATATO

Partial Public Class frm_FIN_Bill_MP
    Inherits System.Windows.Forms.Form

#Region " Code Forma "

    Private Sub btnListSO_Click(sender As Object, e As EventArgs) Handles btnListSO.Click
        Try
            ' The filter limits the list to the bill's current company, so the bill's company
            ' should be set before an order is picked.
            Dim FILTER As New BASE_FILTER
            FILTER.KorisnikID = 0
            FILTER.Korisnik = ""
            FILTER.IS_PLACANJE = True
            FILTER.PLACANJE_INDEX = 1
            FILTER.CompanyID = m_Bill.COMPANY_ID
            FILTER.CompanyName = m_Bill.COMPANY_NAME
            Dim frmSoList As New frm_FIN_SellerOrderList_Administration(FILTER, True)
            ' Nothing is changed when the dialog is cancelled or no grid row is active, so an
            ' earlier choice stays in place.
            If frmSoList.ShowDialog() = DialogResult.OK Then
                If frmSoList.grdItems.ActiveRow IsNot Nothing Then
                    m_Bill.SO_ID = frmSoList.CHOSED_ID
                    lblSellerOrder.Text = frmSoList.CHOSED_NAME
                End If
            End If
            frmSoList.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnSNList_Click(sender As Object, e As EventArgs) Handles btnSNList.Click
        Try
            ' The service module licence is checked first; without it no list opens and the bill
            ' is left unchanged.
            If G_LicenceStruct.IS_Servis_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If
            Dim FILTER As New BASE_FILTER
            FILTER.KorisnikID = 0
            FILTER.Korisnik = ""
            FILTER.IS_PLACANJE = True
            FILTER.PLACANJE_INDEX = 1
            FILTER.CompanyID = m_Bill.COMPANY_ID
            FILTER.CompanyName = m_Bill.COMPANY_NAME
            ' The local service-order type index and the database operations flag decide which
            ' list form opens; for index 2, no list is opened.
            If (G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 1) Or (G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 3) Or (G_Postavke_DB.SER_HAVE_OPERACIJE = True) Then
                Dim frmListSN As New frm_SER_ServisniNalogList_Administration_AUTO(FILTER, True, 0, False)
                If frmListSN.ShowDialog() = DialogResult.OK Then
                    If frmListSN.grdItems.ActiveRow IsNot Nothing Then
                        m_Bill.SERVICE_NALOG_ID = frmListSN.CHOSED_ID
                        lblServisniNalog.Text = frmListSN.CHOSED_NAME
                    End If
                End If
                frmListSN.Dispose()
            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 0 Then
                Dim frmListSN As New frm_SER_ServisniNalogList_Administration_BASE(FILTER, True, False)

                If frmListSN.ShowDialog() = DialogResult.OK Then
                    If frmListSN.grdItems.ActiveRow IsNot Nothing Then
                        m_Bill.SERVICE_NALOG_ID = frmListSN.CHOSED_ID
                        lblServisniNalog.Text = frmListSN.CHOSED_NAME
                    End If
                End If
                frmListSN.Dispose()
            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 2 Then

            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub pan3_Paint(sender As Object, e As PaintEventArgs) Handles pan3.Paint

    End Sub
    Private Sub btnListProfitniCentri_Click(sender As Object, e As EventArgs) Handles btnListProfitniCentri.Click
        Try

            ' The button does nothing beyond a message unless profit centres are enabled in the
            ' database settings.
            If G_Postavke_DB.FIN_HAVE_PROFITNI_CENTAR = False Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim FRM As New frm_ITEM_LIST(True, 12, False, 550, 1, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If FRM.ShowDialog = DialogResult.OK Then
                If FRM.grdItems.ActiveRow IsNot Nothing Then
                    ' The chosen ID and name are both stored on the bill, and the name is also
                    ' shown in the label.
                    m_Bill.PROFITNI_CENTAR_ID = FRM.CHOSED_ID
                    lblProfitniCentar.Text = FRM.CHOSED_NAME
                    m_Bill.PROFITNI_CENTAR = FRM.CHOSED_NAME
                End If
            End If
            FRM.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub bwWORK_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwWORK.DoWork
        Try
            ' Only export option 2 does any work; any other value leaves the worker with nothing
            ' to import.
            If m_EXPORT_OPTION = 2 Then
                Dim _DAL = New DAL_DB_FINANCE(G_ConString)
                Dim i As Integer
                Dim dKolicina As Double
                Dim iIDArtikla As Integer
                Dim sSifraArtikla As String
                Dim sNazivArtikla As String
                Dim sNazivArtiklaBaza As String
                Dim sOpisArtikla As String
                Dim dPriceNabava As Double
                Dim dt As DataTable
                ' The company is taken from the first source row only and is looked up or inserted
                ' by its OIB; the returned ID and name replace the bill's company, and with no
                ' rows the bill keeps its company.
                If _dt.Rows.Count > 0 Then
                    Dim _DAL_COMMON As New DAL_DB_BASE_MODUL(G_ConString)
                    Dim CompanyName As String = GetValue(_dt.Rows(0), "COMPANY_NAME")
                    Dim CompanyStreet As String = GetValue(_dt.Rows(0), "COMPANY_STREET")
                    Dim CompanyCity As String = GetValue(_dt.Rows(0), "COMPANY_CITY")
                    Dim CompanyPostalCode As String = GetValue(_dt.Rows(0), "COMPANY_POSTALCODE")
                    Dim CompanyCountry As String = GetValue(_dt.Rows(0), "COMPANY_COUNTRY")
                    Dim CompanyOIB As String = GetValue(_dt.Rows(0), "COMPANY_OIB")
                    dt = _DAL_COMMON.BASE_COMPANY_GetOrInsert_BY_OIB_EXTERNAL_PRODUX(CompanyName, CompanyStreet, CompanyPostalCode, CompanyCity, CompanyOIB, CompanyCountry)
                    m_Bill.COMPANY_ID = GetValue(dt.Rows(0), "COMPANY_ID")
                    m_Bill.COMPANY_NAME = GetValue(dt.Rows(0), "CompanyName")
                End If

                Dim MPC As Double
                Dim dr As DataRow
                Dim A As FIN_Artical
                For i = 0 To _dt.Rows.Count - 1
                    ' The row is reset each pass so that, if Rows.Add itself throws, the catch
                    ' does not remove the row kept from the previous iteration.
                    dr = Nothing
                    Try
                        ' The row is added before it is filled. An exception later in this
                        ' iteration removes the row again, the error is shown,
                        ' and the loop moves on.
                        dr = m_dtDataSource.Rows.Add()
                        iIDArtikla = 0

                        sSifraArtikla = GetValue(_dt.Rows(i), "ART_SIFRA")
                        sNazivArtikla = GetValue(_dt.Rows(i), "ART_NAZIV")
                        dPriceNabava = GetValue(_dt.Rows(i), "PRICE_NABAVA")
                        dKolicina = GetValue(_dt.Rows(i), "STAVKA_COUNT")
                        ' The article is matched by code. If the stored name equals the imported
                        ' name ignoring case, the stored article is used; otherwise the user is
                        ' asked to confirm. When there is no match or the user answers No, a new
                        ' article is created from the source row.
                        dt = _DAL.FIN_ARTIKLI_GetBySifra(sSifraArtikla)
                        If dt.Rows.Count > 0 Then
                            sNazivArtiklaBaza = GetValue(dt.Rows(0), "ART_NAZIV")
                            If sNazivArtiklaBaza.ToUpper.Equals(sNazivArtikla.ToUpper) Then
                                iIDArtikla = GetValue(dt.Rows(0), "ART_ID")
                            Else
                                If MessageBox.Show("Artikal ima istu šifru: '" & sSifraArtikla & "' ali različit naziv. " & vbNewLine & "Da li je artikal '" & sNazivArtikla & "' istovjetan artiklu iz liste artikala pod nazivom '" & sNazivArtiklaBaza & "'?", "UPIT", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                                    iIDArtikla = GetValue(dt.Rows(0), "ART_ID")
                                End If
                            End If
                        End If
                        If (iIDArtikla = 0) Then
                            iIDArtikla = CreateNewArticleTelravoDoc(_dt.Rows(i))
                        End If
                        A = New FIN_Artical(iIDArtikla)


                        sOpisArtikla = GetStringValue(_dt.Rows(i), "STAVKA_OPIS")
                        ' The source uses the marker *!* for line breaks in the item description.
                        sOpisArtikla = sOpisArtikla.Replace("*!*", vbNewLine)

                        dr("ID") = 0
                        dr("NAZIV") = A.NAZIV
                        dr("OPIS") = sOpisArtikla
                        dr("ARTIKAL_ID") = A.ArticleID
                        dr("CODE") = A.SIFRA
                        dr("ART_BAR_KOD") = A.BAR_KOD
                        dr("QUANTITY") = dKolicina
                        dr("RABAT") = GetStringValue(_dt.Rows(i), "STAVKA_DISCOUNT")

                        dr("JED_MJERE") = A.MJERA
                        dr("QUANTITY_SKL") = 0
                        ' HAVE_PP is written only when the article has a positive amount;
                        ' otherwise the column keeps whatever value the new row got by default.
                        If A.PP_IZNOS > 0 Then
                            dr("HAVE_PP") = True
                        End If
                        ' For margin-taxed articles the purchase price is carried on the row,
                        ' because the margin tax is based on it.
                        If A.TAX_IS_PP_MARZA = True Then
                            dr("PP_MARZA_NABAVNA_CIJENA") = A.PRICE_NABAVA
                            dr("HAVE_PP_MARZA") = True
                        Else
                            dr("PP_MARZA_NABAVNA_CIJENA") = 0
                            dr("HAVE_PP_MARZA") = False
                        End If

                        dr("PDV") = A.TAX_value
                        dr("PNP") = A.TAX_PNP_VALUE
                        dr("PDV_ID") = A.TAXES_ID

                        dr("PAKIRANJE") = A.ART_PAKIRANJE
                        ' The quantity is converted to packages, e.g. quantity 12 with packaging 6
                        ' gives 2.
                        dr("PAK_NUM") = dr("QUANTITY") / dr("PAKIRANJE")
                        MPC = GetValue(_dt.Rows(i), "STAVKA_PRODAJNI_MPC")

                        ' For services the imported retail price is used and the net price is
                        ' derived from it, e.g. 125 with 25 percent tax and no PNP gives 125 /
                        ' 1.25 = 100. For goods, PRICE and MPC come from the article record
                        ' instead of the import.
                        If A.IS_USLUGA = True Then
                            dr("MPC") = MPC
                            dr("MPC_RABAT") = Math.Round(MPC * (1 - (dr("RABAT") / 100)), 2)
                            dr("PRICE") = Math.Round(MPC / (1 + (A.TAX_value / 100) + (A.TAX_PNP_VALUE / 100)), 2)
                            dr("IS_USLUGA") = True
                        Else
                            dr("PRICE") = A.PRICE
                            dr("MPC") = A.MPC
                            If MPC = A.MPC Then
                                dr("MPC_RABAT") = Math.Round(MPC * (1 - (dr("RABAT") / 100)), 2)

                            Else
                                dr("MPC_RABAT") = Math.Round(MPC * (1 - (dr("RABAT") / 100)), 2)
                            End If

                            dr("IS_USLUGA") = False
                        End If
                        dr("ART_PN") = A.POVRATNA_NAKNADA
                        ' The discount is applied to the net price, e.g. price 100 with discount
                        ' 10 gives 90, and TOTAL for quantity 3 is then 270.
                        dr("PRICE_RABAT") = dr("PRICE") - dr("PRICE") * dr("RABAT") / 100

                        dr("TOTAL") = RoundDecimal(dr("PRICE_RABAT") * dr("QUANTITY"), 2)
                        dr("DESCRIPTION_ADDITIONAL") = ""
                        ' This replaces the MPC_RABAT written above. The discount applies only to
                        ' the part of the retail price above the return fee, and the fee is added
                        ' back untouched, e.g. MPC 125, fee 0.5, discount 10 gives 124.5 × 0.9 +
                        ' 0.5 = 112.55.
                        dr("MPC_RABAT") = ((dr("MPC") - dr("ART_PN")) * (1 - (dr("RABAT") / 100))) + dr("ART_PN")
                        dr("TOTAL_MPC") = (dr("MPC_RABAT") * dr("QUANTITY"))

                        ' Math.Round rounds midpoints to even by default, so a tiny offset away
                        ' from zero makes halves round outward, e.g. 2.125 becomes 2.1251 and
                        ' rounds to 2.13 instead of 2.12; negatives are pushed the same way.
                        If dr("TOTAL_MPC") > 0 Then
                            dr("TOTAL_MPC") = Math.Round(dr("TOTAL_MPC") + 0.0001, 2)
                        Else
                            dr("TOTAL_MPC") = Math.Round(dr("TOTAL_MPC") - 0.0001, 2)
                        End If


                        dr("DELETED") = False
                        dr("DELETE") = "BRIŠI"

                    Catch ex As Exception
                        If dr IsNot Nothing Then m_dtDataSource.Rows.Remove(dr)
                        MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    ' The percentage stays 0 and the row index travels as UserState; it is
                    ' reported for failed rows too, so progress still advances.
                    bwWORK.ReportProgress(0, i)
                Next

            End If
        Catch ex As Exception
            ' Rethrowing hands the exception to the BackgroundWorker, which exposes it as e.Error
            ' in the completion handler, where it is shown.
            Throw
        End Try
    End Sub

    Private Sub bwWORK_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bwWORK.ProgressChanged
        Try


            If _FRM_PROGRESS IsNot Nothing Then
                If _FRM_PROGRESS.IsDisposed = False Then
                    ' The progress form receives the row index that DoWork passed as UserState.
                    Call _FRM_PROGRESS.SetProgres(e.UserState, 0)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bwWORK_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwWORK.RunWorkerCompleted
        Try

            ' The progress form is closed before any error message, so the message is not hidden
            ' behind it.
            If _FRM_PROGRESS.IsDisposed = False Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()
                Me.ActiveControl = grdStavke
            End If
            If e.Error IsNot Nothing Then
                Mod_Main.SHOW_EXCEPTION_MESSAGE(e.Error.Message)
            End If
            ' The grid is bound to the filled table only here, after the worker has finished, and
            ' the bill totals are then recalculated from its rows.
            grdStavke.DataSource = m_dtDataSource

            Call Recalculate_Bill()
            lblCompany.Text = m_Bill.COMPANY_NAME
            grdStavke.Text = "Broj stavki u listi: " & grdStavke.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btn_eRacun_Click(sender As Object, e As EventArgs) Handles btn_eRacun.Click
        Try

            ' Sending is allowed only when e-invoicing is enabled in the database settings.
            If G_Postavke_DB.FIN_HAVE_ERACUN = False Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Only bills with a company and the payment type sign T are sent. For documents dated
            ' on or after G_DATE_FISKAL2, a business process must be chosen and every item must
            ' have a KPD code; earlier documents are sent without these checks.
            If (m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2) And (m_Bill.COMPANY_ID > 0) And (m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T") Then
                If m_Bill.BL_FISK2_PROCES = "" Then
                    MessageBox.Show("Nije odabran 'Poslovni proces'!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    UltraTabControl2.Tabs("FISK").Selected = True
                    Exit Sub
                End If
                Dim i As Integer
                ' The check stops at the first item without a KPD code, and that item's row is
                ' selected in the grid by its article ID.
                For i = 0 To m_Bill.dtArticals.Rows.Count - 1
                    If GetStringValue(m_Bill.dtArticals.Rows(i), "ART_SIFRA_KPD") = "" Then
                        MessageBox.Show("Svaki artikl MORA imati identifikator klasifikacije artikla iz sheme Klasifikacija proizvoda po djelatnostima: KPD!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        grdStavke.Focus()
                        Dim IdArticle As Integer = GetValue(m_Bill.dtArticals.Rows(i), "BA_ART_ID")
                        GridRowSelect(grdStavke, IdArticle, "ARTIKAL_ID")

                        Exit Sub
                    End If
                Next
                ' The bill is reloaded only when sending reports success.
                If m_Bill.Send_E_RACUN(True) = True Then
                    RefreshData()
                End If
            ElseIf (m_Bill.DATE_DOCUMENT < G_DATE_FISKAL2) And (m_Bill.COMPANY_ID > 0) And (m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T") Then
                If m_Bill.Send_E_RACUN(True) = True Then
                    RefreshData()
                End If
            Else
                MessageBox.Show("Račun je podlježe slanju eRačuna!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub lblPaymentType_Click(sender As Object, e As EventArgs) Handles lblPaymentType.Click
        Try
            ' The split-payment form opens only in mode 3 and only when the bill's payment type
            ' allows multiple payments; any error is silently ignored.
            If m_mode = 3 Then
                If GetPayment_OpenMultiPaymentOption_ByID(m_Bill.PAYMENT_TYPE_ID) Then
                    ' The form-level totals are copied onto the bill first so the payment form
                    ' splits current amounts, e.g. total 125, tax 25, advance 25 with advance tax
                    ' 5 gives PDV 20, PRICE (125 − 25) − 20 = 80 and fiscal total 100.
                    m_Bill.PNP = dPNP
                    m_Bill.PDV = dPDV - dAvans_PDV
                    m_Bill.PRICE = (dTotal - dPDV - dPNP - dPN - m_Bill.PP_IZNOS) - (dAvans - dAvans_PDV)
                    m_Bill.Fisk_total = Math.Round(dTotal - dAvans, 2)
                    m_Bill.PN_IZNOS = dPN
                    Dim FRM As New frm_FIN_PaymentTypeMulty(m_Bill)
                    FRM.LoadData(m_Bill, 1)

                    FRM.ShowDialog()
                    FRM.Dispose()
                    ' The shown payment methods are refreshed after the dialog closes, since the
                    ' form may have changed the bill's payments.
                    SetNacinePlacanja()

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
