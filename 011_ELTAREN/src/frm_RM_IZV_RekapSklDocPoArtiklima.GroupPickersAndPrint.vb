' Event handlers for a report form that collect group filters, switch the result grid's filter row
' on and off, persist the chosen group-combo index and print the result. The two picker dialogs
' write the chosen group and main group into the shared m_Filter object and mirror the names in
' labels. Print reads m_dtResult and m_FilterIspis, which are filled elsewhere on the form.
' m_FORM_LOADED gates the handlers that would otherwise react to values set while the form loads.
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global

Partial Public Class frm_RM_IZV_RekapSklDocPoArtiklima
    Inherits System.Windows.Forms.Form

    Private Sub btnListGrupe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListGrupe.Click
        Try
            ' On OK with an active row, the AG_ID and AG_NAME cells become the group filter;
            ' Cancel or no selected row leaves m_Filter unchanged.
            Dim Frm As New frm_FIN_ArtikalGrupaLista(True)
            If Frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not Frm.grdItems.ActiveRow Is Nothing Then
                    Me.m_Filter.GROUP_ID = CInt(DRATATO.mod_Global.GetValue(Frm.grdItems.ActiveRow, "AG_ID"))
                    Me.m_Filter.GROUP = CStr(DRATATO.mod_Global.GetValue(Frm.grdItems.ActiveRow, "AG_NAME"))
                    Me.lblGrupa.Text = Me.m_Filter.GROUP
                End If
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        Try
            ' Each click flips the flag, so the button alternates between showing and hiding the
            ' grid's filter row.
            FILTER_ACTIVE = Not FILTER_ACTIVE
            Dim Band As Infragistics.Win.UltraWinGrid.UltraGridBand
            If FILTER_ACTIVE Then
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL
                grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            Else
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER
                grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
                ' Both branches set the same operator and UI type; turning off also clears the
                ' column filters of every band, so conditions typed into the filter row stop
                ' applying.
                For Each Band In grdItems.DisplayLayout.Bands
                    Band.ColumnFilters.ClearAllFilters()
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

#Region "GROUP COMBO"
    Private Sub cmbGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGroup.SelectedIndexChanged
        Try
            ' Skipped until the form has loaded, so initial index changes are not saved;
            ' afterwards the settings object is written to the config file only when the index
            ' actually changes.
            If Not m_FORM_LOADED Then Exit Try
            If G_Postavke_LOCAL.RM_GROUP_INDEX = cmbGroup.SelectedIndex Then Exit Try
            G_Postavke_LOCAL.RM_GROUP_INDEX = cmbGroup.SelectedIndex
            DRATATO.mod_Licenca.modFile_SaveObject_Serialized(G_Postavke_LOCAL, G_ApplicationPath & G_ConfigFile)
        Catch
        End Try
    End Sub
#End Region


#Region "NADGRUPA"
    Private Sub btnListNadGroups_Click(sender As Object, e As EventArgs) Handles btnListNadGroups.Click
        Try
            ' The chosen main group is read from CHOSED_ID and CHOSED_NAME, but only when the grid
            ' also has an active row.
            Dim Frm As New frm_ITEM_LIST(True, frm_ITEM_LIST.LIST_TYPES.ARTIKAL_GROUP_MAIN, True, 550, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If Frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not Frm.grdItems.ActiveRow Is Nothing Then
                    Me.m_Filter.GROUP_MAIN_ID = Frm.CHOSED_ID
                    Me.m_Filter.GROUP_MAIN = Frm.CHOSED_NAME
                    Me.lblNadGrupa.Text = Frm.CHOSED_NAME
                End If
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbGroupMain_CheckedChanged(sender As Object, e As EventArgs) Handles cbGroupMain.CheckedChanged
        ' Unchecking hides the panel but leaves the chosen main group in m_Filter.
        Me.panArtGroupMain.Visible = Me.cbGroupMain.Checked
        If Me.cbGroupMain.Checked = True And Me.m_FORM_LOADED Then
            ' The picker opens automatically only for a user check after load; it ignores its
            ' sender and event arguments, so Nothing is passed.
            Me.btnListNadGroups_Click(Nothing, Nothing)
        End If
    End Sub
#End Region

#Region "FUNKCIJE ISPISA"
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            Dim FORM As New DRATATO.frm_BASE_ChoseFORM(True)
            ' Option IDs are 1 for total, 2 for detailed and 4 for cancel; any other result falls
            ' through and only disposes the report form.
            FORM.ADD_OPTION(1, "Ispis grupiran po firmi -total", 0)
            FORM.ADD_OPTION(2, "Ispis grupiran po firmi -detaljni", 0)
            FORM.ADD_OPTION(4, "Odustani", 0)

            If FORM.ShowDialog = Windows.Forms.DialogResult.OK Then
                If FORM.OptionChosed = 4 Then Exit Try
                Dim frmReport As New frm_Report
                If FORM.OptionChosed = 1 Then
                    ' The viewer is shown only when the report method returns True for m_dtResult
                    ' and m_FilterIspis.
                    If frmReport.RM_IZV_ARTIKLI_SKLAD_GROUP_FIRMA_TOTAL(frmReport.rptViewer.LocalReport, Me.m_dtResult, Me.m_FilterIspis) Then frmReport.ShowDialog()
                ElseIf FORM.OptionChosed = 2 Then
                    If frmReport.RM_IZV_ARTIKLI_SKLAD_GROUP_FIRMA_DETAIL(frmReport.rptViewer.LocalReport, Me.m_dtResult, Me.m_FilterIspis) Then frmReport.ShowDialog()
                End If
                frmReport.Dispose()
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

End Class
