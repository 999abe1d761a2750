' Edits the local reservation settings. On load it styles the controls, fills them from the global
' G_Postavke_LOCAL object, and copies the three default status IDs into a separate working object,
' m_PostavkeLocal. The status picker buttons and the context menu change only that working object
' and the labels. On OK the day hours are validated, SetData copies every control value and the
' working IDs into G_Postavke_LOCAL, and the whole object is serialized to the configuration file.
' Cancel and Escape close the form without calling SetData, so the global object keeps its
' previous values.
Imports DRATATO

Public Class frm_ADMIN_REZERVACIJE_LOCAL

    Dim m_COLL_OK As Integer = -1
    Dim m_COLL_ERROR As Integer = -1

    ''' <summary>
    ''' Read only by the context-menu clear handler, which does nothing when this is 2.
    ''' </summary>
    Dim m_mode As Integer
    ''' <summary>
    ''' Holds the three default status IDs between load and OK. It is created in LoadData, so the
    ''' status handlers below depend on LoadData having run first.
    ''' </summary>
    Dim m_PostavkeLocal As BASE_Postavke_Local

    Dim is_PostavkeChanged As Boolean = False


    ''' <summary>
    ''' The labels, combos and numeric editors are styled first. LoadData then fills them with the
    ''' saved values.
    ''' </summary>
    Private Sub uctrlNewTeam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

       mod_GUI.SET_GUI_LABEL_VALUE(lblStatus, False)
       mod_GUI.SET_GUI_LABEL_VALUE(lblFactureStatus, False)
       mod_GUI.SET_GUI_LABEL_VALUE(lblNalogStatus, False)
       mod_GUI.SET_GUI_COMBO(cmbGroupStyle, True, False)
       mod_GUI.SET_GUI_COMBO(cmbRowTextOrientation, True, False)
       mod_GUI.SET_GUI_COMBO(cmbStartVisible, True, False)
       mod_GUI.SET_GUI_COMBO(cmbDailyTimeSlot, True, False)

       mod_GUI.SET_GUI_NUMERIC_EDITOR(numAUTOREFRESH, True, False, 2)
       mod_GUI.SET_GUI_NUMERIC_EDITOR(numDayHourStart, True, True, 2)
       mod_GUI.SET_GUI_NUMERIC_EDITOR(numDayHourStop, True, True, 2)

       mod_GUI.SET_GUI_NUMERIC_EDITOR(numDefaultHourStart, True, False, 2)
       mod_GUI.SET_GUI_NUMERIC_EDITOR(numDefaultHourStop, True, False, 2)

       LoadStaticStrings()
       LoadControls()
       LoadData()

       pan1.BackColor = Var_Color_PanelBackground
       pan2.BackColor = Var_Color_PanelBackground

       Me.BackColor = Var_Color_FormBackground

       ' Caps the height at the primary screen's working area. For example, a 900-pixel form on a
       ' 768-pixel working area becomes 768 pixels tall.
       If Me.Height > Screen.PrimaryScreen.WorkingArea.Height Then
          Me.Height = Screen.PrimaryScreen.WorkingArea.Height
       End If

    End Sub

    ''' <summary>
    ''' Escape closes the form. Every other key is passed to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
       If e.KeyCode = Keys.Escape Then
          Me.Close()
       Else
          ShowPrecaci(e)
       End If
    End Sub

    Public Sub LoadControls()
       Try

       Catch ex As Exception
          MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
       End Try
    End Sub

    Public Sub LoadStaticStrings()
       Try

       Catch ex As Exception
          MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
       End Try
    End Sub

    Public Sub ClearAllTextBoxes()

    End Sub

    ''' <summary>
    ''' Copies each saved setting into its control. If any assignment throws, the error is shown and
    ''' the controls after it keep their designer values.
    ''' </summary>
    Public Sub LoadData()
       Try

          ' The status buttons and the context menu write the chosen status IDs here, into a copy.
          ' SetData copies them from here into G_Postavke_LOCAL.
          m_PostavkeLocal = New BASE_Postavke_Local With {.REZ_DEFAULT_STATUS_ID = G_Postavke_LOCAL.REZ_DEFAULT_STATUS_ID,
             .REZ_DEFAULT_FACTURED_STATUS_ID = G_Postavke_LOCAL.REZ_DEFAULT_FACTURED_STATUS_ID, .REZ_DEFAULT_NALOG_STATUS_ID = G_Postavke_LOCAL.REZ_DEFAULT_NALOG_STATUS_ID}

          cbResorseGroup.Checked = G_Postavke_LOCAL.REZ_GROUP_RESOURCE

          ' The labels show status names looked up by ID. The IDs themselves live only in
          ' m_PostavkeLocal.
          lblStatus.Text = GetRezervationStatusByID(G_Postavke_LOCAL.REZ_DEFAULT_STATUS_ID)
          lblFactureStatus.Text = GetRezervationStatusByID(G_Postavke_LOCAL.REZ_DEFAULT_FACTURED_STATUS_ID)
          lblNalogStatus.Text = GetRezervationStatusByID(G_Postavke_LOCAL.REZ_DEFAULT_NALOG_STATUS_ID)


          ' Stored indexes are assigned directly as SelectedIndex, so an index outside a combo's
          ' item range throws and stops loading at this point.
          cmbGroupStyle.SelectedIndex = G_Postavke_LOCAL.REZ_INDEX_GROUP
          cmbRowTextOrientation.SelectedIndex = G_Postavke_LOCAL.REZ_INDEX_ORIJENTATION
          cmbStartVisible.SelectedIndex = G_Postavke_LOCAL.REZ_INDEX_VIEW

          cbREZ_MANDATORY_RESOURCE.Checked = G_Postavke_LOCAL.REZ_MANDATORY_RESOURCE
          cbREZ_USE_REZERVACIJA_ARTIKALS.Checked = G_Postavke_LOCAL.REZ_USE_REZERVACIJA_ARTIKALS
          cb_NALOG_CLOSE_AFTER_FACTURE.Checked = G_Postavke_LOCAL.REZ_AUTO_PRINT_AND_CLOSE
          cb_REZ_COPY_DATE_TO_DESC.Checked = G_Postavke_LOCAL.REZ_COPY_DATE_TO_DESC
          cb_REZ_PASS_NUM_DAY_TO_COUNT.Checked = G_Postavke_LOCAL.REZ_PASS_NUM_DAY_TO_COUNT
          cb_REZ_UNSSIGNED_OWNER_VISIBLE.Checked = G_Postavke_LOCAL.REZ_UNSSIGNED_OWNER_VISIBLE
          cb_REZ_QUERY_NUM_DAX_OFFEST.Checked = G_Postavke_LOCAL.REZ_QUERY_NUM_DAX_OFFEST
          cbSHOW_NEW_BILL.Checked = G_Postavke_LOCAL.SHOW_NEW_BILL
          cb_REZ_ALLOW_DROP_RESIZE.Checked = G_Postavke_LOCAL.REZ_ALLOW_DROP_RESIZE

          numAUTOREFRESH.Value = G_Postavke_LOCAL.REZ_AUTOREFRESH_MIN

          cmbDailyTimeSlot.SelectedIndex = G_Postavke_LOCAL.REZ_DAYLY_TIMESLOT

          ' Both hours at 0 is treated as never configured and shows 8 to 20. If only one is 0,
          ' the stored values are used as they are; for example, start 0 and stop 18 shows 0 to
          ' 18.
          If G_Postavke_LOCAL.REZ_DAYLY_HOUR_START = 0 And G_Postavke_LOCAL.REZ_DAYLY_HOUR_STOP = 0 Then
             numDayHourStart.Value = 8
             numDayHourStop.Value = 20
          Else
             numDayHourStart.Value = G_Postavke_LOCAL.REZ_DAYLY_HOUR_START
             numDayHourStop.Value = G_Postavke_LOCAL.REZ_DAYLY_HOUR_STOP
          End If


          ' Unlike the day hours above, the default hours get no fallback when they are 0.
          numDefaultHourStart.Value = G_Postavke_LOCAL.REZ_DEFAULT_HOUR_START
          numDefaultHourStop.Value = G_Postavke_LOCAL.REZ_DEFAULT_HOUR_STOP

       Catch ex As Exception
          MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
       End Try
    End Sub

    ''' <summary>
    ''' Writes the controls and the working status IDs back into G_Postavke_LOCAL in memory only.
    ''' btnOK_Click does the saving to disk.
    ''' </summary>
    Public Sub SetData()
       Try

          G_Postavke_LOCAL.REZ_GROUP_RESOURCE = cbResorseGroup.Checked

          ' The IDs are taken from the working copy because the labels hold only the status names.
          G_Postavke_LOCAL.REZ_DEFAULT_STATUS_ID = m_PostavkeLocal.REZ_DEFAULT_STATUS_ID
          G_Postavke_LOCAL.REZ_DEFAULT_FACTURED_STATUS_ID = m_PostavkeLocal.REZ_DEFAULT_FACTURED_STATUS_ID
          G_Postavke_LOCAL.REZ_DEFAULT_NALOG_STATUS_ID = m_PostavkeLocal.REZ_DEFAULT_NALOG_STATUS_ID

          G_Postavke_LOCAL.REZ_INDEX_GROUP = cmbGroupStyle.SelectedIndex
          G_Postavke_LOCAL.REZ_INDEX_ORIJENTATION = cmbRowTextOrientation.SelectedIndex
          G_Postavke_LOCAL.REZ_INDEX_VIEW = cmbStartVisible.SelectedIndex

          G_Postavke_LOCAL.REZ_MANDATORY_RESOURCE = cbREZ_MANDATORY_RESOURCE.Checked
          G_Postavke_LOCAL.REZ_USE_REZERVACIJA_ARTIKALS = cbREZ_USE_REZERVACIJA_ARTIKALS.Checked
          G_Postavke_LOCAL.REZ_AUTO_PRINT_AND_CLOSE = cb_NALOG_CLOSE_AFTER_FACTURE.Checked
          G_Postavke_LOCAL.REZ_COPY_DATE_TO_DESC = cb_REZ_COPY_DATE_TO_DESC.Checked
          G_Postavke_LOCAL.REZ_PASS_NUM_DAY_TO_COUNT = cb_REZ_PASS_NUM_DAY_TO_COUNT.Checked
          G_Postavke_LOCAL.REZ_QUERY_NUM_DAX_OFFEST = cb_REZ_QUERY_NUM_DAX_OFFEST.Checked

          G_Postavke_LOCAL.REZ_AUTOREFRESH_MIN = numAUTOREFRESH.Value
          G_Postavke_LOCAL.SHOW_NEW_BILL = cbSHOW_NEW_BILL.Checked

          G_Postavke_LOCAL.REZ_UNSSIGNED_OWNER_VISIBLE = cb_REZ_UNSSIGNED_OWNER_VISIBLE.Checked

          ' SelectedIndex is stored as it is, which is -1 when nothing is selected.
          G_Postavke_LOCAL.REZ_DAYLY_TIMESLOT = cmbDailyTimeSlot.SelectedIndex
          G_Postavke_LOCAL.REZ_ALLOW_DROP_RESIZE = cb_REZ_ALLOW_DROP_RESIZE.Checked

          G_Postavke_LOCAL.REZ_DAYLY_HOUR_START = numDayHourStart.Value
          G_Postavke_LOCAL.REZ_DAYLY_HOUR_STOP = numDayHourStop.Value

          G_Postavke_LOCAL.REZ_DEFAULT_HOUR_START = numDefaultHourStart.Value
          G_Postavke_LOCAL.REZ_DEFAULT_HOUR_STOP = numDefaultHourStop.Value

       Catch ex As Exception
          MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
       End Try
    End Sub

    ''' <summary>
    ''' Setting DialogResult on a modally shown form closes it.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click
       Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' The only rule is that the day start hour is not greater than the stop hour. Equal values
    ''' pass: 8 and 8 is accepted, while 9 and 8 fails. On failure the start field gets focus, an
    ''' info message is shown and False is returned.
    ''' </summary>
    Public Function ValidateFields() As Boolean
       Try

          Dim Temp As Boolean = True
          Dim strMSG As String = ""

          If numDayHourStart.Value > numDayHourStop.Value Then
             strMSG = "Ne može početno vrijeme biti manje od krajnjeg!"
             numDayHourStart.Focus()
             Temp = False
          End If


          If Temp = False And strMSG <> "" Then
             MessageBox.Show(strMSG, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
             SendKeys.Send("{ENTER}")
          End If


          Return Temp

       Catch ex As Exception
          ' Exceptions are logged to the error file and count as invalid, so OK then changes
          ' nothing.
          ErrorFileWrite(ex.ToString)
          Return False
       End Try
    End Function

    ''' <summary>
    ''' Steps run in order: validate, then SetData, then serialize. DialogResult becomes OK only
    ''' after the save succeeds. If saving fails, the dialog stays open while G_Postavke_LOCAL is
    ''' already updated in memory.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
       Try

          If ValidateFields() = True Then
             SetData()
          Else
             Exit Sub
          End If

          Try
             ' The target path is G_ApplicationPath and G_ConfigFile joined by plain string
             ' concatenation, with no separator added between them.
             modFile_SaveObject_Serialized(G_Postavke_LOCAL, G_ApplicationPath + G_ConfigFile)

             Me.DialogResult = Windows.Forms.DialogResult.OK
          Catch ex As Exception
             MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
          End Try

       Catch ex As Exception
          MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
       End Try
    End Sub


    Public Sub New()

       ' Dieser Aufruf ist für den Designer erforderlich.
       InitializeComponent()

       ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' Copies the Text of whichever control opened the context menu. Any failure, such as a cast or
    ''' clipboard error, is silently ignored. Passing False means the clipboard data is not kept
    ''' after the application exits.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem2.Click
       Try
          Dim mnu As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
          Dim cms As ContextMenuStrip = DirectCast(mnu.Owner, ContextMenuStrip)

          Clipboard.SetDataObject(cms.SourceControl.Text, False)
       Catch ex As Exception
       End Try
    End Sub

    ''' <summary>
    ''' Resets one default status to ID 0, chosen by which label opened the context menu. The change
    ''' reaches G_Postavke_LOCAL only when OK runs SetData.
    ''' </summary>
    Private Sub CancelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelToolStripMenuItem.Click

       If m_mode = 2 Then
          Exit Sub
       End If

       Dim mnu As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
       Dim cms As ContextMenuStrip = DirectCast(mnu.Owner, ContextMenuStrip)

       ' In this branch the label is set to the string field that was just cleared.
       If cms.SourceControl.Equals(lblStatus) = True Then
          m_PostavkeLocal.REZ_DEFAULT_STATUS_ID = 0
          m_PostavkeLocal.SER_DEFAULT_NALOG_STATUS = ""
          lblStatus.Text = m_PostavkeLocal.SER_DEFAULT_NALOG_STATUS
       Else
          If cms.SourceControl.Equals(lblNalogStatus) Then
             m_PostavkeLocal.REZ_DEFAULT_NALOG_STATUS_ID = 0
             lblNalogStatus.Text = ""
          Else
             If cms.SourceControl.Equals(lblFactureStatus) Then
                m_PostavkeLocal.REZ_DEFAULT_FACTURED_STATUS_ID = 0
                lblFactureStatus.Text = ""
             End If
          End If
       End If

       Dim isChanged As Boolean = False

    End Sub

    Private Sub cbResorseGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbResorseGroup.CheckedChanged

       Dim Temp As Boolean = False

    End Sub

    ''' <summary>
    ''' Opens the status list as a picker. Only on OK are the chosen ID stored in the working copy
    ''' and the name shown; Cancel leaves both unchanged.
    ''' </summary>
    Private Sub btnListStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListStatus.Click
       Try
          Dim winLista As New frm_RezervacijaItemStatusLista(True)

          If winLista.ShowDialog = Windows.Forms.DialogResult.OK Then

             m_PostavkeLocal.REZ_DEFAULT_STATUS_ID = winLista.CHOSED_ID
             lblStatus.Text = winLista.CHOSED_NAME

             Dim isChanged As Boolean = False

          End If
          ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
          ' explicitly.
          winLista.Dispose()
       Catch ex As Exception
          MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
       End Try
    End Sub

    ''' <summary>
    ''' Works like the default status picker, but sets the status used after invoicing.
    ''' </summary>
    Private Sub btnListFactureStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListFactureStatus.Click
       Try
          Dim winLista As New frm_RezervacijaItemStatusLista(True)

          If winLista.ShowDialog = Windows.Forms.DialogResult.OK Then

             m_PostavkeLocal.REZ_DEFAULT_FACTURED_STATUS_ID = winLista.CHOSED_ID
             lblFactureStatus.Text = winLista.CHOSED_NAME

             Dim isChanged As Boolean = False

          End If
          winLista.Dispose()
       Catch ex As Exception
          MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
       End Try
    End Sub

    ''' <summary>
    ''' Opens the resource list for viewing or editing only. No result is read back into these
    ''' settings.
    ''' </summary>
    Private Sub btnListResurs_Click(sender As Object, e As EventArgs) Handles btnListResurs.Click
       Dim winLista As New frm_ResourceLista(False, 0, 0, "")

       winLista.ShowDialog()
       winLista.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the location and resource graphic window modally and reads nothing back from it.
    ''' </summary>
    Private Sub btnGraficResursLocations_Click(sender As Object, e As EventArgs) Handles btnGraficResursLocations.Click
       Dim winLista As New frm_LocationsResources_GRAFICS(True)

       winLista.ShowDialog()
       winLista.Dispose()
    End Sub

    ''' <summary>
    ''' Works like the other two pickers, but sets the work-order default status in the working
    ''' copy.
    ''' </summary>
    Private Sub btnListNalogStatus_Click(sender As Object, e As EventArgs) Handles btnListNalogStatus.Click
       Try
          Dim winLista As New frm_RezervacijaItemStatusLista(True)

          If winLista.ShowDialog = Windows.Forms.DialogResult.OK Then
             m_PostavkeLocal.REZ_DEFAULT_NALOG_STATUS_ID = winLista.CHOSED_ID
             lblNalogStatus.Text = winLista.CHOSED_NAME

             Dim isChanged As Boolean = False
          End If
          winLista.Dispose()
       Catch ex As Exception
          MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
       End Try
    End Sub
End Class
