<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CAMP_CampaignsList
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
        Me.cmbIndex = New System.Windows.Forms.ComboBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnChose = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.grdStavke, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Size = New System.Drawing.Size(800, 40)
        Me.lblTitle.Text = "Kampanje"
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(21, 29, 41)
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Controls.Add(Me.lblTitle)
        '
        'cmbIndex
        '
        Me.cmbIndex.Name = "cmbIndex"
        Me.cmbIndex.Location = New System.Drawing.Point(8, 48)
        Me.cmbIndex.Size = New System.Drawing.Size(160, 22)
        Me.cmbIndex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(Me.cmbIndex)
        '
        'btnRefresh
        '
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Location = New System.Drawing.Point(176, 46)
        Me.btnRefresh.Size = New System.Drawing.Size(100, 26)
        Me.btnRefresh.Text = "Osvježi"
        Me.Controls.Add(Me.btnRefresh)
        '
        'lblCount
        '
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Location = New System.Drawing.Point(290, 50)
        Me.lblCount.Size = New System.Drawing.Size(80, 20)
        Me.lblCount.Text = "0"
        Me.Controls.Add(Me.lblCount)
        '
        'grdStavke
        '
        Me.grdStavke.Name = "grdStavke"
        Me.grdStavke.Location = New System.Drawing.Point(8, 80)
        Me.grdStavke.Size = New System.Drawing.Size(670, 360)
        Me.grdStavke.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Controls.Add(Me.grdStavke)
        '
        'btnNew
        '
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Location = New System.Drawing.Point(688, 80)
        Me.btnNew.Size = New System.Drawing.Size(104, 28)
        Me.btnNew.Text = "Nova"
        Me.btnNew.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.Controls.Add(Me.btnNew)
        '
        'btnOpen
        '
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Location = New System.Drawing.Point(688, 114)
        Me.btnOpen.Size = New System.Drawing.Size(104, 28)
        Me.btnOpen.Text = "Otvori"
        Me.btnOpen.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.Controls.Add(Me.btnOpen)
        '
        'btnDelete
        '
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Location = New System.Drawing.Point(688, 148)
        Me.btnDelete.Size = New System.Drawing.Size(104, 28)
        Me.btnDelete.Text = "Izbriši"
        Me.btnDelete.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.Controls.Add(Me.btnDelete)
        '
        'btnChose
        '
        Me.btnChose.Name = "btnChose"
        Me.btnChose.Location = New System.Drawing.Point(484, 450)
        Me.btnChose.Size = New System.Drawing.Size(96, 28)
        Me.btnChose.Text = "Odaberi"
        Me.btnChose.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.Controls.Add(Me.btnChose)
        '
        'btnCancel
        '
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Location = New System.Drawing.Point(586, 450)
        Me.btnCancel.Size = New System.Drawing.Size(96, 28)
        Me.btnCancel.Text = "Odustani"
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.Controls.Add(Me.btnCancel)
        '
        'btnClose
        '
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Location = New System.Drawing.Point(688, 450)
        Me.btnClose.Size = New System.Drawing.Size(104, 28)
        Me.btnClose.Text = "Zatvori"
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.Controls.Add(Me.btnClose)
        '
        'frm_CAMP_CampaignsList
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 486)
        Me.KeyPreview = True
        Me.Name = "frm_CAMP_CampaignsList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kampanje"
        CType(Me.grdStavke, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents cmbIndex As System.Windows.Forms.ComboBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents grdStavke As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnChose As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
