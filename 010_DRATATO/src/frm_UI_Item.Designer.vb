Imports Infragistics.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_UI_Item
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_UI_Item))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PonistiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cbAlldayEvent = New System.Windows.Forms.CheckBox
        Me.dtEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtEndTime = New System.Windows.Forms.DateTimePicker
        Me.dtStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtStartTime = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.pan1 = New System.Windows.Forms.Panel
        Me.btnListKalendarTip = New Infragistics.Win.Misc.UltraButton
        Me.lblKalendarTip = New Infragistics.Win.Misc.UltraLabel
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblReminder = New Infragistics.Win.Misc.UltraLabel
        Me.txtBody = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblUserCreated = New System.Windows.Forms.Label
        Me.statUserCreated = New System.Windows.Forms.Label
        Me.lblDateCreated = New System.Windows.Forms.Label
        Me.statDateCreated = New System.Windows.Forms.Label
        Me.btnListKorisnik = New Infragistics.Win.Misc.UltraButton
        Me.btnAddRemKreator = New Infragistics.Win.Misc.UltraButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton
        Me.lblNote = New Infragistics.Win.Misc.UltraLabel
        Me.lbl_KorDodjeljen = New Infragistics.Win.Misc.UltraLabel
        Me.txtLocation = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtSubject = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.tt_INFO = New System.Windows.Forms.ToolTip(Me.components)
        Me.pan2 = New System.Windows.Forms.Panel
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.btnSave = New Infragistics.Win.Misc.UltraButton
        Me.btnClose = New Infragistics.Win.Misc.UltraButton
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton
        Me.ContextMenuStrip1.SuspendLayout()
        Me.pan1.SuspendLayout()
        CType(Me.txtBody, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopirajToolStripMenuItem, Me.PonistiToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(112, 48)
        Me.ContextMenuStrip1.Text = "Kopiraj"
        '
        'KopirajToolStripMenuItem
        '
        Me.KopirajToolStripMenuItem.AutoToolTip = True
        Me.KopirajToolStripMenuItem.Image = CType(resources.GetObject("KopirajToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KopirajToolStripMenuItem.Name = "KopirajToolStripMenuItem"
        Me.KopirajToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.KopirajToolStripMenuItem.Text = "Kopiraj"
        '
        'PonistiToolStripMenuItem
        '
        Me.PonistiToolStripMenuItem.AutoToolTip = True
        Me.PonistiToolStripMenuItem.Image = My.Resources.Resources.BTN_CANCEL
        Me.PonistiToolStripMenuItem.Name = "PonistiToolStripMenuItem"
        Me.PonistiToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.PonistiToolStripMenuItem.Text = "Poništi"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel2.Location = New System.Drawing.Point(10, 283)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(640, 2)
        Me.Panel2.TabIndex = 15
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.Location = New System.Drawing.Point(10, 204)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(640, 2)
        Me.Panel1.TabIndex = 7
        '
        'cbAlldayEvent
        '
        Me.cbAlldayEvent.AutoSize = True
        Me.cbAlldayEvent.ForeColor = System.Drawing.Color.Black
        Me.cbAlldayEvent.Location = New System.Drawing.Point(398, 223)
        Me.cbAlldayEvent.Name = "cbAlldayEvent"
        Me.cbAlldayEvent.Size = New System.Drawing.Size(135, 18)
        Me.cbAlldayEvent.TabIndex = 14
        Me.cbAlldayEvent.Text = "Cjelodnevni događaj"
        Me.cbAlldayEvent.UseVisualStyleBackColor = True
        '
        'dtEndDate
        '
        Me.dtEndDate.CalendarMonthBackground = System.Drawing.Color.LemonChiffon
        Me.dtEndDate.CalendarTitleBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.dtEndDate.CalendarTitleForeColor = System.Drawing.Color.LemonChiffon
        Me.dtEndDate.CalendarTrailingForeColor = System.Drawing.Color.LemonChiffon
        Me.dtEndDate.CustomFormat = "dd.MM.yyyy"
        Me.dtEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtEndDate.Location = New System.Drawing.Point(127, 249)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.Size = New System.Drawing.Size(123, 22)
        Me.dtEndDate.TabIndex = 7
        Me.dtEndDate.Value = New Date(2009, 10, 9, 8, 0, 0, 0)
        '
        'dtEndTime
        '
        Me.dtEndTime.CalendarMonthBackground = System.Drawing.Color.Khaki
        Me.dtEndTime.CalendarTitleForeColor = System.Drawing.Color.Khaki
        Me.dtEndTime.CalendarTrailingForeColor = System.Drawing.Color.Khaki
        Me.dtEndTime.CustomFormat = "HH:mm"
        Me.dtEndTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtEndTime.Location = New System.Drawing.Point(256, 249)
        Me.dtEndTime.Name = "dtEndTime"
        Me.dtEndTime.ShowUpDown = True
        Me.dtEndTime.Size = New System.Drawing.Size(117, 22)
        Me.dtEndTime.TabIndex = 8
        Me.dtEndTime.Value = New Date(2009, 10, 9, 8, 0, 0, 0)
        '
        'dtStartDate
        '
        Me.dtStartDate.CalendarMonthBackground = System.Drawing.Color.LemonChiffon
        Me.dtStartDate.CalendarTitleBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.dtStartDate.CalendarTitleForeColor = System.Drawing.Color.LemonChiffon
        Me.dtStartDate.CalendarTrailingForeColor = System.Drawing.Color.LemonChiffon
        Me.dtStartDate.CustomFormat = "dd.MM.yyyy"
        Me.dtStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtStartDate.Location = New System.Drawing.Point(127, 219)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.Size = New System.Drawing.Size(123, 22)
        Me.dtStartDate.TabIndex = 5
        Me.dtStartDate.Value = New Date(2009, 10, 9, 8, 0, 0, 0)
        '
        'dtStartTime
        '
        Me.dtStartTime.CalendarMonthBackground = System.Drawing.Color.Khaki
        Me.dtStartTime.CalendarTitleForeColor = System.Drawing.Color.Khaki
        Me.dtStartTime.CalendarTrailingForeColor = System.Drawing.Color.Khaki
        Me.dtStartTime.CustomFormat = "HH:mm"
        Me.dtStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtStartTime.Location = New System.Drawing.Point(256, 219)
        Me.dtStartTime.Name = "dtStartTime"
        Me.dtStartTime.ShowUpDown = True
        Me.dtStartTime.Size = New System.Drawing.Size(117, 22)
        Me.dtStartTime.TabIndex = 6
        Me.dtStartTime.Value = New Date(2009, 10, 9, 8, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(10, 221)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 22)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Početak :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoEllipsis = True
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(6, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(115, 22)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Naslov:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoEllipsis = True
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(6, 37)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(115, 22)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Lokacija:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoEllipsis = True
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(10, 252)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(115, 22)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Kraj:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pan1
        '
        Me.pan1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan1.Controls.Add(Me.btnListKalendarTip)
        Me.pan1.Controls.Add(Me.lblKalendarTip)
        Me.pan1.Controls.Add(Me.Label4)
        Me.pan1.Controls.Add(Me.lblReminder)
        Me.pan1.Controls.Add(Me.txtBody)
        Me.pan1.Controls.Add(Me.lblUserCreated)
        Me.pan1.Controls.Add(Me.statUserCreated)
        Me.pan1.Controls.Add(Me.lblDateCreated)
        Me.pan1.Controls.Add(Me.statDateCreated)
        Me.pan1.Controls.Add(Me.btnListKorisnik)
        Me.pan1.Controls.Add(Me.btnAddRemKreator)
        Me.pan1.Controls.Add(Me.Label2)
        Me.pan1.Controls.Add(Me.lblContact)
        Me.pan1.Controls.Add(Me.lblCompany)
        Me.pan1.Controls.Add(Me.btnListContacts)
        Me.pan1.Controls.Add(Me.btnListComp)
        Me.pan1.Controls.Add(Me.lblNote)
        Me.pan1.Controls.Add(Me.lbl_KorDodjeljen)
        Me.pan1.Controls.Add(Me.txtLocation)
        Me.pan1.Controls.Add(Me.txtSubject)
        Me.pan1.Controls.Add(Me.Label3)
        Me.pan1.Controls.Add(Me.Label35)
        Me.pan1.Controls.Add(Me.Label8)
        Me.pan1.Controls.Add(Me.Label9)
        Me.pan1.Controls.Add(Me.Label11)
        Me.pan1.Controls.Add(Me.Label18)
        Me.pan1.Controls.Add(Me.Panel2)
        Me.pan1.Controls.Add(Me.cbAlldayEvent)
        Me.pan1.Controls.Add(Me.dtEndDate)
        Me.pan1.Controls.Add(Me.dtEndTime)
        Me.pan1.Controls.Add(Me.Panel1)
        Me.pan1.Controls.Add(Me.dtStartDate)
        Me.pan1.Controls.Add(Me.dtStartTime)
        Me.pan1.Controls.Add(Me.Label1)
        Me.pan1.Controls.Add(Me.Label6)
        Me.pan1.Location = New System.Drawing.Point(5, 5)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(658, 464)
        Me.pan1.TabIndex = 0
        '
        'btnListKalendarTip
        '
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListKalendarTip.Appearance = Appearance1
        Me.btnListKalendarTip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListKalendarTip.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnListKalendarTip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListKalendarTip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListKalendarTip.HotTrackAppearance = Appearance2
        Me.btnListKalendarTip.Location = New System.Drawing.Point(347, 61)
        Me.btnListKalendarTip.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListKalendarTip.Name = "btnListKalendarTip"
        Me.btnListKalendarTip.ShowOutline = False
        Me.btnListKalendarTip.Size = New System.Drawing.Size(26, 24)
        Me.btnListKalendarTip.TabIndex = 379
        Me.btnListKalendarTip.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListKalendarTip.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblKalendarTip
        '
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblKalendarTip.Appearance = Appearance3
        Me.lblKalendarTip.Location = New System.Drawing.Point(126, 62)
        Me.lblKalendarTip.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblKalendarTip.Name = "lblKalendarTip"
        Me.lblKalendarTip.Size = New System.Drawing.Size(217, 23)
        Me.lblKalendarTip.TabIndex = 381
        '
        'Label4
        '
        Me.Label4.AutoEllipsis = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(6, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(115, 22)
        Me.Label4.TabIndex = 380
        Me.Label4.Text = "Tip događaja:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblReminder
        '
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblReminder.Appearance = Appearance4
        Me.lblReminder.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lblReminder.Location = New System.Drawing.Point(126, 294)
        Me.lblReminder.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblReminder.Name = "lblReminder"
        Me.lblReminder.Size = New System.Drawing.Size(218, 23)
        Me.lblReminder.TabIndex = 378
        '
        'txtBody
        '
        Me.txtBody.Location = New System.Drawing.Point(9, 331)
        Me.txtBody.MaxLength = 500
        Me.txtBody.Multiline = True
        Me.txtBody.Name = "txtBody"
        Me.txtBody.Size = New System.Drawing.Size(641, 127)
        Me.txtBody.TabIndex = 10
        '
        'lblUserCreated
        '
        Me.lblUserCreated.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserCreated.AutoEllipsis = True
        Me.lblUserCreated.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUserCreated.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline)
        Me.lblUserCreated.ForeColor = System.Drawing.Color.Blue
        Me.lblUserCreated.Location = New System.Drawing.Point(504, 10)
        Me.lblUserCreated.Name = "lblUserCreated"
        Me.lblUserCreated.Size = New System.Drawing.Size(146, 21)
        Me.lblUserCreated.TabIndex = 376
        '
        'statUserCreated
        '
        Me.statUserCreated.AutoEllipsis = True
        Me.statUserCreated.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statUserCreated.Location = New System.Drawing.Point(398, 12)
        Me.statUserCreated.Name = "statUserCreated"
        Me.statUserCreated.Size = New System.Drawing.Size(100, 20)
        Me.statUserCreated.TabIndex = 373
        Me.statUserCreated.Text = "Kreirao:"
        '
        'lblDateCreated
        '
        Me.lblDateCreated.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDateCreated.AutoEllipsis = True
        Me.lblDateCreated.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDateCreated.ForeColor = System.Drawing.Color.Black
        Me.lblDateCreated.Location = New System.Drawing.Point(504, 33)
        Me.lblDateCreated.Name = "lblDateCreated"
        Me.lblDateCreated.Size = New System.Drawing.Size(146, 21)
        Me.lblDateCreated.TabIndex = 375
        '
        'statDateCreated
        '
        Me.statDateCreated.AutoEllipsis = True
        Me.statDateCreated.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statDateCreated.Location = New System.Drawing.Point(398, 35)
        Me.statDateCreated.Name = "statDateCreated"
        Me.statDateCreated.Size = New System.Drawing.Size(100, 20)
        Me.statDateCreated.TabIndex = 374
        Me.statDateCreated.Text = "Datum kreiranja:"
        '
        'btnListKorisnik
        '
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListKorisnik.Appearance = Appearance5
        Me.btnListKorisnik.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListKorisnik.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnListKorisnik.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListKorisnik.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListKorisnik.HotTrackAppearance = Appearance6
        Me.btnListKorisnik.Location = New System.Drawing.Point(348, 87)
        Me.btnListKorisnik.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListKorisnik.Name = "btnListKorisnik"
        Me.btnListKorisnik.ShowOutline = False
        Me.btnListKorisnik.Size = New System.Drawing.Size(26, 24)
        Me.btnListKorisnik.TabIndex = 2
        Me.btnListKorisnik.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListKorisnik.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnAddRemKreator
        '
        Me.btnAddRemKreator.AcceptsFocus = False
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.DarkGray
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnAddRemKreator.Appearance = Appearance7
        Me.btnAddRemKreator.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAddRemKreator.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnAddRemKreator.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAddRemKreator.HotTrackAppearance = Appearance8
        Me.btnAddRemKreator.ImageSize = New System.Drawing.Size(14, 14)
        Me.btnAddRemKreator.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAddRemKreator.Location = New System.Drawing.Point(350, 293)
        Me.btnAddRemKreator.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAddRemKreator.Name = "btnAddRemKreator"
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAddRemKreator.PressedAppearance = Appearance9
        Me.btnAddRemKreator.Size = New System.Drawing.Size(25, 24)
        Me.btnAddRemKreator.TabIndex = 9
        Me.btnAddRemKreator.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAddRemKreator.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(7, 295)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 22)
        Me.Label2.TabIndex = 371
        Me.Label2.Text = "Podsjetnik:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContact
        '
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblContact.Appearance = Appearance10
        Me.lblContact.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lblContact.Location = New System.Drawing.Point(127, 140)
        Me.lblContact.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(217, 23)
        Me.lblContact.TabIndex = 368
        '
        'lblCompany
        '
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblCompany.Appearance = Appearance11
        Me.lblCompany.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lblCompany.Location = New System.Drawing.Point(127, 114)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(217, 23)
        Me.lblCompany.TabIndex = 367
        '
        'btnListContacts
        '
        Appearance12.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        Appearance12.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListContacts.Appearance = Appearance12
        Me.btnListContacts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListContacts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnListContacts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListContacts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListContacts.HotTrackAppearance = Appearance13
        Me.btnListContacts.Location = New System.Drawing.Point(348, 139)
        Me.btnListContacts.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListContacts.Name = "btnListContacts"
        Me.btnListContacts.ShowOutline = False
        Me.btnListContacts.Size = New System.Drawing.Size(26, 24)
        Me.btnListContacts.TabIndex = 4
        Me.btnListContacts.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListComp
        '
        Appearance14.Image = CType(resources.GetObject("Appearance14.Image"), Object)
        Appearance14.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListComp.Appearance = Appearance14
        Me.btnListComp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListComp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnListComp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListComp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListComp.HotTrackAppearance = Appearance15
        Me.btnListComp.Location = New System.Drawing.Point(348, 114)
        Me.btnListComp.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListComp.Name = "btnListComp"
        Me.btnListComp.ShowOutline = False
        Me.btnListComp.Size = New System.Drawing.Size(26, 24)
        Me.btnListComp.TabIndex = 3
        Me.btnListComp.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListComp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblNote
        '
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblNote.Appearance = Appearance16
        Me.lblNote.Location = New System.Drawing.Point(127, 166)
        Me.lblNote.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(248, 23)
        Me.lblNote.TabIndex = 364
        '
        'lbl_KorDodjeljen
        '
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lbl_KorDodjeljen.Appearance = Appearance17
        Me.lbl_KorDodjeljen.Location = New System.Drawing.Point(127, 88)
        Me.lbl_KorDodjeljen.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lbl_KorDodjeljen.Name = "lbl_KorDodjeljen"
        Me.lbl_KorDodjeljen.Size = New System.Drawing.Size(217, 23)
        Me.lbl_KorDodjeljen.TabIndex = 363
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(127, 36)
        Me.txtLocation.MaxLength = 100
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(249, 23)
        Me.txtLocation.TabIndex = 1
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(127, 12)
        Me.txtSubject.MaxLength = 100
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(249, 23)
        Me.txtSubject.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(6, 164)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 22)
        Me.Label3.TabIndex = 317
        Me.Label3.Text = "Korespondencija:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.AutoEllipsis = True
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(7, 89)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(115, 22)
        Me.Label35.TabIndex = 320
        Me.Label35.Text = "Korisnik:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoEllipsis = True
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(7, 138)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(115, 22)
        Me.Label8.TabIndex = 301
        Me.Label8.Text = "Kontakt:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoEllipsis = True
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(7, 113)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(115, 22)
        Me.Label9.TabIndex = 304
        Me.Label9.Text = "Firma:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tt_INFO
        '
        Me.tt_INFO.IsBalloon = True
        Me.tt_INFO.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnCancel)
        Me.pan2.Controls.Add(Me.btnSave)
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Controls.Add(Me.btnEdit)
        Me.pan2.Location = New System.Drawing.Point(5, 475)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(658, 45)
        Me.pan2.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance18.Image = CType(resources.GetObject("Appearance18.Image"), Object)
        Appearance18.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnCancel.Appearance = Appearance18
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance19
        Me.btnCancel.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnCancel.Location = New System.Drawing.Point(559, 8)
        Me.btnCancel.Name = "btnCancel"
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.PressedAppearance = Appearance20
        Me.btnCancel.Size = New System.Drawing.Size(94, 30)
        Me.btnCancel.TabIndex = 37
        Me.btnCancel.Text = "&Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.Image = My.Resources.Resources.BTN_SAVE
        Appearance21.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnSave.Appearance = Appearance21
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.HotTrackAppearance = Appearance22
        Me.btnSave.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSave.Location = New System.Drawing.Point(459, 8)
        Me.btnSave.Name = "btnSave"
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.PressedAppearance = Appearance23
        Me.btnSave.Size = New System.Drawing.Size(94, 30)
        Me.btnSave.TabIndex = 35
        Me.btnSave.Text = "&Spremi"
        Me.btnSave.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance24.Image = My.Resources.Resources.BTN_EXIT
        Me.btnClose.Appearance = Appearance24
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = Appearance25
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(559, 8)
        Me.btnClose.Name = "btnClose"
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = Appearance26
        Me.btnClose.Size = New System.Drawing.Size(94, 30)
        Me.btnClose.TabIndex = 36
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance27.Image = My.Resources.Resources.BTN_EDIT
        Appearance27.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnEdit.Appearance = Appearance27
        Me.btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEdit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEdit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.HotTrackAppearance = Appearance28
        Me.btnEdit.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnEdit.Location = New System.Drawing.Point(459, 8)
        Me.btnEdit.Name = "btnEdit"
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.PressedAppearance = Appearance29
        Me.btnEdit.Size = New System.Drawing.Size(94, 30)
        Me.btnEdit.TabIndex = 38
        Me.btnEdit.Text = "&Izmijeni"
        Me.btnEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnEdit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_UI_Item
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(667, 525)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.pan1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_UI_Item"
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Događaj"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        CType(Me.txtBody, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubject, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtEndTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtStartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbAlldayEvent As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PonistiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tt_INFO As System.Windows.Forms.ToolTip
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtLocation As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtSubject As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblNote As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_KorDodjeljen As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblContact As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCompany As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListContacts As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListComp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAddRemKreator As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnListKorisnik As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents lblUserCreated As System.Windows.Forms.Label
    Friend WithEvents statUserCreated As System.Windows.Forms.Label
    Friend WithEvents lblDateCreated As System.Windows.Forms.Label
    Friend WithEvents statDateCreated As System.Windows.Forms.Label
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnEdit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtBody As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblReminder As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListKalendarTip As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblKalendarTip As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
