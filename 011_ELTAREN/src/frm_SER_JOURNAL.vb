''' <summary>
''' Journal entry of a work order operation (SERVISNINALOZI_OPERACIJE_JOURNALS): who worked on which
''' operation, from when to when, hours, quantity and a description. SetMode(EDIT_MODE.INSERT, bStart,
''' filter) starts a new entry for the filter's operation and user (bStart: the work starts now and the
''' end is left open); LoadData edits a stored one. "Spremi" inserts or updates through SER_JournalItem,
''' "Briši" deletes; m_JOURNAL and ISChanged tell the caller.
''' </summary>
Public Class frm_SER_JOURNAL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only after a successful save or delete, so the caller can tell whether to reload its
    ''' journal list.
    ''' </summary>
    Public ISChanged As Boolean = False
    ''' <summary>
    ''' Replaced by SetMode and LoadData; btnSave_Click writes the editors back into this object
    ''' before inserting or updating it.
    ''' </summary>
    Public m_JOURNAL As New SER_JournalItem
    Private m_Mode As EDIT_MODE = EDIT_MODE.EDIT
    Friend WithEvents lblNalog As Label
    Friend WithEvents neOperacija As NumericUpDown
    Friend WithEvents lblUser As Label
    Friend WithEvents dtStart As DateTimePicker
    Friend WithEvents dtStop As DateTimePicker
    Friend WithEvents neSati As NumericUpDown
    Friend WithEvents neKolicina As NumericUpDown
    Friend WithEvents txtOpis As TextBox
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton

    ''' <summary>
    ''' Builds every control in code and threads y through AddRow, so each row is placed below the
    ''' previous one.
    ''' </summary>
    Public Sub New()
        Dim y As Integer = 12
        lblNalog = AddRow("Nalog:", New Label With {.Name = "lblNalog", .Size = New Size(330, 22)}, y)
        neOperacija = AddRow("Operacija (ID):", New NumberField With {.Name = "neOperacija", .Maximum = Integer.MaxValue, .Size = New Size(120, 24)}, y)
        lblUser = AddRow("Djelatnik:", New Label With {.Name = "lblUser", .Size = New Size(330, 22)}, y)
        dtStart = AddRow("Početak:", New DateTimePicker With {.Name = "dtStart", .Format = DateTimePickerFormat.Custom, .CustomFormat = "dd.MM.yyyy HH:mm", .Size = New Size(160, 24)}, y)
        dtStop = AddRow("Završetak:", New DateTimePicker With {.Name = "dtStop", .Format = DateTimePickerFormat.Custom, .CustomFormat = "dd.MM.yyyy HH:mm", .ShowCheckBox = True, .Size = New Size(160, 24)}, y)
        neSati = AddRow("Sati:", New NumberField With {.Name = "neSati", .DecimalPlaces = 2, .Maximum = 100000, .Size = New Size(120, 24)}, y)
        neKolicina = AddRow("Količina:", New NumberField With {.Name = "neKolicina", .DecimalPlaces = 2, .Maximum = 1000000000, .Size = New Size(120, 24)}, y)
        txtOpis = AddRow("Opis:", New TextBox With {.Name = "txtOpis", .Multiline = True, .Size = New Size(330, 70)}, y)
        ' Leaves a gap between the last field and the button row; the client height is then taken
        ' from this final y.
        y += 40
        btnDelete = New Infragistics.Win.Misc.UltraButton With {.Name = "btnDelete", .Text = "Briši", .Location = New Point(10, y), .Size = New Size(96, 30)}
        btnSave = New Infragistics.Win.Misc.UltraButton With {.Name = "btnSave", .Text = "Spremi", .Location = New Point(250, y), .Size = New Size(96, 30)}
        btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New Point(354, y), .Size = New Size(96, 30)}
        Controls.AddRange(New Control() {btnDelete, btnSave, btnClose})
        ClientSize = New Size(462, y + 42)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ' Lets frm_KeyDown see Escape even while an editor has focus.
        KeyPreview = True
        Text = "Evidencija rada"
    End Sub

    ''' <summary>
    ''' Lays out one labelled row: the label sits at x 10 and the control at x 118. The row step is
    ''' 33, plus the control's height minus 30 for controls taller than 40. The multiline
    ''' description at height 70 advances y by 70 - 30 + 33 = 73.
    ''' </summary>
    Private Function AddRow(Of T As Control)(sLabel As String, ctl As T, ByRef y As Integer) As T
        Controls.Add(New Label With {.Text = sLabel, .Location = New Point(10, y + 3), .Size = New Size(105, 22)})
        ctl.Location = New Point(118, y)
        Controls.Add(ctl)
        y += If(ctl.Height > 40, ctl.Height - 30, 0) + 33
        Return ctl
    End Function

    ''' <summary>
    ''' Starts a new entry. The filter supplies the operation, order, user and machine, and any of
    ''' them may be absent when the filter is Nothing.
    ''' </summary>
    Public Sub SetMode(ByVal eMode As EDIT_MODE, ByVal bStart As Boolean, ByVal oFilter As BASE_FILTER)
        m_Mode = eMode
        m_JOURNAL = New SER_JournalItem
        If oFilter IsNot Nothing Then
            m_JOURNAL.OPERACIJA_ID = oFilter.OPERACIJA_ID
            m_JOURNAL.SERVISNI_NALOG_ID = oFilter.SERVISNI_NALOG_ID
            m_JOURNAL.SERVISNI_NALOG_LABEL = oFilter.SERVISNI_NALOG
            m_JOURNAL.USER_ID = oFilter.KorisnikID
            m_JOURNAL.USER_NAZIV = oFilter.Korisnik
            m_JOURNAL.STROJ_ID = oFilter.SO_ID
        End If
        ' Falls back to the logged-in user when the filter gives no user or one that is not
        ' positive.
        If m_JOURNAL.USER_ID <= 0 AndAlso G_Korisnik_Logged IsNot Nothing Then
            m_JOURNAL.USER_ID = G_Korisnik_Logged.ID
            m_JOURNAL.USER_NAZIV = G_Korisnik_Logged.NAZIV
        End If
        m_JOURNAL.DATE_START = Now
        ' With bStart the end stays empty, so dtStop shows unchecked. Otherwise start and end are
        ' both now, which makes the computed hours zero.
        m_JOURNAL.DATE_STOP = If(bStart, Nothing, Now)
        m_JOURNAL.COUNT = 1
        ShowItem()
    End Sub

    Public Sub LoadData(ByVal oItem As SER_JournalItem)
        m_Mode = EDIT_MODE.EDIT
        m_JOURNAL = oItem
        ShowItem()
    End Sub

    Private Sub ShowItem()
        ' The order label and OPER_TEH are joined with " / " only when OPER_TEH is not empty; "A"
        ' and "B" give "A / B", and "A" with nothing gives "A".
        lblNalog.Text = If(m_JOURNAL.SERVISNI_NALOG_LABEL, "") & If(If(m_JOURNAL.OPER_TEH, "") <> "", " / " & m_JOURNAL.OPER_TEH, "")
        neOperacija.Value = Math.Max(0, m_JOURNAL.OPERACIJA_ID)
        ' The operation ID can be typed only for an entry that has none yet and only outside READ
        ' mode.
        neOperacija.Enabled = m_Mode <> EDIT_MODE.READ AndAlso m_JOURNAL.OPERACIJA_ID <= 0
        lblUser.Text = If(m_JOURNAL.USER_NAZIV, "")
        ' A missing start date shows the current time instead.
        dtStart.Value = If(m_JOURNAL.DATE_START = Nothing, Now, m_JOURNAL.DATE_START)
        ' The check box mirrors whether an end time is stored. The value is set only when it is
        ' checked, so an unset end never puts a default date in the picker.
        dtStop.Checked = m_JOURNAL.DATE_STOP <> Nothing
        If dtStop.Checked Then dtStop.Value = m_JOURNAL.DATE_STOP
        ' Setting the two dates above fires Dates_ValueChanged and may compute hours. This line
        ' runs after them, so the stored HOURS, clamped at 0, is what is shown.
        neSati.Value = CDec(Math.Max(0, m_JOURNAL.HOURS))
        neKolicina.Value = CDec(Math.Max(0, m_JOURNAL.COUNT))
        txtOpis.Text = If(m_JOURNAL.DESCRIPTION, "")
        ' Deleting is offered only for an entry that already exists in the database and is opened
        ' for editing.
        btnDelete.Visible = m_Mode = EDIT_MODE.EDIT AndAlso m_JOURNAL.ID > 0
        btnSave.Enabled = m_Mode <> EDIT_MODE.READ
    End Sub

    ''' <summary>Hours follow the two times when the end is set.</summary>
    Private Sub Dates_ValueChanged(sender As Object, e As EventArgs) Handles dtStart.ValueChanged, dtStop.ValueChanged
        ' Hours are recomputed only when the end is checked and later than the start; 08:00 to
        ' 10:30 gives 2.5. An equal or earlier end leaves the typed hours unchanged.
        If dtStop.Checked AndAlso dtStop.Value > dtStart.Value Then neSati.Value = CDec(Math.Round((dtStop.Value - dtStart.Value).TotalHours, 2))
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' An entry must belong to an operation.
        If neOperacija.Value <= 0 Then
            MessageBox.Show("Odaberite operaciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' An end equal to the start is accepted; only an earlier end is refused.
        If dtStop.Checked AndAlso dtStop.Value < dtStart.Value Then
            MessageBox.Show("Završetak ne može biti prije početka!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            m_JOURNAL.OPERACIJA_ID = CInt(neOperacija.Value)
            m_JOURNAL.DATE_START = dtStart.Value
            m_JOURNAL.DATE_STOP = If(dtStop.Checked, dtStop.Value, Nothing)
            m_JOURNAL.HOURS = CDbl(neSati.Value)
            m_JOURNAL.COUNT = CDbl(neKolicina.Value)
            m_JOURNAL.DESCRIPTION = txtOpis.Text.Trim
            ' A positive ID means the entry is already stored, so it is updated; otherwise it is
            ' inserted together with its creator.
            If m_JOURNAL.ID > 0 Then
                m_JOURNAL.Update()
            Else
                If G_Korisnik_Logged IsNot Nothing Then m_JOURNAL.USER_ID_CREATED = G_Korisnik_Logged.ID
                m_JOURNAL.Insert()
            End If
            ' On an exception this is skipped, so the form stays open and ISChanged keeps its
            ' previous value.
            ISChanged = True
            Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If MessageBox.Show("Obrisati zapis?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Try
            m_JOURNAL.Delete()
            ISChanged = True
            Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes without saving, and ISChanged is left unchanged.
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

End Class
