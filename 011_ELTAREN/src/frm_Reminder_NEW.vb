''' <summary>
''' Reminders of the logged user (REMINDERS_GetALL): calendar entries (TIP 2, TIP_KALENDAR.REMINDER), notes (TIP 4) due up to now plus
''' the reminder lead time of the local settings, and birthdays (TIP 3) when chosen. "Odbaci" dismisses the
''' reminder of the active row (calendar: CRM_KALENDAR_DismissReminder, note: CRM_DismissNoteReminder) and
''' reads the list again; birthdays are not dismissed.
''' </summary>
Public Class frm_Reminder_NEW
    Inherits System.Windows.Forms.Form

    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnDismiss As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRefresh As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Public m_DT As DataTable

    Public Sub New()
        grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid With {.Name = "grdItems", .Dock = DockStyle.Fill}
        Dim panButtons As New FlowLayoutPanel With {.Name = "panButtons", .Dock = DockStyle.Bottom, .Height = 42, .FlowDirection = FlowDirection.RightToLeft, .Padding = New Padding(4)}
        btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Size = New Size(104, 30)}
        btnDismiss = New Infragistics.Win.Misc.UltraButton With {.Name = "btnDismiss", .Text = "Odbaci", .Size = New Size(104, 30)}
        btnRefresh = New Infragistics.Win.Misc.UltraButton With {.Name = "btnRefresh", .Text = "Osvježi", .Size = New Size(104, 30)}
        panButtons.Controls.AddRange(New Control() {btnClose, btnDismiss, btnRefresh})
        Controls.AddRange(New Control() {grdItems, panButtons})
        ClientSize = New Size(760, 420)
        StartPosition = FormStartPosition.CenterParent
        KeyPreview = True
        Text = "Podsjetnici"
    End Sub

    ''' <summary>Reads the reminders of the logged user; False (with the message shown) when reading failed.</summary>
    Public Function LoadData() As Boolean
        Try
            Dim DL As New DAL_DB_ZADACI(G_ConString)
            Dim ds As DataSet = DL.REMINDERS_GetALL(G_Korisnik_Logged.ID, Now.AddMinutes(G_Postavke_LOCAL.RemindAdvance), G_Postavke_LOCAL.RemindBirthdays, 0)
            m_DT = ds.Tables("REMINDERS")
            grdItems.DataSource = m_DT
            grdItems.Text = "Broj podsjetnika: " & m_DT.Rows.Count
            Return True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>Dismisses the reminder of one row; False for birthdays.</summary>
    Public Function Dismiss(ByVal oRow As DataRow) As Boolean
        Select Case CInt(GetValue(oRow, "TIP"))
            Case TIP_KALENDAR.REMINDER
                Dim DL As New DAL_DB_KALENDAR(G_ConString)
                DL.KALENDAR_DeleteReminder(CInt(GetValue(oRow, "ID")), G_Korisnik_Logged.ID)
            Case TIP_KALENDAR_NOTES.TABLE_ID
                Dim DL As New DAL_DB_CRM(G_ConString)
                DL.CRM_DismissNoteReminder(New Guid(GetStringValue(oRow, "ID_G")))
            Case Else
                Return False
        End Select
        Return True
    End Function

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = Var_Color_FormBackground
        LoadData()
    End Sub

    Private Sub btnDismiss_Click(sender As Object, e As EventArgs) Handles btnDismiss.Click
        Try
            If grdItems.ActiveRow Is Nothing OrElse grdItems.ActiveRow.ListObject Is Nothing Then Exit Sub
            If Dismiss(CType(grdItems.ActiveRow.ListObject, DataRowView).Row) Then LoadData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadData()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
