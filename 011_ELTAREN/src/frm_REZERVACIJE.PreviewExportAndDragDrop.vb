' Handles printing, Excel export, partner filtering and on-screen editing of reservations for the
' reservation form. Printing gathers a filter (the form's own m_Filter, or a new one for one day
' and optionally one employee), passes it to frm_BASE_DB_Get with action 302, and hands the first
' returned table to frm_Report. Dragging or resizing an appointment in any of the four schedule
' views writes its new times and owner to the database through DAL_DB_REZERVACIJA.
' G_Postavke_LOCAL.REZ_INDEX_GROUP decides whether the owner key is saved as a resource or as an
' assigned user. A failed write, and every Timer1 tick, reruns btnFind_Click so the views are
' rebuilt from stored data.
Imports DRATATO
Imports ELTAREN.DAL_DB_PRODAJA
Imports WooCommerceNET


Imports Infragistics.Win
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinSchedule
Imports Microsoft.Reporting.WinForms
Imports System.IO

Partial Public Class frm_REZERVACIJE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists the display modes the reservation screen can take: three day-based calendar views,
    ''' month, a plain grid and a timeline.
    ''' </summary>
    Enum ViewStyleEnum
        Day
        WorkWeek
        Week
        Month
        GRID
        TIME_LINE
    End Enum

    ''' <summary>
    ''' Asks which printout to make, then collects data and shows the report through a chain of
    ''' modal dialogs. A cancelled dialog at any step ends the chain without printing.
    ''' </summary>
    Private Sub btnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPreview.Click
        Try
            Using ofrmCP = New frm_BASE_ChoseFORM(True)
            ofrmCP.ADD_OPTION(1, "Ispis svih rezervacija po uključenom filteru", 0)
            ofrmCP.ADD_OPTION(2, "Ispis rezervacija za dan za sve djelatnike", 0)
            ofrmCP.ADD_OPTION(3, "Ispis rezervacija za dan za djelatnika", 0)

            ofrmCP.ADD_OPTION(4, "Odustani", 0)
            Dim drr As DialogResult = ofrmCP.ShowDialog()
            If drr = Windows.Forms.DialogResult.OK Then
                ' Option 4 ends here. A chooser closed without OK skips every branch, so nothing
                ' is printed either way.
                If ofrmCP.OptionChosed = 4 Then Exit Sub
                If ofrmCP.OptionChosed = 1 Then
                    Using ofrm_get_PO_KUP As New frm_BASE_DB_Get
                    ' Option 1 reuses the filter already built on the form, and m_FilterIspis as
                    ' the report caption, so it asks the user for nothing further.
                    ofrm_get_PO_KUP.SetAction(302, m_Filter)
                    ofrm_get_PO_KUP.ShowDialog()
                    If ofrm_get_PO_KUP.isOK Then
                        Dim dsResult As DataSet = ofrm_get_PO_KUP.ResObj
                        Dim ofrmReport As New frm_Report
                        With ofrmReport
                            ' The report form is shown only when the report setup
                            ' returns True.
                            If .REZ_ISPIS_PO_KORISNIKU(.rptViewer.LocalReport,
                                                       dsResult.Tables(0), m_FilterIspis) Then
                                .ShowDialog()
                            End If
                            ' frm_Report is not in a Using block, so it is disposed here whether
                            ' or not the report setup succeeded.
                            .Dispose()

                        End With
                    End If
                    End Using
                ElseIf ofrmCP.OptionChosed = 2 Then
                    Using ofrmDATE As New frm_HELP_Date_ENTER("Odaberite datum za koji želite izlistati listu rezervacija", Now)

                    Dim r As DialogResult = ofrmDATE.ShowDialog
                    If r = Windows.Forms.DialogResult.OK Then
                        Dim nFilter As New BASE_FILTER
                        ' Both bounds come from the single chosen date, via DateToMinHour and
                        ' DateToMaxHour, so the query is limited to that one date for every
                        ' employee.
                        nFilter.DateFrom = DateToMinHour(ofrmDATE.CHOSED_VALUE)
                        nFilter.DateTo = DateToMaxHour(ofrmDATE.CHOSED_VALUE)
                        ' This caption is passed to the report in place of m_FilterIspis, because
                        ' the form's own filter is not used in this branch.
                        Dim m_Filtericpis As String = "Rezervacije za: " & DateToString(ofrmDATE.CHOSED_VALUE, False)
                        Using ofrm_get_PO_KUP As New frm_BASE_DB_Get
                        ofrm_get_PO_KUP.SetAction(302, nFilter)
                        ofrm_get_PO_KUP.ShowDialog()
                        If ofrm_get_PO_KUP.isOK Then
                            Dim dsResult As DataSet = ofrm_get_PO_KUP.ResObj
                            Dim ofrmReport As New frm_Report
                            With ofrmReport
                                If .REZ_ISPIS_PO_KORISNIKU(.rptViewer.LocalReport,
                                                           dsResult.Tables(0), m_Filtericpis) Then
                                    .ShowDialog()
                                End If
                                .Dispose()

                            End With
                        End If
                        End Using
                    End If
                    End Using
                ElseIf ofrmCP.OptionChosed = 3 Then
                    Using ofrmDATE As New frm_HELP_Date_ENTER("Odaberite datum za koji želite izlistati listu rezervacija", Now)
                    Dim r As DialogResult = ofrmDATE.ShowDialog
                    If r = Windows.Forms.DialogResult.OK Then
                        Dim nFilter As New BASE_FILTER
                        Dim m_Filtericpis As String = "Rezervacije za: " & DateToString(ofrmDATE.CHOSED_VALUE, False)
                        nFilter.DateFrom = DateToMinHour(ofrmDATE.CHOSED_VALUE)
                        nFilter.DateTo = DateToMaxHour(ofrmDATE.CHOSED_VALUE)
                        ' Everything needed from the date dialog was copied into nFilter and the
                        ' caption above, so it can be released before the user list opens.
                        ofrmDATE.Dispose()
                        Dim ufrm As New frm_BASE_UserList_1(True, True, False)
                        If ufrm.ShowDialog = Windows.Forms.DialogResult.OK Then
                            ' The one-day filter is narrowed to the chosen employee, and the
                            ' employee's name is added as a second caption line. Cancelling the
                            ' user list prints nothing.
                            nFilter.KorisnikID = ufrm.CHOSED_USER_ID
                            m_Filtericpis &= vbNewLine & "Djelatnik: " & ufrm.CHOSED_USER

                            Using ofrm_get_PO_KUP As New frm_BASE_DB_Get
                            ofrm_get_PO_KUP.SetAction(302, nFilter)
                            ofrm_get_PO_KUP.ShowDialog()
                            If ofrm_get_PO_KUP.isOK Then
                                Dim dsResult As DataSet = ofrm_get_PO_KUP.ResObj
                                Dim ofrmReport As New frm_Report
                                With ofrmReport
                                    If .REZ_ISPIS_PO_KORISNIKU(.rptViewer.LocalReport,
                                                               dsResult.Tables(0), m_Filtericpis) Then
                                        .ShowDialog()
                                    End If
                                    .Dispose()

                                End With
                            End If
                            End Using

                        End If

                    End If
                    End Using
                End If


            End If
            End Using


        Catch ex As Exception
            ' Any failure in the dialogs, the data load or the report setup ends up in this one
            ' message.
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    Private Sub grdItems_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.VisibleChanged
        ' Button availability depends on whether the grid is showing, so it is recalculated each
        ' time the grid appears or hides.
        EnableButtonStates()
    End Sub

    Private Sub btnListPoslJed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListPoslJed.Click
        Try
            Using ofrm As New frm_BASE_CompanyList(COMPANY_TYPE.OSTALI_PARTNERI, True, False)


                If ofrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' The filter and label change only for a positive company ID. Any other result
                    ' leaves the previous partner in place.
                    If ofrm.CHOSED_COMPANY_ID > 0 Then
                        m_Filter.CompanyName_Proizvodjac = ofrm.CHOSED_COMPANY_NAME
                        lblPoslJed.Text = ofrm.CHOSED_COMPANY_NAME
                        m_Filter.CompanyID_Proizvodjac = ofrm.CHOSED_COMPANY_ID

                        ' Marks that the owners list is out of date with the new partner filter.
                        m_ReloadOwners = True
                    End If
                End If
            End Using


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPoslJed.CheckedChanged
        panPoslJed.Visible = cbPoslJed.Checked
        ' The _LOAD_ACTIV check stops the picker from opening while the form is loading and
        ' restoring the checkbox. Unchecking only hides the panel; the partner ID stays in
        ' m_Filter here.
        If _LOAD_ACTIV = False And cbPoslJed.Checked = True Then btnListPoslJed_Click(Nothing, Nothing)
        m_ReloadOwners = True


    End Sub

    Private Sub btnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click
        Try
            ' Users without export rights get no message; the click simply does nothing.
            If Not G_KORISNIK_LOGGED.CanExportToExcell Then Exit Sub

            Dim sfd As New SaveFileDialog
            With sfd
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"

            End With
            Dim fileName As String
            ' Cancelling the save dialog ends the export before any workbook is built.
            If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
                fileName = sfd.FileName

            Else
                Exit Sub
            End If

            Dim workBook As New Infragistics.Documents.Excel.Workbook
            Dim worksheet1 As Infragistics.Documents.Excel.Worksheet = workBook.Worksheets.Add("Rezervacije")


            worksheet1.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            worksheet1.Rows(0).Cells(0).CellFormat.Font.Height = 300
            ' Row 0, column 0 holds the current filter caption as a title above the data.
            worksheet1.Rows(0).Cells(0).Value = m_FilterIspis

            ' The grid is written starting at row index 1, column 0, so its header lands just
            ' under the title instead of overwriting it.
            Me.UltraGridExcelExporter1.Export(Me.grdItems, worksheet1, 1, 0)
            workBook.Save(fileName)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default


            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & fileName & vbNewLine & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim proc As New Process
                With proc
                    .StartInfo.Arguments = """" & fileName & """ /e"
                    ' The document itself is given as the file to start, so the system opens it
                    ' with whatever program is associated with .xls files.
                    .StartInfo.FileName = fileName
                    .Start()
                End With

            End If
        Catch ex As Exception
            Cursor.Current = System.Windows.Forms.Cursors.Default
            ' Export errors reset the cursor and appear as an information box, not through
            ' SHOW_EXCEPTION_MESSAGE.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves the day, month, week and timeline views. Only the first appointment in
    ''' the dropped set is written to the database.
    ''' </summary>
    Private Sub UltraDayView1_AppointmentsDragDrop(ByVal sender As Object, ByVal e As AppointmentsDragDropEventArgs) Handles UltraDayView1.AppointmentsDragDrop, UltraMonthViewSingle1.AppointmentsDragDrop, UltraWeekView1.AppointmentsDragDrop, ultraTimelineView1.AppointmentsDragDrop
        Try
            ' With grouping index 0 the drop target's OwnerKey is saved as a resource ID. With any
            ' other value it is saved as the assigned user's ID.
            If G_Postavke_LOCAL.REZ_INDEX_GROUP = 0 Then
                ' When the save fails, the search is rerun so the calendar snaps back to what is
                ' stored, not to where the item was dropped.
                If UpdateApointment_Resurce(e.Appointments(0).DataKey, e.Appointments(0).OwnerKey, e.Appointments(0).StartDateTime, e.Appointments(0).EndDateTime) = False Then btnFind_Click(Nothing, Nothing)
            Else
                If UpdateApointment_UserAssigned(e.Appointments(0).DataKey, e.Appointments(0).OwnerKey, e.Appointments(0).StartDateTime, e.Appointments(0).EndDateTime) = False Then btnFind_Click(Nothing, Nothing)
            End If
            ' Selection is cleared after the save attempt, whether it succeeded or not, but not
            ' when an exception reached the Catch.
            e.ClearSelectedAppointments = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same save-or-reload rule as the drop handler, applied to the one appointment whose start or
    ''' end was dragged.
    ''' </summary>
    Private Sub UltraDayView1_AppointmentResized(ByVal sender As Object, ByVal e As AppointmentResizedEventArgs) Handles UltraDayView1.AppointmentResized, UltraMonthViewSingle1.AppointmentResized, UltraWeekView1.AppointmentResized, ultraTimelineView1.AppointmentResized
        Try
            If G_Postavke_LOCAL.REZ_INDEX_GROUP = 0 Then
                If UpdateApointment_Resurce(e.Appointment.DataKey, e.Appointment.OwnerKey, e.Appointment.StartDateTime, e.Appointment.EndDateTime) = False Then btnFind_Click(Nothing, Nothing)
            Else
                If UpdateApointment_UserAssigned(e.Appointment.DataKey, e.Appointment.OwnerKey, e.Appointment.StartDateTime, e.Appointment.EndDateTime) = False Then btnFind_Click(Nothing, Nothing)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the assigned user and the new time span for reservation _id. Returns True only when
    ''' the DAL call finishes without an exception. A failure is reported here, so callers only need
    ''' to reload.
    ''' </summary>
    Function UpdateApointment_UserAssigned(_id As Integer, iKOR_ID_DODJELJEN As Integer, dateStart As Date, dateStop As Date) As Boolean
        Dim bOK As Boolean = False
        Try

            Dim odal As New DAL_DB_REZERVACIJA(G_ConString)
            Try
                ' The DAL object is disposed in Finally, so it is released even when the update
                ' throws.
                odal.REZ_RESOURCES_UpdateUser(_id, iKOR_ID_DODJELJEN, dateStart, dateStop)
            Finally
                odal.Dispose()
            End Try
            bOK = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return bOK
    End Function
    ''' <summary>
    ''' Counterpart of UpdateApointment_UserAssigned that stores OwnerKey as the resource ID, with
    ''' the same return and error handling.
    ''' </summary>
    Function UpdateApointment_Resurce(_id As Integer, iRR_RES_ID As Integer, dateStart As Date, dateStop As Date) As Boolean
        Dim bOK As Boolean = False
        Try

            Dim odal As New DAL_DB_REZERVACIJA(G_ConString)
            Try
                odal.REZ_RESOURCES_UpdateResource(_id, iRR_RES_ID, dateStart, dateStop)
            Finally
                odal.Dispose()
            End Try
            bOK = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return bOK
    End Function

    ''' <summary>
    ''' Each tick reruns the search, so changes saved by others show up without user action, and
    ''' unsaved view changes are replaced by stored data.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        btnFind_Click(Nothing, Nothing)

    End Sub

End Class
