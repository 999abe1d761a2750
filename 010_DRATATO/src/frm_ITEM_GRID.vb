''' <summary>
''' Shows a table the caller has prepared (iGridType names the caller's kind of table) in a grid.
''' Unless bReadOnly, the cells can be edited and rows removed. OK hands back M_DT: the rows the
''' user selected, or all rows when none is selected, with the edits; CHOSED_ID is the first
''' column of the active row. The further switches of the callers' grid kinds are accepted; every
''' kind shows all its columns.
''' </summary>
Public Class frm_ITEM_GRID

    Public Enum FORM_MODE
        Lager_Artikli = 1000
    End Enum

    Public M_DT As DataTable
    Public CHOSED_ID As Integer

    Private m_GridType As Integer
    Private m_bReadOnly As Boolean

    Public Sub New(ByVal iGridType As Integer, ByVal oDT As DataTable, Optional ByVal bReadOnly As Boolean = True, Optional ByVal bMultiSelect As Boolean = False,
                   Optional ByVal oArgument As Object = Nothing, Optional ByVal bOption1 As Boolean = False, Optional ByVal bOption2 As Boolean = False,
                   Optional ByVal bOption3 As Boolean = False, Optional ByVal bOption4 As Boolean = False)
        InitializeComponent()
        m_GridType = iGridType
        m_bReadOnly = bReadOnly
        M_DT = If(oDT, New DataTable)
        lblTitle.Text = If(M_DT.TableName <> "", M_DT.TableName, "Stavke")
        cbSelectAll.Visible = bMultiSelect
        btnDelete.Visible = Not bReadOnly
        grdItems.DisplayLayout.Override.SelectTypeRow = If(bMultiSelect, Infragistics.Win.UltraWinGrid.SelectType.Extended, Infragistics.Win.UltraWinGrid.SelectType.Single)
        grdItems.DataSource = M_DT
        lblCount.Text = CStr(M_DT.Rows.Count)
    End Sub

    Private Sub frm_ITEM_GRID_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pan1.BackColor = Var_Color_PanelBackground
        txtFind.Visible = False
        ' The grid selects its first row as it opens; OK takes every row unless the user selects some.
        For Each oRow As Infragistics.Win.UltraWinGrid.UltraGridRow In grdItems.Rows
            oRow.Selected = False
        Next
    End Sub

    Private Sub btnChose_Click(sender As Object, e As EventArgs) Handles btnChose.Click
        If grdItems.ActiveRow IsNot Nothing AndAlso M_DT.Columns.Count > 0 Then
            Dim oVal As Object = GetValue(grdItems.ActiveRow, M_DT.Columns(0).ColumnName)
            If oVal IsNot Nothing AndAlso IsNumeric(oVal) Then CHOSED_ID = CInt(oVal)
        End If
        If grdItems.Selected.Rows.Count > 0 Then
            Dim dtSel As DataTable = M_DT.Clone()
            For Each oRow As Infragistics.Win.UltraWinGrid.UltraGridRow In grdItems.Selected.Rows
                dtSel.ImportRow(M_DT.DefaultView(oRow.Index).Row)
            Next
            M_DT = dtSel
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        grdItems.ActiveRow.Delete(False)
        M_DT.AcceptChanges()
        grdItems.DataSource = M_DT
        lblCount.Text = CStr(M_DT.Rows.Count)
    End Sub

    Private Sub btnExportExcel_Click(sender As Object, e As EventArgs) Handles btnExportExcel.Click
        Using dlg As New SaveFileDialog
            dlg.Filter = "Excel (*.xlsx)|*.xlsx"
            dlg.FileName = "Stavke.xlsx"
            If dlg.ShowDialog() = DialogResult.OK Then
                Dim exp As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                exp.Export(grdItems, dlg.FileName)
            End If
        End Using
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cbSelectAll_CheckedChanged(sender As Object, e As EventArgs) Handles cbSelectAll.CheckedChanged
        For Each oRow As Infragistics.Win.UltraWinGrid.UltraGridRow In grdItems.Rows
            oRow.Selected = cbSelectAll.Checked
        Next
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        GridSettingsColors(grdItems, False)
        For Each oCol As Infragistics.Win.UltraWinGrid.UltraGridColumn In e.Layout.Bands(0).Columns
            oCol.CellActivation = If(m_bReadOnly, Infragistics.Win.UltraWinGrid.Activation.NoEdit, Infragistics.Win.UltraWinGrid.Activation.AllowEdit)
        Next
    End Sub
End Class
