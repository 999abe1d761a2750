<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_DBF_VIEWER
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_DBF_VIEWER))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Me.btnOpen = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_dbf_path = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grdData = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.btnSaveExcel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.rbDBF_PARSER = New System.Windows.Forms.RadioButton()
        Me.cbMicrosoftJet = New System.Windows.Forms.RadioButton()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.cmbFilePath = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodePage = New System.Windows.Forms.TextBox()
        CType(Me.grdData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan1.SuspendLayout()
        CType(Me.cmbFilePath, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOpen
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.DarkGray
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnOpen.Appearance = Appearance1
        Me.btnOpen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOpen.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VistaToolbarButton
        Me.btnOpen.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOpen.HotTrackAppearance = Appearance2
        Me.btnOpen.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnOpen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOpen.Location = New System.Drawing.Point(124, 11)
        Me.btnOpen.Name = "btnOpen"
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOpen.PressedAppearance = Appearance3
        Me.btnOpen.Size = New System.Drawing.Size(40, 28)
        Me.btnOpen.TabIndex = 3
        Me.btnOpen.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnOpen.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_dbf_path
        '
        Me.lbl_dbf_path.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_dbf_path.AutoEllipsis = True
        Me.lbl_dbf_path.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_dbf_path.ForeColor = System.Drawing.Color.Black
        Me.lbl_dbf_path.Location = New System.Drawing.Point(296, 18)
        Me.lbl_dbf_path.Name = "lbl_dbf_path"
        Me.lbl_dbf_path.Size = New System.Drawing.Size(378, 16)
        Me.lbl_dbf_path.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(170, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Otvorena datoteka:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grdData
        '
        Me.grdData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdData.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.grdData.DisplayLayout.Appearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance5.FontData.BoldAsString = "True"
        Me.grdData.DisplayLayout.Override.ActiveRowAppearance = Appearance5
        Me.grdData.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.grdData.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.BasedOnDataType
        Me.grdData.DisplayLayout.Override.FilterClearButtonLocation = Infragistics.Win.UltraWinGrid.FilterClearButtonLocation.RowAndCell
        Me.grdData.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
        Me.grdData.DisplayLayout.Override.FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.WithOperand
        Me.grdData.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Me.grdData.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.grdData.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.grdData.DisplayLayout.Override.SelectedRowAppearance = Appearance6
        Me.grdData.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdData.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.grdData.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.ExtendedAutoDrag
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        ScrollBarLook1.Appearance = Appearance7
        Me.grdData.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.grdData.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdData.Location = New System.Drawing.Point(3, 47)
        Me.grdData.Name = "grdData"
        Me.grdData.Size = New System.Drawing.Size(1062, 385)
        Me.grdData.TabIndex = 6
        Me.grdData.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSaveExcel
        '
        Me.btnSaveExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        Appearance8.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Me.btnSaveExcel.Appearance = Appearance8
        Me.btnSaveExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnSaveExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnSaveExcel.HotTrackAppearance = Appearance9
        Me.btnSaveExcel.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnSaveExcel.Location = New System.Drawing.Point(1025, 16)
        Me.btnSaveExcel.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSaveExcel.Name = "btnSaveExcel"
        Me.btnSaveExcel.Size = New System.Drawing.Size(40, 28)
        Me.btnSaveExcel.TabIndex = 19
        Me.btnSaveExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'rbDBF_PARSER
        '
        Me.rbDBF_PARSER.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbDBF_PARSER.AutoSize = True
        Me.rbDBF_PARSER.Checked = True
        Me.rbDBF_PARSER.Location = New System.Drawing.Point(832, 7)
        Me.rbDBF_PARSER.Name = "rbDBF_PARSER"
        Me.rbDBF_PARSER.Size = New System.Drawing.Size(83, 18)
        Me.rbDBF_PARSER.TabIndex = 20
        Me.rbDBF_PARSER.TabStop = True
        Me.rbDBF_PARSER.Text = "DBF parser"
        Me.rbDBF_PARSER.UseVisualStyleBackColor = True
        '
        'cbMicrosoftJet
        '
        Me.cbMicrosoftJet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbMicrosoftJet.AutoSize = True
        Me.cbMicrosoftJet.Location = New System.Drawing.Point(832, 25)
        Me.cbMicrosoftJet.Name = "cbMicrosoftJet"
        Me.cbMicrosoftJet.Size = New System.Drawing.Size(158, 18)
        Me.cbMicrosoftJet.TabIndex = 21
        Me.cbMicrosoftJet.Text = "Microsoft.Jet.OLEDB.4.0"
        Me.cbMicrosoftJet.UseVisualStyleBackColor = True
        '
        'pan1
        '
        Me.pan1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan1.Controls.Add(Me.cmbFilePath)
        Me.pan1.Controls.Add(Me.Label2)
        Me.pan1.Controls.Add(Me.txtCodePage)
        Me.pan1.Controls.Add(Me.btnOpen)
        Me.pan1.Controls.Add(Me.grdData)
        Me.pan1.Controls.Add(Me.cbMicrosoftJet)
        Me.pan1.Controls.Add(Me.Label1)
        Me.pan1.Controls.Add(Me.rbDBF_PARSER)
        Me.pan1.Controls.Add(Me.lbl_dbf_path)
        Me.pan1.Controls.Add(Me.btnSaveExcel)
        Me.pan1.Location = New System.Drawing.Point(5, 5)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(1068, 435)
        Me.pan1.TabIndex = 22
        '
        'cmbFilePath
        '
        Me.cmbFilePath.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        ValueListItem1.DataValue = "ValueListItem0"
        ValueListItem1.DisplayText = "DBF"
        ValueListItem2.DataValue = "ValueListItem1"
        ValueListItem2.DisplayText = "EXCEL"
        ValueListItem3.DataValue = "ValueListItem2"
        ValueListItem3.DisplayText = "CSV"
        Me.cmbFilePath.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3})
        Me.cmbFilePath.Location = New System.Drawing.Point(3, 16)
        Me.cmbFilePath.Name = "cmbFilePath"
        Me.cmbFilePath.Size = New System.Drawing.Size(115, 23)
        Me.cmbFilePath.TabIndex = 597
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(680, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 28)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Kodna stranica:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodePage
        '
        Me.txtCodePage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCodePage.Location = New System.Drawing.Point(750, 19)
        Me.txtCodePage.Name = "txtCodePage"
        Me.txtCodePage.Size = New System.Drawing.Size(48, 22)
        Me.txtCodePage.TabIndex = 22
        Me.txtCodePage.Text = "852"
        '
        'frm_DBF_VIEWER
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(92, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1078, 444)
        Me.Controls.Add(Me.pan1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_DBF_VIEWER"
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DBF VIEWER"
        CType(Me.grdData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        CType(Me.cmbFilePath, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOpen As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_dbf_path As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grdData As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnSaveExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents rbDBF_PARSER As System.Windows.Forms.RadioButton
    Friend WithEvents cbMicrosoftJet As System.Windows.Forms.RadioButton
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCodePage As System.Windows.Forms.TextBox
    Friend WithEvents cmbFilePath As Infragistics.Win.UltraWinEditors.UltraComboEditor
End Class
