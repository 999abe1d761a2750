<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_T_A_R_T_U__F_O_R_M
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
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S_T_A_R_T_U__F_O_R_M))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblConnectionStringTest = New System.Windows.Forms.Label()
        Me.txt_pswd = New System.Windows.Forms.TextBox()
        Me.btn_test = New System.Windows.Forms.Button()
        Me.txt_user = New System.Windows.Forms.TextBox()
        Me.txt_dbase = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txt_server = New System.Windows.Forms.TextBox()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.btnExcel = New Infragistics.Win.Misc.UltraButton()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.lbl_SQLPath = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.bwSinc = New System.ComponentModel.BackgroundWorker()
        Me.bwPrint = New System.ComponentModel.BackgroundWorker()
        Me.GroupBox3.SuspendLayout()
        Me.pan2.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.lblConnectionStringTest)
        Me.GroupBox3.Controls.Add(Me.txt_pswd)
        Me.GroupBox3.Controls.Add(Me.btn_test)
        Me.GroupBox3.Controls.Add(Me.txt_user)
        Me.GroupBox3.Controls.Add(Me.txt_dbase)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.txt_server)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 13)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(383, 319)
        Me.GroupBox3.TabIndex = 73
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Podaci o bazi podataka"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(6, 162)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(217, 24)
        Me.Button1.TabIndex = 53
        Me.Button1.Text = "CONNECTION STRING"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'lblConnectionStringTest
        '
        Me.lblConnectionStringTest.AutoEllipsis = True
        Me.lblConnectionStringTest.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblConnectionStringTest.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        Me.lblConnectionStringTest.ForeColor = System.Drawing.Color.Black
        Me.lblConnectionStringTest.Location = New System.Drawing.Point(10, 192)
        Me.lblConnectionStringTest.Name = "lblConnectionStringTest"
        Me.lblConnectionStringTest.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblConnectionStringTest.Size = New System.Drawing.Size(367, 58)
        Me.lblConnectionStringTest.TabIndex = 52
        '
        'txt_pswd
        '
        Me.txt_pswd.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_pswd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_pswd.ForeColor = System.Drawing.Color.Black
        Me.txt_pswd.Location = New System.Drawing.Point(148, 107)
        Me.txt_pswd.Name = "txt_pswd"
        Me.txt_pswd.Size = New System.Drawing.Size(229, 21)
        Me.txt_pswd.TabIndex = 7
        Me.txt_pswd.Text = "YOUR_PASSWORD"
        '
        'btn_test
        '
        Me.btn_test.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_test.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_test.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_test.ForeColor = System.Drawing.Color.Black
        Me.btn_test.Location = New System.Drawing.Point(6, 133)
        Me.btn_test.Name = "btn_test"
        Me.btn_test.Size = New System.Drawing.Size(217, 23)
        Me.btn_test.TabIndex = 8
        Me.btn_test.Text = "Test veze na bazu podataka"
        Me.btn_test.UseVisualStyleBackColor = False
        '
        'txt_user
        '
        Me.txt_user.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_user.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_user.ForeColor = System.Drawing.Color.Black
        Me.txt_user.Location = New System.Drawing.Point(148, 83)
        Me.txt_user.Name = "txt_user"
        Me.txt_user.Size = New System.Drawing.Size(229, 21)
        Me.txt_user.TabIndex = 6
        Me.txt_user.Text = "bcuser"
        '
        'txt_dbase
        '
        Me.txt_dbase.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_dbase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_dbase.ForeColor = System.Drawing.Color.Black
        Me.txt_dbase.Location = New System.Drawing.Point(148, 59)
        Me.txt_dbase.Name = "txt_dbase"
        Me.txt_dbase.Size = New System.Drawing.Size(229, 21)
        Me.txt_dbase.TabIndex = 5
        Me.txt_dbase.Text = "ZalnoNor_2010"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label24.Location = New System.Drawing.Point(10, 108)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(132, 21)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "Lozinka:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label26.Location = New System.Drawing.Point(10, 84)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(132, 21)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "Korisničko ime:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label28.Location = New System.Drawing.Point(10, 60)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(132, 21)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "Naziv baze podataka:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label30.Location = New System.Drawing.Point(10, 37)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(132, 20)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Poslužitelj:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_server
        '
        Me.txt_server.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_server.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_server.ForeColor = System.Drawing.Color.Black
        Me.txt_server.Location = New System.Drawing.Point(148, 35)
        Me.txt_server.Name = "txt_server"
        Me.txt_server.Size = New System.Drawing.Size(229, 21)
        Me.txt_server.TabIndex = 4
        '
        'pan2
        '
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan2.Controls.Add(Me.Button3)
        Me.pan2.Controls.Add(Me.grdItems)
        Me.pan2.Controls.Add(Me.btnExcel)
        Me.pan2.Controls.Add(Me.btnLoad)
        Me.pan2.Controls.Add(Me.Button5)
        Me.pan2.Controls.Add(Me.Button2)
        Me.pan2.Controls.Add(Me.lbl_SQLPath)
        Me.pan2.Controls.Add(Me.Label11)
        Me.pan2.Controls.Add(Me.GroupBox3)
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan2.Location = New System.Drawing.Point(0, 0)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(856, 335)
        Me.pan2.TabIndex = 19
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.PaleGreen
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(404, 57)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(138, 38)
        Me.Button3.TabIndex = 353
        Me.Button3.Text = "Pokreni SQL skripte iz programa"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'grdItems
        '
        Me.grdItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdItems.Cursor = System.Windows.Forms.Cursors.Hand
        Me.grdItems.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdItems.DisplayLayout.InterBandSpacing = 10
        Me.grdItems.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.grdItems.DisplayLayout.Override.RowSelectorWidth = 12
        Me.grdItems.DisplayLayout.Override.RowSpacingBefore = 2
        Me.grdItems.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.grdItems.DisplayLayout.RowConnectorColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.grdItems.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.grdItems.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdItems.Location = New System.Drawing.Point(404, 103)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Size = New System.Drawing.Size(440, 220)
        Me.grdItems.TabIndex = 330
        Me.grdItems.TabStop = False
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor2 = System.Drawing.Color.DarkGray
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btnExcel.Appearance = Appearance13
        Me.btnExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcel.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExcel.HotTrackAppearance = Appearance14
        Me.btnExcel.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnExcel.Location = New System.Drawing.Point(758, 63)
        Me.btnExcel.Margin = New System.Windows.Forms.Padding(0)
        Me.btnExcel.Name = "btnExcel"
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExcel.PressedAppearance = Appearance15
        Me.btnExcel.Size = New System.Drawing.Size(91, 30)
        Me.btnExcel.TabIndex = 331
        Me.btnExcel.Text = "Izvoz  u excel"
        Me.btnExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        Me.btnExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnLoad
        '
        Me.btnLoad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoad.BackColor = System.Drawing.Color.Gainsboro
        Me.btnLoad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLoad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnLoad.ForeColor = System.Drawing.Color.Black
        Me.btnLoad.Location = New System.Drawing.Point(799, 25)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(50, 23)
        Me.btnLoad.TabIndex = 352
        Me.btnLoad.Text = "Učitaj"
        Me.btnLoad.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Location = New System.Drawing.Point(548, 57)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(193, 38)
        Me.Button5.TabIndex = 351
        Me.Button5.Text = "Pokreni SQL skripte iz komandne linije preko BAT datoteke" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Button5.UseVisualStyleBackColor = False
        Me.Button5.Visible = False
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.Gainsboro
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(747, 25)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(50, 23)
        Me.Button2.TabIndex = 342
        Me.Button2.Text = "Postavi"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'lbl_SQLPath
        '
        Me.lbl_SQLPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_SQLPath.AutoEllipsis = True
        Me.lbl_SQLPath.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.lbl_SQLPath.Font = New System.Drawing.Font("Tahoma", 7.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.lbl_SQLPath.ForeColor = System.Drawing.Color.Blue
        Me.lbl_SQLPath.Location = New System.Drawing.Point(478, 24)
        Me.lbl_SQLPath.Name = "lbl_SQLPath"
        Me.lbl_SQLPath.Padding = New System.Windows.Forms.Padding(3)
        Me.lbl_SQLPath.Size = New System.Drawing.Size(263, 24)
        Me.lbl_SQLPath.TabIndex = 341
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label11.Location = New System.Drawing.Point(401, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 32)
        Me.Label11.TabIndex = 340
        Me.Label11.Text = "Staza sql filova:"
        '
        'bwSinc
        '
        Me.bwSinc.WorkerReportsProgress = True
        '
        'S_T_A_R_T_U__F_O_R_M
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(856, 335)
        Me.Controls.Add(Me.pan2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "S_T_A_R_T_U__F_O_R_M"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.pan2.ResumeLayout(False)
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblConnectionStringTest As System.Windows.Forms.Label
    Friend WithEvents txt_pswd As System.Windows.Forms.TextBox
    Friend WithEvents btn_test As System.Windows.Forms.Button
    Friend WithEvents txt_user As System.Windows.Forms.TextBox
    Friend WithEvents txt_dbase As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txt_server As System.Windows.Forms.TextBox
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents lbl_SQLPath As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents bwSinc As System.ComponentModel.BackgroundWorker
    Friend WithEvents bwPrint As System.ComponentModel.BackgroundWorker

End Class
