<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_MP_ZPC_ITEM
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblArtiklTxt = New System.Windows.Forms.Label()
        Me.lblArtikl = New System.Windows.Forms.Label()
        Me.btnArtikl = New Infragistics.Win.Misc.UltraButton()
        Me.lblStanjeTxt = New System.Windows.Forms.Label()
        Me.lblStanje = New System.Windows.Forms.Label()
        Me.lblCijenaOldTxt = New System.Windows.Forms.Label()
        Me.neCijenaOld = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.lblCijenaNewTxt = New System.Windows.Forms.Label()
        Me.neCijenaNew = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.cbUpdatePrice = New System.Windows.Forms.CheckBox()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.panTop = New System.Windows.Forms.Panel()
        Me.panBottom = New System.Windows.Forms.Panel()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        Me.lblArtiklTxt.Name = "lblArtiklTxt"
        Me.lblArtiklTxt.Location = New System.Drawing.Point(6, 9)
        Me.lblArtiklTxt.Size = New System.Drawing.Size(110, 22)
        Me.lblArtiklTxt.Text = "Artikl:"
        Me.panTop.Controls.Add(Me.lblArtiklTxt)
        Me.lblArtikl.Name = "lblArtikl"
        Me.lblArtikl.Location = New System.Drawing.Point(122, 9)
        Me.lblArtikl.Size = New System.Drawing.Size(330, 22)
        Me.panTop.Controls.Add(Me.lblArtikl)
        Me.btnArtikl.Name = "btnArtikl"
        Me.btnArtikl.Location = New System.Drawing.Point(458, 6)
        Me.btnArtikl.Size = New System.Drawing.Size(40, 28)
        Me.btnArtikl.Text = "..."
        Me.panTop.Controls.Add(Me.btnArtikl)
        Me.lblStanjeTxt.Name = "lblStanjeTxt"
        Me.lblStanjeTxt.Location = New System.Drawing.Point(6, 43)
        Me.lblStanjeTxt.Size = New System.Drawing.Size(110, 22)
        Me.lblStanjeTxt.Text = "Stanje:"
        Me.panTop.Controls.Add(Me.lblStanjeTxt)
        Me.lblStanje.Name = "lblStanje"
        Me.lblStanje.Location = New System.Drawing.Point(122, 43)
        Me.lblStanje.Size = New System.Drawing.Size(150, 22)
        Me.panTop.Controls.Add(Me.lblStanje)
        Me.lblCijenaOldTxt.Name = "lblCijenaOldTxt"
        Me.lblCijenaOldTxt.Location = New System.Drawing.Point(6, 73)
        Me.lblCijenaOldTxt.Size = New System.Drawing.Size(110, 22)
        Me.lblCijenaOldTxt.Text = "Stara cijena:"
        Me.panTop.Controls.Add(Me.lblCijenaOldTxt)
        Me.neCijenaOld.Name = "neCijenaOld"
        Me.neCijenaOld.Location = New System.Drawing.Point(122, 70)
        Me.neCijenaOld.Size = New System.Drawing.Size(140, 22)
        Me.panTop.Controls.Add(Me.neCijenaOld)
        Me.lblCijenaNewTxt.Name = "lblCijenaNewTxt"
        Me.lblCijenaNewTxt.Location = New System.Drawing.Point(6, 103)
        Me.lblCijenaNewTxt.Size = New System.Drawing.Size(110, 22)
        Me.lblCijenaNewTxt.Text = "Nova cijena:"
        Me.panTop.Controls.Add(Me.lblCijenaNewTxt)
        Me.neCijenaNew.Name = "neCijenaNew"
        Me.neCijenaNew.Location = New System.Drawing.Point(122, 100)
        Me.neCijenaNew.Size = New System.Drawing.Size(140, 22)
        Me.panTop.Controls.Add(Me.neCijenaNew)
        Me.cbUpdatePrice.Name = "cbUpdatePrice"
        Me.cbUpdatePrice.Location = New System.Drawing.Point(268, 100)
        Me.cbUpdatePrice.Size = New System.Drawing.Size(220, 22)
        Me.cbUpdatePrice.Text = "Promijeni cijenu artikla"
        Me.panTop.Controls.Add(Me.cbUpdatePrice)
        Me.panBottom.Size = New System.Drawing.Size(520, 44)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Text = "Odustani"
        Me.btnCancel.Location = New System.Drawing.Point(414, 8)
        Me.btnCancel.Size = New System.Drawing.Size(100, 28)
        Me.btnCancel.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panBottom.Controls.Add(Me.btnCancel)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Text = "Prihvati"
        Me.btnOK.Location = New System.Drawing.Point(308, 8)
        Me.btnOK.Size = New System.Drawing.Size(100, 28)
        Me.btnOK.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panBottom.Controls.Add(Me.btnOK)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Size = New System.Drawing.Size(520, 130)
        Me.panTop.Name = "panTop"
        Me.panBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panBottom.Name = "panBottom"
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Padding = New System.Windows.Forms.Padding(5)
        Me.pan1.Name = "pan1"
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 230)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.panBottom)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.Name = "frm_MP_ZPC_ITEM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Stavka promjene cijene"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents lblArtiklTxt As System.Windows.Forms.Label
    Friend WithEvents lblArtikl As System.Windows.Forms.Label
    Friend WithEvents btnArtikl As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblStanjeTxt As System.Windows.Forms.Label
    Friend WithEvents lblStanje As System.Windows.Forms.Label
    Friend WithEvents lblCijenaOldTxt As System.Windows.Forms.Label
    Friend WithEvents neCijenaOld As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents lblCijenaNewTxt As System.Windows.Forms.Label
    Friend WithEvents neCijenaNew As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents cbUpdatePrice As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents panBottom As System.Windows.Forms.Panel
    Friend WithEvents pan1 As System.Windows.Forms.Panel
End Class
