''' <summary>
''' A guest of a reservation (REZ_ContactItem): contact, travel document and its number, service, stay
''' from - to and a note. New(Nothing, oReservation) enters a new guest of that reservation (its dates and
''' resource as defaults); New(oContact, Nothing) shows a present one, SetMode(2) read-only until "Uredi".
''' "Spremi" stores it (Insert / Update), sets bIsChanged and keeps it in m_ContRez; a guest without a
''' contact, of an unsaved reservation or with the end before the start is refused.
''' </summary>
Public Class frm_REZ_RezervacijaContact

    ''' <summary>
    ''' bIsChanged becomes True only after a successful Insert or Update and stays True after a
    ''' later cancel. btnDetailGUEST_Click reloads the guest grid only when it is True.
    ''' </summary>
    Public bIsChanged As Boolean = False
    ''' <summary>
    ''' m_ContRez is the caller's object for an existing guest, or a fresh one for a new guest. The
    ''' caller reads its ID after the dialog closes to select the row again.
    ''' </summary>
    Public m_ContRez As REZ_ContactItem
    ''' <summary>
    ''' m_mode holds the last mode given to SetMode. btnCancel_Click uses the value 3 to decide
    ''' between closing the form and reverting it.
    ''' </summary>
    Private m_mode As Integer

    Public Sub New(ByVal oContact As REZ_ContactItem, ByVal oReservation As REZ_ResoutceRezervacija)
        InitializeComponent()
        If oContact Is Nothing Then
            m_ContRez = New REZ_ContactItem
            If oReservation IsNot Nothing Then
                m_ContRez.REZERVATION_ID = oReservation.ID
                m_ContRez.REZERVACIJA = oReservation.NASLOV
                m_ContRez.RESURS = oReservation.RESOURCE_NAZIV
                ' The service name starts out as the reservation's resource name, and the user can
                ' still overwrite it before saving.
                m_ContRez.USLUGA_NAZIV = oReservation.RESOURCE_NAZIV
                m_ContRez.DATE_START = oReservation.DATUM_START
                m_ContRez.DATE_STOP = oReservation.DATUM_STOP
            End If
            ShowData()
            SetMode(3)
        Else
            m_ContRez = oContact
            ShowData()
            ' An existing guest opens editable in mode 1 unless the caller then calls SetMode(2),
            ' as btnDetailGUEST_Click does.
            SetMode(1)
        End If
    End Sub

    ''' <summary>3 new, 2 read-only, 1 edit.</summary>
    Public Sub SetMode(ByVal iMode As Integer)
        m_mode = iMode
        ' Only mode 2 locks the fields. Modes 1 and 3, and any other number, leave them editable.
        Dim bEdit As Boolean = iMode <> 2
        For Each c As Control In New Control() {btnListContacts, btnListIsprave, txtIspravaBroj, txtUsluga, dtStart, dtStop, txtOpis}
            c.Enabled = bEdit
        Next
        btnSave.Enabled = bEdit
        btnCancel.Enabled = bEdit
        btnEdit.Enabled = Not bEdit
        ' In modes 1 and 2 the title shows the contact name, which is empty when no contact is
        ' chosen.
        Text = If(iMode = 3, "Novi gost", "Gost - " & If(m_ContRez.CONTACT, ""))
    End Sub

    Private Sub ShowData()
        ' Trim drops the trailing space when the resource is empty, giving for example
        ' "Rezervacija: X".
        lblRezervacija.Text = ("Rezervacija: " & If(m_ContRez.REZERVACIJA, "") & " " & If(m_ContRez.RESURS, "")).Trim
        lblContact.Text = If(m_ContRez.CONTACT, "")
        lblIsprava.Text = If(m_ContRez.ISPRAVA, "")
        txtIspravaBroj.Text = If(m_ContRez.ISPRAVA_BROJ, "")
        txtUsluga.Text = If(m_ContRez.USLUGA_NAZIV, "")
        ' A missing start falls back to now and a missing end falls back to the shown start. Such
        ' a zero-length stay passes Save, since only an end before the start is refused.
        dtStart.Value = If(m_ContRez.DATE_START = Nothing, Now, m_ContRez.DATE_START)
        dtStop.Value = If(m_ContRez.DATE_STOP = Nothing, dtStart.Value, m_ContRez.DATE_STOP)
        txtOpis.Text = If(m_ContRez.DESCRIPTION, "")
    End Sub

    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Dim frm As New frm_BASE_ContactList(0, "", True)
        If frm.ShowDialog() = DialogResult.OK Then
            ' The chosen contact exists only in memory until Save. In edit mode, Cancel reloads
            ' the stored guest and so drops the choice.
            m_ContRez.CONTACT_ID = frm.CHOSED_CONTACT_ID
            m_ContRez.CONTACT = frm.CHOSED_CONTACT_NAME
            lblContact.Text = m_ContRez.CONTACT
        End If
        frm.Dispose()
    End Sub

    Private Sub btnListIsprave_Click(sender As Object, e As EventArgs) Handles btnListIsprave.Click
        ' The travel document comes from the PaymentInstruments item list, and its ID and name are
        ' kept in the ISPRAVA fields.
        Dim frm As New frm_ITEM_LIST(True, frm_ITEM_LIST.ListType.PaymentInstruments, False, 550, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
        If frm.ShowDialog() = DialogResult.OK Then
            m_ContRez.ISPRAVA_ID = frm.CHOSED_ID
            m_ContRez.ISPRAVA = frm.CHOSED_NAME
            lblIsprava.Text = m_ContRez.ISPRAVA
        End If
        frm.Dispose()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' The checks run in order: saved reservation, chosen contact, then dates. The first one
        ' that fails shows its message and nothing is stored.
        If m_ContRez.REZERVATION_ID = 0 Then
            MessageBox.Show("Spremite rezervaciju prije unosa gostiju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If m_ContRez.CONTACT_ID = Guid.Empty Then
            MessageBox.Show("Odaberite gosta!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Arrival and departure on the same date and time are accepted.
        If dtStop.Value < dtStart.Value Then
            MessageBox.Show("Datum odlaska je prije datuma dolaska!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            m_ContRez.ISPRAVA_BROJ = txtIspravaBroj.Text.Trim
            m_ContRez.USLUGA_NAZIV = txtUsluga.Text.Trim
            m_ContRez.DATE_START = dtStart.Value
            m_ContRez.DATE_STOP = dtStop.Value
            m_ContRez.DESCRIPTION = txtOpis.Text.Trim
            ' A positive ID means the guest is already stored, so it is updated. Otherwise it is
            ' inserted.
            If m_ContRez.ID > 0 Then m_ContRez.Update() Else m_ContRez.Insert()
            bIsChanged = True
            ' After saving the form turns read-only, so a further change needs "Uredi" first.
            SetMode(2)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        SetMode(1)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Cancel on a new guest closes the form and discards the entry.
        If m_mode = 3 Then
            Close()
        Else
            ' Only a stored guest is reloaded. An unsaved one keeps its in-memory values, which
            ' are then shown again read-only.
            If m_ContRez.ID > 0 Then m_ContRez.Refresh()
            ShowData()
            SetMode(2)
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form in any mode without saving, the same as btnClose.
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
    End Sub

End Class
