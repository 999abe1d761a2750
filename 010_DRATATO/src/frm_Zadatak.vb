''' <summary>
''' A task (zadatak, cls_Zadatak) read by frm_BASE_DB_Get action 984: request, answer, due date and
''' approval; saved with DAL_DB_ZADACI.ZADACI_Update (ZADACI_Insert for a new one).
''' </summary>
Public Class frm_Zadatak
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True only after a successful insert or update; closing with Zatvori or Escape leaves
    ''' it False, so the opener can skip reloading.
    ''' </summary>
    Public IsChanged As Boolean = False
    ''' <summary>
    ''' The task being edited; stays Nothing until LoadData, and btnSave_Click then creates a new
    ''' one.
    ''' </summary>
    Private m_Zadatak As cls_Zadatak
    Friend WithEvents lblInfo As Label
    Friend WithEvents txtNaslov As TextBox
    Friend WithEvents txtZahtjev As TextBox
    Friend WithEvents txtOdgovor As TextBox
    Friend WithEvents dtZavrsetak As DateTimePicker
    Friend WithEvents cbOdobreno As CheckBox
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton

    ''' <summary>
    ''' Controls are built and placed in code: ClientSize 540x332 leaves a 10-pixel margin right of
    ''' btnClose, which ends at 434 + 96 = 530.
    ''' </summary>
    Public Sub New()
        lblInfo = New Label With {.Name = "lblInfo", .Location = New Point(10, 8), .Size = New Size(520, 20)}
        txtNaslov = New TextBox With {.Name = "txtNaslov", .Location = New Point(10, 32), .Size = New Size(520, 24)}
        txtZahtjev = New TextBox With {.Name = "txtZahtjev", .Multiline = True, .Location = New Point(10, 62), .Size = New Size(520, 110)}
        txtOdgovor = New TextBox With {.Name = "txtOdgovor", .Multiline = True, .Location = New Point(10, 178), .Size = New Size(520, 110)}
        dtZavrsetak = New DateTimePicker With {.Name = "dtZavrsetak", .Location = New Point(10, 296), .Size = New Size(160, 24)}
        cbOdobreno = New CheckBox With {.Name = "cbOdobreno", .Text = "Odobreno", .Location = New Point(180, 296), .Size = New Size(120, 24)}
        btnSave = New Infragistics.Win.Misc.UltraButton With {.Name = "btnSave", .Text = "Spremi", .Location = New Point(330, 294), .Size = New Size(96, 30)}
        btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New Point(434, 294), .Size = New Size(96, 30)}
        Controls.AddRange(New Control() {lblInfo, txtNaslov, txtZahtjev, txtOdgovor, dtZavrsetak, cbOdobreno, btnSave, btnClose})
        ClientSize = New Size(540, 332)
        StartPosition = FormStartPosition.CenterParent
        ' Lets frm_KeyDown see Escape even while a text box has focus.
        KeyPreview = True
        Text = "Zadatak"
    End Sub

    Public Sub LoadData(oZadatak As cls_Zadatak)
        m_Zadatak = oZadatak
        ' Trim only strips the outer spaces, so the arrow still shows when both user names are
        ' empty.
        lblInfo.Text = (oZadatak.KOR_KRE_NAZIV & " -> " & oZadatak.KOR_DOD_NAZIV & "   " & oZadatak.COMPANY_NAME).Trim
        txtNaslov.Text = oZadatak.NASLOV
        txtZahtjev.Text = oZadatak.OPIS_ZAHTJEVA
        txtOdgovor.Text = oZadatak.OPIS_ODGOVOR
        ' Date.MinValue marks a task without a due date; the picker then keeps its own value, and
        ' saving stores whatever date it shows.
        If oZadatak.DAT_ZAHTJ_ZAVRSETKA <> Date.MinValue Then dtZavrsetak.Value = oZadatak.DAT_ZAHTJ_ZAVRSETKA
        cbOdobreno.Checked = oZadatak.ODOBRENO
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' A blank or space-only title stops the save and leaves the form open.
            If txtNaslov.Text.Trim = "" Then
                MessageBox.Show("Unesite naslov zadatka!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If m_Zadatak Is Nothing Then m_Zadatak = New cls_Zadatak
            m_Zadatak.NASLOV = txtNaslov.Text.Trim
            m_Zadatak.OPIS_ZAHTJEVA = txtZahtjev.Text.Trim
            m_Zadatak.OPIS_ODGOVOR = txtOdgovor.Text.Trim
            m_Zadatak.DAT_ZAHTJ_ZAVRSETKA = dtZavrsetak.Value
            m_Zadatak.ODOBRENO = cbOdobreno.Checked
            m_Zadatak.DAT_MOD = Now
            ' Without a logged user, KOR_MOD_ID keeps its earlier value.
            If Not G_Korisnik_Logged Is Nothing Then m_Zadatak.KOR_MOD_ID = G_Korisnik_Logged.ID
            Dim oDB As New DAL_DB_ZADACI(G_ConString)
            ' ID 0 marks a new task; the ID that ZADACI_Insert returns is written back, so the
            ' object no longer counts as new.
            If m_Zadatak.ID = 0 Then
                m_Zadatak.ID = oDB.ZADACI_Insert(m_Zadatak)
            Else
                oDB.ZADACI_Update(m_Zadatak)
            End If
            IsChanged = True
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            ' Any failure keeps the form open with the typed values and IsChanged unchanged, so
            ' the user can try again.
            MessageBox.Show(GetErrorMessage(ex.Message), SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes without saving, as btnClose does.
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

End Class
