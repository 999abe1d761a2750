Partial Class frm_REZERVACIJE
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_REZERVACIJE))
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim dateInterval1 As Infragistics.Win.UltraWinSchedule.DateInterval = New Infragistics.Win.UltraWinSchedule.DateInterval
        Dim dateInterval2 As Infragistics.Win.UltraWinSchedule.DateInterval = New Infragistics.Win.UltraWinSchedule.DateInterval
        Dim dateInterval3 As Infragistics.Win.UltraWinSchedule.DateInterval = New Infragistics.Win.UltraWinSchedule.DateInterval
        Dim dateInterval4 As Infragistics.Win.UltraWinSchedule.DateInterval = New Infragistics.Win.UltraWinSchedule.DateInterval
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TIME_LINE")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Dnevni")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tjedni")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Mjesecni")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Podsjetnici")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("GUI")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KORISNICI")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SEARCH_FREE_RESOURCE")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Lista")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SETTINGS")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Dnevni")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tjedni")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Mjesecni")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Lista")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Podsjetnici")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Legenda")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TIME_LINE")
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SETTINGS")
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ButtonTool1")
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KORISNICI")
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SEARCH_FREE_RESOURCE")
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("GUI")
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.pan2 = New System.Windows.Forms.Panel
        Me.pan2_Fill_Panel = New Infragistics.Win.Misc.UltraPanel
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton
        Me.btnPrintPreview = New Infragistics.Win.Misc.UltraButton
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton
        Me.btnClose = New Infragistics.Win.Misc.UltraButton
        Me.pan1 = New System.Windows.Forms.Panel
        Me.panPoslJed = New System.Windows.Forms.Panel
        Me.btnListPoslJed = New Infragistics.Win.Misc.UltraButton
        Me.lblPoslJed = New Infragistics.Win.Misc.UltraLabel
        Me.cbPoslJed = New System.Windows.Forms.CheckBox
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel
        Me.panTip = New System.Windows.Forms.Panel
        Me.lblTipResursa = New Infragistics.Win.Misc.UltraLabel
        Me.btnListResurseTip = New Infragistics.Win.Misc.UltraButton
        Me.cbTipResursa = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbStatus = New System.Windows.Forms.CheckBox
        Me.panStatus = New System.Windows.Forms.Panel
        Me.btnListStatus = New Infragistics.Win.Misc.UltraButton
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbContact = New System.Windows.Forms.CheckBox
        Me.cbKorisnik = New System.Windows.Forms.CheckBox
        Me.panKorisnik = New System.Windows.Forms.Panel
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton
        Me.lblKorisnik = New Infragistics.Win.Misc.UltraLabel
        Me.panContact = New System.Windows.Forms.Panel
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel
        Me.panCompany = New System.Windows.Forms.Panel
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel
        Me.cbCompany = New System.Windows.Forms.CheckBox
        Me.panDate = New System.Windows.Forms.Panel
        Me.dtEnd = New System.Windows.Forms.DateTimePicker
        Me.dtStart = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblTitle1 = New System.Windows.Forms.Label
        Me.lblTitle2 = New System.Windows.Forms.Label
        Me.btnFind = New Infragistics.Win.Misc.UltraButton
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Panel1_Fill_Panel = New Infragistics.Win.Misc.UltraPanel
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer
        Me.UltraMonthViewSingle1 = New Infragistics.Win.UltraWinSchedule.UltraMonthViewSingle
        Me.UltraCalendarLook1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.UltraDayView1 = New Infragistics.Win.UltraWinSchedule.UltraDayView
        Me.UltraWeekView1 = New Infragistics.Win.UltraWinSchedule.UltraWeekView
        Me.ultraTimelineView1 = New Infragistics.Win.UltraWinSchedule.UltraTimelineView
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.UltraMonthViewMulti1 = New Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
        Me.Label5 = New System.Windows.Forms.Label
        Me._Panel1_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Panel1_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel1_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel1_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.Panel2_Fill_Panel = New Infragistics.Win.Misc.UltraPanel
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton
        Me.lblTitle = New System.Windows.Forms.Label
        Me.tt_INFO = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.UltraSchedulePrintDocument1 = New Infragistics.Win.UltraWinSchedule.UltraSchedulePrintDocument(Me.components)
        Me.PrintPreviewDialog2 = New System.Windows.Forms.PrintPreviewDialog
        Me.UltraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        Me.bwAutoRefresh = New System.ComponentModel.BackgroundWorker
        Me.lbl_DATA_DATE_INFO = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.UltraCalendarInfo1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.AddReservarion = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteAppointmentMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.EditAppointmentMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.pan2.SuspendLayout()
        Me.pan2_Fill_Panel.ClientArea.SuspendLayout()
        Me.pan2_Fill_Panel.SuspendLayout()
        Me.pan1.SuspendLayout()
        Me.panPoslJed.SuspendLayout()
        Me.panTip.SuspendLayout()
        Me.panStatus.SuspendLayout()
        Me.panKorisnik.SuspendLayout()
        Me.panContact.SuspendLayout()
        Me.panCompany.SuspendLayout()
        Me.panDate.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1_Fill_Panel.ClientArea.SuspendLayout()
        Me.Panel1_Fill_Panel.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.UltraMonthViewSingle1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDayView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraWeekView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ultraTimelineView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenu1.SuspendLayout()
        CType(Me.UltraMonthViewMulti1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2_Fill_Panel.ClientArea.SuspendLayout()
        Me.Panel2_Fill_Panel.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtFind
        '
        Me.txtFind.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFind.BackColor = System.Drawing.Color.White
        Me.txtFind.ForeColor = System.Drawing.Color.Black
        Me.txtFind.Location = New System.Drawing.Point(89, 89)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(150, 20)
        Me.txtFind.TabIndex = 3
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan2.Controls.Add(Me.pan2_Fill_Panel)
        Me.pan2.Location = New System.Drawing.Point(5, 495)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(997, 45)
        Me.pan2.TabIndex = 1
        '
        'pan2_Fill_Panel
        '
        '
        'pan2_Fill_Panel.ClientArea
        '
        Me.pan2_Fill_Panel.ClientArea.Controls.Add(Me.btnExportExcel)
        Me.pan2_Fill_Panel.ClientArea.Controls.Add(Me.btnPrintPreview)
        Me.pan2_Fill_Panel.ClientArea.Controls.Add(Me.btnPrint)
        Me.pan2_Fill_Panel.ClientArea.Controls.Add(Me.btnClose)
        Me.pan2_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.pan2_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan2_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.pan2_Fill_Panel.Name = "pan2_Fill_Panel"
        Me.pan2_Fill_Panel.Size = New System.Drawing.Size(997, 45)
        Me.pan2_Fill_Panel.TabIndex = 0
        '
        'btnExportExcel
        '
        Me.btnExportExcel.AcceptsFocus = False
        Me.btnExportExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.DarkGray
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.Image = My.Resources.Resources.EXCEL_ICON
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnExportExcel.Appearance = Appearance1
        Me.btnExportExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnExportExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnExportExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnExportExcel.HotTrackAppearance = Appearance2
        Me.btnExportExcel.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnExportExcel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExportExcel.Location = New System.Drawing.Point(669, 9)
        Me.btnExportExcel.Name = "btnExportExcel"
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExportExcel.PressedAppearance = Appearance3
        Me.btnExportExcel.Size = New System.Drawing.Size(103, 28)
        Me.btnExportExcel.TabIndex = 340
        Me.btnExportExcel.Text = "Izvoz u excel"
        Me.btnExportExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExportExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrintPreview
        '
        Me.btnPrintPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.Image = My.Resources.Resources.DOC_PREVIEW
        Me.btnPrintPreview.Appearance = Appearance4
        Me.btnPrintPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrintPreview.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnPrintPreview.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintPreview.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnPrintPreview.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrintPreview.Location = New System.Drawing.Point(778, 10)
        Me.btnPrintPreview.Name = "btnPrintPreview"
        Me.btnPrintPreview.Size = New System.Drawing.Size(103, 28)
        Me.btnPrintPreview.TabIndex = 5
        Me.btnPrintPreview.Text = "&Ispis"
        Me.btnPrintPreview.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrintPreview.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.Image = My.Resources.Resources.ispis
        Me.btnPrint.Appearance = Appearance5
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnPrint.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrint.Location = New System.Drawing.Point(540, 8)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(94, 30)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = "&Ispis"
        Me.btnPrint.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnPrint.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.Image = My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance6
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(887, 9)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(103, 28)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.panPoslJed)
        Me.pan1.Controls.Add(Me.cbPoslJed)
        Me.pan1.Controls.Add(Me.lblResult)
        Me.pan1.Controls.Add(Me.panTip)
        Me.pan1.Controls.Add(Me.cbTipResursa)
        Me.pan1.Controls.Add(Me.Label3)
        Me.pan1.Controls.Add(Me.cbStatus)
        Me.pan1.Controls.Add(Me.panStatus)
        Me.pan1.Controls.Add(Me.Label2)
        Me.pan1.Controls.Add(Me.cbContact)
        Me.pan1.Controls.Add(Me.txtFind)
        Me.pan1.Controls.Add(Me.cbKorisnik)
        Me.pan1.Controls.Add(Me.panKorisnik)
        Me.pan1.Controls.Add(Me.panContact)
        Me.pan1.Controls.Add(Me.panCompany)
        Me.pan1.Controls.Add(Me.cbCompany)
        Me.pan1.Controls.Add(Me.panDate)
        Me.pan1.Controls.Add(Me.lblTitle1)
        Me.pan1.Controls.Add(Me.lblTitle2)
        Me.pan1.Controls.Add(Me.btnFind)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(246, 430)
        Me.pan1.TabIndex = 0
        '
        'panPoslJed
        '
        Me.panPoslJed.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panPoslJed.Controls.Add(Me.btnListPoslJed)
        Me.panPoslJed.Controls.Add(Me.lblPoslJed)
        Me.panPoslJed.Location = New System.Drawing.Point(89, 112)
        Me.panPoslJed.Name = "panPoslJed"
        Me.panPoslJed.Size = New System.Drawing.Size(153, 30)
        Me.panPoslJed.TabIndex = 5
        Me.panPoslJed.Visible = False
        '
        'btnListPoslJed
        '
        Me.btnListPoslJed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.Image = My.Resources.Resources.find2
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListPoslJed.Appearance = Appearance7
        Me.btnListPoslJed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListPoslJed.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnListPoslJed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListPoslJed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListPoslJed.HotTrackAppearance = Appearance8
        Me.btnListPoslJed.Location = New System.Drawing.Point(125, 3)
        Me.btnListPoslJed.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListPoslJed.Name = "btnListPoslJed"
        Me.btnListPoslJed.ShowOutline = False
        Me.btnListPoslJed.Size = New System.Drawing.Size(26, 24)
        Me.btnListPoslJed.TabIndex = 0
        Me.btnListPoslJed.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListPoslJed.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblPoslJed
        '
        Me.lblPoslJed.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance9.TextVAlignAsString = "Middle"
        Me.lblPoslJed.Appearance = Appearance9
        Me.lblPoslJed.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPoslJed.Location = New System.Drawing.Point(3, 3)
        Me.lblPoslJed.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblPoslJed.Name = "lblPoslJed"
        Me.lblPoslJed.Size = New System.Drawing.Size(119, 23)
        Me.lblPoslJed.TabIndex = 340
        '
        'cbPoslJed
        '
        Me.cbPoslJed.AutoEllipsis = True
        Me.cbPoslJed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbPoslJed.Location = New System.Drawing.Point(9, 112)
        Me.cbPoslJed.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbPoslJed.Name = "cbPoslJed"
        Me.cbPoslJed.Size = New System.Drawing.Size(75, 34)
        Me.cbPoslJed.TabIndex = 4
        Me.cbPoslJed.Text = "Poslovna jedinica"
        Me.cbPoslJed.UseVisualStyleBackColor = True
        '
        'lblResult
        '
        Me.lblResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance10.TextVAlignAsString = "Middle"
        Me.lblResult.Appearance = Appearance10
        Me.lblResult.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblResult.Location = New System.Drawing.Point(9, 391)
        Me.lblResult.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(232, 31)
        Me.lblResult.TabIndex = 19
        '
        'panTip
        '
        Me.panTip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panTip.Controls.Add(Me.lblTipResursa)
        Me.panTip.Controls.Add(Me.btnListResurseTip)
        Me.panTip.Location = New System.Drawing.Point(89, 148)
        Me.panTip.Name = "panTip"
        Me.panTip.Size = New System.Drawing.Size(153, 30)
        Me.panTip.TabIndex = 7
        '
        'lblTipResursa
        '
        Me.lblTipResursa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance11.TextVAlignAsString = "Middle"
        Me.lblTipResursa.Appearance = Appearance11
        Me.lblTipResursa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTipResursa.Location = New System.Drawing.Point(3, 3)
        Me.lblTipResursa.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblTipResursa.Name = "lblTipResursa"
        Me.lblTipResursa.Size = New System.Drawing.Size(119, 23)
        Me.lblTipResursa.TabIndex = 213
        '
        'btnListResurseTip
        '
        Me.btnListResurseTip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        Appearance12.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListResurseTip.Appearance = Appearance12
        Me.btnListResurseTip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListResurseTip.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnListResurseTip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListResurseTip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListResurseTip.HotTrackAppearance = Appearance13
        Me.btnListResurseTip.Location = New System.Drawing.Point(125, 3)
        Me.btnListResurseTip.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListResurseTip.Name = "btnListResurseTip"
        Me.btnListResurseTip.ShowOutline = False
        Me.btnListResurseTip.Size = New System.Drawing.Size(26, 24)
        Me.btnListResurseTip.TabIndex = 0
        Me.btnListResurseTip.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListResurseTip.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbTipResursa
        '
        Me.cbTipResursa.AutoEllipsis = True
        Me.cbTipResursa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbTipResursa.Location = New System.Drawing.Point(9, 148)
        Me.cbTipResursa.Name = "cbTipResursa"
        Me.cbTipResursa.Size = New System.Drawing.Size(75, 35)
        Me.cbTipResursa.TabIndex = 6
        Me.cbTipResursa.Text = "Tip resursa"
        Me.cbTipResursa.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoEllipsis = True
        Me.Label3.Location = New System.Drawing.Point(7, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 30)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Razdoblje:"
        '
        'cbStatus
        '
        Me.cbStatus.AutoEllipsis = True
        Me.cbStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbStatus.Location = New System.Drawing.Point(9, 284)
        Me.cbStatus.Name = "cbStatus"
        Me.cbStatus.Size = New System.Drawing.Size(75, 32)
        Me.cbStatus.TabIndex = 14
        Me.cbStatus.Text = "Status"
        Me.cbStatus.UseVisualStyleBackColor = True
        '
        'panStatus
        '
        Me.panStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panStatus.Controls.Add(Me.btnListStatus)
        Me.panStatus.Controls.Add(Me.lblStatus)
        Me.panStatus.Location = New System.Drawing.Point(89, 284)
        Me.panStatus.Name = "panStatus"
        Me.panStatus.Size = New System.Drawing.Size(153, 30)
        Me.panStatus.TabIndex = 15
        '
        'btnListStatus
        '
        Me.btnListStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.Image = CType(resources.GetObject("Appearance14.Image"), Object)
        Appearance14.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListStatus.Appearance = Appearance14
        Me.btnListStatus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListStatus.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnListStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListStatus.HotTrackAppearance = Appearance15
        Me.btnListStatus.Location = New System.Drawing.Point(125, 3)
        Me.btnListStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListStatus.Name = "btnListStatus"
        Me.btnListStatus.ShowOutline = False
        Me.btnListStatus.Size = New System.Drawing.Size(26, 24)
        Me.btnListStatus.TabIndex = 0
        Me.btnListStatus.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListStatus.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance16.TextVAlignAsString = "Middle"
        Me.lblStatus.Appearance = Appearance16
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(3, 3)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(119, 23)
        Me.lblStatus.TabIndex = 214
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.Location = New System.Drawing.Point(6, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Partner, opis:"
        '
        'cbContact
        '
        Me.cbContact.AutoEllipsis = True
        Me.cbContact.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbContact.Location = New System.Drawing.Point(9, 222)
        Me.cbContact.Name = "cbContact"
        Me.cbContact.Size = New System.Drawing.Size(75, 17)
        Me.cbContact.TabIndex = 10
        Me.cbContact.Text = "Kontakt"
        Me.cbContact.UseVisualStyleBackColor = True
        '
        'cbKorisnik
        '
        Me.cbKorisnik.AutoEllipsis = True
        Me.cbKorisnik.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbKorisnik.Location = New System.Drawing.Point(9, 257)
        Me.cbKorisnik.Name = "cbKorisnik"
        Me.cbKorisnik.Size = New System.Drawing.Size(75, 17)
        Me.cbKorisnik.TabIndex = 12
        Me.cbKorisnik.Text = "Korisnik"
        Me.cbKorisnik.UseVisualStyleBackColor = True
        '
        'panKorisnik
        '
        Me.panKorisnik.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panKorisnik.Controls.Add(Me.btnListUsers)
        Me.panKorisnik.Controls.Add(Me.lblKorisnik)
        Me.panKorisnik.Location = New System.Drawing.Point(89, 250)
        Me.panKorisnik.Name = "panKorisnik"
        Me.panKorisnik.Size = New System.Drawing.Size(153, 30)
        Me.panKorisnik.TabIndex = 13
        '
        'btnListUsers
        '
        Me.btnListUsers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        Appearance17.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListUsers.Appearance = Appearance17
        Me.btnListUsers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListUsers.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnListUsers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListUsers.HotTrackAppearance = Appearance18
        Me.btnListUsers.Location = New System.Drawing.Point(125, 3)
        Me.btnListUsers.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListUsers.Name = "btnListUsers"
        Me.btnListUsers.ShowOutline = False
        Me.btnListUsers.Size = New System.Drawing.Size(26, 24)
        Me.btnListUsers.TabIndex = 0
        Me.btnListUsers.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListUsers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblKorisnik
        '
        Me.lblKorisnik.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance19.TextVAlignAsString = "Middle"
        Me.lblKorisnik.Appearance = Appearance19
        Me.lblKorisnik.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKorisnik.Location = New System.Drawing.Point(3, 3)
        Me.lblKorisnik.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblKorisnik.Name = "lblKorisnik"
        Me.lblKorisnik.Size = New System.Drawing.Size(119, 23)
        Me.lblKorisnik.TabIndex = 214
        '
        'panContact
        '
        Me.panContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panContact.Controls.Add(Me.btnListContacts)
        Me.panContact.Controls.Add(Me.lblContact)
        Me.panContact.Location = New System.Drawing.Point(89, 216)
        Me.panContact.Name = "panContact"
        Me.panContact.Size = New System.Drawing.Size(153, 30)
        Me.panContact.TabIndex = 11
        '
        'btnListContacts
        '
        Me.btnListContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        Appearance20.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListContacts.Appearance = Appearance20
        Me.btnListContacts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListContacts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnListContacts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListContacts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListContacts.HotTrackAppearance = Appearance21
        Me.btnListContacts.Location = New System.Drawing.Point(125, 3)
        Me.btnListContacts.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListContacts.Name = "btnListContacts"
        Me.btnListContacts.ShowOutline = False
        Me.btnListContacts.Size = New System.Drawing.Size(26, 24)
        Me.btnListContacts.TabIndex = 1
        Me.btnListContacts.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblContact
        '
        Me.lblContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance22.TextVAlignAsString = "Middle"
        Me.lblContact.Appearance = Appearance22
        Me.lblContact.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblContact.Location = New System.Drawing.Point(3, 3)
        Me.lblContact.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(119, 23)
        Me.lblContact.TabIndex = 0
        '
        'panCompany
        '
        Me.panCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panCompany.Controls.Add(Me.btnListComp)
        Me.panCompany.Controls.Add(Me.lblCompany)
        Me.panCompany.Location = New System.Drawing.Point(89, 182)
        Me.panCompany.Name = "panCompany"
        Me.panCompany.Size = New System.Drawing.Size(153, 30)
        Me.panCompany.TabIndex = 9
        '
        'btnListComp
        '
        Me.btnListComp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.Image = CType(resources.GetObject("Appearance23.Image"), Object)
        Appearance23.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance23.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListComp.Appearance = Appearance23
        Me.btnListComp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListComp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnListComp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListComp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListComp.HotTrackAppearance = Appearance24
        Me.btnListComp.Location = New System.Drawing.Point(125, 3)
        Me.btnListComp.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListComp.Name = "btnListComp"
        Me.btnListComp.ShowOutline = False
        Me.btnListComp.Size = New System.Drawing.Size(26, 24)
        Me.btnListComp.TabIndex = 0
        Me.btnListComp.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListComp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblCompany
        '
        Me.lblCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance25.TextVAlignAsString = "Middle"
        Me.lblCompany.Appearance = Appearance25
        Me.lblCompany.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCompany.Location = New System.Drawing.Point(3, 3)
        Me.lblCompany.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(119, 23)
        Me.lblCompany.TabIndex = 214
        '
        'cbCompany
        '
        Me.cbCompany.AutoEllipsis = True
        Me.cbCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbCompany.Location = New System.Drawing.Point(9, 189)
        Me.cbCompany.Name = "cbCompany"
        Me.cbCompany.Size = New System.Drawing.Size(75, 17)
        Me.cbCompany.TabIndex = 8
        Me.cbCompany.Text = "Firma"
        Me.cbCompany.UseVisualStyleBackColor = True
        '
        'panDate
        '
        Me.panDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panDate.Controls.Add(Me.dtEnd)
        Me.panDate.Controls.Add(Me.dtStart)
        Me.panDate.Controls.Add(Me.Label1)
        Me.panDate.Controls.Add(Me.Label6)
        Me.panDate.Location = New System.Drawing.Point(71, 33)
        Me.panDate.Name = "panDate"
        Me.panDate.Size = New System.Drawing.Size(167, 53)
        Me.panDate.TabIndex = 1
        '
        'dtEnd
        '
        Me.dtEnd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtEnd.CalendarForeColor = System.Drawing.Color.Black
        Me.dtEnd.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtEnd.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dtEnd.CalendarTitleForeColor = System.Drawing.Color.White
        Me.dtEnd.CalendarTrailingForeColor = System.Drawing.Color.Gray
        Me.dtEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtEnd.Location = New System.Drawing.Point(35, 26)
        Me.dtEnd.Name = "dtEnd"
        Me.dtEnd.Size = New System.Drawing.Size(131, 20)
        Me.dtEnd.TabIndex = 1
        '
        'dtStart
        '
        Me.dtStart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtStart.CalendarForeColor = System.Drawing.Color.Black
        Me.dtStart.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtStart.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dtStart.CalendarTitleForeColor = System.Drawing.Color.White
        Me.dtStart.CalendarTrailingForeColor = System.Drawing.Color.Gray
        Me.dtStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtStart.Location = New System.Drawing.Point(34, 3)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.Size = New System.Drawing.Size(131, 20)
        Me.dtStart.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Do:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Od:"
        '
        'lblTitle1
        '
        Me.lblTitle1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle1.AutoEllipsis = True
        Me.lblTitle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle1.ForeColor = System.Drawing.Color.White
        Me.lblTitle1.Location = New System.Drawing.Point(6, 362)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(236, 20)
        Me.lblTitle1.TabIndex = 18
        Me.lblTitle1.Text = "REZULTATI"
        Me.lblTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle2
        '
        Me.lblTitle2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle2.AutoEllipsis = True
        Me.lblTitle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle2.ForeColor = System.Drawing.Color.White
        Me.lblTitle2.Location = New System.Drawing.Point(6, 6)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(236, 20)
        Me.lblTitle2.TabIndex = 312
        Me.lblTitle2.Text = "POSTAVKE PRETRAGE"
        Me.lblTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFind
        '
        Appearance26.Image = My.Resources.Resources.trazi
        Appearance26.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnFind.Appearance = Appearance26
        Me.btnFind.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnFind.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance27.BackColor = System.Drawing.Color.Silver
        Appearance27.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.btnFind.HotTrackAppearance = Appearance27
        Me.btnFind.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnFind.Location = New System.Drawing.Point(6, 322)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(100, 34)
        Me.btnFind.TabIndex = 17
        Me.btnFind.Text = "&Traži"
        Me.btnFind.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnFind.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1_Fill_Panel)
        Me.SplitContainer1.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Left)
        Me.SplitContainer1.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Right)
        Me.SplitContainer1.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Bottom)
        Me.SplitContainer1.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Top)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2_Fill_Panel)
        Me.SplitContainer1.Size = New System.Drawing.Size(748, 430)
        Me.SplitContainer1.SplitterDistance = 693
        Me.SplitContainer1.TabIndex = 323
        '
        'Panel1_Fill_Panel
        '
        Me.Panel1_Fill_Panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'Panel1_Fill_Panel.ClientArea
        '
        Me.Panel1_Fill_Panel.ClientArea.Controls.Add(Me.SplitContainer3)
        Me.Panel1_Fill_Panel.ClientArea.Controls.Add(Me.Label5)
        Me.Panel1_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel1_Fill_Panel.Location = New System.Drawing.Point(0, 25)
        Me.Panel1_Fill_Panel.Name = "Panel1_Fill_Panel"
        Me.Panel1_Fill_Panel.Size = New System.Drawing.Size(693, 405)
        Me.Panel1_Fill_Panel.TabIndex = 0
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 3)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.UltraMonthViewSingle1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.grdItems)
        Me.SplitContainer3.Panel1.Controls.Add(Me.UltraDayView1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.UltraWeekView1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.ultraTimelineView1)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.UltraMonthViewMulti1)
        Me.SplitContainer3.Panel2Collapsed = True
        Me.SplitContainer3.Size = New System.Drawing.Size(691, 402)
        Me.SplitContainer3.SplitterDistance = 537
        Me.SplitContainer3.TabIndex = 335
        '
        'UltraMonthViewSingle1
        '
        Me.UltraMonthViewSingle1.AutoAppointmentDialog = False
        Me.UltraMonthViewSingle1.CalendarInfo = Me.UltraCalendarInfo1
        Me.UltraMonthViewSingle1.CalendarLook = Me.UltraCalendarLook1
        Me.UltraMonthViewSingle1.Location = New System.Drawing.Point(456, 12)
        Me.UltraMonthViewSingle1.Name = "UltraMonthViewSingle1"
        Me.UltraMonthViewSingle1.Size = New System.Drawing.Size(211, 154)
        Me.UltraMonthViewSingle1.TabIndex = 1
        Me.UltraMonthViewSingle1.TimeDisplayStyle = Infragistics.Win.UltraWinSchedule.TimeDisplayStyleEnum.Auto
        Me.UltraMonthViewSingle1.WeekHeaderDisplayStyle = Infragistics.Win.UltraWinSchedule.WeekHeaderDisplayStyle.FirstThreeLetters
        '
        'UltraCalendarLook1
        '
        Me.UltraCalendarLook1.ViewStyle = Infragistics.Win.UltraWinSchedule.ViewStyle.OutlookXP
        '
        'grdItems
        '
        Me.grdItems.AccessibleDescription = ""
        Me.grdItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdItems.Cursor = System.Windows.Forms.Cursors.Hand
        Me.grdItems.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdItems.DisplayLayout.InterBandSpacing = 18
        Me.grdItems.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.grdItems.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.grdItems.DisplayLayout.Override.RowSpacingAfter = 4
        Me.grdItems.DisplayLayout.Override.RowSpacingBefore = 2
        Me.grdItems.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.ExtendedAutoDrag
        Me.grdItems.DisplayLayout.RowConnectorColor = System.Drawing.Color.Black
        Me.grdItems.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.grdItems.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.grdItems.Location = New System.Drawing.Point(397, 188)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Size = New System.Drawing.Size(234, 180)
        Me.grdItems.TabIndex = 334
        '
        'UltraDayView1
        '
        Me.UltraDayView1.AllowColumnResizing = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraDayView1.AutoAppointmentDialog = False
        Me.UltraDayView1.CalendarInfo = Me.UltraCalendarInfo1
        Me.UltraDayView1.CalendarLook = Me.UltraCalendarLook1
        Me.UltraDayView1.Location = New System.Drawing.Point(43, 172)
        Me.UltraDayView1.Name = "UltraDayView1"
        Me.UltraDayView1.ShowOwnerHeader = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraDayView1.Size = New System.Drawing.Size(225, 240)
        Me.UltraDayView1.TabIndex = 335
        Me.UltraDayView1.Text = "UltraDayView1"
        '
        'UltraWeekView1
        '
        Me.UltraWeekView1.AutoAppointmentDialog = False
        Me.UltraWeekView1.CalendarInfo = Me.UltraCalendarInfo1
        Me.UltraWeekView1.CalendarLook = Me.UltraCalendarLook1
        Me.UltraWeekView1.Location = New System.Drawing.Point(68, 74)
        Me.UltraWeekView1.Name = "UltraWeekView1"
        Me.UltraWeekView1.Size = New System.Drawing.Size(290, 221)
        Me.UltraWeekView1.TabIndex = 2
        '
        'ultraTimelineView1
        '
        dateInterval1.IntervalUnits = Infragistics.Win.UltraWinSchedule.DateIntervalUnits.Month
        dateInterval2.IntervalUnits = Infragistics.Win.UltraWinSchedule.DateIntervalUnits.Week
        Me.ultraTimelineView1.AdditionalIntervals.Add(dateInterval1)
        Me.ultraTimelineView1.AdditionalIntervals.Add(dateInterval2)
        Me.ultraTimelineView1.AdditionalIntervals.Add(dateInterval3)
        Me.ultraTimelineView1.AutoAppointmentCreate = False
        Me.ultraTimelineView1.AutoAppointmentDialog = False
        Me.ultraTimelineView1.CalendarInfo = Me.UltraCalendarInfo1
        Me.ultraTimelineView1.CalendarLook = Me.UltraCalendarLook1
        Me.ultraTimelineView1.ColumnWidth = 0
        Me.ultraTimelineView1.ContextMenuStrip = Me.ContextMenu1
        Me.ultraTimelineView1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ultraTimelineView1.Location = New System.Drawing.Point(0, 0)
        Me.ultraTimelineView1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ultraTimelineView1.Name = "ultraTimelineView1"
        dateInterval4.HeaderTextFormat = "dd"
        Me.ultraTimelineView1.PrimaryInterval = dateInterval4
        Me.ultraTimelineView1.Size = New System.Drawing.Size(450, 110)
        Me.ultraTimelineView1.TabIndex = 336
        Me.ultraTimelineView1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ContextMenu1
        '
        Me.ContextMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddReservarion, Me.DeleteAppointmentMenu, Me.EditAppointmentMenu})
        Me.ContextMenu1.Name = "ContextMenuStrip1"
        Me.ContextMenu1.Size = New System.Drawing.Size(166, 70)
        Me.ContextMenu1.Text = "Kopiraj"
        '
        'UltraMonthViewMulti1
        '
        Me.UltraMonthViewMulti1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.UltraMonthViewMulti1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraMonthViewMulti1.Location = New System.Drawing.Point(0, 0)
        Me.UltraMonthViewMulti1.MonthOrientation = Infragistics.Win.UltraWinSchedule.MonthOrientation.AcrossThenDown
        Me.UltraMonthViewMulti1.Name = "UltraMonthViewMulti1"
        Appearance28.BackColor = System.Drawing.Color.LightSteelBlue
        Me.UltraMonthViewMulti1.ScrollButtonAppearance = Appearance28
        Me.UltraMonthViewMulti1.Size = New System.Drawing.Size(146, 130)
        Me.UltraMonthViewMulti1.TabIndex = 1
        Me.UltraMonthViewMulti1.UseAlternateMonthAppearances = True
        Me.UltraMonthViewMulti1.WeekNumbersVisible = True
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.Black
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(-51, -79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(773, 40)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Raspravna satnica"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_Panel1_Toolbars_Dock_Area_Left
        '
        Me._Panel1_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me._Panel1_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel1_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 27)
        Me._Panel1_Toolbars_Dock_Area_Left.Name = "_Panel1_Toolbars_Dock_Area_Left"
        Me._Panel1_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 403)
        Me._Panel1_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me.SplitContainer1.Panel1
        Me.UltraToolbarsManager1.LockToolbars = True
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowMenuShadows = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.ShowToolTips = False
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.FloatingLocation = New System.Drawing.Point(65, 297)
        UltraToolbar1.FloatingSize = New System.Drawing.Size(166, 22)
        ButtonTool7.InstanceProps.RecentlyUsed = False
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5, ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10})
        UltraToolbar1.Text = "UltraToolbar1"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.CaptionPlacement = Infragistics.Win.TextPlacement.AtLeft
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        ButtonTool11.SharedPropsInternal.Caption = "Dnevni"
        ButtonTool11.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool12.SharedPropsInternal.Caption = "Tjedni"
        ButtonTool12.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool13.SharedPropsInternal.Caption = "Mjesečni"
        ButtonTool13.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool14.SharedPropsInternal.Caption = "Lista rezervacija"
        ButtonTool14.SharedPropsInternal.CustomizerCaption = "Lista"
        ButtonTool14.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool15.SharedPropsInternal.Caption = "Podsjetnici"
        ButtonTool15.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool15.SharedPropsInternal.Visible = False
        ButtonTool16.SharedPropsInternal.Caption = "Legenda"
        ButtonTool16.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        Appearance29.Image = My.Resources.Resources.TIMELINE
        ButtonTool17.SharedPropsInternal.AppearancesSmall.Appearance = Appearance29
        ButtonTool17.SharedPropsInternal.Caption = "Vremenska lista"
        ButtonTool17.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance30.Image = My.Resources.Resources.Settings
        ButtonTool18.SharedPropsInternal.AppearancesSmall.Appearance = Appearance30
        ButtonTool18.SharedPropsInternal.Caption = "Postavke"
        ButtonTool18.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool19.SharedPropsInternal.Caption = "ButtonTool1"
        ButtonTool20.SharedPropsInternal.Caption = "Korisnici"
        ButtonTool20.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool20.SharedPropsInternal.Visible = False
        Appearance31.Image = My.Resources.Resources.FIND
        ButtonTool21.SharedPropsInternal.AppearancesSmall.Appearance = Appearance31
        ButtonTool21.SharedPropsInternal.Caption = "Pretraga slobodnih kapaciteta"
        ButtonTool21.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        Appearance32.Image = My.Resources.Resources.MAP_LOCATION
        ButtonTool22.SharedPropsInternal.AppearancesSmall.Appearance = Appearance32
        ButtonTool22.SharedPropsInternal.Caption = "GUI"
        ButtonTool22.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool11, ButtonTool12, ButtonTool13, ButtonTool14, ButtonTool15, ButtonTool16, ButtonTool17, ButtonTool18, ButtonTool19, ButtonTool20, ButtonTool21, ButtonTool22})
        Me.UltraToolbarsManager1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        '_Panel1_Toolbars_Dock_Area_Right
        '
        Me._Panel1_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me._Panel1_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel1_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(693, 27)
        Me._Panel1_Toolbars_Dock_Area_Right.Name = "_Panel1_Toolbars_Dock_Area_Right"
        Me._Panel1_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 403)
        Me._Panel1_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel1_Toolbars_Dock_Area_Bottom
        '
        Me._Panel1_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me._Panel1_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel1_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 430)
        Me._Panel1_Toolbars_Dock_Area_Bottom.Name = "_Panel1_Toolbars_Dock_Area_Bottom"
        Me._Panel1_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(693, 0)
        Me._Panel1_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel1_Toolbars_Dock_Area_Top
        '
        Me._Panel1_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me._Panel1_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Panel1_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Panel1_Toolbars_Dock_Area_Top.Name = "_Panel1_Toolbars_Dock_Area_Top"
        Me._Panel1_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(693, 27)
        Me._Panel1_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Panel2_Fill_Panel
        '
        '
        'Panel2_Fill_Panel.ClientArea
        '
        Me.Panel2_Fill_Panel.ClientArea.Controls.Add(Me.btnAdd)
        Me.Panel2_Fill_Panel.ClientArea.Controls.Add(Me.btnDetail)
        Me.Panel2_Fill_Panel.ClientArea.Controls.Add(Me.btnDelete)
        Me.Panel2_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel2_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Panel2_Fill_Panel.Name = "Panel2_Fill_Panel"
        Me.Panel2_Fill_Panel.Size = New System.Drawing.Size(51, 430)
        Me.Panel2_Fill_Panel.TabIndex = 0
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.DarkGray
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance33.Image = My.Resources.Resources.add
        Appearance33.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance33.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnAdd.Appearance = Appearance33
        Me.btnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAdd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAdd.HotTrackAppearance = Appearance34
        Me.btnAdd.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(6, 7)
        Me.btnAdd.Name = "btnAdd"
        Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAdd.PressedAppearance = Appearance35
        Me.btnAdd.Size = New System.Drawing.Size(40, 28)
        Me.btnAdd.TabIndex = 7
        Me.btnAdd.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAdd.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDetail
        '
        Me.btnDetail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.DarkGray
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance36.Image = My.Resources.Resources.detalji
        Appearance36.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance36.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDetail.Appearance = Appearance36
        Me.btnDetail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDetail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnDetail.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetail.HotTrackAppearance = Appearance37
        Me.btnDetail.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDetail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDetail.Location = New System.Drawing.Point(6, 42)
        Me.btnDetail.Name = "btnDetail"
        Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetail.PressedAppearance = Appearance38
        Me.btnDetail.Size = New System.Drawing.Size(40, 28)
        Me.btnDetail.TabIndex = 8
        Me.btnDetail.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDetail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDelete
        '
        Me.btnDelete.AcceptsFocus = False
        Me.btnDelete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BackColor2 = System.Drawing.Color.DarkGray
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance39.Image = My.Resources.Resources.Izbaci
        Appearance39.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance39.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDelete.Appearance = Appearance39
        Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDelete.HotTrackAppearance = Appearance40
        Me.btnDelete.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDelete.Location = New System.Drawing.Point(6, 76)
        Me.btnDelete.Name = "btnDelete"
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDelete.PressedAppearance = Appearance41
        Me.btnDelete.Size = New System.Drawing.Size(40, 28)
        Me.btnDelete.TabIndex = 9
        Me.btnDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDelete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.AutoEllipsis = True
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(4, 5)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(998, 50)
        Me.lblTitle.TabIndex = 327
        Me.lblTitle.Text = "REZERVACIJE"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tt_INFO
        '
        Me.tt_INFO.IsBalloon = True
        Me.tt_INFO.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.Location = New System.Drawing.Point(5, 59)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.pan1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer1)
        Me.SplitContainer2.Size = New System.Drawing.Size(998, 430)
        Me.SplitContainer2.SplitterDistance = 246
        Me.SplitContainer2.TabIndex = 0
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.AllowSelection = True
        Me.PrintDialog1.AllowSomePages = True
        Me.PrintDialog1.Document = Me.PrintDocument1
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        '
        'PrintPreviewDialog2
        '
        Me.PrintPreviewDialog2.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog2.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog2.Enabled = True
        Me.PrintPreviewDialog2.Icon = CType(resources.GetObject("PrintPreviewDialog2.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog2.Name = "PrintPreviewDialog2"
        Me.PrintPreviewDialog2.Visible = False
        '
        'UltraPrintPreviewDialog1
        '
        Me.UltraPrintPreviewDialog1.Name = "UltraPrintPreviewDialog1"
        '
        'lbl_DATA_DATE_INFO
        '
        Me.lbl_DATA_DATE_INFO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance42.ForeColor = System.Drawing.Color.White
        Appearance42.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance42.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance42.TextHAlignAsString = "Right"
        Appearance42.TextVAlignAsString = "Middle"
        Me.lbl_DATA_DATE_INFO.Appearance = Appearance42
        Me.lbl_DATA_DATE_INFO.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_DATA_DATE_INFO.Location = New System.Drawing.Point(604, 6)
        Me.lbl_DATA_DATE_INFO.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lbl_DATA_DATE_INFO.Name = "lbl_DATA_DATE_INFO"
        Me.lbl_DATA_DATE_INFO.Size = New System.Drawing.Size(398, 50)
        Me.lbl_DATA_DATE_INFO.TabIndex = 361
        Me.lbl_DATA_DATE_INFO.Text = " XXX"
        '
        'AddReservarion
        '
        Me.AddReservarion.AutoToolTip = True
        Me.AddReservarion.Image = My.Resources.Resources.add
        Me.AddReservarion.Name = "AddReservarion"
        Me.AddReservarion.Size = New System.Drawing.Size(165, 22)
        Me.AddReservarion.Text = "Dodaj rezervaciju"
        '
        'DeleteAppointmentMenu
        '
        Me.DeleteAppointmentMenu.AutoToolTip = True
        Me.DeleteAppointmentMenu.Image = My.Resources.Resources.Cancel
        Me.DeleteAppointmentMenu.Name = "DeleteAppointmentMenu"
        Me.DeleteAppointmentMenu.Size = New System.Drawing.Size(165, 22)
        Me.DeleteAppointmentMenu.Text = "Briši rezervaciju"
        '
        'EditAppointmentMenu
        '
        Me.EditAppointmentMenu.Image = My.Resources.Resources.detalji
        Me.EditAppointmentMenu.Name = "EditAppointmentMenu"
        Me.EditAppointmentMenu.Size = New System.Drawing.Size(165, 22)
        Me.EditAppointmentMenu.Text = "Detalji rezervacije"
        '
        'frm_REZERVACIJE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1007, 544)
        Me.Controls.Add(Me.lbl_DATA_DATE_INFO)
        Me.Controls.Add(Me.SplitContainer2)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pan2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_REZERVACIJE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TELRAVO - REZERVACIJE RESURSA"
        Me.pan2.ResumeLayout(False)
        Me.pan2_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.pan2_Fill_Panel.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.panPoslJed.ResumeLayout(False)
        Me.panTip.ResumeLayout(False)
        Me.panStatus.ResumeLayout(False)
        Me.panKorisnik.ResumeLayout(False)
        Me.panContact.ResumeLayout(False)
        Me.panCompany.ResumeLayout(False)
        Me.panDate.ResumeLayout(False)
        Me.panDate.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.Panel1_Fill_Panel.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        CType(Me.UltraMonthViewSingle1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDayView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraWeekView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ultraTimelineView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenu1.ResumeLayout(False)
        CType(Me.UltraMonthViewMulti1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.Panel2_Fill_Panel.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
