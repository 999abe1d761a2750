''' <summary>
''' Vehicle / service object card (cls_Vozilo): make, model, registration, chassis and the other data
''' of the vehicle, with its owner shown. "Spremi" stores the changes (Insert for a new one, else Update) and sets ISChanged;
''' a vehicle without registration and without chassis number is refused.
''' </summary>
Public Class frm_SER_Vozilo
    Inherits System.Windows.Forms.Form

    Public ISChanged As Boolean = False
    Public m_Vozilo As cls_Vozilo
    ''' <summary>
    ''' Each entry is a property name of cls_Vozilo, read and written by name through CallByName.
    ''' m_Labels is paired with it by index, so both arrays must keep the same length and order.
    ''' </summary>
    Private m_Fields() As String = {"MARKA", "MODEL", "REGISTRACIJA", "SASIJA", "MOTOR", "MOTOR_KODNA_OZNAKA", "KW", "CCM", "GUME", "BOJA", "TEZINA", "ZEMLJA_PORIJEKLA"}
    Private m_Labels() As String = {"Marka", "Model", "Registracija", "Šasija", "Motor", "Kodna oznaka motora", "kW", "ccm", "Gume", "Boja", "Težina", "Zemlja porijekla"}
    ''' <summary>
    ''' Holds one box per m_Fields entry, in the same order. Each box's Tag holds its property name.
    ''' </summary>
    Private m_Boxes As New List(Of TextBox)
    Friend WithEvents lblVlasnik As Label
    Friend WithEvents neGodiste As NumericUpDown
    Friend WithEvents dtTehnicki As DateTimePicker
    Friend WithEvents txtNapomena As TextBox
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton

    Public Sub New()
        lblVlasnik = New Label With {.Name = "lblVlasnik", .Location = New Point(10, 10), .Size = New Size(560, 22), .Font = New Font(Font, FontStyle.Bold)}
        Controls.Add(lblVlasnik)
        For i = 0 To m_Fields.Length - 1
            ' Fields are laid out in two columns: even indexes at x 10, odd indexes at x 300, each
            ' row 30 pixels lower. Example: i = 5 gives x = 300 and y = 40 + 2*30 = 100.
            Dim x As Integer = 10 + (i Mod 2) * 290, y As Integer = 40 + (i \ 2) * 30
            Controls.Add(New Label With {.Text = m_Labels(i) & ":", .Location = New Point(x, y + 3), .Size = New Size(110, 22)})
            Dim txt As New TextBox With {.Name = "txt" & m_Fields(i), .Tag = m_Fields(i), .Location = New Point(x + 112, y), .Size = New Size(160, 24)}
            m_Boxes.Add(txt)
            Controls.Add(txt)
        Next
        ' With 12 fields, (12 + 1) \ 2 = 6 rows, so y2 = 220. An odd count rounds up, so a
        ' half-filled row still gets space.
        Dim y2 As Integer = 40 + ((m_Fields.Length + 1) \ 2) * 30
        Controls.Add(New Label With {.Text = "Godište:", .Location = New Point(10, y2 + 3), .Size = New Size(110, 22)})
        neGodiste = New NumberField With {.Name = "neGodiste", .Maximum = 3000, .Location = New Point(122, y2), .Size = New Size(80, 24)}
        Controls.Add(New Label With {.Text = "Tehnički do:", .Location = New Point(300, y2 + 3), .Size = New Size(110, 22)})
        dtTehnicki = New DateTimePicker With {.Name = "dtTehnicki", .Format = DateTimePickerFormat.Short, .ShowCheckBox = True, .Location = New Point(412, y2), .Size = New Size(160, 24)}
        Controls.Add(New Label With {.Text = "Napomena:", .Location = New Point(10, y2 + 33), .Size = New Size(110, 22)})
        txtNapomena = New TextBox With {.Name = "txtNapomena", .Multiline = True, .Location = New Point(122, y2 + 30), .Size = New Size(450, 60)}
        btnSave = New Infragistics.Win.Misc.UltraButton With {.Name = "btnSave", .Text = "Spremi", .Location = New Point(372, y2 + 100), .Size = New Size(96, 30)}
        btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New Point(476, y2 + 100), .Size = New Size(96, 30)}
        Controls.AddRange(New Control() {neGodiste, dtTehnicki, txtNapomena, btnSave, btnClose})
        ClientSize = New Size(584, y2 + 140)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        KeyPreview = True
        Text = "Vozilo / predmet"
    End Sub

    Public Sub LoadData(ByVal oVozilo As cls_Vozilo)
        m_Vozilo = oVozilo
        For Each txt In m_Boxes
            ' Each property is read by the name in the box's Tag. A Nothing value shows as an
            ' empty text.
            txt.Text = CStr(If(CallByName(m_Vozilo, CStr(txt.Tag), CallType.Get), ""))
        Next
        ' The contact name is shown when it is not empty; otherwise the company name is shown.
        lblVlasnik.Text = "Vlasnik: " & If(If(m_Vozilo.CONTACT_NAME, "") <> "", m_Vozilo.CONTACT_NAME, If(m_Vozilo.COMPANY_NAME, ""))
        ' GODISTE is clamped to the range 0 to 3000. For example, -1 shows as 0.
        neGodiste.Value = Math.Min(neGodiste.Maximum, Math.Max(0, m_Vozilo.GODISTE))
        ' A TEHNICKI equal to its default value leaves the picker unchecked. btnSave_Click stores
        ' that default again when the picker is unchecked.
        dtTehnicki.Checked = m_Vozilo.TEHNICKI <> Nothing
        If dtTehnicki.Checked Then dtTehnicki.Value = m_Vozilo.TEHNICKI
        txtNapomena.Text = If(m_Vozilo.NAPOMENA, "")
        Text = "Vozilo / predmet - " & (If(m_Vozilo.MARKA, "") & " " & If(m_Vozilo.MODEL, "") & " " & If(m_Vozilo.REGISTRACIJA, "")).Trim
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' m_Vozilo is Nothing until LoadData has been called.
        If m_Vozilo Is Nothing Then Exit Sub
        ' Saving is refused only when both registration and chassis are blank. Either one alone is
        ' enough.
        If m_Boxes.First(Function(t) CStr(t.Tag) = "REGISTRACIJA").Text.Trim = "" AndAlso m_Boxes.First(Function(t) CStr(t.Tag) = "SASIJA").Text.Trim = "" Then
            MessageBox.Show("Unesite registraciju ili broj šasije!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            For Each txt In m_Boxes
                ' Every box is written back, trimmed, through the property named in its Tag.
                CallByName(m_Vozilo, CStr(txt.Tag), CallType.Let, txt.Text.Trim)
            Next
            m_Vozilo.GODISTE = CInt(neGodiste.Value)
            ' Only the date part is kept, so the time of day is dropped.
            m_Vozilo.TEHNICKI = If(dtTehnicki.Checked, dtTehnicki.Value.Date, Nothing)
            m_Vozilo.NAPOMENA = txtNapomena.Text.Trim
            ' Only an ID of exactly 0 counts as new and is inserted. Any other ID is updated.
            If m_Vozilo.ID = 0 Then m_Vozilo.Insert() Else m_Vozilo.Update()
            ISChanged = True
            ' Reloading shows the trimmed values and refreshes the title. The form stays open for
            ' further edits.
            LoadData(m_Vozilo)
            MessageBox.Show("Spremljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

End Class
