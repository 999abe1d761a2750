Partial Class frm_REZERVACIJE_NEW
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_REZERVACIJE_NEW))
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
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateInterval1 As Infragistics.Win.UltraWinSchedule.DateInterval = New Infragistics.Win.UltraWinSchedule.DateInterval
        Dim DateInterval2 As Infragistics.Win.UltraWinSchedule.DateInterval = New Infragistics.Win.UltraWinSchedule.DateInterval
        Dim DateInterval3 As Infragistics.Win.UltraWinSchedule.DateInterval = New Infragistics.Win.UltraWinSchedule.DateInterval
        Dim DateInterval4 As Infragistics.Win.UltraWinSchedule.DateInterval = New Infragistics.Win.UltraWinSchedule.DateInterval
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TIME_LINE")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Dnevni")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tjedni")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Mjesecni")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Podsjetnici")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("GUI")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KORISNICI")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Lista")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SEARCH_FREE_RESOURCE")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SETTINGS")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Dnevni")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tjedni")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Mjesecni")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Lista")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Podsjetnici")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Legenda")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TIME_LINE")
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SETTINGS")
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ButtonTool1")
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KORISNICI")
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SEARCH_FREE_RESOURCE")
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("GUI")
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.pan2 = New System.Windows.Forms.Panel
        Me.pan2_Fill_Panel = New Infragistics.Win.Misc.UltraPanel
        Me.btnChose = New Infragistics.Win.Misc.UltraButton
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton
        Me.btnPrintPreview = New Infragistics.Win.Misc.UltraButton
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton
        Me.btnClose = New Infragistics.Win.Misc.UltraButton
        Me.pan1 = New System.Windows.Forms.Panel
        Me.cbContact = New System.Windows.Forms.CheckBox
        Me.panContact = New System.Windows.Forms.Panel
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel
        Me.panGrupa = New System.Windows.Forms.Panel
        Me.cbCapacityFiled = New System.Windows.Forms.CheckBox
        Me.cbGroup2 = New System.Windows.Forms.CheckBox
        Me.panGrupa2 = New System.Windows.Forms.Panel
        Me.btnListGrup2 = New Infragistics.Win.Misc.UltraButton
        Me.lblGrup2 = New Infragistics.Win.Misc.UltraLabel
        Me.cbGroup1 = New System.Windows.Forms.CheckBox
        Me.panGrupa1 = New System.Windows.Forms.Panel
        Me.btnListGrup1 = New Infragistics.Win.Misc.UltraButton
        Me.lblGrup1 = New Infragistics.Win.Misc.UltraLabel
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
        Me.cbKorisnik = New System.Windows.Forms.CheckBox
        Me.panKorisnik = New System.Windows.Forms.Panel
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton
        Me.lblKorisnik = New Infragistics.Win.Misc.UltraLabel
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
        Me.UltraCalendarInfo1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.UltraCalendarLook1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.ultraTimelineView1 = New Infragistics.Win.UltraWinSchedule.UltraTimelineView
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddReservarion = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteAppointmentMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.EditAppointmentMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.UltraWeekView1 = New Infragistics.Win.UltraWinSchedule.UltraWeekView
        Me.UltraDayView1 = New Infragistics.Win.UltraWinSchedule.UltraDayView
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid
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
        Me.pan2.SuspendLayout()
        Me.pan2_Fill_Panel.ClientArea.SuspendLayout()
        Me.pan2_Fill_Panel.SuspendLayout()
        Me.pan1.SuspendLayout()
        Me.panContact.SuspendLayout()
        Me.panGrupa.SuspendLayout()
        Me.panGrupa2.SuspendLayout()
        Me.panGrupa1.SuspendLayout()
        Me.panPoslJed.SuspendLayout()
        Me.panTip.SuspendLayout()
        Me.panKorisnik.SuspendLayout()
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
        CType(Me.ultraTimelineView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenu1.SuspendLayout()
        CType(Me.UltraWeekView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDayView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan2.Controls.Add(Me.pan2_Fill_Panel)
        Me.pan2.Location = New System.Drawing.Point(5, 516)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(1018, 45)
        Me.pan2.TabIndex = 1
        '
        'pan2_Fill_Panel.ClientArea
        '
        Me.pan2_Fill_Panel.ClientArea.Controls.Add(Me.btnChose)
        Me.pan2_Fill_Panel.ClientArea.Controls.Add(Me.btnExportExcel)
        Me.pan2_Fill_Panel.ClientArea.Controls.Add(Me.btnPrintPreview)
        Me.pan2_Fill_Panel.ClientArea.Controls.Add(Me.btnPrint)
        Me.pan2_Fill_Panel.ClientArea.Controls.Add(Me.btnCANCEL)
        Me.pan2_Fill_Panel.ClientArea.Controls.Add(Me.btnClose)
        Me.pan2_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.pan2_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan2_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.pan2_Fill_Panel.Name = "pan2_Fill_Panel"
        Me.pan2_Fill_Panel.Size = New System.Drawing.Size(1018, 45)
        Me.pan2_Fill_Panel.TabIndex = 0
        '
        'btnChose
        '
        Me.btnChose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.DarkGray
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.Black
        Appearance1.Image = CType(resources.GetObject("Appearance45.Image"), Object)
        Me.btnChose.Appearance = Appearance1
        Me.btnChose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnChose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandButton
        Me.btnChose.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnChose.HotTrackAppearance = Appearance2
        Me.btnChose.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnChose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnChose.Location = New System.Drawing.Point(817, 8)
        Me.btnChose.Name = "btnChose"
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnChose.PressedAppearance = Appearance3
        Me.btnChose.Size = New System.Drawing.Size(94, 28)
        Me.btnChose.TabIndex = 341
        Me.btnChose.Text = "Odaberi"
        Me.btnChose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnChose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnExportExcel
        '
        Me.btnExportExcel.AcceptsFocus = False
        Me.btnExportExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.DarkGray
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.Image = My.Resources.Resources.EXCEL_ICON
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnExportExcel.Appearance = Appearance4
        Me.btnExportExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnExportExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandButton
        Me.btnExportExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnExportExcel.HotTrackAppearance = Appearance5
        Me.btnExportExcel.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnExportExcel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExportExcel.Location = New System.Drawing.Point(6, 10)
        Me.btnExportExcel.Name = "btnExportExcel"
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExportExcel.PressedAppearance = Appearance6
        Me.btnExportExcel.Size = New System.Drawing.Size(103, 28)
        Me.btnExportExcel.TabIndex = 340
        Me.btnExportExcel.Text = "Izvoz u excel"
        Me.btnExportExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExportExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrintPreview
        '
        Me.btnPrintPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.Image = My.Resources.Resources.DOC_PREVIEW
        Me.btnPrintPreview.Appearance = Appearance7
        Me.btnPrintPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrintPreview.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandButton
        Me.btnPrintPreview.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintPreview.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnPrintPreview.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrintPreview.Location = New System.Drawing.Point(115, 9)
        Me.btnPrintPreview.Name = "btnPrintPreview"
        Me.btnPrintPreview.Size = New System.Drawing.Size(103, 28)
        Me.btnPrintPreview.TabIndex = 5
        Me.btnPrintPreview.Text = "&Ispis"
        Me.btnPrintPreview.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrintPreview.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnPrintPreview.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance8.Image = My.Resources.Resources.ispis
        Me.btnPrint.Appearance = Appearance8
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandButton
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnPrint.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrint.Location = New System.Drawing.Point(224, 7)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(94, 30)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = "&Ispis"
        Me.btnPrint.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnPrint.Visible = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.DarkGray
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.ForeColor = System.Drawing.Color.Black
        Appearance9.Image = CType(resources.GetObject("Appearance48.Image"), Object)
        Me.btnCANCEL.Appearance = Appearance9
        Me.btnCANCEL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCANCEL.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandButton
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.HotTrackAppearance = Appearance10
        Me.btnCANCEL.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnCANCEL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCANCEL.Location = New System.Drawing.Point(917, 9)
        Me.btnCANCEL.Name = "btnCANCEL"
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.PressedAppearance = Appearance11
        Me.btnCANCEL.Size = New System.Drawing.Size(94, 28)
        Me.btnCANCEL.TabIndex = 342
        Me.btnCANCEL.Text = "Odustani"
        Me.btnCANCEL.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCANCEL.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.Image = My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance12
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandButton
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(917, 8)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(94, 28)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.cbContact)
        Me.pan1.Controls.Add(Me.panContact)
        Me.pan1.Controls.Add(Me.panGrupa)
        Me.pan1.Controls.Add(Me.panPoslJed)
        Me.pan1.Controls.Add(Me.cbPoslJed)
        Me.pan1.Controls.Add(Me.lblResult)
        Me.pan1.Controls.Add(Me.panTip)
        Me.pan1.Controls.Add(Me.cbTipResursa)
        Me.pan1.Controls.Add(Me.Label3)
        Me.pan1.Controls.Add(Me.cbKorisnik)
        Me.pan1.Controls.Add(Me.panKorisnik)
        Me.pan1.Controls.Add(Me.panDate)
        Me.pan1.Controls.Add(Me.lblTitle1)
        Me.pan1.Controls.Add(Me.lblTitle2)
        Me.pan1.Controls.Add(Me.btnFind)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(246, 451)
        Me.pan1.TabIndex = 0
        '
        'cbContact
        '
        Me.cbContact.AutoEllipsis = True
        Me.cbContact.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbContact.Location = New System.Drawing.Point(9, 200)
        Me.cbContact.Name = "cbContact"
        Me.cbContact.Size = New System.Drawing.Size(75, 17)
        Me.cbContact.TabIndex = 314
        Me.cbContact.Text = "Kontakt"
        Me.cbContact.UseVisualStyleBackColor = True
        '
        'panContact
        '
        Me.panContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panContact.Controls.Add(Me.btnListContacts)
        Me.panContact.Controls.Add(Me.lblContact)
        Me.panContact.Location = New System.Drawing.Point(89, 194)
        Me.panContact.Name = "panContact"
        Me.panContact.Size = New System.Drawing.Size(153, 30)
        Me.panContact.TabIndex = 315
        Me.panContact.Visible = False
        '
        'btnListContacts
        '
        Me.btnListContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListContacts.Appearance = Appearance13
        Me.btnListContacts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListContacts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandButton
        Me.btnListContacts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListContacts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListContacts.HotTrackAppearance = Appearance14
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
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance15.TextVAlignAsString = "Middle"
        Me.lblContact.Appearance = Appearance15
        Me.lblContact.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblContact.Location = New System.Drawing.Point(3, 3)
        Me.lblContact.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(119, 23)
        Me.lblContact.TabIndex = 0
        '
        'panGrupa
        '
        Me.panGrupa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panGrupa.Controls.Add(Me.cbCapacityFiled)
        Me.panGrupa.Controls.Add(Me.cbGroup2)
        Me.panGrupa.Controls.Add(Me.panGrupa2)
        Me.panGrupa.Controls.Add(Me.cbGroup1)
        Me.panGrupa.Controls.Add(Me.panGrupa1)
        Me.panGrupa.Location = New System.Drawing.Point(3, 227)
        Me.panGrupa.Name = "panGrupa"
        Me.panGrupa.Size = New System.Drawing.Size(242, 103)
        Me.panGrupa.TabIndex = 313
        '
        'cbCapacityFiled
        '
        Me.cbCapacityFiled.AutoEllipsis = True
        Me.cbCapacityFiled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbCapacityFiled.Location = New System.Drawing.Point(4, 66)
        Me.cbCapacityFiled.Name = "cbCapacityFiled"
        Me.cbCapacityFiled.Size = New System.Drawing.Size(239, 36)
        Me.cbCapacityFiled.TabIndex = 318
        Me.cbCapacityFiled.Text = "Prikaz popunjenosti  u % u 'Listi rezervacija'"
        Me.cbCapacityFiled.UseVisualStyleBackColor = True
        '
        'cbGroup2
        '
        Me.cbGroup2.AutoEllipsis = True
        Me.cbGroup2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbGroup2.Location = New System.Drawing.Point(5, 40)
        Me.cbGroup2.Name = "cbGroup2"
        Me.cbGroup2.Size = New System.Drawing.Size(75, 17)
        Me.cbGroup2.TabIndex = 316
        Me.cbGroup2.Text = "Grupa 2"
        Me.cbGroup2.UseVisualStyleBackColor = True
        '
        'panGrupa2
        '
        Me.panGrupa2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panGrupa2.Controls.Add(Me.btnListGrup2)
        Me.panGrupa2.Controls.Add(Me.lblGrup2)
        Me.panGrupa2.Location = New System.Drawing.Point(85, 33)
        Me.panGrupa2.Name = "panGrupa2"
        Me.panGrupa2.Size = New System.Drawing.Size(153, 30)
        Me.panGrupa2.TabIndex = 317
        Me.panGrupa2.Visible = False
        '
        'btnListGrup2
        '
        Me.btnListGrup2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.Image = CType(resources.GetObject("Appearance14.Image"), Object)
        Appearance16.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListGrup2.Appearance = Appearance16
        Me.btnListGrup2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListGrup2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandButton
        Me.btnListGrup2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListGrup2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListGrup2.HotTrackAppearance = Appearance17
        Me.btnListGrup2.Location = New System.Drawing.Point(125, 3)
        Me.btnListGrup2.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListGrup2.Name = "btnListGrup2"
        Me.btnListGrup2.ShowOutline = False
        Me.btnListGrup2.Size = New System.Drawing.Size(26, 24)
        Me.btnListGrup2.TabIndex = 0
        Me.btnListGrup2.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListGrup2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblGrup2
        '
        Me.lblGrup2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance18.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance18.TextVAlignAsString = "Middle"
        Me.lblGrup2.Appearance = Appearance18
        Me.lblGrup2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblGrup2.Location = New System.Drawing.Point(3, 3)
        Me.lblGrup2.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblGrup2.Name = "lblGrup2"
        Me.lblGrup2.Size = New System.Drawing.Size(119, 23)
        Me.lblGrup2.TabIndex = 214
        '
        'cbGroup1
        '
        Me.cbGroup1.AutoEllipsis = True
        Me.cbGroup1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbGroup1.Location = New System.Drawing.Point(4, 9)
        Me.cbGroup1.Name = "cbGroup1"
        Me.cbGroup1.Size = New System.Drawing.Size(75, 17)
        Me.cbGroup1.TabIndex = 314
        Me.cbGroup1.Text = "Grupa 1"
        Me.cbGroup1.UseVisualStyleBackColor = True
        '
        'panGrupa1
        '
        Me.panGrupa1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panGrupa1.Controls.Add(Me.btnListGrup1)
        Me.panGrupa1.Controls.Add(Me.lblGrup1)
        Me.panGrupa1.Location = New System.Drawing.Point(84, 2)
        Me.panGrupa1.Name = "panGrupa1"
        Me.panGrupa1.Size = New System.Drawing.Size(153, 30)
        Me.panGrupa1.TabIndex = 315
        Me.panGrupa1.Visible = False
        '
        'btnListGrup1
        '
        Me.btnListGrup1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.Image = CType(resources.GetObject("Appearance23.Image"), Object)
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListGrup1.Appearance = Appearance19
        Me.btnListGrup1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListGrup1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandButton
        Me.btnListGrup1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListGrup1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListGrup1.HotTrackAppearance = Appearance20
        Me.btnListGrup1.Location = New System.Drawing.Point(125, 3)
        Me.btnListGrup1.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListGrup1.Name = "btnListGrup1"
        Me.btnListGrup1.ShowOutline = False
        Me.btnListGrup1.Size = New System.Drawing.Size(26, 24)
        Me.btnListGrup1.TabIndex = 0
        Me.btnListGrup1.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListGrup1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblGrup1
        '
        Me.lblGrup1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance21.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance21.TextVAlignAsString = "Middle"
        Me.lblGrup1.Appearance = Appearance21
        Me.lblGrup1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblGrup1.Location = New System.Drawing.Point(3, 3)
        Me.lblGrup1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblGrup1.Name = "lblGrup1"
        Me.lblGrup1.Size = New System.Drawing.Size(119, 23)
        Me.lblGrup1.TabIndex = 214
        '
        'panPoslJed
        '
        Me.panPoslJed.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panPoslJed.Controls.Add(Me.btnListPoslJed)
        Me.panPoslJed.Controls.Add(Me.lblPoslJed)
        Me.panPoslJed.Location = New System.Drawing.Point(89, 90)
        Me.panPoslJed.Name = "panPoslJed"
        Me.panPoslJed.Size = New System.Drawing.Size(153, 30)
        Me.panPoslJed.TabIndex = 5
        Me.panPoslJed.Visible = False
        '
        'btnListPoslJed
        '
        Me.btnListPoslJed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.Image = My.Resources.Resources.find2
        Appearance22.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListPoslJed.Appearance = Appearance22
        Me.btnListPoslJed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListPoslJed.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandButton
        Me.btnListPoslJed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListPoslJed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListPoslJed.HotTrackAppearance = Appearance23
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
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance24.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance24.TextVAlignAsString = "Middle"
        Me.lblPoslJed.Appearance = Appearance24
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
        Me.cbPoslJed.Location = New System.Drawing.Point(9, 90)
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
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance25.TextVAlignAsString = "Middle"
        Me.lblResult.Appearance = Appearance25
        Me.lblResult.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblResult.Location = New System.Drawing.Point(10, 390)
        Me.lblResult.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(232, 55)
        Me.lblResult.TabIndex = 19
        '
        'panTip
        '
        Me.panTip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panTip.Controls.Add(Me.lblTipResursa)
        Me.panTip.Controls.Add(Me.btnListResurseTip)
        Me.panTip.Location = New System.Drawing.Point(89, 126)
        Me.panTip.Name = "panTip"
        Me.panTip.Size = New System.Drawing.Size(153, 30)
        Me.panTip.TabIndex = 7
        '
        'lblTipResursa
        '
        Me.lblTipResursa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance26.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance26.TextVAlignAsString = "Middle"
        Me.lblTipResursa.Appearance = Appearance26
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
        Appearance27.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        Appearance27.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance27.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListResurseTip.Appearance = Appearance27
        Me.btnListResurseTip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListResurseTip.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandButton
        Me.btnListResurseTip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListResurseTip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListResurseTip.HotTrackAppearance = Appearance28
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
        Me.cbTipResursa.Location = New System.Drawing.Point(9, 126)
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
        'cbKorisnik
        '
        Me.cbKorisnik.AutoEllipsis = True
        Me.cbKorisnik.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbKorisnik.Location = New System.Drawing.Point(9, 167)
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
        Me.panKorisnik.Location = New System.Drawing.Point(89, 160)
        Me.panKorisnik.Name = "panKorisnik"
        Me.panKorisnik.Size = New System.Drawing.Size(153, 30)
        Me.panKorisnik.TabIndex = 13
        '
        'btnListUsers
        '
        Me.btnListUsers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance29.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        Appearance29.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance29.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListUsers.Appearance = Appearance29
        Me.btnListUsers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListUsers.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandButton
        Me.btnListUsers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListUsers.HotTrackAppearance = Appearance30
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
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance31.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance31.TextVAlignAsString = "Middle"
        Me.lblKorisnik.Appearance = Appearance31
        Me.lblKorisnik.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKorisnik.Location = New System.Drawing.Point(3, 3)
        Me.lblKorisnik.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblKorisnik.Name = "lblKorisnik"
        Me.lblKorisnik.Size = New System.Drawing.Size(119, 23)
        Me.lblKorisnik.TabIndex = 214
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
        Me.lblTitle1.Location = New System.Drawing.Point(7, 367)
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
        Appearance32.Image = My.Resources.Resources.trazi
        Appearance32.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnFind.Appearance = Appearance32
        Me.btnFind.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandButton
        Me.btnFind.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance33.BackColor = System.Drawing.Color.Silver
        Appearance33.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.btnFind.HotTrackAppearance = Appearance33
        Me.btnFind.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnFind.Location = New System.Drawing.Point(7, 330)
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
        Me.SplitContainer1.Size = New System.Drawing.Size(769, 451)
        Me.SplitContainer1.SplitterDistance = 714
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
        Me.Panel1_Fill_Panel.Size = New System.Drawing.Size(714, 426)
        Me.Panel1_Fill_Panel.TabIndex = 0
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.UltraMonthViewSingle1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.ultraTimelineView1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.UltraWeekView1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.UltraDayView1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.grdItems)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.UltraMonthViewMulti1)
        Me.SplitContainer3.Panel2Collapsed = True
        Me.SplitContainer3.Size = New System.Drawing.Size(712, 426)
        Me.SplitContainer3.SplitterDistance = 537
        Me.SplitContainer3.TabIndex = 335
        '
        'UltraMonthViewSingle1
        '
        Me.UltraMonthViewSingle1.AutoAppointmentDialog = False
        Me.UltraMonthViewSingle1.CalendarInfo = Me.UltraCalendarInfo1
        Me.UltraMonthViewSingle1.CalendarLook = Me.UltraCalendarLook1
        Me.UltraMonthViewSingle1.Location = New System.Drawing.Point(479, 131)
        Me.UltraMonthViewSingle1.Name = "UltraMonthViewSingle1"
        Me.UltraMonthViewSingle1.Size = New System.Drawing.Size(211, 154)
        Me.UltraMonthViewSingle1.TabIndex = 337
        Me.UltraMonthViewSingle1.TimeDisplayStyle = Infragistics.Win.UltraWinSchedule.TimeDisplayStyleEnum.AbbreviatedWithHours
        Me.UltraMonthViewSingle1.WeekHeaderDisplayStyle = Infragistics.Win.UltraWinSchedule.WeekHeaderDisplayStyle.ShortName
        '
        'UltraCalendarInfo1
        '
        Me.UltraCalendarInfo1.FirstDayOfWeek = Infragistics.Win.UltraWinSchedule.FirstDayOfWeek.Monday
        '
        'UltraCalendarLook1
        '
        Me.UltraCalendarLook1.ViewStyle = Infragistics.Win.UltraWinSchedule.ViewStyle.Office2007
        '
        'ultraTimelineView1
        '
        DateInterval1.IntervalUnits = Infragistics.Win.UltraWinSchedule.DateIntervalUnits.Months
        DateInterval2.IntervalUnits = Infragistics.Win.UltraWinSchedule.DateIntervalUnits.Weeks
        Me.ultraTimelineView1.AdditionalIntervals.Add(DateInterval1)
        Me.ultraTimelineView1.AdditionalIntervals.Add(DateInterval2)
        Me.ultraTimelineView1.AdditionalIntervals.Add(DateInterval3)
        Me.ultraTimelineView1.AutoAppointmentCreate = False
        Me.ultraTimelineView1.AutoAppointmentDialog = False
        Me.ultraTimelineView1.CalendarInfo = Me.UltraCalendarInfo1
        Me.ultraTimelineView1.CalendarLook = Me.UltraCalendarLook1
        Me.ultraTimelineView1.ColumnWidth = 0
        Me.ultraTimelineView1.ContextMenuStrip = Me.ContextMenu1
        Me.ultraTimelineView1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ultraTimelineView1.Location = New System.Drawing.Point(435, 279)
        Me.ultraTimelineView1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ultraTimelineView1.Name = "ultraTimelineView1"
        DateInterval4.HeaderTextFormat = "dd"
        Me.ultraTimelineView1.PrimaryInterval = DateInterval4
        Me.ultraTimelineView1.Size = New System.Drawing.Size(267, 110)
        Me.ultraTimelineView1.TabIndex = 338
        Me.ultraTimelineView1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ContextMenu1
        '
        Me.ContextMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddReservarion, Me.DeleteAppointmentMenu, Me.EditAppointmentMenu})
        Me.ContextMenu1.Name = "ContextMenuStrip1"
        Me.ContextMenu1.Size = New System.Drawing.Size(166, 70)
        Me.ContextMenu1.Text = "Kopiraj"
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
        'UltraWeekView1
        '
        Me.UltraWeekView1.AutoAppointmentDialog = False
        Me.UltraWeekView1.CalendarInfo = Me.UltraCalendarInfo1
        Me.UltraWeekView1.CalendarLook = Me.UltraCalendarLook1
        Me.UltraWeekView1.Location = New System.Drawing.Point(170, 19)
        Me.UltraWeekView1.Name = "UltraWeekView1"
        Me.UltraWeekView1.Size = New System.Drawing.Size(290, 165)
        Me.UltraWeekView1.TabIndex = 336
        '
        'UltraDayView1
        '
        Me.UltraDayView1.AllowColumnResizing = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraDayView1.AutoAppointmentDialog = False
        Me.UltraDayView1.CalendarInfo = Me.UltraCalendarInfo1
        Me.UltraDayView1.CalendarLook = Me.UltraCalendarLook1
        Me.UltraDayView1.Location = New System.Drawing.Point(18, 193)
        Me.UltraDayView1.Name = "UltraDayView1"
        Me.UltraDayView1.ShowOwnerHeader = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraDayView1.Size = New System.Drawing.Size(376, 174)
        Me.UltraDayView1.TabIndex = 335
        Me.UltraDayView1.Text = "UltraDayView1"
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
        Me.grdItems.Location = New System.Drawing.Point(479, 0)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Size = New System.Drawing.Size(229, 226)
        Me.grdItems.TabIndex = 334
        '
        'UltraMonthViewMulti1
        '
        Me.UltraMonthViewMulti1.BackColor = System.Drawing.SystemColors.Window
        Me.UltraMonthViewMulti1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.UltraMonthViewMulti1.CalendarInfo = Me.UltraCalendarInfo1
        Me.UltraMonthViewMulti1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraMonthViewMulti1.Location = New System.Drawing.Point(0, 0)
        Me.UltraMonthViewMulti1.MonthOrientation = Infragistics.Win.UltraWinSchedule.MonthOrientation.DownThenAcross
        Me.UltraMonthViewMulti1.Name = "UltraMonthViewMulti1"
        Appearance34.BackColor = System.Drawing.Color.LightSteelBlue
        Me.UltraMonthViewMulti1.ScrollButtonAppearance = Appearance34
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
        Me.Label5.Size = New System.Drawing.Size(794, 40)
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
        Me._Panel1_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 424)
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
        ButtonTool1.InstanceProps.Visible = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.UltraToolbarsManager1.ToolbarSettings.CaptionPlacement = Infragistics.Win.TextPlacement.Trailing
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
        Appearance35.Image = My.Resources.Resources.TIMELINE
        ButtonTool17.SharedPropsInternal.AppearancesSmall.Appearance = Appearance35
        ButtonTool17.SharedPropsInternal.Caption = "Vremenska lista"
        ButtonTool17.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance36.Image = My.Resources.Resources.Settings
        ButtonTool18.SharedPropsInternal.AppearancesSmall.Appearance = Appearance36
        ButtonTool18.SharedPropsInternal.Caption = "Postavke"
        ButtonTool18.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool19.SharedPropsInternal.Caption = "ButtonTool1"
        ButtonTool20.SharedPropsInternal.Caption = "Korisnici"
        ButtonTool20.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool20.SharedPropsInternal.Visible = False
        Appearance37.Image = My.Resources.Resources.FIND
        ButtonTool21.SharedPropsInternal.AppearancesSmall.Appearance = Appearance37
        ButtonTool21.SharedPropsInternal.Caption = "Pretraga slobodnih kapaciteta"
        ButtonTool21.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        Appearance38.Image = My.Resources.Resources.MAP_LOCATION
        ButtonTool22.SharedPropsInternal.AppearancesSmall.Appearance = Appearance38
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
        Me._Panel1_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(714, 27)
        Me._Panel1_Toolbars_Dock_Area_Right.Name = "_Panel1_Toolbars_Dock_Area_Right"
        Me._Panel1_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 424)
        Me._Panel1_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel1_Toolbars_Dock_Area_Bottom
        '
        Me._Panel1_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me._Panel1_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel1_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 451)
        Me._Panel1_Toolbars_Dock_Area_Bottom.Name = "_Panel1_Toolbars_Dock_Area_Bottom"
        Me._Panel1_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(714, 0)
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
        Me._Panel1_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(714, 27)
        Me._Panel1_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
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
        Me.Panel2_Fill_Panel.Size = New System.Drawing.Size(51, 451)
        Me.Panel2_Fill_Panel.TabIndex = 0
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BackColor2 = System.Drawing.Color.DarkGray
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance39.Image = My.Resources.Resources.add
        Appearance39.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance39.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnAdd.Appearance = Appearance39
        Me.btnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAdd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandButton
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAdd.HotTrackAppearance = Appearance40
        Me.btnAdd.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(6, 7)
        Me.btnAdd.Name = "btnAdd"
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAdd.PressedAppearance = Appearance41
        Me.btnAdd.Size = New System.Drawing.Size(40, 28)
        Me.btnAdd.TabIndex = 7
        Me.btnAdd.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAdd.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDetail
        '
        Me.btnDetail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance42.BackColor = System.Drawing.Color.White
        Appearance42.BackColor2 = System.Drawing.Color.DarkGray
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance42.Image = My.Resources.Resources.detalji
        Appearance42.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance42.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDetail.Appearance = Appearance42
        Me.btnDetail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDetail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandButton
        Me.btnDetail.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance43.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetail.HotTrackAppearance = Appearance43
        Me.btnDetail.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDetail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDetail.Location = New System.Drawing.Point(6, 42)
        Me.btnDetail.Name = "btnDetail"
        Appearance44.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetail.PressedAppearance = Appearance44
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
        Appearance45.BackColor = System.Drawing.Color.White
        Appearance45.BackColor2 = System.Drawing.Color.DarkGray
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance45.Image = My.Resources.Resources.Izbaci
        Appearance45.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance45.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDelete.Appearance = Appearance45
        Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandButton
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance46.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDelete.HotTrackAppearance = Appearance46
        Me.btnDelete.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDelete.Location = New System.Drawing.Point(6, 76)
        Me.btnDelete.Name = "btnDelete"
        Appearance47.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDelete.PressedAppearance = Appearance47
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
        Me.lblTitle.Size = New System.Drawing.Size(1019, 50)
        Me.lblTitle.TabIndex = 327
        Me.lblTitle.Text = "REZERVACIJE RESURSA"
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
        Me.SplitContainer2.Size = New System.Drawing.Size(1019, 451)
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
        Appearance48.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance48.ForeColor = System.Drawing.Color.White
        Appearance48.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance48.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance48.TextHAlignAsString = "Right"
        Appearance48.TextVAlignAsString = "Middle"
        Me.lbl_DATA_DATE_INFO.Appearance = Appearance48
        Me.lbl_DATA_DATE_INFO.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_DATA_DATE_INFO.Location = New System.Drawing.Point(625, 6)
        Me.lbl_DATA_DATE_INFO.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lbl_DATA_DATE_INFO.Name = "lbl_DATA_DATE_INFO"
        Me.lbl_DATA_DATE_INFO.Size = New System.Drawing.Size(398, 50)
        Me.lbl_DATA_DATE_INFO.TabIndex = 361
        Me.lbl_DATA_DATE_INFO.Text = " XXX"
        '
        'frm_REZERVACIJE_NEW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1028, 565)
        Me.Controls.Add(Me.lbl_DATA_DATE_INFO)
        Me.Controls.Add(Me.SplitContainer2)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pan2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_REZERVACIJE_NEW"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TELRAVO - REZERVACIJE RESURSA"
        Me.pan2.ResumeLayout(False)
        Me.pan2_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.pan2_Fill_Panel.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.panContact.ResumeLayout(False)
        Me.panGrupa.ResumeLayout(False)
        Me.panGrupa2.ResumeLayout(False)
        Me.panGrupa1.ResumeLayout(False)
        Me.panPoslJed.ResumeLayout(False)
        Me.panTip.ResumeLayout(False)
        Me.panKorisnik.ResumeLayout(False)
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
        CType(Me.ultraTimelineView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenu1.ResumeLayout(False)
        CType(Me.UltraWeekView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDayView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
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
