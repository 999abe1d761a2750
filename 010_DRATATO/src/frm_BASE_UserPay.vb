''' <summary>
''' A user's pay: monthly salary and hour price (USERS.USR_SALARY, USR_HOUR_PRICE), saved with the
''' user through DAL_DB_BASE_MODUL.InsertOrUpdateUser.
''' </summary>
Public Class frm_BASE_UserPay
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Becomes True only after InsertOrUpdateUser returns without an exception. A closed or failed
    ''' dialog leaves it False.
    ''' </summary>
    Public IsChanged As Boolean = False
    ''' <summary>
    ''' The user being edited. LoadData sets it and must run before a save. The whole object is
    ''' passed to InsertOrUpdateUser, so its other fields are saved as they were loaded.
    ''' </summary>
    Private m_User As BASE_User
    Friend WithEvents lblUser As Label
    Friend WithEvents neSalary As NumericUpDown
    Friend WithEvents neHourPrice As NumericUpDown
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton

    Public Sub New()
        lblUser = New Label With {.Name = "lblUser", .Location = New Point(10, 10), .Size = New Size(330, 22)}
        Controls.Add(New Label With {.Text = "Plaća:", .Location = New Point(10, 42), .Size = New Size(120, 22)})
        neSalary = New NumberField With {.Name = "neSalary", .DecimalPlaces = 2, .Maximum = 100000000D, .Location = New Point(140, 40), .Size = New Size(200, 24)}
        Controls.Add(New Label With {.Text = "Cijena sata:", .Location = New Point(10, 72), .Size = New Size(120, 22)})
        neHourPrice = New NumberField With {.Name = "neHourPrice", .DecimalPlaces = 2, .Maximum = 1000000D, .Location = New Point(140, 70), .Size = New Size(200, 24)}
        btnSave = New Infragistics.Win.Misc.UltraButton With {.Name = "btnSave", .Text = "Spremi", .Location = New Point(140, 104), .Size = New Size(96, 30)}
        btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New Point(244, 104), .Size = New Size(96, 30)}
        Controls.AddRange(New Control() {lblUser, neSalary, neHourPrice, btnSave, btnClose})
        ClientSize = New Size(352, 144)
        StartPosition = FormStartPosition.CenterParent
        Text = "Plaća djelatnika"
    End Sub

    Public Sub LoadData(oUser As BASE_User)
        m_User = oUser
        lblUser.Text = oUser.NAZIV
        ' Negative stored amounts are shown as 0. For example, a stored -50 appears as 0.00 and is
        ' saved as 0 if the user then saves.
        neSalary.Value = Math.Max(0D, oUser.USER_SALARY)
        neHourPrice.Value = Math.Max(0D, oUser.USER_HOUR_PRICE)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' The amounts are written onto the caller's object before the database call, so the
            ' object holds them even when the save throws.
            m_User.USER_SALARY = neSalary.Value
            m_User.USER_HOUR_PRICE = neHourPrice.Value
            Call New DAL_DB_BASE_MODUL(G_ConString).InsertOrUpdateUser(m_User)
            IsChanged = True
            ' Setting DialogResult on a form shown with ShowDialog already ends the dialog. The
            ' caller sees OK only on this path.
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            ' Any failure ends here, including a save when LoadData never ran. The form stays open
            ' with the entered values.
            MessageBox.Show(GetErrorMessage(ex.Message), SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

End Class
