<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KAM_AddOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KAM_AddOptions))
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.btnExit = New Infragistics.Win.Misc.UltraButton()
        Me.btnRucniUnos = New Infragistics.Win.Misc.UltraButton()
        Me.btnImportTrazbine = New Infragistics.Win.Misc.UltraButton()
        Me.btnPostojeceTrazbine = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pan1
        '
        Me.pan1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan1.Controls.Add(Me.btnExit)
        Me.pan1.Controls.Add(Me.btnRucniUnos)
        Me.pan1.Controls.Add(Me.btnImportTrazbine)
        Me.pan1.Controls.Add(Me.btnPostojeceTrazbine)
        Me.pan1.Location = New System.Drawing.Point(5, 5)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(218, 211)
        Me.pan1.TabIndex = 0
        '
        'btnExit
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.DarkGray
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.Black
        Me.btnExit.Appearance = Appearance1
        Me.btnExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnExit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoftExtended
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnExit.HotTrackAppearance = Appearance2
        Me.btnExit.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(15, 158)
        Me.btnExit.Name = "btnExit"
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnExit.PressedAppearance = Appearance3
        Me.btnExit.Size = New System.Drawing.Size(197, 42)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "Odustani"
        Me.btnExit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRucniUnos
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.DarkGray
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.ForeColor = System.Drawing.Color.Black
        Me.btnRucniUnos.Appearance = Appearance4
        Me.btnRucniUnos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRucniUnos.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoftExtended
        Me.btnRucniUnos.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRucniUnos.HotTrackAppearance = Appearance5
        Me.btnRucniUnos.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnRucniUnos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRucniUnos.Location = New System.Drawing.Point(15, 110)
        Me.btnRucniUnos.Name = "btnRucniUnos"
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRucniUnos.PressedAppearance = Appearance6
        Me.btnRucniUnos.Size = New System.Drawing.Size(197, 42)
        Me.btnRucniUnos.TabIndex = 5
        Me.btnRucniUnos.Text = "Ručni unos tražbine"
        Me.btnRucniUnos.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRucniUnos.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnImportTrazbine
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.DarkGray
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.ForeColor = System.Drawing.Color.Black
        Me.btnImportTrazbine.Appearance = Appearance7
        Me.btnImportTrazbine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnImportTrazbine.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoftExtended
        Me.btnImportTrazbine.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnImportTrazbine.HotTrackAppearance = Appearance8
        Me.btnImportTrazbine.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnImportTrazbine.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnImportTrazbine.Location = New System.Drawing.Point(15, 62)
        Me.btnImportTrazbine.Name = "btnImportTrazbine"
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnImportTrazbine.PressedAppearance = Appearance9
        Me.btnImportTrazbine.Size = New System.Drawing.Size(197, 42)
        Me.btnImportTrazbine.TabIndex = 4
        Me.btnImportTrazbine.Text = "Uvoz tražbina iz xls datoteke"
        Me.btnImportTrazbine.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnImportTrazbine.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPostojeceTrazbine
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.DarkGray
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.ForeColor = System.Drawing.Color.Black
        Me.btnPostojeceTrazbine.Appearance = Appearance10
        Me.btnPostojeceTrazbine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPostojeceTrazbine.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoftExtended
        Me.btnPostojeceTrazbine.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPostojeceTrazbine.HotTrackAppearance = Appearance11
        Me.btnPostojeceTrazbine.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnPostojeceTrazbine.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPostojeceTrazbine.Location = New System.Drawing.Point(15, 14)
        Me.btnPostojeceTrazbine.Name = "btnPostojeceTrazbine"
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPostojeceTrazbine.PressedAppearance = Appearance12
        Me.btnPostojeceTrazbine.Size = New System.Drawing.Size(197, 42)
        Me.btnPostojeceTrazbine.TabIndex = 3
        Me.btnPostojeceTrazbine.Text = "Postojeće tražbine"
        Me.btnPostojeceTrazbine.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPostojeceTrazbine.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'KAM_AddOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(227, 218)
        Me.Controls.Add(Me.pan1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "KAM_AddOptions"
        Me.ShowIcon = False
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Opcije"
        Me.pan1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents btnPostojeceTrazbine As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnImportTrazbine As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRucniUnos As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnExit As Infragistics.Win.Misc.UltraButton
End Class
