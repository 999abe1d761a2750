<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Main_ServisOperationActions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Main_ServisOperationActions))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblNet = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tlsNet = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslServer = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._frm_Main_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frm_Main_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frm_Main_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frm_Main_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AllowMerge = False
        Me.StatusStrip1.BackColor = System.Drawing.Color.Black
        Me.StatusStrip1.GripMargin = New System.Windows.Forms.Padding(22)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblNet, Me.tlsNet, Me.lblUser, Me.tslUser, Me.ToolStripStatusLabel3, Me.tslServer, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 622)
        Me.StatusStrip1.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(864, 22)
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
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(431, 17)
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
        '_frm_Main_Toolbars_Dock_Area_Right
        '
        Me._frm_Main_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frm_Main_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frm_Main_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frm_Main_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frm_Main_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(864, 0)
        Me._frm_Main_Toolbars_Dock_Area_Right.Name = "_frm_Main_Toolbars_Dock_Area_Right"
        Me._frm_Main_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 644)
        '
        '_frm_Main_Toolbars_Dock_Area_Left
        '
        Me._frm_Main_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frm_Main_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frm_Main_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frm_Main_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frm_Main_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._frm_Main_Toolbars_Dock_Area_Left.Name = "_frm_Main_Toolbars_Dock_Area_Left"
        Me._frm_Main_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 644)
        '
        '_frm_Main_Toolbars_Dock_Area_Bottom
        '
        Me._frm_Main_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frm_Main_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frm_Main_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frm_Main_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frm_Main_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 644)
        Me._frm_Main_Toolbars_Dock_Area_Bottom.Name = "_frm_Main_Toolbars_Dock_Area_Bottom"
        Me._frm_Main_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(864, 0)
        '
        '_frm_Main_Toolbars_Dock_Area_Top
        '
        Me._frm_Main_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frm_Main_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frm_Main_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frm_Main_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frm_Main_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frm_Main_Toolbars_Dock_Area_Top.Name = "_frm_Main_Toolbars_Dock_Area_Top"
        Me._frm_Main_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(864, 0)
        '
        'frm_Main_ServisOperationActions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(864, 644)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me._frm_Main_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frm_Main_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frm_Main_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frm_Main_Toolbars_Dock_Area_Bottom)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(880, 680)
        Me.Name = "frm_Main_ServisOperationActions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PRODUX "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tslUser As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblUser As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblNet As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tlsNet As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _frm_Main_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_Main_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_Main_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_Main_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslServer As System.Windows.Forms.ToolStripStatusLabel
End Class
