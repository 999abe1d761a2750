''' <summary>
''' Code list of partner/contact groups (BUSSINESS): pick one (bChoseForm: OK hands back CHOSED_GRUPA_ID /
''' CHOSED_GRUPA_NAME) and, when bAllowEdit, add, rename or delete groups.
''' </summary>
Public Class frm_BASE_GrupaLista

    ''' <summary>
    ''' These two fields are set only in btnChose_Click, just before OK closes the dialog.
    ''' </summary>
    Public CHOSED_GRUPA_ID As Integer
    Public CHOSED_GRUPA_NAME As String = ""
    Private m_bChoseForm As Boolean

    ''' <summary>
    ''' bAllowEdit hides adding, renaming and deleting. A list that is neither a chooser nor
    ''' editable therefore ignores double-clicks.
    ''' </summary>
    Public Sub New(ByVal bChoseForm As Boolean, Optional ByVal bAllowEdit As Boolean = True)
        InitializeComponent()
        m_bChoseForm = bChoseForm
        btnChose.Visible = bChoseForm
        btnAdd.Visible = bAllowEdit
        btnDetail.Visible = bAllowEdit
        btnDelete.Visible = bAllowEdit
    End Sub

    Private Sub frm_BASE_GrupaLista_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RefreshData()
    End Sub

    ''' <summary>
    ''' Reloads every group from the database. On an error the message is shown and the grid keeps
    ''' its previous data.
    ''' </summary>
    Public Sub RefreshData()
        Try
            Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
            grdImputs.DataSource = DL.BASE_BUSINESS_GetAll()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' An iID of 0 means a new group. A blank or whitespace-only name is refused with a message and
    ''' nothing is saved. The edit dialog is disposed once the save attempt is over.
    ''' </summary>
    Private Sub SaveItem(ByVal iID As Integer, ByVal sOld As String)
        Dim frm As New frm_HELP_EditTxt_ORIG(sOld, False, "Naziv grupe", 70)
        If frm.ShowDialog() = DialogResult.OK Then
            If frm.CHOSED_VALUE.Trim = "" Then
                MessageBox.Show("Unesite naziv!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Try
                    Dim oItem As New BASE_Grupa
                    oItem.ID = iID
                    oItem.NAZIV = frm.CHOSED_VALUE.Trim
                    Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
                    ' An insert returns the new ID, and an update keeps iID. For example, adding a
                    ' group that gets ID 7 reselects row 7 after the refresh.
                    If iID = 0 Then iID = CInt(DL.BASE_BUSINESS_Insert(oItem)) Else DL.BASE_BUSINESS_Update(oItem)
                    RefreshData()
                    GridRowSelect(grdImputs, iID, "ID")
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(GetErrorMessage(ex.Message))
                End Try
            End If
        End If
        frm.Dispose()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        SaveItem(0, "")
    End Sub

    Private Sub btnDetail_Click(sender As Object, e As EventArgs) Handles btnDetail.Click
        If grdImputs.ActiveRow Is Nothing Then Exit Sub
        ' The active row's ID and NAME are passed in as the group to rename.
        SaveItem(CInt(GetValue(grdImputs.ActiveRow, "ID")), GetStringValue(grdImputs.ActiveRow, "NAME"))
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If grdImputs.ActiveRow Is Nothing Then Exit Sub
        ' Deletion needs a Yes answer; the group is then deleted by the row's ID and the list is
        ' reloaded.
        If MessageBox.Show("Izbrisati grupu " & GetStringValue(grdImputs.ActiveRow, "NAME") & "?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        Try
            Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
            DL.BASE_BUSINESS_Delete(CInt(GetValue(grdImputs.ActiveRow, "ID")))
            RefreshData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(GetErrorMessage(ex.Message))
        End Try
    End Sub

    Private Sub btnChose_Click(sender As Object, e As EventArgs) Handles btnChose.Click
        If grdImputs.ActiveRow Is Nothing Then Exit Sub
        CHOSED_GRUPA_ID = CInt(GetValue(grdImputs.ActiveRow, "ID"))
        CHOSED_GRUPA_NAME = GetStringValue(grdImputs.ActiveRow, "NAME")
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub grdImputs_DoubleClick(sender As Object, e As EventArgs) Handles grdImputs.DoubleClick
        ' In chooser mode a double-click picks the row. Otherwise it opens the rename dialog, but
        ' only when editing is allowed.
        If m_bChoseForm Then btnChose_Click(Nothing, Nothing) Else If btnDetail.Visible Then btnDetail_Click(Nothing, Nothing)
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub grdImputs_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdImputs.InitializeLayout
        GridSettingsColors(grdImputs, True)
        ' Only the NAME column gets a header and a width here.
        GridSettingsColumns(grdImputs, "NAME", "Naziv grupe", 300, 0, Infragistics.Win.HAlign.Left, Nothing)
    End Sub
End Class
