' Implements the document form's buttons and link labels. Save copies the controls into
' m_DODUMENT, runs the quantity-sign, field, stock and company checks, and then inserts or updates
' depending on m_mode before reloading. Modal list dialogs fill the warehouse, company, contact,
' sales-order and bill links, and a context menu clears them again. Storno builds a new unsaved
' document from an existing one, with quantities and dependent costs negated. All handlers share
' m_DODUMENT, m_mode, the company discount and price-list fields, and the m_ds_Stavke and
' m_ds_ZavisniTroskovi tables with the rest of the partial class.
Imports DRATATO

Partial Public Class frm_RM_OTPREMNICA
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Set to True only after a successful Insert or Update. It is public, so code outside the form
    ''' can read it after the form closes.
    ''' </summary>
    Public ISChanged As Boolean = False

    Private ART_LIST_SHOW_FIRST As Boolean = True

#Region "Save & Close & Edit"


    ''' <summary>
    ''' The save runs in a fixed order: copy controls into the document, check signs and fields,
    ''' optionally check stock, apply the company checks on insert only, write, and then reload. Any
    ''' exception is shown as a message and stops the save before ISChanged is set.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' SetData must run first, because IsStavkeOK, ValidateFields and the availability
            ' check all read m_DODUMENT rather than the controls.
            SetData()
            If Not IsStavkeOK(m_DODUMENT) Then
                ' The condition tests the DialogResult of an OK-only message box, so once the
                ' message is shown the save ends here.
                If MessageBox.Show("Stavke za ovaj tip dokumenta nemaju valjan predznak za količinu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information) Then
                    Exit Sub
                End If
            End If
            If Not ValidateFields() Then
                Exit Sub
            End If
            ' The availability form is constructed but not shown here. Only its m_IS_COUNT_OK
            ' result is read, and a False result blocks the save.
            If G_RM_POSTAVKE.CHECK_AVAILABILITY Then
                Dim fprodEl As New frm_WO_Raspolozivost(False, Nothing, Nothing, m_DODUMENT, Nothing, Nothing)
                If Not fprodEl.m_IS_COUNT_OK Then
                    MessageBox.Show("Postoje artikli s nedovoljnim stanjem na skladištu!" & vbNewLine & "Prilagodite količine na dokumentu onima na skladistu!", "Info", MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If

            SetData()
            ' The blocked-company and payment-delay checks apply only when adding. Updating an
            ' existing document skips them, and so does a COMPANY_ID of 0, which means no company
            ' is set.
            If m_mode = Mode.DODAVANJE Then
                If m_DODUMENT.COMPANY_ID <> 0 Then
                    Dim oCopmany As New BASE_Company(m_DODUMENT.COMPANY_ID, "")
                    If oCopmany.COMP_IS_BLOCKED Then
                        MessageBox.Show("Firma je na blok listi i nije dozvoljeno izdavanje robe!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    ' A company with ODGODA_PLACANJA = 0 is rejected only while the global
                    ' FIN_STOP_TRANSACTION_WITHOUT_DELAY setting is on.
                    If G_Postavke_DB.FIN_STOP_TRANSACTION_WITHOUT_DELAY Then
                        If oCopmany.ODGODA_PLACANJA = 0 Then
                            MessageBox.Show("Firma nema odgodu plaćanja te nije dozvoljeno izdavanje robe!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                    End If
                End If
                m_DODUMENT.Insert()
            Else
                m_DODUMENT.Update()
            End If
            ISChanged = True
            ' Reloads the form from the saved object, so the controls show what was written,
            ' including values set by Insert.
            LoadData(m_DODUMENT)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Passes True here, while the storno path passes False for the same permission check.
        If Not CanEdit_RM_Document(m_DODUMENT, True) Then
            Exit Sub
        End If
        ' Reloads the company's special price list and automatic discount, so rows edited
        ' afterwards use the current company terms. The company picker makes the same call.
        SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_DODUMENT.COMPANY_ID, 0)
        SetMode(Mode.EDITIRANJE)
    End Sub

    Private Sub btnCancel_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' In edit mode, Cancel discards unsaved changes by reloading from the database and leaves
        ' the form open. In any other mode it closes the form.
        If m_mode = Mode.EDITIRANJE Then
            RefreshData()
            Exit Sub
        End If
        Me.Close()
    End Sub

    Public Sub RefreshData()
        Try
            ' Builds a fresh RM_Document from DOC_ZAGLAVLJE_ID, so this only works for a document
            ' that has already been saved. Local changes in m_DODUMENT are dropped.
            LoadData(New RM_Document(m_DODUMENT.DOC_ZAGLAVLJE_ID))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears whichever link the context menu was opened on, identified by its SourceControl.
    ''' Nothing is cleared when m_mode is Mode.PREGLED.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelToolStripMenuItem.Click
        If m_mode = Mode.PREGLED Then
            Exit Sub
        End If
        Dim oSender As ToolStripMenuItem
        oSender = DirectCast(sender, ToolStripMenuItem)
        Dim m_CMenu As ContextMenuStrip
        m_CMenu = DirectCast(oSender.Owner, ContextMenuStrip)
        If m_CMenu.SourceControl.Equals(lblSKLADISTA) Then
            m_DODUMENT.SKLADISTE_ID = 0
            lblSKLADISTA.Text = ""
        ElseIf m_CMenu.SourceControl.Equals(lblCompany) Then
            m_DODUMENT.COMPANY_ID = 0
            lblCompany.Text = ""
            m_COMPANY_RABAT = 0.0
            ' Clearing the company also drops its discount and price list, so new rows no longer
            ' get company terms. The contact link is left as it was.
            m_dt_CompanyCjenik = Nothing
        ElseIf m_CMenu.SourceControl.Equals(lblContact) Then
            ' The contact is reset to Nothing rather than 0, which matches the Equals(Nothing)
            ' tests in the contact handlers.
            m_DODUMENT.CONTACT_ID = Nothing
            lblContact.Text = ""
        ElseIf m_CMenu.SourceControl.Equals(lblSO) Then
            m_DODUMENT.SO_ID = 0
            lblSO.Text = ""
        ElseIf m_CMenu.SourceControl.Equals(lblBill) Then
            m_DODUMENT.BILL_ID = 0
            lblBill.Text = ""
        ElseIf m_CMenu.SourceControl.Equals(lblProfitniCentar) Then
            m_DODUMENT.PROFITNI_CENTAR_ID = 0
            lblProfitniCentar.Text = ""
        End If
    End Sub

    Private Sub btnPrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If m_mode = Mode.PREGLED Then
                Exit Sub
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The warehouse list is filtered by G_SKLADISTE.TIP_MP_I_AMBALAZA. The link changes only on OK
    ''' with an active row, and the dialog is disposed on both paths except when an exception is
    ''' thrown.
    ''' </summary>
    Private Sub btnListaSkladista_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListaSkladista.Click
        Try
            Dim SKL_KNSTANT As New frm_RM_SkladisteLista(True, G_SKLADISTE.TIP_MP_I_AMBALAZA)
            If SKL_KNSTANT.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not SKL_KNSTANT.grdItems.ActiveRow Is Nothing Then
                    m_DODUMENT.SKLADISTE_NAME = SKL_KNSTANT.CHOSED_NAME
                    m_DODUMENT.SKLADISTE_ID = SKL_KNSTANT.CHOSED_ID
                    lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME
                End If
            End If
            SKL_KNSTANT.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by two menu items. It copies the text of the control the menu was opened on, and
    ''' clipboard errors are ignored.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim oSender As ToolStripMenuItem
            oSender = DirectCast(sender, ToolStripMenuItem)
            Dim m_CMenu As ContextMenuStrip
            m_CMenu = DirectCast(oSender.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(m_CMenu.SourceControl.Text, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnListComp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListComp.Click
        Try
            Dim fkupci As New frm_BASE_CompanyList(1, True, False)
            If fkupci.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' An ID of 0 or below means nothing was chosen, so the current company is kept.
                If fkupci.CHOSED_COMPANY_ID > 0 Then
                    m_DODUMENT.COMPANY_NAME = fkupci.CHOSED_COMPANY_NAME
                    lblCompany.Text = fkupci.CHOSED_COMPANY_NAME
                    m_DODUMENT.COMPANY_ID = fkupci.CHOSED_COMPANY_ID

                    SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_DODUMENT.COMPANY_ID, 0)
                    ' Asks before applying the discount, and only when the company has a positive
                    ' discount, the grid already has rows and FIN_HAVE_CJENICI is off. With a
                    ' discount of 5, every row's RABAT cell becomes 5, overwriting any discount
                    ' entered per row.
                    If m_COMPANY_RABAT > 0.0 And grdStavke.Rows.Count > 0 And Not G_Postavke_DB.FIN_HAVE_CJENICI Then
                        If MessageBox.Show("Za firmu je odobren popust od " & DoubleToString(m_COMPANY_RABAT) & " %." & vbNewLine & "Želite li unesenim stavkama dodjeliti popust? ", "Upit",
                                        MessageBoxButtons.YesNo, MessageBoxIcon.None) = Windows.Forms.DialogResult.Yes Then
                            Dim i As Integer
                            For i = 0 To grdStavke.Rows.Count - 1
                                grdStavke.Rows(i).Cells("RABAT").Value = m_COMPANY_RABAT
                            Next
                        End If
                    End If
                    ' The contact is cleared because it may belong to the previously chosen
                    ' company.
                    lblContact.Text = ""
                    m_DODUMENT.CONTACT_ID = Nothing
                End If
            End If
            fkupci.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Choosing a contact also sets the company from the dialog's selection, which keeps the two
    ''' links consistent. Unlike the company picker, this does not reload the company discount or
    ''' price list.
    ''' </summary>
    Private Sub btnListContacts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListContacts.Click
        Try
            Dim fListFirme As New frm_BASE_ContactList(m_DODUMENT.COMPANY_ID, m_DODUMENT.COMPANY_NAME, True)
            If fListFirme.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not fListFirme.CHOSED_CONTACT_ID.Equals(Nothing) Then
                    m_DODUMENT.CONTACT_NAME = fListFirme.CHOSED_CONTACT_NAME
                    lblContact.Text = fListFirme.CHOSED_CONTACT_NAME
                    m_DODUMENT.CONTACT_ID = fListFirme.CHOSED_CONTACT_ID
                    m_DODUMENT.COMPANY_NAME = fListFirme.CHOSED_COMPANY_NAME
                    lblCompany.Text = fListFirme.CHOSED_COMPANY_NAME
                    m_DODUMENT.COMPANY_ID = fListFirme.CHOSED_COMPANY_ID
                End If
            End If
            fListFirme.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The local setting decides whether the form opens maximized. It is applied right after
        ' the designer controls exist.
        If G_Postavke_LOCAL.RM_FORM_MAXIMIZED Then
            Me.WindowState = FormWindowState.Maximized
        End If
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub grdZavisni_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs)
        Try
            If e.Cell.Column.Key = "DELETE" Then
                ' The row is marked DELETED instead of being removed, so it stays in the table.
                e.Cell.Row.Cells("DELETED").Value = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnRedistribute_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        RedistributeZvisniTrosak()

    End Sub

    ''' <summary>
    ''' A document is reversed only if it has not already been reversed and is not itself a
    ''' reversal. In either of those cases the user is offered the linked document instead.
    ''' </summary>
    Private Sub btnStorn_Click(sender As Object, e As EventArgs) Handles btnStorn.Click
        Try
            If Not CanEdit_RM_Document(m_DODUMENT, False) Then
                Exit Sub
            End If

            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                If MessageBox.Show("Dokument je već storniran dokumentom " & m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL & "!" & vbNewLine & "Želite li otvoriti stornirani račun?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)
                End If
            ElseIf m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                If MessageBox.Show("Dokument je sam storno dokumenta!" & vbNewLine & "Želite li otvoriti račun koji je storniran ovim računom?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)
                End If
            Else
                StornDocument(m_DODUMENT)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Turns the form into a new, unsaved document that mirrors oDocument with reversed signs. It
    ''' becomes persistent only when the user saves through btnSave, which inserts it because of
    ''' Mode.DODAVANJE.
    ''' </summary>
    Public Sub StornDocument(ByVal oDocument As RM_Document)
        Try
            ClearControls()
            SetMode(Mode.DODAVANJE)


            ' Both tables are emptied first, so rows of the previously shown document are not
            ' mixed into the reversal.
            m_ds_Stavke.Rows.Clear()
            m_ds_ZavisniTroskovi.Rows.Clear()

            ' The reversal is dated now, not with the original document's date.
            dtDateDocument.Value = Now()

            m_DODUMENT.COMPANY_ID = oDocument.COMPANY_ID
            m_DODUMENT.CONTACT_ID = oDocument.CONTACT_ID
            m_DODUMENT.SKLADISTE_ID = oDocument.SKLADISTE_ID

            m_DODUMENT.SO_ID = oDocument.SO_ID
            m_DODUMENT.SO_LABEL = oDocument.SO_LABEL
            m_DODUMENT.SERVISNI_NALOG_ID = oDocument.SERVISNI_NALOG_ID
            m_DODUMENT.SERVISNI_NALOG_LABEL = oDocument.SERVISNI_NALOG_LABEL

            lblCompany.Text = oDocument.COMPANY_NAME
            lblContact.Text = oDocument.CONTACT_NAME
            lblSKLADISTA.Text = oDocument.SKLADISTE_NAME
            txtDescription.Text = "Storno dokumenta: " & oDocument.DOC_ZAGLAVLJE_LABEL
            lblStornedDocument.Text = oDocument.DOC_ZAGLAVLJE_LABEL
            lblSN.Text = oDocument.SERVISNI_NALOG_LABEL
            ' This link is what btnStorn and lblStornedDocument_Click later read to recognise the
            ' reversal.
            m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID = oDocument.DOC_ZAGLAVLJE_ID
            Dim i As Integer
            For i = 0 To oDocument.dtStavke.Rows.Count - 1
                ' Each row has its own Try, so a failing row is reported and the loop continues
                ' with the next one.
                Try
                    Dim art_id As Integer = oDocument.dtStavke.Rows(i).Item("SDS_ART_ID")
                    Dim ARTIKAL As New FIN_Artical(art_id)

                    Dim myRow As DataRow
                    myRow = m_ds_Stavke.Rows.Add()
                    myRow("NAZIV") = oDocument.dtStavke.Rows(i).Item("ART_NAZIV")
                    myRow("OPIS") = oDocument.dtStavke.Rows(i).Item("SDS_STAVKA_OPIS")
                    myRow("ARTIKAL_ID") = oDocument.dtStavke.Rows(i).Item("SDS_ART_ID")
                    myRow("CODE") = oDocument.dtStavke.Rows(i).Item("ART_SIFRA")
                    ' The quantity is negated, so an original count of 3 becomes -3, and every
                    ' total derived from it below turns negative.
                    myRow("QUANTITY") = -oDocument.dtStavke.Rows(i).Item("SDS_COUNT")
                    myRow("RABAT") = oDocument.dtStavke.Rows(i).Item("SDS_DISCOUNT")
                    myRow("JED_MJERE") = oDocument.dtStavke.Rows(i).Item("SDS_MJERA")
                    myRow("PRICE") = GetValue(oDocument.dtStavke.Rows(i), "SDS_PRICE_JED")

                    myRow("PRICE_JED_PRODAJNI") = oDocument.dtStavke.Rows(i).Item("SDS_PRICE_JED_PRODAJNI")
                    myRow("PRICE_JED_PRODAJNI_MPC") = oDocument.dtStavke.Rows(i).Item("SDS_PRICE_JED_PRODAJNI_MPC")

                    Dim PN As Double = GetValue(oDocument.dtStavke.Rows(i), "SDS_PN")
                    myRow("PN") = PN
                    Dim TAX_VALUE As Double = GetValue(oDocument.dtStavke.Rows(i), "TAX_VALUE")
                    Dim TAX_ID As Integer = GetValue(oDocument.dtStavke.Rows(i), "SDS_TAX_ID")
                    myRow("PDV") = TAX_VALUE
                    myRow("PDV_ID") = TAX_ID
                    myRow("PAKIRANJE") = ARTIKAL.ART_PAKIRANJE
                    ' Traced example: a selling price of 100 with RABAT 10 gives PRICE_RABAT 90.
                    ' PRICE_ZAV 5 gives PRICE_TOT 95. QUANTITY -3 gives TOTAL -285 and TOTAL_ZAV
                    ' -15. MARZA is 100/95*100-100, about 5.26.
                    myRow("PRICE_RABAT") = myRow("PRICE_JED_PRODAJNI") * (1 - myRow("RABAT") / 100)
                    myRow("PRICE_ZAV") = GetValue(oDocument.dtStavke.Rows(i), "SDS_PRICE_JED_ZAVISNI")
                    myRow("PRICE_TOT") = myRow("PRICE_RABAT") + myRow("PRICE_ZAV")
                    myRow("TOTAL") = myRow("PRICE_TOT") * myRow("QUANTITY")
                    myRow("TOTAL_ZAV") = myRow("PRICE_ZAV") * myRow("QUANTITY")
                    ' Guards against division by zero when the discounted price plus the dependent
                    ' cost is 0.
                    If myRow("PRICE_TOT") <> 0 Then
                        myRow("MARZA") = ((myRow("PRICE_JED_PRODAJNI") / myRow("PRICE_TOT")) * 100 - 100)
                    Else
                        myRow("MARZA") = 0
                    End If
                    myRow("DELETED") = False
                    ' The text shown on the row's delete button cell.
                    myRow("DELETE") = "BRIŠI"
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            ' Dependent costs are copied only when the source has a table, with each price negated
            ' so they offset the original costs.
            If Not oDocument.dtZavisniTroskovi Is Nothing Then
                For i = 0 To oDocument.dtZavisniTroskovi.Rows.Count - 1
                    Try
                        Dim myRow As DataRow
                        myRow = m_ds_ZavisniTroskovi.Rows.Add()
                        myRow("OPIS") = GetValue(oDocument.dtZavisniTroskovi.Rows(i), "SDZ_OPIS")
                        myRow("PRICE") = -GetValue(oDocument.dtZavisniTroskovi.Rows(i), "SDZ_PRICE")
                        myRow("DELETED") = False
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
            End If

            ' Recomputes the document totals from the new rows. UpdateData then commits any
            ' pending grid edits to the bound table.
            Recalculate_Document_Data()
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


#Region "Veze"

    Private Sub lblContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblContact.Click
        Try
            ' No contact is set, so the click does nothing.
            If m_DODUMENT.CONTACT_ID.Equals(Nothing) Then
                Exit Sub
            End If
            DRATATO.ShowContactDetail(m_DODUMENT.CONTACT_ID, 2, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblCompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Try
            ' A COMPANY_ID of 0 or below means no company, so the click is ignored. The storno
            ' link labels below follow the same rule for their IDs.
            If m_DODUMENT.COMPANY_ID <= 0 Then
                Exit Sub
            End If
            DRATATO.ShowCompanyDetail(m_DODUMENT.COMPANY_ID)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblStornedDocument_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStornedDocument.Click
        Try
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID <= 0 Then
                Exit Sub
            End If
            Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblStornedByDocument_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStornedByDocument.Click
        Try
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID <= 0 Then
                Exit Sub
            End If
            Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnProdajniNalogList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSOList.Click
        Try
            Dim oFilterDocument As New BASE_FILTER
            oFilterDocument.KorisnikID = 0
            oFilterDocument.Korisnik = ""
            oFilterDocument.IS_PLACANJE = True
            oFilterDocument.PLACANJE_INDEX = 1
            ' The sales-order list is prefiltered to the document's current company.
            oFilterDocument.CompanyID = m_DODUMENT.COMPANY_ID
            oFilterDocument.CompanyName = m_DODUMENT.COMPANY_NAME
            Dim FLIST_SO As New frm_FIN_SellerOrderList_Administration(oFilterDocument, True)
            If FLIST_SO.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not FLIST_SO.grdItems.ActiveRow Is Nothing Then
                    m_DODUMENT.SO_ID = FLIST_SO.CHOSED_ID
                    Dim SO As New FIN_SellerOrder(m_DODUMENT.SO_ID)
                    ' The chosen order's articles are loaded straight away in any mode, without
                    ' the confirmation that the bill picker asks for.
                    LoadSO_Articles(SO)
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnBillList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBillList.Click
        Try
            Dim oFilterDocument As New BASE_FILTER
            oFilterDocument.KorisnikID = 0
            oFilterDocument.Korisnik = ""
            oFilterDocument.IS_PLACANJE = True
            oFilterDocument.PLACANJE_INDEX = 1
            oFilterDocument.CompanyID = m_DODUMENT.COMPANY_ID
            oFilterDocument.CompanyName = m_DODUMENT.COMPANY_NAME

            Dim FLIST_BILL As New frm_FIN_BillList_Administration(oFilterDocument, True, False)
            ' The bill list opens maximized and is prefiltered to the current company.
            FLIST_BILL.WindowState = FormWindowState.Maximized
            If FLIST_BILL.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not FLIST_BILL.grdItems.ActiveRow Is Nothing Then
                    Dim CHOSED_ID As Integer = GetValue(FLIST_BILL.grdItems.ActiveRow, "BL_ID")
                    m_DODUMENT.BILL_ID = CHOSED_ID
                    lblBill.Text = GetValue(FLIST_BILL.grdItems.ActiveRow, "BL_LABEL")
                    ' The bill link is kept either way. Its items are loaded only when adding a
                    ' document and the user confirms.
                    If m_mode = Mode.DODAVANJE Then
                        If MessageBox.Show("Želite li učitati stavke odabranog dokumenta?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                            Exit Sub
                        End If
                        Dim Bill As New FIN_Bill(m_DODUMENT.BILL_ID)
                        Load_Bill_Articles(Bill)
                    End If
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblBill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBill.Click
        ' Opens the bill detail for the current BILL_ID.
        ShowBillDetail(m_DODUMENT.BILL_ID)
    End Sub

#End Region

#End Region
End Class
