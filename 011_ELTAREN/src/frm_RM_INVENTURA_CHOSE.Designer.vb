<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_RM_INVENTURA_CHOSE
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_RM_INVENTURA_CHOSE))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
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
        Me.btnChose = New Infragistics.Win.Misc.UltraButton()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.cbARTICALS_WITH_NO_MOVEMENT = New System.Windows.Forms.CheckBox()
        Me.cmbActivity = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cbArticalActivity = New System.Windows.Forms.CheckBox()
        Me.cbNoArticals = New System.Windows.Forms.CheckBox()
        Me.cbAutoSet = New System.Windows.Forms.CheckBox()
        Me.cb_STATE_ZERO = New System.Windows.Forms.CheckBox()
        Me.panArtGroupMain = New System.Windows.Forms.Panel()
        Me.btnListNadGroups = New Infragistics.Win.Misc.UltraButton()
        Me.lblNadGrupa = New Infragistics.Win.Misc.UltraLabel()
        Me.panArtGroup = New System.Windows.Forms.Panel()
        Me.btnListGroups = New Infragistics.Win.Misc.UltraButton()
        Me.lblGrupa = New Infragistics.Win.Misc.UltraLabel()
        Me.cbGroup = New System.Windows.Forms.CheckBox()
        Me.cbGroupMain = New System.Windows.Forms.CheckBox()
        Me.statContact = New System.Windows.Forms.Label()
        Me.lblSkladiste = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListaSkladista = New Infragistics.Win.Misc.UltraButton()
        Me.statCompany = New System.Windows.Forms.Label()
        Me.lblOpisZahtjeva = New Infragistics.Win.Misc.UltraLabel()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout()
        CType(Me.cmbActivity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panArtGroupMain.SuspendLayout()
        Me.panArtGroup.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnChose
        '
        Me.btnChose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnChose.Appearance = Appearance1
        Me.btnChose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnChose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnChose.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnChose.HotTrackAppearance = Appearance2
        Me.btnChose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnChose.Location = New System.Drawing.Point(276, 9)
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
        Me.pan1.Controls.Add(Me.cbARTICALS_WITH_NO_MOVEMENT)
        Me.pan1.Controls.Add(Me.cmbActivity)
        Me.pan1.Controls.Add(Me.cbArticalActivity)
        Me.pan1.Controls.Add(Me.cbNoArticals)
        Me.pan1.Controls.Add(Me.cbAutoSet)
        Me.pan1.Controls.Add(Me.cb_STATE_ZERO)
        Me.pan1.Controls.Add(Me.panArtGroupMain)
        Me.pan1.Controls.Add(Me.panArtGroup)
        Me.pan1.Controls.Add(Me.cbGroup)
        Me.pan1.Controls.Add(Me.cbGroupMain)
        Me.pan1.Controls.Add(Me.statContact)
        Me.pan1.Controls.Add(Me.lblSkladiste)
        Me.pan1.Controls.Add(Me.btnListaSkladista)
        Me.pan1.Controls.Add(Me.statCompany)
        Me.pan1.Controls.Add(Me.lblOpisZahtjeva)
        Me.pan1.Location = New System.Drawing.Point(3, 4)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(472, 317)
        Me.pan1.TabIndex = 0
        '
        'cbARTICALS_WITH_NO_MOVEMENT
        '
        Me.cbARTICALS_WITH_NO_MOVEMENT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbARTICALS_WITH_NO_MOVEMENT.AutoEllipsis = True
        Me.cbARTICALS_WITH_NO_MOVEMENT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbARTICALS_WITH_NO_MOVEMENT.Location = New System.Drawing.Point(6, 219)
        Me.cbARTICALS_WITH_NO_MOVEMENT.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbARTICALS_WITH_NO_MOVEMENT.Name = "cbARTICALS_WITH_NO_MOVEMENT"
        Me.cbARTICALS_WITH_NO_MOVEMENT.Size = New System.Drawing.Size(460, 31)
        Me.cbARTICALS_WITH_NO_MOVEMENT.TabIndex = 389
        Me.cbARTICALS_WITH_NO_MOVEMENT.Text = "Učitavanje svih artikala (uključujući i one bez prometa)"
        Me.cbARTICALS_WITH_NO_MOVEMENT.UseVisualStyleBackColor = True
        '
        'cmbActivity
        '
        Me.cmbActivity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbActivity.AutoSize = False
        Me.cmbActivity.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ValueListItem1.DataValue = "ValueListItem4"
        ValueListItem1.DisplayText = "Svi"
        ValueListItem2.DataValue = "Aktivni"
        ValueListItem3.DataValue = "Neaktivni"
        Me.cmbActivity.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3})
        Me.cmbActivity.Location = New System.Drawing.Point(99, 160)
        Me.cmbActivity.MaxLength = 50
        Me.cmbActivity.Name = "cmbActivity"
        Me.cmbActivity.Size = New System.Drawing.Size(369, 27)
        Me.cmbActivity.TabIndex = 388
        Me.cmbActivity.Visible = False
        '
        'cbArticalActivity
        '
        Me.cbArticalActivity.AutoEllipsis = True
        Me.cbArticalActivity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbArticalActivity.Location = New System.Drawing.Point(6, 158)
        Me.cbArticalActivity.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbArticalActivity.Name = "cbArticalActivity"
        Me.cbArticalActivity.Size = New System.Drawing.Size(91, 31)
        Me.cbArticalActivity.TabIndex = 387
        Me.cbArticalActivity.Text = "Aktivnost artikla"
        Me.cbArticalActivity.UseVisualStyleBackColor = True
        '
        'cbNoArticals
        '
        Me.cbNoArticals.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbNoArticals.AutoEllipsis = True
        Me.cbNoArticals.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbNoArticals.Location = New System.Drawing.Point(6, 280)
        Me.cbNoArticals.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbNoArticals.Name = "cbNoArticals"
        Me.cbNoArticals.Size = New System.Drawing.Size(461, 31)
        Me.cbNoArticals.TabIndex = 385
        Me.cbNoArticals.Text = "Ne učitavati artikle u listu"
        Me.cbNoArticals.UseVisualStyleBackColor = True
        '
        'cbAutoSet
        '
        Me.cbAutoSet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbAutoSet.AutoEllipsis = True
        Me.cbAutoSet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbAutoSet.Location = New System.Drawing.Point(6, 246)
        Me.cbAutoSet.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbAutoSet.Name = "cbAutoSet"
        Me.cbAutoSet.Size = New System.Drawing.Size(461, 31)
        Me.cbAutoSet.TabIndex = 384
        Me.cbAutoSet.Text = "Postavi  zatečeno stanje artikala na knjigovodstvenu  vrijednost za stanja veća od" &
    " 0"
        Me.cbAutoSet.UseVisualStyleBackColor = True
        '
        'cb_STATE_ZERO
        '
        Me.cb_STATE_ZERO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_STATE_ZERO.AutoEllipsis = True
        Me.cb_STATE_ZERO.Checked = True
        Me.cb_STATE_ZERO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_STATE_ZERO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_STATE_ZERO.Location = New System.Drawing.Point(7, 193)
        Me.cb_STATE_ZERO.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cb_STATE_ZERO.Name = "cb_STATE_ZERO"
        Me.cb_STATE_ZERO.Size = New System.Drawing.Size(460, 31)
        Me.cb_STATE_ZERO.TabIndex = 383
        Me.cb_STATE_ZERO.Text = "Ne učitavaj artikle sa stanjem 0 u inventurnu listu"
        Me.cb_STATE_ZERO.UseVisualStyleBackColor = True
        '
        'panArtGroupMain
        '
        Me.panArtGroupMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panArtGroupMain.Controls.Add(Me.btnListNadGroups)
        Me.panArtGroupMain.Controls.Add(Me.lblNadGrupa)
        Me.panArtGroupMain.Location = New System.Drawing.Point(99, 122)
        Me.panArtGroupMain.Name = "panArtGroupMain"
        Me.panArtGroupMain.Size = New System.Drawing.Size(371, 32)
        Me.panArtGroupMain.TabIndex = 378
        Me.panArtGroupMain.Visible = False
        '
        'btnListNadGroups
        '
        Me.btnListNadGroups.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListNadGroups.Appearance = Appearance4
        Me.btnListNadGroups.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListNadGroups.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnListNadGroups.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListNadGroups.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListNadGroups.HotTrackAppearance = Appearance5
        Me.btnListNadGroups.Location = New System.Drawing.Point(342, 4)
        Me.btnListNadGroups.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListNadGroups.Name = "btnListNadGroups"
        Me.btnListNadGroups.ShowOutline = False
        Me.btnListNadGroups.Size = New System.Drawing.Size(26, 24)
        Me.btnListNadGroups.TabIndex = 370
        Me.btnListNadGroups.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListNadGroups.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblNadGrupa
        '
        Me.lblNadGrupa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance6.TextVAlignAsString = "Middle"
        Me.lblNadGrupa.Appearance = Appearance6
        Me.lblNadGrupa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNadGrupa.Location = New System.Drawing.Point(1, 1)
        Me.lblNadGrupa.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblNadGrupa.Name = "lblNadGrupa"
        Me.lblNadGrupa.Size = New System.Drawing.Size(339, 27)
        Me.lblNadGrupa.TabIndex = 372
        '
        'panArtGroup
        '
        Me.panArtGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panArtGroup.Controls.Add(Me.btnListGroups)
        Me.panArtGroup.Controls.Add(Me.lblGrupa)
        Me.panArtGroup.Location = New System.Drawing.Point(99, 87)
        Me.panArtGroup.Name = "panArtGroup"
        Me.panArtGroup.Size = New System.Drawing.Size(371, 32)
        Me.panArtGroup.TabIndex = 377
        Me.panArtGroup.Visible = False
        '
        'btnListGroups
        '
        Me.btnListGroups.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListGroups.Appearance = Appearance7
        Me.btnListGroups.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListGroups.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnListGroups.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListGroups.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListGroups.HotTrackAppearance = Appearance8
        Me.btnListGroups.Location = New System.Drawing.Point(343, 4)
        Me.btnListGroups.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListGroups.Name = "btnListGroups"
        Me.btnListGroups.ShowOutline = False
        Me.btnListGroups.Size = New System.Drawing.Size(26, 24)
        Me.btnListGroups.TabIndex = 374
        Me.btnListGroups.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListGroups.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblGrupa
        '
        Me.lblGrupa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance9.TextVAlignAsString = "Middle"
        Me.lblGrupa.Appearance = Appearance9
        Me.lblGrupa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblGrupa.Location = New System.Drawing.Point(1, 1)
        Me.lblGrupa.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblGrupa.Name = "lblGrupa"
        Me.lblGrupa.Size = New System.Drawing.Size(339, 27)
        Me.lblGrupa.TabIndex = 373
        '
        'cbGroup
        '
        Me.cbGroup.AutoEllipsis = True
        Me.cbGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbGroup.Location = New System.Drawing.Point(6, 87)
        Me.cbGroup.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbGroup.Name = "cbGroup"
        Me.cbGroup.Size = New System.Drawing.Size(90, 32)
        Me.cbGroup.TabIndex = 382
        Me.cbGroup.Text = "Grupa artikala"
        Me.cbGroup.UseVisualStyleBackColor = True
        '
        'cbGroupMain
        '
        Me.cbGroupMain.AutoEllipsis = True
        Me.cbGroupMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbGroupMain.Location = New System.Drawing.Point(6, 122)
        Me.cbGroupMain.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbGroupMain.Name = "cbGroupMain"
        Me.cbGroupMain.Size = New System.Drawing.Size(91, 31)
        Me.cbGroupMain.TabIndex = 381
        Me.cbGroupMain.Text = "Nad grupa artikala"
        Me.cbGroupMain.UseVisualStyleBackColor = True
        '
        'statContact
        '
        Me.statContact.AutoEllipsis = True
        Me.statContact.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statContact.Location = New System.Drawing.Point(10, 90)
        Me.statContact.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.statContact.Name = "statContact"
        Me.statContact.Size = New System.Drawing.Size(71, 25)
        Me.statContact.TabIndex = 380
        Me.statContact.Text = "Nad grupa:"
        Me.statContact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSkladiste
        '
        Me.lblSkladiste.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblSkladiste.Appearance = Appearance10
        Me.lblSkladiste.Location = New System.Drawing.Point(99, 55)
        Me.lblSkladiste.Name = "lblSkladiste"
        Me.lblSkladiste.Size = New System.Drawing.Size(339, 27)
        Me.lblSkladiste.TabIndex = 373
        '
        'btnListaSkladista
        '
        Me.btnListaSkladista.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListaSkladista.Appearance = Appearance11
        Me.btnListaSkladista.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListaSkladista.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnListaSkladista.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListaSkladista.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListaSkladista.HotTrackAppearance = Appearance12
        Me.btnListaSkladista.Location = New System.Drawing.Point(441, 57)
        Me.btnListaSkladista.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListaSkladista.Name = "btnListaSkladista"
        Me.btnListaSkladista.ShowOutline = False
        Me.btnListaSkladista.Size = New System.Drawing.Size(26, 24)
        Me.btnListaSkladista.TabIndex = 371
        Me.btnListaSkladista.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListaSkladista.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'statCompany
        '
        Me.statCompany.AutoEllipsis = True
        Me.statCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statCompany.Location = New System.Drawing.Point(7, 55)
        Me.statCompany.Name = "statCompany"
        Me.statCompany.Size = New System.Drawing.Size(83, 28)
        Me.statCompany.TabIndex = 372
        Me.statCompany.Text = "Skladište:"
        Me.statCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOpisZahtjeva
        '
        Me.lblOpisZahtjeva.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance13.TextVAlignAsString = "Middle"
        Me.lblOpisZahtjeva.Appearance = Appearance13
        Me.lblOpisZahtjeva.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOpisZahtjeva.Location = New System.Drawing.Point(7, 7)
        Me.lblOpisZahtjeva.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblOpisZahtjeva.Name = "lblOpisZahtjeva"
        Me.lblOpisZahtjeva.Size = New System.Drawing.Size(460, 44)
        Me.lblOpisZahtjeva.TabIndex = 65
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnChose)
        Me.pan2.Controls.Add(Me.btnCancel)
        Me.pan2.Location = New System.Drawing.Point(3, 325)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(472, 45)
        Me.pan2.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.Image = CType(resources.GetObject("Appearance14.Image"), Object)
        Appearance14.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnCancel.Appearance = Appearance14
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance15
        Me.btnCancel.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnCancel.Location = New System.Drawing.Point(373, 9)
        Me.btnCancel.Name = "btnCancel"
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.PressedAppearance = Appearance16
        Me.btnCancel.Size = New System.Drawing.Size(94, 30)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_RM_INVENTURA_CHOSE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(479, 374)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_RM_INVENTURA_CHOSE"
        Me.ShowIcon = False
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pan1.ResumeLayout(False)
        CType(Me.cmbActivity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panArtGroupMain.ResumeLayout(False)
        Me.panArtGroup.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnChose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents lblOpisZahtjeva As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblSkladiste As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListaSkladista As Infragistics.Win.Misc.UltraButton
    Friend WithEvents statCompany As System.Windows.Forms.Label
    Friend WithEvents panArtGroupMain As System.Windows.Forms.Panel
    Friend WithEvents btnListNadGroups As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblNadGrupa As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents panArtGroup As System.Windows.Forms.Panel
    Friend WithEvents btnListGroups As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblGrupa As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbGroup As System.Windows.Forms.CheckBox
    Friend WithEvents cbGroupMain As System.Windows.Forms.CheckBox
    Friend WithEvents statContact As System.Windows.Forms.Label
    Friend WithEvents cb_STATE_ZERO As System.Windows.Forms.CheckBox
    Friend WithEvents cbAutoSet As System.Windows.Forms.CheckBox
    Friend WithEvents cbNoArticals As System.Windows.Forms.CheckBox
    Friend WithEvents cbArticalActivity As System.Windows.Forms.CheckBox
    Friend WithEvents cmbActivity As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cbARTICALS_WITH_NO_MOVEMENT As System.Windows.Forms.CheckBox
End Class
