' Shows the root equipment list in a grid bound to one DataView and narrows it by a name substring
' as the user types. The constructor loads the data once and applies the first filter. Each later
' text change only rewrites that view's RowFilter, so the list is never reloaded. In chooser mode,
' OK or a double-click copies the active row's ID and name into the public fields and closes with
' OK.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Main equipment (vessels: the root equipments, EQUIPMENT_GetRootEquipments); the search box filters
''' the names. As a chose form OK gives CHOSED_ID (EQ_ID, a Guid) and CHOSED_NAME (EQUIPMENT_NAME).
''' </summary>
Public Class frm_SER_EQ_VESSEL_LIST

    Public CHOSED_ID As Guid
    Public CHOSED_NAME As String = ""

    ''' <summary>
    ''' Set once by the constructor; btnOK_Click refuses to return a choice when it is False.
    ''' </summary>
    Private m_IsChoseForm As Boolean
    ''' <summary>
    ''' The grid's data source; SetFilter changes its RowFilter instead of rebinding the grid.
    ''' </summary>
    Private m_dvImput As DataView

    Public Sub New(ByVal bIsChoseForm As Boolean)
        InitializeComponent()
        m_IsChoseForm = bIsChoseForm
        btnOK.Visible = bIsChoseForm
        ' Without chooser mode the form is only a viewer, so the cancel button becomes the close
        ' button.
        If Not bIsChoseForm Then btnCANCEL.Text = "Zatvori"
        Try
            Dim oDAL As New DAL_DB_SERVIS(G_ConString)
            m_dvImput = New DataView(oDAL.EQUIPMENT_GetRootEquipments().Tables(0))
            grdItems.DataSource = m_dvImput
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub SetFilter()
        If m_dvImput Is Nothing OrElse Not m_dvImput.Table.Columns.Contains("EQUIPMENT_NAME") Then Exit Sub
        ' Quotes are doubled and the LIKE wildcards are bracketed, so typed text matches
        ' literally; for example "50%" becomes "50[%]".
        Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        ' An empty search clears the filter and shows every row.
        m_dvImput.RowFilter = If(sFind = "", "", "EQUIPMENT_NAME LIKE '%" & sFind & "%'")
        ' After filtering, the first visible row is activated if none is active, so OK has a row
        ' to return.
        If grdItems.Rows.Count > 0 AndAlso grdItems.ActiveRow Is Nothing Then grdItems.Rows(0).Activate()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "EQUIPMENT_NAME", "Naziv", 300, 0, HAlign.Left, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' Also stops the double-click path when the form is not a chooser.
        If grdItems.ActiveRow Is Nothing OrElse Not m_IsChoseForm Then Exit Sub
        CHOSED_ID = CType(GetValue(grdItems.ActiveRow, "EQ_ID"), Guid)
        CHOSED_NAME = GetStringValue(grdItems.ActiveRow, "EQUIPMENT_NAME")
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    Private Sub grdItems_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.DoubleClick
        ' Double-click reuses the OK logic with its guards, so the handler must not read sender or
        ' e.
        btnOK_Click(Nothing, Nothing)
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
        Me.ActiveControl = txtFind
    End Sub

End Class
