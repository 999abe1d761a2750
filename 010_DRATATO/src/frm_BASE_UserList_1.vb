''' <summary>
''' List and picker of users (employees). In choose mode OK hands back the active user in
''' CHOSED_USER_ID / CHOSED_USER (and its organisation unit); otherwise the list adds and opens
''' users (user card with rights). bOnlyActive hides users that are not active. Typing filters by
''' name and code.
''' </summary>
Public Class frm_BASE_UserList_1

    Public CHOSED_USER_ID As Integer
    Public CHOSED_USER As String = ""
    Public CHOSED_OU_ID As Integer
    Public CHOSED_OU As String = ""
    ''' <summary>
    ''' Read after OK. It is never empty then, because btnChose_Click selects the active row when
    ''' nothing was selected.
    ''' </summary>
    Public CHOSED_ROWS As Infragistics.Win.UltraWinGrid.SelectedRowsCollection

    Private m_bChoseForm As Boolean
    Private m_bOnlyActive As Boolean
    ''' <summary>
    ''' Recreated on every RefreshData over the new G_AllUsers table. SetFilter exits while it is
    ''' still Nothing.
    ''' </summary>
    Private m_dvResult As DataView

    Public Sub New(ByVal bChoseForm As Boolean, ByVal bOnlyActive As Boolean, ByVal bMultiSelect As Boolean)
        InitializeComponent()
        m_bChoseForm = bChoseForm
        m_bOnlyActive = bOnlyActive
        pan2.Visible = bChoseForm
        btnClose.Visible = Not bChoseForm
        cbSelectAll.Visible = bMultiSelect
        grdItems.DisplayLayout.Override.SelectTypeRow = If(bMultiSelect, Infragistics.Win.UltraWinGrid.SelectType.Extended, Infragistics.Win.UltraWinGrid.SelectType.Single)
    End Sub

    Private Sub frm_BASE_UserList_1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pan1.BackColor = Var_Color_PanelBackground
        ' Users are loaded when the form loads rather than in the constructor, so every opening of
        ' the form reads the data again.
        RefreshData()
    End Sub

    ''' <summary>
    ''' Reloads all users (also into the shared G_AllUsers) and applies the search text again.
    ''' </summary>
    Public Sub RefreshData()
        Try
            Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
            ' The shared table is replaced, so other code that reads G_AllUsers afterwards sees
            ' the reloaded list.
            G_AllUsers = DL.GetAllUsers().Tables(0)
            m_dvResult = New DataView(G_AllUsers)
            ' The flag is cleared after each reload. A later save on the user card (btnSave_Click
            ' sets it to True) then triggers the next reload in btnADD_Click or btnDetail_Click.
            bUserListChanged = False
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub SetFilter()
        If m_dvResult Is Nothing Then Exit Sub
        ' The escaping works as in the tax list. For example, "O'Neil" becomes "O''Neil", so the
        ' quote does not end the filter literal.
        Dim s As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]")
        Dim sFilter As String = ""
        If s <> "" Then sFilter = String.Format("(Korisnik LIKE '%{0}%' OR USER_NAME LIKE '%{0}%')", s)
        ' The active-only condition is added only when the column exists; without it, all users
        ' are listed. For example, "ana" with bOnlyActive gives "(Korisnik LIKE '%ana%' OR
        ' USER_NAME LIKE '%ana%') AND USR_IS_ACTIVE = true".
        If m_bOnlyActive AndAlso G_AllUsers.Columns.Contains("USR_IS_ACTIVE") Then
            sFilter &= If(sFilter = "", "", " AND ") & "USR_IS_ACTIVE = true"
        End If
        m_dvResult.RowFilter = sFilter
        grdItems.DataSource = m_dvResult
        ' Shows the number of rows that pass the filter, not the total number of users.
        lblCount.Text = CStr(m_dvResult.Count)
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape cancels in both modes. Enter picks a user only in choose mode.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ElseIf e.KeyCode = Keys.Enter AndAlso m_bChoseForm Then
            btnChose_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnChose_Click(sender As Object, e As EventArgs) Handles btnChose.Click
        If grdItems.ActiveRow Is Nothing Then
            MessageBox.Show("Odaberite korisnika!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = grdItems.ActiveRow
        CHOSED_USER_ID = CInt(GetValue(oRow, "USR_ID"))
        CHOSED_USER = GetStringValue(oRow, "Korisnik")
        ' A user with no organisation unit value returns 0 instead of raising a conversion error.
        CHOSED_OU_ID = CInt(If(GetValue(oRow, "USR_OU_ID"), 0))
        CHOSED_OU = GetStringValue(oRow, "OU_NAME")
        ' When a row was only activated and not selected, it is selected here, so CHOSED_ROWS
        ' holds at least that user.
        If grdItems.Selected.Rows.Count = 0 Then oRow.Selected = True
        CHOSED_ROWS = grdItems.Selected.Rows
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        RefreshData()
    End Sub

    Private Sub btnADD_Click(sender As Object, e As EventArgs) Handles btnADD.Click
        Try
            If Not G_Korisnik_Logged.CanAdministrateUsers() Then Exit Sub
            Dim frm As New frm_BASE_User
            frm.LoadData(New BASE_User)
            frm.SetMode(3)
            frm.ShowDialog()
            frm.Dispose()
            ' The list is reloaded only when the user card reported a successful save.
            If bUserListChanged Then RefreshData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDetail_Click(sender As Object, e As EventArgs) Handles btnDetail.Click
        Try
            If grdItems.ActiveRow Is Nothing Then Exit Sub
            Dim iID As Integer = CInt(GetValue(grdItems.ActiveRow, "USR_ID"))
            ShowUserDetail(iID)
            If bUserListChanged Then
                RefreshData()
                ' After the reload the same user is located by USR_ID and selected again in the
                ' rebuilt view.
                GridRowSelect(grdItems, iID, "USR_ID")
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbSelectAll_CheckedChanged(sender As Object, e As EventArgs) Handles cbSelectAll.CheckedChanged
        For Each oRow As Infragistics.Win.UltraWinGrid.UltraGridRow In grdItems.Rows
            ' Only rows that pass the current filter are in grdItems.Rows. Checking the box
            ' selects them all, and unchecking clears their selection.
            oRow.Selected = cbSelectAll.Checked
        Next
    End Sub

    Private Sub grdItems_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        ' In choose mode a double-click picks the user. Otherwise it opens the user card, the same
        ' as the detail button.
        If m_bChoseForm Then btnChose_Click(Nothing, Nothing) Else btnDetail_Click(Nothing, Nothing)
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        GridSettingsColors(grdItems, True)
        GridSettingsColumns(grdItems, "Korisnik", "Korisnik", 220, 0, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "USER_NAME", "Korisničko ime", 120, 1, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "OU_NAME", "Org. jedinica", 150, 2, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "EMAIL", "E-mail", 150, 3, Infragistics.Win.HAlign.Left, Nothing)
    End Sub
End Class
