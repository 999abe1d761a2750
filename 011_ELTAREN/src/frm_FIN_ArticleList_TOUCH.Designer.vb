<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_FIN_ArticleList_TOUCH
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.flpGroups = New System.Windows.Forms.FlowLayoutPanel()
        Me.flpArticles = New System.Windows.Forms.FlowLayoutPanel()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.neCount = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.lblLast = New System.Windows.Forms.Label()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'flpGroups
        '
        Me.flpGroups.AutoScroll = True
        Me.flpGroups.Dock = System.Windows.Forms.DockStyle.Left
        Me.flpGroups.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flpGroups.Name = "flpGroups"
        Me.flpGroups.Size = New System.Drawing.Size(190, 500)
        Me.flpGroups.WrapContents = False
        '
        'flpArticles
        '
        Me.flpArticles.AutoScroll = True
        Me.flpArticles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpArticles.Name = "flpArticles"
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.lblCount.Location = New System.Drawing.Point(10, 20)
        Me.lblCount.Text = "Količina:"
        '
        'neCount
        '
        Me.neCount.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.neCount.Location = New System.Drawing.Point(100, 14)
        Me.neCount.Name = "neCount"
        Me.neCount.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.neCount.Size = New System.Drawing.Size(110, 30)
        Me.neCount.TabIndex = 0
        '
        'lblLast
        '
        Me.lblLast.AutoSize = True
        Me.lblLast.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblLast.Location = New System.Drawing.Point(230, 20)
        Me.lblLast.Name = "lblLast"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.btnClose.Location = New System.Drawing.Point(770, 8)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(120, 44)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Zatvori"
        '
        'pan2
        '
        Me.pan2.Controls.Add(Me.lblCount)
        Me.pan2.Controls.Add(Me.neCount)
        Me.pan2.Controls.Add(Me.lblLast)
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(900, 60)
        '
        'frm_FIN_ArticleList_TOUCH
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.flpArticles)
        Me.Controls.Add(Me.flpGroups)
        Me.Controls.Add(Me.pan2)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.MinimizeBox = False
        Me.Name = "frm_FIN_ArticleList_TOUCH"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Artikli"
        Me.pan2.ResumeLayout(False)
        Me.pan2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents flpGroups As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents flpArticles As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents neCount As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents lblLast As System.Windows.Forms.Label
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class
