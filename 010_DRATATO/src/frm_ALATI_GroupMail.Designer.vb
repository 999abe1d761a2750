<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ALATI_GroupMail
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
        Me.grdContacts = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.lblSubject = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.lstAttachment = New System.Windows.Forms.ListBox()
        Me.btnAddContacts = New Infragistics.Win.Misc.UltraButton()
        Me.btnRemoveContact = New Infragistics.Win.Misc.UltraButton()
        Me.btnAddAttachment = New Infragistics.Win.Misc.UltraButton()
        Me.btnRemoveAttachment = New Infragistics.Win.Misc.UltraButton()
        Me.btnSend = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        CType(Me.grdContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdContacts
        '
        Me.grdContacts.Location = New System.Drawing.Point(12, 12)
        Me.grdContacts.Name = "grdContacts"
        Me.grdContacts.Size = New System.Drawing.Size(580, 180)
        '
        'lblCount, btnAddContacts, btnRemoveContact
        '
        Me.lblCount.Location = New System.Drawing.Point(12, 198)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(100, 20)
        Me.lblCount.Text = "0"
        Me.btnAddContacts.Location = New System.Drawing.Point(386, 196)
        Me.btnAddContacts.Name = "btnAddContacts"
        Me.btnAddContacts.Size = New System.Drawing.Size(100, 26)
        Me.btnAddContacts.Text = "Dodaj kontakte"
        Me.btnRemoveContact.Location = New System.Drawing.Point(492, 196)
        Me.btnRemoveContact.Name = "btnRemoveContact"
        Me.btnRemoveContact.Size = New System.Drawing.Size(100, 26)
        Me.btnRemoveContact.Text = "Ukloni"
        '
        'lblInfo, lblSubject, txtSubject, txtMessage
        '
        Me.lblInfo.Location = New System.Drawing.Point(12, 228)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(580, 20)
        Me.lblSubject.Location = New System.Drawing.Point(12, 254)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Size = New System.Drawing.Size(60, 20)
        Me.lblSubject.Text = "Naslov:"
        Me.txtSubject.Location = New System.Drawing.Point(78, 252)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(514, 20)
        Me.txtMessage.Location = New System.Drawing.Point(12, 278)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessage.Size = New System.Drawing.Size(580, 140)
        '
        'lstAttachment, btnAddAttachment, btnRemoveAttachment
        '
        Me.lstAttachment.Location = New System.Drawing.Point(12, 424)
        Me.lstAttachment.Name = "lstAttachment"
        Me.lstAttachment.Size = New System.Drawing.Size(474, 56)
        Me.btnAddAttachment.Location = New System.Drawing.Point(492, 424)
        Me.btnAddAttachment.Name = "btnAddAttachment"
        Me.btnAddAttachment.Size = New System.Drawing.Size(100, 26)
        Me.btnAddAttachment.Text = "Dodaj prilog"
        Me.btnRemoveAttachment.Location = New System.Drawing.Point(492, 454)
        Me.btnRemoveAttachment.Name = "btnRemoveAttachment"
        Me.btnRemoveAttachment.Size = New System.Drawing.Size(100, 26)
        Me.btnRemoveAttachment.Text = "Ukloni prilog"
        '
        'btnSend, btnClose
        '
        Me.btnSend.Location = New System.Drawing.Point(386, 490)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(100, 30)
        Me.btnSend.Text = "Pošalji"
        Me.btnClose.Location = New System.Drawing.Point(492, 490)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 30)
        Me.btnClose.Text = "Zatvori"
        Me.Controls.Add(Me.grdContacts)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.btnAddContacts)
        Me.Controls.Add(Me.btnRemoveContact)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblSubject)
        Me.Controls.Add(Me.txtSubject)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.lstAttachment)
        Me.Controls.Add(Me.btnAddAttachment)
        Me.Controls.Add(Me.btnRemoveAttachment)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.btnClose)
        Me.Text = "Grupni e-mail"
        CType(Me.grdContacts, System.ComponentModel.ISupportInitialize).EndInit()
        '
        'frm_ALATI_GroupMail
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(604, 530)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_ALATI_GroupMail"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdContacts As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents lblSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Protected Friend WithEvents lstAttachment As System.Windows.Forms.ListBox
    Friend WithEvents btnAddContacts As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRemoveContact As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAddAttachment As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRemoveAttachment As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSend As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class
