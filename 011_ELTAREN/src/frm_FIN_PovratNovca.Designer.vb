<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_FIN_PovratNovca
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
        Me.lblTotalCaption = New System.Windows.Forms.Label()
        Me.lblTotal = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPrimljenoCaption = New System.Windows.Forms.Label()
        Me.nePrimljeno = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.lblPovratCaption = New System.Windows.Forms.Label()
        Me.lblPovrat = New Infragistics.Win.Misc.UltraLabel()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTotalCaption
        '
        Me.lblTotalCaption.AutoSize = True
        Me.lblTotalCaption.Location = New System.Drawing.Point(14, 20)
        Me.lblTotalCaption.Text = "Za platiti:"
        '
        'lblTotal
        '
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotal.Location = New System.Drawing.Point(130, 14)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(170, 30)
        '
        'lblPrimljenoCaption
        '
        Me.lblPrimljenoCaption.AutoSize = True
        Me.lblPrimljenoCaption.Location = New System.Drawing.Point(14, 64)
        Me.lblPrimljenoCaption.Text = "Primljeno:"
        '
        'nePrimljeno
        '
        Me.nePrimljeno.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.nePrimljeno.Location = New System.Drawing.Point(130, 56)
        Me.nePrimljeno.MaskInput = "nnnnnnnnn.nn"
        Me.nePrimljeno.Name = "nePrimljeno"
        Me.nePrimljeno.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.nePrimljeno.Size = New System.Drawing.Size(170, 30)
        Me.nePrimljeno.TabIndex = 0
        '
        'lblPovratCaption
        '
        Me.lblPovratCaption.AutoSize = True
        Me.lblPovratCaption.Location = New System.Drawing.Point(14, 108)
        Me.lblPovratCaption.Text = "Povrat:"
        '
        'lblPovrat
        '
        Me.lblPovrat.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblPovrat.Location = New System.Drawing.Point(130, 102)
        Me.lblPovrat.Name = "lblPovrat"
        Me.lblPovrat.Size = New System.Drawing.Size(170, 30)
        '
        'pan1
        '
        Me.pan1.Controls.Add(Me.lblTotalCaption)
        Me.pan1.Controls.Add(Me.lblTotal)
        Me.pan1.Controls.Add(Me.lblPrimljenoCaption)
        Me.pan1.Controls.Add(Me.nePrimljeno)
        Me.pan1.Controls.Add(Me.lblPovratCaption)
        Me.pan1.Controls.Add(Me.lblPovrat)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Name = "pan1"
        Me.pan1.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.Location = New System.Drawing.Point(206, 8)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(94, 28)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Zatvori"
        '
        'pan2
        '
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(314, 44)
        Me.pan2.TabIndex = 1
        '
        'frm_FIN_PovratNovca
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(314, 194)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_FIN_PovratNovca"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Povrat novca"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents lblTotalCaption As System.Windows.Forms.Label
    Friend WithEvents lblTotal As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPrimljenoCaption As System.Windows.Forms.Label
    Friend WithEvents nePrimljeno As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents lblPovratCaption As System.Windows.Forms.Label
    Friend WithEvents lblPovrat As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class
