<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_Login
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBox_Login = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.cmbUsers = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.MaskedTextBox()
        Me.chk_savePassword = New System.Windows.Forms.CheckBox()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.GroupBox_Login.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox_Login
        '
        Me.GroupBox_Login.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox_Login.Controls.Add(Me.Label3)
        Me.GroupBox_Login.Controls.Add(Me.Label1)
        Me.GroupBox_Login.Controls.Add(Me.txtUserName)
        Me.GroupBox_Login.Controls.Add(Me.cmbUsers)
        Me.GroupBox_Login.Controls.Add(Me.Label2)
        Me.GroupBox_Login.Controls.Add(Me.txtPassword)
        Me.GroupBox_Login.Controls.Add(Me.chk_savePassword)
        Me.GroupBox_Login.Controls.Add(Me.btnOK)
        Me.GroupBox_Login.Controls.Add(Me.btnCancel)
        Me.GroupBox_Login.Location = New System.Drawing.Point(74, 54)
        Me.GroupBox_Login.Name = "GroupBox_Login"
        Me.GroupBox_Login.Size = New System.Drawing.Size(430, 202)
        Me.GroupBox_Login.TabIndex = 0
        Me.GroupBox_Login.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(112, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(286, 20)
        Me.Label3.Text = "Prijava korisnika"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(14, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.Text = "Korisničko ime:"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(112, 55)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(286, 20)
        Me.txtUserName.TabIndex = 1
        '
        'cmbUsers
        '
        Me.cmbUsers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUsers.Location = New System.Drawing.Point(112, 55)
        Me.cmbUsers.Name = "cmbUsers"
        Me.cmbUsers.Size = New System.Drawing.Size(286, 21)
        Me.cmbUsers.TabIndex = 1
        Me.cmbUsers.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(14, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.Text = "Zaporka:"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(112, 87)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(286, 20)
        Me.txtPassword.TabIndex = 2
        '
        'chk_savePassword
        '
        Me.chk_savePassword.Location = New System.Drawing.Point(112, 115)
        Me.chk_savePassword.Name = "chk_savePassword"
        Me.chk_savePassword.Size = New System.Drawing.Size(200, 17)
        Me.chk_savePassword.TabIndex = 3
        Me.chk_savePassword.Text = "Sačuvaj zaporku"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(158, 150)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(117, 37)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "Prijava"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(281, 150)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(117, 37)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Izlaz"
        '
        'frm_Login
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(580, 320)
        Me.Controls.Add(Me.GroupBox_Login)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Name = "frm_Login"
        Me.Text = "Prijava"
        Me.GroupBox_Login.ResumeLayout(False)
        Me.GroupBox_Login.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox_Login As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents cmbUsers As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.MaskedTextBox
    Friend WithEvents chk_savePassword As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
End Class
