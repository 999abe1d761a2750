<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Main_Campaign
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Main_Campaign))
        Dim UltraExplorerBarGroup_g1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarItem_KAMPANJE As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem_NOVA_KAMPANJA As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem_POVIJEST As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem_IZVJESTAJ As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarGroup_g2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarItem_ALATI As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarGroup_g3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarItem_WELLCOME As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem_ODJAVA As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem_O_PROGRAMU As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem_IZLAZ As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblNet = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tlsNet = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslServer = New System.Windows.Forms.ToolStripStatusLabel()
        Me.exBar = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        CType(Me.exBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'exBar
        '
        UltraExplorerBarItem_KAMPANJE.Key = "KAMPANJE"
        UltraExplorerBarItem_KAMPANJE.Text = "Kampanje"
        UltraExplorerBarItem_NOVA_KAMPANJA.Key = "NOVA_KAMPANJA"
        UltraExplorerBarItem_NOVA_KAMPANJA.Text = "Nova kampanja"
        UltraExplorerBarItem_POVIJEST.Key = "POVIJEST"
        UltraExplorerBarItem_POVIJEST.Text = "Povijest stavke"
        UltraExplorerBarItem_IZVJESTAJ.Key = "IZVJESTAJ"
        UltraExplorerBarItem_IZVJESTAJ.Text = "Izvještaj kampanje"
        UltraExplorerBarGroup_g1.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem_KAMPANJE, UltraExplorerBarItem_NOVA_KAMPANJA, UltraExplorerBarItem_POVIJEST, UltraExplorerBarItem_IZVJESTAJ})
        UltraExplorerBarGroup_g1.Key = "g1"
        UltraExplorerBarGroup_g1.Text = "Kampanje"
        UltraExplorerBarItem_ALATI.Key = "ALATI"
        UltraExplorerBarItem_ALATI.Text = "Alati (naljepnice, omotnice, grupni mail/SMS)"
        UltraExplorerBarGroup_g2.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem_ALATI})
        UltraExplorerBarGroup_g2.Key = "g2"
        UltraExplorerBarGroup_g2.Text = "Alati"
        UltraExplorerBarItem_WELLCOME.Key = "WELLCOME"
        UltraExplorerBarItem_WELLCOME.Text = "Početna"
        UltraExplorerBarItem_ODJAVA.Key = "ODJAVA"
        UltraExplorerBarItem_ODJAVA.Text = "Odjava korisnika"
        UltraExplorerBarItem_O_PROGRAMU.Key = "O_PROGRAMU"
        UltraExplorerBarItem_O_PROGRAMU.Text = "O programu"
        UltraExplorerBarItem_IZLAZ.Key = "IZLAZ"
        UltraExplorerBarItem_IZLAZ.Text = "Izlaz"
        UltraExplorerBarGroup_g3.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem_WELLCOME, UltraExplorerBarItem_ODJAVA, UltraExplorerBarItem_O_PROGRAMU, UltraExplorerBarItem_IZLAZ})
        UltraExplorerBarGroup_g3.Key = "g3"
        UltraExplorerBarGroup_g3.Text = "Program"
        Me.exBar.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup_g1, UltraExplorerBarGroup_g2, UltraExplorerBarGroup_g3})
        Me.exBar.Dock = System.Windows.Forms.DockStyle.Left
        Me.exBar.Location = New System.Drawing.Point(0, 0)
        Me.exBar.Name = "exBar"
        Me.exBar.Size = New System.Drawing.Size(220, 622)
        Me.exBar.TabIndex = 0
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Black
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblNet, Me.tlsNet, Me.lblUser, Me.tslUser, Me.ToolStripStatusLabel3, Me.tslServer})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 622)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1000, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.lblNet.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblNet.ForeColor = System.Drawing.Color.White
        Me.lblNet.Name = "lblNet"
        Me.lblNet.Text = "Status veze:"
        Me.tlsNet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tlsNet.ForeColor = System.Drawing.Color.White
        Me.tlsNet.Name = "tlsNet"
        Me.tlsNet.Text = "Spojeno"
        Me.lblUser.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblUser.ForeColor = System.Drawing.Color.White
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Text = "   Korisnik: "
        Me.tslUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tslUser.ForeColor = System.Drawing.Color.White
        Me.tslUser.Name = "tslUser"
        Me.tslUser.Text = "-"
        Me.ToolStripStatusLabel3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ToolStripStatusLabel3.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Text = "server:"
        Me.tslServer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tslServer.ForeColor = System.Drawing.Color.White
        Me.tslServer.Name = "tslServer"
        Me.tslServer.Text = "-"
        '
        'frm_Main_Campaign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 644)
        Me.Controls.Add(Me.exBar)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(880, 680)
        Me.Name = "frm_Main_Campaign"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PRODUX - KAMPANJE"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.exBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents exBar As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblNet As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tlsNet As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblUser As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslUser As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslServer As System.Windows.Forms.ToolStripStatusLabel
End Class
