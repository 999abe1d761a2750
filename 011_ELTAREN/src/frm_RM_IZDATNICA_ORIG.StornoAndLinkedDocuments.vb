' Implements the print, reversal (storno), export and linking actions of an issue-note form. All
' of them read or write the shared state m_DODUMENT, m_mode and the item tables m_ds_Stavke and
' m_ds_ZavisniTroskovi. Print, short print and export act on the stored document. A storno click
' either opens the linked reversing or reversed document, or calls StornDocument, which switches
' the form to alter mode and refills both tables with negated copies of the source rows before
' recalculating. Picker buttons open modal lists, write the chosen id and label into m_DODUMENT
' and a label, and can then load the chosen document's items; label clicks open detail views by
' stored id.
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Reporting.WinForms
Imports DRATATO
Imports DRATATO.mod_Const
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Global

Partial Public Class frm_RM_IZDATNICA_ORIG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints only in ReadOnly_mode; in any other mode the click does nothing. The report dialog
    ''' and the new BackgroundWorker assigned to bwFileSave are used only when the report method
    ''' returns True.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            If m_mode = FRM_MODE.ReadOnly_mode Then
                Dim oFrmReport As New frm_Report

                ' The Boolean result of RM_ISPIS_IZDATNICA decides whether the viewer is shown. On
                ' False, nothing is displayed and no worker is started.
                If oFrmReport.RM_ISPIS_IZDATNICA(oFrmReport.rptViewer.LocalReport, m_DODUMENT) Then
                    oFrmReport.ShowDialog()
                    bwFileSave = New ComponentModel.BackgroundWorker
                    bwFileSave.RunWorkerAsync()

                End If
                oFrmReport.Dispose()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' The edit-permission check runs first. The document is then tested as already reversed
    ''' (STORNED_BY_ID &gt; 0) before it is tested as itself a reversal (STORNED_ID &gt; 0), so only
    ''' a plain document reaches StornDocument. For example, STORNED_BY_ID = 0 and STORNED_ID = 57
    ''' only offers to open document 57 and creates no new reversal.
    ''' </summary>
    Private Sub btnStorn_Click(sender As Object, e As EventArgs) Handles btnStorn.Click
        Try
            If Not CanEdit_RM_Document(m_DODUMENT) Then Exit Sub
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                If MessageBox.Show("Dokument je već storniran dokumentom " & m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL & "!" & vbNewLine & "Želite li otvoriti stornirani račun?",
                               "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)
                End If
            ElseIf m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID > 0 Then

                If MessageBox.Show("Dokument je sam storno dokumenta!" & vbNewLine & "Želite li otvoriti račun koji je storniran ovim računom?",
                               "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)
                End If
            Else
                ' The document passed in is m_DODUMENT itself, so StornDocument reads from and
                ' writes to the same object.
                StornDocument(m_DODUMENT)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a reversal in the form from oDocument's header and rows, with negated quantities and
    ''' dependent costs. The tables are cleared before any rows are added, so the result contains
    ''' only the copied rows. The form is put into Alter_mode first, and Recalculate_Document_Data
    ''' runs only after all rows exist.
    ''' </summary>
    Sub StornDocument(oDocument As RM_Document)
        Try
            ClearControls()
            SetMode(FRM_MODE.Alter_mode)

            m_ds_Stavke.Rows.Clear()
            m_ds_ZavisniTroskovi.Rows.Clear()


            ' The reversal takes the current time as its date, not the source document's date.
            dtDateDocument.Value = Now

            m_DODUMENT.COMPANY_ID = oDocument.COMPANY_ID
            m_DODUMENT.CONTACT_ID = oDocument.CONTACT_ID
            m_DODUMENT.SKLADISTE_ID = oDocument.SKLADISTE_ID
            m_DODUMENT.SO_ID = oDocument.SO_ID
            m_DODUMENT.SO_LABEL = oDocument.SO_LABEL
            lblMjestoTroska.Text = oDocument.MJESTO_TROSKA_NAZIV
            lblDocLabel.Text = ""
            lblSKLADISTA.Text = oDocument.SKLADISTE_NAME
            txtDescription.Text = "Storno dokumenta: " & oDocument.DOC_ZAGLAVLJE_LABEL
            lblStornedDocument.Text = oDocument.DOC_ZAGLAVLJE_LABEL
            ' This link is what lblStornedDocument_Click and the second branch of btnStorn_Click
            ' later follow to reach the reversed document.
            m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID = oDocument.DOC_ZAGLAVLJE_ID

            Dim iArtikalID As Integer
            Dim oFIN_Artikal As FIN_Artical
            Dim newRow As DataRow

            ' Each row has its own Try. A failing row shows a message and the loop continues, but
            ' the row already added by Rows.Add stays in the table with whatever columns were
            ' filled before the error.
            For I As Integer = 0 To oDocument.dtStavke.Rows.Count - 1
                Try
                    newRow = m_ds_Stavke.Rows.Add
                    iArtikalID = oDocument.dtStavke.Rows(I).Item("SDS_ART_ID")
                    ' The article is loaded by id. Sale price, MPC, tax, return fee and packaging
                    ' therefore come from the article's current data, while PRICE_ZAV and
                    ' PRICE_TOT come from the source row.
                    oFIN_Artikal = New FIN_Artical(iArtikalID)
                    newRow.Item("NAZIV") = oDocument.dtStavke.Rows(I).Item("ART_NAZIV")
                    newRow.Item("OPIS") = oDocument.dtStavke.Rows(I).Item("SDS_STAVKA_OPIS")

                    newRow.Item("ARTIKAL_ID") = iArtikalID
                    newRow.Item("CODE") = oDocument.dtStavke.Rows(I).Item("ART_SIFRA")
                    newRow.Item("KPD") = GetStringValue(oDocument.dtStavke.Rows(I), "ART_SIFRA_KPD")
                    ' The quantity is negated so that the reversal offsets the original. For
                    ' example, SDS_COUNT 4 becomes QUANTITY -4.
                    newRow.Item("QUANTITY") = -oDocument.dtStavke.Rows(I).Item("SDS_COUNT")
                    ' With RABAT forced to 0, PRICE_RABAT equals PRICE. For example, 12.50 * (1 -
                    ' 0 / 100) = 12.50.
                    newRow.Item("RABAT") = 0

                    newRow.Item("JED_MJERE") = oDocument.dtStavke.Rows(I).Item("SDS_MJERA")

                    newRow.Item("PRICE") = oFIN_Artikal.PRICE
                    newRow.Item("PRICE_RABAT") = newRow.Item("PRICE") * (1 - newRow.Item("RABAT") / 100)
                    newRow.Item("PRICE_ZAV") = GetValue(oDocument.dtStavke.Rows(I), "SDS_PRICE_JED_ZAVISNI")
                    newRow.Item("PRICE_TOT") = GetValue(oDocument.dtStavke.Rows(I), "SDS_PRICE_JED_TOTAL")
                    newRow.Item("PRICE_JED_PRODAJNI") = oFIN_Artikal.PRICE
                    newRow.Item("PRICE_JED_PRODAJNI_MPC") = oFIN_Artikal.MPC

                    newRow.Item("PDV") = oFIN_Artikal.TAX_value
                    newRow.Item("PDV_ID") = oFIN_Artikal.TAXES_ID
                    newRow.Item("PN") = oFIN_Artikal.POVRATNA_NAKNADA

                    newRow.Item("PAKIRANJE") = oFIN_Artikal.ART_PAKIRANJE

                    ' All three totals use the negated quantity, so they come out negative. For
                    ' example, PRICE_TOT 10 and QUANTITY -4 give TOTAL -40; TOTAL_MPC uses the
                    ' article's current MPC rather than a stored one.
                    newRow.Item("TOTAL") = newRow.Item("PRICE_TOT") * newRow.Item("QUANTITY")
                    newRow.Item("TOTAL_MPC") = newRow.Item("PRICE_JED_PRODAJNI_MPC") * newRow.Item("QUANTITY")
                    newRow.Item("TOTAL_ZAV") = newRow.Item("PRICE_ZAV") * newRow.Item("QUANTITY")

                    newRow.Item("DELETED") = False
                    newRow.Item("DELETE") = "BRIŠI"

                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next
            ' Dependent costs are copied only when the source note has a dependent-cost table.
            ' The document is recalculated in either case.
            If Not oDocument.dtZavisniTroskovi Is Nothing Then

                For I As Integer = 0 To oDocument.dtZavisniTroskovi.Rows.Count - 1
                    Try
                        newRow = m_ds_ZavisniTroskovi.Rows.Add
                        newRow.Item("OPIS") = GetValue(oDocument.dtZavisniTroskovi.Rows(I), "SDZ_OPIS")
                        ' Each dependent cost is copied with its sign flipped. For example, an
                        ' SDZ_PRICE of 30 becomes -30.
                        newRow.Item("PRICE") = -GetValue(oDocument.dtZavisniTroskovi.Rows(I), "SDZ_PRICE")
                        newRow.Item("DELETED") = False
                        newRow.Item("DELETE") = "BRIŠI"
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
            End If
            ' Totals are recomputed from the new rows, then UpdateData commits any pending grid
            ' edits to the bound data.
            Recalculate_Document_Data()
            grdStavke.UpdateData()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Opens the contact detail only when CONTACT_ID is not Guid.Empty. Any exception is swallowed
    ''' without a message.
    ''' </summary>
    Private Sub lblContact_Click(sender As Object, e As EventArgs)
        Try
            If Not m_DODUMENT.CONTACT_ID.Equals(Guid.Empty) Then
                DRATATO.mod_Functions.ShowContactDetail(m_DODUMENT.CONTACT_ID, 2)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' An id of 0 or less means no reversed document is linked, and the click does nothing.
    ''' </summary>
    Private Sub lblStornedDocument_Click(sender As Object, e As EventArgs) Handles lblStornedDocument.Click
        Try
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens the document that reversed this one, if STORNED_BY_ID is greater than 0. Errors are
    ''' ignored.
    ''' </summary>
    Private Sub lblStornedByDocument_Click(sender As Object, e As EventArgs) Handles lblStornedByDocument.Click
        Try
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Requires the service module licence. The picker form then depends on settings:
    ''' SER_NALOG_TYPE_INDEX 1 or 3, or SER_HAVE_OPERACIJE, opens the AUTO list; index 0 opens the
    ''' BASE list; index 2 does nothing.
    ''' </summary>
    Private Sub btnSNList_Click(sender As Object, e As EventArgs) Handles btnSNList.Click
        Try
            If Not G_LicenceStruct.IS_Servis_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The picker is filtered to the document's company. User and payment fields are fixed
            ' to the values given here.
            Dim oFilter As New BASE_FILTER With {.KorisnikID = 0, .Korisnik = "", .IS_PLACANJE = True, .PLACANJE_INDEX = 1}
            oFilter.CompanyID = m_DODUMENT.COMPANY_ID
            oFilter.CompanyName = m_DODUMENT.COMPANY_NAME

            ' Or evaluates every operand, and SER_HAVE_OPERACIJE alone is enough. So index 0 with
            ' operations enabled opens the AUTO list, not the BASE one.
            If G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 1 Or G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 3 Or G_Postavke_DB.SER_HAVE_OPERACIJE Then
                Dim frmList As New frm_SER_ServisniNalogList_Administration_AUTO(oFilter, True, 0, False)
                Dim tDialogRes As DialogResult = frmList.ShowDialog()
                If tDialogRes = Windows.Forms.DialogResult.OK Then
                    If Not frmList.grdItems.ActiveRow Is Nothing Then
                        ' The id and label are set before the load question. Answering No keeps
                        ' the link but loads no items.
                        m_DODUMENT.SERVISNI_NALOG_ID = frmList.CHOSED_ID
                        lblSN.Text = frmList.CHOSED_NAME
                        Dim oRes As DialogResult = MessageBox.Show("Želite li učitati stavke odabranog dokumenta?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        ' The list form is disposed before Exit Sub because the Dispose after the
                        ' If block is skipped on this path.
                        If Not oRes = Windows.Forms.DialogResult.Yes Then frmList.Dispose() : Exit Sub

                        Dim oFIN_SN As New SER_Nalog(m_DODUMENT.SERVISNI_NALOG_ID)
                        LoadSN_Articles(oFIN_SN)

                    End If
                End If
                frmList.Dispose()
            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 0 Then

                ' Same flow as the AUTO branch, but with the BASE list form and a shorter
                ' constructor.
                Dim frmList As New frm_SER_ServisniNalogList_Administration_BASE(oFilter, True)
                Dim tDialogRes As DialogResult = frmList.ShowDialog()
                If tDialogRes = Windows.Forms.DialogResult.OK Then
                    If Not frmList.grdItems.ActiveRow Is Nothing Then
                        m_DODUMENT.SERVISNI_NALOG_ID = frmList.CHOSED_ID
                        lblSN.Text = frmList.CHOSED_NAME
                        Dim oRes As DialogResult = MessageBox.Show("Želite li učitati stavke odabranog dokumenta?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If Not oRes = Windows.Forms.DialogResult.Yes Then frmList.Dispose() : Exit Sub

                        Dim oFIN_SN As New SER_Nalog(m_DODUMENT.SERVISNI_NALOG_ID)
                        LoadSN_Articles(oFIN_SN)

                    End If
                End If
                frmList.Dispose()
            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 2 Then


            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Links a bill from the same company-filtered filter. The id comes from the active row's BL_ID
    ''' and the label from BL_LABEL, and items are loaded only if the user answers Yes.
    ''' </summary>
    Private Sub btnBillList_Click(sender As Object, e As EventArgs) Handles btnBillList.Click
        Try
            Dim oFilter As New BASE_FILTER With {.KorisnikID = 0, .Korisnik = "", .IS_PLACANJE = True, .PLACANJE_INDEX = 1}
            oFilter.CompanyID = m_DODUMENT.COMPANY_ID
            oFilter.CompanyName = m_DODUMENT.COMPANY_NAME


            Dim frmList As New frm_FIN_BillList_Administration(oFilter, True)
            ' The bill list is opened maximised.
            frmList.WindowState = FormWindowState.Maximized
            Dim tDialogRes As DialogResult = frmList.ShowDialog()

            If tDialogRes = Windows.Forms.DialogResult.OK Then
                If Not frmList.grdItems.ActiveRow Is Nothing Then
                    Dim nCOMP_ID As Integer = GetValue(frmList.grdItems.ActiveRow, "BL_ID")
                    m_DODUMENT.BILL_ID = nCOMP_ID
                    lblBill.Text = GetValue(frmList.grdItems.ActiveRow, "BL_LABEL")
                    Dim oRes As DialogResult = MessageBox.Show("Želite li učitati stavke odabranog dokumenta?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    ' Declining keeps the bill link and label; the form is disposed here because
                    ' the later Dispose is skipped.
                    If Not oRes = Windows.Forms.DialogResult.Yes Then frmList.Dispose() : Exit Sub

                    Dim oFIN_Bill As New FIN_Bill(m_DODUMENT.BILL_ID)
                    Load_Bill_Articles(oFIN_Bill)
                End If
            End If
            frmList.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblBill_Click(sender As Object, e As EventArgs) Handles lblBill.Click
        ShowBillDetail(m_DODUMENT.BILL_ID)
    End Sub
    ''' <summary>
    ''' Despite its name, this handler serves lblSN and opens the linked service order by
    ''' SERVISNI_NALOG_ID.
    ''' </summary>
    Private Sub lblSO_Click(sender As Object, e As EventArgs) Handles lblSN.Click
        ShowServisniNalogDetail(m_DODUMENT.SERVISNI_NALOG_ID)
    End Sub
    ''' <summary>
    ''' Editing inside the list is enabled in Alter_mode, or in New_mode when the RM_ALLOW_EDIT
    ''' setting is on. The list form is created once and cached in m_FRM_LIST_ARTICALS; later calls
    ''' only reset its filter through SetTXT_Filter. As a result, constructor-only arguments such as
    ''' ART_LIST_SHOW_FIRST and the trailing 6 apply only to the first opening.
    ''' </summary>
    Private Sub OpenArticalList(Optional ExitAfterSelect As Boolean = False, Optional iSearchFild As Integer = 3, Optional sSearchTxt As String = "", Optional iArtType As Integer = 5)
        Dim ENABLE_EDIT As Boolean
        Try

            If m_mode = FRM_MODE.Alter_mode Or (m_mode = FRM_MODE.New_mode And My.Settings.RM_ALLOW_EDIT) Then
                ENABLE_EDIT = True
            End If

            If m_FRM_LIST_ARTICALS Is Nothing Then
                m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(iArtType, , ENABLE_EDIT, , , , ExitAfterSelect, iSearchFild, ART_LIST_SHOW_FIRST, sSearchTxt, True, , , 6)
            Else
                m_FRM_LIST_ARTICALS.SetTXT_Filter(sSearchTxt, , ENABLE_EDIT, ExitAfterSelect, iArtType)

            End If
            m_FRM_LIST_ARTICALS.ShowDialog()
            ' When the list reports changes, the product value list is reloaded so that the grid
            ' sees the edited articles.
            If m_FRM_LIST_ARTICALS.ISChanged Then
                LoadProductsValueList()
            End If

            ' Cleared after the first display, which only affects a list that is created later.
            ART_LIST_SHOW_FIRST = False

            ' In ReadOnly_mode the list is only for viewing, and no grid editing follows.
            If m_mode = FRM_MODE.ReadOnly_mode Then Exit Sub
            ' Only KOLICINA_ON_ENTER_PRESS changes the outcome here. Both branches of
            ' FIN_NOT_USE_ARTICALS_VALUE_LIST run the same steps.
            If ExitAfterSelect Then
                If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                    If varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS Then
                        ' Needs an active grid row. Without one, the exception is caught and shown
                        ' as a message.
                        grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("QUANTITY")
                        grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                        grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
                    Else
                        EnterEditModeOnAddRow()
                    End If
                Else
                    If varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS Then
                        grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("QUANTITY")
                        grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                        grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
                    Else
                        EnterEditModeOnAddRow()
                    End If
                End If
            Else
                EnterEditModeOnAddRow()

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Unlike OpenArticalList, this variant refuses to open outside the edit modes and shows a
    ''' message instead. The touch list is cached after the first creation, so iArtType only takes
    ''' effect on that first call.
    ''' </summary>
    Private Sub OpenArticalList_TOUCH(Optional iArtType As Integer = 5)
        Try
            If m_mode = FRM_MODE.Alter_mode Or (m_mode = FRM_MODE.New_mode And My.Settings.RM_ALLOW_EDIT) Then
            Else
                MessageBox.Show("Opcija dostupna samo ako je forma u modu za izmjene!", "info")
                Exit Sub
            End If

            If m_FRM_LIST_ARTICALS_TOUCH Is Nothing Then
                m_FRM_LIST_ARTICALS_TOUCH = New frm_FIN_ArticleList_TOUCH(iArtType)
            End If
            m_FRM_LIST_ARTICALS_TOUCH.ShowDialog()
            ART_LIST_SHOW_FIRST = False

            If m_mode = FRM_MODE.ReadOnly_mode Then Exit Sub
            Dim ExitAfterSelect As Boolean = False
            EnterEditModeOnAddRow()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as btnPrint_Click, but fills the short report through RM_ISPIS_IZDATNICA_SHORT.
    ''' </summary>
    Private Sub btnPrintShort_Click(sender As Object, e As EventArgs) Handles btnPrintShort.Click
        Try
            If m_mode = FRM_MODE.ReadOnly_mode Then
                Dim oFrmReport As New frm_Report

                If oFrmReport.RM_ISPIS_IZDATNICA_SHORT(oFrmReport.rptViewer.LocalReport, m_DODUMENT) Then
                    oFrmReport.ShowDialog()
                    bwFileSave = New ComponentModel.BackgroundWorker
                    bwFileSave.RunWorkerAsync()

                End If
                oFrmReport.Dispose()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblSO_Click_1(sender As Object, e As EventArgs) Handles lblSO.Click
        ShowSellerOrderDetail(m_DODUMENT.SO_ID)
    End Sub
    Private Sub lblWO_Click(sender As Object, e As EventArgs) Handles lblWO.Click
        ShowWorkOrderDetail(m_DODUMENT.WO_ID)
    End Sub

    ''' <summary>
    ''' Fetches export data for DOC_ZAGLAVLJE_ID through frm_BASE_DB_Get, then asks for a target
    ''' folder. Cancelling the folder dialog disposes both forms and exits without writing anything.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Try
            Dim pFilter As New BASE_FILTER With {.ID = m_DODUMENT.DOC_ZAGLAVLJE_ID}
            Dim frmDBGet As New frm_BASE_DB_Get
            frmDBGet.SetAction(BASE_DB_GET_ACTIONS.DB_GET_SKLADISTE_IZDATNICA_EXPORT, pFilter)
            frmDBGet.ShowDialog()

            If frmDBGet.isOK Then
                Dim sPATH As String
                Dim sFILE_NAME As String
                Dim oFolderSelect As New FolderBrowserDialog
                If oFolderSelect.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    sPATH = oFolderSelect.SelectedPath
                Else
                    oFolderSelect.Dispose()
                    frmDBGet.Dispose()
                    Exit Sub
                End If
                oFolderSelect.Dispose()
                ' The label is trimmed and slashes become underscores. For example, label "15/A"
                ' gives SD_15_A_Export_ followed by the timestamp in dd_MM_yyyy_HH_mm_ss and the
                ' .px extension, in the chosen folder.
                sFILE_NAME = sPATH & "\SD_" & m_DODUMENT.DOC_ZAGLAVLJE_LABEL.Trim.Replace("/", "_") & "_Export_" & Now.ToString("dd_MM_yyyy_HH_mm_ss") & ".px"
                Export_SkladDoc_ToTelravoDocument(sFILE_NAME, frmDBGet.ResObj)
                Cursor.Current = Cursors.Default

                MessageBox.Show("File uspješno kreiran! Ime file-a:" & vbNewLine & sFILE_NAME, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' When the fetch fails, the form's stored error text is shown instead of creating
                ' a file.
                MessageBox.Show(frmDBGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frmDBGet.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Handles the cost-centre button. The chosen id and name go into m_DODUMENT and the label, and
    ''' a cancelled dialog or a missing active row leaves both unchanged.
    ''' </summary>
    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListMjestoTroska.Click
        Try

            Dim frmList As New frm_ITEM_LIST(True, 12, True, 550)
            If frmList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not frmList.grdItems.ActiveRow Is Nothing Then
                    m_DODUMENT.MJESTO_TROSKA_ID = frmList.CHOSED_ID
                    lblMjestoTroska.Text = frmList.CHOSED_NAME
                    m_DODUMENT.MJESTO_TROSKA_NAZIV = frmList.CHOSED_NAME
                End If
            End If
            frmList.Dispose()
            Exit Sub

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Although it handles clicks on the cost-centre label, this opens the company detail, and only
    ''' when COMPANY_ID is greater than 0.
    ''' </summary>
    Private Sub lblCompany_Click(sender As Object, e As EventArgs) Handles lblMjestoTroska.Click
        Try
            If m_DODUMENT.COMPANY_ID > 0 Then
                DRATATO.mod_Functions.ShowCompanyDetail(m_DODUMENT.COMPANY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uses OpenArticalList's defaults: no exit after select, search field 3, empty text and
    ''' article type 5. Outside ReadOnly_mode it therefore ends in EnterEditModeOnAddRow.
    ''' </summary>
    Private Sub btnArticleList_Click(sender As Object, e As EventArgs) Handles btnArticleList.Click
        Try
            OpenArticalList()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
