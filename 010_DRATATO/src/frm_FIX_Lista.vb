' A pick dialog built in code, whose grid source depends on iType: type 1 uses XXX_Get_All_DB,
' type 2 runs the FIX_GET_TABLES stored procedure, and any other value uses FIX_SKLAD_DOK_DATA.
' The constructor fixes the type, the connection string and the single or extended row selection;
' Load fills the grid once. OK and a double click both reach Chose, which writes the three CHOSED
' fields and closes with OK, but only in choose mode. The SqlClient import serves the table list,
' which is read directly instead of through DAL_DB_FIX.
Imports System.Data.SqlClient
''' <summary>
''' Maintenance pick lists on a connection (the program's, or the one given): 1 databases of the
''' server, 2 tables of the database (several may be chosen), 3 warehouse documents
''' (FIX_SKLAD_DOK_DATA). OK returns the active row in CHOSED_ID / CHOSED_NAME and the selected rows
''' in CHOSED_ROWS.
''' </summary>
Public Class frm_FIX_Lista
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only when the active row's first column is numeric, so it usually stays 0 for database
    ''' and table names.
    ''' </summary>
    Public CHOSED_ID As Integer = 0
    Public CHOSED_NAME As String = ""
    ''' <summary>
    ''' Takes grdItems.Selected.Rows as it stands when Chose runs; with bMultiSelect this can hold
    ''' several tables.
    ''' </summary>
    Public CHOSED_ROWS As Infragistics.Win.UltraWinGrid.SelectedRowsCollection
    Private m_Type As Integer
    Private m_ConStr As String
    Private m_ChoseMode As Boolean
    Public WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton

    Public Sub New(bChoseMode As Boolean, iType As Integer, Optional sConStr As String = "", Optional bMultiSelect As Boolean = False)
        m_ChoseMode = bChoseMode
        m_Type = iType
        ' An empty sConStr means the program's own connection G_ConString.
        m_ConStr = If(sConStr = "", G_ConString, sConStr)
        grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid With {.Name = "grdItems", .Dock = DockStyle.Fill}
        ' Extended allows several rows with Ctrl or Shift; Single allows one.
        grdItems.DisplayLayout.Override.SelectTypeRow = If(bMultiSelect, Infragistics.Win.UltraWinGrid.SelectType.Extended, Infragistics.Win.UltraWinGrid.SelectType.Single)
        ' A click on any cell selects the whole row, so Selected.Rows follows what the user
        ' clicks.
        grdItems.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Dim pan As New Panel With {.Dock = DockStyle.Bottom, .Height = 40}
        btnOK = New Infragistics.Win.Misc.UltraButton With {.Name = "btnOK", .Text = "Odaberi", .Location = New Point(8, 5), .Size = New Size(96, 30), .Visible = bChoseMode}
        btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New Point(112, 5), .Size = New Size(96, 30)}
        pan.Controls.AddRange(New Control() {btnOK, btnClose})
        Controls.AddRange(New Control() {grdItems, pan})
        ClientSize = New Size(520, 460)
        StartPosition = FormStartPosition.CenterParent
        KeyPreview = True
        ' The index is clamped to 0..3. iType 0 or less gives an empty title and 5 gives
        ' "Skladišni dokumenti", matching Load's Case Else, which covers every type except 1 and
        ' 2.
        Text = {"", "Baze podataka", "Tablice", "Skladišni dokumenti"}(Math.Max(0, Math.Min(3, iType)))
    End Sub

    Private Sub frm_FIX_Lista_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Select Case m_Type
                Case 1 : grdItems.DataSource = New DAL_DB_FIX(m_ConStr).XXX_Get_All_DB()
                Case 2
                    Dim dt As New DataTable
                    ' Using disposes the command and the connection. SqlDataAdapter.Fill opens a
                    ' closed connection itself and closes it again.
                    Using con As New SqlConnection(m_ConStr), cmd As New SqlCommand("FIX_GET_TABLES", con) With {.CommandType = CommandType.StoredProcedure}
                        Call New SqlDataAdapter(cmd).Fill(dt)
                    End Using
                    grdItems.DataSource = dt
                Case Else : grdItems.DataSource = New DAL_DB_FIX(m_ConStr).FIX_SKLAD_DOK_DATA()
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Chose()
        If Not m_ChoseMode OrElse grdItems.ActiveRow Is Nothing Then Exit Sub
        Dim dr As DataRowView = CType(grdItems.ActiveRow.ListObject, DataRowView)
        ' The name comes from "name" for type 1, "TABLE_NAME" for type 2, or else from the first
        ' column of the row's table.
        CHOSED_NAME = CStr(dr(If(m_Type = 1, "name", If(m_Type = 2, "TABLE_NAME", dr.Row.Table.Columns(0).ColumnName))))
        ' Only a numeric first value becomes the id: "12" gives 12, while a text name leaves
        ' CHOSED_ID unchanged.
        If IsNumeric(dr(0)) Then CHOSED_ID = CInt(dr(0))
        CHOSED_ROWS = grdItems.Selected.Rows
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Chose()
    End Sub

    Private Sub grdItems_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        Chose()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

End Class
