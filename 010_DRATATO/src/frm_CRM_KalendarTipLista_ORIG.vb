''' <summary>
''' Calendar event types (KALENDAR_TIPOVI). In choose mode a double click or OK returns the type in
''' CHOSED_ID / CHOSED_NAME with DialogResult.OK; "Novo" adds a type.
''' </summary>
Public Class frm_CRM_KalendarTipLista_ORIG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CHOSED_ID stays 0 and CHOSED_NAME stays empty until Chose runs. A caller should check for
    ''' DialogResult.OK before reading them.
    ''' </summary>
    Public CHOSED_ID As Integer = 0
    Public CHOSED_NAME As String = ""
    ''' <summary>
    ''' Set once in the constructor. It hides btnOK and makes Chose return at once, so outside
    ''' choose mode a double click, Enter or OK does nothing.
    ''' </summary>
    Private m_ChoseMode As Boolean
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnNew As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton

    Public Sub New(bChoseMode As Boolean)
        m_ChoseMode = bChoseMode
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Dock = DockStyle.Fill}
        Dim pan As New Panel With {.Dock = DockStyle.Bottom, .Height = 40}
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "Odaberi", .Location = New Point(8, 5), .Size = New Size(96, 30), .Visible = bChoseMode}
        Me.btnNew = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnNew", .Text = "Novo", .Location = New Point(112, 5), .Size = New Size(96, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Zatvori", .Location = New Point(216, 5), .Size = New Size(96, 30)}
        pan.Controls.AddRange(New Control() {btnOK, btnNew, btnClose})
        Me.Controls.AddRange(New Control() {grdItems, pan})
        Me.ClientSize = New Size(420, 420)
        Me.StartPosition = FormStartPosition.CenterParent
        ' KeyPreview lets frm_KeyDown see Escape and Enter even while the grid has the focus.
        Me.KeyPreview = True
        Me.Text = "Vrste događaja"
        ' The types are read in the constructor, so the grid is filled before the form is shown. A
        ' load error shows its message box during construction.
        LoadItems()
    End Sub

    Private Sub LoadItems()
        Try
            grdItems.DataSource = New DAL_DB_KALENDAR(G_ConString).KALENDAR_TIPOVI_GetAll()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Chose()
        ' Choosing needs both choose mode and an active row; a click on an empty grid changes
        ' nothing.
        If Not m_ChoseMode OrElse grdItems.ActiveRow Is Nothing Then Exit Sub
        CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "KT_ID"))
        CHOSED_NAME = CStr(GetValue(grdItems.ActiveRow, "KT_NAME"))
        ' With DialogResult set to OK, the caller's ShowDialog returns OK and the two CHOSED
        ' fields are filled.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Chose()
    End Sub

    Private Sub grdItems_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        Chose()
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Try
            ' The positional arguments mean: empty start text, multi-line, the caption, at most 50
            ' characters, no password mask, editable, caret at the end instead of select-all.
            Dim frm As New frm_HELP_EditTxt_ORIG("", True, "Nova vrsta događaja", 50, False, True, False)
            ' A name that is blank after Trim is ignored, even after OK, so no empty type is
            ' inserted.
            If frm.ShowDialog = DialogResult.OK AndAlso frm.txtIMPUT.Text.Trim <> "" Then
                Dim oTip As New CRM_KalendarTip
                oTip.NAZIV = frm.txtIMPUT.Text.Trim
                oTip.Insert()
                ' The grid is reloaded so the new type appears and can be chosen at once.
                LoadItems()
            End If
            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' Enter goes through Chose, so it closes the form only in choose mode with an active row.
        If e.KeyCode = Keys.Enter Then Chose()
    End Sub

End Class
