' Shows the users assigned to a task and adds new ones, starting the hour editor from the task's
' planned hours. An added user is checked against the rows in the grid, inserted, and the grid is
' reloaded. The assignment's start and stop dates come from the task's planned period, with
' fallbacks for dates left unset.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Users working on a task (PM_PROJECTTASKUSERS_GetByTask_ID) with their planned hours. "Dodaj" picks a
''' user and adds him for the task's planned period with the hours entered (PROJ_TaskUser.Insert); a user
''' already on the task is refused. "Obriši" removes the chosen one.
''' </summary>
Public Class frm_PROJ_TaskUserLista

    Private m_Task As PROJ_Task

    Public Sub New(ByVal oTask As PROJ_Task)
        InitializeComponent()
        FinishLayout()
        m_Task = oTask
        Me.Text = "Korisnici zadatka - " & oTask.NASLOV
        ' Planned hours are clamped into 0..Maximum so the editor starts inside its range. For
        ' example, 250 with a Maximum of 100 becomes 100, and a negative value becomes 0.
        neHours.Value = Math.Max(0, Math.Min(neHours.Maximum, oTask.PLANED_HOURS))
        SetData()
    End Sub

    Private Sub SetData()
        Try
            grdItems.DataSource = New DAL_DB_PROJECT(G_ConString).PROJECTTASKUSERS_GetByTask_ID(m_Task.ID)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Protected Overrides Sub SetColumns()
        GridSettingsColumns(grdItems, "USER_NAZIV", "Korisnik", 200, 0, HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "PTU_DATE_START", "Od", 90, 1, HAlign.Left, "dd.MM.yyyy")
        GridSettingsColumns(grdItems, "PTU_DATE_STOP", "Do", 90, 2, HAlign.Left, "dd.MM.yyyy")
        GridSettingsColumns(grdItems, "PTU_PLANED_HOURS", "Sati", 70, 3, HAlign.Right, Nothing)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        ' The dialog is created outside the Try so that Finally disposes it on every exit,
        ' including the two Exit Sub paths.
        Dim frm As New frm_BASE_UserList_1(True, True, False)
        Try
            If frm.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' The duplicate check covers only the rows loaded by the last SetData.
            For Each oRow As UltraGridRow In grdItems.Rows
                If CInt(GetValue(oRow, "PTU_USER_ID")) = frm.CHOSED_USER_ID Then
                    MessageBox.Show("Korisnik je već na zadatku!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Next
            Dim oUser As New PROJ_TaskUser
            oUser.TASK_ID = m_Task.ID
            oUser.USER_ID = frm.CHOSED_USER_ID
            oUser.USER_NAZIV = frm.CHOSED_USER
            ' Comparing with Nothing tests for the default Date. With no planned start the
            ' assignment starts today, and with no planned end it stops on its start date.
            oUser.DATE_START = If(m_Task.DATE_PLANED_START = Nothing, Now.Date, m_Task.DATE_PLANED_START)
            oUser.DATE_STOP = If(m_Task.DATE_PLANED_END = Nothing, oUser.DATE_START, m_Task.DATE_PLANED_END)
            ' If the editor holds a fraction, CInt rounds half to even, so 6.5 becomes 6 and 7.5
            ' becomes 8.
            oUser.PLANED_HOURS = CInt(neHours.Value)
            oUser.Insert()
            SetData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        Finally
            frm.Dispose()
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        If MessageBox.Show("Maknuti odabranog korisnika sa zadatka?", "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then Exit Sub
        Try
            ' Only the ID is set on a fresh object, taken from the active row's PTU_ID.
            Dim oUser As New PROJ_TaskUser With {.ID = CInt(GetValue(grdItems.ActiveRow, "PTU_ID"))}
            oUser.Delete()
            SetData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
