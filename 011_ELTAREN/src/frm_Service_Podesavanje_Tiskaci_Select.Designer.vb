<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Service_Podesavanje_Tiskaci_Select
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
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Service_Podesavanje_Tiskaci_Select))
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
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
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_page_down = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_page_up = New Infragistics.Win.Misc.UltraButton
        Me.lab_F_options = New System.Windows.Forms.Label
        Me.UltraGrid_Main = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.lbl_main = New System.Windows.Forms.Label
        Me.PanelMain = New System.Windows.Forms.Panel
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraButton_OK
        '
        Me.UltraButton_OK.AcceptsFocus = False
        Me.UltraButton_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance26.FontData.BoldAsString = "True"
        Appearance26.ForeColor = System.Drawing.Color.White
        Appearance26.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance26.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance26.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_OK.Appearance = Appearance26
        Me.UltraButton_OK.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_OK.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_OK.Location = New System.Drawing.Point(456, 514)
        Me.UltraButton_OK.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance27
        Me.UltraButton_OK.Size = New System.Drawing.Size(140, 72)
        Me.UltraButton_OK.TabIndex = 3
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.FontData.BoldAsString = "True"
        Appearance28.ForeColor = System.Drawing.Color.White
        Appearance28.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance28.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance28.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance28
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(606, 514)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance29
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(140, 72)
        Me.UltraButton_Cancel.TabIndex = 4
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Me.UltraButton_up.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance30.ForeColor = System.Drawing.Color.Gray
        Appearance30.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance30.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance30.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance30
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(662, 106)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance31
        Me.UltraButton_up.ShowOutline = False
        Me.UltraButton_up.Size = New System.Drawing.Size(84, 100)
        Me.UltraButton_up.TabIndex = 2
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_page_down
        '
        Me.UltraButton_page_down.AcceptsFocus = False
        Me.UltraButton_page_down.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance32.ForeColor = System.Drawing.Color.Gray
        Appearance32.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance32.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance32.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_down.Appearance = Appearance32
        Me.UltraButton_page_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_down.Location = New System.Drawing.Point(662, 318)
        Me.UltraButton_page_down.Name = "UltraButton_page_down"
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_down.PressedAppearance = Appearance33
        Me.UltraButton_page_down.ShowOutline = False
        Me.UltraButton_page_down.Size = New System.Drawing.Size(84, 100)
        Me.UltraButton_page_down.TabIndex = 4
        Me.UltraButton_page_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Me.UltraButton_down.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance34.ForeColor = System.Drawing.Color.Gray
        Appearance34.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance34.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance34.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance34
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(662, 212)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance35
        Me.UltraButton_down.ShowOutline = False
        Me.UltraButton_down.Size = New System.Drawing.Size(84, 100)
        Me.UltraButton_down.TabIndex = 3
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_page_up
        '
        Me.UltraButton_page_up.AcceptsFocus = False
        Me.UltraButton_page_up.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance36.ForeColor = System.Drawing.Color.Gray
        Appearance36.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance36.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance36.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_up.Appearance = Appearance36
        Me.UltraButton_page_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_up.Location = New System.Drawing.Point(661, 0)
        Me.UltraButton_page_up.Name = "UltraButton_page_up"
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_up.PressedAppearance = Appearance37
        Me.UltraButton_page_up.ShowOutline = False
        Me.UltraButton_page_up.Size = New System.Drawing.Size(84, 100)
        Me.UltraButton_page_up.TabIndex = 1
        Me.UltraButton_page_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lab_F_options
        '
        Me.lab_F_options.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options.Location = New System.Drawing.Point(0, 567)
        Me.lab_F_options.Name = "lab_F_options"
        Me.lab_F_options.Size = New System.Drawing.Size(753, 26)
        Me.lab_F_options.TabIndex = 2
        Me.lab_F_options.Text = "x ENTER - Odaberi    ESC - Izlaz"
        Me.lab_F_options.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraGrid_Main
        '
        Me.UltraGrid_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraGrid_Main.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid_Main.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.UltraGrid_Main.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.UltraGrid_Main.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.UltraGrid_Main.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid_Main.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraGrid_Main.Location = New System.Drawing.Point(0, 0)
        Me.UltraGrid_Main.Name = "UltraGrid_Main"
        Me.UltraGrid_Main.Size = New System.Drawing.Size(655, 418)
        Me.UltraGrid_Main.TabIndex = 0
        Me.UltraGrid_Main.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_main
        '
        Me.lbl_main.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(6, 4)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(740, 81)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x LISTA POS PISACA"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelMain
        '
        Me.PanelMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMain.Controls.Add(Me.UltraButton_page_up)
        Me.PanelMain.Controls.Add(Me.UltraButton_down)
        Me.PanelMain.Controls.Add(Me.UltraButton_page_down)
        Me.PanelMain.Controls.Add(Me.UltraButton_up)
        Me.PanelMain.Controls.Add(Me.UltraGrid_Main)
        Me.PanelMain.Location = New System.Drawing.Point(0, 88)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(753, 478)
        Me.PanelMain.TabIndex = 1
        '
        'frm_Service_Podesavanje_Tiskaci_Select
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(752, 594)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.lab_F_options)
        Me.Controls.Add(Me.PanelMain)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Service_Podesavanje_Tiskaci_Select"
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Service_Podesavanje_Tiskaci_Select"
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraButton_OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_page_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_page_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_F_options As System.Windows.Forms.Label
    Private WithEvents UltraGrid_Main As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents PanelMain As System.Windows.Forms.Panel


End Class
