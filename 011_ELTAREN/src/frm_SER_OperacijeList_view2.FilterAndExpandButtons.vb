' Manages the operations list form's filter, grid navigation and print-progress events. Ticking a
' filter check box shows its panel and, once m_FORM_LOADED is set, opens a picker dialog. A
' picker's chosen id goes into m_Filter and its name into the panel's label. Enter in the grid or
' search box confirms the selection in select mode, or opens the detail view otherwise. The
' bwPrint worker reports progress to _FRM_PROGRESS and closes it when it finishes.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports DRATATO
Partial Public Class frm_SER_OperacijeList_view2
    Inherits System.Windows.Forms.Form

    Private Sub cbVozilo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbVozilo.CheckedChanged
        panVozilo.Visible = cbVozilo.Checked
        ' The m_FORM_LOADED check means a check change made before loading finishes only toggles
        ' the panel and never opens the vehicle list.
        If cbVozilo.Checked And m_FORM_LOADED Then btnListVozila_Click(Nothing, Nothing)

    End Sub

    Private Sub lblVozilo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblVozilo.Click
        Try
            ' A VoziloID of zero or less means no vehicle is chosen, so nothing is shown. Errors
            ' from ShowVozilo are silently ignored.
            If m_Filter.VoziloID > 0 Then
                ShowVozilo(m_Filter.VoziloID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub grdItems_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdItems.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' In select mode (bIsSelectActive), Enter confirms the current row through btnOK.
            ' Otherwise it opens that row's detail.
            If bIsSelectActive Then
                btnOK_Click(Nothing, Nothing)
            Else
                btnDetail_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub bwPrint_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwPrint.DoWork

    End Sub

    Private Sub bwPrint_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwPrint.ProgressChanged
        Try
            If _FRM_PROGRESS IsNot Nothing Then
                If Not _FRM_PROGRESS.IsDisposed Then
                    ' The progress value is read from e.UserState, not ProgressPercentage, so the
                    ' worker must report an integer-convertible user state. A failed conversion is
                    ' swallowed.
                    _FRM_PROGRESS.SetProgres(CInt(e.UserState), 0)
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub bwPrint_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwPrint.RunWorkerCompleted
        Try
            ' If the progress form was already disposed, nothing is closed. Any error here is
            ' ignored.
            If Not _FRM_PROGRESS.IsDisposed Then
                _FRM_PROGRESS.Close()

                _FRM_PROGRESS.Dispose()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cbTehnologija_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTehnologija.CheckedChanged
        panTehnologija.Visible = cbTehnologija.Checked
        ' As with the vehicle filter, the technology picker opens automatically only after the
        ' form has loaded.
        If cbTehnologija.Checked And m_FORM_LOADED Then btnListTehnologija_Click(Nothing, Nothing)
    End Sub

    Private Sub btnListTehnologija_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListTehnologija.Click
        Try
            Using frmItemList As New frm_ITEM_LIST(True, 10, False, 550, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)

            If frmItemList.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' A CHOSED_ID of zero or less leaves both the label and m_Filter.TEHNOLOGIJA_ID
                ' unchanged. The Using block disposes the picker afterwards either way.
                If frmItemList.CHOSED_ID > 0 Then
                    lblTehnologija.Text = frmItemList.CHOSED_NAME
                    m_Filter.TEHNOLOGIJA_ID = frmItemList.CHOSED_ID
                End If
            End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListNalog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListNalog.Click
        Try
            ' The order picker gets a fresh BASE_FILTER, so it opens unfiltered whatever m_Filter
            ' holds.
            Using frmPredmetiList As New frm_SER_ServisniNalogList_Administration_AUTO(New BASE_FILTER, True, 4, False)
            If frmPredmetiList.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frmPredmetiList.CHOSED_ID > 0 Then
                    lblNalog.Text = frmPredmetiList.CHOSED_NAME
                    m_Filter.SERVISNI_NALOG_ID = frmPredmetiList.CHOSED_ID
                End If
            End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbNalog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbNalog.CheckedChanged
        panNalog.Visible = cbNalog.Checked
        If cbNalog.Checked And m_FORM_LOADED Then btnListNalog_Click(Nothing, Nothing)

    End Sub


    Private Sub txtSearchResult_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            ' Up and Down move focus to the grid and step one row. Setting Handled stops the
            ' search box from also processing the arrow key.
            If e.KeyCode = Keys.Down Then
                grdItems.Focus()
                grdItems.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextRow)
                e.Handled = True
            ElseIf e.KeyCode = Keys.Up Then
                grdItems.Focus()
                grdItems.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.PrevRow)
                e.Handled = True
            ElseIf e.KeyCode = Keys.Enter Then
                ' Enter is forwarded to the grid's handler, so it behaves exactly as it does in
                ' the grid.
                grdItems_KeyDown(grdItems, e)
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub cbColumnFitWindow_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbColumnFitWindow.CheckedChanged
        Try
            ' The handle check skips re-applying grid appearance while the check box is still
            ' being initialised.
            If cbColumnFitWindow.IsHandleCreated Then
                SetDataGridAppearence()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnColapse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColapse.Click
        Try
            ' The True argument collapses nested child rows as well as top-level rows.
            grdItems.Rows.CollapseAll(True)
        Catch ex As Exception
            ' The caption is looked up through mod_Language with the BASE_ERROR key, falling back
            ' to the given default text.
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpand.Click
        Try
            ' The True argument expands all nested child rows too.
            grdItems.Rows.ExpandAll(True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtPartner_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartner.ValueChanged

    End Sub
End Class
