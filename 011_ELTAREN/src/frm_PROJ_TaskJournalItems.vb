' Lists a task's journal rows in a grid and rebuilds the list after each add, edit or delete.
' Adding prefills a journal item with the task, its project and the logged user, then passes it to
' the detail form. The list is reloaded only when that form reports a change, and the affected row
' is reselected when its ID is known.
Imports Infragistics.Win

''' <summary>
''' Journal (work log) of a task (PM_PROJECTJOURNAL_GetByTaskID) with the total hours of the rows shown.
''' "Dodaj" enters a new activity of the logged user on this task, "Detalji" opens the chosen one
''' (frm_PROJ_JournalItem), "Obriši" deletes it.
''' </summary>
Public Class frm_PROJ_TaskJournalItems

    Private m_Task As PROJ_Task

    Public Sub New(ByVal oTask As PROJ_Task)
        InitializeComponent()
        FinishLayout()
        ' m_Task must be assigned before SetData, which reads m_Task.ID.
        m_Task = oTask
        Me.Text = "Aktivnosti zadatka - " & oTask.NASLOV
        SetData()
    End Sub

    Private Sub SetData(Optional ByVal iSelectID As Integer = 0)
        Try
            SetView(New DAL_DB_PROJECT(G_ConString).PROJECTJOURNAL_GetByTaskID(m_Task.ID))
            ' The default 0 skips reselection, as after a delete. Any other value is looked up in
            ' the PJ_ID column.
            If iSelectID > 0 Then GridRowSelect(grdItems, iSelectID, "PJ_ID")
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Protected Overrides Function FindFilter(ByVal sFind As String) As String
        ' A row matches when either the description or the user name contains the search text. For
        ' example, "rev" gives PJ_DESCRIPTION LIKE '%rev%' OR USER_NAZIV LIKE '%rev%'.
        Return "PJ_DESCRIPTION LIKE '%" & sFind & "%' OR USER_NAZIV LIKE '%" & sFind & "%'"
    End Function

    Protected Overrides Function TotalText() As String
        ' N2 formats the hour sum with two decimals in the current culture, so a sum of 7.5 shows
        ' as 7.50 or 7,50.
        Return "Ukupno sati: " & SumOf("PJ_HOURS").ToString("N2")
    End Function

    Protected Overrides Sub SetColumns()
        GridSettingsColumns(grdItems, "PJ_DATE", "Datum", 90, 0, HAlign.Left, "dd.MM.yyyy")
        GridSettingsColumns(grdItems, "USER_NAZIV", "Korisnik", 160, 1, HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "PJ_HOURS", "Sati", 70, 2, HAlign.Right, "N2")
        GridSettingsColumns(grdItems, "PJ_DESCRIPTION", "Opis", 300, 3, HAlign.Left, Nothing)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        Try
            Dim oItem As New PROJ_JournalItem
            oItem.TASK_ID = m_Task.ID
            oItem.TASK_NAME = m_Task.NASLOV
            oItem.PROJECT_ID = m_Task.PROJ_ID
            oItem.PROJECT_NAME = m_Task.PROJECT
            oItem.USER_ID = G_Korisnik_Logged.ID
            oItem.USER_NAZIV = G_Korisnik_Logged.NAZIV
            ' Now.Date drops the time of day, so the new item is dated at midnight today.
            oItem.DATUM = Now.Date
            Dim frm As New frm_PROJ_JournalItem
            frm.LoadData(oItem)
            frm.ShowDialog()
            ' m_JournalItem.ID is read before Dispose, so the new or edited row can be reselected
            ' after the reload.
            If frm.ISChanged Then SetData(frm.m_JournalItem.ID)
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDetail_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDetail.Click, grdItems.DoubleClick
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        Dim iID As Integer = CInt(GetValue(grdItems.ActiveRow, "PJ_ID"))
        ' The grid is reloaded, keeping this row selected, only when ShowJournalItem_Project
        ' returns True.
        If ShowJournalItem_Project(iID) Then SetData(iID)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        If MessageBox.Show("Obrisati odabranu aktivnost?", "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then Exit Sub
        Try
            ' Only the ID is set on a fresh item before Delete. The reload passes no ID, so
            ' nothing is reselected.
            Call New PROJ_JournalItem With {.ID = CInt(GetValue(grdItems.ActiveRow, "PJ_ID"))}.Delete()
            SetData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
