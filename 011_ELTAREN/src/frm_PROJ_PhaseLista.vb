' Each change goes through PROJ_Faza and is followed by SetData, which rereads the full phase list
' for m_ProjectID; after add or rename it reselects the touched phase by its PF_ID.
Imports Infragistics.Win

''' <summary>
''' Phases of a project (PM_PROJECTPHASES_GetByProjectID). "Dodaj" adds a phase named in the text box,
''' "Preimenuj" gives the chosen phase that name, "Obriši" deletes it (PROJ_Faza); an empty name is refused.
''' </summary>
Public Class frm_PROJ_PhaseLista

    ''' <summary>
    ''' Set once in the constructor; every reload and every new phase uses it.
    ''' </summary>
    Private m_ProjectID As Integer

    Public Sub New(ByVal iProjectID As Integer)
        InitializeComponent()
        FinishLayout()
        m_ProjectID = iProjectID
        SetData()
    End Sub

    ''' <summary>
    ''' Replaces the grid's data source, so the old rows and active row are gone; a positive
    ''' iSelectID reselects that phase, while 0 leaves none chosen, as after a delete.
    ''' </summary>
    Private Sub SetData(Optional ByVal iSelectID As Integer = 0)
        Try
            grdItems.DataSource = New DAL_DB_PROJECT(G_ConString).PROJECTPHASES_GetByProjectID(m_ProjectID)
            If iSelectID > 0 Then GridRowSelect(grdItems, iSelectID, "PF_ID")
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A name of only spaces counts as empty, since it is trimmed first.
    ''' </summary>
    Private Function NameOK() As Boolean
        If txtNaziv.Text.Trim = "" Then
            MessageBox.Show("Unesite naziv faze!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Return True
    End Function

    Protected Overrides Sub SetColumns()
        GridSettingsColumns(grdItems, "PF_NAZIV", "Faza", 300, 0, HAlign.Left, Nothing)
    End Sub

    Private Sub grdItems_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.AfterRowActivate
        ' Copies the chosen phase's name into the text box, so Rename starts from the current name
        ' and Add would reuse it unless edited.
        If grdItems.ActiveRow IsNot Nothing Then txtNaziv.Text = GetStringValue(grdItems.ActiveRow, "PF_NAZIV")
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        If Not NameOK() Then Exit Sub
        Try
            Dim oFaza As New PROJ_Faza With {.PROJ_ID = m_ProjectID, .NAZIV = txtNaziv.Text.Trim}
            oFaza.Insert()
            SetData(oFaza.ID)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRename_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRename.Click
        ' A chosen row and a valid name are both needed; OrElse checks the row first, so no name
        ' message appears when nothing is selected.
        If grdItems.ActiveRow Is Nothing OrElse Not NameOK() Then Exit Sub
        Try
            Dim oFaza As New PROJ_Faza(CInt(GetValue(grdItems.ActiveRow, "PF_ID")))
            oFaza.NAZIV = txtNaziv.Text.Trim
            oFaza.Update()
            SetData(oFaza.ID)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        If MessageBox.Show("Obrisati odabranu fazu?", "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then Exit Sub
        Try
            ' Only the ID is set before Delete; the phase is not loaded first.
            Dim oFaza As New PROJ_Faza With {.ID = CInt(GetValue(grdItems.ActiveRow, "PF_ID"))}
            oFaza.Delete()
            SetData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.ActiveControl = txtNaziv
    End Sub

End Class
