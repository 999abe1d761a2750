' Lists resources in a grid over a DataView whose RowFilter is rebuilt from the type, the company
' and the search text. SetData reads the whole table and then calls SetFilter, while SetFilter
' only rewrites the view, so typing in the search box never reads the database again. Enter, OK
' and double-click all go through btnOK_Click, which returns only in picker mode.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Resources (vehicles, rooms, devices: RES_RESOURCES_GetAll), active ones only. iTip above 0 keeps the resources
''' of that type (the resource type's class where the rows carry it, e.g. 1 for the vehicles of travel orders),
''' iCompanyID above 0 those of that company (sCompanyName goes into the title). As a picker OK gives
''' CHOSED_ID / CHOSED_NAME.
''' </summary>
Public Class frm_ResourceLista

    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""

    Private m_IsChoseForm As Boolean
    Private m_Tip As Integer
    Private m_CompanyID As Integer
    ''' <summary>
    ''' Wraps the last loaded table; it is Nothing until SetData succeeds, which SetFilter checks
    ''' before it does anything.
    ''' </summary>
    Private m_dvImput As DataView

    Public Sub New(ByVal bIsChoseForm As Boolean, ByVal iTip As Integer, ByVal iCompanyID As Integer, ByVal sCompanyName As String)
        InitializeComponent()
        m_IsChoseForm = bIsChoseForm
        m_Tip = iTip
        m_CompanyID = iCompanyID
        btnOK.Visible = bIsChoseForm
        If Not bIsChoseForm Then btnCANCEL.Text = "Zatvori"
        If iCompanyID > 0 AndAlso sCompanyName <> "" Then Me.Text = "Resursi - " & sCompanyName
        ' Runs before the form is shown, while txtFind is still empty, so only the active, type
        ' and company terms apply at first.
        SetData()
    End Sub

    Private Sub SetData()
        Try
            Dim oDAL As New DAL_DB_RESOURCE(G_ConString)
            m_dvImput = New DataView(oDAL.BASE_RESOURCES_GetAll())
            grdItems.DataSource = m_dvImput
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub SetFilter()
        If m_dvImput Is Nothing Then Exit Sub
        Dim oCols As DataColumnCollection = m_dvImput.Table.Columns
        Dim oTerms As New List(Of String)
        ' Keeps rows whose RES_ACTIVE converts to 1 or is null; converting to Int32 lets a boolean
        ' column compare as 1 or 0.
        If oCols.Contains("RES_ACTIVE") Then oTerms.Add("ISNULL(CONVERT(RES_ACTIVE, 'System.Int32'), 1) = 1")
        ' The type is matched on RT_CLASS_ID when the table has it, otherwise on RES_TIP_ID; m_Tip
        ' 1 gives "RT_CLASS_ID = 1".
        If m_Tip > 0 Then oTerms.Add(If(oCols.Contains("RT_CLASS_ID"), "RT_CLASS_ID", "RES_TIP_ID") & " = " & m_Tip.ToString)
        ' The company term is dropped silently when the column is missing, so every company's
        ' resources are shown.
        If m_CompanyID > 0 AndAlso oCols.Contains("RES_COMPANY_ID") Then oTerms.Add("RES_COMPANY_ID = " & m_CompanyID.ToString)
        ' Quotes are doubled and brackets and wildcards are enclosed, so typed text matches
        ' literally; "50%" becomes "50[%]".
        Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        If sFind <> "" Then oTerms.Add("RES_NAZIV LIKE '%" & sFind & "%'")
        ' No terms give an empty string, which clears the filter.
        m_dvImput.RowFilter = String.Join(" AND ", oTerms)
        ' A first row is activated so that Enter and OK have a row to take after filtering.
        If grdItems.Rows.Count > 0 AndAlso grdItems.ActiveRow Is Nothing Then grdItems.Rows(0).Activate()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "RES_NAZIV", "Resurs", 200, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "Kontakt", "Kontakt", 150, 1, HAlign.Left, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' In list mode OK, Enter and double-click end here, so nothing is returned.
        If grdItems.ActiveRow Is Nothing OrElse Not m_IsChoseForm Then Exit Sub
        CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "RES_ID"))
        CHOSED_NAME = GetStringValue(grdItems.ActiveRow, "RES_NAZIV")
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtFind.KeyDown, grdItems.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnOK_Click(Nothing, Nothing)
            e.Handled = True
        ElseIf e.KeyCode = Keys.Down AndAlso sender Is txtFind Then
            grdItems.Focus()
            grdItems.PerformAction(UltraGridAction.NextRow)
            e.Handled = True
        End If
    End Sub

    ''' <summary>A picker takes the row; the list opens the resource's card (ShowResourseDetail) and shows it again.</summary>
    Private Sub grdItems_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.DoubleClick
        If m_IsChoseForm Then
            btnOK_Click(Nothing, Nothing)
        ElseIf grdItems.ActiveRow IsNot Nothing Then
            ShowResourseDetail(CInt(GetValue(grdItems.ActiveRow, "RES_ID")))
            ' The whole table is read again because the card may have saved changes; the search
            ' text survives, since SetFilter reads txtFind again.
            SetData()
        End If
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
        ' Focus starts in the search box, so typing filters at once.
        Me.ActiveControl = txtFind
    End Sub

End Class
