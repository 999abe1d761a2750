Imports PRODUX.DrataToClass.BaseClass
Imports PRODUX.PRODUX_LogoutClass.LogoutClass
Imports PRODUX.GaltaRenClass.Crm
Imports PRODUX.SolroMexClass.Campaign
Imports Infragistics.Win.UltraWinToolbars
Imports System.ComponentModel
Imports System.Deployment.Application
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors

Partial Public Class frm_BACK_OFFICE
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_BACK_OFFICE))


        Dim desktopAlertButton1 As Infragistics.Win.Misc.UltraDesktopAlertButton = New Infragistics.Win.Misc.UltraDesktopAlertButton()
        Me.lbl_Maloprodaja_Name.AutoEllipsis = True
        Me.lbl_Maloprodaja_Name.Font = New System.Drawing.Font("Tahoma", 33.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Maloprodaja_Name.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_Maloprodaja_Name.Location = New System.Drawing.Point(380, 6)
        Me.lbl_Maloprodaja_Name.Name = "lbl_Maloprodaja_Name"
        Me.lbl_Maloprodaja_Name.Size = New System.Drawing.Size(668, 74)
        Me.lbl_Maloprodaja_Name.TabIndex = 194
        Me.lbl_Maloprodaja_Name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AllowMerge = False
        Me.StatusStrip1.BackColor = System.Drawing.Color.Black
        Me.StatusStrip1.GripMargin = New System.Windows.Forms.Padding(22)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblNet, Me.tlsNet, Me.lblUser, Me.tslUser, Me.ToolStripStatusLabel3, Me.tslServer, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 727)
        Me.StatusStrip1.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(1048, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblNet
        '
        Me.lblNet.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblNet.ForeColor = System.Drawing.Color.White
        Me.lblNet.Name = "lblNet"
        Me.lblNet.Size = New System.Drawing.Size(68, 17)
        Me.lblNet.Text = "Status veze:"
        '
        'tlsNet
        '
        Me.tlsNet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tlsNet.ForeColor = System.Drawing.Color.White
        Me.tlsNet.Name = "tlsNet"
        Me.tlsNet.Size = New System.Drawing.Size(53, 17)
        Me.tlsNet.Text = "Spojeno"
        '
        'lblUser
        '
        Me.lblUser.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblUser.ForeColor = System.Drawing.Color.White
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(59, 17)
        Me.lblUser.Text = "   Korisnik: "
        '
        'tslUser
        '
        Me.tslUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tslUser.ForeColor = System.Drawing.Color.White
        Me.tslUser.Name = "tslUser"
        Me.tslUser.Size = New System.Drawing.Size(12, 17)
        Me.tslUser.Text = "-"
        Me.tslUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ToolStripStatusLabel3.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel3.Text = "server:"
        '
        'tslServer
        '
        Me.tslServer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tslServer.ForeColor = System.Drawing.Color.White
        Me.tslServer.Name = "tslServer"
        Me.tslServer.Size = New System.Drawing.Size(12, 17)
        Me.tslServer.Text = "-"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(615, 17)
        Me.ToolStripStatusLabel1.Spring = True
        Me.ToolStripStatusLabel1.Text = "Primjer Soft"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripStatusLabel6.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(72, 17)
        Me.ToolStripStatusLabel6.Text = "Copyright:"
        Me.ToolStripStatusLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripStatusLabel6.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(98, 17)
        Me.ToolStripStatusLabel2.Text = "Primjer Soft"
        Me.ToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'desktopAlert
        '
        Me.desktopAlert.AlertButtons.AddRange(New Infragistics.Win.Misc.UltraDesktopAlertButton() {desktopAlertButton1})
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.Panel2.Controls.Add(Me.PictureBox8)
        Me.Panel2.Controls.Add(Me.lbl_Maloprodaja_Name)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1048, 85)
        Me.Panel2.TabIndex = 57
        '
        'PictureBox8
        '
        Me.PictureBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox8.Image = My.Resources.Resources.Produx_Header_Left470x110
        Me.PictureBox8.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(374, 83)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox8.TabIndex = 10
        Me.PictureBox8.TabStop = False
        '
        '_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top
        '
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top.Name = "_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top"
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(1048, 17)
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom
        '
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 727)
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom.Name = "_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom"
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(1048, 0)
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left
        '
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 17)
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left.Name = "_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left"
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 710)
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right
        '
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(1048, 17)
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right.Name = "_frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right"
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 710)
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'frm_BACK_OFFICE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1048, 749)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.panMain)
        Me.Controls.Add(Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(745, 600)
        Me.Name = "frm_BACK_OFFICE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PRODUX"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.panMain.ResumeLayout(False)
        Me.panWork.ResumeLayout(False)
        Me.panWork_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.panWork_Fill_Panel.ResumeLayout(False)
        Me.Panel_Toolba.ResumeLayout(False)
        Me.Panel_Toolba_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.Panel_Toolba_Fill_Panel.ResumeLayout(False)
        Me.ClientArea_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.ClientArea_Fill_Panel.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.panPoslovniProstor.ResumeLayout(False)
        CType(Me.PictureBoxMAIN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panLogin.ResumeLayout(False)
        Me.panLoginStripe.ClientArea.ResumeLayout(False)
        Me.panLoginStripe.ResumeLayout(False)
        Me.panLoginCenter.ClientArea.ResumeLayout(False)
        Me.panLoginCenter.ClientArea.PerformLayout()
        Me.panLoginCenter.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panTest.ResumeLayout(False)
        Me.panTest.PerformLayout()
        CType(Me.cmbDisplayMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.desktopAlert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
