<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_FIN_PaymentTypeMulty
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
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblTotalCaption = New System.Windows.Forms.Label()
        Me.lblTotal = New Infragistics.Win.Misc.UltraLabel()
        Me.lblOstatakCaption = New System.Windows.Forms.Label()
        Me.lblOstatak = New Infragistics.Win.Misc.UltraLabel()
        Me.lblNP1 = New Infragistics.Win.Misc.UltraLabel()
        Me.btnNP1 = New Infragistics.Win.Misc.UltraButton()
        Me.neIznos1 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.lblRb1 = New System.Windows.Forms.Label()
        Me.lblNP2 = New Infragistics.Win.Misc.UltraLabel()
        Me.btnNP2 = New Infragistics.Win.Misc.UltraButton()
        Me.neIznos2 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.lblRb2 = New System.Windows.Forms.Label()
        Me.lblNP3 = New Infragistics.Win.Misc.UltraLabel()
        Me.btnNP3 = New Infragistics.Win.Misc.UltraButton()
        Me.neIznos3 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.lblRb3 = New System.Windows.Forms.Label()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(10, 14)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Text = "Način plaćanja / iznos"
        '
        'lblRb1
        '
        Me.lblRb1.AutoSize = True
        Me.lblRb1.Location = New System.Drawing.Point(10, 54)
        Me.lblRb1.Name = "lblRb1"
        Me.lblRb1.Text = "1."
        '
        'lblNP1
        '
        Me.lblNP1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblNP1.Location = New System.Drawing.Point(30, 50)
        Me.lblNP1.Name = "lblNP1"
        Me.lblNP1.Size = New System.Drawing.Size(200, 24)
        '
        'btnNP1
        '
        Me.btnNP1.Location = New System.Drawing.Point(234, 50)
        Me.btnNP1.Name = "btnNP1"
        Me.btnNP1.Size = New System.Drawing.Size(34, 24)
        Me.btnNP1.TabIndex = 1
        Me.btnNP1.Text = "..."
        '
        'neIznos1
        '
        Me.neIznos1.Location = New System.Drawing.Point(276, 50)
        Me.neIznos1.MaskInput = "-nnnnnnnnn.nn"
        Me.neIznos1.Name = "neIznos1"
        Me.neIznos1.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.neIznos1.Size = New System.Drawing.Size(110, 22)
        Me.neIznos1.TabIndex = 2
        '
        'lblRb2
        '
        Me.lblRb2.AutoSize = True
        Me.lblRb2.Location = New System.Drawing.Point(10, 88)
        Me.lblRb2.Name = "lblRb2"
        Me.lblRb2.Text = "2."
        '
        'lblNP2
        '
        Me.lblNP2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblNP2.Location = New System.Drawing.Point(30, 84)
        Me.lblNP2.Name = "lblNP2"
        Me.lblNP2.Size = New System.Drawing.Size(200, 24)
        '
        'btnNP2
        '
        Me.btnNP2.Location = New System.Drawing.Point(234, 84)
        Me.btnNP2.Name = "btnNP2"
        Me.btnNP2.Size = New System.Drawing.Size(34, 24)
        Me.btnNP2.TabIndex = 3
        Me.btnNP2.Text = "..."
        '
        'neIznos2
        '
        Me.neIznos2.Location = New System.Drawing.Point(276, 84)
        Me.neIznos2.MaskInput = "-nnnnnnnnn.nn"
        Me.neIznos2.Name = "neIznos2"
        Me.neIznos2.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.neIznos2.Size = New System.Drawing.Size(110, 22)
        Me.neIznos2.TabIndex = 4
        '
        'lblRb3
        '
        Me.lblRb3.AutoSize = True
        Me.lblRb3.Location = New System.Drawing.Point(10, 122)
        Me.lblRb3.Name = "lblRb3"
        Me.lblRb3.Text = "3."
        '
        'lblNP3
        '
        Me.lblNP3.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblNP3.Location = New System.Drawing.Point(30, 118)
        Me.lblNP3.Name = "lblNP3"
        Me.lblNP3.Size = New System.Drawing.Size(200, 24)
        '
        'btnNP3
        '
        Me.btnNP3.Location = New System.Drawing.Point(234, 118)
        Me.btnNP3.Name = "btnNP3"
        Me.btnNP3.Size = New System.Drawing.Size(34, 24)
        Me.btnNP3.TabIndex = 5
        Me.btnNP3.Text = "..."
        '
        'neIznos3
        '
        Me.neIznos3.Location = New System.Drawing.Point(276, 118)
        Me.neIznos3.MaskInput = "-nnnnnnnnn.nn"
        Me.neIznos3.Name = "neIznos3"
        Me.neIznos3.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.neIznos3.Size = New System.Drawing.Size(110, 22)
        Me.neIznos3.TabIndex = 6
        '
        'lblTotalCaption
        '
        Me.lblTotalCaption.AutoSize = True
        Me.lblTotalCaption.Location = New System.Drawing.Point(170, 160)
        Me.lblTotalCaption.Name = "lblTotalCaption"
        Me.lblTotalCaption.Text = "Ukupno za platiti:"
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(276, 158)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(110, 22)
        '
        'lblOstatakCaption
        '
        Me.lblOstatakCaption.AutoSize = True
        Me.lblOstatakCaption.Location = New System.Drawing.Point(170, 188)
        Me.lblOstatakCaption.Name = "lblOstatakCaption"
        Me.lblOstatakCaption.Text = "Neraspoređeno:"
        '
        'lblOstatak
        '
        Me.lblOstatak.Location = New System.Drawing.Point(276, 186)
        Me.lblOstatak.Name = "lblOstatak"
        Me.lblOstatak.Size = New System.Drawing.Size(110, 22)
        '
        'pan1
        '
        Me.pan1.Controls.Add(Me.lblTitle)
        Me.pan1.Controls.Add(Me.lblRb1)
        Me.pan1.Controls.Add(Me.lblNP1)
        Me.pan1.Controls.Add(Me.btnNP1)
        Me.pan1.Controls.Add(Me.neIznos1)
        Me.pan1.Controls.Add(Me.lblRb2)
        Me.pan1.Controls.Add(Me.lblNP2)
        Me.pan1.Controls.Add(Me.btnNP2)
        Me.pan1.Controls.Add(Me.neIznos2)
        Me.pan1.Controls.Add(Me.lblRb3)
        Me.pan1.Controls.Add(Me.lblNP3)
        Me.pan1.Controls.Add(Me.btnNP3)
        Me.pan1.Controls.Add(Me.neIznos3)
        Me.pan1.Controls.Add(Me.lblTotalCaption)
        Me.pan1.Controls.Add(Me.lblTotal)
        Me.pan1.Controls.Add(Me.lblOstatakCaption)
        Me.pan1.Controls.Add(Me.lblOstatak)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Name = "pan1"
        Me.pan1.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(196, 8)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 28)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "Potvrdi"
        '
        'btnCANCEL
        '
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCANCEL.Location = New System.Drawing.Point(294, 8)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(94, 28)
        Me.btnCANCEL.TabIndex = 1
        Me.btnCANCEL.Text = "Odustani"
        '
        'pan2
        '
        Me.pan2.Controls.Add(Me.btnOK)
        Me.pan2.Controls.Add(Me.btnCANCEL)
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(400, 44)
        Me.pan2.TabIndex = 1
        '
        'frm_FIN_PaymentTypeMulty
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCANCEL
        Me.ClientSize = New System.Drawing.Size(400, 264)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_FIN_PaymentTypeMulty"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Više načina plaćanja"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblTotalCaption As System.Windows.Forms.Label
    Friend WithEvents lblTotal As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblOstatakCaption As System.Windows.Forms.Label
    Friend WithEvents lblOstatak As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblRb1 As System.Windows.Forms.Label
    Friend WithEvents lblNP1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnNP1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents neIznos1 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents lblRb2 As System.Windows.Forms.Label
    Friend WithEvents lblNP2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnNP2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents neIznos2 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents lblRb3 As System.Windows.Forms.Label
    Friend WithEvents lblNP3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnNP3 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents neIznos3 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
End Class
