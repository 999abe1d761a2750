<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CAMP_Campaign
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblNaziv = New System.Windows.Forms.Label()
        Me.txtNaziv = New System.Windows.Forms.TextBox()
        Me.lblOpis = New System.Windows.Forms.Label()
        Me.txtOpis = New System.Windows.Forms.TextBox()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.dtpStart = New System.Windows.Forms.DateTimePicker()
        Me.lblEnd = New System.Windows.Forms.Label()
        Me.dtpEnd = New System.Windows.Forms.DateTimePicker()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.cmbUser = New System.Windows.Forms.ComboBox()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.pnlItems = New System.Windows.Forms.Panel()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.btnAddCompanies = New System.Windows.Forms.Button()
        Me.btnAddContacts = New System.Windows.Forms.Button()
        Me.btnAddGroup = New System.Windows.Forms.Button()
        Me.btnRemoveItem = New System.Windows.Forms.Button()
        Me.cmbStatus = New System.Windows.Forms.ComboBox()
        Me.btnSetStatus = New System.Windows.Forms.Button()
        Me.btnHistory = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnPrintTotal = New System.Windows.Forms.Button()
        Me.pnlUsers = New System.Windows.Forms.Panel()
        Me.grdUsers = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.cmbNewUser = New System.Windows.Forms.ComboBox()
        Me.chkCanAdministrate = New System.Windows.Forms.CheckBox()
        Me.btnAddUser = New System.Windows.Forms.Button()
        Me.btnRemoveUser = New System.Windows.Forms.Button()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Size = New System.Drawing.Size(900, 40)
        Me.lblTitle.Text = "Kampanja"
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(21, 29, 41)
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Controls.Add(Me.lblTitle)
        '
        'lblNaziv
        '
        Me.lblNaziv.Name = "lblNaziv"
        Me.lblNaziv.Location = New System.Drawing.Point(12, 52)
        Me.lblNaziv.Size = New System.Drawing.Size(100, 20)
        Me.lblNaziv.Text = "Naziv:"
        Me.Controls.Add(Me.lblNaziv)
        '
        'txtNaziv
        '
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.Location = New System.Drawing.Point(120, 50)
        Me.txtNaziv.Size = New System.Drawing.Size(400, 22)
        Me.Controls.Add(Me.txtNaziv)
        '
        'lblOpis
        '
        Me.lblOpis.Name = "lblOpis"
        Me.lblOpis.Location = New System.Drawing.Point(12, 80)
        Me.lblOpis.Size = New System.Drawing.Size(100, 20)
        Me.lblOpis.Text = "Opis:"
        Me.Controls.Add(Me.lblOpis)
        '
        'txtOpis
        '
        Me.txtOpis.Name = "txtOpis"
        Me.txtOpis.Location = New System.Drawing.Point(120, 78)
        Me.txtOpis.Size = New System.Drawing.Size(400, 60)
        Me.txtOpis.Multiline = True
        Me.Controls.Add(Me.txtOpis)
        '
        'lblStart
        '
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Location = New System.Drawing.Point(540, 52)
        Me.lblStart.Size = New System.Drawing.Size(90, 20)
        Me.lblStart.Text = "Početak:"
        Me.Controls.Add(Me.lblStart)
        '
        'dtpStart
        '
        Me.dtpStart.Name = "dtpStart"
        Me.dtpStart.Location = New System.Drawing.Point(640, 50)
        Me.dtpStart.Size = New System.Drawing.Size(130, 22)
        Me.dtpStart.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Controls.Add(Me.dtpStart)
        '
        'lblEnd
        '
        Me.lblEnd.Name = "lblEnd"
        Me.lblEnd.Location = New System.Drawing.Point(540, 80)
        Me.lblEnd.Size = New System.Drawing.Size(90, 20)
        Me.lblEnd.Text = "Završetak:"
        Me.Controls.Add(Me.lblEnd)
        '
        'dtpEnd
        '
        Me.dtpEnd.Name = "dtpEnd"
        Me.dtpEnd.Location = New System.Drawing.Point(640, 78)
        Me.dtpEnd.Size = New System.Drawing.Size(130, 22)
        Me.dtpEnd.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Controls.Add(Me.dtpEnd)
        '
        'lblUser
        '
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Location = New System.Drawing.Point(540, 108)
        Me.lblUser.Size = New System.Drawing.Size(90, 20)
        Me.lblUser.Text = "Odgovoran:"
        Me.Controls.Add(Me.lblUser)
        '
        'cmbUser
        '
        Me.cmbUser.Name = "cmbUser"
        Me.cmbUser.Location = New System.Drawing.Point(640, 106)
        Me.cmbUser.Size = New System.Drawing.Size(200, 22)
        Me.cmbUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(Me.cmbUser)
        '
        'chkActive
        '
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Location = New System.Drawing.Point(120, 144)
        Me.chkActive.Size = New System.Drawing.Size(120, 22)
        Me.chkActive.Text = "Aktivna"
        Me.Controls.Add(Me.chkActive)
        '
        'btnSave
        '
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Location = New System.Drawing.Point(640, 140)
        Me.btnSave.Size = New System.Drawing.Size(100, 28)
        Me.btnSave.Text = "Spremi"
        Me.Controls.Add(Me.btnSave)
        '
        'btnClose
        '
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Location = New System.Drawing.Point(750, 140)
        Me.btnClose.Size = New System.Drawing.Size(100, 28)
        Me.btnClose.Text = "Zatvori"
        Me.Controls.Add(Me.btnClose)
        '
        'pnlItems
        '
        Me.pnlItems.Name = "pnlItems"
        Me.pnlItems.Location = New System.Drawing.Point(0, 176)
        Me.pnlItems.Size = New System.Drawing.Size(900, 300)
        Me.Controls.Add(Me.pnlItems)
        '
        'grdItems
        '
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Location = New System.Drawing.Point(8, 4)
        Me.grdItems.Size = New System.Drawing.Size(740, 290)
        Me.grdItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlItems.Controls.Add(Me.grdItems)
        '
        'lblCount
        '
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Location = New System.Drawing.Point(756, 4)
        Me.lblCount.Size = New System.Drawing.Size(130, 20)
        Me.lblCount.Text = "0"
        Me.pnlItems.Controls.Add(Me.lblCount)
        '
        'btnAddCompanies
        '
        Me.btnAddCompanies.Name = "btnAddCompanies"
        Me.btnAddCompanies.Location = New System.Drawing.Point(756, 28)
        Me.btnAddCompanies.Size = New System.Drawing.Size(136, 26)
        Me.btnAddCompanies.Text = "Dodaj firme"
        Me.pnlItems.Controls.Add(Me.btnAddCompanies)
        '
        'btnAddContacts
        '
        Me.btnAddContacts.Name = "btnAddContacts"
        Me.btnAddContacts.Location = New System.Drawing.Point(756, 58)
        Me.btnAddContacts.Size = New System.Drawing.Size(136, 26)
        Me.btnAddContacts.Text = "Dodaj kontakte"
        Me.pnlItems.Controls.Add(Me.btnAddContacts)
        '
        'btnAddGroup
        '
        Me.btnAddGroup.Name = "btnAddGroup"
        Me.btnAddGroup.Location = New System.Drawing.Point(756, 88)
        Me.btnAddGroup.Size = New System.Drawing.Size(136, 26)
        Me.btnAddGroup.Text = "Dodaj grupu"
        Me.pnlItems.Controls.Add(Me.btnAddGroup)
        '
        'btnRemoveItem
        '
        Me.btnRemoveItem.Name = "btnRemoveItem"
        Me.btnRemoveItem.Location = New System.Drawing.Point(756, 118)
        Me.btnRemoveItem.Size = New System.Drawing.Size(136, 26)
        Me.btnRemoveItem.Text = "Ukloni stavku"
        Me.pnlItems.Controls.Add(Me.btnRemoveItem)
        '
        'cmbStatus
        '
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Location = New System.Drawing.Point(756, 152)
        Me.cmbStatus.Size = New System.Drawing.Size(136, 22)
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.pnlItems.Controls.Add(Me.cmbStatus)
        '
        'btnSetStatus
        '
        Me.btnSetStatus.Name = "btnSetStatus"
        Me.btnSetStatus.Location = New System.Drawing.Point(756, 178)
        Me.btnSetStatus.Size = New System.Drawing.Size(136, 26)
        Me.btnSetStatus.Text = "Postavi status"
        Me.pnlItems.Controls.Add(Me.btnSetStatus)
        '
        'btnHistory
        '
        Me.btnHistory.Name = "btnHistory"
        Me.btnHistory.Location = New System.Drawing.Point(756, 208)
        Me.btnHistory.Size = New System.Drawing.Size(136, 26)
        Me.btnHistory.Text = "Povijest"
        Me.pnlItems.Controls.Add(Me.btnHistory)
        '
        'btnPrint
        '
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Location = New System.Drawing.Point(756, 238)
        Me.btnPrint.Size = New System.Drawing.Size(136, 26)
        Me.btnPrint.Text = "Ispis po stavkama"
        Me.pnlItems.Controls.Add(Me.btnPrint)
        '
        'btnPrintTotal
        '
        Me.btnPrintTotal.Name = "btnPrintTotal"
        Me.btnPrintTotal.Location = New System.Drawing.Point(756, 268)
        Me.btnPrintTotal.Size = New System.Drawing.Size(136, 26)
        Me.btnPrintTotal.Text = "Ispis ukupno"
        Me.pnlItems.Controls.Add(Me.btnPrintTotal)
        '
        'pnlUsers
        '
        Me.pnlUsers.Name = "pnlUsers"
        Me.pnlUsers.Location = New System.Drawing.Point(0, 480)
        Me.pnlUsers.Size = New System.Drawing.Size(900, 150)
        Me.Controls.Add(Me.pnlUsers)
        '
        'grdUsers
        '
        Me.grdUsers.Name = "grdUsers"
        Me.grdUsers.Location = New System.Drawing.Point(8, 4)
        Me.grdUsers.Size = New System.Drawing.Size(400, 140)
        Me.grdUsers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlUsers.Controls.Add(Me.grdUsers)
        '
        'cmbNewUser
        '
        Me.cmbNewUser.Name = "cmbNewUser"
        Me.cmbNewUser.Location = New System.Drawing.Point(420, 4)
        Me.cmbNewUser.Size = New System.Drawing.Size(200, 22)
        Me.cmbNewUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.pnlUsers.Controls.Add(Me.cmbNewUser)
        '
        'chkCanAdministrate
        '
        Me.chkCanAdministrate.Name = "chkCanAdministrate"
        Me.chkCanAdministrate.Location = New System.Drawing.Point(420, 32)
        Me.chkCanAdministrate.Size = New System.Drawing.Size(200, 22)
        Me.chkCanAdministrate.Text = "Može administrirati"
        Me.pnlUsers.Controls.Add(Me.chkCanAdministrate)
        '
        'btnAddUser
        '
        Me.btnAddUser.Name = "btnAddUser"
        Me.btnAddUser.Location = New System.Drawing.Point(420, 60)
        Me.btnAddUser.Size = New System.Drawing.Size(136, 26)
        Me.btnAddUser.Text = "Dodaj korisnika"
        Me.pnlUsers.Controls.Add(Me.btnAddUser)
        '
        'btnRemoveUser
        '
        Me.btnRemoveUser.Name = "btnRemoveUser"
        Me.btnRemoveUser.Location = New System.Drawing.Point(420, 90)
        Me.btnRemoveUser.Size = New System.Drawing.Size(136, 26)
        Me.btnRemoveUser.Text = "Ukloni korisnika"
        Me.pnlUsers.Controls.Add(Me.btnRemoveUser)
        '
        'frm_CAMP_Campaign
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 640)
        Me.KeyPreview = True
        Me.Name = "frm_CAMP_Campaign"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kampanja"
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdUsers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents txtNaziv As System.Windows.Forms.TextBox
    Friend WithEvents lblOpis As System.Windows.Forms.Label
    Friend WithEvents txtOpis As System.Windows.Forms.TextBox
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents dtpStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblEnd As System.Windows.Forms.Label
    Friend WithEvents dtpEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents cmbUser As System.Windows.Forms.ComboBox
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents pnlItems As System.Windows.Forms.Panel
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents btnAddCompanies As System.Windows.Forms.Button
    Friend WithEvents btnAddContacts As System.Windows.Forms.Button
    Friend WithEvents btnAddGroup As System.Windows.Forms.Button
    Friend WithEvents btnRemoveItem As System.Windows.Forms.Button
    Friend WithEvents cmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents btnSetStatus As System.Windows.Forms.Button
    Friend WithEvents btnHistory As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnPrintTotal As System.Windows.Forms.Button
    Friend WithEvents pnlUsers As System.Windows.Forms.Panel
    Friend WithEvents grdUsers As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents cmbNewUser As System.Windows.Forms.ComboBox
    Friend WithEvents chkCanAdministrate As System.Windows.Forms.CheckBox
    Friend WithEvents btnAddUser As System.Windows.Forms.Button
    Friend WithEvents btnRemoveUser As System.Windows.Forms.Button
End Class
