<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CAMP_CampaignItemList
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
        Me.cbSelectAll = New System.Windows.Forms.CheckBox()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.grdCampaignContacts = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.btnHistory = New System.Windows.Forms.Button()
        Me.btnChose = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.grdCampaignContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Size = New System.Drawing.Size(800, 40)
        Me.lblTitle.Text = "Kampanja"
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(21, 29, 41)
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Controls.Add(Me.lblTitle)
        '
        'cbSelectAll
        '
        Me.cbSelectAll.Name = "cbSelectAll"
        Me.cbSelectAll.Location = New System.Drawing.Point(8, 48)
        Me.cbSelectAll.Size = New System.Drawing.Size(120, 22)
        Me.cbSelectAll.Text = "Označi sve"
        Me.Controls.Add(Me.cbSelectAll)
        '
        'lblCount
        '
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Location = New System.Drawing.Point(140, 50)
        Me.lblCount.Size = New System.Drawing.Size(80, 20)
        Me.lblCount.Text = "0"
        Me.Controls.Add(Me.lblCount)
        '
        'grdCampaignContacts
        '
        Me.grdCampaignContacts.Name = "grdCampaignContacts"
        Me.grdCampaignContacts.Location = New System.Drawing.Point(8, 76)
        Me.grdCampaignContacts.Size = New System.Drawing.Size(784, 364)
        Me.grdCampaignContacts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Controls.Add(Me.grdCampaignContacts)
        '
        'btnHistory
        '
        Me.btnHistory.Name = "btnHistory"
        Me.btnHistory.Location = New System.Drawing.Point(8, 450)
        Me.btnHistory.Size = New System.Drawing.Size(104, 28)
        Me.btnHistory.Text = "Povijest"
        Me.btnHistory.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Controls.Add(Me.btnHistory)
        '
        'btnChose
        '
        Me.btnChose.Name = "btnChose"
        Me.btnChose.Location = New System.Drawing.Point(586, 450)
        Me.btnChose.Size = New System.Drawing.Size(100, 28)
        Me.btnChose.Text = "Odaberi"
        Me.btnChose.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.Controls.Add(Me.btnChose)
        '
        'btnCancel
        '
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Location = New System.Drawing.Point(692, 450)
        Me.btnCancel.Size = New System.Drawing.Size(100, 28)
        Me.btnCancel.Text = "Odustani"
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.Controls.Add(Me.btnCancel)
        '
        'frm_CAMP_CampaignItemList
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 486)
        Me.KeyPreview = True
        Me.Name = "frm_CAMP_CampaignItemList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stavke kampanje"
        CType(Me.grdCampaignContacts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents cbSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents grdCampaignContacts As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnHistory As System.Windows.Forms.Button
    Friend WithEvents btnChose As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
