' Handles the customer-return form's reversal and linking actions: it builds a reversing document
' from the loaded document or from a delivery note picked in a list, opens linked documents,
' contacts, companies, sales and service orders, opens the article list, and prints. StornDocument
' is the shared path. btnStorn_Click and btnListOtpremnice_Click each hand it a source
' RM_Document, and it fills the form-level m_DODUMENT and the m_ds_Stavke and m_ds_ZavisniTroskovi
' tables with negated quantities and costs. Several handlers check m_mode before acting: the print
' previews and price recalculation need mode 2, and article editing is allowed in mode 3, or in
' mode 1 when a setting permits it. Most handlers report errors through SHOW_EXCEPTION_MESSAGE,
' while the grid cell-button handler and several label click handlers ignore them.
Imports DRATATO.mod_Global
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Reporting.WinForms
Imports Infragistics.Win.Misc

Imports DRATATO

Partial Public Class frm_RM_POVRAT_KUPCA
    Inherits System.Windows.Forms.Form

#Region "GRID Zavisni"
    ''' <summary>
    ''' The row is only flagged through its DELETED column, not removed from its table, so it stays
    ''' in the data until something reads that flag.
    ''' </summary>
    Private Sub grdZavisni_ClickCellButton(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs)
        Try
            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnRedistribute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RedistributeZvisniTrosak()
    End Sub

#End Region

