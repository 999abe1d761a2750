' Handles the buttons and item grid of a service order form: rights-checked launches of related
' document dialogs, a background count of files in the order's document folder that recolours the
' Dokumenti button, and the add and edit dialogs that write article lines into the grid's data.
' Each child dialog is shown modally and disposed afterwards, and some launches reload state when
' they close: RefreshData when the warehouse documents dialog reports a change, CheckFiles after
' browsing the folder, and GetDocumentsCounts after the purchase order dialog. Line dialogs are
' chosen by m_SKLADISTE_TIP: 2 opens frm_SER_NALOG_ITEM_MPC, 1 opens frm_SER_NALOG_ITEM_VPC, and 0
' offers the service settings form. Added lines become new rows of m_dtDataSource, while edits
' overwrite the active grid row's cells, and both set ISChanged.
Imports DRATATO
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_SER_ServisniNalog_OPTOMETRIJA
    Inherits System.Windows.Forms.Form

    Private Sub btnSkladisniDokumenti_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            ' Users without warehouse module rights get an information box, and the dialog is
            ' never created.
            If Not G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL Then
                System.Windows.Forms.MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The dialog receives this form's m_Nalog. After it closes, RefreshData runs only when
            ' the dialog's ISChanged flag is set. Exceptions are reported through
            ' SHOW_EXCEPTION_MESSAGE.
            Dim oFrm As New frm_RM_SO_BL_DOCUMENTI(False, Nothing, Nothing, Me.m_Nalog, Nothing)
            oFrm.ShowDialog()
            If oFrm.ISChanged Then RefreshData()
            oFrm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnDostavljenoFacturirano_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' This is the same warehouse-rights gate as the documents button. Unlike that handler,
            ' nothing on this form is reloaded after the dialog closes.
            If Not G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL Then
                System.Windows.Forms.MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim oFrm As New frm_RM_SO_BL_DOSTAVLJENO_FACTURIRANO(False, Nothing, Nothing, Me.m_Nalog, 1)
            oFrm.ShowDialog()
            oFrm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListRadnje_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub m_FRM_LIST_RADNJE_ItemChosed(ByVal sNaziv As String) Handles m_FRM_LIST_RADNJE.ItemChosed
        Try
            ' Appends the chosen name on a new line below the existing description. Trim strips
            ' the leading line break when txtOpis was empty, so a first choice sits on the first
            ' line: "" plus a newline plus "X" becomes "X". Errors are silently ignored.
            txtOpis.Text = (txtOpis.Text & vbNewLine & sNaziv).Trim
        Catch ex As Exception

        End Try
    End Sub

    ' ---------------- DOCUMENTS ON SERVIS NALOG
    Public Sub CheckFiles()
        Try

            ' Because the field is assigned a new BackgroundWorker and its DoWork and
            ' RunWorkerCompleted handlers use Handles clauses, they attach to the new instance.
            ' Each call therefore starts a fresh count of the document folder.
            bwFileCount = New System.ComponentModel.BackgroundWorker
            bwFileCount.RunWorkerAsync()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub GetDocumentsCounts()
        Try
            Dim oFrm As New frm_BASE_DB_Get
            ' Action 1006 with the order ID is run through the modal frm_BASE_DB_Get. On success
            ' its ResObj is stored as the order's dtDocumentCounts table and the buttons are
            ' updated. Otherwise the dialog's m_bw_ErrMess text is shown in an error box.
            oFrm.SetAction(1006, Me.m_Nalog.ID)
            oFrm.ShowDialog()
            If oFrm.isOK Then
                Me.m_Nalog.dtDocumentCounts = oFrm.ResObj
                DisplayDocumentsCountsOnButtons()
            Else
                MessageBox.Show(oFrm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            oFrm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub DisplayDocumentsCountsOnButtons()
        Try
            ' Reads three counts from the first row of dtDocumentCounts through GetValue. An empty
            ' or unset table throws at Rows(0), and the empty Catch absorbs that.
            Dim POD_nalog_Count As Integer = GetValue(m_Nalog.dtDocumentCounts.Rows(0), "POD_NALOZI_COUNT")
            Dim NARUDZBE_Count As Integer = GetValue(m_Nalog.dtDocumentCounts.Rows(0), "NARUDZBE_COUNT")
            Dim SKL_DOC_Count As Integer = GetValue(m_Nalog.dtDocumentCounts.Rows(0), "SKL_DOC_COUNT")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnDokumenti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDokumenti.Click
        Try
            'dialog open dir
            If G_Postavke_DB.SER_NALOZI_PATH.Trim <> "" Then
                ' A blank SER_NALOZI_PATH setting leads to the settings offer instead. When a path
                ' is set, the order's own folder from GetDocumentPath must also be non-empty
                ' before the document list opens. CheckFiles then recounts the folder's files in
                ' the background so the button caption follows any changes.
                Dim sPath As String = Me.m_Nalog.GetDocumentPath
                If sPath <> "" Then
                    Dim oFrm As New frm_Base_DocumentLista(sPath, True, True, False)
                    oFrm.ShowDialog()
                    oFrm.Dispose()
                    CheckFiles()
                End If
            Else
                ' Answering Yes opens the service administration form, loaded by RefreshData
                ' before display. The document list is not opened afterwards, so the user has to
                ' click again.
                If MessageBox.Show("Nije postavljena staza za spremanje naloga." & vbNewLine & "Želite li otvoriti formu za administraciju?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    Dim oFrm As New frm_Admin_SYSTEM_SERVIS
                    oFrm.RefreshData()
                    oFrm.ShowDialog()
                    oFrm.Dispose()
                End If
            End If
        Catch ex As Exception
            ' The error box title comes from mod_Language.SetControlStatic with the BASE_ERROR
            ' key.
            System.Windows.Forms.MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub bwFileCount_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwFileCount.DoWork
        Try
            'čitanje dokumenata iz direktorija
            Dim sCurFolderPath As String = Me.m_Nalog.GetDocumentPath

            ' Runs on the worker thread. Files in the order folder and all its subfolders are
            ' counted into m_FileCount for the completion handler. A missing folder leaves
            ' m_FileCount as it was. Exceptions are swallowed, and the completion handler still
            ' runs.
            If System.IO.Directory.Exists(sCurFolderPath) Then
                Me.m_FileCount = System.IO.Directory.GetFiles(sCurFolderPath, "*", System.IO.SearchOption.AllDirectories).Count
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bwFileCount_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileCount.RunWorkerCompleted
        Try
            ' Raised after DoWork finishes. A positive count shows the green image and puts the
            ' number in the caption, so 4 files gives "Dokumenti (4)". A zero count shows the red
            ' image and the plain caption.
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
    ' ------------------------- END DOCUMENTS ON SERVIS NALOG


    Public Function ArticalAlreadyExists(ByVal iArtID As Integer) As Boolean
        ' Each data source row is wrapped in SER_NalogArticleItem and compared on ArticleID. Lines
        ' flagged ARTICAL_IS_USLUGA are skipped, so a service line never counts as a duplicate. A
        ' Nothing data source, no match or any exception gives False, because b is never changed.
        Dim b As Boolean = False
        Try
            ''Artikal koji je unešen ima ID>0, i Artikli i Alati se unose putem stavki, usluge se unose opisno odnosno bez ID-a
            If Not Me.m_dtDataSource Is Nothing Then
                For i As Integer = 0 To Me.m_dtDataSource.Rows.Count - 1
                    Dim objTmp As New SER_NalogArticleItem(Me.m_dtDataSource.Rows(i), m_Nalog.ID)
                    If (objTmp.ArticleID = iArtID And objTmp.ARTICAL_IS_USLUGA = False) Then
                        Return True
                    End If
                Next
            End If
        Catch ex As Exception
        End Try

        ArticalAlreadyExists = b
    End Function

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            ' An order with BILL_ID above zero can only gain lines when the local
            ' SER_CAN_BILLED_NALOG_CHANGE setting allows it.
            If Me.m_Nalog.BILL_ID > 0 And Not G_Postavke_LOCAL.SER_CAN_BILLED_NALOG_CHANGE Then
                MessageBox.Show("Nije dozvoljena administracija stavki naloga iz kojeg je izrađen račun!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            ' Type 2 opens the MPC item dialog in mode 3. The duplicate check runs only after the
            ' dialog reports a change. Answering No disposes the dialog and leaves the table
            ' untouched.
            If Me.m_SKLADISTE_TIP = 2 Then
                Dim frm As New frm_SER_NALOG_ITEM_MPC(Me.m_Nalog, G_Postavke_LOCAL.Show_OPIS, 1D, "")
                frm.SetMode(3)
                frm.ShowDialog()
                If frm.ISChanged = True Then
                    If ArticalAlreadyExists(frm.m_Imput_SN.ArticleID) = True Then
                        If MessageBox.Show("Artikal je već unesen u nalog! Želite li nastaviti s unosom?", "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then frm.Dispose() : Exit Sub
                    End If

                    Me.ISChanged = True

                    ' Rows.Add() with no arguments appends an empty row to m_dtDataSource, and
                    ' each column is then filled from the dialog's m_Imput_SN. ISChanged is set
                    ' before this row exists.
                    Dim oRow As System.Data.DataRow = Me.m_dtDataSource.Rows.Add()
                    oRow.Item("ID") = 0
                    oRow.Item("NAZIV") = frm.m_Imput_SN.ARTIKAL
                    oRow.Item("OPIS") = frm.m_Imput_SN.ARTIKAL_OPIS
                    oRow.Item("ARTIKAL_ID") = frm.m_Imput_SN.ArticleID
                    oRow.Item("PDV_ID") = frm.m_Imput_SN.TAXES_ID
                    oRow.Item("CODE") = frm.m_Imput_SN.SIFRA
                    oRow.Item("QUANTITY") = frm.m_Imput_SN.COUNT
                    oRow.Item("RABAT") = frm.m_Imput_SN.DISCOUNT
                    oRow.Item("JED_MJERE") = frm.m_Imput_SN.ARTIKAL_MJERA
                    oRow.Item("DESCRIPTION_ADDITIONAL") = frm.m_Imput_SN.ARTIKAL_OPIS2
                    oRow.Item("DELETED") = False
                    oRow.Item("DELETE") = "BRIŠI"

                    oRow.Item("PRICE") = frm.m_Imput_SN.PRICE
                    ' The net price applies the percent discount. PRICE 100 with DISCOUNT 10 gives
                    ' PRICE_RABAT 90, and QUANTITY 3 then gives TOTAL_VPC 270.00 after rounding to
                    ' two places.
                    oRow.Item("PRICE_RABAT") = frm.m_Imput_SN.PRICE * (1 - frm.m_Imput_SN.DISCOUNT / 100)
                    oRow.Item("TOTAL_VPC") = RoundDecimal(CDbl(frm.m_Imput_SN.COUNT * oRow.Item("PRICE_RABAT")), 2)
                    oRow.Item("PDV") = frm.m_Imput_SN.TAX_value
                    oRow.Item("PDV_ID") = frm.m_Imput_SN.TAXES_ID
                    oRow.Item("USER_ASIGNED_ID") = frm.m_Imput_SN.USER_ID
                    oRow.Item("USER_ASIGNED") = frm.m_Imput_SN.USER
                    oRow.Item("IS_USLUGA") = frm.m_Imput_SN.ARTICAL_IS_USLUGA


                    ' If the dialog supplied no retail price, MPC is derived from PRICE plus tax
                    ' and then discounted by RABAT. For example, PRICE 100 and TAX_value 25 give
                    ' MPC 125, RABAT 10 gives MPC_RABAT 112.5, and COUNT 2 gives TOTAL_MPC
                    ' 225.0001. Both branches add 0.0001 to TOTAL_MPC.
                    If frm.m_Imput_SN.MPC <> 0 Then
                        oRow.Item("MPC") = frm.m_Imput_SN.MPC
                        oRow.Item("MPC_RABAT") = frm.m_Imput_SN.MPC_WITH_DISCOUNT
                        oRow.Item("TOTAL_MPC") = CDbl(frm.m_Imput_SN.MPC_WITH_DISCOUNT * frm.m_Imput_SN.COUNT) + 0.0001
                    Else
                        oRow.Item("MPC") = CDbl(frm.m_Imput_SN.PRICE * (1 + frm.m_Imput_SN.TAX_value / 100))
                        oRow.Item("MPC_RABAT") = oRow.Item("MPC") * (1 - oRow.Item("RABAT") / 100)
                        oRow.Item("TOTAL_MPC") = oRow.Item("MPC_RABAT") * frm.m_Imput_SN.COUNT + 0.0001
                    End If

                    oRow.Item("SNA_IS_DODATNO") = frm.m_Imput_SN.IS_DODATNO


                    ' Activates the grid's last row, makes it the first row of the scroll region
                    ' so it comes into view, and moves focus to the grid.
                    Me.grdStavke.Rows(Me.grdStavke.Rows.Count - 1).Activate()
                    Me.grdStavke.ActiveRowScrollRegion.FirstRow = Me.grdStavke.ActiveRow
                    Me.ActiveControl = Me.grdStavke


                End If
                frm.Dispose()
            ElseIf Me.m_SKLADISTE_TIP = 1 Then
                ' Type 1 follows the same steps with the VPC dialog, with three differences. MPC
                ' and MPC_RABAT are copied from the dialog as given, TOTAL_MPC is neither rounded
                ' nor increased by 0.0001, and the grid is not scrolled.
                Dim frm As New frm_SER_NALOG_ITEM_VPC(Me.m_Nalog, "")
                frm.SetMode(3)
                frm.ShowDialog()
                If frm.ISChanged = True Then
                    If ArticalAlreadyExists(frm.m_Imput_SN.ArticleID) = True Then
                        If MessageBox.Show("Artikal je već unesen u nalog! Želite li nastaviti s unosom?", "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then frm.Dispose() : Exit Sub
                    End If

                    Me.ISChanged = True

                    Dim dr As System.Data.DataRow = Me.m_dtDataSource.Rows.Add()
                    dr.Item("ID") = 0
                    dr.Item("NAZIV") = frm.m_Imput_SN.ARTIKAL
                    dr.Item("OPIS") = frm.m_Imput_SN.ARTIKAL_OPIS
                    dr.Item("ARTIKAL_ID") = frm.m_Imput_SN.ArticleID
                    dr.Item("PDV_ID") = frm.m_Imput_SN.TAXES_ID
                    dr.Item("CODE") = frm.m_Imput_SN.SIFRA
                    dr.Item("QUANTITY") = frm.m_Imput_SN.COUNT
                    dr.Item("RABAT") = frm.m_Imput_SN.DISCOUNT
                    dr.Item("JED_MJERE") = frm.m_Imput_SN.ARTIKAL_MJERA
                    dr.Item("DESCRIPTION_ADDITIONAL") = frm.m_Imput_SN.ARTIKAL_OPIS2
                    dr.Item("DELETED") = False
                    dr.Item("DELETE") = "BRIŠI"
                    dr.Item("MPC") = frm.m_Imput_SN.MPC
                    dr.Item("MPC_RABAT") = frm.m_Imput_SN.MPC_WITH_DISCOUNT
                    dr.Item("TOTAL_MPC") = frm.m_Imput_SN.MPC_WITH_DISCOUNT * frm.m_Imput_SN.COUNT
                    dr.Item("PRICE") = frm.m_Imput_SN.PRICE
                    dr.Item("PRICE_RABAT") = frm.m_Imput_SN.PRICE * (1 - frm.m_Imput_SN.DISCOUNT / 100)
                    dr.Item("TOTAL_VPC") = RoundDecimal(CDbl(frm.m_Imput_SN.COUNT * dr.Item("PRICE_RABAT")), 2)
                    dr.Item("PDV") = frm.m_Imput_SN.TAX_value
                    dr.Item("PDV_ID") = frm.m_Imput_SN.TAXES_ID
                    dr.Item("USER_ASIGNED_ID") = frm.m_Imput_SN.USER_ID
                    dr.Item("USER_ASIGNED") = frm.m_Imput_SN.USER
                    dr.Item("IS_USLUGA") = frm.m_Imput_SN.ARTICAL_IS_USLUGA
                    dr.Item("SNA_IS_DODATNO") = frm.m_Imput_SN.IS_DODATNO
                    Me.ActiveControl = Me.grdStavke

                End If
                frm.Dispose()
            ElseIf Me.m_SKLADISTE_TIP = 0 Then
                ' Type 0 gets the prompt that no service warehouse is set. After the settings form
                ' closes, m_SKLADISTE_TIP is re-read from SER_SKLADISTE_ID. No line is added in
                ' this pass, so the button has to be clicked again. Any other type value does
                ' nothing.
                If System.Windows.Forms.MessageBox.Show("Nije postavljeno skladište za servis. Želite li postaviti potrebnu opciju?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim oFrm As New frm_Admin_SYSTEM_SERVIS
                    oFrm.RefreshData()
                    oFrm.ShowDialog()
                    oFrm.Dispose()
                    Me.m_SKLADISTE_TIP = GetSkladisteTypeBySklad_ID(G_Postavke_DB.SER_SKLADISTE_ID)
                End If
            End If

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnDetail_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail.Click
        Try
            ' Editing needs an active row and is refused for billed orders under the same rule as
            ' adding. In m_mode 2 it is also refused, with a prompt to use 'Izmjeni' first.
            If Not Me.grdStavke.ActiveRow Is Nothing Then
                If Me.m_Nalog.BILL_ID > 0 And Not G_Postavke_LOCAL.SER_CAN_BILLED_NALOG_CHANGE Then
                    MessageBox.Show("Nije dozvoljena administracija stavki naloga iz kojeg je izrađen račun!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If


                If Me.m_mode = 2 Then System.Windows.Forms.MessageBox.Show("Za izmjenu stavkle kliknite na 'Izmjeni'!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub

                ' The active row is wrapped in SER_NalogArticleItem and loaded into the dialog
                ' that matches m_SKLADISTE_TIP. For type 0 or any other value, no dialog opens.
                Dim oSNA As New SER_NalogArticleItem(Me.grdStavke.ActiveRow)

                If Me.m_SKLADISTE_TIP = 2 Then
                    Dim frm As New frm_SER_NALOG_ITEM_MPC(Me.m_Nalog, G_Postavke_LOCAL.Show_OPIS, 1D, "")
                    frm.LoadData(oSNA)
                    frm.ShowDialog()

                    If frm.ISChanged = True Then
                        Me.ISChanged = True


                        Me.ISChanged = True

                        ' Edits write straight into the active row's cells. IS_USLUGA follows the
                        ' chosen article.
                        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = Me.grdStavke.ActiveRow
                        oRow.Cells("NAZIV").Value = frm.m_Imput_SN.ARTIKAL
                        oRow.Cells("OPIS").Value = frm.m_Imput_SN.ARTIKAL_OPIS
                        oRow.Cells("ARTIKAL_ID").Value = frm.m_Imput_SN.ArticleID
                        oRow.Cells("PDV_ID").Value = frm.m_Imput_SN.TAXES_ID
                        oRow.Cells("CODE").Value = frm.m_Imput_SN.SIFRA
                        oRow.Cells("QUANTITY").Value = frm.m_Imput_SN.COUNT
                        oRow.Cells("RABAT").Value = frm.m_Imput_SN.DISCOUNT
                        oRow.Cells("JED_MJERE").Value = frm.m_Imput_SN.ARTIKAL_MJERA
                        oRow.Cells("DESCRIPTION_ADDITIONAL").Value = frm.m_Imput_SN.ARTIKAL_OPIS2
                        oRow.Cells("DELETED").Value = False
                        oRow.Cells("DELETE").Value = "BRIŠI"
                        oRow.Cells("MPC").Value = frm.m_Imput_SN.MPC
                        oRow.Cells("MPC_RABAT").Value = frm.m_Imput_SN.MPC_WITH_DISCOUNT
                        ' Unlike adding, TOTAL_MPC here is MPC_WITH_DISCOUNT times COUNT rounded
                        ' to two places, with no 0.0001 added. For example, 112.5 times 3 gives
                        ' 337.5. MPC is taken from the dialog as given.
                        oRow.Cells("TOTAL_MPC").Value = RoundDecimal(frm.m_Imput_SN.MPC_WITH_DISCOUNT * frm.m_Imput_SN.COUNT, 2)
                        oRow.Cells("PRICE").Value = frm.m_Imput_SN.PRICE
                        oRow.Cells("PRICE_RABAT").Value = frm.m_Imput_SN.PRICE * (1 - frm.m_Imput_SN.DISCOUNT / 100)
                        ' TOTAL_VPC multiplies COUNT by the PRICE_RABAT value written to the cell
                        ' just before, so that cell has to be set first.
                        oRow.Cells("TOTAL_VPC").Value = RoundDecimal(CDbl(frm.m_Imput_SN.COUNT * oRow.Cells("PRICE_RABAT").Value), 2)
                        oRow.Cells("PDV").Value = frm.m_Imput_SN.TAX_value
                        oRow.Cells("PDV_ID").Value = frm.m_Imput_SN.TAXES_ID
                        oRow.Cells("USER_ASIGNED_ID").Value = frm.m_Imput_SN.USER_ID
                        oRow.Cells("USER_ASIGNED").Value = frm.m_Imput_SN.USER
                        oRow.Cells("SNA_IS_DODATNO").Value = frm.m_Imput_SN.IS_DODATNO
                        oRow.Cells("IS_USLUGA").Value = frm.m_Imput_SN.ARTICAL_IS_USLUGA


                        Me.ActiveControl = Me.grdStavke
                    End If
                    frm.Dispose()
                ElseIf Me.m_SKLADISTE_TIP = 1 Then
                    ' The VPC branch writes the same cells, in the same order and with the same
                    ' rounding, as the MPC branch above.
                    Dim frm As New frm_SER_NALOG_ITEM_VPC(Me.m_Nalog, "")
                    frm.LoadData(oSNA)
                    frm.ShowDialog()

                    If frm.ISChanged = True Then
                        Me.ISChanged = True


                        Me.ISChanged = True

                        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = Me.grdStavke.ActiveRow
                        oRow.Cells("NAZIV").Value = frm.m_Imput_SN.ARTIKAL
                        oRow.Cells("OPIS").Value = frm.m_Imput_SN.ARTIKAL_OPIS
                        oRow.Cells("ARTIKAL_ID").Value = frm.m_Imput_SN.ArticleID
                        oRow.Cells("PDV_ID").Value = frm.m_Imput_SN.TAXES_ID
                        oRow.Cells("CODE").Value = frm.m_Imput_SN.SIFRA
                        oRow.Cells("QUANTITY").Value = frm.m_Imput_SN.COUNT
                        oRow.Cells("RABAT").Value = frm.m_Imput_SN.DISCOUNT
                        oRow.Cells("JED_MJERE").Value = frm.m_Imput_SN.ARTIKAL_MJERA
                        oRow.Cells("DESCRIPTION_ADDITIONAL").Value = frm.m_Imput_SN.ARTIKAL_OPIS2
                        oRow.Cells("DELETED").Value = False
                        oRow.Cells("DELETE").Value = "BRIŠI"
                        oRow.Cells("MPC").Value = frm.m_Imput_SN.MPC
                        oRow.Cells("MPC_RABAT").Value = frm.m_Imput_SN.MPC_WITH_DISCOUNT
                        oRow.Cells("TOTAL_MPC").Value = RoundDecimal(frm.m_Imput_SN.MPC_WITH_DISCOUNT * frm.m_Imput_SN.COUNT, 2)
                        oRow.Cells("PRICE").Value = frm.m_Imput_SN.PRICE
                        oRow.Cells("PRICE_RABAT").Value = frm.m_Imput_SN.PRICE * (1 - frm.m_Imput_SN.DISCOUNT / 100)
                        oRow.Cells("TOTAL_VPC").Value = RoundDecimal(CDbl(frm.m_Imput_SN.COUNT * oRow.Cells("PRICE_RABAT").Value), 2)
                        oRow.Cells("PDV").Value = frm.m_Imput_SN.TAX_value
                        oRow.Cells("PDV_ID").Value = frm.m_Imput_SN.TAXES_ID
                        oRow.Cells("USER_ASIGNED_ID").Value = frm.m_Imput_SN.USER_ID
                        oRow.Cells("USER_ASIGNED").Value = frm.m_Imput_SN.USER
                        oRow.Cells("SNA_IS_DODATNO").Value = frm.m_Imput_SN.IS_DODATNO
                        oRow.Cells("IS_USLUGA").Value = frm.m_Imput_SN.ARTICAL_IS_USLUGA


                        Me.ActiveControl = Me.grdStavke
                    End If
                    frm.Dispose()
                End If

            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


    Private Sub btnNarudzbe_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim BaseFilter As New BASE_FILTER

            ' The filter limits the purchase order dialog to this order by ID and number.
            ' Afterwards GetDocumentsCounts re-reads the counts, whatever was done in the dialog.
            BaseFilter.SERVISNI_NALOG_ID = Me.m_Nalog.ID
            BaseFilter.SERVISNI_NALOG = Me.m_Nalog.BROJNALOGA
            BaseFilter.INDEX = 2

            Dim oFrm As New frm_RM_PurchaseOrder_Administration(BaseFilter, False)
            oFrm.ShowDialog()
            oFrm.Dispose()
            GetDocumentsCounts()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInfo.Click
        Try
            ' Nothing is shown in m_mode 3. Otherwise the creation info dialog opens with its
            ' right edge at the mouse pointer, because its X is the cursor X minus the dialog
            ' width. Errors are swallowed.
            If Me.m_mode <> 3 Then
                Dim frm As New frm_BASE_CreationInfo(Me.m_Nalog.USER_CREATED, Me.m_Nalog.DATE_CREATED)
                frm.StartPosition = FormStartPosition.Manual
                frm.Location = New System.Drawing.Point(System.Windows.Forms.Cursor.Position.X - frm.Width, System.Windows.Forms.Cursor.Position.Y)
                frm.ShowDialog()
                frm.Dispose()
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
