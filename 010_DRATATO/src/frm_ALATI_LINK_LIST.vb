''' <summary>
''' The saved web links (the logged user's and the shared ones, BASE_LINKOVI_GetAll): the active
''' link is shown below the list; Novi clears the fields, Spremi stores them as a new link or over
''' the active one, Obriši deletes a link that may be deleted, Otvori (or a double click) opens the
''' address with the system's browser.
''' </summary>
Public Class frm_ALATI_LINK_LIST

    ''' <summary>
    ''' The link the edit fields stand for. An ID of 0 marks a new, unsaved link, which SaveLink
    ''' inserts and btnDelete_Click ignores.
    ''' </summary>
    Private m_Link As cls_Link
    Private m_dtLinks As DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frm_ALATI_LINK_LIST_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RefreshData(0)
    End Sub

    ''' <summary>Reloads the links and makes link iID (if listed) the active one.</summary>
    Public Sub RefreshData(ByVal iID As Integer)
        Try
            Dim DL As New DAL_DB_LINK(G_ConString)
            ' The whole list is fetched again after each save and delete, so the grid reflects the
            ' database.
            m_dtLinks = DL.LINKOVI_GetAll()
            grdItems.DataSource = m_dtLinks
            ' Reset before the search so the previous link is not kept when no row matches.
            m_Link = New cls_Link
            For Each oRow As Infragistics.Win.UltraWinGrid.UltraGridRow In grdItems.Rows
                ' Setting ActiveRow raises AfterRowActivate, which already calls ShowActive. The
                ' call after the loop covers the case where no row matched.
                If CInt(If(GetValue(oRow, "LNK_ID"), 0)) = iID Then grdItems.ActiveRow = oRow
            Next
            ShowActive()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub ShowActive()
        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = grdItems.ActiveRow
        m_Link = New cls_Link
        If oRow IsNot Nothing Then
            m_Link.ID = CInt(If(GetValue(oRow, "LNK_ID"), 0))
            m_Link.NAZIV = GetStringValue(oRow, "LNK_NAZIV")
            m_Link.LINK = GetStringValue(oRow, "LNK_LINK")
            m_Link.NAPOMENA = GetStringValue(oRow, "LNK_NAPOMENA")
            ' A missing value counts as deletable, the same default that a new link gets in the
            ' Else branch.
            m_Link.CAN_DELETE = CBool(If(GetValue(oRow, "LNK_CAN_DELETE"), True))
        Else
            m_Link.CAN_DELETE = True
        End If
        txtNaziv.Text = m_Link.NAZIV
        txtLink.Text = m_Link.LINK
        txtNapomena.Text = m_Link.NAPOMENA
        cbCanDelete.Checked = m_Link.CAN_DELETE
    End Sub

    Private Sub grdItems_AfterRowActivate(sender As Object, e As EventArgs) Handles grdItems.AfterRowActivate
        ShowActive()
    End Sub

    Private Sub grdItems_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        If grdItems.DisplayLayout.Bands.Count = 0 Then Exit Sub
        For Each col As Infragistics.Win.UltraWinGrid.UltraGridColumn In grdItems.DisplayLayout.Bands(0).Columns
            ' Every column other than these four is hidden, including LNK_ID and LNK_CAN_DELETE,
            ' which ShowActive still reads from the row.
            col.Hidden = Array.IndexOf({"LNK_NAZIV", "LNK_LINK", "LNK_NAPOMENA", "USER_CREATED"}, col.Key) < 0
        Next
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' With no active row, ShowActive starts a fresh cls_Link and blank fields, so the next
        ' Spremi inserts a new link.
        grdItems.ActiveRow = Nothing
        ShowActive()
        txtNaziv.Focus()
    End Sub

    ''' <summary>Stores the fields as a new link (none active) or over the active link.</summary>
    Public Sub SaveLink()
        If txtNaziv.Text.Trim = "" OrElse txtLink.Text.Trim = "" Then
            MessageBox.Show("Unesite naziv i link!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        m_Link.NAZIV = txtNaziv.Text.Trim
        m_Link.LINK = txtLink.Text.Trim
        m_Link.NAPOMENA = txtNapomena.Text.Trim
        m_Link.CAN_DELETE = cbCanDelete.Checked
        Dim DL As New DAL_DB_LINK(G_ConString)
        If m_Link.ID = 0 Then
            ' The new ID is kept so that RefreshData can make the saved link the active row.
            m_Link.ID = DL.LINKOVI_Insert(m_Link)
        Else
            DL.LINKOVI_Update(m_Link)
        End If
        RefreshData(m_Link.ID)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            SaveLink()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(GetErrorMessage(ex.Message))
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            If m_Link Is Nothing OrElse m_Link.ID = 0 Then Exit Sub
            ' CAN_DELETE comes from the stored row, or from the check box as of the last save, not
            ' from the check box as currently edited.
            If Not m_Link.CAN_DELETE Then
                MessageBox.Show("Ovaj link se ne može obrisati.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If MessageBox.Show("Obrisati link " & m_Link.NAZIV & "?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            Dim DL As New DAL_DB_LINK(G_ConString)
            DL.LINKOVI_Delete(m_Link.ID)
            RefreshData(0)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(GetErrorMessage(ex.Message))
        End Try
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        OpenLink()
    End Sub

    Private Sub grdItems_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        OpenLink()
    End Sub

    Private Sub OpenLink()
        Try
            ' CStr of Nothing compares equal to "" in Visual Basic, so a missing address also does
            ' nothing.
            If m_Link Is Nothing OrElse CStr(m_Link.LINK) = "" Then Exit Sub
            ' UseShellExecute lets Windows pick the program registered for the address, such as
            ' the default browser for an http link.
            Process.Start(New ProcessStartInfo(m_Link.LINK) With {.UseShellExecute = True})
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub frm_ALATI_LINK_LIST_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
