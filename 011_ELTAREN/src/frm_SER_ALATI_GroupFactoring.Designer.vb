<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_SER_ALATI_GroupFactoring
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton()
        Me.txtPartner = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtPartner = New System.Windows.Forms.Label()
        Me.btnListPartner = New Infragistics.Win.Misc.UltraButton()
        Me.dtOd = New System.Windows.Forms.DateTimePicker()
        Me.lbldtOd = New System.Windows.Forms.Label()
        Me.dtDo = New System.Windows.Forms.DateTimePicker()
        Me.lbldtDo = New System.Windows.Forms.Label()
        Me.btnRefresh = New Infragistics.Win.Misc.UltraButton()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        Me.lbltxtPartner.AutoSize = True
        Me.lbltxtPartner.Location = New System.Drawing.Point(10, 13)
        Me.lbltxtPartner.Name = "lbltxtPartner"
        Me.lbltxtPartner.Text = "Partner"
        Me.txtPartner.Location = New System.Drawing.Point(170, 10)
        Me.txtPartner.Name = "txtPartner"
        Me.txtPartner.Size = New System.Drawing.Size(260, 22)
        Me.txtPartner.ReadOnly = True
        Me.btnListPartner.Location = New System.Drawing.Point(436, 10)
        Me.btnListPartner.Name = "btnListPartner"
        Me.btnListPartner.Size = New System.Drawing.Size(34, 22)
        Me.btnListPartner.Text = "..."
        Me.lbldtOd.AutoSize = True
        Me.lbldtOd.Location = New System.Drawing.Point(10, 41)
        Me.lbldtOd.Name = "lbldtOd"
        Me.lbldtOd.Text = "Od datuma"
        Me.dtOd.Location = New System.Drawing.Point(170, 38)
        Me.dtOd.Name = "dtOd"
        Me.dtOd.Size = New System.Drawing.Size(300, 22)
        Me.dtOd.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.lbldtDo.AutoSize = True
        Me.lbldtDo.Location = New System.Drawing.Point(10, 69)
        Me.lbldtDo.Name = "lbldtDo"
        Me.lbldtDo.Text = "Do datuma"
        Me.dtDo.Location = New System.Drawing.Point(170, 66)
        Me.dtDo.Name = "dtDo"
        Me.dtDo.Size = New System.Drawing.Size(300, 22)
        Me.dtDo.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.btnRefresh.Location = New System.Drawing.Point(10, 8)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(110, 28)
        Me.btnRefresh.Text = "Osvježi"
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.Name = "grdItems"
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pan1.Size = New System.Drawing.Size(760, 98)
        Me.pan1.Name = "pan1"
        Me.pan1.Controls.Add(Me.lbltxtPartner)
        Me.pan1.Controls.Add(Me.txtPartner)
        Me.pan1.Controls.Add(Me.btnListPartner)
        Me.pan1.Controls.Add(Me.lbldtOd)
        Me.pan1.Controls.Add(Me.dtOd)
        Me.pan1.Controls.Add(Me.lbldtDo)
        Me.pan1.Controls.Add(Me.dtDo)
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(560, 8)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(94, 28)
        Me.btnSave.Text = "Fakturiraj"
        Me.btnCANCEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCANCEL.Location = New System.Drawing.Point(660, 8)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(94, 28)
        Me.btnCANCEL.Text = "Zatvori"
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan2.Size = New System.Drawing.Size(760, 44)
        Me.pan2.Name = "pan2"
        Me.pan2.Controls.Add(Me.btnRefresh)
        Me.pan2.Controls.Add(Me.btnSave)
        Me.pan2.Controls.Add(Me.btnCANCEL)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCANCEL
        Me.ClientSize = New System.Drawing.Size(760, 522)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_SER_ALATI_GroupFactoring"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fakturiranje više naloga odjednom"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtPartner As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtPartner As System.Windows.Forms.Label
    Friend WithEvents btnListPartner As Infragistics.Win.Misc.UltraButton
    Friend WithEvents dtOd As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbldtOd As System.Windows.Forms.Label
    Friend WithEvents dtDo As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbldtDo As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
End Class
