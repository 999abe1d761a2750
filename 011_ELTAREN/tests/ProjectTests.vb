''' <summary>
''' Projects through ELTAREN's project screens against the SQL stand-in: a project gets its phases from
''' the phase list (frm_PROJ_PhaseLista) and a task from the task card (frm_PROJ_Task1); an empty phase
''' name and a task without a title are refused.
''' </summary>
Public Class ProjectTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local
    End Sub

    <Fact>
    Public Sub ProjectGetsPhasesAndATaskFromItsScreens()
        Dim oProject As New PROJ_Project With {.Title = "Prijevod ugovora", .Date_Start = Now.Date, .Date_End = Now.Date.AddDays(10), .UserAssignedID = 1, .IsActive = True, .TYPE_ID = 1}
        oProject.Insert()
        Assert.True(oProject.ID > 0)
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_PROJ_PhaseLista(oProject.ID)
                    frm.Show()
                    For Each sNaziv As String In New String() {"", "Priprema", "Izvedba"}
                        C(frm, "txtNaziv").Text = sNaziv
                        CType(C(frm, "btnAdd"), Button).PerformClick()
                    Next
                End Using
                Using frm As New frm_PROJ_Task1
                    frm.SetProject(oProject)
                    frm.SetMode(3)
                    frm.Show()
                    CType(C(frm, "btnSave"), Button).PerformClick()
                    Assert.False(frm.IsChanged)
                    C(frm, "txtNaslov").Text = "Prijevod 1. dijela"
                    CType(C(frm, "neHours"), NumericUpDown).Value = 6
                    CType(C(frm, "btnSave"), Button).PerformClick()
                    Assert.True(frm.IsChanged)
                    Assert.True(frm.m_Task.ID > 0)
                End Using
            End Sub)
        Assert.Equal(New String() {"Info", "Info"}, lShown.ToArray())
        Dim oDAL As New DAL_DB_PROJECT(G_ConString)
        Dim dtPhases As DataTable = oDAL.PROJECTPHASES_GetByProjectID(oProject.ID)
        Assert.Equal(New String() {"Priprema", "Izvedba"}, dtPhases.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("PF_NAZIV"))).ToArray())
        Dim dtTasks As DataTable = oDAL.PROJECTTASKS_GetByProjectID(oProject.ID)
        Assert.Equal(1, dtTasks.Rows.Count)
        Assert.Equal("Prijevod 1. dijela", dtTasks.Rows(0)("PT_NAZIV"))
        Assert.Equal(6, CInt(dtTasks.Rows(0)("PT_TASK_PLANED_HOURS")))
        Assert.Equal(1, CInt(dtTasks.Rows(0)("PT_USER_ID_ODGOVORAN")))
    End Sub
End Class
