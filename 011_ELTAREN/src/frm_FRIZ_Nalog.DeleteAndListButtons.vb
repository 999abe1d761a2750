' Handles the button and grid events of the frm_FRIZ_Nalog form, all working on the order object
' m_Nalog shown on the form. The user can delete an item row, pick a status or assigned user from
' list dialogs, open the article list, and open or create the issue document for the order. After
' a deletion the grid is reloaded, and the form refreshes when the issue form reports changes. The
' radio-button handler re-sorts or groups the item grid by ART_IS_USLUGA, and the group-by row
' event labels each group.
Imports DRATATO
Imports DRATATO.mod_Global
Imports System.Math
Partial Public Class frm_FRIZ_Nalog
    Inherits System.Windows.Forms.Form


#Region "Buttons"
    Private Sub btnDelete_Click_1(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try

            ' Items are locked once the order has a bill. For example, BILL_ID 15 with
            ' SER_CAN_BILLED_NALOG_CHANGE False shows the message and deletes nothing.
            If m_Nalog.BILL_ID > 0 And G_Postavke_LOCAL.SER_CAN_BILLED_NALOG_CHANGE = False Then
                MessageBox.Show("Nije dozvoljena administracija stavki naloga iz kojeg je izrađen račun!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Confirmation is asked before checking for a selected row, so answering Yes with no
            ' active row does nothing.
            If MessageBox.Show("Jeste li sigurni da želite brisati odabranu stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            If grdStavke.ActiveRow Is Nothing = False Then

                ' SNA_ID of the active grid row is the key the item object is loaded by before it
                ' deletes itself.
                Dim mArtikleID As Integer = CInt(GetValue(grdStavke.ActiveRow, "SNA_ID"))
                Dim mPredmetniListic As New SER_NalogArticleItem(mArtikleID)
                mPredmetniListic.Delete()
                ' m_Nalog is refreshed before LoadData so the rebuilt grid no longer contains the
                ' deleted item. ISChanged then records that the order was modified.
                m_Nalog.Refresh()
                LoadData(m_Nalog)
                grdStavke.Rows.ExpandAll(True)
                ISChanged = True
                Me.ActiveControl = grdStavke
            End If
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnListNalogStatus_Click_1(sender As Object, e As EventArgs) Handles btnListNalogStatus.Click
        Try
            ' Only an OK result with a positive CHOSED_ID changes anything. Name and id are
            ' written together so the label and m_Nalog stay consistent.
            Dim mfrmList As New frm_SER_StatusLista(True, False, False)

            If mfrmList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If mfrmList.CHOSED_ID > 0 Then
                    m_Nalog.STATUS = mfrmList.CHOSED_NAME
                    lblNalogStatus.Text = mfrmList.CHOSED_NAME
                    m_Nalog.STATUS_ID = mfrmList.CHOSED_ID
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

    Private Sub rbGrupa_CheckedChanged(sender As Object, e As EventArgs) Handles rbGrupa.CheckedChanged
        Try
            ' Clearing first keeps repeated toggles from stacking ART_IS_USLUGA entries in the
            ' sort list.
            grdStavke.DisplayLayout.Bands(0).SortedColumns.Clear()

            If rbBezGrupiranja.Checked Then
                ' With the third argument False the column is only sorted. In the grouped branch
                ' True turns it into a group-by column.
                grdStavke.DisplayLayout.Bands(0).SortedColumns.Add("ART_IS_USLUGA", True, False)
            ElseIf rbGrupa.Checked Then
                ' The column is hidden while grouped, and the OutlookGroupBy view is set before
                ' the group-by column is added.
                grdStavke.DisplayLayout.Bands(0).Columns("ART_IS_USLUGA").HiddenWhenGroupBy = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
                grdStavke.DisplayLayout.Bands(0).SortedColumns.Add("ART_IS_USLUGA", True, True)
            End If
            grdStavke.Rows.ExpandAll(True)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub grdStavke_InitializeGroupByRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeGroupByRowEventArgs) Handles grdStavke.InitializeGroupByRow
        Try

            If e.Row.Column.Key = "ART_IS_USLUGA" Then
                Dim mStr = ""
                ' Every row in a group shares the same ART_IS_USLUGA value, so the first child row
                ' decides the label: True gives USLUGA, False gives ROBA.
                If CBool(CType(e.Row, Infragistics.Win.UltraWinGrid.UltraGridRow).GetChild(Infragistics.Win.UltraWinGrid.ChildRow.First).Cells("ART_IS_USLUGA").Value) Then
                    mStr = "Tip artikla: USLUGA"
                Else
                    mStr = "Tip artikla: ROBA"
                End If
                e.Row.Description = mStr

            End If


        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnListUsers_Click(sender As Object, e As EventArgs) Handles btnListUsers.Click

        Try
            Dim mFRM_LIST As New frm_BASE_UserList_1(True, True, False)
            If mFRM_LIST.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' A positive CHOSED_USER_ID is required. Name and id are copied together, and
                ' focus then moves to the status button.
                If mFRM_LIST.CHOSED_USER_ID > 0 Then
                    m_Nalog.USER_ODRADIO = mFRM_LIST.CHOSED_USER
                    lblUserAssigned.Text = mFRM_LIST.CHOSED_USER
                    m_Nalog.USR_ID_ODRADIO = mFRM_LIST.CHOSED_USER_ID
                    btnListNalogStatus.Focus()
                End If

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnArticleList_Click_1(sender As Object, e As EventArgs) Handles btnArticleList.Click
        Try

            ' The two constructions differ only in the third argument, chosen by whether the order
            ' already has a bill. The dialog is disposed once it closes.
            If m_Nalog.BILL_ID > 0 Then
                m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(7, False, False, -1, False, False, False, 3, False, "", True, "", False, 2, False)
            Else
                m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(7, False, True, -1, False, False, False, 3, False, "", True, "", False, 2, False)
            End If
            m_FRM_LIST_ARTICALS.ShowDialog()
            m_FRM_LIST_ARTICALS.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnIzdatnica_Click(sender As Object, e As EventArgs) Handles btnIzdatnica.Click
        Try

            ' The license check comes before anything else, so unlicensed users cannot open
            ' existing issue documents either.
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' An order that already has an issue document opens that document instead of creating
            ' a new one.
            If m_Nalog.IZDATNICA_ID > 0 Then
                Show_RM_DocumentDetail(m_Nalog.IZDATNICA_ID)
                Exit Sub
            End If



            ' Whatever the answer, execution continues. SER_SKLADISTE_ID is read again afterwards,
            ' so values saved in the settings form are used.
            If G_Postavke_DB.SER_SKLADISTE_ID = 0 Then
                If MessageBox.Show("Nisu postavljene postavke skladišta!" & vbNewLine & "Želite li postaviti potrebne postavke?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim frm As New frm_Admin_SYSTEM_SERVIS
                    frm.RefreshData()
                    frm.ShowDialog()
                    frm.Dispose()
                End If
            End If


            Dim mFRM_IZDATNICA As New frm_RM_IZDATNICA_ORIG()
            mFRM_IZDATNICA.LoadSN_NORMATIVS(m_Nalog, G_Postavke_DB.SER_SKLADISTE_ID)
            mFRM_IZDATNICA.ShowDialog()

            ' The form is refreshed only when the issue form reports a change.
            If mFRM_IZDATNICA.ISChanged Then
                RefreshData()
            End If

            mFRM_IZDATNICA.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


End Class
