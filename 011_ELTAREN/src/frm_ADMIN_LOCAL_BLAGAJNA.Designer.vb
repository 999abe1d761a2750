<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ADMIN_LOCAL_BLAGAJNA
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
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ADMIN_LOCAL_BLAGAJNA))
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListCompany = New Infragistics.Win.Misc.UltraButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblBlagajna = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListBlagajne = New Infragistics.Win.Misc.UltraButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.pan1.SuspendLayout()
        Me.cmsCoppyCancel.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.DarkGray
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.Black
        Appearance1.Image = My.Resources.Resources.Cancel
        Me.btnCANCEL.Appearance = Appearance1
        Me.btnCANCEL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCANCEL.ButtonStyle = Infragistics.Win.UIElementButtonStyle.RoundedFlat
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.HotTrackAppearance = Appearance2
        Me.btnCANCEL.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnCANCEL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCANCEL.Location = New System.Drawing.Point(324, 8)
        Me.btnCANCEL.Name = "btnCANCEL"
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.PressedAppearance = Appearance6
        Me.btnCANCEL.Size = New System.Drawing.Size(94, 28)
        Me.btnCANCEL.TabIndex = 7
        Me.btnCANCEL.Text = "Odustani"
        Me.btnCANCEL.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCANCEL.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan1
        '
        Me.pan1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan1.Controls.Add(Me.lblCompany)
        Me.pan1.Controls.Add(Me.btnListCompany)
        Me.pan1.Controls.Add(Me.Label1)
        Me.pan1.Controls.Add(Me.lblBlagajna)
        Me.pan1.Controls.Add(Me.btnListBlagajne)
        Me.pan1.Controls.Add(Me.Label8)
        Me.pan1.Location = New System.Drawing.Point(5, 5)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(423, 92)
        Me.pan1.TabIndex = 0
        '
        'lblCompany
        '
        Me.lblCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance55.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance55.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance55.TextVAlignAsString = "Middle"
        Me.lblCompany.Appearance = Appearance55
        Me.lblCompany.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblCompany.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCompany.Location = New System.Drawing.Point(134, 49)
        Me.lblCompany.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(241, 30)
        Me.lblCompany.TabIndex = 400
        '
        'btnListCompany
        '
        Me.btnListCompany.AcceptsFocus = False
        Appearance56.BackColor2 = System.Drawing.Color.DarkGray
        Appearance56.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance56.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance56.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance56.ImageHAlign = Infragistics.Win.HAlign.Center
        Me.btnListCompany.Appearance = Appearance56
        Me.btnListCompany.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnListCompany.ButtonStyle = Infragistics.Win.UIElementButtonStyle.RoundedFlat
        Me.btnListCompany.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance57.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListCompany.HotTrackAppearance = Appearance57
        Me.btnListCompany.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnListCompany.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListCompany.Location = New System.Drawing.Point(381, 50)
        Me.btnListCompany.Name = "btnListCompany"
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListCompany.PressedAppearance = Appearance3
        Me.btnListCompany.Size = New System.Drawing.Size(35, 30)
        Me.btnListCompany.TabIndex = 399
        Me.btnListCompany.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListCompany.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 50)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(128, 29)
        Me.Label1.TabIndex = 398
        Me.Label1.Text = "Predefinirana firma:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBlagajna
        '
        Me.lblBlagajna.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance13.TextVAlignAsString = "Middle"
        Me.lblBlagajna.Appearance = Appearance13
        Me.lblBlagajna.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblBlagajna.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblBlagajna.Location = New System.Drawing.Point(134, 13)
        Me.lblBlagajna.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblBlagajna.Name = "lblBlagajna"
        Me.lblBlagajna.Size = New System.Drawing.Size(241, 30)
        Me.lblBlagajna.TabIndex = 397
        '
        'btnListBlagajne
        '
        Me.btnListBlagajne.AcceptsFocus = False
        Appearance14.BackColor2 = System.Drawing.Color.DarkGray
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance14.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance14.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance14.ImageHAlign = Infragistics.Win.HAlign.Center
        Me.btnListBlagajne.Appearance = Appearance14
        Me.btnListBlagajne.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnListBlagajne.ButtonStyle = Infragistics.Win.UIElementButtonStyle.RoundedFlat
        Me.btnListBlagajne.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListBlagajne.HotTrackAppearance = Appearance16
        Me.btnListBlagajne.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnListBlagajne.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListBlagajne.Location = New System.Drawing.Point(381, 14)
        Me.btnListBlagajne.Name = "btnListBlagajne"
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListBlagajne.PressedAppearance = Appearance19
        Me.btnListBlagajne.Size = New System.Drawing.Size(35, 30)
        Me.btnListBlagajne.TabIndex = 395
        Me.btnListBlagajne.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListBlagajne.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label8
        '
        Me.Label8.AutoEllipsis = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 14)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label8.Size = New System.Drawing.Size(128, 29)
        Me.Label8.TabIndex = 376
        Me.Label8.Text = "Predefinirana blagajna:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnOK)
        Me.pan2.Controls.Add(Me.btnCANCEL)
        Me.pan2.Location = New System.Drawing.Point(5, 101)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(423, 45)
        Me.pan2.TabIndex = 322
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.DarkGray
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.ForeColor = System.Drawing.Color.Black
        Appearance4.Image = My.Resources.Resources.Dodaj
        Me.btnOK.Appearance = Appearance4
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.RoundedFlat
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.HotTrackAppearance = Appearance5
        Me.btnOK.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOK.Location = New System.Drawing.Point(224, 8)
        Me.btnOK.Name = "btnOK"
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.PressedAppearance = Appearance25
        Me.btnOK.Size = New System.Drawing.Size(94, 28)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "Prihvati"
        Me.btnOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_ADMIN_LOCAL_BLAGAJNA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(433, 151)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_ADMIN_LOCAL_BLAGAJNA"
        Me.ShowIcon = False
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lokalne postavke - BLAGAJNA"
        Me.pan1.ResumeLayout(False)
        Me.cmsCoppyCancel.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Private WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmsCoppyCancel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnListBlagajne As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblBlagajna As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCompany As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListCompany As Infragistics.Win.Misc.UltraButton
    Private WithEvents Label1 As System.Windows.Forms.Label
End Class
