' Background workers write counted quantities into the inventory form, row by row, through
' SetArtCount. One worker reads the document's items, or an imported table when the chosen option
' is 5. The other reads a table of article codes and quantities. Both report each row index to the
' progress form. When they finish, they close that form, recalculate the document and rebind the
' grid to m_dv. Toolbar tools show the initial state or export the document to a .pxi file. A
' button runs a database action for a chosen date and then refreshes the form.
Imports DRATATO
Imports System.ComponentModel

Partial Public Class frm_RM_INVENTURA
    Inherits System.Windows.Forms.Form

    Private Sub bwImportIventuraOld_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwImportIventuraOld.DoWork
        Try
            ' ReportProgress throws unless this flag is set, so it is switched on here before the
            ' first call in the loop.
            bwImportIventuraOld.WorkerReportsProgress = True

            Dim i As Integer
            Dim ArtID As Integer
            Dim ArtStvarnoStanje As Double
            Dim ArtKnjigovodstvo As Double


            ' Option 5 reads the imported table m_DT and checks each article against the system.
            ' Every other option reads the document's own items.
            If _m_FRM_CHOSED_OPTION <> 5 Then
                For i = 0 To _DOC.dtStavke.Rows.Count - 1
                    If bwImportIventuraOld.CancellationPending Then Exit For
                    ' The per-row Try means a failing row only shows its message. The loop goes
                    ' on, and progress is still reported for that row.
                    Try
                        ArtID = GetValue(_DOC.dtStavke.Rows(i), "SIS_ART_ID")
                        ArtStvarnoStanje = GetValue(_DOC.dtStavke.Rows(i), "SIS_COUNT_STVARNO")
                        ArtKnjigovodstvo = GetValue(_DOC.dtStavke.Rows(i), "SIS_COUNT_KNJIGOVOTSTVO")
                        ' The third argument is the difference between actual and book counts. For
                        ' example, 12 counted against 15 on the books gives SetArtCount(id, 12,
                        ' -3).
                        SetArtCount(ArtID, ArtStvarnoStanje, ArtStvarnoStanje - ArtKnjigovodstvo)
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                    bwImportIventuraOld.ReportProgress(0, i)
                Next
            Else
                For i = 0 To m_DT.Rows.Count - 1
                    If bwImportIventuraOld.CancellationPending Then Exit For
                    Try
                        ArtID = GetValue(m_DT.Rows(i), "SIS_ART_ID")
                        ArtStvarnoStanje = GetValue(m_DT.Rows(i), "SIS_COUNT_STVARNO")
                        Dim ArtName As String = GetValue(m_DT.Rows(i), "ART_NAZIV")
                        Dim ArtCode As String = GetValue(m_DT.Rows(i), "ART_SIFRA")
                        ' The article is looked up by ID alone. The imported code is then only
                        ' used to confirm it is the same article.
                        Dim Art As FIN_Artical = GetArtical(ArtID, "", "", 0, False, 1)
                        If Art IsNot Nothing Then
                            ' Only the imported code is upper-cased. So "ab1" matches a system
                            ' code "AB1", but not a system code stored as "ab1".
                            If ArtCode.ToUpper.Equals(Art.SIFRA) Then
                                SetArtCount(ArtID, ArtStvarnoStanje, 0)
                            Else
                                ' If the user answers No, the row is skipped and no count is
                                ' written for it.
                                If MessageBox.Show("Artikal iz uvoza podataka nema istu šifru kao onaj iz sustava (za isti ID artikla).'" & vbCrLf & _
                                                   "Šifra: '" & ArtCode & "' <--> '" & Art.SIFRA & vbCrLf & _
                                                   "Naziv: '" & ArtName & "' <--> '" & Art.NAZIV & vbCrLf & _
                                                   "Da li su ovo istovjetni artikli'?", "UPIT", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                                    SetArtCount(ArtID, ArtStvarnoStanje, 0)
                                End If
                            End If
                        Else
                            ' An article not found in the system is reported and skipped.
                            ' Processing continues with the next row.
                            MessageBox.Show("Artikal : '" & ArtName & " šifra: '" & ArtCode & "' nije pronađen u sustavu!'" & ArtName & "'?", "INFO", MessageBoxButtons.OK)
                        End If
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                    ' The progress value is the row index carried in UserState. The percentage
                    ' argument is always 0.
                    bwImportIventuraOld.ReportProgress(0, i)
                Next
            End If

        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub bwImportIventuraOld_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwImportIventuraOld.ProgressChanged
        Try
            If _FRM_PROGRESS Is Nothing Then Exit Sub
            If _FRM_PROGRESS.IsDisposed Then Exit Sub
            ' The row index from the worker is passed on as the progress position.
            _FRM_PROGRESS.SetProgres(e.UserState, 0)
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub bwImportIventuraOld_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwImportIventuraOld.RunWorkerCompleted
        Try
            ' The progress form is closed and the document recalculated only while that form is
            ' still undisposed. The grid is rebound whatever happens.
            If _FRM_PROGRESS.IsDisposed = False Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()

                Recalculate_Document_Data()
                Me.ActiveControl = grdItems

            End If

            grdItems.DataSource = m_dv
            ' The caption counts only the rows that pass the current filter and are not group-by
            ' rows.
            grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub btnRecalculate_PRICES_Click(sender As Object, e As EventArgs) Handles btnRecalculate_PRICES.Click
        Try
            ' The date prompt is pre-filled with the document's date.
            Dim frm As New frm_HELP_DateTime_ENTER("Unesite datum iventure", m_DODUMENT.DATE_DOCUMENT)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim FLT As New BASE_FILTER
                FLT.ID = m_DODUMENT.DOC_ZAGLAVLJE_ID
                FLT.DateFrom = frm.CHOSED_VALUE
                ' DateFrom and DateTo get the same value, so action 6115 runs for that single day
                ' for this document.
                FLT.DateTo = frm.CHOSED_VALUE

                Dim frm_Get As New frm_BASE_DB_Get
                frm_Get.SetAction(6115, FLT)
                frm_Get.ShowDialog()
                If frm_Get.isOK = True Then
                    ' The form is refreshed only when the action succeeds. Otherwise its error
                    ' text is shown.
                    RefreshData()
                Else
                    MessageBox.Show(frm_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                frm_Get.Dispose()
            End If
        Catch ex As System.Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub frm_RM_INVENTURA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The shortage and surplus labels are styled as links. The other header labels are styled
        ' as value labels.
        Call SET_GUI_LABEL_LINK(lblInvManjak, False)
        Call SET_GUI_LABEL_LINK(lblInvVisak, False)
        Call SET_GUI_LABEL_VALUE(lblDateCreated, False)
        Call SET_GUI_LABEL_VALUE(lblDocLabel, False)
        Call SET_GUI_LABEL_VALUE(lblSKLADISTE, False)
        Call SET_GUI_LABEL_VALUE(lblParcial, False)
        Call SET_GUI_LABEL_VALUE(lblUserCreated, False)
    End Sub

    Private Sub bwImportExcel_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwImportExcel.DoWork
        Try
            bwImportExcel.WorkerReportsProgress = True

            Dim i As Integer
            Dim Stvarno As Double
            ' Rows are matched by the SIFRA code only. The KOLICINA quantity is stored as the
            ' actual count with a difference of 0.
            For i = 0 To m_DT.Rows.Count - 1
                If bwImportExcel.CancellationPending Then Exit For
                Try
                    Dim Art As FIN_Artical = Nothing
                    Stvarno = GetValue(m_DT.Rows(i), "KOLICINA")
                    Dim ArtCode As String = GetStringValue(m_DT.Rows(i), "SIFRA")
                    ' An empty code skips the lookup, so Art stays Nothing and the "not found"
                    ' message is shown with a blank code.
                    If ArtCode <> "" Then
                        Art = GetArtical(0, ArtCode, "", 0, False, 1)
                    End If
                    If Art IsNot Nothing Then
                        SetArtCount(Art.ArticleID, Stvarno, 0)
                    Else
                        MessageBox.Show("Artikal sa šifrom: '" & ArtCode & "' nije pronađen u sustavu!'?", "INFO", MessageBoxButtons.OK)
                    End If
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
                bwImportExcel.ReportProgress(0, i)
            Next

        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            ' Only the POCETNO_STANJE and IVENTURA_UVOZ keys are handled. Any other tool click
            ' does nothing.
            If e.Tool.Key = "POCETNO_STANJE" Then
                Dim DOC_ID As Integer = m_DODUMENT.DOC_ZAGLAVLJE_ID

                Dim DAL_INVENTURA As New DAL_DB_IVENTURA(G_ConString)
                ' Data for the initial state is read for this document. It is shown in a modal
                ' item grid, which is disposed when closed.
                Dim dt As DataTable = DAL_INVENTURA.RM_IVENTURA_Get_PocetnoStanje(DOC_ID)


                Dim frmITEM As New frm_ITEM_GRID(0, dt, False, False, Nothing, False, False, False, False)

                frmITEM.ShowDialog()
                frmITEM.Dispose()
            ElseIf e.Tool.Key = "IVENTURA_UVOZ" Then
                Try
                    Dim BASE As New BASE_FILTER
                    BASE.ID = m_DODUMENT.DOC_ZAGLAVLJE_ID
                    Dim frm_Get As New frm_BASE_DB_Get
                    ' Action 513 fetches the document data. On success, its ResObj is the input
                    ' for the export below.
                    frm_Get.SetAction(513, BASE)
                    frm_Get.ShowDialog()
                    If frm_Get.isOK Then
                        Dim IZB As New Windows.Forms.FolderBrowserDialog
                        Dim ACTION_DIR As String = ""
                        If IZB.ShowDialog = Windows.Forms.DialogResult.OK Then
                            ACTION_DIR = IZB.SelectedPath
                            IZB.Dispose()
                        Else
                            ' Cancelling the folder choice disposes both dialogs before leaving.
                            ' The normal disposal at the end is skipped by Exit Sub.
                            IZB.Dispose()
                            frm_Get.Dispose()
                            Exit Sub
                        End If

                        ' The name joins the trimmed label, with slashes turned into underscores,
                        ' and a timestamp to the second. For example, "INV/12 " becomes
                        ' "IVENTURA_INV_12_Export_<timestamp>.pxi", so repeated exports to one
                        ' folder do not collide.
                        Dim FILE_NAME As String = ACTION_DIR & "\IVENTURA_" & m_DODUMENT.DOC_ZAGLAVLJE_LABEL.Trim.Replace("/", "_") & "_Export_" & Now.ToString("dd_MM_yyyy_HH_mm_ss") & ".pxi"
                        If ExportToProduxIventuraDocument(FILE_NAME, frm_Get.ResObj) = True Then
                            ' The cursor is reset to default whichever way the export ends.
                            Cursor.Current = Cursors.Default
                            MessageBox.Show("File uspjeešno kreiran! Ime file-a:" & vbCrLf & _
                                            FILE_NAME, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            Cursor.Current = Cursors.Default
                        End If
                    Else
                        MessageBox.Show(frm_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    frm_Get.Dispose()

                Catch ex As System.Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            End If
        Catch ex As System.Exception
            ' Errors not handled inside a branch are shown as an information box, not through
            ' SHOW_EXCEPTION_MESSAGE.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub bwImportExcel_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwImportExcel.ProgressChanged
        Try
            If _FRM_PROGRESS Is Nothing Then Exit Sub
            If _FRM_PROGRESS.IsDisposed Then Exit Sub
            ' This mirrors the other worker's handler: the row index in UserState moves the
            ' progress form.
            _FRM_PROGRESS.SetProgres(e.UserState, 0)
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub bwImportExcel_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwImportExcel.RunWorkerCompleted
        Try

            ' As with the other worker, recalculation and focus only happen while the progress
            ' form is still undisposed.
            If _FRM_PROGRESS.IsDisposed = False Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()

                Recalculate_Document_Data()
                Me.ActiveControl = grdItems

            End If

            ' The grid is rebound to m_dv after import, and its caption shows the count of visible
            ' rows.
            grdItems.DataSource = m_dv
            grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As System.Exception
        End Try
    End Sub

End Class
