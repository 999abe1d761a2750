<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_BASE_Licence_insert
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

    Friend WithEvents lab_static1 As System.Windows.Forms.Label
    Friend WithEvents lab_pc_id As System.Windows.Forms.Label
    Friend WithEvents lab_static2 As System.Windows.Forms.Label
    Friend WithEvents txt_serial As System.Windows.Forms.TextBox
    Friend WithEvents lab_static3 As System.Windows.Forms.Label
    Friend WithEvents txt_user_name As System.Windows.Forms.TextBox
    Friend WithEvents lab_static4 As System.Windows.Forms.Label
    Friend WithEvents txt_modules As System.Windows.Forms.TextBox
    Friend WithEvents btn_OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_CANCEL As Infragistics.Win.Misc.UltraButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lab_static1 = New System.Windows.Forms.Label()
        Me.lab_pc_id = New System.Windows.Forms.Label()
        Me.lab_static2 = New System.Windows.Forms.Label()
        Me.txt_serial = New System.Windows.Forms.TextBox()
        Me.lab_static3 = New System.Windows.Forms.Label()
        Me.txt_user_name = New System.Windows.Forms.TextBox()
        Me.lab_static4 = New System.Windows.Forms.Label()
        Me.txt_modules = New System.Windows.Forms.TextBox()
        Me.btn_OK = New Infragistics.Win.Misc.UltraButton()
        Me.btn_CANCEL = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lab_static1
        '
        Me.lab_static1.ForeColor = System.Drawing.Color.Navy
        Me.lab_static1.Location = New System.Drawing.Point(12, 15)
        Me.lab_static1.Name = "lab_static1"
        Me.lab_static1.Size = New System.Drawing.Size(120, 16)
        Me.lab_static1.Text = "ID računala:"
        '
        'lab_pc_id
        '
        Me.lab_pc_id.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_pc_id.Location = New System.Drawing.Point(140, 15)
        Me.lab_pc_id.Name = "lab_pc_id"
        Me.lab_pc_id.Size = New System.Drawing.Size(250, 16)
        '
        'lab_static2
        '
        Me.lab_static2.ForeColor = System.Drawing.Color.Navy
        Me.lab_static2.Location = New System.Drawing.Point(12, 45)
        Me.lab_static2.Name = "lab_static2"
        Me.lab_static2.Size = New System.Drawing.Size(120, 16)
        Me.lab_static2.Text = "Licenca (serijski broj):"
        '
        'txt_serial
        '
        Me.txt_serial.Location = New System.Drawing.Point(140, 42)
        Me.txt_serial.Name = "txt_serial"
        Me.txt_serial.Size = New System.Drawing.Size(250, 20)
        Me.txt_serial.TabIndex = 0
        '
        'lab_static3
        '
        Me.lab_static3.ForeColor = System.Drawing.Color.Navy
        Me.lab_static3.Location = New System.Drawing.Point(12, 73)
        Me.lab_static3.Name = "lab_static3"
        Me.lab_static3.Size = New System.Drawing.Size(120, 16)
        Me.lab_static3.Text = "Korisnik licence:"
        '
        'txt_user_name
        '
        Me.txt_user_name.Location = New System.Drawing.Point(140, 70)
        Me.txt_user_name.Name = "txt_user_name"
        Me.txt_user_name.Size = New System.Drawing.Size(250, 20)
        Me.txt_user_name.TabIndex = 1
        '
        'lab_static4
        '
        Me.lab_static4.ForeColor = System.Drawing.Color.Navy
        Me.lab_static4.Location = New System.Drawing.Point(12, 101)
        Me.lab_static4.Name = "lab_static4"
        Me.lab_static4.Size = New System.Drawing.Size(120, 16)
        Me.lab_static4.Text = "Moduli:"
        '
        'txt_modules
        '
        Me.txt_modules.Location = New System.Drawing.Point(140, 98)
        Me.txt_modules.Multiline = True
        Me.txt_modules.Name = "txt_modules"
        Me.txt_modules.Size = New System.Drawing.Size(250, 50)
        Me.txt_modules.TabIndex = 2
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(190, 162)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(95, 30)
        Me.btn_OK.TabIndex = 3
        Me.btn_OK.Text = "U redu"
        '
        'btn_CANCEL
        '
        Me.btn_CANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_CANCEL.Location = New System.Drawing.Point(295, 162)
        Me.btn_CANCEL.Name = "btn_CANCEL"
        Me.btn_CANCEL.Size = New System.Drawing.Size(95, 30)
        Me.btn_CANCEL.TabIndex = 4
        Me.btn_CANCEL.Text = "Odustani"
        '
        'frm_BASE_Licence_insert
        '
        Me.AcceptButton = Me.btn_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_CANCEL
        Me.ClientSize = New System.Drawing.Size(404, 204)
        Me.Controls.Add(Me.lab_static1)
        Me.Controls.Add(Me.lab_pc_id)
        Me.Controls.Add(Me.lab_static2)
        Me.Controls.Add(Me.txt_serial)
        Me.Controls.Add(Me.lab_static3)
        Me.Controls.Add(Me.txt_user_name)
        Me.Controls.Add(Me.lab_static4)
        Me.Controls.Add(Me.txt_modules)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.btn_CANCEL)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_BASE_Licence_insert"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Unos licence"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
