Partial Class frm_ADMIN_ODRZAVANJE
    Private components As System.ComponentModel.IContainer

    ' The maintenance tools: the support information above; in pan1 the tools in three groups of
    ' buttons and the automatic backup settings in gbAutoBackup, each field beside its label; pan2
    ' below holds Close.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1", .Dock = System.Windows.Forms.DockStyle.Fill, .Size = New System.Drawing.Size(900, 516)}
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2", .Dock = System.Windows.Forms.DockStyle.Bottom, .Size = New System.Drawing.Size(900, 44)}
        Me.gbAutoBackup = New System.Windows.Forms.GroupBox() With {.Name = "gbAutoBackup", .Text = "Automatska sigurnosna kopija", .Location = New System.Drawing.Point(8, 296), .Size = New System.Drawing.Size(884, 212)}
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "cmsCoppyCancel"}
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CancelToolStripMenuItem", .Text = "Cancel"}
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager()
        Me.pan1_Fill_Panel = New System.Windows.Forms.Panel() With {.Name = "pan1_Fill_Panel"}
        Me.frm_ADMIN_ODRZAVANJE_Fill_Panel = New Infragistics.Win.Misc.UltraPanel() With {.Name = "frm_ADMIN_ODRZAVANJE_Fill_Panel"}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Location = New System.Drawing.Point(798, 8), .Size = New System.Drawing.Size(94, 28), .Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), .TabIndex = 29}
        Me.btnKnjigovodstvo = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnKnjigovodstvo", .Text = "Knjigovodstvo", .Location = New System.Drawing.Point(242, 72), .Size = New System.Drawing.Size(210, 30), .TabIndex = 6}
        Me.btnDROPBOX_FOLDER = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDROPBOX_FOLDER", .Text = "...", .Location = New System.Drawing.Point(610, 76), .Size = New System.Drawing.Size(30, 23), .TabIndex = 22}
        Me.btnAUTO_BACKUP_PATH = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAUTO_BACKUP_PATH", .Text = "...", .Location = New System.Drawing.Point(610, 49), .Size = New System.Drawing.Size(30, 23), .TabIndex = 19}
        Me.btnProvjeraSklasiste = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnProvjeraSklasiste", .Text = "Provjera skladišta", .Location = New System.Drawing.Point(8, 72), .Size = New System.Drawing.Size(210, 30), .TabIndex = 0}
        Me.btnRemote = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRemote", .Text = "Daljinska podrška", .Location = New System.Drawing.Point(476, 144), .Size = New System.Drawing.Size(210, 30), .TabIndex = 14}
        Me.btnEXPORT_DeltaOmega = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEXPORT_DeltaOmega", .Text = "Izvoz DeltaOmega", .Location = New System.Drawing.Point(242, 180), .Size = New System.Drawing.Size(210, 30), .TabIndex = 9}
        Me.btnMPC_GROUP_CHANGE = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnMPC_GROUP_CHANGE", .Text = "Grupna promjena MPC", .Location = New System.Drawing.Point(8, 108), .Size = New System.Drawing.Size(210, 30), .TabIndex = 1}
        Me.btnEXPORT_Pantheon = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEXPORT_Pantheon", .Text = "Izvoz Pantheon", .Location = New System.Drawing.Point(242, 108), .Size = New System.Drawing.Size(210, 30), .TabIndex = 7}
        Me.btnKARD_CHANGE = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnKARD_CHANGE", .Text = "Izmjena vrste kartice", .Location = New System.Drawing.Point(8, 180), .Size = New System.Drawing.Size(210, 30), .TabIndex = 3}
        Me.btnDB_REINDEX = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDB_REINDEX", .Text = "Reindeksiranje baze", .Location = New System.Drawing.Point(8, 216), .Size = New System.Drawing.Size(210, 30), .TabIndex = 4}
        Me.btnEXPORT_Synesis = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEXPORT_Synesis", .Text = "Izvoz Synesis", .Location = New System.Drawing.Point(242, 144), .Size = New System.Drawing.Size(210, 30), .TabIndex = 8}
        Me.btnInfo = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnInfo", .Text = "Info o sigurnosnim kopijama", .Location = New System.Drawing.Point(476, 180), .Size = New System.Drawing.Size(210, 30), .TabIndex = 15}
        Me.btnEXPORT_NAVA = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEXPORT_NAVA", .Text = "Izvoz NAVA", .Location = New System.Drawing.Point(242, 216), .Size = New System.Drawing.Size(210, 30), .TabIndex = 10}
        Me.btnEXPORT_SWING = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEXPORT_SWING", .Text = "Izvoz SWING", .Location = New System.Drawing.Point(242, 252), .Size = New System.Drawing.Size(210, 30), .TabIndex = 11}
        Me.btnWOOMCOMERCE = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnWOOMCOMERCE", .Text = "Web trgovina (WooCommerce)", .Location = New System.Drawing.Point(476, 72), .Size = New System.Drawing.Size(210, 30), .TabIndex = 12}
        Me.ntnVagaMETTLER_TOLEDO = New Infragistics.Win.Misc.UltraButton() With {.Name = "ntnVagaMETTLER_TOLEDO", .Text = "Vaga Mettler Toledo", .Location = New System.Drawing.Point(476, 108), .Size = New System.Drawing.Size(210, 30), .TabIndex = 13}
        Me.btnGroupArtikli = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGroupArtikli", .Text = "Grupne akcije na artiklima", .Location = New System.Drawing.Point(8, 144), .Size = New System.Drawing.Size(210, 30), .TabIndex = 2}
        Me.lblDROPBOX_FOLDER = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDROPBOX_FOLDER", .Text = "", .Location = New System.Drawing.Point(126, 77), .Size = New System.Drawing.Size(480, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 21}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "Dropbox mapa:", .Location = New System.Drawing.Point(12, 77), .Size = New System.Drawing.Size(110, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 20}
        Me.lblAUTO_BACKUP_PATH = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblAUTO_BACKUP_PATH", .Text = "", .Location = New System.Drawing.Point(126, 50), .Size = New System.Drawing.Size(480, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TabIndex = 18}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16", .Text = "Mapa kopija:", .Location = New System.Drawing.Point(12, 50), .Size = New System.Drawing.Size(110, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 17}
        Me.cbAUTO_BACKUP = New System.Windows.Forms.CheckBox() With {.Name = "cbAUTO_BACKUP", .Text = "Automatska sigurnosna kopija kod izlaza", .Location = New System.Drawing.Point(12, 22), .Size = New System.Drawing.Size(300, 22), .TabIndex = 16}
        Me.lblOdrzavanjeInfo = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOdrzavanjeInfo", .Text = "", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(884, 54), .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .TextAlign = System.Drawing.ContentAlignment.MiddleLeft}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "FTP poslužitelj:", .Location = New System.Drawing.Point(12, 104), .Size = New System.Drawing.Size(110, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 23}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "FTP korisnik:", .Location = New System.Drawing.Point(12, 131), .Size = New System.Drawing.Size(110, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 25}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "FTP lozinka:", .Location = New System.Drawing.Point(12, 158), .Size = New System.Drawing.Size(110, 21), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .TabIndex = 27}
        Me.txtFTP_PASSWORD = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFTP_PASSWORD", .Location = New System.Drawing.Point(126, 158), .Size = New System.Drawing.Size(160, 21), .TabIndex = 28}
        Me.txtFTP_USERNAME = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFTP_USERNAME", .Location = New System.Drawing.Point(126, 131), .Size = New System.Drawing.Size(160, 21), .TabIndex = 26}
        Me.txtFTP_SERVER = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFTP_SERVER", .Location = New System.Drawing.Point(126, 104), .Size = New System.Drawing.Size(220, 21), .TabIndex = 24}
        Me.ddPRODUX_GROUP_ACTIONS = New Infragistics.Win.Misc.UltraDropDownButton() With {.Name = "ddPRODUX_GROUP_ACTIONS", .Text = "Grupne akcije", .Location = New System.Drawing.Point(8, 252), .Size = New System.Drawing.Size(210, 30), .TabIndex = 5}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_Bottom"}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_1_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_1_Bottom"}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_2_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_2_Bottom"}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_3_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_3_Bottom"}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_4_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_4_Bottom"}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_5_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_5_Bottom"}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_6_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_6_Bottom"}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_7_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_7_Bottom"}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_8_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_8_Bottom"}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_9_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_9_Bottom"}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_10_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_10_Bottom"}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_11_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_11_Bottom"}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_12_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_12_Bottom"}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_13_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_13_Bottom"}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_14_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_14_Bottom"}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_15_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_15_Bottom"}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_16_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_16_Bottom"}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_17_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_17_Bottom"}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_18_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_18_Bottom"}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_19_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_19_Bottom"}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_20_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_20_Bottom"}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_21_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_21_Bottom"}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_22_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_22_Bottom"}
        Me.cmsCoppyCancel.Items.Add(Me.CancelToolStripMenuItem)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan1, Me.pan2})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblOdrzavanjeInfo, Me.btnProvjeraSklasiste, Me.btnMPC_GROUP_CHANGE, Me.btnGroupArtikli, Me.btnKARD_CHANGE, Me.btnDB_REINDEX, Me.ddPRODUX_GROUP_ACTIONS, Me.btnKnjigovodstvo})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnEXPORT_Pantheon, Me.btnEXPORT_Synesis, Me.btnEXPORT_DeltaOmega, Me.btnEXPORT_NAVA, Me.btnEXPORT_SWING, Me.btnWOOMCOMERCE, Me.ntnVagaMETTLER_TOLEDO, Me.btnRemote})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnInfo, Me.gbAutoBackup})
        Me.gbAutoBackup.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbAUTO_BACKUP, Me.Label16, Me.lblAUTO_BACKUP_PATH, Me.btnAUTO_BACKUP_PATH, Me.Label18, Me.lblDROPBOX_FOLDER, Me.btnDROPBOX_FOLDER, Me.Label2})
        Me.gbAutoBackup.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtFTP_SERVER, Me.Label4, Me.txtFTP_USERNAME, Me.Label6, Me.txtFTP_PASSWORD})
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClose})
        Me.Text = "Održavanje sustava"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_ADMIN_ODRZAVANJE"
    End Sub

End Class
