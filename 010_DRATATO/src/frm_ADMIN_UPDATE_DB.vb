''' <summary>
''' Offered when the program is newer than its database: runs the database update scripts through
''' UPDATEDATABASE's start form (current connection, the local script folder setting).
''' </summary>
Public Class frm_ADMIN_UPDATE_DB
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblInfo As Label
    Friend WithEvents btnUpdate As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton

    Public Sub New()
        lblInfo = New Label With {.Name = "lblInfo", .Text = "Baza podataka nije ažurirana za ovu verziju programa." & vbNewLine & "Pokrenite ažuriranje baze.", .Location = New Point(10, 10), .Size = New Size(400, 48)}
        btnUpdate = New Infragistics.Win.Misc.UltraButton With {.Name = "btnUpdate", .Text = "Ažuriraj bazu", .Location = New Point(190, 66), .Size = New Size(116, 30)}
        btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New Point(314, 66), .Size = New Size(96, 30)}
        Controls.AddRange(New Control() {lblInfo, btnUpdate, btnClose})
        ClientSize = New Size(420, 106)
        StartPosition = FormStartPosition.CenterScreen
        Text = "Ažuriranje baze podataka"
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        Try
            ' With no local settings loaded, an empty script folder is passed to the update form.
            Dim sPath As String = If(G_Postavke_LOCAL Is Nothing, "", G_Postavke_LOCAL.SQL_DATABASE_CREATE_PATH)
            Using frm As New UPDATE_DATABASE.S_T_A_R_T_U__F_O_R_M(G_ConString, sPath)
                frm.ShowDialog()
                ' m_SQL_PATH is read before the Using block ends and disposes the dialog, so the
                ' folder the update form last held is written back into the local settings.
                If Not G_Postavke_LOCAL Is Nothing Then G_Postavke_LOCAL.SQL_DATABASE_CREATE_PATH = frm.m_SQL_PATH
            End Using
            ' This runs only after the update dialog has closed. If the dialog or this call
            ' throws, Close is skipped and the error is shown, so the form stays open for another
            ' try.
            LoadPostavkeDB()
            Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

End Class
