<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_BASE_licence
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

    Friend WithEvents text_warning As System.Windows.Forms.TextBox
    Friend WithEvents picbox_licence As System.Windows.Forms.PictureBox
    Friend WithEvents lab_static3 As System.Windows.Forms.Label
    Friend WithEvents lab_static1 As System.Windows.Forms.Label
    Friend WithEvents lab_static2 As System.Windows.Forms.Label
    Friend WithEvents lab_static4 As System.Windows.Forms.Label
    Friend WithEvents lab_pc_id As System.Windows.Forms.Label
    Friend WithEvents lab_lic_code As System.Windows.Forms.Label
    Friend WithEvents lab_lic_name As System.Windows.Forms.Label
    Friend WithEvents lab_static7 As System.Windows.Forms.Label
    Friend WithEvents lab_static5 As System.Windows.Forms.Label
    Friend WithEvents btn_CLOSE As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtModules As System.Windows.Forms.TextBox
    Friend WithEvents txt_PC_id_full As TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_BASE_licence))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.text_warning = New System.Windows.Forms.TextBox()
        Me.lab_static3 = New System.Windows.Forms.Label()
        Me.lab_static1 = New System.Windows.Forms.Label()
        Me.lab_static2 = New System.Windows.Forms.Label()
        Me.lab_static4 = New System.Windows.Forms.Label()
        Me.lab_pc_id = New System.Windows.Forms.Label()
        Me.lab_lic_code = New System.Windows.Forms.Label()
        Me.lab_lic_name = New System.Windows.Forms.Label()
        Me.lab_static7 = New System.Windows.Forms.Label()
        Me.txt_PC_id_full = New System.Windows.Forms.TextBox()
        Me.lab_static5 = New System.Windows.Forms.Label()
        Me.picbox_licence = New System.Windows.Forms.PictureBox()
        Me.btn_CLOSE = New Infragistics.Win.Misc.UltraButton()
        Me.txtModules = New System.Windows.Forms.TextBox()
        CType(Me.picbox_licence, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'text_warning
        '
        Me.text_warning.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.text_warning.ForeColor = System.Drawing.Color.Black
        Me.text_warning.Location = New System.Drawing.Point(19, 370)
        Me.text_warning.Multiline = True
        Me.text_warning.Name = "text_warning"
        Me.text_warning.ReadOnly = True
        Me.text_warning.Size = New System.Drawing.Size(365, 79)
        Me.text_warning.TabIndex = 20
        Me.text_warning.TabStop = False
        '
        'lab_static3
        '
        Me.lab_static3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_static3.ForeColor = System.Drawing.Color.Navy
        Me.lab_static3.Location = New System.Drawing.Point(8, 168)
        Me.lab_static3.Name = "lab_static3"
        Me.lab_static3.Size = New System.Drawing.Size(232, 16)
        Me.lab_static3.TabIndex = 6
        Me.lab_static3.Text = "xThis program is registered to:"
        '
        'lab_static1
        '
        Me.lab_static1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_static1.ForeColor = System.Drawing.Color.Navy
        Me.lab_static1.Location = New System.Drawing.Point(8, 88)
        Me.lab_static1.Name = "lab_static1"
        Me.lab_static1.Size = New System.Drawing.Size(232, 16)
        Me.lab_static1.TabIndex = 2
        Me.lab_static1.Text = "xComputer ID:"
        '
        'lab_static2
        '
        Me.lab_static2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_static2.ForeColor = System.Drawing.Color.Navy
        Me.lab_static2.Location = New System.Drawing.Point(8, 128)
        Me.lab_static2.Name = "lab_static2"
        Me.lab_static2.Size = New System.Drawing.Size(232, 16)
        Me.lab_static2.TabIndex = 4
        Me.lab_static2.Text = "xProgram code:"
        '
        'lab_static4
        '
        Me.lab_static4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_static4.ForeColor = System.Drawing.Color.Navy
        Me.lab_static4.Location = New System.Drawing.Point(7, 351)
        Me.lab_static4.Name = "lab_static4"
        Me.lab_static4.Size = New System.Drawing.Size(296, 16)
        Me.lab_static4.TabIndex = 19
        Me.lab_static4.Text = "xWarning"
        '
        'lab_pc_id
        '
        Me.lab_pc_id.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_pc_id.Location = New System.Drawing.Point(16, 104)
        Me.lab_pc_id.Name = "lab_pc_id"
        Me.lab_pc_id.Size = New System.Drawing.Size(224, 23)
        Me.lab_pc_id.TabIndex = 3
        Me.lab_pc_id.Text = "3245765877548"
        '
        'lab_lic_code
        '
        Me.lab_lic_code.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_lic_code.Location = New System.Drawing.Point(16, 144)
        Me.lab_lic_code.Name = "lab_lic_code"
        Me.lab_lic_code.Size = New System.Drawing.Size(224, 23)
        Me.lab_lic_code.TabIndex = 5
        Me.lab_lic_code.Text = "3565436135235"
        '
        'lab_lic_name
        '
        Me.lab_lic_name.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_lic_name.Location = New System.Drawing.Point(16, 184)
        Me.lab_lic_name.Name = "lab_lic_name"
        Me.lab_lic_name.Size = New System.Drawing.Size(224, 23)
        Me.lab_lic_name.TabIndex = 7
        Me.lab_lic_name.Text = "3423523452345"
        '
        'lab_static7
        '
        Me.lab_static7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_static7.ForeColor = System.Drawing.Color.Navy
        Me.lab_static7.Location = New System.Drawing.Point(8, 8)
        Me.lab_static7.Name = "lab_static7"
        Me.lab_static7.Size = New System.Drawing.Size(232, 16)
        Me.lab_static7.TabIndex = 0
        Me.lab_static7.Text = "xComputer ID:"
        '
        'txt_PC_id_full
        '
        Me.txt_PC_id_full.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_PC_id_full.ForeColor = System.Drawing.Color.Black
        Me.txt_PC_id_full.Location = New System.Drawing.Point(12, 24)
        Me.txt_PC_id_full.Multiline = True
        Me.txt_PC_id_full.Name = "txt_PC_id_full"
        Me.txt_PC_id_full.ReadOnly = True
        Me.txt_PC_id_full.Size = New System.Drawing.Size(299, 60)
        Me.txt_PC_id_full.TabIndex = 1
        Me.txt_PC_id_full.TabStop = False
        '
        'lab_static5
        '
        Me.lab_static5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_static5.ForeColor = System.Drawing.Color.Navy
        Me.lab_static5.Location = New System.Drawing.Point(8, 207)
        Me.lab_static5.Name = "lab_static5"
        Me.lab_static5.Size = New System.Drawing.Size(232, 16)
        Me.lab_static5.TabIndex = 8
        Me.lab_static5.Text = "xRegistered modules:"
        '
        'picbox_licence
        '
        Me.picbox_licence.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picbox_licence.Image = CType(resources.GetObject("picbox_licence.Image"), System.Drawing.Image)
        Me.picbox_licence.Location = New System.Drawing.Point(328, 9)
        Me.picbox_licence.Name = "picbox_licence"
        Me.picbox_licence.Size = New System.Drawing.Size(56, 56)
        Me.picbox_licence.TabIndex = 194
        Me.picbox_licence.TabStop = False
        '
        'btn_CLOSE
        '
        Me.btn_CLOSE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = My.Resources.Resources.BTN_EXIT
        Appearance1.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btn_CLOSE.Appearance = Appearance1
        Me.btn_CLOSE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_CLOSE.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_CLOSE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_CLOSE.DialogResult = System.Windows.Forms.DialogResult.Abort
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btn_CLOSE.HotTrackAppearance = Appearance2
        Me.btn_CLOSE.ImageSize = New System.Drawing.Size(26, 26)
        Me.btn_CLOSE.Location = New System.Drawing.Point(284, 455)
        Me.btn_CLOSE.Name = "btn_CLOSE"
        Me.btn_CLOSE.Size = New System.Drawing.Size(100, 34)
        Me.btn_CLOSE.TabIndex = 21
        Me.btn_CLOSE.Text = "Zatvori"
        Me.btn_CLOSE.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'txtModules
        '
        Me.txtModules.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtModules.ForeColor = System.Drawing.Color.Black
        Me.txtModules.Location = New System.Drawing.Point(19, 226)
        Me.txtModules.Multiline = True
        Me.txtModules.Name = "txtModules"
        Me.txtModules.ReadOnly = True
        Me.txtModules.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtModules.Size = New System.Drawing.Size(365, 122)
        Me.txtModules.TabIndex = 195
        Me.txtModules.TabStop = False
        '
        'frm_BASE_licence
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(389, 501)
        Me.Controls.Add(Me.txtModules)
        Me.Controls.Add(Me.btn_CLOSE)
        Me.Controls.Add(Me.lab_static5)
        Me.Controls.Add(Me.txt_PC_id_full)
        Me.Controls.Add(Me.lab_static7)
        Me.Controls.Add(Me.text_warning)
        Me.Controls.Add(Me.lab_lic_name)
        Me.Controls.Add(Me.lab_lic_code)
        Me.Controls.Add(Me.lab_pc_id)
        Me.Controls.Add(Me.lab_static4)
        Me.Controls.Add(Me.lab_static2)
        Me.Controls.Add(Me.lab_static1)
        Me.Controls.Add(Me.picbox_licence)
        Me.Controls.Add(Me.lab_static3)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_BASE_licence"
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.picbox_licence, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
