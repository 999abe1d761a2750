''' <summary>
''' A CRM note (bilješka) of a partner, contact or user: a new note under a parent (SetParentNote)
''' or an existing one (LoadData), saved with DAL_DB_CRM.NOTES_Insert / NOTES_Update.
''' </summary>
Public Class frm_CRM_Note

    ''' <summary>
    ''' Public, and shared with frm_CRM_Note_Upit, which hands it to the offer, reservation and
    ''' project triggers.
    ''' </summary>
    Public m_Note As CRM_Note
    Public IsChanged As Boolean = False
    ''' <summary>
    ''' Protected so the enquiry subclass can hide its buttons while the note is not yet stored.
    ''' </summary>
    Protected m_IsNew As Boolean = False

    ''' <summary>A new note for the partner/contact the parent note carries; iTIP is the note type (1 = note).</summary>
    Public Sub SetParentNote(oParent As CRM_Note, iTIP As Integer)
        ' The caller's own object is taken and changed, not a copy. The caller therefore sees the
        ' new NoteID after the dialog.
        m_Note = oParent
        m_Note.NoteID = Guid.NewGuid
        ' A parent without a thread starts a new thread keyed by this note's own id; otherwise the
        ' note joins the parent's thread.
        If m_Note.ThreadID.Equals(Guid.Empty) Then m_Note.ThreadID = m_Note.NoteID
        m_Note.TIP_ID = iTIP
        ' Date.MinValue counts as "no date" here and in ShowNote, so the note defaults to the
        ' current time.
        If m_Note.NoteDate = Date.MinValue Then m_Note.NoteDate = Now
        m_IsNew = True
        ShowNote()
    End Sub

    Public Sub LoadData(oNote As CRM_Note)
        m_Note = oNote
        m_IsNew = False
        ShowNote()
    End Sub

    Private Sub ShowNote()
        lblParent.Text = (m_Note.CompanyName & " " & m_Note.ContactName).Trim
        txtSubject.Text = m_Note.NoteTitle
        txtDescription.Text = m_Note.Description
        dtNoteDate.Value = If(m_Note.NoteDate = Date.MinValue, Now, m_Note.NoteDate)
        cbPrivate.Checked = m_Note.IsPrivate
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' Only the subject is required; an empty description is saved as empty.
            If txtSubject.Text.Trim = "" Then
                MessageBox.Show("Unesite naslov bilješke!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtSubject.Focus()
                Exit Sub
            End If
            m_Note.NoteTitle = txtSubject.Text.Trim
            m_Note.Description = txtDescription.Text.Trim
            m_Note.NoteDate = dtNoteDate.Value
            m_Note.IsPrivate = cbPrivate.Checked
            Dim oDAL As New DAL_DB_CRM(G_ConString)
            If m_IsNew Then
                oDAL.NOTES_Insert(m_Note)
                ' After the first insert m_IsNew is cleared, so any further save becomes an update
                ' rather than a second insert.
                m_IsNew = False
            Else
                oDAL.NOTES_Update(m_Note)
            End If
            ' IsChanged is set only after the insert or update returned without an exception.
            IsChanged = True
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frm_CRM_Note_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close() Else ShowPrecaci(e)
    End Sub

End Class
