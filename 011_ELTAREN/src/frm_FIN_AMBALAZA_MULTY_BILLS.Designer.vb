<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FIN_AMBALAZA_MULTY_BILLS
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
    Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_FIN_AMBALAZA_MULTY_BILLS))
    Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance510 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Me.btnSaveExcel = New Infragistics.Win.Misc.UltraButton()
    Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
    Me.OFD = New System.Windows.Forms.OpenFileDialog()
    Me.lblTitle2 = New System.Windows.Forms.Label()
    Me.pan2 = New System.Windows.Forms.Panel()
    Me.btnPrint = New Infragistics.Win.Misc.UltraButton()
    Me.btnPrintPreview = New Infragistics.Win.Misc.UltraButton()
    Me.btnClose = New Infragistics.Win.Misc.UltraButton()
    Me.btnDelete = New Infragistics.Win.Misc.UltraButton()
    Me.btnDetail = New Infragistics.Win.Misc.UltraButton()
    Me.btnAdd = New Infragistics.Win.Misc.UltraButton()
    Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
    Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
    Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
    Me.bwMPC_CALCULATE = New System.ComponentModel.BackgroundWorker()
    Me.bw_MPC_SET = New System.ComponentModel.BackgroundWorker()
    Me.bwMulty = New System.ComponentModel.BackgroundWorker()
    CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pan2.SuspendLayout()
    CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainer1.Panel2.SuspendLayout()
    Me.SplitContainer1.SuspendLayout()
    Me.SuspendLayout()
    '
    'btnSaveExcel
    '
    Me.btnSaveExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance7.BackColor = System.Drawing.Color.White
    Appearance7.BackColor2 = System.Drawing.Color.DarkGray
    Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Appearance7.Image = My.Resources.Resources.EXCEL_ICON
    Appearance7.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
    Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
    Me.btnSaveExcel.Appearance = Appearance7
    Me.btnSaveExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.btnSaveExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.RoundedFlat
    Me.btnSaveExcel.Cursor = System.Windows.Forms.Cursors.Hand
    Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.btnSaveExcel.HotTrackAppearance = Appearance30
    Me.btnSaveExcel.ImageSize = New System.Drawing.Size(18, 18)
    Me.btnSaveExcel.Location = New System.Drawing.Point(876, 132)
    Me.btnSaveExcel.Margin = New System.Windows.Forms.Padding(0)
    Me.btnSaveExcel.Name = "btnSaveExcel"
    Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.btnSaveExcel.PressedAppearance = Appearance6
    Me.btnSaveExcel.Size = New System.Drawing.Size(40, 28)
    Me.btnSaveExcel.TabIndex = 18
    Me.ttInfo.SetToolTip(Me.btnSaveExcel, "Spremi listu primatelja u excel")
    Me.btnSaveExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
    Me.btnSaveExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'grdItems
    '
    Me.grdItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.grdItems.Cursor = System.Windows.Forms.Cursors.Hand
    Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
    Appearance8.FontData.BoldAsString = "False"
    Me.grdItems.DisplayLayout.Appearance = Appearance8
    Me.grdItems.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
    Me.grdItems.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
    Me.grdItems.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
    Me.grdItems.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
    Me.grdItems.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
    Me.grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
    Me.grdItems.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
    Me.grdItems.Location = New System.Drawing.Point(9, 34)
    Me.grdItems.Name = "grdItems"
    Me.grdItems.Size = New System.Drawing.Size(861, 403)
    Me.grdItems.TabIndex = 1
    '
    'OFD
    '
    Me.OFD.FileName = "OpenFileDialog1"
    '
    'lblTitle2
    '
    Me.lblTitle2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblTitle2.AutoEllipsis = True
    Me.lblTitle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
    Me.lblTitle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.lblTitle2.ForeColor = System.Drawing.Color.White
    Me.lblTitle2.Location = New System.Drawing.Point(6, 8)
    Me.lblTitle2.Name = "lblTitle2"
    Me.lblTitle2.Size = New System.Drawing.Size(910, 20)
    Me.lblTitle2.TabIndex = 310
    Me.lblTitle2.Text = "Lista  računa"
    '
    'pan2
    '
    Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
    Me.pan2.Controls.Add(Me.btnPrint)
    Me.pan2.Controls.Add(Me.btnPrintPreview)
    Me.pan2.Controls.Add(Me.btnClose)
    Me.pan2.Location = New System.Drawing.Point(5, 459)
    Me.pan2.Name = "pan2"
    Me.pan2.Size = New System.Drawing.Size(928, 45)
    Me.pan2.TabIndex = 7
    '
    'btnPrint
    '
    Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance4.BackColor = System.Drawing.Color.White
    Appearance4.BackColor2 = System.Drawing.Color.DarkGray
    Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Appearance4.ForeColor = System.Drawing.Color.Black
    Appearance4.Image = My.Resources.Resources.PRINT_16
    Me.btnPrint.Appearance = Appearance4
    Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.btnPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.RoundedFlat
    Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
    Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.btnPrint.HotTrackAppearance = Appearance2
    Me.btnPrint.ImageSize = New System.Drawing.Size(18, 18)
    Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnPrint.Location = New System.Drawing.Point(337, 8)
    Me.btnPrint.Name = "btnPrint"
    Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.btnPrint.PressedAppearance = Appearance5
    Me.btnPrint.Size = New System.Drawing.Size(240, 28)
    Me.btnPrint.TabIndex = 320
    Me.btnPrint.Text = "Ispis otpreme / ambalaže"
    Me.btnPrint.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
    Me.btnPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'btnPrintPreview
    '
    Me.btnPrintPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance1.BackColor = System.Drawing.Color.White
    Appearance1.BackColor2 = System.Drawing.Color.DarkGray
    Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Appearance1.ForeColor = System.Drawing.Color.Black
    Appearance1.Image = My.Resources.Resources.DOC_PREVIEW
    Me.btnPrintPreview.Appearance = Appearance1
    Me.btnPrintPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.btnPrintPreview.ButtonStyle = Infragistics.Win.UIElementButtonStyle.RoundedFlat
    Me.btnPrintPreview.Cursor = System.Windows.Forms.Cursors.Hand
    Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.btnPrintPreview.HotTrackAppearance = Appearance3
    Me.btnPrintPreview.ImageSize = New System.Drawing.Size(18, 18)
    Me.btnPrintPreview.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnPrintPreview.Location = New System.Drawing.Point(583, 8)
    Me.btnPrintPreview.Name = "btnPrintPreview"
    Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.btnPrintPreview.PressedAppearance = Appearance9
    Me.btnPrintPreview.Size = New System.Drawing.Size(240, 28)
    Me.btnPrintPreview.TabIndex = 6
    Me.btnPrintPreview.Text = "Pregled otpreme / ambalaže"
    Me.btnPrintPreview.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
    Me.btnPrintPreview.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'btnClose
    '
    Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance10.BackColor = System.Drawing.Color.White
    Appearance10.BackColor2 = System.Drawing.Color.DarkGray
    Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Appearance10.Image = My.Resources.Resources.Izlaz
    Me.btnClose.Appearance = Appearance10
    Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.RoundedFlat
    Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.btnClose.HotTrackAppearance = Appearance11
    Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
    Me.btnClose.Location = New System.Drawing.Point(829, 8)
    Me.btnClose.Name = "btnClose"
    Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.btnClose.PressedAppearance = Appearance14
    Me.btnClose.Size = New System.Drawing.Size(94, 28)
    Me.btnClose.TabIndex = 5
    Me.btnClose.Text = "&Zatvori"
    Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
    Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'btnDelete
    '
    Me.btnDelete.AcceptsFocus = False
    Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance20.BackColor = System.Drawing.Color.White
    Appearance20.BackColor2 = System.Drawing.Color.DarkGray
    Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Appearance20.Image = CType(Resources.GetObject("Appearance14.Image"), Object)
    Appearance20.ImageHAlign = Infragistics.Win.HAlign.Center
    Appearance20.ImageVAlign = Infragistics.Win.VAlign.Middle
    Me.btnDelete.Appearance = Appearance20
    Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.btnDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.RoundedFlat
    Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
    Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.btnDelete.HotTrackAppearance = Appearance17
    Me.btnDelete.ImageSize = New System.Drawing.Size(18, 18)
    Me.btnDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnDelete.Location = New System.Drawing.Point(876, 99)
    Me.btnDelete.Name = "btnDelete"
    Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.btnDelete.PressedAppearance = Appearance18
    Me.btnDelete.Size = New System.Drawing.Size(40, 28)
    Me.btnDelete.TabIndex = 318
    Me.ttInfo.SetToolTip(Me.btnDelete, "Briši firmu / kontakt iz liste")
    Me.btnDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
    Me.btnDelete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'btnDetail
    '
    Me.btnDetail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance19.BackColor = System.Drawing.Color.White
    Appearance19.BackColor2 = System.Drawing.Color.DarkGray
    Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Appearance19.Image = CType(Resources.GetObject("Appearance17.Image"), Object)
    Appearance19.ImageHAlign = Infragistics.Win.HAlign.Center
    Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
    Me.btnDetail.Appearance = Appearance19
    Me.btnDetail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.btnDetail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.RoundedFlat
    Me.btnDetail.Cursor = System.Windows.Forms.Cursors.Hand
    Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.btnDetail.HotTrackAppearance = Appearance27
    Me.btnDetail.ImageSize = New System.Drawing.Size(18, 18)
    Me.btnDetail.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnDetail.Location = New System.Drawing.Point(876, 67)
    Me.btnDetail.Name = "btnDetail"
    Appearance510.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.btnDetail.PressedAppearance = Appearance510
    Me.btnDetail.Size = New System.Drawing.Size(40, 28)
    Me.btnDetail.TabIndex = 317
    Me.ttInfo.SetToolTip(Me.btnDetail, "Detalji firme / kontakta")
    Me.btnDetail.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
    Me.btnDetail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'btnAdd
    '
    Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance12.BackColor = System.Drawing.Color.White
    Appearance12.BackColor2 = System.Drawing.Color.DarkGray
    Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Appearance12.Image = My.Resources.Resources.add
    Appearance12.ImageHAlign = Infragistics.Win.HAlign.Center
    Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
    Me.btnAdd.Appearance = Appearance12
    Me.btnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.btnAdd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.RoundedFlat
    Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
    Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.btnAdd.HotTrackAppearance = Appearance16
    Me.btnAdd.ImageSize = New System.Drawing.Size(18, 18)
    Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnAdd.Location = New System.Drawing.Point(876, 34)
    Me.btnAdd.Name = "btnAdd"
    Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.btnAdd.PressedAppearance = Appearance15
    Me.btnAdd.Size = New System.Drawing.Size(40, 28)
    Me.btnAdd.TabIndex = 316
    Me.ttInfo.SetToolTip(Me.btnAdd, "Dodaj kontakt / firmu za slanje")
    Me.btnAdd.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
    Me.btnAdd.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'SplitContainer1
    '
    Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
    Me.SplitContainer1.Location = New System.Drawing.Point(5, 5)
    Me.SplitContainer1.Name = "SplitContainer1"
    Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
    '
    'SplitContainer1.Panel1
    '
    Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
    Me.SplitContainer1.Panel1Collapsed = True
    '
    'SplitContainer1.Panel2
    '
    Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
    Me.SplitContainer1.Panel2.Controls.Add(Me.lblTitle2)
    Me.SplitContainer1.Panel2.Controls.Add(Me.btnDelete)
    Me.SplitContainer1.Panel2.Controls.Add(Me.grdItems)
    Me.SplitContainer1.Panel2.Controls.Add(Me.btnDetail)
    Me.SplitContainer1.Panel2.Controls.Add(Me.btnAdd)
    Me.SplitContainer1.Panel2.Controls.Add(Me.btnSaveExcel)
    Me.SplitContainer1.Size = New System.Drawing.Size(928, 448)
    Me.SplitContainer1.SplitterDistance = 173
    Me.SplitContainer1.TabIndex = 319
    '
    'frm_FIN_AMBALAZA_MULTY_BILLS
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
    Me.ClientSize = New System.Drawing.Size(938, 509)
    Me.Controls.Add(Me.SplitContainer1)
    Me.Controls.Add(Me.pan2)
    Me.KeyPreview = True
    Me.Name = "frm_FIN_AMBALAZA_MULTY_BILLS"
    Me.ShowIcon = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Ispis ambalaze odabranih računa"
    CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pan2.ResumeLayout(False)
    Me.SplitContainer1.Panel2.ResumeLayout(False)
    CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainer1.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents btnSaveExcel As Infragistics.Win.Misc.UltraButton
  Protected Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
  Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
  Friend WithEvents lblTitle2 As System.Windows.Forms.Label
  Friend WithEvents pan2 As System.Windows.Forms.Panel
  Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
  Friend WithEvents btnDelete As Infragistics.Win.Misc.UltraButton
  Friend WithEvents btnDetail As Infragistics.Win.Misc.UltraButton
  Friend WithEvents btnAdd As Infragistics.Win.Misc.UltraButton
  Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
  Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
  Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
  Friend WithEvents bwMPC_CALCULATE As System.ComponentModel.BackgroundWorker
  Friend WithEvents bw_MPC_SET As System.ComponentModel.BackgroundWorker
  Friend WithEvents btnPrintPreview As Infragistics.Win.Misc.UltraButton
  Friend WithEvents bwMulty As System.ComponentModel.BackgroundWorker
  Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton
End Class
