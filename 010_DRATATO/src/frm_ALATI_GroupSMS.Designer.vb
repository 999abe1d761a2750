<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ALATI_GroupSMS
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
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton()
        Me.btnRemove = New Infragistics.Win.Misc.UltraButton()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.lblChars = New System.Windows.Forms.Label()
        Me.btnSend = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdItems, lblCount, btnAdd, btnRemove
        '
        Me.grdItems.Location = New System.Drawing.Point(12, 12)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Size = New System.Drawing.Size(460, 200)
        Me.lblCount.Location = New System.Drawing.Point(12, 218)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(100, 20)
        Me.lblCount.Text = "0"
        Me.btnAdd.Location = New System.Drawing.Point(266, 216)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(100, 26)
        Me.btnAdd.Text = "Dodaj kontakte"
        Me.btnRemove.Location = New System.Drawing.Point(372, 216)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(100, 26)
        Me.btnRemove.Text = "Ukloni"
        '
        'txtMessage, lblChars, btnSend, btnClose
        '
        Me.txtMessage.Location = New System.Drawing.Point(12, 250)
        Me.txtMessage.MaxLength = 480
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(460, 100)
        Me.lblChars.Location = New System.Drawing.Point(12, 356)
        Me.lblChars.Name = "lblChars"
        Me.lblChars.Size = New System.Drawing.Size(150, 20)
        Me.btnSend.Location = New System.Drawing.Point(266, 356)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(100, 30)
        Me.btnSend.Text = "Pošalji"
        Me.btnClose.Location = New System.Drawing.Point(372, 356)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 30)
        Me.btnClose.Text = "Zatvori"
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.lblChars)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Text = "Grupni SMS"
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        '
        'frm_ALATI_GroupSMS
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 396)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_ALATI_GroupSMS"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents btnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRemove As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents lblChars As System.Windows.Forms.Label
    Friend WithEvents btnSend As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class
