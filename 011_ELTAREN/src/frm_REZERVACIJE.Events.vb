''' <summary>
''' Toolbar, status filter, grid and print events of the reservation calendar: the toolbar switches the view
''' or opens the resource floor plan, the free resource search and the local settings; the status filter
''' picks a reservation status; a click on the RR_ID cell opens the reservation; "Ispis" prints the list
''' (grid view) through the report or the day calendar.
''' </summary>
Partial Public Class frm_REZERVACIJE

    ''' <summary>
    ''' Each toolbar key either opens a modal dialog or sets ViewStyle. An unmatched key does
    ''' nothing. Any exception is shown in a message box and the form stays open.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            Select Case e.Tool.Key
                Case "GUI"
                    Dim frmr As New frm_LocationsResources_GRAFICS(False)
                    frmr.ShowDialog()
                    frmr.Dispose()
                Case "SEARCH_FREE_RESOURCE"
                    ' The free resource search starts from a new BASE_FILTER rather than m_Filter,
                    ' so the calendar's current filter does not narrow it.
                    Dim frm As New frm_REZ_FIND_FREE(New BASE_FILTER, False)
                    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        ' The same setting as in AddApointment picks which booking dialog opens
                        ' for the found reservation. The list is searched again only when that
                        ' dialog reports a change.
                        If G_Postavke_LOCAL.REZ_USE_REZERVACIJA_ARTIKALS Then
                            Dim frm2 As New frm_REZ_RezervacijaItem2(frm.M_REZERVACIJA, 3)
                            frm2.ShowDialog()
                            If frm2.ISChanged Then btnFind_Click(Nothing, Nothing)
                        Else
                            Dim frm2 As New frm_REZ_RezervacijaItem(frm.M_REZERVACIJA, 3)
                            frm2.ShowDialog()
                            If frm2.ISChanged Then btnFind_Click(Nothing, Nothing)
                        End If
                    End If
                    ' Local settings are reloaded whether the search dialog returned OK or was
                    ' cancelled.
                    LoadLocalSettings()
                    frm.Dispose()
                Case "SETTINGS"
                    Dim frm As New frm_ADMIN_REZERVACIJE_LOCAL
                    frm.ShowDialog()
                    LoadLocalSettings()
                    frm.Dispose()
                    ' The auto refresh timer is restarted only after the settings dialog. The free
                    ' search branch reloads settings without restarting it.
                    StartAutoRefreshTimer()
                Case "TIME_LINE"
                    ' The view keys only set ViewStyle. No search is started from here.
                    ViewStyle = ViewStyleEnum.TIME_LINE
                Case "Dnevni"
                    ViewStyle = ViewStyleEnum.Day
                Case "Tjedni"
                    ViewStyle = ViewStyleEnum.Week
                Case "Mjesecni"
                    ViewStyle = ViewStyleEnum.Month
                Case "Lista"
                    ViewStyle = ViewStyleEnum.GRID
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cbStatus_CheckedChanged(sender As Object, e As EventArgs) Handles cbStatus.CheckedChanged
        panStatus.Visible = cbStatus.Checked
        ' The status picker opens only when the box is ticked while _LOAD_ACTIV is False.
        ' Unticking only hides the panel.
        If _LOAD_ACTIV = False And cbStatus.Checked = True Then
            Call btnListStatus_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnListStatus_Click(sender As Object, e As EventArgs) Handles btnListStatus.Click
        Try
            Dim frm As New frm_RezervacijaItemStatusLista(True)
            If frm.ShowDialog = DialogResult.OK Then
                ' On OK, the name, label and id are set together. Cancel leaves the previous
                ' status in place. SetFilter clears all three unless cbStatus is checked and
                ' STATUS_ID is non-zero.
                m_Filter.STATUS = frm.CHOSED_NAME
                lblStatus.Text = frm.CHOSED_NAME
                m_Filter.STATUS_ID = frm.CHOSED_ID
            End If
            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub grdItems_ClickCellButton(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            ' AndAlso makes the detail open only for the RR_ID column. The list is searched again
            ' only when ShowRezervationeDetail returns True.
            If e.Cell.Column.Key = "RR_ID" AndAlso mod_Functions.ShowRezervationeDetail(GetValue(e.Cell.Row, "RR_ID")) Then btnFind_Click(Nothing, Nothing)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            ' Two header lines let the reminder date header, which contains vbCrLf, show on two
            ' lines.
            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2
            ' The button style on RR_ID is what makes ClickCellButton fire for that column.
            grdItems.DisplayLayout.Bands(0).Columns("RR_ID").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            grdItems.DisplayLayout.Bands(0).Columns("RR_ID").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
            grdItems.DisplayLayout.Bands(0).Columns("RR_ID").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            grdItems.DisplayLayout.Bands(0).Columns("RR_ID").CellAppearance.ForeColor = Color.Blue
            GridSettingsColumns(grdItems, "RR_ID", "Rezervacija ", 80, 0, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "RR_DATUM_START", "Početak ", 80, 1, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm")
            GridSettingsColumns(grdItems, "RR_DATUM_STOP", "Kraj ", 80, 2, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm")
            GridSettingsColumns(grdItems, "RES_NAZIV", "Resurs", 100, 3, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "RRS_NAME", "Status", 100, 4, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "KORISNIK_DODJELJEN", "Korisnik", 120, 5, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "RR_DATUM_PODSJETNIK", "Datum" & vbCrLf & "podsjetnika", 80, 6, Infragistics.Win.HAlign.Left, "dd.MM.yyyy.  HH:mm")
            GridSettingsColumns(grdItems, "CompanyName", "Firma", 90, 7, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "Kontakt", "Kontakt", 90, 8, Infragistics.Win.HAlign.Left, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            ' The grid view prints a report and the day view prints the calendar. Week, month and
            ' timeline views print nothing.
            If Me.grdItems.Visible Then
                Dim frm As New frm_BASE_DB_Get
                ' The data is fetched with the current m_Filter. SetFilter is not called here, so
                ' both the filter and m_FilterIspis are as they were after the last SetFilter
                ' call.
                frm.SetAction(302, m_Filter)
                frm.ShowDialog()
                If frm.isOK Then
                    Dim DS As DataSet = frm.ResObj
                    Dim frm2 As New frm_Report
                    ' m_FilterIspis goes into the report as the filter summary. The report window
                    ' opens only when REZ_ISPIS_PO_KORISNIKU returns True.
                    If frm2.REZ_ISPIS_PO_KORISNIKU(frm2.rptViewer.LocalReport, DS.Tables(0), m_FilterIspis) Then frm2.ShowDialog()
                    frm2.Dispose()
                Else
                    ' On a failed fetch, the error text comes from the fetch dialog's
                    ' m_bw_ErrMess, and no report is built.
                    MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                frm.Dispose()
            ElseIf Me.UltraDayView1.Visible Then
                UltraSchedulePrintDocument1.CalendarInfo = UltraCalendarInfo1
                UltraSchedulePrintDocument1.CalendarLook = UltraCalendarLook1
                UltraSchedulePrintDocument1.TemplateDayView = Me.UltraDayView1
                UltraSchedulePrintDocument1.PrintStyle = Infragistics.Win.UltraWinSchedule.SchedulePrintStyle.Daily
                ' The daily printout spans 00:00 to 23:30 and is limited to one page per day.
                UltraSchedulePrintDocument1.StartTime = New TimeSpan(0, 0, 0)
                UltraSchedulePrintDocument1.EndTime = New TimeSpan(23, 30, 0)
                UltraSchedulePrintDocument1.MaximumPagesPerDay = 1
                UltraSchedulePrintDocument1.Print()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
