<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PN_LocoVoznja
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PN_LocoVoznja))
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim CalendarCombo_DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pan5 = New System.Windows.Forms.Panel()
        Me.btnDeletePut = New Infragistics.Win.Misc.UltraButton()
        Me.btnDetaiPut = New Infragistics.Win.Misc.UltraButton()
        Me.btnAddPut = New Infragistics.Win.Misc.UltraButton()
        Me.grdTrosakPrijevoz = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pan6 = New System.Windows.Forms.Panel()
        Me.btnDeleteRest = New Infragistics.Win.Misc.UltraButton()
        Me.btnDetaiRest = New Infragistics.Win.Misc.UltraButton()
        Me.btnAddRest = New Infragistics.Win.Misc.UltraButton()
        Me.grdRest = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.cmsCoppy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnListVozila = New Infragistics.Win.Misc.UltraButton()
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton()
        Me.btnListCompanies = New Infragistics.Win.Misc.UltraButton()
        Me.ttTip = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.txtZadatak = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblCompanyName = New Infragistics.Win.Misc.UltraLabel()
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel()
        Me.lblVozilo = New Infragistics.Win.Misc.UltraLabel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtDatePN = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.btnCoppy = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrintLoco = New Infragistics.Win.Misc.UltraButton()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.tb = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.pan5.SuspendLayout()
        CType(Me.grdTrosakPrijevoz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.pan6.SuspendLayout()
        CType(Me.grdRest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsCoppy.SuspendLayout()
        Me.cmsCoppyCancel.SuspendLayout()
        Me.pan2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pan1.SuspendLayout()
        CType(Me.txtZadatak, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDatePN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMain.SuspendLayout()
        CType(Me.tb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tb.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.pan5)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(677, 134)
        '
        'pan5
        '
        Me.pan5.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan5.Controls.Add(Me.btnDeletePut)
        Me.pan5.Controls.Add(Me.btnDetaiPut)
        Me.pan5.Controls.Add(Me.btnAddPut)
        Me.pan5.Controls.Add(Me.grdTrosakPrijevoz)
        Me.pan5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan5.Location = New System.Drawing.Point(0, 0)
        Me.pan5.Name = "pan5"
        Me.pan5.Size = New System.Drawing.Size(677, 134)
        Me.pan5.TabIndex = 3
        '
        'btnDeletePut
        '
        Me.btnDeletePut.AcceptsFocus = False
        Me.btnDeletePut.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.DarkGray
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.Image = My.Resources.Resources.Izbaci
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDeletePut.Appearance = Appearance1
        Me.btnDeletePut.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDeletePut.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoftCompact
        Me.btnDeletePut.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDeletePut.HotTrackAppearance = Appearance2
        Me.btnDeletePut.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDeletePut.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDeletePut.Location = New System.Drawing.Point(632, 64)
        Me.btnDeletePut.Name = "btnDeletePut"
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDeletePut.PressedAppearance = Appearance3
        Me.btnDeletePut.Size = New System.Drawing.Size(40, 28)
        Me.btnDeletePut.TabIndex = 7
        Me.btnDeletePut.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDeletePut.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDetaiPut
        '
        Me.btnDetaiPut.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.DarkGray
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.Image = My.Resources.Resources.detalji
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDetaiPut.Appearance = Appearance4
        Me.btnDetaiPut.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDetaiPut.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoftCompact
        Me.btnDetaiPut.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetaiPut.HotTrackAppearance = Appearance5
        Me.btnDetaiPut.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDetaiPut.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDetaiPut.Location = New System.Drawing.Point(632, 34)
        Me.btnDetaiPut.Name = "btnDetaiPut"
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetaiPut.PressedAppearance = Appearance6
        Me.btnDetaiPut.Size = New System.Drawing.Size(40, 28)
        Me.btnDetaiPut.TabIndex = 6
        Me.btnDetaiPut.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDetaiPut.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnAddPut
        '
        Me.btnAddPut.AcceptsFocus = False
        Me.btnAddPut.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.DarkGray
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.Image = My.Resources.Resources.add
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnAddPut.Appearance = Appearance7
        Me.btnAddPut.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAddPut.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoftCompact
        Me.btnAddPut.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAddPut.HotTrackAppearance = Appearance8
        Me.btnAddPut.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnAddPut.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAddPut.Location = New System.Drawing.Point(632, 4)
        Me.btnAddPut.Name = "btnAddPut"
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAddPut.PressedAppearance = Appearance9
        Me.btnAddPut.Size = New System.Drawing.Size(40, 28)
        Me.btnAddPut.TabIndex = 5
        Me.btnAddPut.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAddPut.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'grdTrosakPrijevoz
        '
        Me.grdTrosakPrijevoz.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTrosakPrijevoz.Cursor = System.Windows.Forms.Cursors.Default
        Me.grdTrosakPrijevoz.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdTrosakPrijevoz.DisplayLayout.InterBandSpacing = 18
        Me.grdTrosakPrijevoz.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdTrosakPrijevoz.Location = New System.Drawing.Point(0, 0)
        Me.grdTrosakPrijevoz.Name = "grdTrosakPrijevoz"
        Me.grdTrosakPrijevoz.Size = New System.Drawing.Size(628, 134)
        Me.grdTrosakPrijevoz.TabIndex = 4
        Me.grdTrosakPrijevoz.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.pan6)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(677, 134)
        '
        'pan6
        '
        Me.pan6.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan6.Controls.Add(Me.btnDeleteRest)
        Me.pan6.Controls.Add(Me.btnDetaiRest)
        Me.pan6.Controls.Add(Me.btnAddRest)
        Me.pan6.Controls.Add(Me.grdRest)
        Me.pan6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan6.Location = New System.Drawing.Point(0, 0)
        Me.pan6.Name = "pan6"
        Me.pan6.Size = New System.Drawing.Size(677, 134)
        Me.pan6.TabIndex = 4
        '
        'btnDeleteRest
        '
        Me.btnDeleteRest.AcceptsFocus = False
        Me.btnDeleteRest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.DarkGray
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.Image = My.Resources.Resources.Izbaci
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDeleteRest.Appearance = Appearance10
        Me.btnDeleteRest.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDeleteRest.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoftCompact
        Me.btnDeleteRest.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDeleteRest.HotTrackAppearance = Appearance11
        Me.btnDeleteRest.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDeleteRest.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDeleteRest.Location = New System.Drawing.Point(632, 64)
        Me.btnDeleteRest.Name = "btnDeleteRest"
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDeleteRest.PressedAppearance = Appearance12
        Me.btnDeleteRest.Size = New System.Drawing.Size(40, 28)
        Me.btnDeleteRest.TabIndex = 7
        Me.btnDeleteRest.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDeleteRest.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDetaiRest
        '
        Me.btnDetaiRest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.DarkGray
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.Image = My.Resources.Resources.detalji
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDetaiRest.Appearance = Appearance13
        Me.btnDetaiRest.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDetaiRest.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoftCompact
        Me.btnDetaiRest.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetaiRest.HotTrackAppearance = Appearance14
        Me.btnDetaiRest.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDetaiRest.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDetaiRest.Location = New System.Drawing.Point(632, 34)
        Me.btnDetaiRest.Name = "btnDetaiRest"
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetaiRest.PressedAppearance = Appearance15
        Me.btnDetaiRest.Size = New System.Drawing.Size(40, 28)
        Me.btnDetaiRest.TabIndex = 6
        Me.btnDetaiRest.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDetaiRest.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnAddRest
        '
        Me.btnAddRest.AcceptsFocus = False
        Me.btnAddRest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.DarkGray
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.Image = My.Resources.Resources.add
        Appearance16.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnAddRest.Appearance = Appearance16
        Me.btnAddRest.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAddRest.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoftCompact
        Me.btnAddRest.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAddRest.HotTrackAppearance = Appearance17
        Me.btnAddRest.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnAddRest.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAddRest.Location = New System.Drawing.Point(632, 4)
        Me.btnAddRest.Name = "btnAddRest"
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAddRest.PressedAppearance = Appearance18
        Me.btnAddRest.Size = New System.Drawing.Size(40, 28)
        Me.btnAddRest.TabIndex = 5
        Me.btnAddRest.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAddRest.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'grdRest
        '
        Me.grdRest.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdRest.Cursor = System.Windows.Forms.Cursors.Default
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.grdRest.DisplayLayout.Appearance = Appearance19
        Me.grdRest.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdRest.DisplayLayout.InterBandSpacing = 18
        Appearance20.FontData.BoldAsString = "True"
        Appearance20.FontData.SizeInPoints = 9.0!
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.grdRest.DisplayLayout.Override.CellAppearance = Appearance20
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.FontData.SizeInPoints = 10.0!
        Appearance21.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.grdRest.DisplayLayout.Override.HeaderAppearance = Appearance21
        Me.grdRest.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance22.BorderColor = System.Drawing.Color.White
        Appearance22.ForeColor = System.Drawing.Color.White
        Me.grdRest.DisplayLayout.Override.RowSelectorAppearance = Appearance22
        Me.grdRest.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.grdRest.DisplayLayout.Override.RowSpacingAfter = 4
        Me.grdRest.DisplayLayout.Override.RowSpacingBefore = 2
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance23.ForeColor = System.Drawing.Color.White
        Me.grdRest.DisplayLayout.Override.SelectedRowAppearance = Appearance23
        Me.grdRest.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.grdRest.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.ExtendedAutoDrag
        Me.grdRest.DisplayLayout.RowConnectorColor = System.Drawing.Color.Black
        Me.grdRest.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        ScrollBarLook1.Appearance = Appearance24
        Me.grdRest.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.grdRest.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdRest.Location = New System.Drawing.Point(0, 0)
        Me.grdRest.Name = "grdRest"
        Me.grdRest.Size = New System.Drawing.Size(628, 134)
        Me.grdRest.TabIndex = 4
        Me.grdRest.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor2 = System.Drawing.Color.DarkGray
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.Image = CType(resources.GetObject("Appearance25.Image"), Object)
        Appearance25.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnCancel.Appearance = Appearance25
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoftCompact
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance26
        Me.btnCancel.ImageSize = New System.Drawing.Size(26, 26)
        Me.btnCancel.Location = New System.Drawing.Point(582, 7)
        Me.btnCancel.Name = "btnCancel"
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.PressedAppearance = Appearance27
        Me.btnCancel.Size = New System.Drawing.Size(94, 30)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.CancelToolStripMenuItem.Text = "Poništi"
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance28.BackColor2 = System.Drawing.Color.DarkGray
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.Image = My.Resources.Resources.edit
        Appearance28.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnEdit.Appearance = Appearance28
        Me.btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEdit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoftCompact
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.HotTrackAppearance = Appearance29
        Me.btnEdit.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnEdit.Location = New System.Drawing.Point(482, 7)
        Me.btnEdit.Name = "btnEdit"
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.PressedAppearance = Appearance30
        Me.btnEdit.Size = New System.Drawing.Size(94, 30)
        Me.btnEdit.TabIndex = 0
        Me.btnEdit.Text = "&Izmijeni"
        Me.btnEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnEdit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.BackColor2 = System.Drawing.Color.DarkGray
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.Image = My.Resources.Resources.save
        Appearance31.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnSave.Appearance = Appearance31
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoftCompact
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.HotTrackAppearance = Appearance32
        Me.btnSave.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSave.Location = New System.Drawing.Point(482, 7)
        Me.btnSave.Name = "btnSave"
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.PressedAppearance = Appearance33
        Me.btnSave.Size = New System.Drawing.Size(94, 30)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Spremi"
        Me.btnSave.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnEdit)
        Me.pan2.Controls.Add(Me.btnSave)
        Me.pan2.Controls.Add(Me.btnCancel)
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Location = New System.Drawing.Point(5, 437)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(681, 45)
        Me.pan2.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor2 = System.Drawing.Color.DarkGray
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance34.Image = My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance34
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoftCompact
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = Appearance35
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(582, 8)
        Me.btnClose.Name = "btnClose"
        Appearance36.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = Appearance36
        Me.btnClose.Size = New System.Drawing.Size(94, 30)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListVozila
        '
        Me.btnListVozila.AcceptsFocus = False
        Me.btnListVozila.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.DarkGray
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance37.Image = CType(resources.GetObject("Appearance37.Image"), Object)
        Appearance37.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance37.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListVozila.Appearance = Appearance37
        Me.btnListVozila.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnListVozila.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoftCompact
        Me.btnListVozila.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListVozila.HotTrackAppearance = Appearance38
        Me.btnListVozila.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnListVozila.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListVozila.Location = New System.Drawing.Point(286, 104)
        Me.btnListVozila.Name = "btnListVozila"
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListVozila.PressedAppearance = Appearance39
        Me.btnListVozila.Size = New System.Drawing.Size(35, 30)
        Me.btnListVozila.TabIndex = 3
        Me.ttInfo.SetToolTip(Me.btnListVozila, "Lista firmi")
        Me.btnListVozila.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListVozila.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListContacts
        '
        Me.btnListContacts.AcceptsFocus = False
        Me.btnListContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.DarkGray
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance40.Image = CType(resources.GetObject("Appearance40.Image"), Object)
        Appearance40.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance40.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListContacts.Appearance = Appearance40
        Me.btnListContacts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnListContacts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoftCompact
        Me.btnListContacts.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance41.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListContacts.HotTrackAppearance = Appearance41
        Me.btnListContacts.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnListContacts.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListContacts.Location = New System.Drawing.Point(286, 71)
        Me.btnListContacts.Name = "btnListContacts"
        Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListContacts.PressedAppearance = Appearance42
        Me.btnListContacts.Size = New System.Drawing.Size(35, 30)
        Me.btnListContacts.TabIndex = 2
        Me.ttInfo.SetToolTip(Me.btnListContacts, "Lista firmi")
        Me.btnListContacts.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListCompanies
        '
        Me.btnListCompanies.AcceptsFocus = False
        Me.btnListCompanies.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BackColor2 = System.Drawing.Color.DarkGray
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance43.Image = CType(resources.GetObject("Appearance43.Image"), Object)
        Appearance43.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance43.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListCompanies.Appearance = Appearance43
        Me.btnListCompanies.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnListCompanies.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoftCompact
        Me.btnListCompanies.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance44.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListCompanies.HotTrackAppearance = Appearance44
        Me.btnListCompanies.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnListCompanies.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListCompanies.Location = New System.Drawing.Point(286, 38)
        Me.btnListCompanies.Name = "btnListCompanies"
        Appearance45.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListCompanies.PressedAppearance = Appearance45
        Me.btnListCompanies.Size = New System.Drawing.Size(35, 30)
        Me.btnListCompanies.TabIndex = 1
        Me.ttInfo.SetToolTip(Me.btnListCompanies, "Lista firmi")
        Me.btnListCompanies.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListCompanies.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ttTip
        '
        Me.ttTip.ContainingControl = Me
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.pan1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.panMain)
        Me.SplitContainer1.Size = New System.Drawing.Size(681, 209)
        Me.SplitContainer1.SplitterDistance = 556
        Me.SplitContainer1.TabIndex = 0
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.txtZadatak)
        Me.pan1.Controls.Add(Me.lblCompanyName)
        Me.pan1.Controls.Add(Me.lblContact)
        Me.pan1.Controls.Add(Me.lblVozilo)
        Me.pan1.Controls.Add(Me.Label9)
        Me.pan1.Controls.Add(Me.btnListVozila)
        Me.pan1.Controls.Add(Me.Label14)
        Me.pan1.Controls.Add(Me.btnListContacts)
        Me.pan1.Controls.Add(Me.Label2)
        Me.pan1.Controls.Add(Me.btnListCompanies)
        Me.pan1.Controls.Add(Me.Label10)
        Me.pan1.Controls.Add(Me.Label6)
        Me.pan1.Controls.Add(Me.dtDatePN)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(556, 209)
        Me.pan1.TabIndex = 0
        '
        'txtZadatak
        '
        Me.txtZadatak.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZadatak.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtZadatak.Location = New System.Drawing.Point(101, 140)
        Me.txtZadatak.MaxLength = 1000
        Me.txtZadatak.Multiline = True
        Me.txtZadatak.Name = "txtZadatak"
        Me.txtZadatak.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtZadatak.Size = New System.Drawing.Size(452, 66)
        Me.txtZadatak.TabIndex = 4
        '
        'lblCompanyName
        '
        Me.lblCompanyName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance46.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance46.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance46.TextVAlignAsString = "Middle"
        Me.lblCompanyName.Appearance = Appearance46
        Me.lblCompanyName.ContextMenuStrip = Me.cmsCoppy
        Me.lblCompanyName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCompanyName.Location = New System.Drawing.Point(101, 37)
        Me.lblCompanyName.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(179, 30)
        Me.lblCompanyName.TabIndex = 401
        '
        'lblContact
        '
        Me.lblContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance47.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance47.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance47.TextVAlignAsString = "Middle"
        Me.lblContact.Appearance = Appearance47
        Me.lblContact.ContextMenuStrip = Me.cmsCoppy
        Me.lblContact.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblContact.Location = New System.Drawing.Point(101, 70)
        Me.lblContact.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(179, 30)
        Me.lblContact.TabIndex = 400
        '
        'lblVozilo
        '
        Me.lblVozilo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance48.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance48.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance48.TextVAlignAsString = "Middle"
        Me.lblVozilo.Appearance = Appearance48
        Me.lblVozilo.ContextMenuStrip = Me.cmsCoppy
        Me.lblVozilo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVozilo.Location = New System.Drawing.Point(101, 103)
        Me.lblVozilo.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblVozilo.Name = "lblVozilo"
        Me.lblVozilo.Size = New System.Drawing.Size(179, 30)
        Me.lblVozilo.TabIndex = 399
        '
        'Label9
        '
        Me.Label9.AutoEllipsis = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(10, 140)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 29)
        Me.Label9.TabIndex = 398
        Me.Label9.Text = "Svrha:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoEllipsis = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.Location = New System.Drawing.Point(10, 104)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(87, 29)
        Me.Label14.TabIndex = 381
        Me.Label14.Text = "Vozilo:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(87, 29)
        Me.Label2.TabIndex = 367
        Me.Label2.Text = "Djelatnik:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoEllipsis = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(87, 29)
        Me.Label10.TabIndex = 364
        Me.Label10.Text = "Firma:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoEllipsis = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(10, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 29)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Datum:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtDatePN
        '
        Me.dtDatePN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance49.BackColor = System.Drawing.Color.LemonChiffon
        Appearance49.FontData.BoldAsString = "False"
        Appearance49.ForeColor = System.Drawing.Color.Black
        Me.dtDatePN.Appearance = Appearance49
        Me.dtDatePN.BackColor = System.Drawing.Color.LemonChiffon
        CalendarCombo_DateButton1.Caption = "Danas"
        Me.dtDatePN.DateButtons.Add(CalendarCombo_DateButton1)
        Me.dtDatePN.Format = "dd.MM.yyyy. HH:mm"
        Me.dtDatePN.Location = New System.Drawing.Point(101, 12)
        Me.dtDatePN.MonthScrollButtonsVisible = Infragistics.Win.DefaultableBoolean.[True]
        Me.dtDatePN.MonthScrollChange = 1
        Me.dtDatePN.Name = "dtDatePN"
        Me.dtDatePN.NonAutoSizeHeight = 21
        Me.dtDatePN.Size = New System.Drawing.Size(179, 21)
        Me.dtDatePN.TabIndex = 0
        Me.dtDatePN.Value = New Date(2009, 2, 11, 0, 0, 0, 0)
        Me.dtDatePN.WeekNumbersVisible = True
        Me.dtDatePN.YearScrollButtonsVisible = Infragistics.Win.DefaultableBoolean.[False]
        '
        'panMain
        '
        Me.panMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.panMain.Controls.Add(Me.btnCoppy)
        Me.panMain.Controls.Add(Me.btnPrint)
        Me.panMain.Controls.Add(Me.btnPrintLoco)
        Me.panMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMain.Location = New System.Drawing.Point(0, 0)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(121, 209)
        Me.panMain.TabIndex = 313
        '
        'btnCoppy
        '
        Me.btnCoppy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance50.Image = My.Resources.Resources.DUPLICATE1
        Appearance50.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnCoppy.Appearance = Appearance50
        Me.btnCoppy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCoppy.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoftCompact
        Me.btnCoppy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCoppy.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnCoppy.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnCoppy.Location = New System.Drawing.Point(4, 38)
        Me.btnCoppy.Name = "btnCoppy"
        Me.btnCoppy.Size = New System.Drawing.Size(115, 34)
        Me.btnCoppy.TabIndex = 325
        Me.btnCoppy.Text = "&Dupliciraj"
        Me.btnCoppy.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCoppy.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnCoppy.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance51.BackColor2 = System.Drawing.Color.DarkGray
        Appearance51.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance51.Image = CType(resources.GetObject("Appearance51.Image"), Object)
        Appearance51.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPrint.Appearance = Appearance51
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoftCompact
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance52.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPrint.HotTrackAppearance = Appearance52
        Me.btnPrint.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnPrint.Location = New System.Drawing.Point(579, 210)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(0)
        Me.btnPrint.Name = "btnPrint"
        Appearance53.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPrint.PressedAppearance = Appearance53
        Me.btnPrint.Size = New System.Drawing.Size(86, 33)
        Me.btnPrint.TabIndex = 322
        Me.btnPrint.Text = "&Ispiši "
        Me.btnPrint.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrintLoco
        '
        Me.btnPrintLoco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance54.Image = My.Resources.Resources.ispis
        Appearance54.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPrintLoco.Appearance = Appearance54
        Me.btnPrintLoco.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrintLoco.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoftCompact
        Me.btnPrintLoco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintLoco.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrintLoco.Location = New System.Drawing.Point(3, 3)
        Me.btnPrintLoco.Name = "btnPrintLoco"
        Me.btnPrintLoco.Size = New System.Drawing.Size(115, 34)
        Me.btnPrintLoco.TabIndex = 324
        Me.btnPrintLoco.Text = "&Ispis obračuna"
        Me.btnPrintLoco.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrintLoco.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.lblTitle.Size = New System.Drawing.Size(681, 50)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "Loko vožnja"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb
        '
        Appearance55.BackColor = System.Drawing.Color.SteelBlue
        Appearance55.ForeColor = System.Drawing.Color.White
        Me.tb.Appearance = Appearance55
        Me.tb.Controls.Add(Me.UltraTabSharedControlsPage5)
        Me.tb.Controls.Add(Me.UltraTabSharedControlsPage6)
        Me.tb.Controls.Add(Me.UltraTabSharedControlsPage7)
        Me.tb.Controls.Add(Me.UltraTabPageControl3)
        Me.tb.Controls.Add(Me.UltraTabPageControl4)
        Me.tb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tb.Location = New System.Drawing.Point(0, 0)
        Me.tb.Name = "tb"
        Appearance56.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance56.ForeColor = System.Drawing.Color.White
        Me.tb.SelectedTabAppearance = Appearance56
        Me.tb.SharedControlsPage = Me.UltraTabSharedControlsPage5
        Me.tb.Size = New System.Drawing.Size(681, 160)
        Me.tb.TabIndex = 0
        UltraTab1.TabPage = Me.UltraTabPageControl3
        UltraTab1.Text = "Troškovi prijevoza"
        UltraTab2.TabPage = Me.UltraTabPageControl4
        UltraTab2.Text = "Ostali troškovi"
        Me.tb.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.tb.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabSharedControlsPage5
        '
        Me.UltraTabSharedControlsPage5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage5.Name = "UltraTabSharedControlsPage5"
        Me.UltraTabSharedControlsPage5.Size = New System.Drawing.Size(677, 134)
        '
        'UltraTabSharedControlsPage6
        '
        Me.UltraTabSharedControlsPage6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage6.Name = "UltraTabSharedControlsPage6"
        Me.UltraTabSharedControlsPage6.Size = New System.Drawing.Size(842, 204)
        '
        'UltraTabSharedControlsPage7
        '
        Me.UltraTabSharedControlsPage7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage7.Name = "UltraTabSharedControlsPage7"
        Me.UltraTabSharedControlsPage7.Size = New System.Drawing.Size(842, 204)
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.Location = New System.Drawing.Point(5, 58)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.SplitContainer1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.tb)
        Me.SplitContainer2.Size = New System.Drawing.Size(681, 373)
        Me.SplitContainer2.SplitterDistance = 209
        Me.SplitContainer2.TabIndex = 334
        '
        'frm_PN_LocoVoznja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(690, 487)
        Me.Controls.Add(Me.SplitContainer2)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pan2)
        Me.KeyPreview = True
        Me.Name = "frm_PN_LocoVoznja"
        Me.ShowIcon = False
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.pan5.ResumeLayout(False)
        CType(Me.grdTrosakPrijevoz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.pan6.ResumeLayout(False)
        CType(Me.grdRest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsCoppy.ResumeLayout(False)
        Me.cmsCoppyCancel.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        CType(Me.txtZadatak, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDatePN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMain.ResumeLayout(False)
        CType(Me.tb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tb.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnEdit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents ttTip As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents cmsCoppyCancel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsCoppy As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnListVozila As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnListContacts As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnListCompanies As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtDatePN As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents panMain As System.Windows.Forms.Panel
    Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCoppy As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents tb As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage5 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage6 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage7 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pan5 As System.Windows.Forms.Panel
    Friend WithEvents btnDeletePut As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDetaiPut As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAddPut As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grdTrosakPrijevoz As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents pan6 As System.Windows.Forms.Panel
    Friend WithEvents btnDeleteRest As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDetaiRest As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAddRest As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grdRest As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnPrintLoco As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblCompanyName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblContact As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblVozilo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtZadatak As Infragistics.Win.UltraWinEditors.UltraTextEditor

End Class
