' Shows payment devices in a grid bound to a DataView and filters them in memory by the search
' text. The same list serves as a picker or as a maintenance list. The constructor's mode flag
' decides what OK, Enter and double-click do: in picker mode they copy the active row into the
' CHOSED_ fields and close with OK; otherwise they open the device card. Adding or editing reloads
' the list through SetData only when the card reports a change. The optional premises limits both
' the query and the premises preset on a new device.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Payment devices of the fiscalisation with their premises (BASE_NAPLATNIUREDJAJ_GetAll), those of
''' oPoslovniProstor only when one is given. As a picker (bIsChoseForm) OK gives the device and its premises
''' (CHOSED_NU_ID / CHOSED_OZNAKA_NU, CHOSED_PP_ID / CHOSED_OZNAKA_PP); otherwise the list opens the device card.
''' </summary>
Public Class frm_FIS_NaplatniUredjajLista

    ''' <summary>
    ''' These four are filled only when OK is accepted in picker mode. Otherwise they keep 0 and "".
    ''' </summary>
    Public CHOSED_NU_ID As Integer
    Public CHOSED_OZNAKA_NU As String = ""
    Public CHOSED_PP_ID As Integer
    Public CHOSED_OZNAKA_PP As String = ""

    Private m_IsChoseForm As Boolean
    Private m_dvImput As DataView
    ''' <summary>
    ''' Nothing lists the devices of every premises.
    ''' </summary>
    Private m_PoslovniProstor As FIS_PoslovniProstor

    Public Sub New(ByVal bIsChoseForm As Boolean, ByVal oPoslovniProstor As FIS_PoslovniProstor)
        InitializeComponent()
        m_IsChoseForm = bIsChoseForm
        m_PoslovniProstor = oPoslovniProstor
        btnOK.Visible = bIsChoseForm
        If Not bIsChoseForm Then btnCANCEL.Text = "Zatvori"
        SetData()
    End Sub

    Private Sub SetData()
        Try
            Dim oDAL As New DAL_DB_FINANCE(G_ConString)
            ' Without a premises the query gets 0. Otherwise the ID goes through Val, so text that
            ' does not read as a number also yields 0.
            m_dvImput = New DataView(oDAL.BASE_NAPLATNIUREDJAJ_GetAll(If(m_PoslovniProstor Is Nothing, 0, CInt(Val(m_PoslovniProstor.ID)))))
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
        m_dvImput.RowFilter = If(sFind = "", "", "NU_NAME LIKE '%" & sFind & "%' OR PP_OZNAKA LIKE '%" & sFind & "%'")
        ' After filtering, the first row is activated when none is active, so Enter picks a row
        ' without a click.
        If grdItems.Rows.Count > 0 AndAlso grdItems.ActiveRow Is Nothing Then grdItems.Rows(0).Activate()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "NU_NAME", "Oznaka uređaja", 120, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "PP_OZNAKA", "Poslovni prostor", 120, 1, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "NU_AUTO_POLOG", "Automatski polog", 100, 2, HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdItems, "NU_ACTIVE", "Aktivan", 50, 3, HAlign.Center, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        ' Outside picker mode, OK acts as Edit.
        If Not m_IsChoseForm Then
            btnEdit_Click(Nothing, Nothing)
            Exit Sub
        End If
        CHOSED_NU_ID = CInt(GetValue(grdItems.ActiveRow, "NU_ID"))
        CHOSED_OZNAKA_NU = GetStringValue(grdItems.ActiveRow, "NU_NAME")
        ' Unlike NU_ID, the premises ID goes through Val, so a value that does not read as a
        ' number gives 0 instead of a cast error.
        CHOSED_PP_ID = CInt(Val(GetValue(grdItems.ActiveRow, "NU_PP_ID")))
        CHOSED_OZNAKA_PP = GetStringValue(grdItems.ActiveRow, "PP_OZNAKA")
        ' Setting DialogResult closes the modal dialog with OK.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNew.Click
        Try
            Dim oObj As New FIS_NaplatniUredjaj()
            ' A new device starts active. When the list is limited to a premises, the device
            ' already belongs to it, so the card's premises check passes without using the picker.
            oObj.IS_ACTIVE = True
            If m_PoslovniProstor IsNot Nothing Then
                oObj.POSLOVNI_PROSTOR_ID = CInt(Val(m_PoslovniProstor.ID))
                oObj.POSLOVNI_PROSTOR = m_PoslovniProstor.v_oznaka_poslovnog_prostora
            End If
            Dim frm As New frm_FIS_NaplatniUredjaj
            frm.LoadData(oObj)
            frm.ShowDialog()
            ' The list is reloaded only when the card stored the device.
            If frm.ISChanged Then SetData()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEdit.Click
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        ' The list is reloaded only when ShowNaplatniUredjaj returns True.
        If ShowNaplatniUredjaj(CInt(GetValue(grdItems.ActiveRow, "NU_ID"))) Then SetData()
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    ''' <summary>
    ''' Shared by the search box and the grid. Enter acts as OK in both. Down works only from the
    ''' search box: it moves focus into the grid and to the next row.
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
