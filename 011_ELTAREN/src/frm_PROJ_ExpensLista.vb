Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Expenses of a project (iProjectID above 0: PM_PROJECTTASKEXPENSES_GetByProjectID) or of one task
''' (oTask: PM_PROJECTTASKEXPENSES_GetByTaskID), with the netto / tax / paid totals of the rows shown.
''' "Obriši" deletes the chosen expense (PROJ_Expense.Delete) unless it is approved.
''' </summary>
Public Class frm_PROJ_ExpensLista

    Private m_ProjectID As Integer
    Private m_Task As PROJ_Task
    Private m_dvImput As DataView

    Public Sub New(ByVal iProjectID As Integer, ByVal oTask As PROJ_Task)
        InitializeComponent()
        m_ProjectID = iProjectID
        m_Task = oTask
        btnOK.Visible = False
        btnCANCEL.Text = "Zatvori"
        If oTask IsNot Nothing Then Me.Text = "Rashodi - " & oTask.NASLOV
        SetData()
    End Sub

    Private Sub SetData()
        Try
            Dim oDAL As New DAL_DB_PROJECT(G_ConString)
            m_dvImput = New DataView(If(m_Task IsNot Nothing, oDAL.PROJECTTASKEXPENSES_GetByTaskID(m_Task.ID), oDAL.PROJECTTASKEXPENSES_GetByProjectID(m_ProjectID)))
            grdItems.DataSource = m_dvImput
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub SetFilter()
        If m_dvImput Is Nothing Then Exit Sub
        Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        m_dvImput.RowFilter = If(sFind = "", "", "PTE_NAME LIKE '%" & sFind & "%' OR CompanyName LIKE '%" & sFind & "%'")
        Dim dNetto, dTax, dPaid As Double
        For Each oRow As DataRowView In m_dvImput
            dNetto += CDbl(If(IsDBNull(oRow("PTE_PRICE_NETTO")), 0, oRow("PTE_PRICE_NETTO")))
            dTax += CDbl(If(IsDBNull(oRow("PTE_PRICE_TAX")), 0, oRow("PTE_PRICE_TAX")))
            dPaid += CDbl(If(IsDBNull(oRow("PTE_PRICE_PAYD")), 0, oRow("PTE_PRICE_PAYD")))
        Next
        lblTotal.Text = "Neto: " & dNetto.ToString("N2") & "  Porez: " & dTax.ToString("N2") & "  Plaćeno: " & dPaid.ToString("N2")
        If grdItems.Rows.Count > 0 AndAlso grdItems.ActiveRow Is Nothing Then grdItems.Rows(0).Activate()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            For Each oCol As UltraGridColumn In e.Layout.Bands(0).Columns
                oCol.Hidden = True
            Next
            GridSettingsColumns(grdItems, "PTE_DATE", "Datum", 90, 0, HAlign.Left, "dd.MM.yyyy")
            GridSettingsColumns(grdItems, "PT_NAZIV", "Zadatak", 150, 1, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "PTE_NAME", "Naziv", 180, 2, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "CompanyName", "Partner", 160, 3, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "PTE_PRICE_NETTO", "Neto", 90, 4, HAlign.Right, "N2")
            GridSettingsColumns(grdItems, "PTE_PRICE_TAX", "Porez", 80, 5, HAlign.Right, "N2")
            GridSettingsColumns(grdItems, "PTE_PRICE_PAYD", "Plaćeno", 90, 6, HAlign.Right, "N2")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        Try
            Dim oExpense As New PROJ_Expense(CInt(GetValue(grdItems.ActiveRow, "PTE_ID")))
            If oExpense.ODOBRENO Then
                MessageBox.Show("Odobreni rashod se ne može brisati!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If MessageBox.Show("Obrisati odabrani rashod?", "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then Exit Sub
            oExpense.Delete()
            SetData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
        Me.ActiveControl = txtFind
    End Sub

End Class
