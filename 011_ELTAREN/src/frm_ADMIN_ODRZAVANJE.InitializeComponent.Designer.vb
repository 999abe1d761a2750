Partial Class frm_ADMIN_ODRZAVANJE
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel
    Private components As System.ComponentModel.IContainer

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.gbAutoBackup = New System.Windows.Forms.GroupBox() With {.Name = "gbAutoBackup"}
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components) With {.Name = "cmsCoppyCancel"}
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CancelToolStripMenuItem", .Text = "Cancel"}
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager()
        Me.pan1_Fill_Panel = New System.Windows.Forms.Panel() With {.Name = "pan1_Fill_Panel"}
        Me.frm_ADMIN_ODRZAVANJE_Fill_Panel = New Infragistics.Win.Misc.UltraPanel() With {.Name = "frm_ADMIN_ODRZAVANJE_Fill_Panel"}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnKnjigovodstvo = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnKnjigovodstvo", .Text = "Knjigovodstvo", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDROPBOX_FOLDER = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDROPBOX_FOLDER", .Text = "DROPBOX FOLDER", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnAUTO_BACKUP_PATH = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnAUTO_BACKUP_PATH", .Text = "AUTO BACKUP PATH", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnProvjeraSklasiste = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnProvjeraSklasiste", .Text = "ProvjeraSklasiste", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRemote = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRemote", .Text = "Remote", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEXPORT_DeltaOmega = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEXPORT_DeltaOmega", .Text = "EXPORT DeltaOmega", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnMPC_GROUP_CHANGE = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnMPC_GROUP_CHANGE", .Text = "MPC GROUP CHANGE", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEXPORT_Pantheon = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEXPORT_Pantheon", .Text = "EXPORT Pantheon", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnKARD_CHANGE = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnKARD_CHANGE", .Text = "KARD CHANGE", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDB_REINDEX = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDB_REINDEX", .Text = "DB REINDEX", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEXPORT_Synesis = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEXPORT_Synesis", .Text = "EXPORT Synesis", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnInfo = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnInfo", .Text = "Info", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEXPORT_NAVA = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEXPORT_NAVA", .Text = "EXPORT NAVA", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnEXPORT_SWING = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnEXPORT_SWING", .Text = "EXPORT SWING", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnWOOMCOMERCE = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnWOOMCOMERCE", .Text = "WOOMCOMERCE", .Location = New System.Drawing.Point(654, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.ntnVagaMETTLER_TOLEDO = New Infragistics.Win.Misc.UltraButton() With {.Name = "ntnVagaMETTLER_TOLEDO", .Text = "ntnVagaMETTLER TOLEDO", .Location = New System.Drawing.Point(762, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnGroupArtikli = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnGroupArtikli", .Text = "GroupArtikli", .Location = New System.Drawing.Point(870, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.lblDROPBOX_FOLDER = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblDROPBOX_FOLDER", .Text = "DROPBOX FOLDER", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18", .Text = "", .Location = New System.Drawing.Point(188, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.lblAUTO_BACKUP_PATH = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblAUTO_BACKUP_PATH", .Text = "AUTO BACKUP PATH", .Location = New System.Drawing.Point(368, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16", .Text = "", .Location = New System.Drawing.Point(548, 8), .Size = New System.Drawing.Size(174, 24)}
        Me.cbAUTO_BACKUP = New System.Windows.Forms.CheckBox() With {.Name = "cbAUTO_BACKUP", .Text = "AUTO BACKUP", .Location = New System.Drawing.Point(8, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.lblOdrzavanjeInfo = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblOdrzavanjeInfo", .Text = "OdrzavanjeInfo", .Location = New System.Drawing.Point(188, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2", .Text = "", .Location = New System.Drawing.Point(368, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4", .Text = "", .Location = New System.Drawing.Point(548, 36), .Size = New System.Drawing.Size(174, 24)}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6", .Text = "", .Location = New System.Drawing.Point(8, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.txtFTP_PASSWORD = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFTP_PASSWORD", .Location = New System.Drawing.Point(188, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.txtFTP_USERNAME = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFTP_USERNAME", .Location = New System.Drawing.Point(368, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.txtFTP_SERVER = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFTP_SERVER", .Location = New System.Drawing.Point(548, 64), .Size = New System.Drawing.Size(174, 24)}
        Me.ddPRODUX_GROUP_ACTIONS = New Infragistics.Win.Misc.UltraDropDownButton() With {.Name = "ddPRODUX_GROUP_ACTIONS", .Location = New System.Drawing.Point(8, 92), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_Bottom", .Location = New System.Drawing.Point(188, 92), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_1_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_1_Bottom", .Location = New System.Drawing.Point(368, 92), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_2_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_2_Bottom", .Location = New System.Drawing.Point(548, 92), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_3_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_3_Bottom", .Location = New System.Drawing.Point(8, 120), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_4_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_4_Bottom", .Location = New System.Drawing.Point(188, 120), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_5_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_5_Bottom", .Location = New System.Drawing.Point(368, 120), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_6_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_6_Bottom", .Location = New System.Drawing.Point(548, 120), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_7_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_7_Bottom", .Location = New System.Drawing.Point(8, 148), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_8_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_8_Bottom", .Location = New System.Drawing.Point(188, 148), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_9_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_9_Bottom", .Location = New System.Drawing.Point(368, 148), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_10_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_10_Bottom", .Location = New System.Drawing.Point(548, 148), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_11_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_11_Bottom", .Location = New System.Drawing.Point(8, 176), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_12_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_12_Bottom", .Location = New System.Drawing.Point(188, 176), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_13_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_13_Bottom", .Location = New System.Drawing.Point(368, 176), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_14_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_14_Bottom", .Location = New System.Drawing.Point(548, 176), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_15_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_15_Bottom", .Location = New System.Drawing.Point(8, 204), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_16_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_16_Bottom", .Location = New System.Drawing.Point(188, 204), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_17_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_17_Bottom", .Location = New System.Drawing.Point(368, 204), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_18_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_18_Bottom", .Location = New System.Drawing.Point(548, 204), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_19_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_19_Bottom", .Location = New System.Drawing.Point(8, 232), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_20_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_20_Bottom", .Location = New System.Drawing.Point(188, 232), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_21_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_21_Bottom", .Location = New System.Drawing.Point(368, 232), .Size = New System.Drawing.Size(174, 24)}
        Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_22_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea() With {.Name = "_frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_22_Bottom", .Location = New System.Drawing.Point(548, 232), .Size = New System.Drawing.Size(174, 24)}
        Me.cmsCoppyCancel.Items.Add(Me.CancelToolStripMenuItem)
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 76}
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblDROPBOX_FOLDER, Me.Label18, Me.lblAUTO_BACKUP_PATH, Me.Label16, Me.cbAUTO_BACKUP, Me.lblOdrzavanjeInfo, Me.Label2, Me.Label4})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label6, Me.txtFTP_PASSWORD, Me.txtFTP_USERNAME, Me.txtFTP_SERVER, Me.ddPRODUX_GROUP_ACTIONS, Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_Bottom, Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_1_Bottom, Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_2_Bottom})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_3_Bottom, Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_4_Bottom, Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_5_Bottom, Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_6_Bottom, Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_7_Bottom, Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_8_Bottom, Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_9_Bottom, Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_10_Bottom})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_11_Bottom, Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_12_Bottom, Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_13_Bottom, Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_14_Bottom, Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_15_Bottom, Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_16_Bottom, Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_17_Bottom, Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_18_Bottom})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_19_Bottom, Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_20_Bottom, Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_21_Bottom, Me._frm_ADMIN_ODRZAVANJE_Toolbars_Dock_Area_22_Bottom})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClose, Me.btnKnjigovodstvo, Me.btnDROPBOX_FOLDER, Me.btnAUTO_BACKUP_PATH, Me.btnProvjeraSklasiste, Me.btnRemote, Me.btnEXPORT_DeltaOmega, Me.btnMPC_GROUP_CHANGE})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnEXPORT_Pantheon, Me.btnKARD_CHANGE, Me.btnDB_REINDEX, Me.btnEXPORT_Synesis, Me.btnInfo, Me.btnEXPORT_NAVA, Me.btnEXPORT_SWING, Me.btnWOOMCOMERCE})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.ntnVagaMETTLER_TOLEDO, Me.btnGroupArtikli})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan1, Me.pan2, Me.gbAutoBackup, Me.pan1_Fill_Panel, Me.frm_ADMIN_ODRZAVANJE_Fill_Panel})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 356)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_ADMIN_ODRZAVANJE"
    End Sub

End Class
