''' <summary>
''' One work-hours entry (RS_Item, RADNI_SATI): clock-in and clock-out times of a user. Mode 3 is a
''' new entry for the signed-in user (G_RS_USER_SIGNED), 1 edit, 2 view. btnSetDateUlaz/Izlaz put
''' the current time into the start / end; saving inserts or updates the entry and closes with OK.
''' </summary>
Public Class frm_RS_ITEM_T1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only after a successful insert or update.
    ''' </summary>
    Public ISChanged As Boolean = False
    Protected m_Item As RS_Item
    ''' <summary>
    ''' SetGUI treats every mode except 2 as editable, so a form whose mode is never set stays
    ''' read-only.
    ''' </summary>
    Protected m_Mode As Integer = 2
    Friend WithEvents lblUser As Label
    Friend WithEvents dtStart As DateTimePicker
    Friend WithEvents dtStop As DateTimePicker
    Friend WithEvents txtDescription As TextBox
    Friend WithEvents btnSetDateUlaz As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSetDateIzlaz As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton

    Public Sub New()
        lblUser = New Label With {.Name = "lblUser", .Location = New Point(10, 10), .Size = New Size(400, 22)}
        dtStart = New DateTimePicker With {.Name = "dtStart", .Format = DateTimePickerFormat.Custom, .CustomFormat = "dd.MM.yyyy HH:mm", .Location = New Point(10, 40), .Size = New Size(180, 24)}
        btnSetDateUlaz = New Infragistics.Win.Misc.UltraButton With {.Name = "btnSetDateUlaz", .Text = "Prijava - sada", .Location = New Point(200, 38), .Size = New Size(120, 28)}
        ' Unchecked means no clock-out yet; the check box, not the picker's value, decides whether
        ' an end time is saved.
        dtStop = New DateTimePicker With {.Name = "dtStop", .Format = DateTimePickerFormat.Custom, .CustomFormat = "dd.MM.yyyy HH:mm", .Location = New Point(10, 74), .Size = New Size(180, 24), .ShowCheckBox = True, .Checked = False}
        btnSetDateIzlaz = New Infragistics.Win.Misc.UltraButton With {.Name = "btnSetDateIzlaz", .Text = "Odjava - sada", .Location = New Point(200, 72), .Size = New Size(120, 28)}
        txtDescription = New TextBox With {.Name = "txtDescription", .Multiline = True, .Location = New Point(10, 108), .Size = New Size(400, 80)}
        btnSave = New Infragistics.Win.Misc.UltraButton With {.Name = "btnSave", .Text = "Spremi", .Location = New Point(210, 196), .Size = New Size(96, 30)}
        btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New Point(314, 196), .Size = New Size(96, 30)}
        Controls.AddRange(New Control() {lblUser, dtStart, btnSetDateUlaz, dtStop, btnSetDateIzlaz, txtDescription, btnSave, btnClose})
        ClientSize = New Size(420, 234)
        StartPosition = FormStartPosition.CenterParent
        ' KeyPreview lets Escape close the form from any control.
        KeyPreview = True
        Text = "Radni sati"
    End Sub

    ''' <summary>Mode 3 starts a new entry of the signed-in user; bFromTerminal and oFilter come from the clock-in screens.</summary>
    Public Sub SetMode(iMode As Integer, bFromTerminal As Boolean, oFilter As BASE_FILTER)
        m_Mode = iMode
        ' Only mode 3 builds a new item; any other mode here only sets the GUI and keeps the item
        ' given by LoadData.
        If iMode = 3 Then
            m_Item = New RS_Item
            m_Item.TYPE_ID = 1
            ' The signed-in user comes before the logged user; with neither, USER_ID and
            ' USER_NAZIV keep their defaults.
            If Not G_RS_USER_SIGNED Is Nothing Then
                m_Item.USER_ID = G_RS_USER_SIGNED.ID
                m_Item.USER_NAZIV = G_RS_USER_SIGNED.NAZIV
            ElseIf Not G_Korisnik_Logged Is Nothing Then
                m_Item.USER_ID = G_Korisnik_Logged.ID
                m_Item.USER_NAZIV = G_Korisnik_Logged.NAZIV
            End If
            m_Item.DATE_START = Now
            ShowItem()
        End If
        SetGUI()
    End Sub

    Public Sub LoadData(oItem As RS_Item, iMode As Integer)
        m_Item = oItem
        m_Mode = iMode
        ShowItem()
        SetGUI()
    End Sub

    Protected Sub ShowItem()
        lblUser.Text = m_Item.USER_NAZIV
        ' Date.MinValue marks an unset time; the picker cannot hold a date that early, so an unset
        ' start shows the current time.
        dtStart.Value = If(m_Item.DATE_START = Date.MinValue, Now, m_Item.DATE_START)
        ' Checked is set first, and the value only when an end exists, so an unset end keeps
        ' Date.MinValue out of the picker.
        dtStop.Checked = m_Item.DATE_STOP <> Date.MinValue
        If dtStop.Checked Then dtStop.Value = m_Item.DATE_STOP
        txtDescription.Text = m_Item.DESCRIPTION
    End Sub

    Private Sub SetGUI()
        Dim bEdit As Boolean = m_Mode <> 2
        dtStart.Enabled = bEdit : dtStop.Enabled = bEdit : txtDescription.ReadOnly = Not bEdit
        btnSave.Visible = bEdit : btnSetDateUlaz.Visible = bEdit : btnSetDateIzlaz.Visible = bEdit
    End Sub

    Public Sub btnSetDateUlaz_Click(sender As Object, e As EventArgs) Handles btnSetDateUlaz.Click
        dtStart.Value = Now
    End Sub

    Public Sub btnSetDateIzlaz_Click(sender As Object, e As EventArgs) Handles btnSetDateIzlaz.Click
        dtStop.Value = Now
        ' Setting Value alone leaves the box unchecked, and btnSave_Click would then drop the end
        ' time.
        dtStop.Checked = True
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' Only a set end is checked; an end equal to the start passes.
            If dtStop.Checked AndAlso dtStop.Value < dtStart.Value Then
                MessageBox.Show("Vrijeme odjave je prije vremena prijave!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            m_Item.DATE_START = dtStart.Value
            ' No end is stored as Date.MinValue, which ShowItem reads back as an unchecked picker.
            m_Item.DATE_STOP = If(dtStop.Checked, dtStop.Value, Date.MinValue)
            ' Hours come from the picker values to two decimals: 08:00 to 16:20 gives 8.333... and
            ' is stored as 8.33; with no end it is 0.
            m_Item.HOURS = If(dtStop.Checked, Math.Round((dtStop.Value - dtStart.Value).TotalHours, 2), 0)
            m_Item.DESCRIPTION = txtDescription.Text.Trim
            ' ID 0 means the item is not yet in the database (as from mode 3), so only then are
            ' the creation time and creator set.
            If m_Item.ID = 0 Then
                m_Item.DATE_CREATED = Now
                If Not G_Korisnik_Logged Is Nothing Then m_Item.USER_ID_CREATED = G_Korisnik_Logged.ID
                m_Item.Insert()
            Else
                m_Item.Update()
            End If
            ISChanged = True
            ' OK tells a ShowDialog caller that the entry was saved.
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            ' On an error the form stays open, so the user can correct the values and save again.
            MessageBox.Show(GetErrorMessage(ex.Message), SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

End Class
