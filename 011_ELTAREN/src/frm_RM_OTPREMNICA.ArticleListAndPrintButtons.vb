' Handles the item grid and button actions of the document form: picking articles, a bulk
' discount, grid settings, report preview and printing, price recalculation, delivery location,
' profit centre, a linked record and exports. Most handlers read or change the shared m_DODUMENT
' object and branch on m_mode. The report previews, A4 print and price recalculation act only when
' m_mode is 2. The article list dialog is kept in m_FRM_LIST_ARTICALS and reused, so later calls
' reset its filter instead of rebuilding it. Each handler catches its own exceptions, and all but
' the info button report them through SHOW_EXCEPTION_MESSAGE.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.Mod_FINANSIJE
Imports DRATATO.mod_Global
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Documents.Excel
Imports System.IO
Imports Microsoft.Reporting.WinForms


Partial Public Class frm_RM_OTPREMNICA
    Inherits System.Windows.Forms.Form

    'PREUZIMANJE ARTIKALA
    Private Sub OpenArticalList(Optional ByVal ExitAfterSelect As Boolean = False, Optional ByVal iSearchFild As Int32 = 3, Optional ByVal sSearchTxt As String = "", Optional ByVal iArtType As Int32 = 5)


        ' Shows the article list and then returns focus to the item grid. With ExitAfterSelect the
        ' QUANTITY cell of the active row is used; otherwise EnterEditModeOnAddRow puts the add
        ' row into edit mode.
        Try
            Dim AllowEditArticals As Boolean

            ' Articles can be edited in the list when m_mode is 3, or when m_mode is 1 and the
            ' RM_ALLOW_EDIT setting is on. In every other case AllowEditArticals stays False.
            If m_mode = 3 Or (m_mode = 1 And My.Settings.RM_ALLOW_EDIT = True) Then AllowEditArticals = True

            ' The first call builds the dialog with every option. Later calls reuse that instance
            ' and only reset the filter text, edit permission, exit behaviour and article type
            ' through SetTXT_Filter, so iSearchFild and ART_LIST_SHOW_FIRST take effect only when
            ' the dialog is created.
            If m_FRM_LIST_ARTICALS Is Nothing Then
                m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(iArtType, False, AllowEditArticals, , , , ExitAfterSelect, iSearchFild, ART_LIST_SHOW_FIRST, sSearchTxt)
            Else
                m_FRM_LIST_ARTICALS.SetTXT_Filter(sSearchTxt, , AllowEditArticals, ExitAfterSelect, iArtType)
            End If


            m_FRM_LIST_ARTICALS.ShowDialog()

            ' ShowDialog has returned by this point, so the change flag is final. When articles
            ' were changed inside the list, the grid's product value list is reloaded so item
            ' cells see the new data.
            If m_FRM_LIST_ARTICALS.ISChanged = True Then LoadProductsValueList()
            ' Set to False after the first display, so any later construction of the dialog
            ' receives False.
            ART_LIST_SHOW_FIRST = False

            ' In m_mode 2 the grid is left as it is; in other modes focus goes back to the grid
            ' for further entry.
            If m_mode <> 2 Then
                If ExitAfterSelect = True Then

                    ' Needs an active row in grdStavke. With no active row this access throws and
                    ' the Catch shows the message.
                    Dim test As UltraGridCell = grdStavke.ActiveRow.Cells("QUANTITY")
                    grdStavke.ActiveCell = test

                    ' Edit mode is entered on QUANTITY, then PrevCell moves the active cell one
                    ' position back from QUANTITY.
                    grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                    grdStavke.PerformAction(UltraGridAction.PrevCell, False, False)
                Else
                    EnterEditModeOnAddRow()
                End If
            End If


            Exit Sub


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    Private Sub btnArticleList_Click(sender As Object, e As System.EventArgs) Handles btnArticleList.Click
        Try
            ' Uses every default: no exit after select, search field 3, empty search text and
            ' article type 5. Focus therefore returns to the add row, except in m_mode 2.
            OpenArticalList()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnDiscount_Click(sender As Object, e As System.EventArgs) Handles btnDiscount.Click
        Try

            ' When the RABAT column is set to NoEdit, the bulk discount stops here, so it cannot
            ' get around the column's edit lock.
            If grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Activation.NoEdit Then Exit Sub

            Dim frm As New frm_HELP_NUMERIC_orig("Unesite iznos željenog popusta na sve stavke!", , True)

            ' On OK, the entered value is written to RABAT of every row by index. For example, 10
            ' with three rows sets rows 0, 1 and 2 to 10. With zero rows the loop does nothing,
            ' and on cancel no row changes.
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                For i = 0 To grdStavke.Rows.Count - 1

                    grdStavke.Rows(i).Cells("RABAT").Value = frm.CHOSED_VALUE

                Next
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnGridSettings_Click(sender As Object, e As System.EventArgs) Handles btnGridSettings.Click
        Try

            Dim frm As New frm_GRID_SETTINGS_RM
            ' The grid appearance is reapplied only when the settings dialog closes with OK.
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                SetDataGridAppearence_STAVKE()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub


    Private Sub btnPrintPreview_Click_1(sender As Object, e As System.EventArgs) Handles btnPrintPreview.Click
        Try


            If m_mode = 2 Then

                Dim frm As New frm_Report

                ' RM_ISPIS_OTPREMNICA fills the viewer's local report from m_DODUMENT; the False
                ' here is what the prices variant passes as True. If it returns False, nothing is
                ' shown or started, but the form is still disposed.
                If frm.RM_ISPIS_OTPREMNICA(frm.rptViewer.LocalReport, m_DODUMENT, False) Then

                    frm.ShowDialog()
                    ' Giving the WithEvents field a new instance attaches the Handles
                    ' bwFileSave.DoWork handler to it, so bwFileSave_DoWork runs on a worker
                    ' thread after each preview closes.
                    bwFileSave = New System.ComponentModel.BackgroundWorker
                    bwFileSave.RunWorkerAsync()
                End If
                frm.Dispose()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on a background thread started by the two preview buttons, so any code added here must
    ''' not touch form controls directly.
    ''' </summary>
    Private Sub bwFileSave_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwFileSave.DoWork
    End Sub


    Private Sub btnPrint_A4_Click(sender As Object, e As System.EventArgs) Handles btnPrint_A4.Click
        Try

            If m_mode = 2 Then

                Dim frm As New frm_Report


                ' Builds the same report as the preview without prices, but prints it straight
                ' through BASE_PrintReport with the argument 1 instead of showing it.
                If frm.RM_ISPIS_OTPREMNICA(frm.rptViewer.LocalReport, m_DODUMENT, False) Then
                    Dim _PrintReport As New BASE_PrintReport

                    _PrintReport.PrintReport(frm.rptViewer.LocalReport, 1)

                End If
                frm.Dispose()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnPrint_POS_Click(sender As Object, e As System.EventArgs) Handles btnPrint_POS.Click

        Try
            ' Unlike the A4 print, POS printing has no m_mode check. The document is wrapped in a
            ' FIN_REPORT structure and handed to the POS print form with option 9.
            Dim frm As New frm_PUBLIC_print_POS("ISPIS OTPREMNICE")
            Dim struct As New FIN_REPORT
            struct.RM_DOKUMENT = m_DODUMENT

            frm.SetPrintOptions(9, struct)

            frm.ShowDialog()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblSN_Click(sender As System.Object, e As System.EventArgs) Handles lblSN.Click
        ' Shows detail for the id stored in m_DODUMENT; btnSNList_Click sets this id when a record
        ' is picked.
        ShowServisniNalogDetail(m_DODUMENT.SERVISNI_NALOG_ID)
    End Sub

    Private Sub lblSO_Click(sender As System.Object, e As System.EventArgs) Handles lblSO.Click
        ShowSellerOrderDetail(m_DODUMENT.SO_ID)
    End Sub

    Private Sub btnRecalculate_PRICES_Click(sender As Object, e As System.EventArgs) Handles btnRecalculate_PRICES.Click


        Try
            ' Recalculation needs m_mode 2 and a passing CanEdit_RM_Document check; if either
            ' fails, the method returns silently.
            If Not m_mode = 2 Then Exit Sub

            If Not CanEdit_RM_Document(m_DODUMENT) Then Exit Sub


            ' Only the header id goes to RM_SKL_RECALC_NC_BY_ID. RefreshData then reloads the form
            ' to show the new values, and it is skipped if the database call throws.
            Dim frm As New BASE_FILTER

            frm.ID = m_DODUMENT.DOC_ZAGLAVLJE_ID

            Dim db As New DAL_DB_SKLADISTA(G_ConString)

            db.RM_SKL_RECALC_NC_BY_ID(frm)

            RefreshData()

        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    Private Sub btnInfo_Click(sender As Object, e As System.EventArgs) Handles btnInfo.Click
        Try
            ' Shown in every mode except 3. The dialog's top-right corner is placed at the cursor:
            ' a cursor at (800, 300) with width 250 gives Location (550, 300).
            If m_mode <> 3 Then
                Dim frm As New frm_BASE_CreationInfo(m_DODUMENT.USER_CREATED, m_DODUMENT.DATE_CREATED)
                frm.StartPosition = FormStartPosition.Manual
                frm.Location = New Point(Cursor.Position.X - frm.Width, Cursor.Position.Y)
                frm.ShowDialog()
                frm.Dispose()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnListPoslovnice_Click(sender As System.Object, e As System.EventArgs) Handles btnListPoslovnice.Click

        Try


            ' The list is filtered by COMPANY_ID, and a value of 0 counts as no company chosen.
            If m_DODUMENT.COMPANY_ID = 0 Then
                MessageBox.Show("Nije unesena firma ", "Info", MessageBoxButtons.OK, MessageBoxIcon.None)
                Exit Sub
            End If
            Dim frm As New DRATATO.frm_ITEM_LIST(True, 25, , 500, , m_DODUMENT.COMPANY_ID)

            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' On OK, the delivery text joins CompanyName, ADDRES_STREET and ADDRESS_CITY of
                ' the chosen row with ", ". The chosen id is stored in the global G_Postavke_DB
                ' setting, not on m_DODUMENT.
                Me.txtLocationDeliverly.Text = GetValueString(frm.grdItems.ActiveRow, "CompanyName") & ", " & GetValueString(frm.grdItems.ActiveRow, "ADDRES_STREET") & ", " & GetValueString(frm.grdItems.ActiveRow, "ADDRESS_CITY")
                G_Postavke_DB.RCPT_DEFAULT_ISPOSTAVA_ID = frm.CHOSED_ID
            End If

            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnPrintPreview_Prices_Click(sender As System.Object, e As System.EventArgs) Handles btnPrintPreview_Prices.Click
        Try

            'OK ako je izabrano prikazati cijene proizvoda
            If m_mode = 2 Then

                Dim frm As New frm_Report

                ' Differs from btnPrintPreview_Click_1 only in passing True to
                ' RM_ISPIS_OTPREMNICA. The background worker start afterwards is the same.
                If frm.RM_ISPIS_OTPREMNICA(frm.rptViewer.LocalReport, m_DODUMENT, True) Then

                    frm.ShowDialog()
                    bwFileSave = New System.ComponentModel.BackgroundWorker
                    bwFileSave.RunWorkerAsync()
                End If
                frm.Dispose()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRaspolozivost_Click(sender As Object, e As System.EventArgs) Handles btnRaspolozivost.Click
        Try

            Dim ALLOW_EDIT As Boolean

            If grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No Then
                ALLOW_EDIT = False
            Else
                ALLOW_EDIT = True
            End If
            ' Before the availability form opens, the document receives the date from
            ' dtDateDocument and the current item dataset m_ds_Stavke.
            m_DODUMENT.DATE_DOCUMENT = CDate(dtDateDocument.Value)
            m_DODUMENT.dtImputStavke = m_ds_Stavke


            ' An empty date editor gives Date.MinValue through CDate(Nothing). That value is
            ' replaced with the current date and time, so the availability form always gets a real
            ' date.
            If m_DODUMENT.DATE_DOCUMENT.Equals(Date.MinValue) Then
                m_DODUMENT.DATE_DOCUMENT = Now

            End If

            Dim frm As New frm_WO_Raspolozivost(False, Nothing, Nothing, m_DODUMENT)


            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnListProfitniCentri_Click(sender As System.Object, e As System.EventArgs) Handles btnListProfitniCentri.Click
        Try

            ' Profit centres are offered only when FIN_HAVE_PROFITNI_CENTAR is on.
            If G_Postavke_DB.FIN_HAVE_PROFITNI_CENTAR = False Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim frm As New frm_ITEM_LIST(True, 12, False, 550, 1, 0, False, False, Nothing, Nothing, "", False, "", False, False)

            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' On OK with a selected row, the id and name go into m_DODUMENT and the name also
                ' goes to the label. OK without an active row changes nothing.
                If Not frm.grdItems.ActiveRow Is Nothing Then

                    m_DODUMENT.PROFITNI_CENTAR_ID = frm.CHOSED_ID
                    Me.lblProfitniCentar.Text = frm.CHOSED_NAME
                    m_DODUMENT.PROFITNI_CENTAR = frm.CHOSED_NAME
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnIzvozSwing_Click(sender As System.Object, e As System.EventArgs) Handles btnIzvozSwing.Click
        Try
            ' The export routine returns an empty string on success, which sets ISChanged; any
            ' other string is shown as information.
            Dim msg As String = SWING_EXPORT_ROBNI_DOCUMENT(m_DODUMENT.DOC_ZAGLAVLJE_ID)
            If msg = "" Then
                ISChanged = True

            Else
                MessageBox.Show(msg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)


            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnExport_Click(sender As System.Object, e As System.EventArgs) Handles btnExport.Click
        Try


            ' frm_BASE_DB_Get runs action 510 for the header id. It reports success in isOK, the
            ' data in ResObj and the error text in m_bw_ErrMess.
            Dim frmFilter As New BASE_FILTER
            frmFilter.ID = m_DODUMENT.DOC_ZAGLAVLJE_ID
            Dim frm As New frm_BASE_DB_Get
            frm.SetAction(510, frmFilter)
            frm.ShowDialog()

            Dim ODABRANI_DIREKTORIJ As String
            Dim NAZIV_FILE As String

            If frm.isOK = True Then

                Dim dialog As FolderBrowserDialog = New FolderBrowserDialog()
                ' Cancelling the folder choice disposes both dialogs and leaves without writing a
                ' file.
                If dialog.ShowDialog() = DialogResult.OK Then
                    ODABRANI_DIREKTORIJ = dialog.SelectedPath
                    dialog.Dispose()
                Else
                    dialog.Dispose()
                    frm.Dispose()
                    Exit Sub
                End If
                ' A trimmed label "7/A" becomes "SD_7_A_Export_" plus the timestamp and ".px". The
                ' dd_MM_yyyy_HH_mm_ss format keeps ":" and "/" out of the file name.
                NAZIV_FILE = ODABRANI_DIREKTORIJ & "\SD_" & m_DODUMENT.DOC_ZAGLAVLJE_LABEL.Trim.Replace("/", "_") & "_Export_" & Now.ToString("dd_MM_yyyy_HH_mm_ss") & ".px"
                Export_SkladDoc_ToTelravoDocument(NAZIV_FILE, frm.ResObj)

                Cursor.Current = Cursors.Default

                MessageBox.Show("File uspješno kreiran! Ime file-a:" & vbNewLine & NAZIV_FILE, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)



            Else
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            frm.Dispose()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnSNList_Click(sender As Object, e As System.EventArgs) Handles btnSNList.Click
        Try

            ' The list opens only when the IS_Servis_Registered licence flag is set.
            If G_LicenceStruct.IS_Servis_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The list filter is preset to the document's company, with no user, IS_PLACANJE True
            ' and PLACANJE_INDEX 1.
            Dim _Filter As New BASE_FILTER
            _Filter.KorisnikID = 0
            _Filter.Korisnik = ""
            _Filter.IS_PLACANJE = True
            _Filter.PLACANJE_INDEX = 1
            _Filter.CompanyID = m_DODUMENT.COMPANY_ID
            _Filter.CompanyName = m_DODUMENT.COMPANY_NAME


            ' Type index 1 or 3, or SER_HAVE_OPERACIJE on, opens the AUTO list; this wins even
            ' when the index is 0. Otherwise index 0 opens the BASE list, and index 2 or any other
            ' value opens nothing.
            If G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 1 Or G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 3 Or G_Postavke_DB.SER_HAVE_OPERACIJE = True Then

                Dim frm As New frm_SER_ServisniNalogList_Administration_AUTO(_Filter)


                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If Not frm.grdItems.ActiveRow Is Nothing Then

                        ' Both list branches then behave the same. They store the chosen id and
                        ' label, and on Yes they load the items of that record into the document
                        ' through LoadSN_Articles, using a SER_Nalog built from the id.
                        m_DODUMENT.SERVISNI_NALOG_ID = frm.CHOSED_ID
                        Me.lblSN.Text = frm.CHOSED_NAME

                        If MessageBox.Show("Želite li učitati stavke odabranog dokumenta?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then


                            Dim NALOG As SER_Nalog = New SER_Nalog(m_DODUMENT.SERVISNI_NALOG_ID)
                            LoadSN_Articles(NALOG)

                        End If


                    End If
                End If
            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 0 Then
                Dim frm As New frm_SER_ServisniNalogList_Administration_BASE(_Filter)


                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If Not frm.grdItems.ActiveRow Is Nothing Then

                        m_DODUMENT.SERVISNI_NALOG_ID = frm.CHOSED_ID
                        Me.lblSN.Text = frm.CHOSED_NAME

                        If MessageBox.Show("Želite li učitati stavke odabranog dokumenta?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then


                            Dim NALOG As SER_Nalog = New SER_Nalog(m_DODUMENT.SERVISNI_NALOG_ID)
                            LoadSN_Articles(NALOG)

                        End If


                    End If
                End If

            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 2 Then

            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