#Region "DOCUMENT FUNCTIONS"
    Private Sub btnStorn_Click(sender As System.Object, e As System.EventArgs) Handles btnStorn.Click
        Try

            ' Nothing happens when CanEdit_RM_Document refuses the document, so no message about
            ' links or reversal is shown.
            If Not CanEdit_RM_Document(m_DODUMENT, False) Then Exit Sub

            ' A document is reversed at most once. If it already has a reversing document
            ' (STORNED_BY_ID > 0), or is itself a reversal (STORNED_ID > 0), the user is offered
            ' the linked document instead of a new reversal.
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                If MessageBox.Show("Dokument je već storniran dokumentom " & m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL & "!" & vbNewLine & "Želite li otvoriti stornirani račun?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)
                End If
            ElseIf m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                If MessageBox.Show("Dokument je sam storno dokumenta!" & vbNewLine & "Želite li otvoriti račun koji je storniran ovim računom?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)
                End If
            Else
                ' Only a document with neither link gets here, and the loaded document itself is
                ' the source of the reversal.
                StornDocument(m_DODUMENT)

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Copies the chosen delivery note into a new return document of type 4 held in m_DODUMENT.
    ''' oDocument is only read. ClearControls and SetMode(3) run first so that the copied values are
    ''' not cleared afterwards.
    ''' </summary>
    Sub StornDocument(ByVal oDocument As RM_Document)
        Try
            ClearControls()
            SetMode(3)

            ' The new document is a customer return (type 4), as SetMode(3) makes it, whether it
            ' reverses a return or a delivery note picked in the delivery-note list.
            m_DODUMENT.DOCUMENT_ID = 4
            ' SetMode(3) made a new document, so the link to the reversed one is set here.
            m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID = oDocument.DOC_ZAGLAVLJE_ID
            ' This label shows the source document; lblStornedDocument_Click opens that document
            ' through DOC_ZAGLAVLJE_STORNED_ID when it is clicked.
            lblOtpremnica.Text = oDocument.DOC_ZAGLAVLJE_LABEL

            lblTitle.Text = "Unos povratnice kupca"
            ' The new document is dated now, not with the source document's date.
            dtDateDocument.Value = Now
            ' Company, contact, warehouse and sales order come from the source, so the return
            ' belongs to the same customer and warehouse.
            m_DODUMENT.COMPANY_ID = oDocument.COMPANY_ID
            m_DODUMENT.CONTACT_ID = oDocument.CONTACT_ID
            m_DODUMENT.SKLADISTE_ID = oDocument.SKLADISTE_ID
            m_DODUMENT.SO_ID = oDocument.SO_ID
            m_DODUMENT.SO_LABEL = oDocument.SO_LABEL

            lblCompany.Text = oDocument.COMPANY_NAME
            lblContact.Text = oDocument.CONTACT_NAME
            lblSKLADISTA.Text = oDocument.SKLADISTE_NAME
            txtDescription.Text = "Povrat po dokumentu: " & oDocument.DOC_ZAGLAVLJE_LABEL

            '-Stavke
            Dim iRow As Integer
            Dim iArtID As Integer
            Dim oArtical As FIN_Artical
            Dim NewRow As DataRow

            ' Each source item row becomes one row in m_ds_Stavke. The row is added before its
            ' columns are filled, so an exception partway leaves that row in the table with only
            ' the columns set so far, shows the message, and the loop moves on to the next item.
            For iRow = 0 To oDocument.dtStavke.Rows.Count - 1
                Try
                    NewRow = m_ds_Stavke.Rows.Add()
                    iArtID = oDocument.dtStavke.Rows(iRow).Item("SDS_ART_ID")
                    ' The article is loaded so that tax, return fee and packaging (set below) come
                    ' from the article record rather than from the source row.
                    oArtical = New FIN_Artical(iArtID)

                    NewRow.Item("NAZIV") = oDocument.dtStavke.Rows(iRow).Item("ART_NAZIV")
                    NewRow.Item("OPIS") = oDocument.dtStavke.Rows(iRow).Item("SDS_STAVKA_OPIS")
                    NewRow.Item("ARTIKAL_ID") = oDocument.dtStavke.Rows(iRow).Item("SDS_ART_ID")
                    NewRow.Item("CODE") = oDocument.dtStavke.Rows(iRow).Item("ART_SIFRA")
                    ' The quantity is negated, so a source count of 5 becomes -5 and every copied
                    ' line carries a negative quantity.
                    NewRow.Item("QUANTITY") = -oDocument.dtStavke.Rows(iRow).Item("SDS_COUNT")
                    NewRow.Item("RABAT") = oDocument.dtStavke.Rows(iRow).Item("SDS_DISCOUNT")
                    NewRow.Item("JED_MJERE") = oDocument.dtStavke.Rows(iRow).Item("SDS_MJERA")
                    NewRow.Item("PRICE_JED_PRODAJNI") = oDocument.dtStavke.Rows(iRow).Item("SDS_PRICE_JED_PRODAJNI")
                    NewRow.Item("PRICE_JED_PRODAJNI_MPC") = oDocument.dtStavke.Rows(iRow).Item("SDS_PRICE_JED_PRODAJNI_MPC")
                    NewRow.Item("PRICE") = GetValue(oDocument.dtStavke.Rows(iRow), "SDS_PRICE_JED")
                    ' The discounted price is derived from the copied price and discount: PRICE 10
                    ' with RABAT 20 gives 10 * (1 - 0.2) = 8.
                    NewRow.Item("PRICE_RABAT") = NewRow.Item("PRICE") * (1 - (NewRow.Item("RABAT") / 100))
                    NewRow.Item("PRICE_ZAV") = GetValue(oDocument.dtStavke.Rows(iRow), "SDS_PRICE_JED_ZAVISNI")
                    NewRow.Item("PRICE_TOT") = GetValue(oDocument.dtStavke.Rows(iRow), "SDS_PRICE_JED_TOTAL")

                    ' QUANTITY is already negative, so this total comes out negative: a selling
                    ' price of 10, a discount of 20 and a quantity of -5 give 10 * 0.8 * -5 = -40.
                    NewRow.Item("TOTAL_VPC") = NewRow.Item("PRICE_JED_PRODAJNI") * (1 - (NewRow.Item("RABAT") / 100)) * NewRow.Item("QUANTITY")
                    ' This total uses the positive source count, so it is negated explicitly to
                    ' match the sign of TOTAL_VPC: PRICE_ZAV 2 with SDS_COUNT 5 gives -10.
                    NewRow.Item("TOTAL_ZAV") = -NewRow.Item("PRICE_ZAV") * GetValue(oDocument.dtStavke.Rows(iRow), "SDS_COUNT")

                    NewRow.Item("PDV") = oArtical.TAX_value
                    NewRow.Item("PDV_ID") = oArtical.TAXES_ID
                    NewRow.Item("PN") = oArtical.POVRATNA_NAKNADA
                    NewRow.Item("PAKIRANJE") = oArtical.ART_PAKIRANJE
                    ' New rows start undeleted and carry the "BRIŠI" caption in the DELETE column,
                    ' the same column key that the cell-button handler reacts to.
                    NewRow.Item("DELETED") = False
                    NewRow.Item("DELETE") = "BRIŠI"

                Catch ex As Exception
                    Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next
            '-Zavisni troskovi
            If oDocument.dtZavisniTroskovi IsNot Nothing Then
                For iRow = 0 To oDocument.dtZavisniTroskovi.Rows.Count - 1
                    Try
                        NewRow = m_ds_ZavisniTroskovi.Rows.Add()
                        NewRow.Item("OPIS") = GetValue(oDocument.dtZavisniTroskovi.Rows(iRow), "SDZ_OPIS")
                        NewRow.Item("PRICE") = -GetValue(oDocument.dtZavisniTroskovi.Rows(iRow), "SDZ_PRICE")
                        NewRow.Item("DELETED") = False
                        NewRow.Item("DELETE") = "BRIŠI"
                    Catch ex As Exception
                        Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
                ' Recalculate_Document_Data runs only in this branch, so a source without a
                ' related-cost table gets no recalculation here; the grid is still updated below
                ' in both cases.
                Recalculate_Document_Data()
                grdStavke.UpdateData()
            End If
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


    Private Sub lblContact_Click(sender As System.Object, e As System.EventArgs) Handles lblContact.Click
        Try
            ' An empty Guid means no contact is set, and then the click does nothing; errors from
            ' the detail view are ignored.
            If Not m_DODUMENT.CONTACT_ID.Equals(System.Guid.Empty) Then
                DRATATO.mod_Functions.ShowContactDetail(m_DODUMENT.CONTACT_ID, 2, False)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub lblCompany_Click(sender As System.Object, e As System.EventArgs) Handles lblCompany.Click
        Try
            ' Only a positive company ID opens the company detail.
            If m_DODUMENT.COMPANY_ID > 0 Then
                DRATATO.mod_Functions.ShowCompanyDetail(m_DODUMENT.COMPANY_ID)
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The handler is wired to lblOtpremnica, the label StornDocument fills with the reversed
    ''' document's label.
    ''' </summary>
    Private Sub lblStornedDocument_Click(sender As System.Object, e As System.EventArgs) Handles lblOtpremnica.Click
        Try

            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub lblStornedByDocument_Click(sender As System.Object, e As System.EventArgs) Handles lblStornedByDocument.Click
        Try

            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens the warehouse journal pre-filtered to document type 3 in the current document's
    ''' warehouse, for picking a document to return.
    ''' </summary>
    Private Sub btnListOtpremnice_Click(sender As System.Object, e As System.EventArgs) Handles btnListOtpremnice.Click
        Try
            Dim oFILTER As New BASE_FILTER
            oFILTER.INDEX = 1
            oFILTER.DOKUMENT_ID = 3
            oFILTER.SKLADISTE_ID = m_DODUMENT.SKLADISTE_ID
            oFILTER.SKLADISTE = mod_Functions.GetSkladisteName_BySklad_ID(m_DODUMENT.SKLADISTE_ID)

            Dim frm As New frm_RM_DnevnikSkladista_o(oFILTER, True, mod_RM_FUNCTIONS.GetSkladisteTypes)

            If frm.ShowDialog() = DialogResult.OK Then
                ' Confirming the dialog without an active row leaves without a message.
                If frm.grdItems.ActiveRow Is Nothing Then Exit Sub
                ' The document is reloaded by the dialog's CHOSED_ID, and these checks repeat
                ' those of btnStorn_Click: it must be type 3, not yet reversed, and not itself a
                ' reversal.
                Dim TMP_document As New RM_Document(frm.CHOSED_ID)
                If TMP_document.DOCUMENT_ID <> 3 Then
                    MessageBox.Show(GetErrorMessage("Dokument nije '" & GetDocumentNameByID(3) & "'!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                If TMP_document.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                    MessageBox.Show(GetErrorMessage("Odabrani dokument je storniran!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                If TMP_document.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                    MessageBox.Show(GetErrorMessage("Odabrani dokument je storno dokumenta " & TMP_document.DOC_ZAGLAVLJE_STORNED_LABEL & "!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                StornDocument(TMP_document)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The list form is created once and kept here; later openings only reset its filter and edit
    ''' flags through SetTXT_Filter.
    ''' </summary>
    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList

    Private Sub OpenArticalList(Optional ByVal ExitAfterSelect As Boolean = False, Optional iSearchFild As Integer = 3, _
                                Optional ByVal sSearchTxt As String = "", Optional ByVal iArtType As Integer = 5)
        Try
            Dim bCanEdit As Boolean
            ' bCanEdit stays False unless the form is in mode 3, or in mode 1 with RM_ALLOW_EDIT
            ' switched on.
            If m_mode = 3 Or (m_mode = 1 And My.Settings.RM_ALLOW_EDIT) Then
                bCanEdit = True
            End If
            If m_FRM_LIST_ARTICALS Is Nothing Then
                m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(iArtType, False, bCanEdit, -1, False, False, ExitAfterSelect, iSearchFild, ART_LIST_SHOW_FIRST, sSearchTxt, True, "", False, 2, False)
            Else
                m_FRM_LIST_ARTICALS.SetTXT_Filter(sSearchTxt, False, bCanEdit, ExitAfterSelect, iArtType)
            End If
            m_FRM_LIST_ARTICALS.ShowDialog()

            ' The product value list is reloaded only when the list form reports changes.
            If m_FRM_LIST_ARTICALS.ISChanged Then LoadProductsValueList()
            ' ART_LIST_SHOW_FIRST is passed only when the list form is constructed, and it is
            ' cleared after the first opening.
            ART_LIST_SHOW_FIRST = False
            ' With a fixed add row on top, editing goes back to that add row once the list closes.
            If grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop Then EnterEditModeOnAddRow()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnArticleList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArticleList.Click
        Try
            OpenArticalList(False, 3)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSendMail_Click(sender As System.Object, e As System.EventArgs) Handles btnSendMail.Click

    End Sub

    Private Sub btnPrintPreview_Click_1(sender As System.Object, e As System.EventArgs) Handles btnPrintPreview.Click
        Try
            ' Printing is allowed only in mode 2. This preview passes False as the third argument,
            ' while the other preview passes True.
            If m_mode <> 2 Then Exit Sub
            Dim frm As New frm_Report
            If frm.RM_ISPIS_POVRAT_KUPCA(frm.rptViewer.LocalReport, m_DODUMENT, False) Then
                frm.ShowDialog()
                bwFileSave = New System.ComponentModel.BackgroundWorker
                ' The background worker starts only when the report was prepared, and only after
                ' the viewer is closed; the report form is disposed in either case.
                bwFileSave.RunWorkerAsync()
            End If
            frm.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnRecalculate_PRICES_Click(sender As System.Object, e As System.EventArgs) Handles btnRecalculate_PRICES.Click
        Try
            ' The recalculation needs mode 2 and a passing CanEdit_RM_Document check with True. It
            ' is run on the server by document ID, and RefreshData then reloads the form so it
            ' shows the new values.
            If Not m_mode = 2 Then Exit Sub
            If Not CanEdit_RM_Document(m_DODUMENT, True) Then Exit Sub
            Dim oFilter As New BASE_FILTER
            oFilter.ID = m_DODUMENT.DOC_ZAGLAVLJE_ID
            Dim db As DAL_DB_SKLADISTA = New DAL_DB_SKLADISTA(G_ConString)
            db.RM_SKL_RECALC_NC_BY_ID(oFilter)

            RefreshData()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

#End Region

#Region "VEZE"
    ''' <summary>
    ''' The sales order list is filtered to the document's company. Choosing an order sets SO_ID and
    ''' lblSO only; StornDocument also fills SO_ID from its source.
    ''' </summary>
    Private Sub btnProdajniNalogList_Click(sender As System.Object, e As System.EventArgs) Handles btnSOList.Click
        Try
            Dim oFILTER As New BASE_FILTER
            oFILTER.KorisnikID = 0
            oFILTER.Korisnik = ""
            oFILTER.IS_PLACANJE = True
            oFILTER.PLACANJE_INDEX = 1
            oFILTER.CompanyID = m_DODUMENT.COMPANY_ID
            oFILTER.CompanyName = m_DODUMENT.COMPANY_NAME

            Dim frm As New frm_FIN_SellerOrderList_Administration(oFILTER, True)
            If frm.ShowDialog() = DialogResult.OK Then
                If frm.grdItems.ActiveRow Is Nothing Then Exit Sub
                m_DODUMENT.SO_ID = frm.CHOSED_ID
                lblSO.Text = frm.CHOSED_NAME
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSNList_Click(sender As System.Object, e As System.EventArgs) Handles btnSNList.Click
        Try
            ' Without the service licence the list is never opened.
            If Not G_LicenceStruct.IS_Servis_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim oFILTER As New BASE_FILTER
            oFILTER.KorisnikID = 0
            oFILTER.Korisnik = ""
            oFILTER.IS_PLACANJE = True
            oFILTER.PLACANJE_INDEX = 1
            oFILTER.CompanyID = m_DODUMENT.COMPANY_ID
            oFILTER.CompanyName = m_DODUMENT.COMPANY_NAME

            ' This condition is tested first, so the database setting SER_HAVE_OPERACIJE selects
            ' the AUTO list even when the local index is 0. Index 0 otherwise gets the BASE list,
            ' and index 2 does nothing.
            If G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 1 Or G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 3 Or G_Postavke_DB.SER_HAVE_OPERACIJE Then

                Dim frm As New frm_SER_ServisniNalogList_Administration_AUTO(oFILTER, True, 0, False)
                If frm.ShowDialog() = DialogResult.OK Then
                    If frm.grdItems.ActiveRow Is Nothing Then Exit Sub
                    m_DODUMENT.SERVISNI_NALOG_ID = frm.CHOSED_ID
                    lblSN.Text = frm.CHOSED_NAME
                End If
            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 0 Then
                Dim frm As New frm_SER_ServisniNalogList_Administration_BASE(oFILTER, True, False)
                If frm.ShowDialog() = DialogResult.OK Then
                    If frm.grdItems.ActiveRow Is Nothing Then Exit Sub
                    m_DODUMENT.SERVISNI_NALOG_ID = frm.CHOSED_ID
                    lblSN.Text = frm.CHOSED_NAME
                End If
            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 2 Then


            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub lblSN_Click(sender As System.Object, e As System.EventArgs) Handles lblSN.Click
        ' The ID is passed with no check, even when no service order has been linked.
        mod_Functions.ShowServisniNalogDetail(m_DODUMENT.SERVISNI_NALOG_ID)
    End Sub

    Private Sub lblSO_Click(sender As System.Object, e As System.EventArgs) Handles lblSO.Click
        ' As with the service order, SO_ID is passed unchecked, and errors are not caught here.
        mod_Functions.ShowSellerOrderDetail(m_DODUMENT.SO_ID)
    End Sub
#End Region

#Region "COPPY / PASTE"

    Private Sub btnCoppy_Click(sender As System.Object, e As System.EventArgs)

    End Sub

#End Region

#Region "OTPREMNICA"

    ''' <summary>
    ''' Same as the full preview, except that True is passed as the third argument and no background
    ''' worker is started afterwards.
    ''' </summary>
    Private Sub btnPrintPreview_SamoKolicine_Click(sender As System.Object, e As System.EventArgs) Handles btnPrintPreview_SamoKolicine.Click
        Try
            If m_mode <> 2 Then Exit Sub
            Dim frm As New frm_Report
            If frm.RM_ISPIS_POVRAT_KUPCA(frm.rptViewer.LocalReport, m_DODUMENT, True) Then
                frm.ShowDialog()
            End If
            frm.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region



End Class
