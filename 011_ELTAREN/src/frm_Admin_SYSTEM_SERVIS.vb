''' <summary>
''' Service module settings (DB_SETTINGS, SER_*): the folders of work orders, vehicles and findings,
''' the service warehouse and the switches the work order screens read. RefreshData reads the
''' settings again; "Spremi" stores them with frm_BASE_DB_Get action 12 (DB_SETTINGS_Update).
''' </summary>
Public Class frm_Admin_SYSTEM_SERVIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True only after action 12 reports success, so the caller can read it once the form
    ''' closes to learn whether the settings were stored.
    ''' </summary>
    Public IsChanged As Boolean = False
    ''' <summary>
    ''' Each entry names a property of G_Postavke_DB; the constructor puts it in a TextBox's Tag,
    ''' and LoadData and btnSave_Click read and write that property through CallByName, so m_Paths
    ''' and m_PathLabels must keep the same length and order.
    ''' </summary>
    Private m_Paths() As String = {"SER_NALOZI_PATH", "SER_VOZILA_PATH", "SER_NALAZ_PATH", "SER_OPER_PICTURE_PATH"}
    Private m_PathLabels() As String = {"Dokumenti naloga", "Dokumenti vozila / predmeta", "Nalazi", "Slike operacija"}
    ''' <summary>
    ''' Same scheme for the check boxes; each named property must convert with CBool, since LoadData
    ''' applies CBool to it, and m_FlagLabels must match m_Flags entry for entry.
    ''' </summary>
    Private m_Flags() As String = {"SER_HAVE_OPERACIJE", "SER_ASSIGN_USER_BEFORE_BILL", "SER_DATE_ZAVRSETKA_MANDATORY", "SER_MANDATORY_USER",
                                   "SER_PRINT_BARCODE", "SER_CHECK_ROBA_ON_FINAL_STATUS", "SER_IS_REGISTRACIJA_UNIQUE", "SER_IS_SASIJA_UNIQUE"}
    Private m_FlagLabels() As String = {"Nalozi imaju operacije", "Djelatnik obavezan prije računa", "Datum završetka obavezan", "Djelatnik obavezan",
                                        "Ispis barkoda", "Provjera robe na završnom statusu", "Registracija jedinstvena", "Šasija jedinstvena"}
    ''' <summary>
    ''' Filled by the constructor in m_Paths order; the loops in LoadData and btnSave_Click walk
    ''' these lists rather than the name arrays.
    ''' </summary>
    Private m_PathBoxes As New List(Of TextBox)
    Private m_FlagBoxes As New List(Of CheckBox)
    Friend WithEvents neSkladiste As NumericUpDown
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton

    Public Sub New()
        ' Path rows sit 32 pixels apart, so row i has its box at y 12 + i * 32; for example, the
        ' fourth path (i = 3) is at 108.
        For i = 0 To m_Paths.Length - 1
            Controls.Add(New Label With {.Text = m_PathLabels(i) & ":", .Location = New Point(10, 14 + i * 32), .Size = New Size(200, 22)})
            Dim txt As New TextBox With {.Name = "txt" & m_Paths(i), .Tag = m_Paths(i), .Location = New Point(214, 12 + i * 32), .Size = New Size(330, 24)}
            ' The button's Tag holds its own TextBox, so the one shared BrowsePath_Click handler
            ' knows which box to fill.
            Dim btn As New Button With {.Text = "...", .Tag = txt, .Location = New Point(548, 11 + i * 32), .Size = New Size(34, 26)}
            AddHandler btn.Click, AddressOf BrowsePath_Click
            m_PathBoxes.Add(txt)
            Controls.AddRange(New Control() {txt, btn})
        Next
        ' The next row starts below the last path row: with the four paths this is 14 + 4 * 32 =
        ' 142.
        Dim y As Integer = 14 + m_Paths.Length * 32
        Controls.Add(New Label With {.Text = "Skladište servisa (ID):", .Location = New Point(10, y + 2), .Size = New Size(200, 22)})
        ' Maximum is Integer.MaxValue so the CInt in btnSave_Click always stays within Integer
        ' range.
        neSkladiste = New NumberField With {.Name = "neSkladiste", .Maximum = Integer.MaxValue, .Location = New Point(214, y), .Size = New Size(100, 24)}
        Controls.Add(neSkladiste)
        y += 34
        For i = 0 To m_Flags.Length - 1
            ' Flags are laid out in two columns: i Mod 2 picks the left (x 10) or right (x 300)
            ' column and i \ 2 picks the row, so i = 5 lands in the right column at y + 52.
            Dim chk As New CheckBox With {.Name = "chk" & m_Flags(i), .Tag = m_Flags(i), .Text = m_FlagLabels(i),
                                          .Location = New Point(10 + (i Mod 2) * 290, y + (i \ 2) * 26), .Size = New Size(285, 24)}
            m_FlagBoxes.Add(chk)
            Controls.Add(chk)
        Next
        ' The row count is rounded up, (8 + 1) \ 2 = 4, so an odd number of flags still leaves
        ' room for its last row; 8 more pixels separate the flags from the buttons.
        y += ((m_Flags.Length + 1) \ 2) * 26 + 8
        btnSave = New Infragistics.Win.Misc.UltraButton With {.Name = "btnSave", .Text = "Spremi", .Location = New Point(382, y), .Size = New Size(96, 30)}
        btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New Point(486, y), .Size = New Size(96, 30)}
        Controls.AddRange(New Control() {btnSave, btnClose})
        ClientSize = New Size(594, y + 40)
        StartPosition = FormStartPosition.CenterParent
        ' KeyPreview lets frm_KeyDown see Escape whichever control has focus.
        KeyPreview = True
        Text = "Postavke servisa"
    End Sub

    Public Sub RefreshData()
        Try
            ' This replaces the global G_Postavke_DB for the whole application before the boxes
            ' are filled from it.
            G_Postavke_DB = New BASE_Postavke_System
            LoadData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub LoadData()
        ' Without a settings object there is nothing to show, and the boxes keep their current
        ' text.
        If G_Postavke_DB Is Nothing Then Exit Sub
        For Each txt In m_PathBoxes
            ' A Nothing property value is shown as empty text.
            txt.Text = CStr(If(CallByName(G_Postavke_DB, CStr(txt.Tag), CallType.Get), ""))
        Next
        For Each chk In m_FlagBoxes
            chk.Checked = CBool(CallByName(G_Postavke_DB, CStr(chk.Tag), CallType.Get))
        Next
        ' A negative warehouse id is shown as 0.
        neSkladiste.Value = Math.Max(0, G_Postavke_DB.SER_SKLADISTE_ID)
    End Sub

    Private Sub BrowsePath_Click(sender As Object, e As EventArgs)
        Dim txt As TextBox = CType(CType(sender, Button).Tag, TextBox)
        ' The dialog opens at the folder already in the box; Cancel leaves the text unchanged.
        Dim fbr As New FolderBrowserDialog With {.SelectedPath = txt.Text}
        If fbr.ShowDialog = DialogResult.OK Then txt.Text = fbr.SelectedPath
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' All boxes are written back into G_Postavke_DB first, with paths trimmed, so both the
            ' direct UPDATE and action 12 see the edited values.
            For Each txt In m_PathBoxes
                CallByName(G_Postavke_DB, CStr(txt.Tag), CallType.Let, txt.Text.Trim)
            Next
            For Each chk In m_FlagBoxes
                CallByName(G_Postavke_DB, CStr(chk.Tag), CallType.Let, chk.Checked)
            Next
            G_Postavke_DB.SER_SKLADISTE_ID = CInt(neSkladiste.Value)
            ' SER_NALAZ_PATH is no parameter of DB_SETTINGS_Update: stored alone, as frm_ADMIN_SUPER_ADMIN stores it.
            Using conn As New SqlClient.SqlConnection(G_ConString)
                ' With no WHERE clause, this sets the column in every row of DB_SETTINGS.
                Dim cmd As New SqlClient.SqlCommand("UPDATE DB_SETTINGS SET SER_NALAZ_PATH = @SER_NALAZ_PATH", conn)
                ' An empty path is stored as NULL.
                cmd.Parameters.AddWithValue("@SER_NALAZ_PATH", If(G_Postavke_DB.SER_NALAZ_PATH = "", CObj(DBNull.Value), G_Postavke_DB.SER_NALAZ_PATH))
                conn.Open()
                cmd.ExecuteNonQuery()
            End Using
            ' Action 12 runs inside the frm_BASE_DB_Get dialog; ShowDialog returns when it ends,
            ' and isOK and m_bw_ErrMess report the outcome.
            Dim fDB As New DRATATO.frm_BASE_DB_Get
            fDB.SetAction(12, G_Postavke_DB)
            fDB.ShowDialog()
            If fDB.isOK Then
                IsChanged = True
                ' Reloads the boxes from G_Postavke_DB, so the user sees the trimmed values that
                ' were stored.
                LoadData()
                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(fDB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            fDB.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form from any control, thanks to KeyPreview.
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

End Class
