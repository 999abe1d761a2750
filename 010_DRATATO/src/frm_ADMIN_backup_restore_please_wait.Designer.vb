<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ADMIN_backup_restore_please_wait
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ADMIN_backup_restore_please_wait))
        Me.proBackupDatabase = New System.Windows.Forms.ProgressBar()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.bw_main = New System.ComponentModel.BackgroundWorker()
        Me.bw_ZIP_AND_COPPY = New System.ComponentModel.BackgroundWorker()
        Me.SuspendLayout()
        '
        'proBackupDatabase
        '
        Me.proBackupDatabase.Location = New System.Drawing.Point(4, 107)
        Me.proBackupDatabase.Name = "proBackupDatabase"
        Me.proBackupDatabase.Size = New System.Drawing.Size(500, 25)
        Me.proBackupDatabase.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.proBackupDatabase.TabIndex = 1
        '
        'lblMessage
        '
        Me.lblMessage.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(4, 5)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(500, 99)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "Backup baze podataka  je u tijeku, pričekajte trenutak..."
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bw_main
        '
        '
        'bw_ZIP_AND_COPPY
        '
        '
        'frm_ADMIN_backup_restore_please_wait
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(510, 138)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.proBackupDatabase)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_ADMIN_backup_restore_please_wait"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents proBackupDatabase As System.Windows.Forms.ProgressBar
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents bw_main As System.ComponentModel.BackgroundWorker
    Friend WithEvents bw_ZIP_AND_COPPY As System.ComponentModel.BackgroundWorker
End Class
