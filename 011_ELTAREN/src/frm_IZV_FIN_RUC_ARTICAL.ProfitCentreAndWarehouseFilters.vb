' Event handlers for the report's filter options: each checkbox shows or hides its filter panel,
' and each list button opens a modal lookup form whose chosen ID and name are written into the
' shared m_Filter object and echoed on a label. Ticking the profit-centre or warehouse checkbox
' after the form has loaded opens that lookup straight away. Other handlers can call the click
' handlers directly because none of them reads sender or e.
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Reporting.WinForms
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors

Partial Public Class frm_IZV_FIN_RUC_ARTICAL
    Inherits System.Windows.Forms.Form

    Private Sub btnExpand_Click(sender As Object, e As EventArgs) Handles btnExpand.Click
        Try
            ' The True argument expands child rows at every level, not just the top band.
            Me.grdItems.Rows.ExpandAll(True)
        Catch ex As Exception
            ' Unlike the other handlers, this one shows the error itself, with a caption taken
            ' from mod_Language.
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnListProfitniCentri_Click(sender As Object, e As EventArgs) Handles btnListProfitniCentri.Click
        Try
            ' When the database settings turn profit centres off, the user gets a message and the
            ' filter is left unchanged.
            If G_Postavke_DB.FIN_HAVE_PROFITNI_CENTAR = False Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim _FRM_List = New frm_ITEM_LIST(True, 12, False, 550, 1, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If _FRM_List.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Even after OK, nothing is stored unless a row is active, so m_Filter keeps its
                ' previous profit centre.
                If _FRM_List.grdItems.ActiveRow Is Nothing Then Exit Sub
                m_Filter.MJESTO_TROSKA_ID = _FRM_List.CHOSED_ID
                lblProfitniCentar.Text = _FRM_List.CHOSED_NAME
                m_Filter.MJESTO_TROSKA = _FRM_List.CHOSED_NAME
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbProfitniCentar_CheckedChanged(sender As Object, e As EventArgs) Handles cbProfitniCentar.CheckedChanged
        ' Unticking only hides the panel; m_Filter keeps whatever was chosen before.
        panProfitniCentar.Visible = cbProfitniCentar.Checked
        ' The m_FORM_LOADED guard stops the lookup dialog from popping up while the checkbox is
        ' being set during form load.
        If cbProfitniCentar.Checked = True And Me.m_FORM_LOADED = True Then
            Call btnListProfitniCentri_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbSklasiste_CheckedChanged(sender As Object, e As EventArgs) Handles cbSklasiste.CheckedChanged
        panSkladiste.Visible = cbSklasiste.Checked
        If cbSklasiste.Checked = True And Me.m_FORM_LOADED = True Then
            Call btnListaSkladista_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnListaSkladista_Click(sender As Object, e As EventArgs) Handles btnListaSkladista.Click
        Try
            Dim _FRM_List = New frm_RM_SkladisteLista(True, 3)
            If _FRM_List.ShowDialog = Windows.Forms.DialogResult.OK Then
                If _FRM_List.grdItems.ActiveRow Is Nothing Then Exit Sub
                ' The double negative exits when the chosen SKL_ID equals the current
                ' SKLADISTE_ID, so picking the same warehouse again changes nothing. For example,
                ' if SKLADISTE_ID is 5 and row 5 is chosen, the handler exits.
                If (m_Filter.SKLADISTE_ID <> GetValue(_FRM_List.grdItems.ActiveRow, "SKL_ID")) = False Then Exit Sub
                m_Filter.SKLADISTE = GetValue(_FRM_List.grdItems.ActiveRow, "SKL_NAME")
                m_Filter.SKLADISTE_ID = GetValue(_FRM_List.grdItems.ActiveRow, "SKL_ID")
                lblSkladiste.Text = m_Filter.SKLADISTE
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbCompanyUvoznik_CheckedChanged(sender As Object, e As EventArgs) Handles cbCompanyUvoznik.CheckedChanged
        panCompanyUvoznik.Visible = cbCompanyUvoznik.Checked
    End Sub

    Private Sub btnListCompUvoznik_Click(sender As Object, e As EventArgs) Handles btnListCompUvoznik.Click
        Try
            Dim frmLookupCompany As New frm_BASE_CompanyList(1, True, False)
            If frmLookupCompany.ShowDialog() <> DialogResult.OK Then Exit Sub
            ' A zero or negative ID leaves m_Filter and the label unchanged even though the dialog
            ' returned OK.
            If frmLookupCompany.CHOSED_COMPANY_ID > 0 Then
                m_Filter.CompanyName_Uvoznik = frmLookupCompany.CHOSED_COMPANY_NAME
                Me.lblCompanyUvoznik.Text = frmLookupCompany.CHOSED_COMPANY_NAME
                m_Filter.CompanyID_Uvoznik = frmLookupCompany.CHOSED_COMPANY_ID
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbNacinPlacanja_CheckedChanged(sender As Object, e As EventArgs) Handles cbNacinPlacanja.CheckedChanged
        panNacinPlacanja.Visible = cbNacinPlacanja.Checked
    End Sub

    Private Sub btnListNacinPlacanja_Click(sender As Object, e As EventArgs) Handles btnListNacinPlacanja.Click
        Try
            Dim _frmPayList = New frm_BASE_PaymentTypeista(True, False, False, False, False)
            If _frmPayList.ShowDialog() <> DialogResult.OK Then Exit Sub
            ' The payment type is applied only for a positive ID. The label is filled from
            ' m_Filter, so it shows exactly the stored value.
            If _frmPayList.CHOSED_PT_ID > 0 Then
                m_Filter.PAYMENT_TYPE_ID = _frmPayList.CHOSED_PT_ID
                m_Filter.PAYMENT_TYPE = _frmPayList.CHOSED_PT_NAME
                Me.lblNacinPlacanja.Text = m_Filter.PAYMENT_TYPE
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub panNacinPlacanja_Paint(sender As Object, e As PaintEventArgs) Handles panNacinPlacanja.Paint

    End Sub
End Class
