''' <summary>
''' Projects through ELTAREN's project screens against the SQL stand-in: a project gets its phases from
''' the phase list (frm_PROJ_PhaseLista) and a task from the task card (frm_PROJ_Task1); an empty phase
''' name and a task without a title are refused.
''' </summary>
Public Class ProjectTests
    Implements IClassFixture(Of StartDatabase)

    ''' <summary>
    ''' Only the connection, user 1 and fresh settings objects are set. Unlike the production tests,
    ''' no application path is made and the local settings are not saved.
    ''' </summary>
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
                    ' The empty name comes first. The phases read back must be only Priprema and
                    ' Izvedba, in the order they were added.
                    For Each sNaziv As String In New String() {"", "Priprema", "Izvedba"}
                        C(frm, "txtNaziv").Text = sNaziv
                        CType(C(frm, "btnAdd"), Button).PerformClick()
                    Next
                End Using
                Using frm As New frm_PROJ_Task1
                    frm.SetProject(oProject)
                    frm.SetMode(3)
                    frm.Show()
                    ' A save with no title must leave IsChanged False. Only after the title and 6
                    ' hours are entered does a save give a task ID.
                    CType(C(frm, "btnSave"), Button).PerformClick()
                    Assert.False(frm.IsChanged)
                    C(frm, "txtNaslov").Text = "Prijevod 1. dijela"
                    CType(C(frm, "neHours"), NumericUpDown).Value = 6
                    CType(C(frm, "btnSave"), Button).PerformClick()
                    Assert.True(frm.IsChanged)
                    Assert.True(frm.m_Task.ID > 0)
                End Using
            End Sub)
        ' Across both screens exactly two message boxes are expected, both read as "Info".
        Assert.Equal(New String() {"Info", "Info"}, lShown.ToArray())
        Dim oDAL As New DAL_DB_PROJECT(G_ConString)
        Dim dtPhases As DataTable = oDAL.PROJECTPHASES_GetByProjectID(oProject.ID)
        Assert.Equal(New String() {"Priprema", "Izvedba"}, dtPhases.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("PF_NAZIV"))).ToArray())
        Dim dtTasks As DataTable = oDAL.PROJECTTASKS_GetByProjectID(oProject.ID)
        Assert.Equal(1, dtTasks.Rows.Count)
        Assert.Equal("Prijevod 1. dijela", dtTasks.Rows(0)("PT_NAZIV"))
        Assert.Equal(6, CInt(dtTasks.Rows(0)("PT_TASK_PLANED_HOURS")))
        ' The responsible user stored is 1, the logged user set in the constructor.
        Assert.Equal(1, CInt(dtTasks.Rows(0)("PT_USER_ID_ODGOVORAN")))
    End Sub

    ' A task of 6 planned hours with a user planned for 2 of them, opened from its detail (ShowProjectTaskDetail) and
    ' saved with a changed request: the card shows the task's own 6 hours and the task keeps them.
    <Fact>
    Public Sub TaskSavedFromItsDetailKeepsItsOwnPlannedHours()
        Dim oProject As New PROJ_Project With {.Title = "Lektura " & Tag(), .Date_Start = Now.Date, .Date_End = Now.Date.AddDays(10), .UserAssignedID = 1, .IsActive = True, .TYPE_ID = 1}
        oProject.Insert()
        Dim oTask As New PROJ_Task With {.PROJ_ID = oProject.ID, .NASLOV = "Lektura 1. dijela", .KOR_DOD_ID = 1, .PLANED_HOURS = 6, .DATE_PLANED_START = Now.Date, .DATE_PLANED_END = Now.Date.AddDays(5)}
        oTask.Insert()
        Dim oUser As New PROJ_TaskUser With {.TASK_ID = oTask.ID, .USER_ID = 1, .DATE_START = Now.Date, .DATE_STOP = Now.Date.AddDays(5), .PLANED_HOURS = 2}
        oUser.Insert()
        Dim iID As Integer = oTask.ID
        Dim dShown As Decimal = -1
        Dim bChanged As Boolean = False
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                ' The hours are read before Edit, so dShown is the value the card loaded for the
                ' task.
                Assert.Equal(1, WhileOpen(Of frm_PROJ_Task1)(Sub(t)
                                                                 dShown = CType(C(t, "neHours"), NumericUpDown).Value
                                                                 Press(t, "btnEdit")
                                                                 C(t, "txtDescription").Text = "Pravopis i stil"
                                                                 Press(t, "btnSave")
                                                                 t.Close()
                                                             End Sub, Sub() bChanged = ShowProjectTaskDetail(iID)))
            End Sub)
        Assert.Empty(lShown)
        Assert.True(bChanged)
        ' 6 is the task's own planned hours, not the 2 planned for its user.
        Assert.Equal(6D, dShown)
        Assert.Equal("Pravopis i stil", CStr(Scalar("SELECT PT_DESCRIPTION FROM PROJECTTASKS WHERE PT_ID = " & iID)))
        ' After saving only the description, the task still holds 6 planned hours.
        Assert.Equal(6, CInt(Scalar("SELECT PT_TASK_PLANED_HOURS FROM PROJECTTASKS WHERE PT_ID = " & iID)))
    End Sub
End Class
