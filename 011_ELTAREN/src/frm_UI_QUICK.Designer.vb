<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_UI_QUICK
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
        Me.components = New System.ComponentModel.Container()
        Dim btnExcel_Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim btnExcel_HotTrackAppearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim btnExcel_PressedAppearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim btnClose_Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim btnClose_HotTrackAppearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim btnClose_PressedAppearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim btnList_CLANSKA_ISKAZNICA_Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim btnList_CLANSKA_ISKAZNICA_HotTrackAppearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_UI_QUICK))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.grdImputs = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.btnExcel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.btnList_CLANSKA_ISKAZNICA = New Infragistics.Win.Misc.UltraButton()
        Me.txtPartner = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.statSearch = New System.Windows.Forms.Label()
        Me.lblTitle2 = New System.Windows.Forms.Label()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.grdImputs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pan1.SuspendLayout()
        CType(Me.txtPartner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.lblTitle.Size = New System.Drawing.Size(714, 50)
        Me.lblTitle.TabIndex = 320
        Me.lblTitle.Text = "Brzi unos posjeta"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdImputs
        '
        Me.grdImputs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdImputs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.grdImputs.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdImputs.DisplayLayout.InterBandSpacing = 18
        Me.grdImputs.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.grdImputs.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.grdImputs.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.[False]
        Me.grdImputs.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.grdImputs.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.grdImputs.DisplayLayout.Override.RowSpacingAfter = 4
        Me.grdImputs.DisplayLayout.Override.RowSpacingBefore = 2
        Me.grdImputs.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.grdImputs.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdImputs.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.grdImputs.DisplayLayout.RowConnectorColor = System.Drawing.Color.Black
        Me.grdImputs.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.grdImputs.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.grdImputs.Location = New System.Drawing.Point(3, 64)
        Me.grdImputs.Name = "grdImputs"
        Me.grdImputs.Size = New System.Drawing.Size(708, 325)
        Me.grdImputs.TabIndex = 0
        Me.grdImputs.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnExcel
        '
        Me.btnExcel.AcceptsFocus = False
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        btnExcel_Appearance7.BackColor2 = System.Drawing.Color.DarkGray
        btnExcel_Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        btnExcel_Appearance7.Image = Global.ELTAREN.My.Resources.Resources.EXCEL_ICON
        Me.btnExcel.Appearance = btnExcel_Appearance7
        Me.btnExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnExcel.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcel.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        btnExcel_HotTrackAppearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExcel.HotTrackAppearance = btnExcel_HotTrackAppearance1
        Me.btnExcel.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnExcel.Location = New System.Drawing.Point(487, 8)
        Me.btnExcel.Margin = New System.Windows.Forms.Padding(0)
        Me.btnExcel.Name = "btnExcel"
        btnExcel_PressedAppearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExcel.PressedAppearance = btnExcel_PressedAppearance1
        Me.btnExcel.Size = New System.Drawing.Size(125, 30)
        Me.btnExcel.TabIndex = 3
        Me.btnExcel.Text = "Log u excel"
        Me.btnExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Controls.Add(Me.btnExcel)
        Me.pan2.Location = New System.Drawing.Point(5, 458)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(714, 45)
        Me.pan2.TabIndex = 333
        '
        'btnClose
        '
        Me.btnClose.AcceptsFocus = False
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        btnClose_Appearance6.BackColor2 = System.Drawing.Color.DarkGray
        btnClose_Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        btnClose_Appearance6.Image = Global.ELTAREN.My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = btnClose_Appearance6
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        btnClose_HotTrackAppearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = btnClose_HotTrackAppearance1
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(615, 8)
        Me.btnClose.Name = "btnClose"
        btnClose_PressedAppearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = btnClose_PressedAppearance1
        Me.btnClose.Size = New System.Drawing.Size(94, 30)
        Me.btnClose.TabIndex = 323
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(5, 60)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.pan1)
        Me.SplitContainer1.Panel1MinSize = 200
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2Collapsed = True
        Me.SplitContainer1.Panel2MinSize = 200
        Me.SplitContainer1.Size = New System.Drawing.Size(714, 392)
        Me.SplitContainer1.SplitterDistance = 200
        Me.SplitContainer1.TabIndex = 0
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.btnList_CLANSKA_ISKAZNICA)
        Me.pan1.Controls.Add(Me.grdImputs)
        Me.pan1.Controls.Add(Me.txtPartner)
        Me.pan1.Controls.Add(Me.statSearch)
        Me.pan1.Controls.Add(Me.lblTitle2)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(714, 392)
        Me.pan1.TabIndex = 0
        '
        'btnList_CLANSKA_ISKAZNICA
        '
        Me.btnList_CLANSKA_ISKAZNICA.AcceptsFocus = False
        Me.btnList_CLANSKA_ISKAZNICA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        btnList_CLANSKA_ISKAZNICA_Appearance1.Image = Global.ELTAREN.My.Resources.Resources.find2
        btnList_CLANSKA_ISKAZNICA_Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        btnList_CLANSKA_ISKAZNICA_Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnList_CLANSKA_ISKAZNICA.Appearance = btnList_CLANSKA_ISKAZNICA_Appearance1
        Me.btnList_CLANSKA_ISKAZNICA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnList_CLANSKA_ISKAZNICA.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnList_CLANSKA_ISKAZNICA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnList_CLANSKA_ISKAZNICA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        btnList_CLANSKA_ISKAZNICA_HotTrackAppearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnList_CLANSKA_ISKAZNICA.HotTrackAppearance = btnList_CLANSKA_ISKAZNICA_HotTrackAppearance1
        Me.btnList_CLANSKA_ISKAZNICA.Location = New System.Drawing.Point(683, 10)
        Me.btnList_CLANSKA_ISKAZNICA.Margin = New System.Windows.Forms.Padding(0)
        Me.btnList_CLANSKA_ISKAZNICA.Name = "btnList_CLANSKA_ISKAZNICA"
        Me.btnList_CLANSKA_ISKAZNICA.ShowOutline = False
        Me.btnList_CLANSKA_ISKAZNICA.Size = New System.Drawing.Size(26, 24)
        Me.btnList_CLANSKA_ISKAZNICA.TabIndex = 356
        Me.btnList_CLANSKA_ISKAZNICA.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnList_CLANSKA_ISKAZNICA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtPartner
        '
        Me.txtPartner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPartner.Location = New System.Drawing.Point(104, 12)
        Me.txtPartner.MaxLength = 70
        Me.txtPartner.Name = "txtPartner"
        Me.txtPartner.Size = New System.Drawing.Size(576, 21)
        Me.txtPartner.TabIndex = 0
        '
        'statSearch
        '
        Me.statSearch.AutoEllipsis = True
        Me.statSearch.Location = New System.Drawing.Point(3, 12)
        Me.statSearch.Name = "statSearch"
        Me.statSearch.Size = New System.Drawing.Size(95, 27)
        Me.statSearch.TabIndex = 355
        Me.statSearch.Text = "Broj iskaznice:"
        '
        'lblTitle2
        '
        Me.lblTitle2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle2.AutoEllipsis = True
        Me.lblTitle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle2.ForeColor = System.Drawing.Color.White
        Me.lblTitle2.Location = New System.Drawing.Point(3, 40)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(706, 20)
        Me.lblTitle2.TabIndex = 312
        Me.lblTitle2.Text = "ZAPISI"
        Me.lblTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm_UI_QUICK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(726, 508)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.lblTitle)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_UI_QUICK"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.grdImputs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        CType(Me.txtPartner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents grdImputs As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents pan2 As Panel
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents ttInfo As ToolTip
    Friend WithEvents pan1 As Panel
    Friend WithEvents txtPartner As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents statSearch As Label
    Friend WithEvents lblTitle2 As Label
    Friend WithEvents btnList_CLANSKA_ISKAZNICA As Infragistics.Win.Misc.UltraButton
End Class
