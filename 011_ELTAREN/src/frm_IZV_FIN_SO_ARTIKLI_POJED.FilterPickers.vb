' Manages the filter pickers of a report form and the toolbar actions on its grid. Each checkbox
' shows its panel and, once the form has loaded, opens the matching selection dialog. An OK result
' from that dialog writes an ID and a display name into the shared m_Filter and into a label.
' m_FORM_LOADED keeps checkboxes that are set before the form has loaded from opening dialogs.
' This file only writes m_Filter fields and never reads them.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Language
Imports DRATATO.Excel

Imports Infragistics.Documents.Excel

Partial Public Class frm_IZV_FIN_SO_ARTIKLI_POJED
    Inherits System.Windows.Forms.Form

#Region "Artikal"

    ''' <summary>
    ''' Copies ART_NAZIV into both the filter and the label, and ART_ID into ARTIKL_ID. Cancelling,
    ''' or closing with no active row, keeps the previous selection.
    ''' </summary>
    Private Sub btnListArtikli_Click(sender As Object, e As EventArgs) Handles btnListArtikli.Click
        Try
            Dim frm As New frm_FIN_ArticleList(True)

            If frm.ShowDialog() = DialogResult.OK Then
                If frm.grdItems.ActiveRow Is Nothing = False Then
                    m_Filter.ARTIKL = CStr(GetValue(frm.grdItems.ActiveRow, "ART_NAZIV"))
                    lblArtikl.Text = CStr(GetValue(frm.grdItems.ActiveRow, "ART_NAZIV"))
                    m_Filter.ARTIKL_ID = CInt(GetValue(frm.grdItems.ActiveRow, "ART_ID"))
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Stores only the group ID in m_Filter; the group name goes to the label alone, unlike the
    ''' article picker, which also keeps the name in the filter.
    ''' </summary>
    Private Sub btnListGrupe_Click(sender As Object, e As EventArgs) Handles btnListGrupe.Click
        Try
            Dim frm As New frm_FIN_ArtikalGrupaLista(True)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frm.grdItems.ActiveRow Is Nothing = False Then
                    m_Filter.GROUP_ID = CInt(GetValue(frm.grdItems.ActiveRow, "AG_ID"))
                    lblGrupa.Text = CStr(GetValue(frm.grdItems.ActiveRow, "AG_NAME"))
                End If
            End If
        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Unchecking only hides the panel; values already written to m_Filter stay as they were.
    ''' </summary>
    Private Sub cbArtikal_CheckedChanged(sender As Object, e As EventArgs) Handles cbArtikal.CheckedChanged
        panArtical.Visible = cbArtikal.Checked

        ' Both operands are Booleans, so non-short-circuit And gives the same result as AndAlso
        ' here. The click handler is passed Nothing because it never reads sender or e.
        If cbArtikal.Checked = True And m_FORM_LOADED = True Then
            btnListArtikli_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbGrupaArtikala_CheckedChanged(sender As Object, e As EventArgs) Handles cbGrupaArtikala.CheckedChanged
        panGroup.Visible = cbGrupaArtikala.Checked

        If cbGrupaArtikala.Checked = True And m_FORM_LOADED = True Then
            btnListGrupe_Click(Nothing, Nothing)
        End If
    End Sub

#End Region

#Region "Supplier"

    ''' <summary>
    ''' Unlike the grid-based pickers, this one reads the chosen company from the dialog's
    ''' CHOSED_COMPANY_ID and CHOSED_COMPANY_NAME properties instead of its active row.
    ''' </summary>
    Private Sub btnListCompDobavljac_Click(sender As Object, e As EventArgs) Handles btnListCompDobavljac.Click
        Try
            Dim frm_Sel As New DRATATO.frm_BASE_CompanyList(1, True, False)
            If frm_Sel.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' An ID of zero or less counts as no selection, so an OK with ID 0 leaves the
                ' supplier filter unchanged.
                If frm_Sel.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.CompanyName_DOBAVLJAC = frm_Sel.CHOSED_COMPANY_NAME
                    lblCompanyDobavljac.Text = frm_Sel.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID_DOBAVLJAC = frm_Sel.CHOSED_COMPANY_ID
                End If
            End If
        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbCompanyDobavljac_CheckedChanged(sender As Object, e As EventArgs) Handles cbCompanyDobavljac.CheckedChanged
        panCompanyDobavljac.Visible = cbCompanyDobavljac.Checked

        If cbCompanyDobavljac.Checked = True And m_FORM_LOADED = True Then
            btnListCompDobavljac_Click(Nothing, Nothing)
        End If
    End Sub

#End Region

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        Try
            ' Each click flips the state, so two clicks return the grid to unfiltered.
            FILTER_ACTIVE = Not FILTER_ACTIVE

            If FILTER_ACTIVE = True Then
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL

                ' Turns on header filter icons, with Contains as the default operator for typed
                ' filter text.
                Me.grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                Me.grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                Me.grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.HeaderIcons
            Else
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER

                ' The operator and UI type are reassigned only so that they match the enabled
                ' branch; disabling row filtering is what removes the icons.
                Me.grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                Me.grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                Me.grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.HeaderIcons

                Dim band As UltraGridBand

                ' Filters are cleared on every band, child bands included, so rows hidden by an
                ' earlier filter are shown again once filtering is off.
                For Each band In Me.grdItems.DisplayLayout.Bands
                    band.ColumnFilters.ClearAllFilters()
                Next band
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnColapse_Click(sender As Object, e As EventArgs) Handles btnColapse.Click
        Try
            ' True makes the collapse recursive, so child rows at every level collapse, not only
            ' the top level.
            grdItems.Rows.CollapseAll(True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnExpand_Click(sender As Object, e As EventArgs) Handles btnExpand.Click
        Try
            ' True expands descendants too, opening every nested level at once.
            grdItems.Rows.ExpandAll(True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cbProfitniCentar_CheckedChanged(sender As Object, e As EventArgs) Handles cbProfitniCentar.CheckedChanged
        panProfitniCentar.Visible = cbProfitniCentar.Checked

        If cbProfitniCentar.Checked = True And m_FORM_LOADED = True Then
            btnListProfitniCentri_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnListProfitniCentri_Click(sender As Object, e As EventArgs) Handles btnListProfitniCentri.Click
        Try
            ' When the settings flag is off, the picker shows a message and returns without a
            ' dialog. The panel can still be visible from the checkbox, with no profit centre
            ' chosen.
            If G_Postavke_DB.FIN_HAVE_PROFITNI_CENTAR = False Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The guard checks the dialog grid's active row, but the chosen values are read from
            ' CHOSED_ID and CHOSED_NAME.
            Dim frm As New frm_ITEM_LIST(True, 12, False, 550, 1, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frm.grdItems.ActiveRow Is Nothing = False Then
                    m_Filter.MJESTO_TROSKA_ID = frm.CHOSED_ID
                    lblProfitniCentar.Text = frm.CHOSED_NAME
                    m_Filter.MJESTO_TROSKA = frm.CHOSED_NAME
                End If
            End If
        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the other checkboxes: the panel follows the check state, and a dialog opens
    ''' only after load.
    ''' </summary>
    Private Sub cbGroupMain_CheckedChanged(sender As Object, e As EventArgs) Handles cbGroupMain.CheckedChanged
        panArtGroupMain.Visible = cbGroupMain.Checked

        If cbGroupMain.Checked = True And m_FORM_LOADED = True Then
            btnListNadGroups_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnListNadGroups_Click(sender As Object, e As EventArgs) Handles btnListNadGroups.Click
        Try
            ' Uses the same list form as the profit-centre picker, with different constructor
            ' arguments. The ID and name are stored in the filter and the name in the label.
            Dim frm As New frm_ITEM_LIST(True, 4, True, 550, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frm.grdItems.ActiveRow Is Nothing = False Then
                    m_Filter.GROUP_MAIN_ID = frm.CHOSED_ID
                    m_Filter.GROUP_MAIN = frm.CHOSED_NAME
                    lblNadGrupa.Text = frm.CHOSED_NAME
                End If
            End If
        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
