''' <summary>
''' Base system settings (DB_SETTINGS): the document folders of partners/contacts, users and CRM
''' notes, and the bill payment term. RefreshData reads the settings again; "Spremi" stores them
''' with frm_BASE_DB_Get action 12 (DB_SETTINGS_Update).
''' </summary>
Public Class frm_Admin_SYSTEM_BASE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Becomes True only after a database save succeeds, so a caller can check it once the form
    ''' closes to decide whether to reload settings.
    ''' </summary>
    Public IsChanged As Boolean = False
    ''' <summary>
    ''' m_Paths and m_Labels are paired by index, and each m_Paths entry must be the exact name of a
    ''' G_Postavke_DB property, because LoadData and btnSave_Click reach it through CallByName. A
    ''' new folder row needs an entry in both arrays, and the layout grows by 32 pixels per row.
    ''' </summary>
    Private m_Paths() As String = {"BASE_COMPANY_DOCUMENTS", "BASE_USERS_DOC_PATH", "CRM_NOTE_PATH"}
    Private m_Labels() As String = {"Dokumenti partnera / kontakata", "Dokumenti djelatnika", "Dokumenti CRM bilješki"}
    Private m_PathBoxes As New List(Of TextBox)
    Friend WithEvents neBillValuta As NumericUpDown
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton

    ''' <summary>
    ''' The form builds its controls in code, one row per m_Paths entry at y = 14 + i * 32, so the
    ''' three rows sit at 14, 46 and 78. Each "..." button keeps its TextBox in Tag, which lets the
    ''' single BrowsePath_Click handler serve every row.
    ''' </summary>
    Public Sub New()
        For i = 0 To m_Paths.Length - 1
            Controls.Add(New Label With {.Text = m_Labels(i) & ":", .Location = New Point(10, 14 + i * 32), .Size = New Size(200, 22)})
            Dim txt As New TextBox With {.Name = "txt" & m_Paths(i), .Tag = m_Paths(i), .Location = New Point(214, 12 + i * 32), .Size = New Size(330, 24)}
            Dim btn As New Button With {.Text = "...", .Tag = txt, .Location = New Point(548, 11 + i * 32), .Size = New Size(34, 26)}
            AddHandler btn.Click, AddressOf BrowsePath_Click
            m_PathBoxes.Add(txt)
            Controls.AddRange(New Control() {txt, btn})
        Next
        ' With three rows this gives y = 14 + 3 * 32 = 110. The payment-term row sits at 110, the
        ' buttons at 146, and the client area is 186 high.
        Dim y As Integer = 14 + m_Paths.Length * 32
        Controls.Add(New Label With {.Text = "Valuta plaćanja računa (dana):", .Location = New Point(10, y + 2), .Size = New Size(200, 22)})
        neBillValuta = New NumberField With {.Name = "neBillValuta", .Maximum = 3650, .Location = New Point(214, y), .Size = New Size(100, 24)}
        btnSave = New Infragistics.Win.Misc.UltraButton With {.Name = "btnSave", .Text = "Spremi", .Location = New Point(382, y + 36), .Size = New Size(96, 30)}
        btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New Point(486, y + 36), .Size = New Size(96, 30)}
        Controls.AddRange(New Control() {neBillValuta, btnSave, btnClose})
        ClientSize = New Size(594, y + 76)
        StartPosition = FormStartPosition.CenterParent
        ' KeyPreview lets the form receive Escape in frm_KeyDown even while a text box has focus.
        KeyPreview = True
        Text = "Postavke sustava"
    End Sub

    Public Sub RefreshData()
        Try
            ' The settings are read from the database again before the controls are filled, and
            ' any failure is shown in a message box instead of propagating to the caller.
            LoadPostavkeDB()
            LoadData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub LoadData()
        ' With no settings loaded, the boxes keep whatever they already show.
        If G_Postavke_DB Is Nothing Then Exit Sub
        For Each txt In m_PathBoxes
            ' The property named in the box's Tag is read by name, and a Nothing value is shown as
            ' an empty string.
            txt.Text = CStr(If(CallByName(G_Postavke_DB, CStr(txt.Tag), CallType.Get), ""))
        Next
        ' The stored term is clamped before assignment, because a NumericUpDown throws when Value
        ' falls outside its range. For example, -5 becomes 0 and 5000 becomes 3650.
        neBillValuta.Value = Math.Min(neBillValuta.Maximum, Math.Max(0, G_Postavke_DB.FIN_BILL_VALUTA))
    End Sub

    Private Sub BrowsePath_Click(sender As Object, e As EventArgs)
        Dim txt As TextBox = CType(CType(sender, Button).Tag, TextBox)
        ' The folder dialog starts at the folder already typed in the box.
        Dim fbr As New FolderBrowserDialog With {.SelectedPath = txt.Text}
        If fbr.ShowDialog = DialogResult.OK Then txt.Text = fbr.SelectedPath
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            For Each txt In m_PathBoxes
                ' Each box's trimmed text is written back to the property named in its Tag.
                CallByName(G_Postavke_DB, CStr(txt.Tag), CallType.Let, txt.Text.Trim)
            Next
            G_Postavke_DB.FIN_BILL_VALUTA = CInt(neBillValuta.Value)
            Dim fDB As New frm_BASE_DB_Get
            fDB.SetAction(12, G_Postavke_DB)
            fDB.ShowDialog()
            If fDB.isOK Then
                IsChanged = True
                ' After a successful save, the boxes are refilled from G_Postavke_DB, so they show
                ' the trimmed values that were stored.
                LoadData()
                MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(fDB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' The dialog is disposed only after its isOK and error message have been read.
            fDB.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

End Class
