<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_RM_INVENTURA_FIND_ARTICAL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_RM_INVENTURA_FIND_ARTICAL))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btnChose = New Infragistics.Win.Misc.UltraButton()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.cbArticalAddToList = New System.Windows.Forms.CheckBox()
        Me.cbArticalListAutoOpen = New System.Windows.Forms.CheckBox()
        Me.cbSetKnjigovodstvena = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblINFO = New Infragistics.Win.Misc.UltraLabel()
        Me.rb_INV_SET_COUNT = New System.Windows.Forms.RadioButton()
        Me.rb_INV_ADD_COUNT = New System.Windows.Forms.RadioButton()
        Me.cbClose = New System.Windows.Forms.CheckBox()
        Me.txtFIND = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmbPocetnaPretragaArtikala = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.neCount = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnListArtikli = New Infragistics.Win.Misc.UltraButton()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.pan1.SuspendLayout()
        CType(Me.txtFIND, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPocetnaPretragaArtikala, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.neCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnChose
        '
        Me.btnChose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnChose.Appearance = Appearance1
        Me.btnChose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnChose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnChose.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnChose.HotTrackAppearance = Appearance2
        Me.btnChose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnChose.Location = New System.Drawing.Point(204, 9)
        Me.btnChose.Name = "btnChose"
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnChose.PressedAppearance = Appearance3
        Me.btnChose.Size = New System.Drawing.Size(94, 30)
        Me.btnChose.TabIndex = 0
        Me.btnChose.Text = "&Prihvati"
        Me.btnChose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnChose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan1
        '
        Me.pan1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan1.Controls.Add(Me.cbArticalAddToList)
        Me.pan1.Controls.Add(Me.cbArticalListAutoOpen)
        Me.pan1.Controls.Add(Me.cbSetKnjigovodstvena)
        Me.pan1.Controls.Add(Me.Label1)
        Me.pan1.Controls.Add(Me.lblINFO)
        Me.pan1.Controls.Add(Me.rb_INV_SET_COUNT)
        Me.pan1.Controls.Add(Me.rb_INV_ADD_COUNT)
        Me.pan1.Controls.Add(Me.cbClose)
        Me.pan1.Controls.Add(Me.txtFIND)
        Me.pan1.Controls.Add(Me.cmbPocetnaPretragaArtikala)
        Me.pan1.Controls.Add(Me.neCount)
        Me.pan1.Controls.Add(Me.Label18)
        Me.pan1.Controls.Add(Me.btnListArtikli)
        Me.pan1.Location = New System.Drawing.Point(3, 4)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(400, 266)
        Me.pan1.TabIndex = 0
        '
        'cbArticalAddToList
        '
        Me.cbArticalAddToList.AutoEllipsis = True
        Me.cbArticalAddToList.Location = New System.Drawing.Point(6, 243)
        Me.cbArticalAddToList.Name = "cbArticalAddToList"
        Me.cbArticalAddToList.Size = New System.Drawing.Size(373, 19)
        Me.cbArticalAddToList.TabIndex = 392
        Me.cbArticalAddToList.Text = "Dodavanje artikla ako nije u iventurnoj listi"
        Me.cbArticalAddToList.UseVisualStyleBackColor = True
        '
        'cbArticalListAutoOpen
        '
        Me.cbArticalListAutoOpen.AutoEllipsis = True
        Me.cbArticalListAutoOpen.Location = New System.Drawing.Point(6, 193)
        Me.cbArticalListAutoOpen.Name = "cbArticalListAutoOpen"
        Me.cbArticalListAutoOpen.Size = New System.Drawing.Size(373, 19)
        Me.cbArticalListAutoOpen.TabIndex = 391
        Me.cbArticalListAutoOpen.Text = "Otvaranje liste artikala nakon svakog postavljanja količine"
        Me.cbArticalListAutoOpen.UseVisualStyleBackColor = True
        '
        'cbSetKnjigovodstvena
        '
        Me.cbSetKnjigovodstvena.AutoEllipsis = True
        Me.cbSetKnjigovodstvena.Location = New System.Drawing.Point(6, 218)
        Me.cbSetKnjigovodstvena.Name = "cbSetKnjigovodstvena"
        Me.cbSetKnjigovodstvena.Size = New System.Drawing.Size(373, 19)
        Me.cbSetKnjigovodstvena.TabIndex = 390
        Me.cbSetKnjigovodstvena.Text = "Ponuda unosa knjigovodstvene vrijednosti kao zatečene vrijednosti"
        Me.cbSetKnjigovodstvena.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 23)
        Me.Label1.TabIndex = 389
        Me.Label1.Text = "Artikal:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblINFO
        '
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance10.TextHAlignAsString = "Center"
        Appearance10.TextVAlignAsString = "Middle"
        Me.lblINFO.Appearance = Appearance10
        Me.lblINFO.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblINFO.Location = New System.Drawing.Point(76, 41)
        Me.lblINFO.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblINFO.Name = "lblINFO"
        Me.lblINFO.Size = New System.Drawing.Size(319, 23)
        Me.lblINFO.TabIndex = 388
        '
        'rb_INV_SET_COUNT
        '
        Me.rb_INV_SET_COUNT.AutoSize = True
        Me.rb_INV_SET_COUNT.Location = New System.Drawing.Point(6, 130)
        Me.rb_INV_SET_COUNT.Name = "rb_INV_SET_COUNT"
        Me.rb_INV_SET_COUNT.Size = New System.Drawing.Size(286, 17)
        Me.rb_INV_SET_COUNT.TabIndex = 387
        Me.rb_INV_SET_COUNT.TabStop = True
        Me.rb_INV_SET_COUNT.Text = "Postavljanje  'Zatečenoj količini' na postavljenu količinu"
        Me.rb_INV_SET_COUNT.UseVisualStyleBackColor = True
        '
        'rb_INV_ADD_COUNT
        '
        Me.rb_INV_ADD_COUNT.AutoSize = True
        Me.rb_INV_ADD_COUNT.Location = New System.Drawing.Point(6, 107)
        Me.rb_INV_ADD_COUNT.Name = "rb_INV_ADD_COUNT"
        Me.rb_INV_ADD_COUNT.Size = New System.Drawing.Size(232, 17)
        Me.rb_INV_ADD_COUNT.TabIndex = 386
        Me.rb_INV_ADD_COUNT.TabStop = True
        Me.rb_INV_ADD_COUNT.Text = "Dodavanje količine 'Zatečenoj količini' u listi"
        Me.rb_INV_ADD_COUNT.UseVisualStyleBackColor = True
        '
        'cbClose
        '
        Me.cbClose.AutoEllipsis = True
        Me.cbClose.Location = New System.Drawing.Point(6, 156)
        Me.cbClose.Name = "cbClose"
        Me.cbClose.Size = New System.Drawing.Size(373, 37)
        Me.cbClose.TabIndex = 385
        Me.cbClose.Text = "Zatvaranje forme nakon unosa količine (enter na količinu ili odabirom opcije 'Pri" & _
    "hvati')"
        Me.cbClose.UseVisualStyleBackColor = True
        '
        'txtFIND
        '
        Me.txtFIND.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFIND.AutoSize = False
        Me.txtFIND.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtFIND.Location = New System.Drawing.Point(144, 9)
        Me.txtFIND.MaxLength = 70
        Me.txtFIND.Name = "txtFIND"
        Me.txtFIND.Size = New System.Drawing.Size(222, 27)
        Me.txtFIND.TabIndex = 383
        '
        'cmbPocetnaPretragaArtikala
        '
        Me.cmbPocetnaPretragaArtikala.AutoSize = False
        ValueListItem1.DataValue = "ValueListItem0"
        ValueListItem1.DisplayText = "Naziv artikla"
        ValueListItem2.DataValue = "0"
        ValueListItem2.DisplayText = "Šifra artikla"
        ValueListItem5.DataValue = "Barkod"
        Me.cmbPocetnaPretragaArtikala.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem5})
        Me.cmbPocetnaPretragaArtikala.Location = New System.Drawing.Point(9, 9)
        Me.cmbPocetnaPretragaArtikala.Name = "cmbPocetnaPretragaArtikala"
        Me.cmbPocetnaPretragaArtikala.Size = New System.Drawing.Size(129, 27)
        Me.cmbPocetnaPretragaArtikala.TabIndex = 382
        '
        'neCount
        '
        Appearance12.BackColor = System.Drawing.Color.LemonChiffon
        Appearance12.ForeColor = System.Drawing.Color.Black
        Me.neCount.Appearance = Appearance12
        Me.neCount.AutoSize = False
        Me.neCount.BackColor = System.Drawing.Color.LemonChiffon
        Me.neCount.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.neCount.Location = New System.Drawing.Point(144, 67)
        Me.neCount.MaxValue = 100000
        Me.neCount.MinValue = 0
        Me.neCount.Name = "neCount"
        Me.neCount.NullText = "0"
        Me.neCount.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.neCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.neCount.Size = New System.Drawing.Size(131, 27)
        Me.neCount.TabIndex = 380
        Me.neCount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label18
        '
        Me.Label18.AutoEllipsis = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.Location = New System.Drawing.Point(9, 71)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(117, 23)
        Me.Label18.TabIndex = 381
        Me.Label18.Text = "Količina:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnListArtikli
        '
        Me.btnListArtikli.AcceptsFocus = False
        Me.btnListArtikli.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListArtikli.Appearance = Appearance6
        Me.btnListArtikli.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListArtikli.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnListArtikli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListArtikli.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListArtikli.HotTrackAppearance = Appearance8
        Me.btnListArtikli.Location = New System.Drawing.Point(369, 10)
        Me.btnListArtikli.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListArtikli.Name = "btnListArtikli"
        Me.btnListArtikli.ShowOutline = False
        Me.btnListArtikli.Size = New System.Drawing.Size(26, 24)
        Me.btnListArtikli.TabIndex = 209
        Me.btnListArtikli.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListArtikli.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Controls.Add(Me.btnChose)
        Me.pan2.Controls.Add(Me.btnCancel)
        Me.pan2.Location = New System.Drawing.Point(3, 274)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(400, 45)
        Me.pan2.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor2 = System.Drawing.Color.DarkGray
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.Image = Global.ELTAREN.My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance9
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = Appearance14
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(301, 10)
        Me.btnClose.Name = "btnClose"
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = Appearance5
        Me.btnClose.Size = New System.Drawing.Size(94, 28)
        Me.btnClose.TabIndex = 324
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance11.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnCancel.Appearance = Appearance11
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance7
        Me.btnCancel.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnCancel.Location = New System.Drawing.Point(301, 9)
        Me.btnCancel.Name = "btnCancel"
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.PressedAppearance = Appearance4
        Me.btnCancel.Size = New System.Drawing.Size(94, 30)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_RM_INVENTURA_FIND_ARTICAL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(407, 323)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_RM_INVENTURA_FIND_ARTICAL"
        Me.ShowIcon = False
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        CType(Me.txtFIND, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPocetnaPretragaArtikala, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.neCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnChose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListArtikli As Infragistics.Win.Misc.UltraButton
    Friend WithEvents neCount As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbPocetnaPretragaArtikala As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtFIND As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents rb_INV_SET_COUNT As System.Windows.Forms.RadioButton
    Friend WithEvents rb_INV_ADD_COUNT As System.Windows.Forms.RadioButton
    Friend WithEvents cbClose As System.Windows.Forms.CheckBox
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblINFO As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents cbSetKnjigovodstvena As System.Windows.Forms.CheckBox
    Friend WithEvents cbArticalListAutoOpen As CheckBox
    Friend WithEvents cbArticalAddToList As CheckBox
End Class
