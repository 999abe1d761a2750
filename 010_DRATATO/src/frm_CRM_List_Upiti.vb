''' <summary>
''' The CRM enquiries (upiti: notes of type 2, or the type the filter gives) of a partner, contact or
''' assigned user (BASE_FILTER), from CRM_GET_NOTES_BY_FILTER. "Traži" runs the search with the typed
''' text; a double click opens the enquiry; "Novo" adds one under the filter's
''' partner/contact; with bChoseForm "Odaberi" hands back CHOSED_ID (NOT_ID) / CHOSED_NAME and OK.
''' </summary>
Public Class frm_CRM_List_Upiti

    ''' <summary>
    ''' Stays Guid.Empty until btnChose_Click finds an active row.
    ''' </summary>
    Public CHOSED_ID As Guid = Guid.Empty
    Public CHOSED_NAME As String = ""
    Private m_Filter As BASE_FILTER
    Private m_bChoseForm As Boolean

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bChoseForm As Boolean)
        InitializeComponent()
        m_bChoseForm = bChoseForm
        btnChose.Visible = bChoseForm
        LoadFilter(oFilter)
    End Sub

    ''' <summary>Takes a new filter (type 2 when none is set) and shows its partner/contact in the title.</summary>
    Public Sub LoadFilter(ByVal oFilter As BASE_FILTER)
        ' A Nothing filter is replaced by an empty one, so the code below never works on Nothing.
        m_Filter = If(oFilter, New BASE_FILTER)
        ' A TIP_ID of zero or less becomes 2. A filter with TIP_ID 3 is kept, so the list and new
        ' records then use type 3.
        If m_Filter.TIP_ID <= 0 Then m_Filter.TIP_ID = 2
        ' Appending "" turns a Nothing FindString into an empty string for the text box.
        txtFind.Text = m_Filter.FindString & ""
        ' With no partner or contact, Trim removes the two trailing spaces and leaves "CRM -
        ' upiti".
        Me.Text = ("CRM - upiti " & m_Filter.CompanyName & " " & m_Filter.ContactName).Trim
    End Sub

    Private Sub frm_CRM_List_Upiti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The first search runs on Load, after the constructor's LoadFilter. A later LoadFilter
        ' call does not search by itself.
        btnFind_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Public so other code can rerun the search. The typed text is written into the filter first,
    ''' so m_Filter.FindString always matches the last search.
    ''' </summary>
    Public Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        Try
            m_Filter.FindString = txtFind.Text.Trim
            grdItems.DataSource = New DAL_DB_CRM(G_ConString).CRM_GET_NOTES_BY_FILTER(m_Filter)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdItems_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        ' In choose mode a double click picks the row instead of opening it.
        If m_bChoseForm Then
            btnChose_Click(Nothing, Nothing)
        ElseIf ShowNoteDetail(GetValue(grdItems.ActiveRow, "NOT_ID")) Then
            btnFind_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Try
            Dim oNote As New CRM_Note
            oNote.CompanyID = m_Filter.CompanyID
            oNote.CompanyName = m_Filter.CompanyName
            oNote.ContactID = m_Filter.ContactID
            oNote.ContactName = m_Filter.ContactName
            Dim frm As New frm_CRM_Note_Upit
            ' Passes the filter's type, which is at least 2 after LoadFilter, as the type of the
            ' new record.
            frm.SetParentNote(oNote, m_Filter.TIP_ID)
            frm.ShowDialog()
            If frm.IsChanged Then
                btnFind_Click(Nothing, Nothing)
                ' SetParentNote gave this same oNote object its new NoteID, so the fresh row can
                ' be found and selected by NOT_ID.
                GridRowSelect(grdItems, oNote.NoteID, "NOT_ID")
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnChose_Click(sender As Object, e As EventArgs) Handles btnChose.Click
        If grdItems.ActiveRow Is Nothing Then
            MessageBox.Show("Odaberite upit!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        CHOSED_ID = GetValue(grdItems.ActiveRow, "NOT_ID")
        ' Label and subject are joined. Trim removes the joining space when either one is empty.
        CHOSED_NAME = (GetStringValue(grdItems.ActiveRow, "NOT_LABEL") & " " & GetStringValue(grdItems.ActiveRow, "NOT_SUBJECT")).Trim
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Shown modally, Cancel ends ShowDialog; shown on its own, the form is closed.
        If Me.Modal Then Me.DialogResult = Windows.Forms.DialogResult.Cancel Else Me.Close()
    End Sub

    Private Sub txtFind_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFind.KeyDown
        If e.KeyCode = Keys.Enter Then btnFind_Click(Nothing, Nothing)
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape goes through btnClose_Click, so it follows the same modal rule.
        If e.KeyCode = Keys.Escape Then btnClose_Click(Nothing, Nothing)
    End Sub

    Private Sub grdItems_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        GridSettingsColors(grdItems, True)
        ' Every column is hidden first. A column the query adds stays hidden unless it is set up
        ' below.
        For Each col As Infragistics.Win.UltraWinGrid.UltraGridColumn In e.Layout.Bands(0).Columns
            col.Hidden = True
        Next
        GridSettingsColumns(grdItems, "NOT_LABEL", "Broj", 80, 0, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "NOT_DATE_EVENT", "Datum", 110, 1, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "NOT_SUBJECT", "Naslov", 260, 2, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "CompanyName", "Partner", 200, 3, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "CONTACT_NAME", "Kontakt", 160, 4, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "USER_CREATED", "Kreirao", 140, 5, Infragistics.Win.HAlign.Left, Nothing)
    End Sub
End Class
