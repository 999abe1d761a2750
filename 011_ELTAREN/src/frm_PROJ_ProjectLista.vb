Imports Infragistics.Win

''' <summary>
''' The projects the logged user may see (DAL_DB_PROJECT.PROJECTS_GetByFILTER; a user other than an administrator
''' gets those he is responsible for or assigned to), found by number, name or partner. "Otvori"
''' opens the chosen project's card (ShowProjectDetail) and reads the list again.
''' </summary>
Public Class frm_PROJ_ProjectLista

    Public Sub New()
        InitializeComponent()
        FinishLayout()
        SetData()
    End Sub

    Private Sub SetData()
        Dim oFilter As New BASE_FILTER
        If Not G_Korisnik_Logged.IsAdmin Then oFilter.KorisnikID = G_Korisnik_Logged.ID
        Try
            SetView(New DAL_DB_PROJECT(G_ConString).PROJECTS_GetByFILTER(oFilter))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Protected Overrides Function FindFilter(ByVal sFind As String) As String
        Return "PROJ_LABEL LIKE '%" & sFind & "%' OR PROJ_NAZIV LIKE '%" & sFind & "%' OR CompanyName LIKE '%" & sFind & "%'"
    End Function

    Protected Overrides Function TotalText() As String
        Return "Projekata: " & m_dvImput.Count
    End Function

    Protected Overrides Sub SetColumns()
        GridSettingsColumns(grdItems, "PROJ_LABEL", "Broj", 70, 0, HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "PROJ_NAZIV", "Naziv", 220, 1, HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "CompanyName", "Partner", 160, 2, HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "PROJ_START", "Početak", 90, 3, HAlign.Left, "dd.MM.yyyy")
        GridSettingsColumns(grdItems, "PROJ_END", "Kraj", 90, 4, HAlign.Left, "dd.MM.yyyy")
        GridSettingsColumns(grdItems, "UserAssigned", "Odgovoran", 130, 5, HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "PROJECT_STATUS", "Status", 100, 6, HAlign.Left, Nothing)
    End Sub

    Private Sub btnDetail_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDetail.Click
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        ShowProjectDetail(CInt(GetValue(grdItems.ActiveRow, "PROJ_ID")))
        SetData()
    End Sub

End Class
