' Handles the form's grid-row actions, printing, report-text saving and document copying for the
' order held in m_PutniNalog. The row handlers read PNT_ID from the active row of grdRest or
' grdTrosakPrijevoz and build a PN_Trosak from it. They then either open an edit dialog or delete
' after a Yes confirmation, and finish with Reloadtroskovi so the grids show the stored state.
' Printing and report editing run only while m_mode is 2. Copying is refused when the year is
' closed; otherwise the form is cleared, switched to mode 3 and refilled from the source order.
Imports DRATATO
Imports DRATATO.mod_Global
Imports ELTAREN.PN_PutniNalog
Imports DRATATO.mod_Language

Partial Public Class frm_PN_PutniNalog
    Inherits System.Windows.Forms.Form

    Private Sub btnDetaiRest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetaiRest.Click
        Try
            If grdRest.ActiveRow Is Nothing = False Then
                ' With no active row the whole block is skipped, so a click on an empty grid does
                ' nothing.
                Dim _trosak_id As Integer = mod_Global.GetValue(grdRest.ActiveRow, "PNT_ID")
                Try
                    ' The integer is tested as a Boolean, so a PNT_ID of 0 opens no dialog and any
                    ' nonzero id does.
                    If _trosak_id Then
                        Dim _trosak As New PN_Trosak(_trosak_id)
                        Dim dlg As New frm_PN_TrosOstalo
                        dlg.LoadData(_trosak)
                        dlg.ShowDialog()
                        ' The grids are reloaded only when the dialog reports a change, which
                        ' avoids a refresh after Cancel.
                        If dlg.ISChanged Then Reloadtroskovi()
                        dlg.Dispose()
                    End If
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnDeletePut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePut.Click
        Try
            If grdTrosakPrijevoz.ActiveRow Is Nothing = False Then
                If MessageBox.Show("Jeste li sigurni da želite brisati stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' The id is read only after the user answers Yes, so answering No makes no
                    ' database call.
                    Dim _trosak_id As Integer = mod_Global.GetValue(grdTrosakPrijevoz.ActiveRow, "PNT_ID")
                    Dim lkTrosak As New PN_Trosak(_trosak_id)
                    lkTrosak.Delete()
                    Reloadtroskovi()
                End If
            End If
        Catch ex As Exception
            ' Delete failures go through GetErrorMessage and appear as an Info box, not the
            ' generic exception message used elsewhere.
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub btnDeleteRest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteRest.Click
        Try
            If grdRest.ActiveRow Is Nothing = False Then
                If MessageBox.Show("Jeste li sigurni da želite brisati stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim _trosak_id As Integer = mod_Global.GetValue(grdRest.ActiveRow, "PNT_ID")
                    Dim lkTrosak As New PN_Trosak(_trosak_id)
                    lkTrosak.Delete()
                    Reloadtroskovi()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub lblVozilo_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' A right click opens the form's own context menu at the clicked control's
                ' top-left corner. A left click shows details for the vehicle id stored on the
                ' order rather than the label text.
                Me.ContextMenuStrip.Show(CType(sender, Control), New Point(0, 0))
            ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
                ShowResourseDetail(m_PutniNalog.VOZILO_ID)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnPrintPN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPN.Click
        Try
            If m_mode = 2 Then
                Dim rpt_frm As New frm_PN_Report
                ' PN_ISPIS_PutniNalog fills the viewer's LocalReport from the order. The dialog
                ' opens only when that returns True, while the report form is disposed either way.
                If rpt_frm.PN_ISPIS_PutniNalog(rpt_frm.rptViewer.LocalReport, m_PutniNalog) Then
                    rpt_frm.ShowDialog()
                End If
                rpt_frm.Dispose()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnPutniRacun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPutniRacun.Click
        Try
            If m_mode = 2 Then
                Dim rpt_frm As New frm_PN_Report
                ' The same pattern as the order print, using the PN_ISPIS_PutniRacun layout on the
                ' same order object.
                If rpt_frm.PN_ISPIS_PutniRacun(rpt_frm.rptViewer.LocalReport, m_PutniNalog) Then
                    rpt_frm.ShowDialog()
                End If
                rpt_frm.Dispose()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnIzvjestaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIzvjestaj.Click
        Try
            If m_mode = 2 Then
                Dim dlg As New frm_PN_Izvjestaj(m_PutniNalog.IZVJESTAJ)
                If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    ' The new text is put on the order before SetAction(26) because fGet receives
                    ' the order object itself and works from its current IZVJESTAJ.
                    m_PutniNalog.IZVJESTAJ = dlg.txtIzvjestaj.Text
                    Dim fGet As New frm_PN_DB_Get()
                    fGet.SetAction(26, m_PutniNalog)
                    fGet.ShowDialog()
                    ' On success the form's text box is updated to match the order. On failure the
                    ' error text kept by fGet is shown instead.
                    If fGet.isOK Then
                        m_PutniNalog.IZVJESTAJ = dlg.txtIzvjestaj.Text
                        txtIzvjestaj.Text = m_PutniNalog.IZVJESTAJ
                    Else
                        MessageBox.Show(fGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    fGet.Dispose()
                End If
                dlg.Dispose()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub numTrajanje_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The sender is late-bound, so this works for any control that has Select(start, length)
        ' and Text, selecting all of its text on focus.
        sender.Select(0, sender.TEXT.ToString.Length)
    End Sub

    Private Sub btnCoppy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCoppy.Click
        Try
            ' A closed year blocks copying before any control is cleared, so the form keeps its
            ' current contents.
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            DuplicateDocument(m_PutniNalog)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Sub DuplicateDocument(ByVal oDocument As PN_PutniNalog)
        Try
            ' Clearing and setting the mode come first so the copied values below are not
            ' overwritten by the reset.
            ClearControls()
            SetMode(3)
            ' Keeps the source order's ID; the copy itself gets no ID here.
            Me.m_duplicate_nalog_ID = oDocument.ID

            txtZadatak.Text = oDocument.ZADATAK
            txtIzvjestaj.Text = oDocument.IZVJESTAJ

            lblCompanyName.Text = oDocument.COMPANY_NAME
            lblVozilo.Text = oDocument.VOZILO
            lblContact.Text = oDocument.CONTACT_NAME
            txtOdrediste.Text = oDocument.ODREDISTE
            txtTroskoviTerete.Text = oDocument.TROSAK_TERETI
            numDNEVNICA.Value = oDocument.DNEVNICA
            numTrajanje.Value = oDocument.DURATION

            dtDatePN.Value = oDocument.DATE_PUTNI_NALOG

            ' The company, contact and vehicle ids go onto m_PutniNalog directly because the form
            ' shows only their names in labels.
            Me.m_PutniNalog.COMPANY_ID = oDocument.COMPANY_ID
            Me.m_PutniNalog.CONTACT_ID = oDocument.CONTACT_ID
            Me.m_PutniNalog.VOZILO_ID = oDocument.VOZILO_ID

            ' Marks the form as holding a copy, together with m_duplicate_nalog_ID set above.
            Me.m_IsDuplicated = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
