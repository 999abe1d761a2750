' Partial form logic for the side buttons of a service order: it counts linked documents and shows
' those counts on buttons, and it opens related dialog forms. GetDocumentsCounts fetches a one-row
' counts table through frm_BASE_DB_Get and stores it on m_Nalog.dtDocumentCounts.
' DisplayDocumentsCountsOnButtons then shows each button green with "(n)" appended, or red with
' the plain label. CheckFiles starts a background worker that counts files in the order's document
' folder into m_FileCount, and the worker's completion handler styles btnDokumenti the same way.
' Click handlers whose child forms report ISChanged either refetch the counts or call RefreshData.
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinCalcManager
Imports System.IO
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Data.OleDb
Imports DRATATO

Partial Public Class frm_SER_ServisniNalog_AUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a SER_NalogArticleItem for each grid row and returns True at the first non-service
    ''' row whose ArticleID matches. Service rows (ARTICAL_IS_USLUGA) with the same ID are ignored.
    ''' A Nothing table, no match, or any exception all give False.
    ''' </summary>
    Public Function ArticalAlreadyExists(iArtID As Integer) As Boolean
        ArticalAlreadyExists = False
        Try
            If (m_dtDataSource Is Nothing = False) Then
                Dim ii As Integer
                Dim tmpNalogItem As SER_NalogArticleItem
                For ii = 0 To m_dtDataSource.Rows.Count - 1
                    tmpNalogItem = New SER_NalogArticleItem(m_dtDataSource.Rows(ii), m_Nalog.ID)
                    If tmpNalogItem.ArticleID = iArtID And tmpNalogItem.ARTICAL_IS_USLUGA = False Then
                        Return True
                    End If
                Next
            End If


        Catch ex As Exception

        End Try
    End Function

    Private Sub btnRUC_Click(sender As System.Object, e As System.EventArgs) Handles btnRUC.Click
        Try
            Dim bCanEdit As Boolean

            ' Editing in the child form follows the grid: if the grid forbids adding rows, the
            ' dialog opens read-only.
            If grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No Then
                bCanEdit = False
            Else
                bCanEdit = True
            End If
            ' The receipt date and the current grid data are copied onto m_Nalog first, because
            ' the dialog receives only m_Nalog.
            m_Nalog.DATE_PRIJEM = dtDatePrijem.Value
            m_Nalog.dtImput = m_dtDataSource
            ' An unset date (DateTime.MinValue) is replaced with the current time before the
            ' dialog sees it.
            If m_Nalog.DATE_PRIJEM.Equals(DateTime.MinValue) Then m_Nalog.DATE_PRIJEM = Now
            Dim frm As New frm_FIN_RUC(m_Nalog, bCanEdit, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


    Public Sub CheckFiles()
        Try
            ' A new worker is created on each call, so earlier runs are not reused. Because the
            ' field's events are bound with Handles clauses, DoWork and RunWorkerCompleted attach
            ' to the new instance automatically.
            bwFileCount = New BackgroundWorker()
            bwFileCount.RunWorkerAsync()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub GetDocumentsCounts()
        Try
            Dim frm As New frm_BASE_DB_Get
            ' Action 1006 with the order ID returns the counts table. The form is modal and
            ' reports success through isOK and the result through ResObj.
            frm.SetAction(1006, m_Nalog.ID)
            frm.ShowDialog()
            If frm.isOK Then

                m_Nalog.dtDocumentCounts = frm.ResObj
                DisplayDocumentsCountsOnButtons()
            Else
                ' On failure the stored counts and the buttons are left untouched, and the error
                ' text from the fetch form is shown.
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub DisplayDocumentsCountsOnButtons()
        Try
            Dim iPodNaloziCount As Integer
            ' Only the first row is read. If the table is Nothing or empty, the exception is
            ' swallowed and every button keeps its previous look.
            iPodNaloziCount = GetValue(m_Nalog.dtDocumentCounts.Rows(0), "POD_NALOZI_COUNT")

            Dim iNarudzbeCount As Integer
            iNarudzbeCount = GetValue(m_Nalog.dtDocumentCounts.Rows(0), "NARUDZBE_COUNT")

            Dim iSkladDocCount As Integer
            iSkladDocCount = GetValue(m_Nalog.dtDocumentCounts.Rows(0), "SKL_DOC_COUNT")

            Dim iRadnjeCount As Integer
            iRadnjeCount = GetValue(m_Nalog.dtDocumentCounts.Rows(0), "RADNJE_COUNT")

            ' Example: SKL_DOC_COUNT = 3 gives a green image and the text "<label> (3)". A value
            ' of 0 gives a red image and only the label.
            If iSkladDocCount > 0 Then
                btnSkladisniDokumenti.Appearance.Image = My.Resources.LGH_GREEN
                btnSkladisniDokumenti.Text = SetControlStatic("Skladišni dokumenti", "RM_SKLADISNI_DOKUMENTI", False) & " (" & iSkladDocCount.ToString & ")"
            Else
                btnSkladisniDokumenti.Appearance.Image = My.Resources.LGH_RED
                btnSkladisniDokumenti.Text = SetControlStatic("Skladišni dokumenti", "RM_SKLADISNI_DOKUMENTI", False)
            End If

            If iNarudzbeCount > 0 Then
                btnNarudzbe.Appearance.Image = My.Resources.LGH_GREEN
                btnNarudzbe.Text = SetControlStatic("Narudžbe dobavljaču", "RM_NARUDZBE_DOBAVLJACU", False) & " (" & iNarudzbeCount.ToString & ")"
            Else
                btnNarudzbe.Appearance.Image = My.Resources.LGH_RED
                btnNarudzbe.Text = SetControlStatic("Narudžbe dobavljaču", "RM_NARUDZBE_DOBAVLJACU", False)
            End If

            If iRadnjeCount > 0 Then
                btnRadnje.Appearance.Image = My.Resources.LGH_GREEN
                btnRadnje.Text = SetControlStatic("Radnje", "SER_RADNJE", False) & " (" & iRadnjeCount.ToString & ")"
            Else
                btnRadnje.Appearance.Image = My.Resources.LGH_RED
                btnRadnje.Text = SetControlStatic("Radnje", "SER_RADNJE", False)
            End If

        Catch ex As Exception

        End Try
    End Sub


    Private Sub btnDokumenti_Click(sender As System.Object, e As System.EventArgs) Handles btnDokumenti.Click
        Try
            ' A base path for order documents must be configured first. Without it, the user is
            ' offered the service admin form instead.
            If G_Postavke_DB.SER_NALOZI_PATH.Trim <> "" Then
                Dim sPath As String
                sPath = m_Nalog.GetDocumentPath()
                ' An empty path from GetDocumentPath means nothing is opened.
                If sPath <> "" Then
                    Dim frmD As New frm_Base_DocumentLista(sPath, True, True)
                    frmD.ShowDialog()
                    frmD.Dispose()
                    ' Files may have been added or removed in the list form, so the folder is
                    ' recounted afterwards.
                    CheckFiles()
                End If
            Else
                ' The admin form is only opened; the document list is not shown afterwards, even
                ' if a path was set there.
                If MessageBox.Show("Nije postavljena staza za spremanje naloga." & vbCrLf & "Želite li otvoriti formu za administraciju?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim frm As New frm_Admin_SYSTEM_SERVIS
                    frm.RefreshData()
                    frm.ShowDialog()
                    frm.Dispose()
                End If
            End If



        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the worker thread and touches only m_Nalog and m_FileCount, not any controls.
    ''' </summary>
    Private Sub bwFileCount_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwFileCount.DoWork
        Try
            Dim sPath As String
            sPath = m_Nalog.GetDocumentPath()
            ' If the folder does not exist, m_FileCount is not assigned and keeps its earlier
            ' value.
            If IO.Directory.Exists(sPath) Then

                ' The count is recursive and includes files in all subfolders.
                m_FileCount = Directory.GetFiles(sPath, "*", IO.SearchOption.AllDirectories).Count()

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Raised after DoWork finishes, on the thread that started the worker, which is why it can
    ''' update the button directly.
    ''' </summary>
    Private Sub bwFileCount_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileCount.RunWorkerCompleted
        Try
            If m_FileCount > 0 Then
                btnDokumenti.Appearance.Image = My.Resources.LGH_GREEN
                btnDokumenti.Text = SetControlStatic("Dokumenti", "BASE_BTN_DOCUMENTS", False) & " (" & m_FileCount.ToString & ")"
            Else
                btnDokumenti.Appearance.Image = My.Resources.LGH_RED
                btnDokumenti.Text = SetControlStatic("Dokumenti", "BASE_BTN_DOCUMENTS", False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnNarudzbe_Click(sender As System.Object, e As System.EventArgs) Handles btnNarudzbe.Click
        Try
            Dim FILTER As New BASE_FILTER()
            ' The filter limits the purchase-order list to this service order, by both its ID and
            ' its number.
            FILTER.SERVISNI_NALOG_ID = m_Nalog.ID
            FILTER.SERVISNI_NALOG = m_Nalog.BROJNALOGA
            FILTER.INDEX = 2

            Dim frm As New frm_RM_PurchaseOrder_Administration(FILTER, False)
            frm.ShowDialog()
            ' Counts are refetched only when the child form reports a change.
            If frm.ISChanged Then
                GetDocumentsCounts()
            End If
            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPlacanja_Click(sender As System.Object, e As System.EventArgs) Handles btnPlacanja.Click
        Try
            ' Fiscalisation settings are loaded with defaults when no local parameter has been
            ' loaded yet.
            If varConfig_FISKALIZACIJA Is Nothing Then Init_Config_Fiskalizacija() 'dohvat default vrijdnosti ako nepostoji lokalni parametar

            ' Users without recapitulation rights are stopped here without any message.
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Exit Sub

            ' When the final-status check is enabled, closing is blocked unless CAN_CLOSE_NALOG
            ' confirms that all material has been issued from stock.
            If G_Postavke_DB.SER_CHECK_ROBA_ON_FINAL_STATUS = True Then
                If CAN_CLOSE_NALOG(False, True) = False Then
                    MessageBox.Show("Prije zatvaranja naloga status sav materijal mora biti razdužen sa skladišta!", "Info")
                    Exit Sub
                End If
            End If
            Dim frm As New frm_FIN_ZatvaranjaLista(m_Nalog)
            frm.ShowDialog()
            If frm.IsChanged Then
                ' The form itself is marked changed, so its own caller can react.
                ISChanged = True

                ' The order status is updated only when a default invoiced status is configured
                ' (ID > 0). A failure there is reported but still lets RefreshData run.
                If G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS_ID > 0 Then

                    Try
                        m_Nalog.UpdateStatus()
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try

                End If

                RefreshData()
            End If
            frm.Dispose()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnIzdatnica_Click(sender As System.Object, e As System.EventArgs) Handles btnIzdatnica.Click
        Try
            ' Stock documents require the Robno licence module.
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' An order that already has an issue slip opens that slip instead of creating a new
            ' one.
            If m_Nalog.IZDATNICA_ID > 0 Then
                Show_RM_DocumentDetail(m_Nalog.IZDATNICA_ID)
            Else

                Dim frm As frm_RM_IZDATNICA_ORIG

                ' A missing warehouse setting (ID 0) only triggers an offer to open the settings.
                ' Creation continues in either case, using whatever SER_SKLADISTE_ID holds after
                ' that form closes.
                If G_Postavke_DB.SER_SKLADISTE_ID = 0 Then
                    If MessageBox.Show("Nisu postavljene postavke skladišta!" & vbCrLf & "Želite li postaviti potrebne postavke?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Dim frm1 As New frm_Admin_SYSTEM_SERVIS
                        frm1.RefreshData()
                        frm1.ShowDialog()
                        frm1.Dispose()
                    End If
                End If


                frm = New frm_RM_IZDATNICA_ORIG()
                ' The new slip is prefilled from the order before it is shown.
                frm.LoadSN_NORMATIVS(m_Nalog, G_Postavke_DB.SER_SKLADISTE_ID)

                frm.ShowDialog()
                If frm.ISChanged Then
                    RefreshData()
                End If
                frm.Dispose()

            End If
            Exit Sub

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnInfo_Click(sender As System.Object, e As System.EventArgs) Handles btnInfo.Click
        Try
            ' Mode 3 skips the creation info entirely.
            If Me.m_mode = 3 Then Exit Sub

            Dim frm As New frm_BASE_CreationInfo(m_Nalog.USER_CREATED, m_Nalog.DATE_CREATED)
            frm.StartPosition = FormStartPosition.Manual
            ' Manual positioning puts the dialog's right edge at the cursor. Example: cursor X =
            ' 900 and width 300 put the left edge at 600.
            frm.Location = New Point(Cursor.Position.X - frm.Width, Cursor.Position.Y)
            frm.ShowDialog()
            frm.Dispose()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnHistory_Click(sender As System.Object, e As System.EventArgs) Handles btnHistory.Click
        Try
            ' An order that has not been saved (ID 0) has no history to show.
            If m_Nalog.ID = 0 Then Exit Sub

            If G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim Dt As DataTable
            Dim tmpFilter As New BASE_FILTER
            Dim frmGet As New frm_BASE_DB_Get
            tmpFilter.SERVISNI_NALOG_ID = m_Nalog.ID

            ' Action 1010 takes a filter object rather than a bare ID and returns the history as a
            ' DataTable.
            frmGet.SetAction(1010, tmpFilter)
            frmGet.ShowDialog()
            If frmGet.isOK Then
                Dt = frmGet.ResObj
                Dim frm As New frm_ITEM_GRID(23, Dt, False, True, Nothing, True, False, False, False)
                frm.StartPosition = FormStartPosition.Manual
                frm.Location = New Point(Cursor.Position.X - frm.Width, Cursor.Position.Y)
                frm.ShowDialog()
                frm.Dispose()
            Else
                MessageBox.Show(frmGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frmGet.Dispose()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    Private Sub btnListOptema_Click(sender As System.Object, e As System.EventArgs) Handles btnListOptema.Click
        Try

            ' The equipment feature must be enabled, and the order must have a subject (VOZILO_ID
            ' > 0); otherwise the user is told and the handler returns.
            If G_Postavke_DB.SER_HAVE_EQUIPMENT = False Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_Nalog.VOZILO_ID <= 0 Then
                MessageBox.Show("Nije odabran predmet naloga!!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRadnje_Click(sender As System.Object, e As System.EventArgs) Handles btnRadnje.Click
        Try
            ' Opens the list of actions for this order, keyed by m_Nalog.ID. Counts are refetched
            ' only if the list reports a change, so the Radnje button stays current.
            Dim frm As New frm_ITEM_LIST(False, 36, True, 700, 1, m_Nalog.ID, False, False, Nothing, Nothing, "", False, "", False, False)

            frm.ShowDialog()
            If frm.ISChanged Then
                GetDocumentsCounts()
            End If
            frm.Dispose()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblOprema_Click(sender As System.Object, e As System.EventArgs) Handles lblOprema.Click

        Try
            ' Shows the detail of the order's equipment, and any error is swallowed without a
            ' message.
            ShowEquipmentDetail(m_Nalog.EQUIPMENT_ID)
        Catch ex As Exception

        End Try

    End Sub

End Class
