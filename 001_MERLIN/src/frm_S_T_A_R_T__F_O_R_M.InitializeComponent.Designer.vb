Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' The designer part of the start form: the login panel (password), and the main panel with the
''' server fields, the source and destination databases, the numbered steps of the year change,
''' the table list and the result grid; the PRODUX drop-down holds the tools of UltraToolbarsManager1
''' (keys read by UltraToolbarsManager1_ToolClick).
''' </summary>
Partial Public Class frm_S_T_A_R_T__F_O_R_M

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.panLogin = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.MaskedTextBox()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.pan4 = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txt_server = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txt_user = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txt_pswd = New System.Windows.Forms.TextBox()
        Me.btn_test = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDB_SOURCE = New System.Windows.Forms.TextBox()
        Me.btnListDB_Source = New Infragistics.Win.Misc.UltraButton()
        Me.btnTablice_source = New System.Windows.Forms.Button()
        Me.btnSQL_SOURCE = New System.Windows.Forms.Button()
        Me.btnAzuriranje_SOURCE = New System.Windows.Forms.Button()
        Me.btnEditConnectionString = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_CON_STR_IZVOR = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDB_Destination = New System.Windows.Forms.TextBox()
        Me.btnListDB_Destination = New Infragistics.Win.Misc.UltraButton()
        Me.btnTablice_DESTINATION = New System.Windows.Forms.Button()
        Me.btnSQL_DESTINATION = New System.Windows.Forms.Button()
        Me.lbl_CON_STR_DESTINATION = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtConStrOdred = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnFolderCreateForIzvorna = New System.Windows.Forms.Button()
        Me.btnDB_CRETE = New System.Windows.Forms.Button()
        Me.btnAzuriranje_DESTINATION = New System.Windows.Forms.Button()
        Me.btnDELETE_DESTINATION_DARA = New System.Windows.Forms.Button()
        Me.btnTransferData = New System.Windows.Forms.Button()
        Me.btnRecalculate = New System.Windows.Forms.Button()
        Me.btnTransferDocCurrData = New System.Windows.Forms.Button()
        Me.btnLock = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTABLICE = New System.Windows.Forms.TextBox()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pan3 = New System.Windows.Forms.Panel()
        Me.pan3_Fill_Panel = New Infragistics.Win.Misc.UltraPanel()
        Me.ddPRODUX = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsCoppy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.bwDataCopy = New System.ComponentModel.BackgroundWorker()
        Me.bwDelete = New System.ComponentModel.BackgroundWorker()
        Me.bwDirectoryCopy = New System.ComponentModel.BackgroundWorker()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panLogin: user name and password
        '
        Me.PictureBox1.Location = New System.Drawing.Point(16, 24)
        Me.PictureBox1.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox1.Name = "PictureBox1"
        Me.Label6.Text = "Korisničko ime"
        Me.Label6.SetBounds(96, 28, 100, 20)
        Me.txtUserName.SetBounds(200, 25, 160, 20)
        Me.txtUserName.Name = "txtUserName"
        Me.Label5.Text = "Lozinka"
        Me.Label5.SetBounds(96, 58, 100, 20)
        Me.txtPassword.SetBounds(200, 55, 160, 20)
        Me.txtPassword.PasswordChar = "*"c
        Me.txtPassword.Name = "txtPassword"
        Me.btnOK.Text = "OK"
        Me.btnOK.SetBounds(200, 90, 76, 28)
        Me.btnOK.Name = "btnOK"
        Me.btnCancel.Text = "Odustani"
        Me.btnCancel.SetBounds(284, 90, 76, 28)
        Me.btnCancel.Name = "btnCancel"
        Me.GroupBox1.Text = "Prijava"
        Me.GroupBox1.SetBounds(200, 120, 380, 134)
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.PictureBox1, Me.Label6, Me.txtUserName, Me.Label5, Me.txtPassword, Me.btnOK, Me.btnCancel})
        Me.panLogin.Controls.Add(Me.GroupBox1)
        Me.panLogin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panLogin.Name = "panLogin"
        '
        'pan4: server, databases and the steps
        '
        Me.Label30.Text = "Server" : Me.Label30.SetBounds(8, 10, 90, 20)
        Me.txt_server.SetBounds(100, 8, 200, 20) : Me.txt_server.Name = "txt_server"
        Me.Label26.Text = "Korisnik" : Me.Label26.SetBounds(8, 34, 90, 20)
        Me.txt_user.SetBounds(100, 32, 200, 20) : Me.txt_user.Name = "txt_user"
        Me.Label24.Text = "Lozinka" : Me.Label24.SetBounds(8, 58, 90, 20)
        Me.txt_pswd.SetBounds(100, 56, 200, 20) : Me.txt_pswd.Name = "txt_pswd"
        Me.txt_pswd.UseSystemPasswordChar = True
        Me.btn_test.Text = "Test" : Me.btn_test.SetBounds(306, 54, 60, 24) : Me.btn_test.Name = "btn_test"

        Me.Label12.Text = "Izvorna baza" : Me.Label12.SetBounds(8, 90, 90, 20)
        Me.txtDB_SOURCE.SetBounds(100, 88, 200, 20) : Me.txtDB_SOURCE.Name = "txtDB_SOURCE"
        Me.btnListDB_Source.Text = "..." : Me.btnListDB_Source.SetBounds(306, 86, 30, 24) : Me.btnListDB_Source.Name = "btnListDB_Source"
        Me.btnTablice_source.Text = "Tablice" : Me.btnTablice_source.SetBounds(340, 86, 60, 24) : Me.btnTablice_source.Name = "btnTablice_source"
        Me.btnSQL_SOURCE.Text = "SQL" : Me.btnSQL_SOURCE.SetBounds(404, 86, 50, 24) : Me.btnSQL_SOURCE.Name = "btnSQL_SOURCE"
        Me.btnAzuriranje_SOURCE.Text = "Ažuriranje" : Me.btnAzuriranje_SOURCE.SetBounds(458, 86, 80, 24) : Me.btnAzuriranje_SOURCE.Name = "btnAzuriranje_SOURCE"
        Me.btnEditConnectionString.Text = "..." : Me.btnEditConnectionString.SetBounds(8, 112, 30, 20) : Me.btnEditConnectionString.Name = "btnEditConnectionString"
        Me.lbl_CON_STR_IZVOR.SetBounds(42, 114, 496, 18) : Me.lbl_CON_STR_IZVOR.Name = "lbl_CON_STR_IZVOR"
        Me.lbl_CON_STR_IZVOR.ContextMenuStrip = Me.cmsCoppy

        Me.Label1.Text = "Odredišna baza" : Me.Label1.SetBounds(8, 142, 90, 20)
        Me.txtDB_Destination.SetBounds(100, 140, 200, 20) : Me.txtDB_Destination.Name = "txtDB_Destination"
        Me.btnListDB_Destination.Text = "..." : Me.btnListDB_Destination.SetBounds(306, 138, 30, 24) : Me.btnListDB_Destination.Name = "btnListDB_Destination"
        Me.btnTablice_DESTINATION.Text = "Tablice" : Me.btnTablice_DESTINATION.SetBounds(340, 138, 60, 24) : Me.btnTablice_DESTINATION.Name = "btnTablice_DESTINATION"
        Me.btnSQL_DESTINATION.Text = "SQL" : Me.btnSQL_DESTINATION.SetBounds(404, 138, 50, 24) : Me.btnSQL_DESTINATION.Name = "btnSQL_DESTINATION"
        Me.lbl_CON_STR_DESTINATION.SetBounds(42, 166, 496, 18) : Me.lbl_CON_STR_DESTINATION.Name = "lbl_CON_STR_DESTINATION"
        Me.lbl_CON_STR_DESTINATION.ContextMenuStrip = Me.cmsCoppy
        Me.Label3.Text = "Conn. string odredišta" : Me.Label3.SetBounds(8, 190, 130, 20)
        Me.txtConStrOdred.SetBounds(140, 188, 330, 20) : Me.txtConStrOdred.Name = "txtConStrOdred"
        Me.Button1.Text = "Test" : Me.Button1.SetBounds(474, 186, 64, 24) : Me.Button1.Name = "Button1"

        Me.btnFolderCreateForIzvorna.Text = "0. Kopija programa za izvornu bazu" : Me.btnFolderCreateForIzvorna.SetBounds(8, 220, 530, 26) : Me.btnFolderCreateForIzvorna.Name = "btnFolderCreateForIzvorna"
        Me.btnDB_CRETE.Text = "1. Kreiranje nove baze" : Me.btnDB_CRETE.SetBounds(8, 248, 530, 26) : Me.btnDB_CRETE.Name = "btnDB_CRETE"
        Me.btnAzuriranje_DESTINATION.Text = "2. Ažuriranje odredišne baze" : Me.btnAzuriranje_DESTINATION.SetBounds(8, 276, 530, 26) : Me.btnAzuriranje_DESTINATION.Name = "btnAzuriranje_DESTINATION"
        Me.btnDELETE_DESTINATION_DARA.Text = "3. Brisanje podataka zadanih tablica iz odredišne baze" : Me.btnDELETE_DESTINATION_DARA.SetBounds(8, 304, 530, 26) : Me.btnDELETE_DESTINATION_DARA.Name = "btnDELETE_DESTINATION_DARA"
        Me.btnTransferData.Text = "4. Prebacivanje podataka zadanih tablica iz izvorne u odredišnu bazu" : Me.btnTransferData.SetBounds(8, 332, 530, 26) : Me.btnTransferData.Name = "btnTransferData"
        Me.btnRecalculate.Text = "5. Rekalkuliranje šifrarnika u valutu EUR" : Me.btnRecalculate.SetBounds(8, 360, 530, 26) : Me.btnRecalculate.Name = "btnRecalculate"
        Me.btnTransferDocCurrData.Text = "6. Prebacivanje dokumenata" : Me.btnTransferDocCurrData.SetBounds(8, 388, 530, 26) : Me.btnTransferDocCurrData.Name = "btnTransferDocCurrData"
        Me.btnLock.Text = "7. Zaključavanje godine izvorne baze" : Me.btnLock.SetBounds(8, 416, 530, 26) : Me.btnLock.Name = "btnLock"
        Me.Button2.Text = "8. Program na odredišnu bazu" : Me.Button2.SetBounds(8, 444, 530, 26) : Me.Button2.Name = "Button2"

        Me.Label4.Text = "Tablice (jedna u retku)" : Me.Label4.SetBounds(8, 478, 200, 18)
        Me.txtTABLICE.Multiline = True
        Me.txtTABLICE.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTABLICE.SetBounds(8, 498, 530, 120) : Me.txtTABLICE.Name = "txtTABLICE"
        Me.txtTABLICE.ContextMenuStrip = Me.ContextMenuStrip1
        Me.pan4.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label30, Me.txt_server, Me.Label26, Me.txt_user, Me.Label24, Me.txt_pswd, Me.btn_test, _
            Me.Label12, Me.txtDB_SOURCE, Me.btnListDB_Source, Me.btnTablice_source, Me.btnSQL_SOURCE, Me.btnAzuriranje_SOURCE, Me.btnEditConnectionString, Me.lbl_CON_STR_IZVOR, _
            Me.Label1, Me.txtDB_Destination, Me.btnListDB_Destination, Me.btnTablice_DESTINATION, Me.btnSQL_DESTINATION, Me.lbl_CON_STR_DESTINATION, Me.Label3, Me.txtConStrOdred, Me.Button1, _
            Me.btnFolderCreateForIzvorna, Me.btnDB_CRETE, Me.btnAzuriranje_DESTINATION, Me.btnDELETE_DESTINATION_DARA, Me.btnTransferData, Me.btnRecalculate, Me.btnTransferDocCurrData, _
            Me.btnLock, Me.Button2, Me.Label4, Me.txtTABLICE})
        Me.pan4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan4.AutoScroll = True
        Me.pan4.Name = "pan4"
        '
        'grdItems: result of the delete and copy steps
        '
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.Name = "grdItems"
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.SplitterDistance = 550
        Me.SplitContainer1.Panel1.Controls.Add(Me.pan4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.grdItems)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.UltraTabPageControl2.Controls.Add(Me.SplitContainer1)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Dim UltraTab1 As New Infragistics.Win.UltraWinTabControl.UltraTab()
        UltraTab1.Key = "PRIJENOS"
        UltraTab1.Text = "Prijenos podataka"
        UltraTab1.TabPage = Me.UltraTabPageControl2
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        Me.UltraTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl2.Name = "UltraTabControl2"
        '
        'pan3: PRODUX tools and closing
        '
        Me.ddPRODUX.Text = "PRODUX"
        Me.ddPRODUX.SetBounds(8, 6, 120, 28)
        Me.ddPRODUX.PopupItemKey = "PRODUX"
        Me.ddPRODUX.PopupItemProvider = Me.UltraToolbarsManager1
        Me.ddPRODUX.Name = "ddPRODUX"
        Me.btnClose.Text = "Zatvori"
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnClose.SetBounds(880, 6, 100, 28)
        Me.btnClose.Name = "btnClose"
        Me.pan3_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan3_Fill_Panel.ClientArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.ddPRODUX, Me.btnClose})
        Me.pan3.Controls.Add(Me.pan3_Fill_Panel)
        Me.pan3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan3.Height = 40
        Me.pan3.Name = "pan3"
        Me.panMain.Controls.Add(Me.UltraTabControl2)
        Me.panMain.Controls.Add(Me.pan3)
        Me.panMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMain.Name = "panMain"
        '
        'context menus: copy the text of the control the menu was opened on
        '
        Me.KopirajToolStripMenuItem.Text = "Kopiraj"
        Me.ContextMenuStrip1.Items.Add(Me.KopirajToolStripMenuItem)
        Me.KopirajToolStripMenuItem2.Text = "Kopiraj"
        Me.CancelToolStripMenuItem.Text = "Odustani"
        Me.cmsCoppyCancel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopirajToolStripMenuItem2, Me.CancelToolStripMenuItem})
        Me.ToolStripMenuItem1.Text = "Kopiraj"
        Me.cmsCoppy.Items.Add(Me.ToolStripMenuItem1)
        '
        'UltraToolbarsManager1: the tools of the PRODUX drop-down
        '
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Dim PopupMenuTool1 As New PopupMenuTool("PRODUX")
        PopupMenuTool1.SharedPropsInternal.Caption = "PRODUX"
        Dim aTools() As String = {"PRENOS_DOKUMENATA", "Prijenos dokumenata", "OPEN_AVANSI", "Prijenos otvorenih avansa", _
            "RECALCULATE_IVENTURA", "Rekalkulacija inventure", "POCETNO_STANJE", "Početno stanje iz inventure", _
            "OFFSET_SETTINGS", "Postavljanje ofseta dokumenata"}
        Dim lTools As New List(Of ToolBase) From {PopupMenuTool1}
        For i As Integer = 0 To aTools.Length - 1 Step 2
            Dim oTool As New ButtonTool(aTools(i))
            oTool.SharedPropsInternal.Caption = aTools(i + 1)
            lTools.Add(oTool)
            PopupMenuTool1.Tools.AddRange(New ToolBase() {New ButtonTool(aTools(i))})
        Next
        Me.UltraToolbarsManager1.Tools.AddRange(lTools.ToArray())
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left.DockedPosition = DockedPosition.Left
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left.Width = 0
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right.DockedPosition = DockedPosition.Right
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right.Width = 0
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top.DockedPosition = DockedPosition.Top
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top.Height = 0
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom.DockedPosition = DockedPosition.Bottom
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom.Height = 0
        '
        'frm_S_T_A_R_T__F_O_R_M
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Controls.Add(Me.panMain)
        Me.Controls.Add(Me.panLogin)
        Me.Controls.Add(Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top)
        Me.KeyPreview = True
        Me.Name = "frm_S_T_A_R_T__F_O_R_M"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MERLIN - prijenos podataka u novu godinu"
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

End Class
