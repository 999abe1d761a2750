' Event handlers for the service order form: permission-checked buttons that open related dialogs
' (offer, warehouse documents, delivered/invoiced goods, vehicle chooser, margin), item
' maintenance on the order, and a BackgroundWorker that saves a report into the order's document
' folder. The handlers share the form's state: m_Nalog is the order being edited, m_dtDataSource
' holds its item rows shown in grdStavke, and ISChanged records unsaved edits. Adding and editing
' items pick the item dialog from m_SKLADISTE_TIP, and both compute the same discounted price and
' total columns. Deleting only sets the DELETED flag on rows. Saving runs btnSaveSN_Click, then
' bwFileSave_DoWork on a worker thread, then bwFileSave_RunWorkerCompleted, which ends with
' CheckFiles.
Imports System.Data.SqlClient
Imports DRATATO
Imports DRATATO.Mod_Main
Imports System.Drawing.Printing
Imports System.Threading
Partial Public Class frm_SER_ServisniNalog_OPERACIJE
    Inherits System.Windows.Forms.Form

    Private Sub btnOffer_Click(sender As Object, e As EventArgs)
        Try
            ' The offer permission is checked before anything else, so a user without it never
            ' reaches the existing-offer prompt or the new-offer dialog.
            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_OFFERS = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' A positive OFFER_ID means an offer was already made from this order, so no second
            ' one is created; the user can only open the existing one.
            If m_Nalog.OFFER_ID > 0 Then
                If MessageBox.Show("Iz naloga je već kreirana ponuda " & m_Nalog.OFFER_LABEL & "!" & vbNewLine & "Želite li je otvoriti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ShowOfferDetail(m_Nalog.OFFER_ID)
                End If
            Else
                ' Otherwise a new offer dialog is opened with id 0 and filled with this order's
                ' articles before it is shown.
                Dim frm As New frm_FIN_Offer(0)
                frm.LoadServisniNalogArticles(m_Nalog, True)
                frm.ShowDialog()

                ' The form reloads only when the offer dialog reports a change, so cancelling it
                ' costs no reload.
                If frm.ISChanged Then RefreshData()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnPrintPreviewServisniNlog_Click(sender As Object, e As EventArgs)
        Try
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnSkladisniDokumenti_Click(sender As Object, e As EventArgs) Handles btnSkladisniDokumenti.Click
        Try
            If G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The warehouse documents dialog gets the current order as its fourth argument. After
            ' it closes, GetDocumentsCounts refreshes the document counts, because documents may
            ' have been added or removed in the dialog.
            Dim frm As New frm_RM_SO_BL_DOCUMENTI(False, Nothing, Nothing, m_Nalog, Nothing)

            frm.ShowDialog()
            frm.Dispose()

            GetDocumentsCounts()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnDostavljenoFacturirano_Click(sender As Object, e As EventArgs) Handles btnDostavljenoFacturirano.Click
        Try
            If G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Uses the same warehouse-module permission as the documents button. The dialog is
            ' disposed right after ShowDialog because a modal form is not disposed when it closes.
            Dim frm As New frm_RM_SO_BL_DOSTAVLJENO_FACTURIRANO(False, Nothing, Nothing, m_Nalog, 1)

            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnListVozila_Click(sender As Object, e As EventArgs)
        Try
            Dim frm_Ch As New frm_SER_VozilaLista(New BASE_FILTER, True)

            ' Changes are applied only when the chooser returns OK and a positive id. Cancelling
            ' or choosing nothing leaves the current vehicle in place.
            If frm_Ch.ShowDialog = DialogResult.OK Then
                If frm_Ch.CHOSED_ID > 0 Then
                    Dim cls_Voziloj As New cls_Vozilo(frm_Ch.CHOSED_ID)

                    ' The company and contact labels come from the chosen vehicle's data.
                    lblCompany.Text = cls_Voziloj.COMPANY_NAME
                    lblContact.Text = cls_Voziloj.CONTACT_NAME

                    ' The order takes the vehicle id and the vehicle owner's company and contact
                    ' ids. Only the in-memory m_Nalog is changed here; nothing is written to the
                    ' database.
                    m_Nalog.VOZILO_ID = frm_Ch.CHOSED_ID
                    m_Nalog.COMPANY_ID = cls_Voziloj.VLASNIK_COMPANY_ID
                    m_Nalog.CONTACT_ID = cls_Voziloj.VLASNIK_CONTACT_ID
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub txtVoziloRegistracija_Click(sender As Object, e As EventArgs)
        Try
            ' Opens the vehicle only when the order has one (VOZILO_ID > 0). Any error is silently
            ' ignored.
            If m_Nalog.VOZILO_ID > 0 Then ShowVozilo(m_Nalog.VOZILO_ID)
        Catch ex As Exception
        End Try
    End Sub
    Public Sub SetIfSN_SavedThread()
        Try
            ' Starts CheckIfSaved on a separate thread and returns at once.
            Dim T As New Thread(AddressOf CheckIfSaved)

            ' A background thread does not keep the process alive, so closing the application does
            ' not wait for CheckIfSaved.
            T.IsBackground = True

            T.Start()
        Catch ex As Exception
        End Try
    End Sub
    Public Sub CheckIfSaved()
        Try
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' This runs on a worker thread. Exceptions are passed on to RunWorkerCompleted, which
    ''' reports them and still calls CheckFiles.
    ''' </summary>
    Private Sub bwFileSave_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwFileSave.DoWork
        Try
            ' Only option 5 does any work. For any other value the worker completes without error,
            ' and RunWorkerCompleted still calls CheckFiles.
            If _CHOSED_OPTION = 5 Then
                Dim sDIR As String = m_Nalog.GetDocumentPath

                ' An empty document path, or a folder that does not exist, skips the report
                ' without raising an error.
                If sDIR <> "" Then
                    Dim clsPrint As New BASE_PrintReport

                    If IO.Directory.Exists(sDIR) = True Then
                        Dim Report As New Microsoft.Reporting.WinForms.LocalReport
                        Dim frm As New frm_Report

                        ' frm_Report fills the LocalReport for this order. The report is saved
                        ' into the order's folder only when that call returns True.
                        If frm.FIN_ISPIS_PotvrdaObavljenihUslugaDostavljeneRobe(Report, m_Nalog) = True Then
                            Dim clsPrint2 As New BASE_PrintReport
                            clsPrint.Save(Report, 1, sDIR, False)
                        End If
                        ' Both the helper form and the report are disposed inside the
                        ' folder-exists branch, after the save.
                        frm.Dispose()
                        Report.Dispose()
                    End If
                End If
            End If
        Catch ex As Exception
            ' The rethrow keeps the original stack trace, so e.Error in RunWorkerCompleted carries
            ' the exception from the report or save call.
            Throw
        End Try
    End Sub
    Private Sub btnListRadnje_Click(sender As Object, e As EventArgs)
        Try
            ' The list form is stored in the WithEvents field m_FRM_LIST_RADNJE, so its ItemChosed
            ' event reaches m_FRM_LIST_RADNJE_ItemChosed while the dialog is open.
            m_FRM_LIST_RADNJE = New frm_ITEM_LIST(False, 2, True, 700, 1, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If m_FRM_LIST_RADNJE.ShowDialog = DialogResult.OK Then
                If m_FRM_LIST_RADNJE.CHOSED_ID > 0 Then
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub m_FRM_LIST_RADNJE_ItemChosed(sNaziv As String) Handles m_FRM_LIST_RADNJE.ItemChosed
        Try

        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnSaveSN_Click(sender As Object, e As EventArgs)
        Try
            ' Each click creates a new worker. Assigning it to the WithEvents field moves the
            ' handlers to the new worker and detaches them from the old one. A click during a
            ' running save is ignored.
            If bwFileSave IsNot Nothing AndAlso bwFileSave.IsBusy Then Exit Sub
            bwFileSave = New System.ComponentModel.BackgroundWorker
            ' No argument is passed. DoWork reads _CHOSED_OPTION and m_Nalog straight from the
            ' form, so those values are read on the worker thread.
            bwFileSave.RunWorkerAsync()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub bwFileSave_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileSave.RunWorkerCompleted
        ' A failure in DoWork is shown here, and CheckFiles runs after both success and failure.
        If e.Error IsNot Nothing Then SHOW_EXCEPTION_MESSAGE(e.Error.Message)
        CheckFiles()
    End Sub
    Private Sub btnAdd_Click(sender As Object, e As EventArgs)
        Try
            ' VB's And evaluates both sides. Items are locked only when the order already has a
            ' bill (BILL_ID > 0) and the local setting does not allow billed orders to be changed.
            If m_Nalog.BILL_ID > 0 And G_Postavke_LOCAL.SER_CAN_BILLED_NALOG_CHANGE = False Then
                MessageBox.Show("Nije dozvoljena administracija stavki naloga iz kojeg je izrađen račun!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The warehouse type picks the item dialog: 2 opens the MPC dialog, 1 the VPC dialog,
            ' and 0 offers to configure the service warehouse. Any other value does nothing.
            Select Case m_SKLADISTE_TIP
                Case 2
                    Dim FRM As New frm_SER_NALOG_ITEM_MPC(m_Nalog, G_Postavke_LOCAL.Show_OPIS, 1, "")
                    ' SetMode(3) puts the item dialog into its add mode, unlike the edit path,
                    ' which calls LoadData with an existing row instead.
                    FRM.SetMode(3)
                    FRM.ShowDialog()

                    If FRM.ISChanged = True Then
                        ' The duplicate warning applies only to goods, because
                        ' ArticalAlreadyExists ignores rows marked as services. Answering No
                        ' disposes the dialog before leaving, since the Dispose below would be
                        ' skipped.
                        If ArticalAlreadyExists(FRM.m_Imput_SN.ArticleID) Then
                            If MessageBox.Show("Artikal je već unesen u nalog! Želite li nastaviti s unosom?", "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then FRM.Dispose() : Exit Sub
                        End If

                        ISChanged = True
                        ' Rows.Add with no values appends a row of defaults at once and returns
                        ' it. The columns are then filled in place, and the bound grid shows the
                        ' row.
                        Dim drNew As DataRow = m_dtDataSource.Rows.Add

                        drNew("ID") = 0
                        drNew("NAZIV") = FRM.m_Imput_SN.ARTIKAL
                        drNew("OPIS") = FRM.m_Imput_SN.ARTIKAL_OPIS
                        drNew("ARTIKAL_ID") = FRM.m_Imput_SN.ArticleID
                        drNew("PDV_ID") = FRM.m_Imput_SN.TAXES_ID
                        drNew("CODE") = FRM.m_Imput_SN.SIFRA
                        drNew("QUANTITY") = FRM.m_Imput_SN.COUNT
                        drNew("RABAT") = FRM.m_Imput_SN.DISCOUNT
                        drNew("JED_MJERE") = FRM.m_Imput_SN.ARTIKAL_MJERA
                        drNew("DESCRIPTION_ADDITIONAL") = FRM.m_Imput_SN.ARTIKAL_OPIS2
                        drNew("DELETED") = False
                        drNew("DELETE") = "BRIŠI"
                        drNew("MPC") = FRM.m_Imput_SN.MPC
                        drNew("MPC_RABAT") = FRM.m_Imput_SN.MPC_WITH_DISCOUNT
                        drNew("TOTAL_MPC") = RoundDecimal((FRM.m_Imput_SN.MPC_WITH_DISCOUNT * FRM.m_Imput_SN.COUNT), 2)
                        drNew("PRICE") = FRM.m_Imput_SN.PRICE
                        ' PRICE_RABAT is the price less the percent discount. For example, PRICE
                        ' 100 with DISCOUNT 15 gives 100 * (1 - 0.15) = 85.
                        drNew("PRICE_RABAT") = (FRM.m_Imput_SN.PRICE * (1 - (FRM.m_Imput_SN.DISCOUNT / 100)))
                        ' TOTAL_VPC multiplies the PRICE_RABAT value just stored in the row by the
                        ' quantity. With a count of 3, 85 gives 255, which is then passed to
                        ' RoundDecimal with 2 places.
                        drNew("TOTAL_VPC") = RoundDecimal(FRM.m_Imput_SN.COUNT * drNew("PRICE_RABAT"), 2)
                        drNew("PDV") = FRM.m_Imput_SN.TAX_value
                        drNew("PDV_ID") = FRM.m_Imput_SN.TAXES_ID
                        drNew("USER_ASIGNED_ID") = FRM.m_Imput_SN.USER_ID
                        drNew("USER_ASIGNED") = FRM.m_Imput_SN.USER
                        drNew("IS_USLUGA") = FRM.m_Imput_SN.ARTICAL_IS_USLUGA

                        ' Focus goes back to the items grid so the user sees the new row.
                        ActiveControl = grdStavke
                    End If
                    FRM.Dispose()
                Case 1
                    ' The VPC dialog takes only the order and an empty string, but its results
                    ' fill exactly the same columns as the MPC branch.
                    Dim FRM As New frm_SER_NALOG_ITEM_VPC(m_Nalog, "")
                    FRM.SetMode(3)
                    FRM.ShowDialog()

                    If FRM.ISChanged = True Then
                        If ArticalAlreadyExists(FRM.m_Imput_SN.ArticleID) Then
                            If MessageBox.Show("Artikal je već unesen u nalog! Želite li nastaviti s unosom?", "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then FRM.Dispose() : Exit Sub
                        End If

                        ISChanged = True
                        Dim drNew As DataRow = m_dtDataSource.Rows.Add

                        drNew("ID") = 0
                        drNew("NAZIV") = FRM.m_Imput_SN.ARTIKAL
                        drNew("OPIS") = FRM.m_Imput_SN.ARTIKAL_OPIS
                        drNew("ARTIKAL_ID") = FRM.m_Imput_SN.ArticleID
                        drNew("PDV_ID") = FRM.m_Imput_SN.TAXES_ID
                        drNew("CODE") = FRM.m_Imput_SN.SIFRA
                        drNew("QUANTITY") = FRM.m_Imput_SN.COUNT
                        drNew("RABAT") = FRM.m_Imput_SN.DISCOUNT
                        drNew("JED_MJERE") = FRM.m_Imput_SN.ARTIKAL_MJERA
                        drNew("DESCRIPTION_ADDITIONAL") = FRM.m_Imput_SN.ARTIKAL_OPIS2
                        drNew("DELETED") = False
                        drNew("DELETE") = "BRIŠI"
                        drNew("MPC") = FRM.m_Imput_SN.MPC
                        drNew("MPC_RABAT") = FRM.m_Imput_SN.MPC_WITH_DISCOUNT
                        drNew("TOTAL_MPC") = RoundDecimal((FRM.m_Imput_SN.MPC_WITH_DISCOUNT * FRM.m_Imput_SN.COUNT), 2)
                        drNew("PRICE") = FRM.m_Imput_SN.PRICE
                        drNew("PRICE_RABAT") = (FRM.m_Imput_SN.PRICE * (1 - (FRM.m_Imput_SN.DISCOUNT / 100)))
                        drNew("TOTAL_VPC") = RoundDecimal(FRM.m_Imput_SN.COUNT * drNew("PRICE_RABAT"), 2)
                        drNew("PDV") = FRM.m_Imput_SN.TAX_value
                        drNew("PDV_ID") = FRM.m_Imput_SN.TAXES_ID
                        drNew("USER_ASIGNED_ID") = FRM.m_Imput_SN.USER_ID
                        drNew("USER_ASIGNED") = FRM.m_Imput_SN.USER
                        drNew("IS_USLUGA") = FRM.m_Imput_SN.ARTICAL_IS_USLUGA

                        ActiveControl = grdStavke
                    End If
                    FRM.Dispose()
                Case 0
                    ' With no service warehouse set, the user may open the service settings. No
                    ' item is added in this click either way.
                    If MessageBox.Show("Nije postavljeno skladište za servis. Želite li postaviti potrebnu opciju?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Dim FrmS As New frm_Admin_SYSTEM_SERVIS

                        FrmS.RefreshData()
                        FrmS.ShowDialog()
                        FrmS.Dispose()

                        ' The type is read again from the configured warehouse id, so the next
                        ' click on Add uses the new setting.
                        m_SKLADISTE_TIP = GetSkladisteTypeBySklad_ID(G_Postavke_DB.SER_SKLADISTE_ID)
                    End If
            End Select
        Catch ex As Exception
            ' Errors here appear in an Info message box rather than through
            ' SHOW_EXCEPTION_MESSAGE.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub btnDetail_Click_1(sender As Object, e As EventArgs)
        Try
            ' Nothing happens without an active grid row. After that, the same billed-order lock
            ' as Add applies.
            If grdStavke.ActiveRow Is Nothing Then Exit Sub
            If m_Nalog.BILL_ID > 0 And G_Postavke_LOCAL.SER_CAN_BILLED_NALOG_CHANGE = False Then
                MessageBox.Show("Nije dozvoljena administracija stavki naloga iz kojeg je izrađen račun!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' In mode 2 this button does not edit items; the message points the user to the change
            ' button instead.
            If m_mode = 2 Then
                MessageBox.Show("Za izmjenu stavkle kliknite na 'Izmjeni'!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The active grid row is wrapped in an item object, and LoadData passes it to the
            ' dialog so the dialog opens with that row's values.
            Dim SNart As New SER_NalogArticleItem(grdStavke.ActiveRow)

            Select Case m_SKLADISTE_TIP
                Case 2
                    Dim FRM As New frm_SER_NALOG_ITEM_MPC(m_Nalog, G_Postavke_LOCAL.Show_OPIS, 1, "")
                    FRM.LoadData(SNart)
                    FRM.ShowDialog()

                    If FRM.ISChanged = True Then
                        ISChanged = True
                        ISChanged = True
                        ' The results are written into the active row's grid cells, not the
                        ' DataTable directly, so the bound row takes the new values through the
                        ' grid. The row also has its DELETED flag cleared.
                        With grdStavke.ActiveRow
                            .Cells("NAZIV").Value = FRM.m_Imput_SN.ARTIKAL
                            .Cells("OPIS").Value = FRM.m_Imput_SN.ARTIKAL_OPIS
                            .Cells("ARTIKAL_ID").Value = FRM.m_Imput_SN.ArticleID
                            .Cells("PDV_ID").Value = FRM.m_Imput_SN.TAXES_ID
                            .Cells("CODE").Value = FRM.m_Imput_SN.SIFRA
                            .Cells("QUANTITY").Value = FRM.m_Imput_SN.COUNT
                            .Cells("RABAT").Value = FRM.m_Imput_SN.DISCOUNT
                            .Cells("JED_MJERE").Value = FRM.m_Imput_SN.ARTIKAL_MJERA
                            .Cells("DESCRIPTION_ADDITIONAL").Value = FRM.m_Imput_SN.ARTIKAL_OPIS2
                            .Cells("DELETED").Value = False
                            .Cells("DELETE").Value = "BRIŠI"
                            .Cells("MPC").Value = FRM.m_Imput_SN.MPC
                            .Cells("MPC_RABAT").Value = FRM.m_Imput_SN.MPC_WITH_DISCOUNT
                            .Cells("TOTAL_MPC").Value = RoundDecimal((FRM.m_Imput_SN.MPC_WITH_DISCOUNT * FRM.m_Imput_SN.COUNT), 2)
                            .Cells("PRICE").Value = FRM.m_Imput_SN.PRICE
                            .Cells("PRICE_RABAT").Value = (FRM.m_Imput_SN.PRICE * (1 - (FRM.m_Imput_SN.DISCOUNT / 100)))
                            ' TOTAL_VPC reads back the PRICE_RABAT cell just set and uses the same
                            ' formula and rounding as Add.
                            .Cells("TOTAL_VPC").Value = RoundDecimal(FRM.m_Imput_SN.COUNT * .Cells("PRICE_RABAT").Value, 2)
                            .Cells("PDV").Value = FRM.m_Imput_SN.TAX_value
                            .Cells("PDV_ID").Value = FRM.m_Imput_SN.TAXES_ID
                            .Cells("USER_ASIGNED_ID").Value = FRM.m_Imput_SN.USER_ID
                            .Cells("USER_ASIGNED").Value = FRM.m_Imput_SN.USER
                            .Cells("IS_USLUGA").Value = FRM.m_Imput_SN.ARTICAL_IS_USLUGA
                        End With

                        ActiveControl = grdStavke
                    End If
                    FRM.Dispose()
                Case 1
                    Dim FRM As New frm_SER_NALOG_ITEM_VPC(m_Nalog, "")
                    FRM.LoadData(SNart)
                    FRM.ShowDialog()

                    If FRM.ISChanged = True Then
                        ISChanged = True
                        ISChanged = True
                        With grdStavke.ActiveRow
                            .Cells("NAZIV").Value = FRM.m_Imput_SN.ARTIKAL
                            .Cells("OPIS").Value = FRM.m_Imput_SN.ARTIKAL_OPIS
                            .Cells("ARTIKAL_ID").Value = FRM.m_Imput_SN.ArticleID
                            .Cells("PDV_ID").Value = FRM.m_Imput_SN.TAXES_ID
                            .Cells("CODE").Value = FRM.m_Imput_SN.SIFRA
                            .Cells("QUANTITY").Value = FRM.m_Imput_SN.COUNT
                            .Cells("RABAT").Value = FRM.m_Imput_SN.DISCOUNT
                            .Cells("JED_MJERE").Value = FRM.m_Imput_SN.ARTIKAL_MJERA
                            .Cells("DESCRIPTION_ADDITIONAL").Value = FRM.m_Imput_SN.ARTIKAL_OPIS2
                            .Cells("DELETED").Value = False
                            .Cells("DELETE").Value = "BRIŠI"
                            .Cells("MPC").Value = FRM.m_Imput_SN.MPC
                            .Cells("MPC_RABAT").Value = FRM.m_Imput_SN.MPC_WITH_DISCOUNT
                            .Cells("TOTAL_MPC").Value = RoundDecimal(FRM.m_Imput_SN.MPC_WITH_DISCOUNT * FRM.m_Imput_SN.COUNT, 2)
                            .Cells("PRICE").Value = FRM.m_Imput_SN.PRICE
                            .Cells("PRICE_RABAT").Value = (FRM.m_Imput_SN.PRICE * (1 - (FRM.m_Imput_SN.DISCOUNT / 100)))
                            .Cells("TOTAL_VPC").Value = RoundDecimal(FRM.m_Imput_SN.COUNT * .Cells("PRICE_RABAT").Value, 2)
                            .Cells("PDV").Value = FRM.m_Imput_SN.TAX_value
                            .Cells("PDV_ID").Value = FRM.m_Imput_SN.TAXES_ID
                            .Cells("USER_ASIGNED_ID").Value = FRM.m_Imput_SN.USER_ID
                            .Cells("USER_ASIGNED").Value = FRM.m_Imput_SN.USER
                            .Cells("IS_USLUGA").Value = FRM.m_Imput_SN.ARTICAL_IS_USLUGA
                        End With

                        ActiveControl = grdStavke
                    End If
                    FRM.Dispose()
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub btnDelete_Click_1(sender As Object, e As EventArgs)
        Try
            If m_Nalog.BILL_ID > 0 And G_Postavke_LOCAL.SER_CAN_BILLED_NALOG_CHANGE = False Then
                MessageBox.Show("Nije dozvoljena administracija stavki naloga iz kojeg je izrađen račun!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The chooser offers deleting the selected item (1), deleting all items (2) or
            ' cancelling (3).
            Dim frm_Ch As New frm_BASE_ChoseFORM(True)
            frm_Ch.ADD_OPTION(1, "Brisanje odabrane stavke", 0)
            frm_Ch.ADD_OPTION(2, "Brisanje svih stavki", 0)
            frm_Ch.ADD_OPTION(3, "Odustani", 0)

            If frm_Ch.ShowDialog = DialogResult.OK Then
                If frm_Ch.OptionChosed <> 3 Then
                    ' In mode 2 the chosen option is dropped without any message.
                    If m_mode = 2 Then Exit Sub
                    If frm_Ch.OptionChosed = 1 Then
                        If grdStavke.ActiveRow Is Nothing = False Then
                            ' Deletion is soft: the row stays in m_dtDataSource with DELETED set
                            ' to True, and UpdateData pushes the pending grid edit to the data
                            ' source.
                            grdStavke.ActiveRow.Cells("DELETED").Value = True
                            ISChanged = True

                            ActiveControl = grdStavke
                            grdStavke.UpdateData()
                        End If
                    ElseIf frm_Ch.OptionChosed = 2 Then
                        ' Every row is flagged, including rows already marked as deleted. An empty
                        ' table still sets ISChanged.
                        For i As Integer = 0 To m_dtDataSource.Rows.Count - 1
                            m_dtDataSource.Rows(i)("DELETED") = True
                        Next i
                        ISChanged = True
                        ActiveControl = grdStavke
                        grdStavke.UpdateData()
                    End If
                End If
            End If
        Catch ex As Exception
            ' The exception text goes through GetErrorMessage before it is shown.
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True on the first item row whose ArticleID matches and which is not a service. Only
    ''' ArticleID and ARTICAL_IS_USLUGA are compared. A missing table, an empty table or any
    ''' exception during the scan gives False.
    ''' </summary>
    Public Function ArticalAlreadyExists(iArtID As Integer) As Boolean
        ArticalAlreadyExists = False

        Try
            If m_dtDataSource Is Nothing = False Then

                For i As Integer = 0 To m_dtDataSource.Rows.Count - 1
                    ' Each DataRow is wrapped with the order's ID so that the article id and
                    ' service flag can be read through SER_NalogArticleItem.
                    Dim SNart As New SER_NalogArticleItem(m_dtDataSource.Rows(i), m_Nalog.ID)

                    If SNart.ArticleID = iArtID And SNart.ARTICAL_IS_USLUGA = False Then

                        Return True

                    End If
                Next i

            End If
        Catch ex As Exception
        End Try
    End Function
    Private Sub btnRUC_Click(sender As Object, e As EventArgs)
        Try
            Dim blnCanEditStavkeServisnogNaloga As Boolean

            ' The margin dialog may edit items only when the grid currently allows adding new
            ' rows.
            If grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No Then
                blnCanEditStavkeServisnogNaloga = False
            Else
                blnCanEditStavkeServisnogNaloga = True
            End If

            ' The receipt date from the picker and the current item table are copied into m_Nalog
            ' first, because frm_FIN_RUC gets only the order object.
            m_Nalog.DATE_PRIJEM = dtDatePrijem.Value
            m_Nalog.dtImput = m_dtDataSource

            ' An unset receipt date (Date.MinValue) is replaced with the current time before the
            ' margin dialog opens.
            If m_Nalog.DATE_PRIJEM.Equals(Date.MinValue) Then m_Nalog.DATE_PRIJEM = Now

            Dim frm As New frm_FIN_RUC(m_Nalog, blnCanEditStavkeServisnogNaloga, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
