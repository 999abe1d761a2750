<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Main_Base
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarItem1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem6 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem7 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem8 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem9 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem10 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem11 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Main_Base))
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
        Me.exBar = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.exBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AllowMerge = False
        Me.StatusStrip1.BackColor = System.Drawing.Color.Black
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblNet, Me.tlsNet, Me.lblUser, Me.tslUser, Me.ToolStripStatusLabel3, Me.tslServer, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 622)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(864, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblNet
        '
        Me.lblNet.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblNet.ForeColor = System.Drawing.Color.White
        Me.lblNet.Name = "lblNet"
        Me.lblNet.Text = "Status veze:"
        '
        'tlsNet
        '
        Me.tlsNet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tlsNet.ForeColor = System.Drawing.Color.White
        Me.tlsNet.Name = "tlsNet"
        Me.tlsNet.Text = "Spojeno"
        '
        'lblUser
        '
        Me.lblUser.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblUser.ForeColor = System.Drawing.Color.White
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Text = "   Korisnik: "
        '
        'tslUser
        '
        Me.tslUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tslUser.ForeColor = System.Drawing.Color.White
        Me.tslUser.Name = "tslUser"
        Me.tslUser.Text = "-"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ToolStripStatusLabel3.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Text = "server:"
        '
        'tslServer
        '
        Me.tslServer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tslServer.ForeColor = System.Drawing.Color.White
        Me.tslServer.Name = "tslServer"
        Me.tslServer.Text = "-"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Spring = True
        Me.ToolStripStatusLabel1.Text = "Primjer Softver"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel6.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Text = "Copyright:"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Text = "Primjer Softver"
        '
        'exBar
        '
        Me.exBar.AcceptsFocus = Infragistics.Win.DefaultableBoolean.[True]
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(104, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(202, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.White
        Me.exBar.Appearance = Appearance1
        Me.exBar.Dock = System.Windows.Forms.DockStyle.Left
        Me.exBar.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        UltraExplorerBarItem1.Key = "COMPANIES"
        UltraExplorerBarItem1.Text = "Partneri"
        UltraExplorerBarItem1.ToolTipText = "Partneri"
        UltraExplorerBarItem2.Key = "CONTACTS"
        UltraExplorerBarItem2.Text = "Kontakti"
        UltraExplorerBarItem2.ToolTipText = "Kontakti"
        UltraExplorerBarItem3.Key = "COMPANY_CONTACTS"
        UltraExplorerBarItem3.Text = "Kontakti partnera"
        UltraExplorerBarItem3.ToolTipText = "Kontakti partnera"
        UltraExplorerBarItem4.Key = "USERS"
        UltraExplorerBarItem4.Text = "Korisnici"
        UltraExplorerBarItem4.ToolTipText = "Korisnici"
        UltraExplorerBarItem5.Key = "ORG_UNITS"
        UltraExplorerBarItem5.Text = "Organizacijske jedinice"
        UltraExplorerBarItem5.ToolTipText = "Organizacijske jedinice"
        UltraExplorerBarItem6.Key = "OCCUPATIONS"
        UltraExplorerBarItem6.Text = "Zanimanja"
        UltraExplorerBarItem6.ToolTipText = "Zanimanja"
        UltraExplorerBarItem7.Key = "CALCULATOR"
        UltraExplorerBarItem7.Text = "Kalkulator"
        UltraExplorerBarItem7.ToolTipText = "Kalkulator"
        UltraExplorerBarItem8.Key = "DBF_VIEWER"
        UltraExplorerBarItem8.Text = "DBF preglednik"
        UltraExplorerBarItem8.ToolTipText = "DBF preglednik"
        UltraExplorerBarItem9.Key = "ADMIN"
        UltraExplorerBarItem9.Text = "Administracija"
        UltraExplorerBarItem9.ToolTipText = "Administracija"
        UltraExplorerBarItem10.Key = "O_PROGRAMU"
        UltraExplorerBarItem10.Text = "O programu"
        UltraExplorerBarItem10.ToolTipText = "O programu"
        UltraExplorerBarItem11.Key = "IZLAZ"
        UltraExplorerBarItem11.Text = "Izlaz"
        UltraExplorerBarItem11.ToolTipText = "Izlaz"
        UltraExplorerBarGroup1.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem1, UltraExplorerBarItem2, UltraExplorerBarItem3, UltraExplorerBarItem4, UltraExplorerBarItem5, UltraExplorerBarItem6, UltraExplorerBarItem7, UltraExplorerBarItem8, UltraExplorerBarItem9, UltraExplorerBarItem10, UltraExplorerBarItem11})
        UltraExplorerBarGroup1.Key = "ALATNATRAKA"
        UltraExplorerBarGroup1.Text = "ALATNA TRAKA"
        Me.exBar.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1})
        Me.exBar.GroupSettings.AllowDrag = Infragistics.Win.DefaultableBoolean.[False]
        Me.exBar.GroupSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.exBar.GroupSettings.HeaderVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.exBar.GroupSettings.Style = Infragistics.Win.UltraWinExplorerBar.GroupStyle.ListView
        Me.exBar.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.exBar.ItemSettings.AppearancesLarge.HotTrackAppearance = Appearance2
        Me.exBar.ItemSettings.HotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.exBar.ItemSettings.HotTrackStyle = Infragistics.Win.UltraWinExplorerBar.ItemHotTrackStyle.Underline
        Me.exBar.Location = New System.Drawing.Point(0, 0)
        Me.exBar.Name = "exBar"
        Me.exBar.ShowDefaultContextMenu = False
        Me.exBar.Size = New System.Drawing.Size(160, 622)
        Me.exBar.Style = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarStyle.Listbar
        Me.exBar.TabIndex = 13
        Me.exBar.TabStop = False
        Me.exBar.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Main_Base
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(864, 644)
        Me.Controls.Add(Me.exBar)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(880, 680)
        Me.Name = "frm_Main_Base"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PRODUX - BAZA"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.exBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblNet As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tlsNet As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblUser As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslUser As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslServer As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents exBar As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
End Class
