''' <summary>
''' The CRM notes of a partner, contact or user (BASE_FILTER), from CRM_GET_NOTES_BY_FILTER; a
''' double click opens the note, "Novo" adds one under the filter's partner/contact.
''' </summary>
Public Class frm_CRM_List_Note
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The filter from the constructor is used for every reload and as the source of partner and
    ''' contact for new notes.
    ''' </summary>
    Private m_Filter As BASE_FILTER
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnNew As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton

    Public Sub New(oFilter As BASE_FILTER)
        m_Filter = oFilter
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Dock = DockStyle.Fill}
        Dim pan As New Panel With {.Dock = DockStyle.Bottom, .Height = 40}
        Me.btnNew = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnNew", .Text = "Novo", .Location = New Point(8, 5), .Size = New Size(96, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Zatvori", .Location = New Point(112, 5), .Size = New Size(96, 30)}
        pan.Controls.AddRange(New Control() {btnNew, btnClose})
        Me.Controls.AddRange(New Control() {grdItems, pan})
        Me.ClientSize = New Size(820, 480)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.KeyPreview = True
        ' When both names are empty, Trim drops the trailing space and the title is just "CRM -
        ' bilješke".
        Me.Text = "CRM - bilješke " & (m_Filter.CompanyName & " " & m_Filter.ContactName).Trim
        ' The notes are read in the constructor, before the form is shown.
        LoadNotes()
    End Sub

    Private Sub LoadNotes()
        Try
            grdItems.DataSource = New DAL_DB_CRM(G_ConString).CRM_GET_NOTES_BY_FILTER(m_Filter)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub grdItems_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        ' The list is reloaded only when ShowNoteDetail reports True.
        If ShowNoteDetail(GetValue(grdItems.ActiveRow, "NOT_ID")) Then LoadNotes()
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Dim oNote As New CRM_Note
        oNote.CompanyID = m_Filter.CompanyID
        oNote.CompanyName = m_Filter.CompanyName
        ' ContactName is not copied here. frm_CRM_Note builds its parent label from CompanyName
        ' and ContactName, so a new note shows only the partner name.
        oNote.ContactID = m_Filter.ContactID
        Dim frm As New frm_CRM_Note
        ' Type 1 is a plain note. SetParentNote gives the note a new NoteID and, if none is set, a
        ' new thread.
        frm.SetParentNote(oNote, 1)
        frm.ShowDialog()
        ' IsChanged is set only by a save that reached the database, so closing without saving
        ' does not reload.
        If frm.IsChanged Then LoadNotes()
        frm.Dispose()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
