<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_FIS_NaplatniUredjaj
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
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton()
        Me.lbltxtOznaka = New System.Windows.Forms.Label()
        Me.txtOznaka = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtPoslovniProstor = New System.Windows.Forms.Label()
        Me.txtPoslovniProstor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtAutoPolog = New System.Windows.Forms.Label()
        Me.txtAutoPolog = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblchkActive = New System.Windows.Forms.Label()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.btnListaPP = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtOznaka
        '
        Me.lbltxtOznaka.AutoSize = True
        Me.lbltxtOznaka.Location = New System.Drawing.Point(10, 13)
        Me.lbltxtOznaka.Name = "lbltxtOznaka"
        Me.lbltxtOznaka.Text = "Oznaka uređaja"
        Me.txtOznaka.Location = New System.Drawing.Point(170, 10)
        Me.txtOznaka.Name = "txtOznaka"
        Me.txtOznaka.Size = New System.Drawing.Size(240, 22)
        Me.txtOznaka.TabIndex = 0
        '
        'txtPoslovniProstor
        '
        Me.lbltxtPoslovniProstor.AutoSize = True
        Me.lbltxtPoslovniProstor.Location = New System.Drawing.Point(10, 41)
        Me.lbltxtPoslovniProstor.Name = "lbltxtPoslovniProstor"
        Me.lbltxtPoslovniProstor.Text = "Poslovni prostor"
        Me.txtPoslovniProstor.Location = New System.Drawing.Point(170, 38)
        Me.txtPoslovniProstor.Name = "txtPoslovniProstor"
        Me.txtPoslovniProstor.Size = New System.Drawing.Size(240, 22)
        Me.txtPoslovniProstor.TabIndex = 1
        '
        'txtAutoPolog
        '
        Me.lbltxtAutoPolog.AutoSize = True
        Me.lbltxtAutoPolog.Location = New System.Drawing.Point(10, 69)
        Me.lbltxtAutoPolog.Name = "lbltxtAutoPolog"
        Me.lbltxtAutoPolog.Text = "Automatski polog"
        Me.txtAutoPolog.Location = New System.Drawing.Point(170, 66)
        Me.txtAutoPolog.Name = "txtAutoPolog"
        Me.txtAutoPolog.Size = New System.Drawing.Size(240, 22)
        Me.txtAutoPolog.TabIndex = 2
        '
        'chkActive
        '
        Me.lblchkActive.AutoSize = True
        Me.lblchkActive.Location = New System.Drawing.Point(10, 97)
        Me.lblchkActive.Name = "lblchkActive"
        Me.lblchkActive.Text = "Aktivan"
        Me.chkActive.Location = New System.Drawing.Point(170, 94)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(110, 22)
        Me.chkActive.TabIndex = 3
        Me.chkActive.Text = ""
        Me.txtPoslovniProstor.ReadOnly = True
        Me.txtPoslovniProstor.Size = New System.Drawing.Size(200, 22)
        '
        'btnListaPP
        '
        Me.btnListaPP.Location = New System.Drawing.Point(376, 37)
        Me.btnListaPP.Name = "btnListaPP"
        Me.btnListaPP.Size = New System.Drawing.Size(34, 22)
        Me.btnListaPP.TabIndex = 10
        Me.btnListaPP.Text = "..."
        '
        'pan1
        '
        Me.pan1.Controls.Add(Me.btnListaPP)
        Me.pan1.Controls.Add(Me.lbltxtOznaka)
        Me.pan1.Controls.Add(Me.txtOznaka)
        Me.pan1.Controls.Add(Me.lbltxtPoslovniProstor)
        Me.pan1.Controls.Add(Me.txtPoslovniProstor)
        Me.pan1.Controls.Add(Me.lbltxtAutoPolog)
        Me.pan1.Controls.Add(Me.txtAutoPolog)
        Me.pan1.Controls.Add(Me.lblchkActive)
        Me.pan1.Controls.Add(Me.chkActive)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Name = "pan1"
        Me.pan1.TabIndex = 0
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(226, 8)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(94, 28)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "Snimi"
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCANCEL.Location = New System.Drawing.Point(326, 8)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(94, 28)
        Me.btnCANCEL.TabIndex = 1
        Me.btnCANCEL.Text = "Zatvori"
        '
        'pan2
        '
        Me.pan2.Controls.Add(Me.btnSave)
        Me.pan2.Controls.Add(Me.btnCANCEL)
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(430, 44)
        Me.pan2.TabIndex = 1
        '
        'frm_FIS_NaplatniUredjaj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCANCEL
        Me.ClientSize = New System.Drawing.Size(430, 182)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_FIS_NaplatniUredjaj"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Naplatni uređaj"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnListaPP As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbltxtOznaka As System.Windows.Forms.Label
    Friend WithEvents txtOznaka As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtPoslovniProstor As System.Windows.Forms.Label
    Friend WithEvents txtPoslovniProstor As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtAutoPolog As System.Windows.Forms.Label
    Friend WithEvents txtAutoPolog As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblchkActive As System.Windows.Forms.Label
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
End Class
