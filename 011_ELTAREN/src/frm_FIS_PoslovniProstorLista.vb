' Shows the business premises in a grid bound to a DataView and filters them in memory by marking
' or name. A constructor flag makes the list either a picker or a maintenance list. In picker
' mode, OK, Enter and double-click copy the active row into CHOSED_ID and CHOSED_NAME and close
' with OK; otherwise the same actions open the premises card. Creating or editing a premises
' reloads the list through SetData only when the card reports a change.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Business premises of the fiscalisation (FIN_POSLOVNIPROSTOR_GetAll). As a picker (bIsChoseForm) OK gives
''' CHOSED_ID / CHOSED_NAME (the premises' marking, PP_OZNAKA); otherwise the list opens the premises card
''' for a new one or the chosen one.
''' </summary>
Public Class frm_FIS_PoslovniProstorLista

    ''' <summary>
    ''' Both are filled only when OK is accepted in picker mode. Otherwise they keep 0 and "".
    ''' </summary>
    Public CHOSED_ID As Integer
    ''' <summary>
    ''' frm_FIS_NaplatniUredjaj copies this into the device and shows it in its premises field.
    ''' </summary>
    Public CHOSED_NAME As String = ""

    Private m_IsChoseForm As Boolean
    ''' <summary>
    ''' Stays Nothing if the first load throws, which SetFilter checks before touching it.
    ''' </summary>
    Private m_dvImput As DataView

    Public Sub New(ByVal bIsChoseForm As Boolean)
        InitializeComponent()
        m_IsChoseForm = bIsChoseForm
        btnOK.Visible = bIsChoseForm
        If Not bIsChoseForm Then btnCANCEL.Text = "Zatvori"
        SetData()
    End Sub

    Private Sub SetData()
        Try
            Dim oDAL As New DAL_DB_FINANCE(G_ConString)
            ' The query takes no argument. The list narrows only by search text.
            m_dvImput = New DataView(oDAL.FIN_POSLOVNIPROSTOR_GetAll())
            grdItems.DataSource = m_dvImput
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub SetFilter()
        If m_dvImput Is Nothing Then Exit Sub
        ' Escaped for a DataView LIKE expression: quotes are doubled, and [, * and % are bracketed
        ' so they match literally.
        Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        m_dvImput.RowFilter = If(sFind = "", "", "PP_OZNAKA LIKE '%" & sFind & "%' OR PP_NAZIV LIKE '%" & sFind & "%'")
        ' The first row is activated when none is active, so Enter or OK works right after typing.
        If grdItems.Rows.Count > 0 AndAlso grdItems.ActiveRow Is Nothing Then grdItems.Rows(0).Activate()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "PP_OZNAKA", "Oznaka", 80, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "PP_NAZIV", "Naziv", 160, 1, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "PP_ADR_ULICA", "Ulica", 120, 2, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "PP_ADR_NASELJE", "Naselje", 100, 3, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "PP_ACTIVE", "Aktivan", 50, 4, HAlign.Center, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        ' Outside picker mode, OK opens the chosen premises for editing instead.
        If Not m_IsChoseForm Then
            btnEdit_Click(Nothing, Nothing)
            Exit Sub
        End If
        CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "PP_ID"))
        CHOSED_NAME = GetStringValue(grdItems.ActiveRow, "PP_OZNAKA")
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNew.Click
        Try
            Dim oObj As New FIS_PoslovniProstor()
            ' A new premises starts active and goes through the same card as an edit.
            oObj.IS_ACTIVE = True
            Dim frm As New frm_FIS_PoslovniProstor
            frm.LoadData(oObj)
            frm.ShowDialog()
            ' The list is reloaded only when the card stored the premises.
            If frm.ISChanged Then SetData()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEdit.Click
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        ' The list is reloaded only when ShowPoslovniProstor returns True.
        If ShowPoslovniProstor(CInt(GetValue(grdItems.ActiveRow, "PP_ID"))) Then SetData()
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    ''' <summary>
    ''' Shared by the search box and the grid. Enter acts as OK in both. Down works only from the
    ''' search box, moving focus into the grid and to the next row.
    ''' </summary>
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

    ''' <summary>
    ''' A double-click goes through OK, so it picks in picker mode and edits otherwise.
    ''' </summary>
    Private Sub grdItems_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.DoubleClick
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
