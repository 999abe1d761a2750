' Event handlers and helpers for a service-order form. They print or preview the order, open the
' related warehouse, delivery and attached-file dialogs, pick texts from lists into the fault and
' subject boxes, and add item rows to the order's grid. Counts of related documents come from a
' database-fetch dialog into m_Nalog.dtDocumentCounts and are shown on buttons. A background
' worker counts the files in the order's document folder and then updates the Dokumenti button.
' Adding an item opens one of two entry dialogs, picked by m_SKLADISTE_TIP. Values from that
' dialog go into a new row of m_dtDataSource, which backs grdStavke.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

Partial Public Class frm_SER_ServisniNalog_BASE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only acts when m_mode is 2. A local setting chooses between a modal preview in frm_Report
    ''' and direct printing through a separate LocalReport. In either case bwFileSave is recreated
    ''' and started only after SER_ISPIS_ServisniNalog reports success. A cancelled or failed report
    ''' build therefore starts no background save.
    ''' </summary>
    Private Sub btnPrintPreviewServisniNlog_Click(sender As System.Object, e As System.EventArgs) Handles btnPrintPreviewServisniNlog.Click
        Try

            If Me.m_mode = 2 Then
                If G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT = True Then
                    Me.m_frmRep = New frm_Report
                    If Me.m_frmRep.SER_ISPIS_ServisniNalog(Me.m_frmRep.rptViewer.LocalReport, Me.m_Nalog) Then
                        Me.m_frmRep.ShowDialog()
                        Me.bwFileSave = New ComponentModel.BackgroundWorker
                        Me.bwFileSave.RunWorkerAsync()
                    End If
                Else
                    ' This LocalReport is not tied to any viewer. It is filled by a throwaway
                    ' frm_Report instance and handed straight to BASE_PrintReport, so no window is
                    ' shown.
                    Dim m_Lrep As New Microsoft.Reporting.WinForms.LocalReport
                    Dim fNalog As New frm_Report
                    If fNalog.SER_ISPIS_ServisniNalog(m_Lrep, Me.m_Nalog) Then
                        Dim m_PrintRep As New BASE_PrintReport
                        m_PrintRep.PrintReport(m_Lrep, 1, "", "")
                        Me.bwFileSave = New ComponentModel.BackgroundWorker
                        Me.bwFileSave.RunWorkerAsync()
                    End If
                End If

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSkladisniDokumenti_Click(sender As System.Object, e As System.EventArgs) Handles btnSkladisniDokumenti.Click
        Try
            ' The same warehouse-module permission check guards both the warehouse-documents and
            ' the delivered/invoiced dialogs. A user without it gets an info box and nothing
            ' opens.
            If G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine &
                                "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            Dim frmSo As New frm_RM_SO_BL_DOCUMENTI(False, Nothing, Nothing, Me.m_Nalog, Nothing)
            frmSo.ShowDialog()
            ' The order data is reloaded only when the child dialog reports a change, which avoids
            ' a needless refresh after a view-only visit.
            If frmSo.ISChanged Then
                Me.RefreshData()
            End If
            frmSo.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDostavljenoFacturirano_Click(sender As System.Object, e As System.EventArgs) Handles btnDostavljenoFacturirano.Click
        Try
            If G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine &
                                "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Unlike the warehouse-documents dialog, nothing is refreshed after this dialog
            ' closes.
            Dim frmSO As New frm_RM_SO_BL_DOSTAVLJENO_FACTURIRANO(False, Nothing, Nothing, Me.m_Nalog, 1)
            frmSO.ShowDialog()
            frmSO.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListRadnje_Click(sender As System.Object, e As System.EventArgs) Handles btnListRadnje.Click


        ' SER_OPIS_OPTION selects the list source. When it is 0, list 51 is used, and outside mode
        ' 2 it is opened for selection. Any other value uses list 2 through the shared
        ' m_FRM_LIST_RADNJE field.
        If G_Postavke_DB.SER_OPIS_OPTION = 0 Then
            Try
                If Me.m_mode <> 2 Then
                    ' The first constructor argument is True here and False in the mode-2 branch.
                    ' Only this branch reads a chosen item back, so in mode 2 the list can be
                    ' viewed but the fault text is never changed.
                    Dim frm As New frm_ITEM_LIST(True, 51, True, 850, enSourceListOption.NALOZI, 0, False, False, Nothing, Nothing, "", False, "", False, False)
                    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        If frm.CHOSED_ID > 0 Then
                            ' The chosen description is appended on a new line (CR+LF), and the
                            ' whole text is then trimmed. If the box was empty, the leading line
                            ' break therefore disappears.
                            Me.txtOpisKvara.Text = Me.txtOpisKvara.Text & Chr(13) & Chr(10) & frm.CHOSED_OPIS
                            Me.txtOpisKvara.Text = Me.txtOpisKvara.Text.Trim
                        End If
                    End If
                    frm.Dispose()
                Else
                    Dim frm As New frm_ITEM_LIST(False, 51, True, 850, enSourceListOption.NALOZI, 0, False, False, Nothing, Nothing, "", False, "", False, False)
                    frm.ShowDialog()
                    frm.Dispose()
                End If
            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        Else
            Try

                ' Uses the field, not a local, so the ItemChosed handler below also receives this
                ' list's picks. Text is appended both there and after an OK close, and this path
                ' does not trim.
                Me.m_FRM_LIST_RADNJE = New frm_ITEM_LIST(False, 2, True, 700, enSourceListOption.DEFAULT, 0, False, False, Nothing, Nothing, "", False, "", False, False)
                If Me.m_FRM_LIST_RADNJE.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If Me.m_FRM_LIST_RADNJE.CHOSED_ID > 0 Then
                        Me.txtOpisKvara.Text = Me.txtOpisKvara.Text & Chr(13) & Chr(10) & Me.m_FRM_LIST_RADNJE.CHOSED_NAME

                    End If
                End If
            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        End If
    End Sub

    Private Sub m_FRM_LIST_RADNJE_ItemChosed(sNaziv As String) Handles m_FRM_LIST_RADNJE.ItemChosed
        Try
            ' Appends each picked name on its own line and trims the result. Any exception is
            ' swallowed, so a failed append leaves the text as it was.
            Me.txtOpisKvara.Text = (Me.txtOpisKvara.Text & Chr(13) & Chr(10) & sNaziv).Trim
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnListPred_Click(sender As System.Object, e As System.EventArgs) Handles btnListPred.Click
        Try
            ' Reuses m_FRM_LIST_RADNJE for list 3. Its ItemChosed events therefore still reach the
            ' handler that appends to txtOpisKvara. After an OK close, txtPredmetServisa is
            ' replaced rather than appended to.
            Me.m_FRM_LIST_RADNJE = New frm_ITEM_LIST(True, 3, True, 550, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If Me.m_FRM_LIST_RADNJE.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Me.m_FRM_LIST_RADNJE.CHOSED_ID > 0 Then
                    Me.txtPredmetServisa.Text = Me.m_FRM_LIST_RADNJE.CHOSED_NAME

                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

#Region "DOKUMENTI ----------------------------------------------------------"
    ''' <summary>
    ''' A fresh worker is created on each call and started at once. The counting happens in
    ''' bwFileCount_DoWork, and the button is updated in bwFileCount_RunWorkerCompleted.
    ''' </summary>
    Public Sub CheckFiles()
        Try
            Me.bwFileCount = New System.ComponentModel.BackgroundWorker
            Me.bwFileCount.RunWorkerAsync()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

#Region "DOKUMENTI BROJAC"
    ''' <summary>
    ''' Action 1006 with the order ID is run modally through frm_BASE_DB_Get. On success its ResObj
    ''' replaces m_Nalog.dtDocumentCounts and the buttons are redrawn. On failure the worker's error
    ''' text is shown and the old counts are kept.
    ''' </summary>
    Public Sub GetDocumentsCounts()
        Try
            Dim frmGet As New frm_BASE_DB_Get
            frmGet.SetAction(1006, Me.m_Nalog.ID)
            frmGet.ShowDialog()
            If frmGet.isOK Then
                Me.m_Nalog.dtDocumentCounts = frmGet.ResObj
                DisplayDocumentsCountsOnButtons()
            Else
                MessageBox.Show(frmGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frmGet.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads counts only from the first row of dtDocumentCounts. A missing table or row, or a
    ''' missing column, throws into the empty Catch and leaves the buttons as they were. A count
    ''' above zero gives a green icon and a suffix, so SKL_DOC_COUNT = 3 yields "Skladišni dokumenti
    ''' (3)". Zero or less gives the red icon and the bare label.
    ''' </summary>
    Public Sub DisplayDocumentsCountsOnButtons()
        Try
            Dim iCountNalozi As Integer = CInt(GetValue(Me.m_Nalog.dtDocumentCounts.Rows(0), "POD_NALOZI_COUNT"))
            Dim iCountNarudzbe As Integer = CInt(GetValue(Me.m_Nalog.dtDocumentCounts.Rows(0), "NARUDZBE_COUNT"))
            Dim iCountSK As Integer = CInt(GetValue(Me.m_Nalog.dtDocumentCounts.Rows(0), "SKL_DOC_COUNT"))
            Dim iCountRadnje As Integer = CInt(GetValue(Me.m_Nalog.dtDocumentCounts.Rows(0), "RADNJE_COUNT"))

            If iCountSK > 0 Then
                Me.btnSkladisniDokumenti.Appearance.Image = My.Resources.LGH_GREEN
                Me.btnSkladisniDokumenti.Text = "Skladišni dokumenti" & " (" & iCountSK.ToString & ")"

            Else
                Me.btnSkladisniDokumenti.Appearance.Image = My.Resources.LGH_RED
                Me.btnSkladisniDokumenti.Text = "Skladišni dokumenti"
            End If
            If iCountNarudzbe > 0 Then
                Me.btnNarudzbe.Appearance.Image = My.Resources.LGH_GREEN
                Me.btnNarudzbe.Text = "Narudžbe dobavljaču" & " (" & iCountNarudzbe.ToString & ")"

            Else
                Me.btnNarudzbe.Appearance.Image = My.Resources.LGH_RED
                Me.btnNarudzbe.Text = "Narudžbe dobavljaču "
            End If
            If iCountRadnje > 0 Then
                Me.btnRadnje.Appearance.Image = My.Resources.LGH_GREEN
                ' The Radnje label comes from SetControlStatic with "Radnje" and the key
                ' SER_RADNJE rather than from a literal, unlike the other two buttons.
                Me.btnRadnje.Text = SetControlStatic("Radnje", "SER_RADNJE", False) & " (" & iCountRadnje.ToString & ")"
            Else
                Me.btnRadnje.Appearance.Image = My.Resources.LGH_RED
                Me.btnRadnje.Text = SetControlStatic("Radnje", "SER_RADNJE", False)
            End If

        Catch ex As Exception

        End Try
    End Sub
#End Region
    Private Sub btnDokumenti_Click(sender As System.Object, e As System.EventArgs) Handles btnDokumenti.Click
        Try

            ' The document folder is used only when the server setting SER_NALOZI_PATH is
            ' non-blank. Otherwise the user may open the service administration form, and the list
            ' is not opened on this click.
            If G_Postavke_DB.SER_NALOZI_PATH.Trim <> "" Then
                Dim m_Path As String = m_Nalog.GetDocumentPath
                If m_Path <> "" Then
                    Dim m_trf As New frm_Base_DocumentLista(m_Path, True, True, False)
                    m_trf.ShowDialog()
                    m_trf.Dispose()
                    ' Recounts the folder after the list closes, so files added or removed there
                    ' show on the Dokumenti button.
                    Me.CheckFiles()
                End If
            Else
                If MessageBox.Show("Nije postavljena staza za spremanje naloga." & vbNewLine &
                                   "Želite li otvoriti formu za administraciju?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim m_frm As New frm_Admin_SYSTEM_SERVIS
                    m_frm.RefreshData()
                    m_frm.ShowDialog()
                    m_frm.Dispose()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the worker thread and touches no controls. It counts every file in the order's
    ''' folder and all its subfolders. If the folder does not exist, m_FileCount keeps its previous
    ''' value. Errors are swallowed, which also leaves the previous value.
    ''' </summary>
    Private Sub bwFileCount_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwFileCount.DoWork
        Try
            Dim m_path As String = m_Nalog.GetDocumentPath
            If IO.Directory.Exists(m_path) Then
                Me.m_FileCount = IO.Directory.GetFiles(m_path, "*", IO.SearchOption.AllDirectories).Count()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets the button from m_FileCount after the worker finishes. For example, 4 files gives a
    ''' green icon and "Dokumenti (4)", while 0 gives a red icon and "Dokumenti ".
    ''' </summary>
    Private Sub bwFileCount_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileCount.RunWorkerCompleted
        Try
            If Me.m_FileCount > 0 Then
                Me.btnDokumenti.Appearance.Image = My.Resources.LGH_GREEN
                Me.btnDokumenti.Text = "Dokumenti (" & Me.m_FileCount.ToString & ")"
            Else
                Me.btnDokumenti.Appearance.Image = My.Resources.LGH_RED
                Me.btnDokumenti.Text = "Dokumenti "
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Scans every row of m_dtDataSource and wraps each one in SER_NalogArticleItem with the order
    ''' ID. It returns True at the first row with the same article ID that is not a service
    ''' (ARTICAL_IS_USLUGA False), so services can repeat without a warning. A null table, no match
    ''' or any exception gives False.
    ''' </summary>
    Public Function ArticalAlreadyExists(iArtID As Integer) As Boolean
        ArticalAlreadyExists = False
        Try
            If Me.m_dtDataSource IsNot Nothing Then
                Dim i As Integer
                For i = 0 To Me.m_dtDataSource.Rows.Count - 1
                    Dim m_NalogArticle As New SER_NalogArticleItem(Me.m_dtDataSource.Rows(i), m_Nalog.ID)

                    If m_NalogArticle.ArticleID = iArtID And m_NalogArticle.ARTICAL_IS_USLUGA = False Then
                        Return True
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Function
    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        Try
            ' Items cannot be added to an order that already has a bill (BILL_ID > 0) unless the
            ' local setting SER_CAN_BILLED_NALOG_CHANGE allows it.
            If Me.m_Nalog.BILL_ID > 0 And G_Postavke_LOCAL.SER_CAN_BILLED_NALOG_CHANGE = False Then
                MessageBox.Show("Nije dozvoljena administracija stavki naloga iz kojeg je izrađen račun!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            ' m_SKLADISTE_TIP picks the entry dialog: 2 uses frm_SER_NALOG_ITEM_MPC, 1 uses
            ' frm_SER_NALOG_ITEM_VPC, and 0 offers to configure it. Any other value does nothing.
            If Me.m_SKLADISTE_TIP = 2 Then
                Dim frmLogin As New frm_SER_NALOG_ITEM_MPC(Me.m_Nalog, G_Postavke_LOCAL.Show_OPIS, 1, "")
                frmLogin.SetMode(enMode.ADD_ITEM)
                frmLogin.ShowDialog()

                If frmLogin.ISChanged Then
                    ' The duplicate warning fires only after the dialog has been confirmed.
                    ' Answering No disposes the dialog and leaves without adding anything, and
                    ' ISChanged is not set.
                    If ArticalAlreadyExists(frmLogin.m_Imput_SN.ArticleID) = True Then
                        If MessageBox.Show("Artikal je već unesen u nalog! Želite li nastaviti s unosom?", "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                            frmLogin.Dispose()
                            Exit Sub
                        End If
                    End If
                    Me.ISChanged = True
                    ' Rows.Add() with no values appends a row with column defaults and returns it.
                    ' The row is already in the table, and so visible to the grid, while the
                    ' fields below are filled in one by one.
                    Dim ROW As DataRow = Me.m_dtDataSource.Rows.Add()

                    ROW.Item("ID") = 0
                    ROW.Item("NAZIV") = frmLogin.m_Imput_SN.ARTIKAL
                    ROW.Item("OPIS") = frmLogin.m_Imput_SN.ARTIKAL_OPIS
                    ROW.Item("ARTIKAL_ID") = frmLogin.m_Imput_SN.ArticleID
                    ROW.Item("PDV_ID") = frmLogin.m_Imput_SN.TAXES_ID
                    ROW.Item("CODE") = frmLogin.m_Imput_SN.SIFRA
                    ROW.Item("QUANTITY") = frmLogin.m_Imput_SN.COUNT
                    ROW.Item("RABAT") = frmLogin.m_Imput_SN.DISCOUNT
                    ROW.Item("JED_MJERE") = frmLogin.m_Imput_SN.ARTIKAL_MJERA
                    ROW.Item("DESCRIPTION_ADDITIONAL") = frmLogin.m_Imput_SN.ARTIKAL_OPIS2
                    ROW.Item("DELETED") = False
                    ROW.Item("DELETE") = "BRIŠI"

                    ROW.Item("PRICE") = frmLogin.m_Imput_SN.PRICE
                    ' The discounted net price is PRICE × (1 − DISCOUNT/100). For example, PRICE
                    ' 100 and DISCOUNT 10 give 90. With COUNT 3, TOTAL_VPC is 270, rounded to 2
                    ' decimals.
                    ROW.Item("PRICE_RABAT") = frmLogin.m_Imput_SN.PRICE * (1 - frmLogin.m_Imput_SN.DISCOUNT / 100)
                    ROW.Item("TOTAL_VPC") = RoundDecimal(frmLogin.m_Imput_SN.COUNT * ROW.Item("PRICE_RABAT"), 2)
                    ROW.Item("PDV") = frmLogin.m_Imput_SN.TAX_value
                    ROW.Item("PDV_ID") = frmLogin.m_Imput_SN.TAXES_ID
                    ROW.Item("USER_ASIGNED_ID") = frmLogin.m_Imput_SN.USER_ID
                    ROW.Item("USER_ASIGNED") = frmLogin.m_Imput_SN.USER
                    ROW.Item("IS_USLUGA") = frmLogin.m_Imput_SN.ARTICAL_IS_USLUGA
                    ' A non-zero MPC from the dialog is taken as given. Otherwise MPC is derived
                    ' from the net price and tax: 100 × (1 + 25/100) = 125. The discount then
                    ' gives MPC_RABAT 125 × 0.9 = 112.5, and COUNT 3 gives TOTAL_MPC 337.5 plus
                    ' 0.0001, or 337.5001. In both cases the total keeps that 0.0001 and, unlike
                    ' TOTAL_VPC, is not rounded.
                    If frmLogin.m_Imput_SN.MPC <> 0 Then
                        ROW.Item("MPC") = frmLogin.m_Imput_SN.MPC
                        ROW.Item("MPC_RABAT") = frmLogin.m_Imput_SN.MPC_WITH_DISCOUNT
                        ROW.Item("TOTAL_MPC") = frmLogin.m_Imput_SN.MPC_WITH_DISCOUNT * frmLogin.m_Imput_SN.COUNT + 0.0001
                    Else
                        ROW.Item("MPC") = frmLogin.m_Imput_SN.PRICE * (1 + frmLogin.m_Imput_SN.TAX_value / 100)
                        ROW.Item("MPC_RABAT") = ROW.Item("MPC") * (1 - ROW.Item("RABAT") / 100)
                        ROW.Item("TOTAL_MPC") = (ROW.Item("MPC_RABAT") * frmLogin.m_Imput_SN.COUNT) + 0.0001
                    End If
                    ROW.Item("SNA_IS_DODATNO") = frmLogin.m_Imput_SN.IS_DODATNO

                    ' Activates the grid's last row, scrolls it to the top of the scroll region
                    ' and moves focus to the grid. The branch for type 1 only moves focus.
                    Me.grdStavke.Rows(Me.grdStavke.Rows.Count - 1).Activate()
                    Me.grdStavke.ActiveRowScrollRegion.FirstRow = Me.grdStavke.ActiveRow
                    Me.ActiveControl = Me.grdStavke
                End If
                frmLogin.Dispose()

            ElseIf Me.m_SKLADISTE_TIP = 1 Then
                Dim frmLogin As New frm_SER_NALOG_ITEM_VPC(Me.m_Nalog, "")
                frmLogin.SetMode(enMode.ADD_ITEM)
                frmLogin.ShowDialog()

                If frmLogin.ISChanged Then
                    If ArticalAlreadyExists(frmLogin.m_Imput_SN.ArticleID) = True Then
                        If MessageBox.Show("Artikal je već unesen u nalog! Želite li nastaviti s unosom?", "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                            frmLogin.Dispose()
                            Exit Sub
                        End If
                    End If
                    Me.ISChanged = True
                    Dim ROW As DataRow = Me.m_dtDataSource.Rows.Add()

                    ROW.Item("ID") = 0
                    ROW.Item("NAZIV") = frmLogin.m_Imput_SN.ARTIKAL
                    ROW.Item("OPIS") = frmLogin.m_Imput_SN.ARTIKAL_OPIS
                    ROW.Item("ARTIKAL_ID") = frmLogin.m_Imput_SN.ArticleID
                    ROW.Item("PDV_ID") = frmLogin.m_Imput_SN.TAXES_ID
                    ROW.Item("CODE") = frmLogin.m_Imput_SN.SIFRA
                    ROW.Item("QUANTITY") = frmLogin.m_Imput_SN.COUNT
                    ROW.Item("RABAT") = frmLogin.m_Imput_SN.DISCOUNT
                    ROW.Item("JED_MJERE") = frmLogin.m_Imput_SN.ARTIKAL_MJERA
                    ROW.Item("DESCRIPTION_ADDITIONAL") = frmLogin.m_Imput_SN.ARTIKAL_OPIS2
                    ROW.Item("DELETED") = False
                    ROW.Item("DELETE") = "BRIŠI"
                    ' In this branch the MPC fields always come straight from the dialog, with no
                    ' fallback calculation and no 0.0001 added to TOTAL_MPC.
                    ROW.Item("MPC") = frmLogin.m_Imput_SN.MPC
                    ROW.Item("MPC_RABAT") = frmLogin.m_Imput_SN.MPC_WITH_DISCOUNT
                    ROW.Item("TOTAL_MPC") = frmLogin.m_Imput_SN.MPC_WITH_DISCOUNT * frmLogin.m_Imput_SN.COUNT

                    ROW.Item("PRICE") = frmLogin.m_Imput_SN.PRICE
                    ROW.Item("PRICE_RABAT") = frmLogin.m_Imput_SN.PRICE * (1 - frmLogin.m_Imput_SN.DISCOUNT / 100)
                    ROW.Item("TOTAL_VPC") = RoundDecimal(frmLogin.m_Imput_SN.COUNT * ROW.Item("PRICE_RABAT"), 2)
                    ROW.Item("PDV") = frmLogin.m_Imput_SN.TAX_value
                    ROW.Item("PDV_ID") = frmLogin.m_Imput_SN.TAXES_ID
                    ROW.Item("USER_ASIGNED_ID") = frmLogin.m_Imput_SN.USER_ID
                    ROW.Item("USER_ASIGNED") = frmLogin.m_Imput_SN.USER
                    ROW.Item("IS_USLUGA") = frmLogin.m_Imput_SN.ARTICAL_IS_USLUGA
                    ROW.Item("SNA_IS_DODATNO") = frmLogin.m_Imput_SN.IS_DODATNO

                    Me.ActiveControl = Me.grdStavke
                End If
                frmLogin.Dispose()

            ElseIf Me.m_SKLADISTE_TIP = 0 Then
                If MessageBox.Show("Nije postavljeno skladište za servis. Želite li postaviti potrebnu opciju?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim m_frm As New frm_Admin_SYSTEM_SERVIS
                    m_frm.RefreshData()
                    m_frm.ShowDialog()
                    m_frm.Dispose()
                    ' After the admin form closes, the warehouse type is read again from the
                    ' configured SER_SKLADISTE_ID. The next click then uses the new type, but this
                    ' click adds no item.
                    Me.m_SKLADISTE_TIP = GetSkladisteTypeBySklad_ID(G_Postavke_DB.SER_SKLADISTE_ID)
                End If
            End If
        Catch ex As Exception
            ' Any failure while adding is shown as an info box. Fields already written to the new
            ' row stay in the table.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try


    End Sub


End Class
