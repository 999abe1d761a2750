<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_PUBLIC_Splashscreen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents panConnection As System.Windows.Forms.GroupBox
    Friend WithEvents lblServer As System.Windows.Forms.Label
    Friend WithEvents lblBaza As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txt_server As System.Windows.Forms.TextBox
    Friend WithEvents txt_dbase As System.Windows.Forms.TextBox
    Friend WithEvents txt_user As System.Windows.Forms.TextBox
    Friend WithEvents txt_pswd As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.panConnection = New System.Windows.Forms.GroupBox()
        Me.lblServer = New System.Windows.Forms.Label()
        Me.lblBaza = New System.Windows.Forms.Label()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txt_server = New System.Windows.Forms.TextBox()
        Me.txt_dbase = New System.Windows.Forms.TextBox()
        Me.txt_user = New System.Windows.Forms.TextBox()
        Me.txt_pswd = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.panConnection.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(12, 20)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(436, 45)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "PRODUX"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVersion
        '
        Me.lblVersion.ForeColor = System.Drawing.Color.White
        Me.lblVersion.Location = New System.Drawing.Point(12, 65)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(436, 18)
        Me.lblVersion.TabIndex = 1
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStatus
        '
        Me.lblStatus.ForeColor = System.Drawing.Color.White
        Me.lblStatus.Location = New System.Drawing.Point(12, 92)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(436, 18)
        Me.lblStatus.TabIndex = 2
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panConnection
        '
        Me.panConnection.Controls.Add(Me.lblServer)
        Me.panConnection.Controls.Add(Me.txt_server)
        Me.panConnection.Controls.Add(Me.lblBaza)
        Me.panConnection.Controls.Add(Me.txt_dbase)
        Me.panConnection.Controls.Add(Me.lblUser)
        Me.panConnection.Controls.Add(Me.txt_user)
        Me.panConnection.Controls.Add(Me.lblPassword)
        Me.panConnection.Controls.Add(Me.txt_pswd)
        Me.panConnection.Controls.Add(Me.btnOK)
        Me.panConnection.Controls.Add(Me.btnCancel)
        Me.panConnection.ForeColor = System.Drawing.Color.White
        Me.panConnection.Location = New System.Drawing.Point(40, 118)
        Me.panConnection.Name = "panConnection"
        Me.panConnection.Size = New System.Drawing.Size(380, 170)
        Me.panConnection.TabIndex = 3
        Me.panConnection.TabStop = False
        Me.panConnection.Text = "Veza na bazu podataka"
        Me.panConnection.Visible = False
        '
        'lblServer
        '
        Me.lblServer.Location = New System.Drawing.Point(10, 24)
        Me.lblServer.Name = "lblServer"
        Me.lblServer.Size = New System.Drawing.Size(110, 20)
        Me.lblServer.Text = "Server:"
        '
        'txt_server
        '
        Me.txt_server.Location = New System.Drawing.Point(125, 21)
        Me.txt_server.Name = "txt_server"
        Me.txt_server.Size = New System.Drawing.Size(240, 20)
        Me.txt_server.TabIndex = 0
        '
        'lblBaza
        '
        Me.lblBaza.Location = New System.Drawing.Point(10, 50)
        Me.lblBaza.Name = "lblBaza"
        Me.lblBaza.Size = New System.Drawing.Size(110, 20)
        Me.lblBaza.Text = "Baza podataka:"
        '
        'txt_dbase
        '
        Me.txt_dbase.Location = New System.Drawing.Point(125, 47)
        Me.txt_dbase.Name = "txt_dbase"
        Me.txt_dbase.Size = New System.Drawing.Size(240, 20)
        Me.txt_dbase.TabIndex = 1
        '
        'lblUser
        '
        Me.lblUser.Location = New System.Drawing.Point(10, 76)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(110, 20)
        Me.lblUser.Text = "Korisnik:"
        '
        'txt_user
        '
        Me.txt_user.Location = New System.Drawing.Point(125, 73)
        Me.txt_user.Name = "txt_user"
        Me.txt_user.Size = New System.Drawing.Size(240, 20)
        Me.txt_user.TabIndex = 2
        '
        'lblPassword
        '
        Me.lblPassword.Location = New System.Drawing.Point(10, 102)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(110, 20)
        Me.lblPassword.Text = "Zaporka:"
        '
        'txt_pswd
        '
        Me.txt_pswd.Location = New System.Drawing.Point(125, 99)
        Me.txt_pswd.Name = "txt_pswd"
        Me.txt_pswd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_pswd.Size = New System.Drawing.Size(240, 20)
        Me.txt_pswd.TabIndex = 3
        '
        'btnOK
        '
        Me.btnOK.ForeColor = System.Drawing.Color.Black
        Me.btnOK.Location = New System.Drawing.Point(185, 132)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(85, 26)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "U redu"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Location = New System.Drawing.Point(280, 132)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(85, 26)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Odustani"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frm_PUBLIC_Splashscreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(460, 300)
        Me.Controls.Add(Me.panConnection)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblTitle)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_PUBLIC_Splashscreen"
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PRODUX"
        Me.panConnection.ResumeLayout(False)
        Me.panConnection.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
