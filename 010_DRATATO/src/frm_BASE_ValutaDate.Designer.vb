<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_BASE_ValutaDate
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
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblTecaj = New System.Windows.Forms.Label()
        Me.neTecaj = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(12, 16)
        Me.lblDate.Name = "lblDate"
        '
        'lblTecaj
        '
        Me.lblTecaj.AutoSize = True
        Me.lblTecaj.Location = New System.Drawing.Point(12, 50)
        Me.lblTecaj.Text = "Tečaj EUR:"
        '
        'neTecaj
        '
        Me.neTecaj.Location = New System.Drawing.Point(110, 46)
        Me.neTecaj.MaskInput = "nnnnn.nnnnnn"
        Me.neTecaj.Name = "neTecaj"
        Me.neTecaj.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.neTecaj.Size = New System.Drawing.Size(120, 22)
        Me.neTecaj.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(40, 86)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 28)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "Potvrdi"
        '
        'btnCANCEL
        '
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCANCEL.Location = New System.Drawing.Point(138, 86)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(94, 28)
        Me.btnCANCEL.TabIndex = 2
        Me.btnCANCEL.Text = "Odustani"
        '
        'pan1
        '
        Me.pan1.Controls.Add(Me.lblDate)
        Me.pan1.Controls.Add(Me.lblTecaj)
        Me.pan1.Controls.Add(Me.neTecaj)
        Me.pan1.Controls.Add(Me.btnOK)
        Me.pan1.Controls.Add(Me.btnCANCEL)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Name = "pan1"
        '
        'frm_BASE_ValutaDate
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCANCEL
        Me.ClientSize = New System.Drawing.Size(246, 124)
        Me.Controls.Add(Me.pan1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_BASE_ValutaDate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tečaj za ispis"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblTecaj As System.Windows.Forms.Label
    Friend WithEvents neTecaj As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
End Class
