<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SER_EQ_WO
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_SER_EQ_WO))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.cmsCoppy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dtDatePrijem = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.statDate = New System.Windows.Forms.Label()
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.btnAddMaterijal = New Infragistics.Win.Misc.UltraButton()
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton()
        Me.lblTitle2 = New System.Windows.Forms.Label()
        Me.lblTitle1 = New System.Windows.Forms.Label()
        Me.txtNapomena = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.btnListEquipmentMain = New Infragistics.Win.Misc.UltraButton()
        Me.statEquipmentMain = New System.Windows.Forms.Label()
        Me.btnListNalogType = New Infragistics.Win.Misc.UltraButton()
        Me.statServiceType = New System.Windows.Forms.Label()
        Me.lblNalogType = New Infragistics.Win.Misc.UltraLabel()
        Me.lblEquipment_Main = New Infragistics.Win.Misc.UltraLabel()
        Me.btnInfo = New Infragistics.Win.Misc.UltraButton()
        Me.bwFileSave = New System.ComponentModel.BackgroundWorker()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.pan4 = New System.Windows.Forms.Panel()
        Me.btnRadnje = New Infragistics.Win.Misc.UltraButton()
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
        Me.cmsCoppy.SuspendLayout()
        CType(Me.dtDatePrijem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsCoppyCancel.SuspendLayout()
        Me.pan1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNapomena, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pan4.SuspendLayout()
        Me.panMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmsCoppy
        '
        Me.cmsCoppy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopirajToolStripMenuItem})
        Me.cmsCoppy.Name = "ContextMenuStrip1"
        Me.cmsCoppy.Size = New System.Drawing.Size(112, 26)
        Me.cmsCoppy.Text = "Kopiraj"
        '
        'KopirajToolStripMenuItem
        '
        Me.KopirajToolStripMenuItem.AutoToolTip = True
        Me.KopirajToolStripMenuItem.Image = CType(resources.GetObject("KopirajToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KopirajToolStripMenuItem.Name = "KopirajToolStripMenuItem"
        Me.KopirajToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.KopirajToolStripMenuItem.Text = "Kopiraj"
        '
        'dtDatePrijem
        '
        Appearance1.BackColor = System.Drawing.Color.LemonChiffon
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.ForeColor = System.Drawing.Color.Black
        Me.dtDatePrijem.Appearance = Appearance1
        Me.dtDatePrijem.AutoSize = False
        Me.dtDatePrijem.BackColor = System.Drawing.Color.LemonChiffon
        DateButton1.Caption = "Danas"
        Me.dtDatePrijem.DateButtons.Add(DateButton1)
        Me.dtDatePrijem.Format = "dd.MM.yyyy. HH:mm"
        Me.dtDatePrijem.Location = New System.Drawing.Point(110, 5)
        Me.dtDatePrijem.Name = "dtDatePrijem"
        Me.dtDatePrijem.NonAutoSizeHeight = 21
        Me.dtDatePrijem.Size = New System.Drawing.Size(233, 29)
        Me.dtDatePrijem.TabIndex = 0
        Me.dtDatePrijem.TabStop = False
        Me.dtDatePrijem.Value = New Date(2009, 2, 11, 0, 0, 0, 0)
        '
        'statDate
        '
        Me.statDate.AutoEllipsis = True
        Me.statDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statDate.Location = New System.Drawing.Point(6, 5)
        Me.statDate.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.statDate.Name = "statDate"
        Me.statDate.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statDate.Size = New System.Drawing.Size(101, 30)
        Me.statDate.TabIndex = 6
        Me.statDate.Text = "Date:"
        Me.statDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmsCoppyCancel
        '
        Me.cmsCoppyCancel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopirajToolStripMenuItem2, Me.CancelToolStripMenuItem})
        Me.cmsCoppyCancel.Name = "ContextMenuStrip1"
        Me.cmsCoppyCancel.Size = New System.Drawing.Size(112, 48)
        Me.cmsCoppyCancel.Text = "Kopiraj"
        '
        'KopirajToolStripMenuItem2
        '
        Me.KopirajToolStripMenuItem2.AutoToolTip = True
        Me.KopirajToolStripMenuItem2.Image = CType(resources.GetObject("KopirajToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.KopirajToolStripMenuItem2.Name = "KopirajToolStripMenuItem2"
        Me.KopirajToolStripMenuItem2.Size = New System.Drawing.Size(111, 22)
        Me.KopirajToolStripMenuItem2.Text = "Kopiraj"
        '
        'CancelToolStripMenuItem
        '
        Me.CancelToolStripMenuItem.AutoToolTip = True
        Me.CancelToolStripMenuItem.Image = My.Resources.Resources.Cancel
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.CancelToolStripMenuItem.Text = "Poništi"
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.AutoEllipsis = True
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(5, 5)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(875, 50)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "WorkOrder"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.SplitContainer2)
        Me.pan1.Controls.Add(Me.btnListEquipmentMain)
        Me.pan1.Controls.Add(Me.statEquipmentMain)
        Me.pan1.Controls.Add(Me.statDate)
        Me.pan1.Controls.Add(Me.btnListNalogType)
        Me.pan1.Controls.Add(Me.statServiceType)
        Me.pan1.Controls.Add(Me.lblNalogType)
        Me.pan1.Controls.Add(Me.dtDatePrijem)
        Me.pan1.Controls.Add(Me.lblEquipment_Main)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(762, 449)
        Me.pan1.TabIndex = 0
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.Location = New System.Drawing.Point(3, 99)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer2.Panel1.Controls.Add(Me.lblTitle2)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.lblTitle1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.txtNapomena)
        Me.SplitContainer2.Size = New System.Drawing.Size(756, 347)
        Me.SplitContainer2.SplitterDistance = 249
        Me.SplitContainer2.TabIndex = 427
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer3.Location = New System.Drawing.Point(3, 31)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.grdItems)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.btnAddMaterijal)
        Me.SplitContainer3.Panel2.Controls.Add(Me.btnDelete)
        Me.SplitContainer3.Size = New System.Drawing.Size(243, 313)
        Me.SplitContainer3.SplitterDistance = 183
        Me.SplitContainer3.TabIndex = 463
        '
        'grdItems
        '
        Me.grdItems.Cursor = System.Windows.Forms.Cursors.Hand
        Me.grdItems.DisplayLayout.AddNewBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.grdItems.DisplayLayout.AddNewBox.ButtonConnectorStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.grdItems.DisplayLayout.AddNewBox.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button
        Me.grdItems.DisplayLayout.AddNewBox.Prompt = "Dodaj stavku"
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.grdItems.DisplayLayout.Appearance = Appearance2
        Me.grdItems.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdItems.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.grdItems.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.grdItems.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.Location = New System.Drawing.Point(0, 0)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Size = New System.Drawing.Size(183, 313)
        Me.grdItems.TabIndex = 425
        '
        'btnAddMaterijal
        '
        Me.btnAddMaterijal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.Image = My.Resources.Resources.add
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnAddMaterijal.Appearance = Appearance3
        Me.btnAddMaterijal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAddMaterijal.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnAddMaterijal.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAddMaterijal.HotTrackAppearance = Appearance4
        Me.btnAddMaterijal.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnAddMaterijal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAddMaterijal.Location = New System.Drawing.Point(2, 3)
        Me.btnAddMaterijal.Name = "btnAddMaterijal"
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAddMaterijal.PressedAppearance = Appearance5
        Me.btnAddMaterijal.Size = New System.Drawing.Size(51, 28)
        Me.btnAddMaterijal.TabIndex = 424
        Me.btnAddMaterijal.Text = " "
        Me.btnAddMaterijal.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAddMaterijal.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDelete
        '
        Me.btnDelete.AcceptsFocus = False
        Me.btnDelete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDelete.Appearance = Appearance6
        Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDelete.HotTrackAppearance = Appearance7
        Me.btnDelete.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDelete.Location = New System.Drawing.Point(2, 36)
        Me.btnDelete.Name = "btnDelete"
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDelete.PressedAppearance = Appearance8
        Me.btnDelete.Size = New System.Drawing.Size(51, 28)
        Me.btnDelete.TabIndex = 426
        Me.btnDelete.Text = " "
        Me.btnDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDelete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblTitle2
        '
        Me.lblTitle2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle2.AutoEllipsis = True
        Me.lblTitle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle2.ForeColor = System.Drawing.Color.White
        Me.lblTitle2.Location = New System.Drawing.Point(3, 8)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(243, 20)
        Me.lblTitle2.TabIndex = 462
        Me.lblTitle2.Text = "OPREMA"
        Me.lblTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle1
        '
        Me.lblTitle1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle1.AutoEllipsis = True
        Me.lblTitle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle1.ForeColor = System.Drawing.Color.White
        Me.lblTitle1.Location = New System.Drawing.Point(3, 8)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(500, 20)
        Me.lblTitle1.TabIndex = 464
        Me.lblTitle1.Text = "OPIS"
        Me.lblTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNapomena
        '
        Me.txtNapomena.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNapomena.Location = New System.Drawing.Point(3, 31)
        Me.txtNapomena.MaxLength = 2000
        Me.txtNapomena.Multiline = True
        Me.txtNapomena.Name = "txtNapomena"
        Me.txtNapomena.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNapomena.Size = New System.Drawing.Size(500, 316)
        Me.txtNapomena.TabIndex = 423
        '
        'btnListEquipmentMain
        '
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListEquipmentMain.Appearance = Appearance9
        Me.btnListEquipmentMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListEquipmentMain.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListEquipmentMain.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListEquipmentMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListEquipmentMain.HotTrackAppearance = Appearance10
        Me.btnListEquipmentMain.Location = New System.Drawing.Point(314, 37)
        Me.btnListEquipmentMain.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListEquipmentMain.Name = "btnListEquipmentMain"
        Me.btnListEquipmentMain.ShowOutline = False
        Me.btnListEquipmentMain.Size = New System.Drawing.Size(29, 29)
        Me.btnListEquipmentMain.TabIndex = 5
        Me.btnListEquipmentMain.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListEquipmentMain.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'statEquipmentMain
        '
        Me.statEquipmentMain.AutoEllipsis = True
        Me.statEquipmentMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statEquipmentMain.ForeColor = System.Drawing.Color.Black
        Me.statEquipmentMain.Location = New System.Drawing.Point(6, 37)
        Me.statEquipmentMain.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.statEquipmentMain.Name = "statEquipmentMain"
        Me.statEquipmentMain.Size = New System.Drawing.Size(101, 30)
        Me.statEquipmentMain.TabIndex = 330
        Me.statEquipmentMain.Text = "Vessel:"
        Me.statEquipmentMain.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnListNalogType
        '
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListNalogType.Appearance = Appearance11
        Me.btnListNalogType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListNalogType.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListNalogType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListNalogType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListNalogType.HotTrackAppearance = Appearance12
        Me.btnListNalogType.Location = New System.Drawing.Point(314, 67)
        Me.btnListNalogType.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListNalogType.Name = "btnListNalogType"
        Me.btnListNalogType.ShowOutline = False
        Me.btnListNalogType.Size = New System.Drawing.Size(29, 29)
        Me.btnListNalogType.TabIndex = 8
        Me.btnListNalogType.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListNalogType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'statServiceType
        '
        Me.statServiceType.AutoEllipsis = True
        Me.statServiceType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statServiceType.Location = New System.Drawing.Point(7, 68)
        Me.statServiceType.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.statServiceType.Name = "statServiceType"
        Me.statServiceType.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statServiceType.Size = New System.Drawing.Size(101, 30)
        Me.statServiceType.TabIndex = 324
        Me.statServiceType.Text = "Service type:"
        Me.statServiceType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNalogType
        '
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblNalogType.Appearance = Appearance13
        Me.lblNalogType.Location = New System.Drawing.Point(110, 67)
        Me.lblNalogType.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblNalogType.Name = "lblNalogType"
        Me.lblNalogType.Size = New System.Drawing.Size(198, 29)
        Me.lblNalogType.TabIndex = 360
        '
        'lblEquipment_Main
        '
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblEquipment_Main.Appearance = Appearance14
        Me.lblEquipment_Main.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblEquipment_Main.Location = New System.Drawing.Point(110, 36)
        Me.lblEquipment_Main.Name = "lblEquipment_Main"
        Me.lblEquipment_Main.Size = New System.Drawing.Size(198, 29)
        Me.lblEquipment_Main.TabIndex = 375
        '
        'btnInfo
        '
        Me.btnInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.Image = My.Resources.Resources.INFO_LETTER
        Appearance15.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnInfo.Appearance = Appearance15
        Me.btnInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInfo.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnInfo.HotTrackAppearance = Appearance16
        Me.btnInfo.Location = New System.Drawing.Point(853, 31)
        Me.btnInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.ShowOutline = False
        Me.btnInfo.Size = New System.Drawing.Size(26, 24)
        Me.btnInfo.TabIndex = 418
        Me.btnInfo.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnInfo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnInfo.Visible = False
        Me.btnInfo.WrapText = False
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnCancel)
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Controls.Add(Me.btnSave)
        Me.pan2.Controls.Add(Me.btnEdit)
        Me.pan2.Location = New System.Drawing.Point(5, 511)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(872, 45)
        Me.pan2.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor2 = System.Drawing.Color.DarkGray
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.Image = My.Resources.Resources.Cancel
        Appearance17.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnCancel.Appearance = Appearance17
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance18
        Me.btnCancel.ImageSize = New System.Drawing.Size(26, 26)
        Me.btnCancel.Location = New System.Drawing.Point(773, 7)
        Me.btnCancel.Name = "btnCancel"
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.PressedAppearance = Appearance19
        Me.btnCancel.Size = New System.Drawing.Size(94, 28)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor2 = System.Drawing.Color.DarkGray
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance20.Image = My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance20
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = Appearance21
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(773, 8)
        Me.btnClose.Name = "btnClose"
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = Appearance22
        Me.btnClose.Size = New System.Drawing.Size(94, 28)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.BackColor2 = System.Drawing.Color.DarkGray
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance23.Image = My.Resources.Resources.save
        Appearance23.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnSave.Appearance = Appearance23
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.HotTrackAppearance = Appearance24
        Me.btnSave.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSave.Location = New System.Drawing.Point(673, 7)
        Me.btnSave.Name = "btnSave"
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.PressedAppearance = Appearance25
        Me.btnSave.Size = New System.Drawing.Size(94, 28)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Spremi"
        Me.btnSave.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance26.BackColor2 = System.Drawing.Color.DarkGray
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance26.Image = My.Resources.Resources.edit
        Appearance26.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnEdit.Appearance = Appearance26
        Me.btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEdit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.HotTrackAppearance = Appearance27
        Me.btnEdit.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnEdit.Location = New System.Drawing.Point(673, 7)
        Me.btnEdit.Name = "btnEdit"
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.PressedAppearance = Appearance28
        Me.btnEdit.Size = New System.Drawing.Size(94, 28)
        Me.btnEdit.TabIndex = 0
        Me.btnEdit.Text = "&Izmijeni"
        Me.btnEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnEdit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.pan1)
        Me.SplitContainer1.Panel2Collapsed = True
        Me.SplitContainer1.Size = New System.Drawing.Size(762, 449)
        Me.SplitContainer1.SplitterDistance = 241
        Me.SplitContainer1.TabIndex = 0
        '
        'pan4
        '
        Me.pan4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan4.Controls.Add(Me.btnRadnje)
        Me.pan4.Controls.Add(Me.btnDokumenti)
        Me.pan4.Location = New System.Drawing.Point(766, 0)
        Me.pan4.Name = "pan4"
        Me.pan4.Size = New System.Drawing.Size(106, 449)
        Me.pan4.TabIndex = 0
        '
        'btnRadnje
        '
        Me.btnRadnje.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance29.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnRadnje.Appearance = Appearance29
        Me.btnRadnje.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRadnje.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnRadnje.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRadnje.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnRadnje.Location = New System.Drawing.Point(3, 40)
        Me.btnRadnje.Name = "btnRadnje"
        Me.btnRadnje.Size = New System.Drawing.Size(100, 34)
        Me.btnRadnje.TabIndex = 27
        Me.btnRadnje.Text = "Radnje"
        Me.btnRadnje.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRadnje.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDokumenti
        '
        Me.btnDokumenti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance30.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnDokumenti.Appearance = Appearance30
        Me.btnDokumenti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDokumenti.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnDokumenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDokumenti.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnDokumenti.Location = New System.Drawing.Point(3, 4)
        Me.btnDokumenti.Name = "btnDokumenti"
        Me.btnDokumenti.Size = New System.Drawing.Size(100, 34)
        Me.btnDokumenti.TabIndex = 16
        Me.btnDokumenti.Text = "Dokumenti"
        Me.btnDokumenti.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDokumenti.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'panMain
        '
        Me.panMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panMain.Controls.Add(Me.pan4)
        Me.panMain.Controls.Add(Me.SplitContainer1)
        Me.panMain.Location = New System.Drawing.Point(5, 58)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(872, 449)
        Me.panMain.TabIndex = 0
        '
        'frm_SER_EQ_WO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(884, 562)
        Me.Controls.Add(Me.panMain)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.btnInfo)
        Me.Controls.Add(Me.lblTitle)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_SER_EQ_WO"
        Me.ShowIcon = False
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.cmsCoppy.ResumeLayout(False)
        CType(Me.dtDatePrijem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsCoppyCancel.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNapomena, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.pan4.ResumeLayout(False)
        Me.panMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents statDate As System.Windows.Forms.Label
    Friend WithEvents dtDatePrijem As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents bwFileSave As System.ComponentModel.BackgroundWorker
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnEdit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents pan4 As System.Windows.Forms.Panel
    Friend WithEvents panMain As System.Windows.Forms.Panel
    Friend WithEvents cmsCoppy As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsCoppyCancel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnListNalogType As Infragistics.Win.Misc.UltraButton
    Private WithEvents statServiceType As System.Windows.Forms.Label
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents statEquipmentMain As System.Windows.Forms.Label
    Friend WithEvents lblNalogType As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListEquipmentMain As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblEquipment_Main As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnDokumenti As Infragistics.Win.Misc.UltraButton
    Friend WithEvents bwFileCount As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnInfo As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRadnje As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtNapomena As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnAddMaterijal As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents lblTitle2 As System.Windows.Forms.Label
    Friend WithEvents lblTitle1 As System.Windows.Forms.Label
End Class
