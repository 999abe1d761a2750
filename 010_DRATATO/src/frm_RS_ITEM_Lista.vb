''' <summary>
''' The work-hours entries of a filter (user, dates, type) from RADNI_SATI_GetBy_FILTER; a double
''' click opens the entry (Show_RS_Item_Detail) and bIsChanged tells the caller to reload.
''' </summary>
Public Class frm_RS_ITEM_Lista
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Becomes True only when the detail form reports a change, and stays True after later reloads.
    ''' </summary>
    Public bIsChanged As Boolean = False
    Private m_Filter As BASE_FILTER
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton

    Public Sub New(oFilter As BASE_FILTER)
        m_Filter = oFilter
        grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid With {.Name = "grdItems", .Dock = DockStyle.Fill}
        Dim pan As New Panel With {.Dock = DockStyle.Bottom, .Height = 40}
        btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New Point(8, 5), .Size = New Size(96, 30)}
        pan.Controls.Add(btnClose)
        ' The grid comes first in the collection, so the bottom panel is docked first and the
        ' filling grid takes only the space left.
        Controls.AddRange(New Control() {grdItems, pan})
        ClientSize = New Size(760, 460)
        StartPosition = FormStartPosition.CenterParent
        ' KeyPreview lets frm_KeyDown see Escape even while the grid has focus.
        KeyPreview = True
        Text = "Radni sati - " & oFilter.Korisnik
        ' Loaded in the constructor, so a load error is shown before the form appears and leaves
        ' the grid empty.
        LoadItems()
    End Sub

    Private Sub LoadItems()
        Try
            grdItems.DataSource = New DAL_DB_BASE_MODUL(G_ConString).RADNI_SATI_GetBy_FILTER(m_Filter)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub grdItems_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        ' Only a True result marks the list changed and rebinds the grid from the same filter; any
        ' other result leaves both as they were.
        If Show_RS_Item_Detail(CInt(GetValue(grdItems.ActiveRow, "RS_ID")), 1) Then
            bIsChanged = True
            LoadItems()
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

End Class
