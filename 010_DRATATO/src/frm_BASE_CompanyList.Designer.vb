<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_BASE_CompanyList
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
        Me.components = New System.ComponentModel.Container()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.txtFind = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.cbSelectAll = New System.Windows.Forms.CheckBox()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pan3 = New System.Windows.Forms.Panel()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.pnlUpdate = New System.Windows.Forms.Panel()
        Me.btnChose = New Infragistics.Win.Misc.UltraButton()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnADD = New Infragistics.Win.Misc.UltraButton()
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton()
        Me.btnRefresh = New Infragistics.Win.Misc.UltraButton()
        CType(Me.txtFind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.pan3.SuspendLayout()
        Me.pnlUpdate.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(21, 29, 41)
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblTitle.Size = New System.Drawing.Size(800, 40)
        Me.lblTitle.Text = "Partneri"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pan1: search box, count and the grid
        '
        Me.pan1.Controls.Add(Me.grdItems)
        Me.pan1.Controls.Add(Me.cbSelectAll)
        Me.pan1.Controls.Add(Me.lblCount)
        Me.pan1.Controls.Add(Me.txtFind)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Name = "pan1"
        Me.txtFind.Location = New System.Drawing.Point(5, 8)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(300, 22)
        Me.txtFind.TabIndex = 0
        Me.lblCount.Location = New System.Drawing.Point(312, 10)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(80, 20)
        Me.cbSelectAll.Location = New System.Drawing.Point(400, 8)
        Me.cbSelectAll.Name = "cbSelectAll"
        Me.cbSelectAll.Size = New System.Drawing.Size(120, 22)
        Me.cbSelectAll.Text = "Označi sve"
        Me.grdItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdItems.Location = New System.Drawing.Point(5, 36)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Size = New System.Drawing.Size(682, 334)
        Me.grdItems.TabIndex = 1
        '
        'pan3: list actions on the right
        '
        Me.pan3.Dock = System.Windows.Forms.DockStyle.Right
        Me.pan3.Name = "pan3"
        Me.pan3.Size = New System.Drawing.Size(108, 380)
        Me.btnADD.Location = New System.Drawing.Point(4, 8)
        Me.btnADD.Name = "btnADD"
        Me.btnADD.Size = New System.Drawing.Size(100, 28)
        Me.btnADD.Text = "Novi"
        Me.pan3.Controls.Add(Me.btnADD)
        Me.btnDetail.Location = New System.Drawing.Point(4, 42)
        Me.btnDetail.Name = "btnDetail"
        Me.btnDetail.Size = New System.Drawing.Size(100, 28)
        Me.btnDetail.Text = "Detalji"
        Me.pan3.Controls.Add(Me.btnDetail)
        Me.btnRefresh.Location = New System.Drawing.Point(4, 76)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(100, 28)
        Me.btnRefresh.Text = "Osvježi"
        Me.pan3.Controls.Add(Me.btnRefresh)
        '
        'pan2: choose / cancel (choose mode); pnlUpdate: close (list mode)
        '
        Me.pan2.Controls.Add(Me.btnChose)
        Me.pan2.Controls.Add(Me.btnCancel)
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Right
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(212, 44)
        Me.btnChose.Location = New System.Drawing.Point(6, 8)
        Me.btnChose.Name = "btnChose"
        Me.btnChose.Size = New System.Drawing.Size(96, 28)
        Me.btnChose.Text = "Odaberi"
        Me.btnCancel.Location = New System.Drawing.Point(108, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 28)
        Me.btnCancel.Text = "Odustani"
        Me.pnlUpdate.Controls.Add(Me.pan2)
        Me.pnlUpdate.Controls.Add(Me.btnClose)
        Me.pnlUpdate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlUpdate.Name = "pnlUpdate"
        Me.pnlUpdate.Size = New System.Drawing.Size(800, 44)
        Me.btnClose.Location = New System.Drawing.Point(6, 8)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 28)
        Me.btnClose.Text = "Zatvori"
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan3)
        Me.Controls.Add(Me.pnlUpdate)
        Me.Controls.Add(Me.lblTitle)
        Me.Text = "Partneri"
        CType(Me.txtFind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan1.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.pan3.ResumeLayout(False)
        Me.pnlUpdate.ResumeLayout(False)
        '
        'frm_BASE_CompanyList
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 464)
        Me.KeyPreview = True
        Me.Name = "frm_BASE_CompanyList"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents pan3 As System.Windows.Forms.Panel
    Friend WithEvents pnlUpdate As System.Windows.Forms.Panel
    Friend WithEvents txtFind As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents cbSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents btnChose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents btnADD As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDetail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRefresh As Infragistics.Win.Misc.UltraButton
End Class
