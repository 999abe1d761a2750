Partial Class frm_CRM_Kalendar
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_CRM_Kalendar))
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
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Dnevni")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tjedni")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Mjesecni")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Lista")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Podsjetnici")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Dnevni")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tjedni")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Mjesecni")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Lista")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Podsjetnici")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Legenda")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DayOfWeek1 As Infragistics.Win.UltraWinSchedule.DayOfWeek = New Infragistics.Win.UltraWinSchedule.DayOfWeek(System.DayOfWeek.Saturday)
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.pan2 = New System.Windows.Forms.Panel
        Me.pan2_Fill_Panel = New Infragistics.Win.Misc.UltraPanel
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton
        Me.btnClose = New Infragistics.Win.Misc.UltraButton
        Me.pan1 = New System.Windows.Forms.Panel
        Me.chk_LoadReminders = New System.Windows.Forms.CheckBox
        Me.cbTipKalendara = New System.Windows.Forms.CheckBox
        Me.panTipKalendara = New System.Windows.Forms.Panel
        Me.lblTipKalendara = New System.Windows.Forms.Label
        Me.btnListKalendarTip = New Infragistics.Win.Misc.UltraButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbContact = New System.Windows.Forms.CheckBox
        Me.cbKorisnik = New System.Windows.Forms.CheckBox
        Me.panKorisnik = New System.Windows.Forms.Panel
        Me.lblKorisnik = New System.Windows.Forms.Label
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton
        Me.panContact = New System.Windows.Forms.Panel
        Me.lblContact = New System.Windows.Forms.Label
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton
        Me.panCompany = New System.Windows.Forms.Panel
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton
        Me.lblCompany = New System.Windows.Forms.Label
        Me.cbCompany = New System.Windows.Forms.CheckBox
        Me.panDate = New System.Windows.Forms.Panel
        Me.dtEnd = New System.Windows.Forms.DateTimePicker
        Me.dtStart = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cbDate = New System.Windows.Forms.CheckBox
        Me.lblTitle1 = New System.Windows.Forms.Label
        Me.lblTitle2 = New System.Windows.Forms.Label
        Me.lblResult = New System.Windows.Forms.Label
        Me.btnFind = New Infragistics.Win.Misc.UltraButton
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Panel1_Fill_Panel = New Infragistics.Win.Misc.UltraPanel
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer
        Me.UltraDayView1 = New Infragistics.Win.UltraWinSchedule.UltraDayView
        Me.UltraWeekView1 = New Infragistics.Win.UltraWinSchedule.UltraWeekView
        Me.UltraCalendarLook1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.UltraMonthViewSingle1 = New Infragistics.Win.UltraWinSchedule.UltraMonthViewSingle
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
        Me.DeleteAppointmentMenu = New System.Windows.Forms.MenuItem
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.AddAppointmentMenu = New System.Windows.Forms.MenuItem
        Me.EditAppointmentMenu = New System.Windows.Forms.MenuItem
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.UltraCalendarInfo1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.pan2.SuspendLayout()
        Me.pan2_Fill_Panel.ClientArea.SuspendLayout()
        Me.pan2_Fill_Panel.SuspendLayout()
        Me.pan1.SuspendLayout()
        Me.panTipKalendara.SuspendLayout()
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
        CType(Me.UltraDayView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraWeekView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraMonthViewSingle1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.txtFind.Location = New System.Drawing.Point(89, 39)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(160, 20)
        Me.txtFind.TabIndex = 0
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan2.Controls.Add(Me.pan2_Fill_Panel)
        Me.pan2.Location = New System.Drawing.Point(5, 495)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(824, 45)
        Me.pan2.TabIndex = 1
        '
        'pan2_Fill_Panel
        '
        '
        'pan2_Fill_Panel.ClientArea
        '
        Me.pan2_Fill_Panel.ClientArea.Controls.Add(Me.btnPrint)
        Me.pan2_Fill_Panel.ClientArea.Controls.Add(Me.btnClose)
        Me.pan2_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.pan2_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan2_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.pan2_Fill_Panel.Name = "pan2_Fill_Panel"
        Me.pan2_Fill_Panel.Size = New System.Drawing.Size(824, 45)
        Me.pan2_Fill_Panel.TabIndex = 0
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = My.Resources.Resources.BTN_ISPIS
        Me.btnPrint.Appearance = Appearance1
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnPrint.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrint.Location = New System.Drawing.Point(625, 8)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(94, 30)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = "&Ispis"
        Me.btnPrint.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(725, 8)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(94, 30)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.chk_LoadReminders)
        Me.pan1.Controls.Add(Me.cbTipKalendara)
        Me.pan1.Controls.Add(Me.panTipKalendara)
        Me.pan1.Controls.Add(Me.Label2)
        Me.pan1.Controls.Add(Me.cbContact)
        Me.pan1.Controls.Add(Me.txtFind)
        Me.pan1.Controls.Add(Me.cbKorisnik)
        Me.pan1.Controls.Add(Me.panKorisnik)
        Me.pan1.Controls.Add(Me.panContact)
        Me.pan1.Controls.Add(Me.panCompany)
        Me.pan1.Controls.Add(Me.cbCompany)
        Me.pan1.Controls.Add(Me.panDate)
        Me.pan1.Controls.Add(Me.cbDate)
        Me.pan1.Controls.Add(Me.lblTitle1)
        Me.pan1.Controls.Add(Me.lblTitle2)
        Me.pan1.Controls.Add(Me.lblResult)
        Me.pan1.Controls.Add(Me.btnFind)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(256, 430)
        Me.pan1.TabIndex = 0
        '
        'chk_LoadReminders
        '
        Me.chk_LoadReminders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_LoadReminders.AutoEllipsis = True
        Me.chk_LoadReminders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chk_LoadReminders.Location = New System.Drawing.Point(9, 258)
        Me.chk_LoadReminders.Name = "chk_LoadReminders"
        Me.chk_LoadReminders.Size = New System.Drawing.Size(242, 35)
        Me.chk_LoadReminders.TabIndex = 345
        Me.chk_LoadReminders.Text = "Podsjetnici na zadatke, korespodenciju i kalendar za odabranog korisnika" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chk_LoadReminders.UseVisualStyleBackColor = True
        '
        'cbTipKalendara
        '
        Me.cbTipKalendara.AutoEllipsis = True
        Me.cbTipKalendara.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbTipKalendara.Location = New System.Drawing.Point(9, 170)
        Me.cbTipKalendara.Name = "cbTipKalendara"
        Me.cbTipKalendara.Size = New System.Drawing.Size(75, 32)
        Me.cbTipKalendara.TabIndex = 343
        Me.cbTipKalendara.Text = "Tip događaja"
        Me.cbTipKalendara.UseVisualStyleBackColor = True
        '
        'panTipKalendara
        '
        Me.panTipKalendara.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panTipKalendara.Controls.Add(Me.lblTipKalendara)
        Me.panTipKalendara.Controls.Add(Me.btnListKalendarTip)
        Me.panTipKalendara.Location = New System.Drawing.Point(89, 170)
        Me.panTipKalendara.Name = "panTipKalendara"
        Me.panTipKalendara.Size = New System.Drawing.Size(163, 30)
        Me.panTipKalendara.TabIndex = 344
        '
        'lblTipKalendara
        '
        Me.lblTipKalendara.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTipKalendara.BackColor = System.Drawing.Color.Azure
        Me.lblTipKalendara.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTipKalendara.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.lblTipKalendara.ForeColor = System.Drawing.Color.Blue
        Me.lblTipKalendara.Location = New System.Drawing.Point(3, 3)
        Me.lblTipKalendara.Name = "lblTipKalendara"
        Me.lblTipKalendara.Padding = New System.Windows.Forms.Padding(3)
        Me.lblTipKalendara.Size = New System.Drawing.Size(129, 21)
        Me.lblTipKalendara.TabIndex = 0
        '
        'btnListKalendarTip
        '
        Me.btnListKalendarTip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListKalendarTip.Appearance = Appearance2
        Me.btnListKalendarTip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListKalendarTip.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.btnListKalendarTip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListKalendarTip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListKalendarTip.HotTrackAppearance = Appearance3
        Me.btnListKalendarTip.Location = New System.Drawing.Point(136, 3)
        Me.btnListKalendarTip.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListKalendarTip.Name = "btnListKalendarTip"
        Me.btnListKalendarTip.ShowOutline = False
        Me.btnListKalendarTip.Size = New System.Drawing.Size(26, 24)
        Me.btnListKalendarTip.TabIndex = 0
        Me.btnListKalendarTip.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListKalendarTip.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.Location = New System.Drawing.Point(6, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 30)
        Me.Label2.TabIndex = 342
        Me.Label2.Text = "Naslov, sadržaj:"
        '
        'cbContact
        '
        Me.cbContact.AutoEllipsis = True
        Me.cbContact.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbContact.Location = New System.Drawing.Point(9, 108)
        Me.cbContact.Name = "cbContact"
        Me.cbContact.Size = New System.Drawing.Size(75, 17)
        Me.cbContact.TabIndex = 2
        Me.cbContact.Text = "Kontakt"
        Me.cbContact.UseVisualStyleBackColor = True
        '
        'cbKorisnik
        '
        Me.cbKorisnik.AutoEllipsis = True
        Me.cbKorisnik.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbKorisnik.Location = New System.Drawing.Point(9, 143)
        Me.cbKorisnik.Name = "cbKorisnik"
        Me.cbKorisnik.Size = New System.Drawing.Size(75, 17)
        Me.cbKorisnik.TabIndex = 3
        Me.cbKorisnik.Text = "Korisnik"
        Me.cbKorisnik.UseVisualStyleBackColor = True
        '
        'panKorisnik
        '
        Me.panKorisnik.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panKorisnik.Controls.Add(Me.lblKorisnik)
        Me.panKorisnik.Controls.Add(Me.btnListUsers)
        Me.panKorisnik.Location = New System.Drawing.Point(89, 136)
        Me.panKorisnik.Name = "panKorisnik"
        Me.panKorisnik.Size = New System.Drawing.Size(163, 30)
        Me.panKorisnik.TabIndex = 341
        '
        'lblKorisnik
        '
        Me.lblKorisnik.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblKorisnik.BackColor = System.Drawing.Color.Azure
        Me.lblKorisnik.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblKorisnik.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.lblKorisnik.ForeColor = System.Drawing.Color.Blue
        Me.lblKorisnik.Location = New System.Drawing.Point(3, 3)
        Me.lblKorisnik.Name = "lblKorisnik"
        Me.lblKorisnik.Padding = New System.Windows.Forms.Padding(3)
        Me.lblKorisnik.Size = New System.Drawing.Size(129, 21)
        Me.lblKorisnik.TabIndex = 0
        '
        'btnListUsers
        '
        Me.btnListUsers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.Image = My.Resources.Resources.find2
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListUsers.Appearance = Appearance4
        Me.btnListUsers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListUsers.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.btnListUsers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListUsers.HotTrackAppearance = Appearance5
        Me.btnListUsers.Location = New System.Drawing.Point(136, 3)
        Me.btnListUsers.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListUsers.Name = "btnListUsers"
        Me.btnListUsers.ShowOutline = False
        Me.btnListUsers.Size = New System.Drawing.Size(26, 24)
        Me.btnListUsers.TabIndex = 0
        Me.btnListUsers.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListUsers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'panContact
        '
        Me.panContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panContact.Controls.Add(Me.lblContact)
        Me.panContact.Controls.Add(Me.btnListContacts)
        Me.panContact.Location = New System.Drawing.Point(89, 102)
        Me.panContact.Name = "panContact"
        Me.panContact.Size = New System.Drawing.Size(163, 30)
        Me.panContact.TabIndex = 340
        '
        'lblContact
        '
        Me.lblContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblContact.AutoEllipsis = True
        Me.lblContact.BackColor = System.Drawing.Color.Azure
        Me.lblContact.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblContact.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblContact.ForeColor = System.Drawing.Color.Blue
        Me.lblContact.Location = New System.Drawing.Point(3, 4)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Padding = New System.Windows.Forms.Padding(3)
        Me.lblContact.Size = New System.Drawing.Size(129, 21)
        Me.lblContact.TabIndex = 332
        '
        'btnListContacts
        '
        Me.btnListContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListContacts.Appearance = Appearance6
        Me.btnListContacts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListContacts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.btnListContacts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListContacts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListContacts.HotTrackAppearance = Appearance7
        Me.btnListContacts.Location = New System.Drawing.Point(136, 3)
        Me.btnListContacts.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListContacts.Name = "btnListContacts"
        Me.btnListContacts.ShowOutline = False
        Me.btnListContacts.Size = New System.Drawing.Size(26, 24)
        Me.btnListContacts.TabIndex = 0
        Me.btnListContacts.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'panCompany
        '
        Me.panCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panCompany.Controls.Add(Me.btnListComp)
        Me.panCompany.Controls.Add(Me.lblCompany)
        Me.panCompany.Location = New System.Drawing.Point(89, 68)
        Me.panCompany.Name = "panCompany"
        Me.panCompany.Size = New System.Drawing.Size(163, 30)
        Me.panCompany.TabIndex = 330
        '
        'btnListComp
        '
        Me.btnListComp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListComp.Appearance = Appearance8
        Me.btnListComp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListComp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.btnListComp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListComp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListComp.HotTrackAppearance = Appearance9
        Me.btnListComp.Location = New System.Drawing.Point(135, 3)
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
        Me.lblCompany.AutoEllipsis = True
        Me.lblCompany.BackColor = System.Drawing.Color.Azure
        Me.lblCompany.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCompany.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Blue
        Me.lblCompany.Location = New System.Drawing.Point(3, 4)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Padding = New System.Windows.Forms.Padding(3)
        Me.lblCompany.Size = New System.Drawing.Size(129, 21)
        Me.lblCompany.TabIndex = 212
        '
        'cbCompany
        '
        Me.cbCompany.AutoEllipsis = True
        Me.cbCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbCompany.Location = New System.Drawing.Point(9, 75)
        Me.cbCompany.Name = "cbCompany"
        Me.cbCompany.Size = New System.Drawing.Size(75, 17)
        Me.cbCompany.TabIndex = 1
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
        Me.panDate.Location = New System.Drawing.Point(90, 204)
        Me.panDate.Name = "panDate"
        Me.panDate.Size = New System.Drawing.Size(161, 53)
        Me.panDate.TabIndex = 328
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
        Me.dtEnd.Size = New System.Drawing.Size(125, 20)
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
        Me.dtStart.Size = New System.Drawing.Size(125, 20)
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
        'cbDate
        '
        Me.cbDate.AutoEllipsis = True
        Me.cbDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbDate.Location = New System.Drawing.Point(9, 204)
        Me.cbDate.Name = "cbDate"
        Me.cbDate.Size = New System.Drawing.Size(93, 31)
        Me.cbDate.TabIndex = 4
        Me.cbDate.Text = "Datum događaja"
        Me.cbDate.UseVisualStyleBackColor = True
        '
        'lblTitle1
        '
        Me.lblTitle1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle1.AutoEllipsis = True
        Me.lblTitle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle1.ForeColor = System.Drawing.Color.White
        Me.lblTitle1.Location = New System.Drawing.Point(12, 342)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(239, 20)
        Me.lblTitle1.TabIndex = 326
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
        Me.lblTitle2.Size = New System.Drawing.Size(246, 20)
        Me.lblTitle2.TabIndex = 312
        Me.lblTitle2.Text = "POSTAVKE PRETRAGE"
        Me.lblTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblResult
        '
        Me.lblResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblResult.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblResult.Location = New System.Drawing.Point(12, 370)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(236, 48)
        Me.lblResult.TabIndex = 325
        '
        'btnFind
        '
        Appearance10.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnFind.Appearance = Appearance10
        Me.btnFind.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.btnFind.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance11.BackColor = System.Drawing.Color.Silver
        Appearance11.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.btnFind.HotTrackAppearance = Appearance11
        Me.btnFind.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnFind.Location = New System.Drawing.Point(9, 303)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(100, 34)
        Me.btnFind.TabIndex = 5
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
        Me.SplitContainer1.Size = New System.Drawing.Size(565, 430)
        Me.SplitContainer1.SplitterDistance = 510
        Me.SplitContainer1.TabIndex = 323
        '
        'Panel1_Fill_Panel
        '
        '
        'Panel1_Fill_Panel.ClientArea
        '
        Me.Panel1_Fill_Panel.ClientArea.Controls.Add(Me.SplitContainer3)
        Me.Panel1_Fill_Panel.ClientArea.Controls.Add(Me.Label5)
        Me.Panel1_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel1_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1_Fill_Panel.Location = New System.Drawing.Point(0, 25)
        Me.Panel1_Fill_Panel.Name = "Panel1_Fill_Panel"
        Me.Panel1_Fill_Panel.Size = New System.Drawing.Size(510, 405)
        Me.Panel1_Fill_Panel.TabIndex = 0
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 3)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.UltraDayView1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.UltraWeekView1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.grdItems)
        Me.SplitContainer3.Panel1.Controls.Add(Me.UltraMonthViewSingle1)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.UltraMonthViewMulti1)
        Me.SplitContainer3.Size = New System.Drawing.Size(508, 402)
        Me.SplitContainer3.SplitterDistance = 399
        Me.SplitContainer3.TabIndex = 335
        '
        'UltraDayView1
        '
        Me.UltraDayView1.AutoAppointmentDialog = False
        Me.UltraDayView1.Location = New System.Drawing.Point(220, 30)
        Me.UltraDayView1.Name = "UltraDayView1"
        Me.UltraDayView1.Size = New System.Drawing.Size(224, 168)
        Me.UltraDayView1.TabIndex = 335
        Me.UltraDayView1.Text = "UltraDayView1"
        '
        'UltraWeekView1
        '
        Me.UltraWeekView1.AutoAppointmentDialog = False
        Me.UltraWeekView1.CalendarInfo = Me.UltraCalendarInfo1
        Me.UltraWeekView1.CalendarLook = Me.UltraCalendarLook1
        Me.UltraWeekView1.Location = New System.Drawing.Point(68, 61)
        Me.UltraWeekView1.Name = "UltraWeekView1"
        Me.UltraWeekView1.Size = New System.Drawing.Size(290, 221)
        Me.UltraWeekView1.TabIndex = 2
        '
        'UltraCalendarLook1
        '
        Appearance12.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance12.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook1.ActiveDayAppearance = Appearance12
        Appearance13.BackColor = System.Drawing.Color.Silver
        Appearance13.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance13.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook1.DayHeaderAppearance = Appearance13
        Appearance14.BackColor = System.Drawing.Color.DarkGray
        Appearance14.BackColor2 = System.Drawing.Color.LightGray
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance14.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook1.DayOfWeekHeaderAppearance = Appearance14
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.UltraCalendarLook1.MonthAppearance = Appearance15
        Appearance16.BackColor = System.Drawing.Color.Gainsboro
        Appearance16.BackColor2 = System.Drawing.Color.White
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook1.MonthDayAppearance = Appearance16
        Appearance17.BackColor = System.Drawing.Color.DarkGray
        Appearance17.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook1.MonthHeaderAppearance = Appearance17
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance18.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook1.SelectedAppointmentAppearance = Appearance18
        Appearance19.BackColor = System.Drawing.Color.Gray
        Appearance19.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook1.SelectedDayAppearance = Appearance19
        Appearance20.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance20.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook1.TodayAppearance = Appearance20
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Appearance21.ForeColor = System.Drawing.Color.DarkGray
        Me.UltraCalendarLook1.TrailingDayAppearance = Appearance21
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Appearance22.ForeColor = System.Drawing.Color.DarkGray
        Me.UltraCalendarLook1.WeekAppearance = Appearance22
        Appearance23.BackColor = System.Drawing.Color.DarkGray
        Appearance23.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance23.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook1.WeekHeaderAppearance = Appearance23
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
        Me.grdItems.Location = New System.Drawing.Point(68, 71)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Size = New System.Drawing.Size(182, 303)
        Me.grdItems.TabIndex = 334
        '
        'UltraMonthViewSingle1
        '
        Me.UltraMonthViewSingle1.AutoAppointmentDialog = False
        Me.UltraMonthViewSingle1.CalendarInfo = Me.UltraCalendarInfo1
        Me.UltraMonthViewSingle1.CalendarLook = Me.UltraCalendarLook1
        Me.UltraMonthViewSingle1.Location = New System.Drawing.Point(23, 6)
        Me.UltraMonthViewSingle1.Name = "UltraMonthViewSingle1"
        Me.UltraMonthViewSingle1.Size = New System.Drawing.Size(361, 246)
        Me.UltraMonthViewSingle1.TabIndex = 1
        Me.UltraMonthViewSingle1.TimeDisplayStyle = Infragistics.Win.UltraWinSchedule.TimeDisplayStyleEnum.StartAndEndTime
        Me.UltraMonthViewSingle1.WeekHeaderDisplayStyle = Infragistics.Win.UltraWinSchedule.WeekHeaderDisplayStyle.DateRange
        '
        'UltraMonthViewMulti1
        '
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance24.ForeColor = System.Drawing.Color.LemonChiffon
        Me.UltraMonthViewMulti1.Appearance = Appearance24
        Me.UltraMonthViewMulti1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.UltraMonthViewMulti1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button
        Me.UltraMonthViewMulti1.CalendarInfo = Me.UltraCalendarInfo1
        Me.UltraMonthViewMulti1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraMonthViewMulti1.Location = New System.Drawing.Point(0, 0)
        Me.UltraMonthViewMulti1.MonthDimensions = New System.Drawing.Size(1, 3)
        Me.UltraMonthViewMulti1.MonthOrientation = Infragistics.Win.UltraWinSchedule.MonthOrientation.AcrossThenDown
        Me.UltraMonthViewMulti1.Name = "UltraMonthViewMulti1"
        Appearance25.BackColor = System.Drawing.Color.LightSteelBlue
        Me.UltraMonthViewMulti1.ScrollButtonAppearance = Appearance25
        Me.UltraMonthViewMulti1.Size = New System.Drawing.Size(146, 382)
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
        Me.Label5.Size = New System.Drawing.Size(590, 40)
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
        Me._Panel1_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 25)
        Me._Panel1_Toolbars_Dock_Area_Left.Name = "_Panel1_Toolbars_Dock_Area_Left"
        Me._Panel1_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 405)
        Me._Panel1_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me.SplitContainer1.Panel1
        Me.UltraToolbarsManager1.LockToolbars = True
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.FloatingLocation = New System.Drawing.Point(65, 297)
        UltraToolbar1.FloatingSize = New System.Drawing.Size(166, 22)
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5})
        UltraToolbar1.Text = "UltraToolbar1"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        ButtonTool6.SharedPropsInternal.Caption = "Dnevni"
        ButtonTool6.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        ButtonTool7.SharedPropsInternal.Caption = "Tjedni"
        ButtonTool7.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        ButtonTool8.SharedPropsInternal.Caption = "Mjesečni"
        ButtonTool8.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        ButtonTool9.SharedPropsInternal.Caption = "Lista događaja"
        ButtonTool9.SharedPropsInternal.CustomizerCaption = "Lista"
        ButtonTool9.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        ButtonTool10.SharedPropsInternal.Caption = "Podsjetnici"
        ButtonTool10.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        ButtonTool10.SharedPropsInternal.Visible = False
        ButtonTool11.SharedPropsInternal.Caption = "Legenda"
        ButtonTool11.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10, ButtonTool11})
        Me.UltraToolbarsManager1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        '_Panel1_Toolbars_Dock_Area_Right
        '
        Me._Panel1_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me._Panel1_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel1_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(510, 25)
        Me._Panel1_Toolbars_Dock_Area_Right.Name = "_Panel1_Toolbars_Dock_Area_Right"
        Me._Panel1_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 405)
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
        Me._Panel1_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(510, 0)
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
        Me._Panel1_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(510, 25)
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
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.DarkGray
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance26.Image = My.Resources.Resources.BTN_ADD
        Appearance26.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance26.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnAdd.Appearance = Appearance26
        Me.btnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAdd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAdd.HotTrackAppearance = Appearance27
        Me.btnAdd.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(6, 7)
        Me.btnAdd.Name = "btnAdd"
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAdd.PressedAppearance = Appearance28
        Me.btnAdd.Size = New System.Drawing.Size(40, 28)
        Me.btnAdd.TabIndex = 7
        Me.btnAdd.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAdd.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDetail
        '
        Me.btnDetail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.DarkGray
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance29.Image = My.Resources.Resources.BTN_DETAIL
        Appearance29.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance29.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDetail.Appearance = Appearance29
        Me.btnDetail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDetail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.btnDetail.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetail.HotTrackAppearance = Appearance30
        Me.btnDetail.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDetail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDetail.Location = New System.Drawing.Point(6, 42)
        Me.btnDetail.Name = "btnDetail"
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetail.PressedAppearance = Appearance31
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
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.DarkGray
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance32.Image = My.Resources.Resources.BTN_CANCEL
        Appearance32.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance32.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDelete.Appearance = Appearance32
        Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDelete.HotTrackAppearance = Appearance33
        Me.btnDelete.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDelete.Location = New System.Drawing.Point(6, 76)
        Me.btnDelete.Name = "btnDelete"
        Appearance34.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDelete.PressedAppearance = Appearance34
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
        Me.lblTitle.Size = New System.Drawing.Size(825, 50)
        Me.lblTitle.TabIndex = 327
        Me.lblTitle.Text = "KALENDAR"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tt_INFO
        '
        Me.tt_INFO.IsBalloon = True
        Me.tt_INFO.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'DeleteAppointmentMenu
        '
        Me.DeleteAppointmentMenu.Index = 2
        Me.DeleteAppointmentMenu.Text = "Poništi dogovor"
        Me.DeleteAppointmentMenu.Visible = False
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.AddAppointmentMenu, Me.EditAppointmentMenu, Me.DeleteAppointmentMenu})
        '
        'AddAppointmentMenu
        '
        Me.AddAppointmentMenu.Index = 0
        Me.AddAppointmentMenu.Text = "Dodaj dogovor"
        Me.AddAppointmentMenu.Visible = False
        '
        'EditAppointmentMenu
        '
        Me.EditAppointmentMenu.Index = 1
        Me.EditAppointmentMenu.Text = "Promjeni dogovor"
        Me.EditAppointmentMenu.Visible = False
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
        Me.SplitContainer2.Size = New System.Drawing.Size(825, 430)
        Me.SplitContainer2.SplitterDistance = 256
        Me.SplitContainer2.TabIndex = 328
        '
        'UltraCalendarInfo1
        '
        Me.UltraCalendarInfo1.AllowRecurringAppointments = True
        Me.UltraCalendarInfo1.AppointmentActionsEnabled = False
        DayOfWeek1.IsWorkDay = True
        Me.UltraCalendarInfo1.DaysOfWeek.Add(DayOfWeek1)
        Me.UltraCalendarInfo1.FirstDayOfWeek = Infragistics.Win.UltraWinSchedule.FirstDayOfWeek.Sunday
        '
        'frm_CRM_Kalendar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(834, 544)
        Me.Controls.Add(Me.SplitContainer2)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pan2)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_CRM_Kalendar"
        Me.ShowIcon = False
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pan2.ResumeLayout(False)
        Me.pan2_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.pan2_Fill_Panel.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.panTipKalendara.ResumeLayout(False)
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
        CType(Me.UltraDayView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraWeekView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraMonthViewSingle1, System.ComponentModel.ISupportInitialize).EndInit()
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
